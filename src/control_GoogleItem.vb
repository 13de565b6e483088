' Edits one Google contact detail (an IM address, e-mail, phone number or postal address) through
' a text box for the value and a combo box for its type. A Display overload must run first: it
' stores the entry object in Tag, fills both controls, and holds Bypass so the change handlers
' ignore that setup. Later user edits are written back into the Tag object, its Rel or Label is
' set from the combo text, Dirty is set, and ItemChanged is raised. The delete button only raises
' DeleteMe; the owner does any removal.
Imports Google.GData.Extensions
Imports DevComponents.DotNetBar

Public Class control_GoogleItem

    ''' <summary>
    ''' Carries the bound entry object from Tag, not the control.
    ''' </summary>
    Public Event ItemChanged(ByVal sender As Object)
    Public Event DeleteMe(ByVal sender As control_GoogleItem)

    Private m_Watermark As String = ""

    ''' <summary>
    ''' The IM overload of Display sets the text box watermark directly, so this getter can then
    ''' return a different value than the box shows.
    ''' </summary>
    Public Property WatermarkText() As String
        Get
            Return m_Watermark
        End Get
        Set(ByVal value As String)
            m_Watermark = value
            Me.TextBox_Data.WatermarkText = value
        End Set
    End Property

    ''' <summary>
    ''' Set True by either change handler; each Display resets it to False.
    ''' </summary>
    Public Dirty As Boolean = False
    ''' <summary>
    ''' While True, both TextChanged handlers return at once, so text set by code is not written
    ''' back into Tag.
    ''' </summary>
    Private Bypass As Boolean = False

#Region "HasData?"

    Public ReadOnly Property HasData() As Boolean
        Get
            Return Not String.IsNullOrEmpty(Me.TextBox_Data.Text)
        End Get
    End Property

#End Region


#Region "ToHTML"

    ''' <summary>
    ''' Returns "" when the box is empty; otherwise, for example, "555-1234" with type "Home" gives
    ''' "555-1234 - Home&lt;br/&gt;".
    ''' </summary>
    Public Function ToHTML() As String

        Dim t As String = ""

        If Me.TextBox_Data.TextLength > 0 Then
            If Me.cbo_Type.Text.Length = 0 Then
                t = Me.TextBox_Data.Text & "<br/>"
            Else
                t = Me.TextBox_Data.Text & " - " & Me.cbo_Type.Text & "<br/>"
            End If
        End If

        Return t
    End Function

#End Region


#Region "SetTypeList"

    Private Sub SetTypeList_HomeWorkOther(Optional ByVal CurrentValue As String = "")

        Me.cbo_Type.Items.Clear()
        Me.cbo_Type.Items.Add("Work")
        Me.cbo_Type.Items.Add("Home")
        Me.cbo_Type.Items.Add("Other")

        ' The comparison ignores case; an unknown label is appended so the combo can hold it as an
        ' item.
        If Not String.IsNullOrEmpty(CurrentValue) AndAlso _
            (CurrentValue.ToLower <> "work" And _
            CurrentValue.ToLower <> "home" And _
            CurrentValue.ToLower <> "other") Then
            Me.cbo_Type.Items.Add(CurrentValue)
        End If

    End Sub

    Private Sub SetTypeList_InstantMessengers(Optional ByVal CurrentValue As String = "")

        Me.cbo_Type.Items.Clear()
        Me.cbo_Type.Items.Add("Google Talk")
        Me.cbo_Type.Items.Add("AIM")
        Me.cbo_Type.Items.Add("Yahoo")
        Me.cbo_Type.Items.Add("Skype")
        Me.cbo_Type.Items.Add("QQ")
        Me.cbo_Type.Items.Add("MSN")
        Me.cbo_Type.Items.Add("ICQ")
        Me.cbo_Type.Items.Add("Jabber")

        ' InStr matches substrings, so "talk" or "aim" count as known and are not appended, while
        ' "Gadu" is.
        If Not String.IsNullOrEmpty(CurrentValue) AndAlso _
            InStr("google talk aim yahoo skype qq msn icq jabber", CurrentValue.ToLower) = 0 Then
            Me.cbo_Type.Items.Add(CurrentValue)
        End If

    End Sub

