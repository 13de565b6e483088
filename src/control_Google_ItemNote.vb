''' <summary>
''' Presents a note as a collapsible text box and raises ItemChanged when the user edits it. Text is
''' exposed with bare line feeds but shown with Windows line breaks. Setting Text raises no
''' ItemChanged, because ByPass mutes txtNotes events while code writes, and it expands the box only
''' when text is present. The delete and timestamp buttons change the text themselves and then raise
''' ItemChanged once explicitly.
''' </summary>
Public Class control_Google_ItemNote
    ''' <summary>
    ''' While True, txtNotes changes made by code raise no ItemChanged; each writer resets it to
    ''' False afterwards.
    ''' </summary>
    Dim ByPass As Boolean = False

    Public Event ItemChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    Public Overrides Property Text() As String
        Get
            ' For example, "a" & vbCrLf & "b" is returned as "a" & Chr(10) & "b".
            Return txtNotes.Text.Replace(vbCrLf, Chr(10))
        End Get
        Set(ByVal value As String)
            ByPass = True
            txtNotes.Text = Replace(value, Chr(10), vbCrLf)
            ByPass = False
            ' Empty text collapses the box and any text expands it.
            If txtNotes.TextLength > 0 Then
                Expanded = True
            Else
                Expanded = False
            End If
        End Set
    End Property

    Dim m_IsExpanded As Boolean = False

    Public Property Expanded() As Boolean
        Get
            Return m_IsExpanded
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                Me.Height = 139
                rbtn_AddItem.Image = ImageList1.Images(1)
            Else
                ' The collapsed height equals the button's height, so only the button row shows.
                Me.Height = rbtn_AddItem.Height
                rbtn_AddItem.Image = ImageList1.Images(0)
            End If
            m_IsExpanded = value
            Me.Refresh()
        End Set
    End Property

    Private Sub rbtn_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn_AddItem.Click
        Expanded = Not m_IsExpanded
    End Sub

    Private Sub txtNotes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNotes.TextChanged
        If ByPass = False Then
            RaiseEvent ItemChanged(Me, New System.EventArgs)
        End If
    End Sub

    Private Sub rbtn_DeleteMe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn_DeleteMe.Click
        ' The Text setter mutes the change event, so the explicit raise below is the only
        ' notification.
        Text = ""
        RaiseEvent ItemChanged(Me, New System.EventArgs)
        Expanded = False
    End Sub

    Private Sub rbtn_DateTimeStamp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn_DateTimeStamp.Click
        ByPass = True
        Dim s As String
        s = Now.ToShortDateString & " " & Now.ToShortTimeString & ": "
        txtNotes.Text = s & vbCrLf & txtNotes.Text
        ' Places the caret right after the stamp, before the line break that precedes the old
        ' text.
        txtNotes.SelectionStart = s.Length
        ByPass = False
        txtNotes.Focus()
        RaiseEvent ItemChanged(Me, New System.EventArgs)
    End Sub
End Class
