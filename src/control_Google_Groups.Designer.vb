<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class control_Google_Groups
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(control_Google_Groups))
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.Cell1 = New DevComponents.AdvTree.Cell()
        Me.AdvTree1 = New DevComponents.AdvTree.AdvTree()
        Me.NodeConnector1 = New DevComponents.AdvTree.NodeConnector()
        Me.ElementStyle1 = New DevComponents.DotNetBar.ElementStyle()
        Me.ColumnHeaderType = New DevComponents.AdvTree.ColumnHeader()
        Me.ColumnHeaderEmail = New DevComponents.AdvTree.ColumnHeader()
        Me.rbtn_GroupShowHide = New DevComponents.DotNetBar.ButtonX()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.AdvTree1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cell1
        '
        Me.Cell1.Name = "Cell1"
        Me.Cell1.StyleMouseOver = Nothing
        '
        'AdvTree1
        '
        Me.AdvTree1.AccessibleRole = System.Windows.Forms.AccessibleRole.Outline
        Me.AdvTree1.AllowDrop = True
        Me.AdvTree1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AdvTree1.BackColor = System.Drawing.SystemColors.Window
        Me.AdvTree1.BackgroundStyle.Class = "TreeBorderKey"
        Me.AdvTree1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.AdvTree1.CellEdit = True
        Me.AdvTree1.ColumnsVisible = False
        Me.AdvTree1.ExpandWidth = 0
        Me.AdvTree1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.AdvTree1.Location = New System.Drawing.Point(24, 26)
        Me.AdvTree1.Name = "AdvTree1"
        Me.AdvTree1.NodeHorizontalSpacing = 0
        Me.AdvTree1.NodesConnector = Me.NodeConnector1
        Me.AdvTree1.NodeStyle = Me.ElementStyle1
        Me.AdvTree1.PathSeparator = ";"
        Me.AdvTree1.Size = New System.Drawing.Size(242, 110)
        Me.AdvTree1.TabIndex = 3
        Me.AdvTree1.Text = "AdvTree1"
        '
        'NodeConnector1
        '
        Me.NodeConnector1.LineColor = System.Drawing.SystemColors.ControlText
        '
        'ElementStyle1
        '
        Me.ElementStyle1.Class = ""
        Me.ElementStyle1.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ElementStyle1.Name = "ElementStyle1"
        Me.ElementStyle1.TextColor = System.Drawing.SystemColors.ControlText
        '
        'ColumnHeaderType
        '
        Me.ColumnHeaderType.Name = "ColumnHeaderType"
        Me.ColumnHeaderType.Text = "Type"
        Me.ColumnHeaderType.Width.Absolute = 150
        Me.ColumnHeaderType.Width.AutoSize = True
        '
        'ColumnHeaderEmail
        '
        Me.ColumnHeaderEmail.Name = "ColumnHeaderEmail"
        Me.ColumnHeaderEmail.Text = "Email"
        Me.ColumnHeaderEmail.Width.Absolute = 260
        '
        'rbtn_GroupShowHide
        '
        Me.rbtn_GroupShowHide.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.rbtn_GroupShowHide.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.rbtn_GroupShowHide.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbtn_GroupShowHide.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtn_GroupShowHide.Image = CType(resources.GetObject("rbtn_GroupShowHide.Image"), System.Drawing.Image)
        Me.rbtn_GroupShowHide.Location = New System.Drawing.Point(0, 0)
        Me.rbtn_GroupShowHide.Margin = New System.Windows.Forms.Padding(0)
        Me.rbtn_GroupShowHide.Name = "rbtn_GroupShowHide"
        Me.rbtn_GroupShowHide.PressedImage = CType(resources.GetObject("rbtn_GroupShowHide.PressedImage"), System.Drawing.Image)
        Me.rbtn_GroupShowHide.Size = New System.Drawing.Size(292, 23)
        Me.rbtn_GroupShowHide.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.rbtn_GroupShowHide.TabIndex = 4
        Me.rbtn_GroupShowHide.Text = "Group Memberships"
        Me.rbtn_GroupShowHide.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "list_show [16 x 16].png")
        Me.ImageList1.Images.SetKeyName(1, "list_hide [16 x 16].png")
        '
        'control_Google_Groups
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.AdvTree1)
        Me.Controls.Add(Me.rbtn_GroupShowHide)
        Me.Name = "control_Google_Groups"
        Me.Size = New System.Drawing.Size(292, 140)
        CType(Me.AdvTree1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents Cell1 As DevComponents.AdvTree.Cell
    Private WithEvents AdvTree1 As DevComponents.AdvTree.AdvTree
    Friend WithEvents NodeConnector1 As DevComponents.AdvTree.NodeConnector
    Friend WithEvents ElementStyle1 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents ColumnHeaderType As DevComponents.AdvTree.ColumnHeader
    Friend WithEvents ColumnHeaderEmail As DevComponents.AdvTree.ColumnHeader
    Friend WithEvents rbtn_GroupShowHide As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

End Class
