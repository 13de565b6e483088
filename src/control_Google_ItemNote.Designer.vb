<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class control_Google_ItemNote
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(control_Google_ItemNote))
        Me.rbtn_AddItem = New DevComponents.DotNetBar.ButtonX
        Me.txtNotes = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.rbtn_DeleteMe = New DevComponents.DotNetBar.ButtonX
        Me.rbtn_DateTimeStamp = New DevComponents.DotNetBar.ButtonX
        Me.SuspendLayout()
        '
        'rbtn_AddItem
        '
        Me.rbtn_AddItem.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.rbtn_AddItem.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.rbtn_AddItem.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbtn_AddItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtn_AddItem.Image = CType(resources.GetObject("rbtn_AddItem.Image"), System.Drawing.Image)
        Me.rbtn_AddItem.Location = New System.Drawing.Point(0, 0)
        Me.rbtn_AddItem.Margin = New System.Windows.Forms.Padding(0)
        Me.rbtn_AddItem.Name = "rbtn_AddItem"
        Me.rbtn_AddItem.PressedImage = CType(resources.GetObject("rbtn_AddItem.PressedImage"), System.Drawing.Image)
        Me.rbtn_AddItem.Size = New System.Drawing.Size(292, 23)
        Me.rbtn_AddItem.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.rbtn_AddItem.TabIndex = 0
        Me.rbtn_AddItem.Text = "Notes"
        Me.rbtn_AddItem.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        Me.txtNotes.AcceptsTab = True
        Me.txtNotes.AllowDrop = True
        Me.txtNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtNotes.Border.Class = "TextBoxBorder"
        Me.txtNotes.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNotes.FocusHighlightEnabled = True
        Me.txtNotes.Location = New System.Drawing.Point(24, 26)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(242, 110)
        Me.txtNotes.TabIndex = 1
        Me.txtNotes.WatermarkText = "Enter your notes. Press <b>Notes </b>to create a date/time stamp..."
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "list_show [16 x 16].png")
        Me.ImageList1.Images.SetKeyName(1, "list_hide [16 x 16].png")
        '
        'rbtn_DeleteMe
        '
        Me.rbtn_DeleteMe.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.rbtn_DeleteMe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbtn_DeleteMe.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.rbtn_DeleteMe.Image = CType(resources.GetObject("rbtn_DeleteMe.Image"), System.Drawing.Image)
        Me.rbtn_DeleteMe.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.rbtn_DeleteMe.Location = New System.Drawing.Point(272, 26)
        Me.rbtn_DeleteMe.Name = "rbtn_DeleteMe"
        Me.rbtn_DeleteMe.Size = New System.Drawing.Size(20, 20)
        Me.rbtn_DeleteMe.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.rbtn_DeleteMe.TabIndex = 4
        '
        'rbtn_DateTimeStamp
        '
        Me.rbtn_DateTimeStamp.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.rbtn_DateTimeStamp.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rbtn_DateTimeStamp.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.rbtn_DateTimeStamp.Image = CType(resources.GetObject("rbtn_DateTimeStamp.Image"), System.Drawing.Image)
        Me.rbtn_DateTimeStamp.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.rbtn_DateTimeStamp.Location = New System.Drawing.Point(272, 116)
        Me.rbtn_DateTimeStamp.Name = "rbtn_DateTimeStamp"
        Me.rbtn_DateTimeStamp.Size = New System.Drawing.Size(20, 20)
        Me.rbtn_DateTimeStamp.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.rbtn_DateTimeStamp.TabIndex = 5
        '
        'control_Google_ItemNote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Controls.Add(Me.rbtn_DateTimeStamp)
        Me.Controls.Add(Me.rbtn_DeleteMe)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.rbtn_AddItem)
        Me.Name = "control_Google_ItemNote"
        Me.Size = New System.Drawing.Size(292, 139)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rbtn_AddItem As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtNotes As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents rbtn_DeleteMe As DevComponents.DotNetBar.ButtonX
    Friend WithEvents rbtn_DateTimeStamp As DevComponents.DotNetBar.ButtonX

End Class
