' Stand-in for DevComponents DotNetBar: its task dialog and message box, as plain modal Windows
' Forms dialogs.
Imports System.Text.RegularExpressions

Namespace DevComponents.DotNetBar

    Public Class TaskDialogInfo
        Public Property Title As String
        Public Property Icon As eTaskDialogIcon
        Public Property Header As String
        Public Property Text As String
        Public Property Buttons As eTaskDialogButton

        Public Sub New(ByVal title As String, ByVal icon As eTaskDialogIcon, ByVal header As String, ByVal text As String, ByVal buttons As eTaskDialogButton)
            Me.Title = title
            Me.Icon = icon
            Me.Header = header
            Me.Text = text
            Me.Buttons = buttons
        End Sub
    End Class

    ''' <summary>
    ''' Shows the title, the header in bold and the text without its markup tags, with one button
    ''' for each flag asked for; returns the button pressed, or Cancel when the dialog is closed.
    ''' </summary>
    Public NotInheritable Class TaskDialog

        ''' <summary>
        ''' info.Icon is never shown here, whereas DotNetBar's TaskDialog draws the chosen icon.
        ''' Markup in the text is stripped rather than rendered.
        ''' </summary>
        Public Shared Function Show(ByVal owner As IWin32Window, ByVal info As TaskDialogInfo) As eTaskDialogResult
            Dim result As eTaskDialogResult = eTaskDialogResult.Cancel
            Using dlg As New Form With {.Text = info.Title, .FormBorderStyle = FormBorderStyle.FixedDialog, .MinimizeBox = False, .MaximizeBox = False,
                                        .ShowInTaskbar = False, .StartPosition = FormStartPosition.CenterParent, .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink}
                Dim panel As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .AutoSize = True, .Padding = New Padding(8)}
                panel.Controls.Add(New Label With {.Text = info.Header, .Font = New Font(dlg.Font, FontStyle.Bold), .AutoSize = True})
                panel.Controls.Add(New Label With {.Text = Regex.Replace(info.Text, "<[^>]+>", ""), .AutoSize = True, .MaximumSize = New Size(400, 0)})
                Dim row As New FlowLayoutPanel With {.AutoSize = True}
                For Each b As eTaskDialogButton In {eTaskDialogButton.Ok, eTaskDialogButton.Yes, eTaskDialogButton.No, eTaskDialogButton.Cancel}
                    If (info.Buttons And b) = b Then
                        Dim button As New Button With {.Text = If(b = eTaskDialogButton.Ok, "OK", b.ToString)}
                        AddHandler button.Click, Sub(sender, e)
                                                     result = CType([Enum].Parse(GetType(eTaskDialogResult), b.ToString), eTaskDialogResult)
                                                     dlg.Close()
                                                 End Sub
                        row.Controls.Add(button)
                    End If
                Next
                panel.Controls.Add(row)
                dlg.Controls.Add(panel)
                dlg.ShowDialog(owner)
            End Using
            Return result
        End Function

        Public Shared Function Show(ByVal title As String, ByVal icon As eTaskDialogIcon, ByVal header As String, ByVal text As String, ByVal buttons As eTaskDialogButton) As eTaskDialogResult
            Return Show(Nothing, New TaskDialogInfo(title, icon, header, text, buttons))
        End Function
    End Class

    Public NotInheritable Class MessageBoxEx

        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
    End Class

End Namespace
