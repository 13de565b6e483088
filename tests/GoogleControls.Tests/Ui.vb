Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests need to work the controls as a user does: a shown host form, clicks on buttons
''' and tree nodes, and answers to the modal dialogs that the code opens.
''' </summary>
Module Ui

    ''' <summary>Shows the control in a form, so that its Load runs and its buttons take clicks.</summary>
    Function Host(Of T As Control)(ByVal ctl As T) As T
        Dim f As New Form With {.ClientSize = New Size(600, 700), .ShowInTaskbar = False}
        f.Controls.Add(ctl)
        f.Show()
        Application.DoEvents()
        Return ctl
    End Function

    Function All(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(All(c)))
    End Function

    ''' <summary>The small button inside a TextBoxX.</summary>
    Function CustomButton(ByVal box As Control) As Button
        Return box.Controls.OfType(Of Button).Single()
    End Function

    ''' <summary>
    ''' Runs the action and presses the button captioned buttonText on the modal dialog it opens.
    ''' Returns the dialog's caption and label texts, or Nothing when no dialog opened.
    ''' </summary>
    Function Answer(ByVal buttonText As String, ByVal action As Action) As String
        Dim seen As String = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub(s, e)
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       Dim b As Button = All(f).OfType(Of Button).FirstOrDefault(Function(x) x.Text = buttonText)
                                       If f.Modal AndAlso b IsNot Nothing Then
                                           timer.Stop()
                                           seen = f.Text & "|" & String.Join("|", All(f).OfType(Of Label).Select(Function(l) l.Text))
                                           b.PerformClick()
                                       End If
                                   Next
                               End Sub
        timer.Start()
        action()
        timer.Stop()
        timer.Dispose()
        Return seen
    End Function

    ''' <summary>A mouse click at (x, y) of the control, as the window system delivers it.</summary>
    Sub ClickAt(ByVal ctl As Control, ByVal x As Integer, ByVal y As Integer)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
        For Each name As String In {"OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, {e})
        Next
    End Sub

End Module

''' <summary>Sample GData values and the parts of the list controls that the tests read.</summary>
Module Rows

    Public Const Work As String = "http://schemas.google.com/g/2005#work"
    Public Const Home As String = "http://schemas.google.com/g/2005#home"
    Public Const Other As String = "http://schemas.google.com/g/2005#other"
    Public Const GroupId As String = "http://www.example.com/m8/feeds/groups/jane/base/"

    ''' <summary>The rows of a list in the order they are shown, top to bottom.</summary>
    Function RowsOf(Of T As Control)(ByVal list As control_Google_ItemList) As List(Of T)
        Return list.Controls.OfType(Of T).Reverse().ToList()
    End Function

    ''' <summary>The text box of a row.</summary>
    Function Box(ByVal row As control_GoogleItem) As TextBox
        Return row.Controls.OfType(Of TextBox).Single()
    End Function

    Function EmailList(ByVal ParamArray mails As EMail()) As control_Google_ItemList
        Dim list As control_Google_ItemList = Host(New control_Google_ItemList)
        Dim items As New ExtensionCollection(Of EMail)
        For Each m As EMail In mails
            items.Add(m)
        Next
        list.Display(items)
        Return list
    End Function

End Module