#End Region

#Region "Display"

    Public Sub Display(ByVal IM_Address As IMAddress)
        ' Bypass must be set before any control text changes, or the handlers would write into the
        ' new entry and mark it Dirty.
        Bypass = True

        ' A missing entry is replaced with an empty one, so Tag is never Nothing and later edits
        ' still have a target.
        If IsNothing(IM_Address) Then IM_Address = New IMAddress
        Me.Tag = IM_Address

        If Not String.IsNullOrEmpty(IM_Address.Address) Then
            Me.TextBox_Data.Text = IM_Address.Address
        End If
        Me.TextBox_Data.WatermarkText = "Username or email"

        Me.SetTypeList_InstantMessengers(IM_Address.Label)

        Dim sType As String = "Google Talk"
        If Not String.IsNullOrEmpty(IM_Address.Label) Then
            sType = IM_Address.Label
        End If
        Bypass = True
        Me.cbo_Type.Text = sType
        Bypass = False

        Dirty = False
        Bypass = False
    End Sub

    Public Sub Display(ByVal e_Mail As EMail)
        Bypass = True

        If IsNothing(e_Mail) Then e_Mail = New EMail
        Me.Tag = e_Mail

        If Not String.IsNullOrEmpty(e_Mail.Address) Then
            Me.TextBox_Data.Text = e_Mail.Address
        End If

        Me.SetTypeList_HomeWorkOther(e_Mail.Label)

        Dim sType As String = "Work"
        ' A non-empty Label is the type. Else, when both flags are set, Other wins; with neither, Work.
        If e_Mail.Home Then sType = "Home"
        If e_Mail.Other Then sType = "Other"
        If Not String.IsNullOrEmpty(e_Mail.Label) Then sType = e_Mail.Label
        Bypass = True
        Me.cbo_Type.Text = sType
        Bypass = False
        Dirty = False
        Bypass = False
    End Sub

    Public Sub Display(ByVal e_Phone As PhoneNumber)
        Bypass = True

        If IsNothing(e_Phone) Then e_Phone = New PhoneNumber
        Me.Tag = e_Phone

        If Not String.IsNullOrEmpty(e_Phone.Value) Then
            Me.TextBox_Data.Text = e_Phone.Value
        End If

        Me.SetTypeList_HomeWorkOther(e_Phone.Label)

        ' Same precedence as the e-mail overload: Label, then Other, then Home, then Work.
        Dim sType As String = "Work"
        If e_Phone.Home Then sType = "Home"
        If e_Phone.Other Then sType = "Other"
        If Not String.IsNullOrEmpty(e_Phone.Label) Then sType = e_Phone.Label
        Bypass = True
        Me.cbo_Type.Text = sType
        Bypass = False
        Dirty = False
        Bypass = False
    End Sub

    Public Sub Display(ByVal PostalAddress As StructuredPostalAddress)
        Bypass = True

        If IsNothing(PostalAddress) Then PostalAddress = New StructuredPostalAddress
        Me.Tag = PostalAddress

        ' The postal view uses a multi-line box three times taller, hides the clear button, and
        ' resizes the control to fit it.
        Me.TextBox_Data.Multiline = True
        Me.TextBox_Data.AcceptsReturn = True
        Me.TextBox_Data.ButtonCustom.Visible = False
        Me.TextBox_Data.ScrollBars = ScrollBars.Both
        Me.TextBox_Data.Height = Me.TextBox_Data.Height * 3
        Me.Height = Me.TextBox_Data.Height + 4
        Me.Refresh()

        If Not String.IsNullOrEmpty(PostalAddress.FormattedAddress) Then
            ' The stored address uses LF line breaks; the text box needs CRLF to show them.
            Me.TextBox_Data.Text = Replace(PostalAddress.FormattedAddress, vbLf, vbCrLf)
        End If
        Me.SetTypeList_HomeWorkOther(PostalAddress.Label)
        Bypass = True
        ' Unlike the e-mail and phone overloads, a known Rel takes precedence over Label here;
        ' with no match and no Label, the combo text is left unchanged.
        If PostalAddress.Rel = "http://schemas.google.com/g/2005#home" Then
            Me.cbo_Type.Text = "Home"
        ElseIf PostalAddress.Rel = "http://schemas.google.com/g/2005#work" Then
            Me.cbo_Type.Text = "Work"
        ElseIf PostalAddress.Rel = "http://schemas.google.com/g/2005#other" Then
            Me.cbo_Type.Text = "Other"
        ElseIf Not String.IsNullOrEmpty(PostalAddress.Label) Then
            Me.cbo_Type.Text = PostalAddress.Label
        End If
        Bypass = False

        Dirty = False
        Bypass = False
    End Sub

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Clearing the text fires TextChanged, which empties the bound value.
    ''' </summary>
    Private Sub TextBox_Data_ButtonCustomClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Data.ButtonCustomClick
        Me.TextBox_Data.Text = ""
    End Sub

    Private Sub TextBox_Data_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Data.TextChanged
        If Bypass Then Exit Sub


        If IsNothing(Me.Tag) Then Exit Sub

        If TypeOf Me.Tag Is EMail Then
            DirectCast(Me.Tag, EMail).Address = Me.TextBox_Data.Text
        ElseIf TypeOf Me.Tag Is PhoneNumber Then
            DirectCast(Me.Tag, PhoneNumber).Value = Me.TextBox_Data.Text
        ElseIf TypeOf Me.Tag Is IMAddress Then
            DirectCast(Me.Tag, IMAddress).Address = Me.TextBox_Data.Text
        ElseIf TypeOf Me.Tag Is StructuredPostalAddress Then
            Dim t As String = ""
            ' Blank lines are dropped and each kept line gets a leading LF; for example, "1 Main",
            ' "" and "Town" become LF "1 Main" LF "Town".
            For Each Line As String In Me.TextBox_Data.Lines
                If Not String.IsNullOrEmpty(Line) Then
                    t &= String.Concat(vbLf, Line)
                End If
                Line = Replace(Line, vbCr, "")
            Next
            DirectCast(Me.Tag, StructuredPostalAddress).FormattedAddress = t
        End If
        ' Reapplies the type so Rel or Label follows the edit. Because that handler also raises
        ' ItemChanged, each text edit raises it twice.
        Me.cbo_Type_TextChanged(Me, New System.EventArgs)
        Dirty = True
        RaiseEvent ItemChanged(Me.Tag)
    End Sub

    Private Sub cbo_Type_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_Type.TextChanged
        If Bypass Then Exit Sub

        If IsNothing(Me.Tag) Then Exit Sub

        Dim sType As String = Me.cbo_Type.Text

        ' Tag is late-bound, so any entry type with Rel and Label works. When one of the pair is
        ' Nothing, the other is cleared before a value is set.
        If IsNothing(Me.Tag.Rel) Then Me.Tag.Label = Nothing

        If IsNothing(Me.Tag.Label) Then Me.Tag.Rel = Nothing

        ' Work, Home and Other (any case) set Rel to the matching schema URI; an empty type also
        ' maps to Other. Any other text, such as "Mobile", is stored as Label.
        If sType.ToLower = "work" Then
            Me.Tag.Rel = "http://schemas.google.com/g/2005#work"
        ElseIf sType.ToLower = "home" Then
            Me.Tag.Rel = "http://schemas.google.com/g/2005#home"
        ElseIf sType.ToLower = "other" Or String.IsNullOrEmpty(sType) Then
            Me.Tag.Rel = "http://schemas.google.com/g/2005#other"
        Else
            Me.Tag.Label = sType
        End If
        Dirty = True
        RaiseEvent ItemChanged(Me.Tag)
    End Sub

    ''' <summary>
    ''' The control does not remove itself; the listener receives the control and decides what to
    ''' do.
    ''' </summary>
    Private Sub rbtn_DeleteMe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn_DeleteMe.Click
        RaiseEvent DeleteMe(Me)
    End Sub

#End Region


End Class
