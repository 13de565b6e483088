<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class control_Google_Birthday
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(control_Google_Birthday))
        Me.rbtn_AddItem = New DevComponents.DotNetBar.ButtonX()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.rbtn_DeleteMe = New DevComponents.DotNetBar.ButtonX()
        Me.cbo_Month = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.monthnone = New DevComponents.Editors.ComboItem()
        Me.month01 = New DevComponents.Editors.ComboItem()
        Me.month02 = New DevComponents.Editors.ComboItem()
        Me.month03 = New DevComponents.Editors.ComboItem()
        Me.month04 = New DevComponents.Editors.ComboItem()
        Me.month05 = New DevComponents.Editors.ComboItem()
        Me.month06 = New DevComponents.Editors.ComboItem()
        Me.month07 = New DevComponents.Editors.ComboItem()
        Me.month08 = New DevComponents.Editors.ComboItem()
        Me.month09 = New DevComponents.Editors.ComboItem()
        Me.month10 = New DevComponents.Editors.ComboItem()
        Me.month11 = New DevComponents.Editors.ComboItem()
        Me.month12 = New DevComponents.Editors.ComboItem()
        Me.cbo_Year = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cbo_Day = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.ComboItem5 = New DevComponents.Editors.ComboItem()
        Me.ComboItem6 = New DevComponents.Editors.ComboItem()
        Me.ComboItem7 = New DevComponents.Editors.ComboItem()
        Me.ComboItem8 = New DevComponents.Editors.ComboItem()
        Me.ComboItem9 = New DevComponents.Editors.ComboItem()
        Me.ComboItem10 = New DevComponents.Editors.ComboItem()
        Me.ComboItem11 = New DevComponents.Editors.ComboItem()
        Me.ComboItem12 = New DevComponents.Editors.ComboItem()
        Me.ComboItem13 = New DevComponents.Editors.ComboItem()
        Me.ComboItem14 = New DevComponents.Editors.ComboItem()
        Me.ComboItem15 = New DevComponents.Editors.ComboItem()
        Me.ComboItem16 = New DevComponents.Editors.ComboItem()
        Me.ComboItem17 = New DevComponents.Editors.ComboItem()
        Me.ComboItem18 = New DevComponents.Editors.ComboItem()
        Me.ComboItem19 = New DevComponents.Editors.ComboItem()
        Me.ComboItem20 = New DevComponents.Editors.ComboItem()
        Me.ComboItem21 = New DevComponents.Editors.ComboItem()
        Me.ComboItem22 = New DevComponents.Editors.ComboItem()
        Me.ComboItem23 = New DevComponents.Editors.ComboItem()
        Me.ComboItem24 = New DevComponents.Editors.ComboItem()
        Me.ComboItem25 = New DevComponents.Editors.ComboItem()
        Me.ComboItem26 = New DevComponents.Editors.ComboItem()
        Me.ComboItem27 = New DevComponents.Editors.ComboItem()
        Me.ComboItem28 = New DevComponents.Editors.ComboItem()
        Me.ComboItem29 = New DevComponents.Editors.ComboItem()
        Me.ComboItem30 = New DevComponents.Editors.ComboItem()
        Me.ComboItem31 = New DevComponents.Editors.ComboItem()
        Me.ComboItem32 = New DevComponents.Editors.ComboItem()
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
        Me.rbtn_AddItem.Size = New System.Drawing.Size(324, 23)
        Me.rbtn_AddItem.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.rbtn_AddItem.TabIndex = 0
        Me.rbtn_AddItem.Text = "Birthday"
        Me.rbtn_AddItem.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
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
        Me.rbtn_DeleteMe.Location = New System.Drawing.Point(301, 25)
        Me.rbtn_DeleteMe.Name = "rbtn_DeleteMe"
        Me.rbtn_DeleteMe.Size = New System.Drawing.Size(20, 20)
        Me.rbtn_DeleteMe.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.rbtn_DeleteMe.TabIndex = 3
        '
        'cbo_Month
        '
        Me.cbo_Month.DisplayMember = "Text"
        Me.cbo_Month.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbo_Month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Month.FocusHighlightEnabled = True
        Me.cbo_Month.FormattingEnabled = True
        Me.cbo_Month.ItemHeight = 14
        Me.cbo_Month.Items.AddRange(New Object() {Me.monthnone, Me.month01, Me.month02, Me.month03, Me.month04, Me.month05, Me.month06, Me.month07, Me.month08, Me.month09, Me.month10, Me.month11, Me.month12})
        Me.cbo_Month.Location = New System.Drawing.Point(24, 26)
        Me.cbo_Month.Name = "cbo_Month"
        Me.cbo_Month.Size = New System.Drawing.Size(121, 20)
        Me.cbo_Month.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbo_Month.TabIndex = 4
        '
        'monthnone
        '
        Me.monthnone.Text = "--"
        '
        'month01
        '
        Me.month01.Text = "January"
        '
        'month02
        '
        Me.month02.Text = "February"
        '
        'month03
        '
        Me.month03.Text = "March"
        '
        'month04
        '
        Me.month04.Text = "April"
        '
        'month05
        '
        Me.month05.Text = "May"
        '
        'month06
        '
        Me.month06.Text = "June"
        '
        'month07
        '
        Me.month07.Text = "July"
        '
        'month08
        '
        Me.month08.Text = "August"
        '
        'month09
        '
        Me.month09.Text = "September"
        '
        'month10
        '
        Me.month10.Text = "October"
        '
        'month11
        '
        Me.month11.Text = "November"
        '
        'month12
        '
        Me.month12.Text = "December"
        '
        'cbo_Year
        '
        Me.cbo_Year.DisplayMember = "Text"
        Me.cbo_Year.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbo_Year.FocusHighlightEnabled = True
        Me.cbo_Year.FormattingEnabled = True
        Me.cbo_Year.ItemHeight = 14
        Me.cbo_Year.Location = New System.Drawing.Point(205, 25)
        Me.cbo_Year.Name = "cbo_Year"
        Me.cbo_Year.Size = New System.Drawing.Size(73, 20)
        Me.cbo_Year.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbo_Year.TabIndex = 5
        '
        'cbo_Day
        '
        Me.cbo_Day.DisplayMember = "Text"
        Me.cbo_Day.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbo_Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Day.FocusHighlightEnabled = True
        Me.cbo_Day.FormattingEnabled = True
        Me.cbo_Day.ItemHeight = 14
        Me.cbo_Day.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2, Me.ComboItem3, Me.ComboItem4, Me.ComboItem5, Me.ComboItem6, Me.ComboItem7, Me.ComboItem8, Me.ComboItem9, Me.ComboItem10, Me.ComboItem11, Me.ComboItem12, Me.ComboItem13, Me.ComboItem14, Me.ComboItem15, Me.ComboItem16, Me.ComboItem17, Me.ComboItem18, Me.ComboItem19, Me.ComboItem20, Me.ComboItem21, Me.ComboItem22, Me.ComboItem23, Me.ComboItem24, Me.ComboItem25, Me.ComboItem26, Me.ComboItem27, Me.ComboItem28, Me.ComboItem29, Me.ComboItem30, Me.ComboItem31, Me.ComboItem32})
        Me.cbo_Day.Location = New System.Drawing.Point(151, 25)
        Me.cbo_Day.Name = "cbo_Day"
        Me.cbo_Day.Size = New System.Drawing.Size(48, 20)
        Me.cbo_Day.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbo_Day.TabIndex = 6
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "--"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "01"
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "02"
        '
        'ComboItem4
        '
        Me.ComboItem4.Text = "03"
        '
        'ComboItem5
        '
        Me.ComboItem5.Text = "04"
        '
        'ComboItem6
        '
        Me.ComboItem6.Text = "05"
        '
        'ComboItem7
        '
        Me.ComboItem7.Text = "06"
        '
        'ComboItem8
        '
        Me.ComboItem8.Text = "07"
        '
        'ComboItem9
        '
        Me.ComboItem9.Text = "08"
        '
        'ComboItem10
        '
        Me.ComboItem10.Text = "09"
        '
        'ComboItem11
        '
        Me.ComboItem11.Text = "10"
        '
        'ComboItem12
        '
        Me.ComboItem12.Text = "11"
        '
        'ComboItem13
        '
        Me.ComboItem13.Text = "12"
        '
        'ComboItem14
        '
        Me.ComboItem14.Text = "13"
        '
        'ComboItem15
        '
        Me.ComboItem15.Text = "14"
        '
        'ComboItem16
        '
        Me.ComboItem16.Text = "15"
        '
        'ComboItem17
        '
        Me.ComboItem17.Text = "16"
        '
        'ComboItem18
        '
        Me.ComboItem18.Text = "17"
        '
        'ComboItem19
        '
        Me.ComboItem19.Text = "18"
        '
        'ComboItem20
        '
        Me.ComboItem20.Text = "19"
        '
        'ComboItem21
        '
        Me.ComboItem21.Text = "20"
        '
        'ComboItem22
        '
        Me.ComboItem22.Text = "21"
        '
        'ComboItem23
        '
        Me.ComboItem23.Text = "22"
        '
        'ComboItem24
        '
        Me.ComboItem24.Text = "23"
        '
        'ComboItem25
        '
        Me.ComboItem25.Text = "24"
        '
        'ComboItem26
        '
        Me.ComboItem26.Text = "25"
        '
        'ComboItem27
        '
        Me.ComboItem27.Text = "26"
        '
        'ComboItem28
        '
        Me.ComboItem28.Text = "27"
        '
        'ComboItem29
        '
        Me.ComboItem29.Text = "28"
        '
        'ComboItem30
        '
        Me.ComboItem30.Text = "29"
        '
        'ComboItem31
        '
        Me.ComboItem31.Text = "30"
        '
        'ComboItem32
        '
        Me.ComboItem32.Text = "31"
        '
        'control_Google_Birthday
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Controls.Add(Me.cbo_Day)
        Me.Controls.Add(Me.cbo_Year)
        Me.Controls.Add(Me.cbo_Month)
        Me.Controls.Add(Me.rbtn_DeleteMe)
        Me.Controls.Add(Me.rbtn_AddItem)
        Me.Name = "control_Google_Birthday"
        Me.Size = New System.Drawing.Size(324, 54)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rbtn_AddItem As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents rbtn_DeleteMe As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cbo_Month As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents monthnone As DevComponents.Editors.ComboItem
    Friend WithEvents month01 As DevComponents.Editors.ComboItem
    Friend WithEvents month02 As DevComponents.Editors.ComboItem
    Friend WithEvents month03 As DevComponents.Editors.ComboItem
    Friend WithEvents month04 As DevComponents.Editors.ComboItem
    Friend WithEvents month05 As DevComponents.Editors.ComboItem
    Friend WithEvents month06 As DevComponents.Editors.ComboItem
    Friend WithEvents month07 As DevComponents.Editors.ComboItem
    Friend WithEvents month08 As DevComponents.Editors.ComboItem
    Friend WithEvents month09 As DevComponents.Editors.ComboItem
    Friend WithEvents month10 As DevComponents.Editors.ComboItem
    Friend WithEvents month11 As DevComponents.Editors.ComboItem
    Friend WithEvents month12 As DevComponents.Editors.ComboItem
    Friend WithEvents cbo_Year As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cbo_Day As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem4 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem5 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem6 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem7 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem8 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem9 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem10 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem11 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem12 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem13 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem14 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem15 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem16 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem17 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem18 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem19 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem20 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem21 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem22 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem23 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem24 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem25 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem26 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem27 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem28 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem29 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem30 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem31 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem32 As DevComponents.Editors.ComboItem

End Class
