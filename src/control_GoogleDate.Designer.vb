<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class control_GoogleDate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(control_GoogleDate))
        Me.Highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.rbtn_DeleteMe = New DevComponents.DotNetBar.ButtonX()
        Me.cbo_Type = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItemBirthday = New DevComponents.Editors.ComboItem()
        Me.ComboItemAnniversary = New DevComponents.Editors.ComboItem()
        Me.ComboItemOther1 = New DevComponents.Editors.ComboItem()
        Me.DateTime_Date = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        CType(Me.DateTime_Date, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.rbtn_DeleteMe.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.rbtn_DeleteMe.Image = CType(resources.GetObject("rbtn_DeleteMe.Image"), System.Drawing.Image)
        Me.rbtn_DeleteMe.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.rbtn_DeleteMe.Location = New System.Drawing.Point(354, 2)
        Me.rbtn_DeleteMe.Name = "rbtn_DeleteMe"
        Me.rbtn_DeleteMe.Size = New System.Drawing.Size(20, 20)
        Me.rbtn_DeleteMe.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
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
        Me.cbo_Type.Items.AddRange(New Object() {Me.ComboItemBirthday, Me.ComboItemAnniversary, Me.ComboItemOther1})
        Me.cbo_Type.Location = New System.Drawing.Point(269, 2)
        Me.cbo_Type.Name = "cbo_Type"
        Me.cbo_Type.Size = New System.Drawing.Size(82, 20)
        Me.cbo_Type.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cbo_Type.TabIndex = 3
        '
        'ComboItemBirthday
        '
        Me.ComboItemBirthday.Text = "ComboItem1"
        '
        'ComboItemAnniversary
        '
        Me.ComboItemAnniversary.Text = "ComboItem1"
        '
        'ComboItemOther1
        '
        Me.ComboItemOther1.Text = "ComboItem1"
        '
        'DateTime_Date
        '
        Me.DateTime_Date.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.DateTime_Date.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.DateTime_Date.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.DateTime_Date.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDownArrow
        Me.DateTime_Date.ButtonDropDown.Visible = True
        Me.DateTime_Date.Location = New System.Drawing.Point(24, 2)
        '
        '
        '
        Me.DateTime_Date.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.DateTime_Date.MonthCalendar.BackgroundStyle.BackColor = System.Drawing.SystemColors.Window
        Me.DateTime_Date.MonthCalendar.BackgroundStyle.Class = ""
        Me.DateTime_Date.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateTime_Date.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.DateTime_Date.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.DateTime_Date.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.DateTime_Date.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.DateTime_Date.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.DateTime_Date.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.DateTime_Date.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.DateTime_Date.MonthCalendar.CommandsBackgroundStyle.Class = ""
        Me.DateTime_Date.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateTime_Date.MonthCalendar.DisplayMonth = New Date(2011, 8, 1, 0, 0, 0, 0)
        Me.DateTime_Date.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.DateTime_Date.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.DateTime_Date.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.MonthCalendarNavigationBackground2
        Me.DateTime_Date.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.DateTime_Date.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.MonthCalendarNavigationBackground
        Me.DateTime_Date.MonthCalendar.NavigationBackgroundStyle.Class = ""
        Me.DateTime_Date.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateTime_Date.MonthCalendar.TodayButtonVisible = True
        Me.DateTime_Date.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.DateTime_Date.Name = "DateTime_Date"
        Me.DateTime_Date.Size = New System.Drawing.Size(239, 20)
        Me.DateTime_Date.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.DateTime_Date.TabIndex = 4
        '
        'control_GoogleDate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.DateTime_Date)
        Me.Controls.Add(Me.cbo_Type)
        Me.Controls.Add(Me.rbtn_DeleteMe)
        Me.MinimumSize = New System.Drawing.Size(0, 24)
        Me.Name = "control_GoogleDate"
        Me.Size = New System.Drawing.Size(374, 24)
        CType(Me.DateTime_Date, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Highlighter1 As DevComponents.DotNetBar.Validator.Highlighter
    Friend WithEvents rbtn_DeleteMe As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cbo_Type As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItemBirthday As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItemAnniversary As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItemOther1 As DevComponents.Editors.ComboItem
    Friend WithEvents DateTime_Date As DevComponents.Editors.DateTimeAdv.DateTimeInput

End Class
