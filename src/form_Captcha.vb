' Shows a captcha image loaded from a URL as a dialog and returns the typed answer, while OK or
' Cancel sets DialogResult for the caller.
Imports System.Windows.Forms

Public Class form_Captcha

    Public Sub DisplayCaptcha(ByVal CaptchaURL As String)
        ' Load fetches the image synchronously, so a bad URL throws here.
        PictureBox1.Load(CaptchaURL)
    End Sub

    Public Function CaptchaResponse() As String
        ' Returns the text even after Cancel.
        Return TextBoxResponse.Text
    End Function

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub
End Class
