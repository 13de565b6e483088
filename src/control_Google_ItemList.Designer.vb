<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class control_Google_ItemList
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(control_Google_ItemList))
        Me.rbtn_AddItem = New DevComponents.DotNetBar.ButtonX
        Me.SuspendLayout()
        '
        'rbtn_AddItem
        '
        Me.rbtn_AddItem.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.rbtn_AddItem.ColorTable = CType(8, DevComponents.DotNetBar.eButtonColor)
        Me.rbtn_AddItem.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbtn_AddItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtn_AddItem.Image = CType(resources.GetObject("rbtn_AddItem.Image"), System.Drawing.Image)
        Me.rbtn_AddItem.Location = New System.Drawing.Point(0, 0)
        Me.rbtn_AddItem.Margin = New System.Windows.Forms.Padding(0)
        Me.rbtn_AddItem.Name = "rbtn_AddItem"
        Me.rbtn_AddItem.Size = New System.Drawing.Size(490, 23)
        Me.rbtn_AddItem.Style = CType(7, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.rbtn_AddItem.TabIndex = 0
        Me.rbtn_AddItem.Text = "Email"
        Me.rbtn_AddItem.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'control_Google_ItemList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.rbtn_AddItem)
        Me.Name = "control_Google_ItemList"
        Me.Size = New System.Drawing.Size(490, 78)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rbtn_AddItem As DevComponents.DotNetBar.ButtonX

End Class
