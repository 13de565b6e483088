Imports Account = Google_Controls.My.MySettings

''' <summary>The sign-in dialog and the contacts control it hands the account to.</summary>
Public Class LoginTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit disposes each test's instance after it runs; blanking and saving both settings keeps
    ''' one test's stored account from reaching the next.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Account.Default.GoogleUser = ""
        Account.Default.GooglePassword = ""
        Account.Default.Save()
    End Sub

    ''' <summary>
    ''' Shows the dialog non-modally and pumps messages, so its Load runs and fills the fields from
    ''' the saved settings before the test reads them.
    ''' </summary>
    Private Shared Function OpenLogin(ByVal contacts As control_Google_Contacts) As form_GoogleLogin
        Dim login As New form_GoogleLogin With {.ParentGoogleContactControl = contacts}
        login.Show()
        Application.DoEvents()
        Return login
    End Function

    ''' <summary>
    ''' With the remember box checked, sign-in closes with OK, copies the user and password into the
    ''' parent control and saves them. The saved password must not contain the typed text, yet a
    ''' fresh dialog shows it again as typed. A password setting assigned directly, without Save,
    ''' also comes back unchanged, and a Nothing parent is allowed.
    ''' </summary>
    <Fact> Sub SignIn_Remembered_HandsTheAccountOnAndKeepsItForTheNextDialog()
        Dim contacts As New control_Google_Contacts
        Dim login As form_GoogleLogin = OpenLogin(contacts)
        login.TextBoxX1.Text = "jane@example.com"
        login.TextBoxX2.Text = "secret"
        login.CheckBoxX1.Checked = True
        login.rbtn_SignIn.PerformClick()

        Assert.Equal(DialogResult.OK, login.DialogResult)
        Assert.Equal("jane@example.com", contacts.GoogleUser)
        Assert.Equal("secret", contacts.GooglePassword)
        Account.Default.Reload()
        Assert.Equal("jane@example.com", Account.Default.GoogleUser)
        Assert.DoesNotContain("secret", Account.Default.GooglePassword)

        Dim again As form_GoogleLogin = OpenLogin(New control_Google_Contacts)
        Assert.Equal("jane@example.com", again.TextBoxX1.Text)
        Assert.Equal("secret", again.TextBoxX2.Text)
        Assert.True(again.CheckBoxX1.Checked)

        Account.Default.GooglePassword = "saved in plain text"
        Assert.Equal("saved in plain text", OpenLogin(Nothing).TextBoxX2.Text)
    End Sub

    ''' <summary>
    ''' Unchecking the box still hands the account to the parent, but it clears the saved user, so
    ''' the next dialog opens with the box unchecked.
    ''' </summary>
    <Fact> Sub SignIn_NotRemembered_ErasesTheSavedAccount()
        Account.Default.GoogleUser = "jane@example.com"
        Account.Default.GooglePassword = "secret"
        Account.Default.Save()
        Dim contacts As New control_Google_Contacts
        Dim login As form_GoogleLogin = OpenLogin(contacts)
        login.CheckBoxX1.Checked = False
        login.rbtn_SignIn.PerformClick()

        Assert.Equal("jane@example.com", contacts.GoogleUser)
        Account.Default.Reload()
        Assert.Equal("", Account.Default.GoogleUser)
        Assert.False(OpenLogin(New control_Google_Contacts).CheckBoxX1.Checked)
    End Sub

    ''' <summary>
    ''' The inner button of each text box, found by CustomButton, clears only its own box.
    ''' </summary>
    <Fact> Sub ClearButtons_EmptyTheirOwnBox()
        Dim login As form_GoogleLogin = OpenLogin(Nothing)
        login.TextBoxX1.Text = "jane@example.com"
        login.TextBoxX2.Text = "secret"
        CustomButton(login.TextBoxX2).PerformClick()
        Assert.Equal("jane@example.com", login.TextBoxX1.Text)
        Assert.Equal("", login.TextBoxX2.Text)
        CustomButton(login.TextBoxX1).PerformClick()
        Assert.Equal("", login.TextBoxX1.Text)
    End Sub

    ''' <summary>
    ''' Answer presses Cancel on the confirmation, which must leave the settings, the parent, the
    ''' fields and the parent's item list untouched. Pressing OK then clears the saved account, the
    ''' parent's user and password, the rows of the list inside it, both fields and the check box.
    ''' </summary>
    <Fact> Sub Reset_Confirmed_WipesSettingsParentAndFields_Cancelled_LeavesAll()
        Account.Default.GoogleUser = "jane@example.com"
        Account.Default.GooglePassword = "secret"
        Account.Default.Save()
        Dim contacts As control_Google_Contacts = Host(New control_Google_Contacts With {.GoogleUser = "jane@example.com", .GooglePassword = "secret"})
        Dim list As New control_Google_ItemList
        contacts.Controls.Add(list)
        list.Display(New ExtensionCollection(Of EMail) From {New EMail With {.Address = "jane@example.com"}})
        Dim login As form_GoogleLogin = OpenLogin(contacts)

        Dim seen As String = Answer("Cancel", Sub() login.rbtn_Reset.PerformClick())
        Assert.Contains("Reset your Google account information?", seen)
        Assert.Equal("jane@example.com", contacts.GoogleUser)
        Assert.Equal("jane@example.com", login.TextBoxX1.Text)
        Assert.True(login.CheckBoxX1.Checked)
        Assert.Single(RowsOf(Of control_GoogleItem)(list))

        Answer("OK", Sub() login.rbtn_Reset.PerformClick())
        Account.Default.Reload()
        Assert.Equal("", Account.Default.GoogleUser)
        Assert.Equal("", Account.Default.GooglePassword)
        Assert.Equal("", contacts.GoogleUser)
        Assert.Equal("", contacts.GooglePassword)
        Assert.Empty(RowsOf(Of control_GoogleItem)(list))
        Assert.Equal("", login.TextBoxX1.Text)
        Assert.Equal("", login.TextBoxX2.Text)
        Assert.False(login.CheckBoxX1.Checked)
    End Sub

    ''' <summary>
    ''' The Help button opens a modal box that Answer closes with OK; only the start of its caption
    ''' is checked.
    ''' </summary>
    <Fact> Sub Help_WhenNoBrowserCanBeStarted_SaysSoInAWarningBox()
        Dim login As form_GoogleLogin = OpenLogin(Nothing)
        Dim seen As String = Answer("OK", Sub() login.rbtn_Help.PerformClick())
        Assert.StartsWith("Privacy & Security|", seen)
    End Sub

    ''' <summary>
    ''' The group's Id and the membership's HRef are the same value, so the membership shows as one
    ''' group. Clear must then empty the item list, the birthday, the notes and the groups held by
    ''' the contacts control.
    ''' </summary>
    <Fact> Sub ContactsClear_EmptiesEveryDetailControlItHolds()
        Dim contacts As New control_Google_Contacts
        Dim list As New control_Google_ItemList
        Dim birthday As New control_Google_Birthday
        Dim notes As New control_Google_ItemNote With {.Text = "note"}
        Dim groups As New control_Google_Groups
        contacts.Controls.AddRange({list, birthday, notes, groups})
        Host(contacts)
        list.Display(New ExtensionCollection(Of EMail) From {New EMail With {.Address = "jane@example.com"}})
        birthday.Birthday = "1980-02-15"
        groups.GoogleGroups.Add(New Google.Contacts.Group With {.Title = "Friends", .Id = GroupId & "1"})
        groups.Display(New ExtensionCollection(Of GroupMembership) From {New GroupMembership With {.HRef = GroupId & "1"}})

        contacts.Clear()

        Assert.Empty(RowsOf(Of control_GoogleItem)(list))
        Assert.True(birthday.BirthdayIsEmpty)
        Assert.True(String.IsNullOrEmpty(notes.Text))
        Assert.Equal(0, groups.Groups)
    End Sub

End Class
