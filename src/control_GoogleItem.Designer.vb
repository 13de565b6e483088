<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class control_GoogleItem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(control_GoogleItem))
        Me.TextBox_Data = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.Highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter
        Me.rbtn_DeleteMe = New DevComponents.DotNetBar.ButtonX
        Me.cbo_Type = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.ComboItemWork = New DevComponents.Editors.ComboItem
        Me.ComboItemHome = New DevComponents.Editors.ComboItem
        Me.ComboItemOther = New DevComponents.Editors.ComboItem
        Me.SuspendLayout()
        '
        'TextBox_Data
        '
        Me.TextBox_Data.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.TextBox_Data.Border.Class = "TextBoxBorder"
        Me.TextBox_Data.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TextBox_Data.ButtonCustom.Image = CType(resources.GetObject("TextBox_Data.ButtonCustom.Image"), System.Drawing.Image)
        Me.TextBox_Data.ButtonCustom.Visible = True
        Me.TextBox_Data.FocusHighlightEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.TextBox_Data, True)
        Me.TextBox_Data.Location = New System.Drawing.Point(24, 2)
        Me.TextBox_Data.Name = "TextBox_Data"
        Me.TextBox_Data.Size = New System.Drawing.Size(239, 20)
        Me.TextBox_Data.TabIndex = 0
        '
        'Highlighter1
        '
        Me.Highlighter1.ContainerControl = Me
        Me.Highlighter1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        '
        'rbtn_DeleteMe
        '
        Me.rbtn_DeleteMe.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.rbtn_DeleteMe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbtn_DeleteMe.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.rbtn_DeleteMe.Image = CType(resources.GetObject("rbtn_DeleteMe.Image"), System.Drawing.Image)
        Me.rbtn_DeleteMe.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.rbtn_DeleteMe.Location = New System.Drawing.Point(354, 2)
        Me.rbtn_DeleteMe.Name = "rbtn_DeleteMe"
        Me.rbtn_DeleteMe.Size = New System.Drawing.Size(20, 20)
        Me.rbtn_DeleteMe.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.rbtn_DeleteMe.TabIndex = 2
        '
        'cbo_Type
        '
        Me.cbo_Type.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbo_Type.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbo_Type.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbo_Type.DisplayMember = "Text"
        Me.cbo_Type.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbo_Type.FormattingEnabled = True
        Me.cbo_Type.ItemHeight = 14
        Me.cbo_Type.Items.AddRange(New Object() {Me.ComboItemWork, Me.ComboItemHome, Me.ComboItemOther})
        Me.cbo_Type.Location = New System.Drawing.Point(269, 2)
        Me.cbo_Type.Name = "cbo_Type"
        Me.cbo_Type.Size = New System.Drawing.Size(82, 20)
        Me.cbo_Type.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbo_Type.TabIndex = 3
        '
        'ComboItemWork
        '
        Me.ComboItemWork.Text = "Work"
        '
        'ComboItemHome
        '
        Me.ComboItemHome.Text = "Home"
        '
        'ComboItemOther
        '
        Me.ComboItemOther.Text = "Other"
        '
        'control_GoogleItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.cbo_Type)
        Me.Controls.Add(Me.rbtn_DeleteMe)
        Me.Controls.Add(Me.TextBox_Data)
        Me.MinimumSize = New System.Drawing.Size(0, 24)
        Me.Name = "control_GoogleItem"
        Me.Size = New System.Drawing.Size(374, 24)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents TextBox_Data As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Highlighter1 As DevComponents.DotNetBar.Validator.Highlighter
    Friend WithEvents rbtn_DeleteMe As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cbo_Type As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItemWork As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItemHome As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItemOther As DevComponents.Editors.ComboItem

End Class
