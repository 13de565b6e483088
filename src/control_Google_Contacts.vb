''' <summary>
''' Holds one contact's detail controls and the Google account that form_GoogleLogin hands it.
''' </summary>
Public Class control_Google_Contacts
    Inherits System.Windows.Forms.UserControl

    Private m_GoogleUser As String = ""
    Private m_GooglePassword As String = ""

    Public Property GoogleUser() As String
        Get
            Return m_GoogleUser
        End Get
        Set(ByVal value As String)
            m_GoogleUser = value
        End Set
    End Property

    Public Property GooglePassword() As String
        Get
            Return m_GooglePassword
        End Get
        Set(ByVal value As String)
            m_GooglePassword = value
        End Set
    End Property

    ''' <summary>
    ''' Empties every detail control held here: the lists, birthday and groups by their own Clear,
    ''' the notes by blank text.
    ''' </summary>
    Public Sub Clear()
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is control_Google_ItemList Then
                DirectCast(ctl, control_Google_ItemList).Clear()
            ElseIf TypeOf ctl Is control_Google_Birthday Then
                DirectCast(ctl, control_Google_Birthday).Clear()
            ElseIf TypeOf ctl Is control_Google_Groups Then
                DirectCast(ctl, control_Google_Groups).Clear()
            ElseIf TypeOf ctl Is control_Google_ItemNote Then
                DirectCast(ctl, control_Google_ItemNote).Text = ""
            End If
        Next
    End Sub

End Class
