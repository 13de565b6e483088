''' <summary>
''' A collapsible control for picking a birthday with day, month and year combo boxes, which it
''' converts to and from a hyphenated string in the form year-MM-dd or --MM-dd. The Birthday
''' property reads and writes the boxes, while BirthdayIsEmpty and HasValidBirthday inspect them,
''' and HasValidBirthday leaves its failure reason in ErrorMessage. Clear, SetMonthYearLists and the
''' Birthday setter set the ByPass flag while they change the boxes, so the change handlers skip
''' ItemChanged. As a result, ItemChanged fires only for user edits and the delete button. The month
''' and year lists are filled on Load.
''' </summary>
Public Class control_Google_Birthday
    ''' <summary>
    ''' While True, the three change handlers return without raising ItemChanged, so code-driven
    ''' updates stay silent.
    ''' </summary>
    Private ByPass As Boolean = False


    Public Event ItemChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Both checks report empty only when day, month and year are all unset, so a typed year alone
    ''' makes the control non-empty.
    ''' </summary>
    Public ReadOnly Property BirthdayIsEmpty() As Boolean
        Get
            If IsNothing(cbo_Day.SelectedItem) And IsNothing(cbo_Month.SelectedItem) And cbo_Year.Text = "" Then Return True
            ' Index 0 is the "--" placeholder in the day list, so it counts as unset, like -1. The
            ' month list holds only the 12 names, so index 0 is January.
            If (cbo_Day.SelectedIndex = 0 Or cbo_Day.SelectedIndex = -1) And cbo_Month.SelectedIndex = -1 And cbo_Year.Text = "" Then Return True
            Return False
        End Get
    End Property

    Public ReadOnly Property HasValidBirthday() As Boolean
        Get
            ' Reset first so that a passing check leaves no stale message from an earlier failure.
            ErrorMessage = ""
            Dim HasDay As Boolean = True
            Dim HasMonth As Boolean = True
            Dim HasYear As Boolean = True
            Dim YearInt As Boolean = False

            If IsNothing(cbo_Day.SelectedItem) Then HasDay = False
            If (cbo_Day.SelectedIndex = -1) Or (cbo_Day.SelectedIndex = 0) Then HasDay = False

            If IsNothing(cbo_Month.SelectedItem) Then HasMonth = False
            If cbo_Month.SelectedIndex = -1 Then HasMonth = False

            If cbo_Year.Text.Length = 0 Then HasYear = False
            If HasYear Then
                If IsNumeric(cbo_Year.Text) Then YearInt = True
            End If

            ' A day or month is only accepted together with the other, and a year is only accepted
            ' on top of both.
            If (HasDay = False) And (HasMonth = True) Then
                ErrorMessage = "No birthday date is selected. A [day + month] or a [day + month + year] must be selected."
                Return False
            End If

            If (HasDay = True) And (HasMonth = False) Then
                ErrorMessage = "No birthday month is selected. A [day + month] or a [day + month + year] must be selected."
                Return False
            End If

            If (((HasDay = False) Or (HasMonth = False)) And HasYear = True) Then
                ErrorMessage = "No birthday date or month is selected but a year is entered. A [day + month] or a [day + month + year] must be selected."
                Return False
            End If

            ' A non-numeric year can only reach this test with day and month set, because the
            ' year-without-date case has already returned above.
            If (HasDay = True) And (HasMonth = True) And (HasYear = True) AndAlso (YearInt = False) Then
                ErrorMessage = "The birthday year " & cbo_Year.Text & " does not appear to be a well formed year - like " & Now.Year.ToString & "."
                Return False
            End If

            ' A fully empty control also passes, so callers that need a value must check
            ' BirthdayIsEmpty as well.
            Return True

        End Get
    End Property

    Public Property Birthday() As String
        Get
            Dim Ret As String = ""
            ' For year 1985, month index 2 and day index 7, this getter yields "1985-03-07".
            ' Without a numeric year it yields "--03-07".
            If IsNumeric(cbo_Year.Text) Then
                Try
                    Ret = CInt(cbo_Year.Text).ToString
                Catch ex As Exception
                End Try
            Else
                ' This dash plus the separator added below produces the leading "--" of the
                ' no-year form.
                Ret = "-"
            End If

            Ret = Ret & "-" & Format(cbo_Month.SelectedIndex + 1, "00")
            ' The day index is used directly as the day number because index 0 is the placeholder.
            Ret = Ret & "-" & Format(cbo_Day.SelectedIndex, "00")
            Return Ret
        End Get
        Set(ByVal value As String)
            ' Clearing first means an unparsable value leaves the control empty and collapsed.
            Me.Clear()
            If IsNothing(value) Then Exit Property
            If String.IsNullOrEmpty(value) Then Exit Property

            ByPass = True

            ' "--03-07" would split into four parts, with two empty ones, and fail the three-part
            ' test. "none-03-07" splits into three, and the non-numeric year is then skipped.
            If InStr(value, "--") > 0 Then
                value = Replace(value, "--", "none-")
            End If

            Dim bday() As String = Split(value, "-")
            ' Any other part count leaves the fields cleared and the control collapsed.
            If bday.Count = 3 Then
                Expanded = True
                If IsNumeric(bday(0)) Then
                    Try
                        cbo_Year.Text = Trim(bday(0))
                    Catch ex As Exception
                    End Try
                End If
                If IsNumeric(bday(1)) Then
                    Try
                        ' An out-of-range month, such as 13, throws when the index is set. The
                        ' exception is swallowed, so the month stays unset.
                        cbo_Month.SelectedIndex = CInt(bday(1)) - 1
                    Catch ex As Exception
                    End Try
                End If
                If IsNumeric(bday(2)) Then
                    Try
                        cbo_Day.SelectedIndex = CInt(bday(2))
                    Catch ex As Exception
                    End Try
                End If
            Else
                Expanded = False
            End If

            ByPass = False
        End Set
    End Property

    Const GoogleFullDateFormat As String = "yyyy-MM-dd"
    Const GoogleNoYearFormat As String = "--MM-dd"
    Const DateDisplayFormatYear As String = "MM/dd/yyyy"
    Const DateDisplayFormatNoYear As String = "MM-dd"

    Public ErrorMessage As String = ""

    Public Sub SetMonthYearLists()
        ByPass = True
        cbo_Month.Items.Clear()
        For i As Integer = 1 To 12
            cbo_Month.Items.Add(MonthName(i))
        Next

        cbo_Year.Items.Clear()
        ' The year choices run from 1900 up to the current year, though the year box text is
        ' checked separately with IsNumeric.
        For i As Integer = 1900 To Now.Year
            cbo_Year.Items.Add(i.ToString)
        Next
        ByPass = False
    End Sub

    Public Sub Clear()
        ByPass = True
        Try
            cbo_Day.SelectedIndex = -1
            cbo_Month.SelectedIndex = -1
            cbo_Year.SelectedItem = -1
            cbo_Year.Text = ""
        Catch ex As Exception
        End Try
        ' Clear also drops any Tag a caller attached, so Tag does not outlive the value it was set
        ' with.
        Me.Tag = Nothing
        Expanded = False
        ByPass = False
    End Sub

    'Property to get and set whether the control is expanded
    Private m_IsExpanded As Boolean = False
    Public Property Expanded() As Boolean
        Get
            Return m_IsExpanded
        End Get
        Set(ByVal value As Boolean)
            If value Then
                ' The fixed height of 50 reveals the date boxes, while collapsing to the button's
                ' height shows only the button. Image 1 and image 0 mark the two states.
                Me.Height = 50
                rbtn_AddItem.Image = Me.ImageList1.Images.Item(1)
            Else
                Me.Height = rbtn_AddItem.Height
                rbtn_AddItem.Image = Me.ImageList1.Images.Item(0)
            End If
            'Update the private flag
            m_IsExpanded = value
            Me.Refresh()
        End Set
    End Property


    Private Sub rbtn_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles rbtn_AddItem.Click
        ' Each click toggles between the collapsed and expanded layouts without changing the
        ' selected date.
        Expanded = Not m_IsExpanded
    End Sub

    Private Sub rbtn_DeleteMe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn_DeleteMe.Click
        'Clear all the user control items and collapse the user control
        Me.Clear()
        Me.Expanded = False
        ' The control has already been cleared, so listeners see an empty birthday.
        RaiseEvent ItemChanged(Me, New System.EventArgs)
    End Sub

    Private Sub control_Google_Birthday_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetMonthYearLists()
    End Sub

    Private Sub cbo_Day_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_Day.SelectedIndexChanged
        ' ByPass is checked here so that setting Birthday, which changes several boxes, raises no
        ' events.
        If ByPass Then Exit Sub
        RaiseEvent ItemChanged(Me, New System.EventArgs)
    End Sub

    Private Sub cbo_Month_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_Month.SelectedIndexChanged
        If ByPass Then Exit Sub
        RaiseEvent ItemChanged(Me, New System.EventArgs)
    End Sub

    Private Sub cbo_Year_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_Year.TextChanged
        If ByPass Then Exit Sub
        RaiseEvent ItemChanged(Me, New System.EventArgs)
    End Sub

End Class
