''' <summary>Birthday, notes, groups and the captcha dialog and their rules.</summary>
Public Class DetailTests

    ''' <summary>
    ''' A SelectedIndex of -1 leaves a box with no selection. The tests below treat day index 0 as
    ''' no date chosen, while month index 0 counts as a month.
    ''' </summary>
    Private Shared Sub Pick(ByVal birthday As control_Google_Birthday, ByVal day As Integer, ByVal month As Integer, ByVal year As String)
        birthday.cbo_Day.SelectedIndex = day
        birthday.cbo_Month.SelectedIndex = month
        birthday.cbo_Year.Text = year
    End Sub

    ''' <summary>
    ''' Birthday accepts both a full "yyyy-MM-dd" value and a year-less "--MM-dd" value, and gives
    ''' each back unchanged. Setting either one expands the control.
    ''' </summary>
    <Fact> Sub Birthday_RoundTripsBothForms_AndDeleteClearsAndCollapses()
        Dim birthday As control_Google_Birthday = Host(New control_Google_Birthday)
        birthday.Birthday = "1980-01-15"
        Assert.True(birthday.Expanded)
        Assert.Equal("January", birthday.cbo_Month.Text)
        Assert.True(birthday.HasValidBirthday, birthday.ErrorMessage)
        Assert.False(birthday.BirthdayIsEmpty)
        Assert.Equal("1980-01-15", birthday.Birthday)
        ' The year-less form leaves the year box blank, and reading Birthday rebuilds the "--"
        ' form from it.
        birthday.Birthday = "--12-05"
        Assert.Equal("", birthday.cbo_Year.Text)
        Assert.Equal("--12-05", birthday.Birthday)

        ' The handler is attached only after the values are set, so it counts only the delete:
        ' exactly one ItemChanged.
        Dim changes As Integer = 0
        AddHandler birthday.ItemChanged, Sub(s, e) changes += 1
        birthday.rbtn_DeleteMe.PerformClick()
        Assert.True(birthday.BirthdayIsEmpty)
        Assert.False(birthday.Expanded)
        ' Collapsed, the control is only as tall as its add button. Adding again restores the full
        ' height of 50.
        Assert.Equal(birthday.rbtn_AddItem.Height, birthday.Height)
        Assert.Equal(1, changes)
        birthday.rbtn_AddItem.PerformClick()
        Assert.Equal(50, birthday.Height)
    End Sub

    <Fact> Sub Birthday_EachRuleGivesItsMessage()
        Dim birthday As control_Google_Birthday = Host(New control_Google_Birthday)
        ' A fresh control, with nothing picked, counts as both empty and valid, so an untouched
        ' birthday produces no error.
        Assert.True(birthday.HasValidBirthday)
        Assert.True(birthday.BirthdayIsEmpty)
        Pick(birthday, 15, -1, "")
        Assert.False(birthday.HasValidBirthday)
        Assert.StartsWith("No birthday month is selected.", birthday.ErrorMessage)
        ' With day index 0 and January, a month is chosen, so the birthday is no longer empty. It
        ' is still invalid because no date is chosen.
        Pick(birthday, 0, 0, "")
        Assert.False(birthday.BirthdayIsEmpty)
        Assert.False(birthday.HasValidBirthday)
        Assert.StartsWith("No birthday date is selected.", birthday.ErrorMessage)
        Pick(birthday, 0, -1, "1980")
        Assert.False(birthday.HasValidBirthday)
        Assert.StartsWith("No birthday date or month is selected but a year is entered.", birthday.ErrorMessage)
        ' A year that is not all digits, here 19x0, is rejected with a message that quotes it.
        ' With the year blank, the same day and month pass.
        Pick(birthday, 15, 0, "19x0")
        Assert.False(birthday.HasValidBirthday)
        Assert.StartsWith("The birthday year 19x0 does not appear", birthday.ErrorMessage)
        Pick(birthday, 15, 0, "")
        Assert.True(birthday.HasValidBirthday)
        Assert.Equal("", birthday.ErrorMessage)
    End Sub

    ''' <summary>
    ''' Text stores LF line ends, while the text box shows CRLF. Setting Text raises no ItemChanged,
    ''' but each user edit, stamp or delete raises exactly one.
    ''' </summary>
    <Fact> Sub Notes_StoreLfShowCrLf_StampAndDelete_RaiseItemChangedOnce()
        Dim notes As control_Google_ItemNote = Host(New control_Google_ItemNote)
        Dim changes As Integer = 0
        AddHandler notes.ItemChanged, Sub(s, e) changes += 1
        notes.Text = "one" & vbLf & "two"
        Assert.Equal("one" & vbCrLf & "two", notes.txtNotes.Text)
        Assert.Equal("one" & vbLf & "two", notes.Text)
        Assert.True(notes.Expanded)
        Assert.Equal(0, changes)

        notes.txtNotes.Text &= "!"
        Assert.Equal(1, changes)
        notes.rbtn_DateTimeStamp.PerformClick()
        Dim stamp As String = Now.ToShortDateString & " "
        Assert.StartsWith(stamp, notes.txtNotes.Text)
        Assert.EndsWith(": " & vbCrLf & "one" & vbCrLf & "two!", notes.txtNotes.Text)
        ' The stamp goes in front of the old text and leaves the caret just after its ": ", where
        ' a typed note continues the stamp.
        Assert.Equal(notes.txtNotes.Text.IndexOf(": ") + 2, notes.txtNotes.SelectionStart)
        Assert.Equal(2, changes)

        notes.rbtn_DeleteMe.PerformClick()
        Assert.Equal("", notes.txtNotes.Text)
        Assert.False(notes.Expanded)
        Assert.Equal(3, changes)
        notes.rbtn_AddItem.PerformClick()
        Assert.Equal(139, notes.Height)
    End Sub

    <Fact> Sub Groups_TickMembershipsByHRef_ToggleRaisesItemChanged_AndGetMembershipsReturnsTicked()
        Dim groups As control_Google_Groups = Host(New control_Google_Groups)
        ' Of the four groups, the one with an empty title is not counted, so Groups is 3.
        For Each g As String() In {({"System Group: My Contacts", GroupId & "1"}), ({"Friends", GroupId & "2"}), ({"", GroupId & "3"}), ({"Coworkers", GroupId & "4"})}
            groups.GoogleGroups.Add(New Google.Contacts.Group With {.Title = g(0), .Id = g(1)})
        Next
        ' GroupId 9 matches no group and is ignored, so only Friends is ticked.
        groups.Display(New ExtensionCollection(Of GroupMembership) From {New GroupMembership With {.HRef = GroupId & "2"}, New GroupMembership With {.HRef = GroupId & "9"}})
        Assert.Equal(3, groups.Groups)
        Assert.Equal(1, groups.CheckedCount)
        Assert.True(groups.Expanded)
        Assert.Equal("Friends", groups.ToHTML)

        Dim tree As DevComponents.AdvTree.AdvTree = groups.Controls.OfType(Of DevComponents.AdvTree.AdvTree).Single()
        ' This matches the stub tree's row height, Font.Height + 4, so y = 2 falls in the first
        ' row and row + 2 in the second.
        Dim row As Integer = tree.Font.Height + 4
        Dim changes As Integer = 0
        AddHandler groups.ItemChanged, Sub(s, e) changes += 1
        ' x = 100 is past the stub's 20-pixel check box column. The row is clicked, but nothing
        ' toggles and no ItemChanged follows.
        ClickAt(tree, 100, 2)
        Assert.Equal(0, changes)
        ClickAt(tree, 5, 2)
        Assert.Equal(1, changes)
        ' The "System Group: " prefix is dropped, and ticked titles are joined in list order.
        Assert.Equal("My Contacts, Friends", groups.ToHTML)
        ClickAt(tree, 5, row + 2)
        Assert.Equal(2, changes)
        ' After the first row is ticked and Friends is unticked, only group 1 remains a
        ' membership.
        Assert.Equal({GroupId & "1"}, groups.GetMemberships().Select(Function(m) m.HRef))

        ' An empty membership list unticks every group and collapses the control.
        groups.Display(New ExtensionCollection(Of GroupMembership))
        Assert.Equal(0, groups.CheckedCount)
        Assert.False(groups.Expanded)
        Assert.Equal("", groups.ToHTML)
    End Sub

    <Fact> Sub Captcha_ShowsThePicture_ReturnsTheTextAsTyped_AndSetsDialogResult()
        ' A 20 by 10 PNG is written to the temp folder, so the width check below shows that this
        ' exact picture was loaded.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "captcha-test.png")
        Using picture As New Bitmap(20, 10)
            picture.Save(path, Imaging.ImageFormat.Png)
        End Using
        For Each pressed As DialogResult In {DialogResult.OK, DialogResult.Cancel}
            Dim captcha As New form_Captcha
            captcha.Show()
            captcha.DisplayCaptcha(path)
            Assert.Equal(20, captcha.PictureBox1.Image.Width)
            captcha.Controls.OfType(Of TextBox).Single().Text = " Ab3 "
            ' The response is returned as typed, including its spaces, with no trimming or case
            ' change.
            Assert.Equal(" Ab3 ", captcha.CaptchaResponse())
            If pressed = DialogResult.OK Then captcha.OK_Button.PerformClick() Else captcha.Cancel_Button.PerformClick()
            Assert.Equal(pressed, captcha.DialogResult)
        Next
        ' A missing file makes DisplayCaptcha throw. This is the failure that the example's
        ' Captcha button catches and reports.
        Assert.ThrowsAny(Of Exception)(Sub() Call New form_Captcha().DisplayCaptcha(path & ".missing"))
    End Sub

End Class
