' Stand-in for DevComponents DotNetBar: a date input that starts empty, built on DateTimePicker.
Imports System.ComponentModel
Imports DevComponents.DotNetBar

Namespace DevComponents.Editors.DateTimeAdv

    ''' <summary>Settings of the drop-down calendar that the designers set; the picker's own calendar is shown.</summary>
    Public Class MonthCalendarSettings
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property CommandsBackgroundStyle As New ElementStyle
        Public ReadOnly Property NavigationBackgroundStyle As New ElementStyle
        Public Property AnnuallyMarkedDates As Date()
        Public Property MarkedDates As Date()
        Public Property MonthlyMarkedDates As Date()
        Public Property WeeklyMarkedDays As DayOfWeek()
        Public Property DisplayMonth As Date
        Public Property ClearButtonVisible As Boolean
        Public Property TodayButtonVisible As Boolean
    End Class

    ''' <summary>
    ''' A date picker that holds no date (IsEmpty True, Value equal to MinDate) until a date is set
    ''' or picked; while empty the picker shows no text.
    ''' </summary>
    Public Class DateTimeInput
        Inherits UserControl
        Implements ISupportInitialize

        Private WithEvents Picker As New DateTimePicker With {.Dock = DockStyle.Fill, .Format = DateTimePickerFormat.Custom, .CustomFormat = " "}
        Private m_Value As Date
        Private m_IsEmpty As Boolean = True
        Private Loading As Boolean
        Public Event ValueChanged As EventHandler
        Public Property MinDate As Date = DateTimePicker.MinimumDateTime
        Public Property WatermarkText As String = ""
        Public Property Style As eDotNetBarStyle
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property ButtonDropDown As New InputButton
        Public ReadOnly Property MonthCalendar As New MonthCalendarSettings

        Public Sub New()
            m_Value = MinDate
            Controls.Add(Picker)
            ' While empty the picker holds the current date, and picking that again raises no ValueChanged; so
            ' the date picked from Mono's drop-down calendar (its private month_calendar) is taken here.
            AddHandler DirectCast(GetType(DateTimePicker).GetField("month_calendar", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Picker), MonthCalendar).DateSelected,
                Sub(sender, e) If m_IsEmpty Then Value = e.Start
        End Sub

        Public ReadOnly Property IsEmpty As Boolean
            Get
                Return m_IsEmpty
            End Get
        End Property

        Public Property Value As Date
            Get
                Return m_Value
            End Get
            Set(ByVal value As Date)
                Dim changed As Boolean = m_IsEmpty OrElse value <> m_Value
                m_Value = value
                m_IsEmpty = False
                Loading = True
                Picker.Format = DateTimePickerFormat.Short
                Picker.Value = value
                Loading = False
                If changed Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Private Sub Picker_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Picker.ValueChanged
            If Not Loading Then Value = Picker.Value
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
