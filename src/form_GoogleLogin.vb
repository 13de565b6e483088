#Region " Imported Namespaces "

#End Region

''' <summary>
''' Collects Google account credentials and can remember them in the per-user application settings,
''' with the password encrypted for the current Windows user. On load, a remembered user name
''' refills the boxes. Sign-in either saves or erases the stored values, passes the typed values to
''' the owning contacts control if one is assigned, and closes with OK. Reset asks for confirmation,
''' then wipes the settings, the parent control's credentials and the form's fields.
''' </summary>
Public Class form_GoogleLogin

#Region " Public Properties "

    ''' <summary>
    ''' Optional link to the owning control; when Nothing, sign-in and reset only change the
    ''' settings and this form.
    ''' </summary>
    Public ParentGoogleContactControl As control_Google_Contacts

#End Region

#Region " Constructor and Deconstructor "


#End Region

#Region " Event Handlers "

    Private Sub form_GoogleLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Load GOOGLE ACCOUNT settings for this user....
        If Not String.IsNullOrEmpty(My.Settings.GoogleUser) Then
            'Result = user remembers google account
            TextBoxX1.AutoCompleteCustomSource.Add(My.Settings.GoogleUser)
            CheckBoxX1.Checked = True
            TextBoxX1.Text = My.Settings.GoogleUser
            Try
                TextBoxX2.Text = Encoding.UTF8.GetString(ProtectedData.Unprotect(Convert.FromBase64String(My.Settings.GooglePassword), Nothing, DataProtectionScope.CurrentUser))
            Catch ex As Exception
                'Result = a password saved before it was encrypted is read as it stands
                TextBoxX2.Text = My.Settings.GooglePassword
            End Try
        End If
    End Sub

    Private Sub rbtn_SignIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn_SignIn.Click

        'UPDATE ACCOUNT SETTINGS FOR THIS USER (PASSWORD ENCRYPTED FOR THIS USER), OR ERASE THEM....
        If CheckBoxX1.Checked Then
            My.Settings.GoogleUser = TextBoxX1.Text
            ' The password's UTF-8 bytes are encrypted for the current user and then
            ' Base64-encoded because the setting holds a string. The Nothing entropy must match
            ' the Unprotect call on load.
            My.Settings.GooglePassword = Convert.ToBase64String(ProtectedData.Protect(Encoding.UTF8.GetBytes(TextBoxX2.Text), Nothing, DataProtectionScope.CurrentUser))
            My.Settings.Save()
        Else
            ' An empty user name makes the load handler skip restoring anything next time.
            My.Settings.GoogleUser = ""
            My.Settings.GooglePassword = ""
            My.Settings.Save()
        End If

        'UPDATE PARENT CONTACT GROUP CONTROL
        If Not IsNothing(ParentGoogleContactControl) Then
            ParentGoogleContactControl.GoogleUser = TextBoxX1.Text
            ' The parent gets the password as typed, not the encrypted setting.
            ParentGoogleContactControl.GooglePassword = TextBoxX2.Text
        End If

        ' Lets a caller using ShowDialog see OK. Reset never sets a result.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub TextBoxX1_ButtonCustomClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX1.ButtonCustomClick
        TextBoxX1.Text = ""
    End Sub

    Private Sub TextBoxX2_ButtonCustomClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX2.ButtonCustomClick
        TextBoxX2.Text = ""
    End Sub

    Private Sub rbtn_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn_Reset.Click
        Dim ResetDLG As New DevComponents.DotNetBar.TaskDialogInfo("Google Account....", DevComponents.DotNetBar.eTaskDialogIcon.Key32, "Reset your Google account information?", "This action will erase your Google account email and password from this program. <u>This action does not change or erase your actual Google account</u>.", DevComponents.DotNetBar.eTaskDialogButton.Ok Or DevComponents.DotNetBar.eTaskDialogButton.Cancel)

        ' Only a Cancel result stops the reset.
        If DevComponents.DotNetBar.TaskDialog.Show(Me, ResetDLG) = DevComponents.DotNetBar.eTaskDialogResult.Cancel Then Return

        'WIPE OUT SETTINGS FOR THIS USER....
        My.Settings.GoogleUser = ""
        My.Settings.GooglePassword = ""
        My.Settings.Save()

        'UPDATE PARENT CONTACT GROUP CONTROL
        If Not IsNothing(ParentGoogleContactControl) Then
            ParentGoogleContactControl.GooglePassword = ""
            ParentGoogleContactControl.GoogleUser = ""
            ParentGoogleContactControl.Clear()
        End If

        ' Drops the remembered user name that the load handler added to the suggestions.
        TextBoxX1.AutoCompleteCustomSource.Clear()
        TextBoxX1.Text = ""
        TextBoxX2.Text = ""
        CheckBoxX1.Checked = False
    End Sub

    Private Sub rbtn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn_Help.Click
        Try
            System.Diagnostics.Process.Start("http://www.crm-vendor.example/crm_sales_university/login-and-privacy")
        Catch ex As Exception
            DevComponents.DotNetBar.MessageBoxEx.Show("Unable to access the Example Vendor website. :" & ex.Message, "Privacy & Security", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
        End Try
    End Sub


#End Region

End Class
