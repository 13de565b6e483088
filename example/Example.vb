''' <summary>
''' The example host: one window with a contacts control that holds the library's detail controls,
''' each given a sample contact's GData objects, and the Sign in, Captcha and Save buttons.
''' Run: Example.exe [captcha picture path or URL]
''' </summary>
Public Class Example
    Inherits Form

    Const Work As String = "http://schemas.google.com/g/2005#work"
    Const Home As String = "http://schemas.google.com/g/2005#home"
    ''' <summary>
    ''' Holds the first command-line argument, or an empty string when none is given, and is handed
    ''' to form_Captcha.DisplayCaptcha on each Captcha click.
    ''' </summary>
    Private ReadOnly CaptchaPath As String
    ''' <summary>
    ''' Field initializers run in declaration order, and the AddList calls below add their lists to
    ''' Contacts, so Contacts must stay declared above them. Fill lets it take the space the bottom
    ''' button panel leaves, and AutoScroll lets the stacked detail controls scroll.
    ''' </summary>
    Private ReadOnly Contacts As New control_Google_Contacts With {.Dock = DockStyle.Fill, .AutoScroll = True}
    ''' <summary>
    ''' Each AddList call docks a new list at the top of Contacts, so the lists stack in the order
    ''' of these declarations: e-mail, phone, IM, postal, dates.
    ''' </summary>
    Private ReadOnly Emails As control_Google_ItemList = AddList(control_Google_ItemList.GoogleItemType.Email)
    Private ReadOnly Phones As control_Google_ItemList = AddList(control_Google_ItemList.GoogleItemType.Telephone)
    Private ReadOnly IMs As control_Google_ItemList = AddList(control_Google_ItemList.GoogleItemType.Instant_Messaging)
    Private ReadOnly Addresses As control_Google_ItemList = AddList(control_Google_ItemList.GoogleItemType.Postal_Address)
    Private ReadOnly Dates As control_Google_ItemList = AddList(control_Google_ItemList.GoogleItemType.Important_Date)
    Private ReadOnly Birthday As New control_Google_Birthday
    Private ReadOnly Notes As New control_Google_ItemNote
    Private ReadOnly Groups As New control_Google_Groups

    ''' <summary>
    ''' When no argument is given, the captcha path is empty and the Captcha button reports the
    ''' failure from DisplayCaptcha.
    ''' </summary>
    <STAThread()> Shared Sub Main(ByVal args As String())
        Application.Run(New Example(If(args.Length > 0, args(0), "")))
    End Sub

    Public Sub New(ByVal captchaPath As String)
        Me.CaptchaPath = captchaPath
        Text = "Google_Controls example"
        ClientSize = New Size(520, 640)
        ' Windows Forms lays out docked controls from the back of the z-order forward. Bringing
        ' each control to the front after adding it docks it after every control already there, so
        ' it sits below them. Birthday, notes and groups therefore follow the five lists, in this
        ' order.
        For Each ctl As Control In New Control() {Birthday, Notes, Groups}
            ctl.Dock = DockStyle.Top
            Contacts.Controls.Add(ctl)
            ctl.BringToFront()
        Next
        ' Contacts is added before the button panel, so it sits behind the panel in z-order. The
        ' Bottom panel is docked first, and the Fill control gets only what remains.
        Controls.Add(Contacts)
        Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .AutoSize = True}
        ' All three buttons share one handler, which tells them apart by their Text. Changing a
        ' caption here means changing the matching Case in Button_Click.
        For Each b As Button In New Button() {New Button With {.Text = "Sign in...", .AutoSize = True}, New Button With {.Text = "Captcha...", .AutoSize = True}, New Button With {.Text = "Save", .AutoSize = True}}
            AddHandler b.Click, AddressOf Button_Click
            buttons.Controls.Add(b)
        Next
        Controls.Add(buttons)

        Emails.Display(New ExtensionCollection(Of EMail) From {New EMail With {.Address = "jane@example.com", .Rel = Work}, New EMail With {.Address = "jane.doe@example.org", .Rel = Home}})
        Phones.Display(New ExtensionCollection(Of PhoneNumber) From {New PhoneNumber With {.Value = "555-0100", .Rel = Home}})
        IMs.Display(New ExtensionCollection(Of IMAddress) From {New IMAddress With {.Address = "jane.doe", .Label = "Skype"}})
        Addresses.Display(New ExtensionCollection(Of StructuredPostalAddress) From {New StructuredPostalAddress With {.FormattedAddress = "1 Main Street" & vbLf & "Springfield", .Rel = Work}})
        ' The When has the same start and end date and is marked as all-day.
        Dates.Display(New ExtensionCollection(Of [Event]) From {New [Event] With {.Relation = "anniversary", .When = New [When](New Date(2005, 6, 1), New Date(2005, 6, 1), True)}})
        ' The birthday is set only when the control raises Load, not here in the constructor.
        AddHandler Birthday.Load, Sub(sender, e) Birthday.Birthday = "1980-01-15"
        Notes.Text = "Met at the conference." & vbLf & "Prefers e-mail."
        For Each title As String In New String() {"System Group: My Contacts", "Friends", "Coworkers"}
            ' Each Id ends in the title's length: 25 for "System Group: My Contacts", 7 for
            ' "Friends" and 9 for "Coworkers". These differ, so no two sample groups share an Id.
            Groups.GoogleGroups.Add(New Google.Contacts.Group With {.Title = title, .Id = "http://www.google.com/m8/feeds/groups/jane%40example.com/base/" & title.Length})
        Next
        ' Index 1 is "Friends", so its Id is the only membership shown as ticked.
        Groups.Display(New ExtensionCollection(Of GroupMembership) From {New GroupMembership With {.HRef = Groups.GoogleGroups(1).Id}})
    End Sub

    Private Function AddList(ByVal type As control_Google_ItemList.GoogleItemType) As control_Google_ItemList
        Dim list As New control_Google_ItemList With {.GoogleType = type, .Dock = DockStyle.Top}
        Contacts.Controls.Add(list)
        list.BringToFront()
        Return list
    End Function

    Private Sub Button_Click(ByVal sender As Object, ByVal e As EventArgs)
        Select Case DirectCast(sender, Button).Text
            Case "Sign in..."
                ' Whatever the dialog result, the title then shows Contacts.GoogleUser, which
                ' stays empty until something sets it.
                Using dlg As New form_GoogleLogin With {.ParentGoogleContactControl = Contacts}
                    dlg.ShowDialog(Me)
                End Using
                Text = "Google_Controls example - " & Contacts.GoogleUser
            Case "Captcha..."
                Using dlg As New form_Captcha
                    ' DisplayCaptcha runs before ShowDialog. A picture that cannot be loaded, such
                    ' as with an empty path, shows a message and returns without opening the
                    ' dialog. Using still disposes the dialog.
                    Try
                        dlg.DisplayCaptcha(CaptchaPath)
                    Catch ex As Exception
                        MessageBox.Show("No captcha picture: " & ex.Message, "Captcha")
                        Return
                    End Try
                    Dim result As DialogResult = dlg.ShowDialog(Me)
                    ' The typed response and the dialog result are both reported, whichever button
                    ' closed the dialog.
                    MessageBox.Show("Response: " & dlg.CaptchaResponse & vbCrLf & "Result: " & result.ToString, "Captcha")
                End Using
            Case "Save"
                Dim report As String = ""
                For Each list As control_Google_ItemList In New control_Google_ItemList() {Emails, Phones, IMs, Addresses, Dates}
                    report &= list.GoogleType.ToString & ": " & list.ToHTML & vbCrLf
                Next
                report &= "Counts: e-mail " & Emails.GetEmailAddresses.Count & ", phone " & Phones.GetPhoneNumbers.Count & ", IM " & IMs.GetIMAddresses.Count &
                    ", postal " & Addresses.GetPostalAddresses.Count & ", dates " & Dates.GetEventDates.Count & vbCrLf
                ' An empty birthday reports nothing. A valid one reports its Birthday string, and
                ' any other reports the control's ErrorMessage.
                report &= "Birthday: " & If(Birthday.BirthdayIsEmpty, "", If(Birthday.HasValidBirthday, Birthday.Birthday, Birthday.ErrorMessage)) & vbCrLf
                report &= "Notes: " & Notes.Text & vbCrLf
                report &= "Groups: " & Groups.ToHTML & " (" & Groups.GetMemberships.Count & " memberships)"
                MessageBox.Show(report, "Save")
        End Select
    End Sub

End Class
