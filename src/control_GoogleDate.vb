' An editor control for one contact event's date and type. Display loads an event, keeps it in
' Tag, and the change handlers then write each edit back into that same event object, set Dirty
' and raise ItemChanged. Bypass keeps those handlers quiet while Display fills the fields. ToHTML
' renders the date and type as HTML, and the delete button only raises DeleteMe for the owner to
' handle.
Imports DevComponents.Editors
Imports Google.GData.Extensions
Imports Google.GData.Contacts

Public Class control_GoogleDate

    Private m_Watermark As String = ""
    Public Dirty As Boolean = False
    ''' <summary>
    ''' True while Display writes into the fields, so the ValueChanged and TextChanged handlers exit
    ''' instead of writing back into the event.
    ''' </summary>
    Private Bypass As Boolean = False

    Public Event ItemChanged(ByVal sender As Object)
    Public Event DeleteMe(ByVal sender As control_GoogleDate)

    Public Property WatermarkText As String
        Get
            Return m_Watermark
        End Get
        Set(ByVal value As String)
            m_Watermark = value
            DateTime_Date.WatermarkText = value
        End Set
    End Property

    Public ReadOnly Property HasDate As Boolean
        Get
            ' True only when the picked date is later than the picker's minimum date.
            Return DateTime_Date.Value > DateTime_Date.MinDate
        End Get
    End Property

    Public Function ToHTML() As String
        Dim y As String = ""
        ' An empty date gives an empty string; otherwise the result is the short date, then " - "
        ' and the type if there is one, then "<br/>".
        If Not DateTime_Date.IsEmpty Then
            If cbo_Type.Text.Length = 0 Then
                y = DateTime_Date.Value.ToShortDateString & "<br/>"
            Else
                y = DateTime_Date.Value.ToShortDateString & " - " & cbo_Type.Text & "<br/>"
            End If
        End If
        Return y
    End Function

    ''' <summary>
    ''' The two fixed types always come first. A different value is added as a third item, compared
    ''' without case, so "Birthday" gives three items while "OTHER" gives two.
    ''' </summary>
    Private Sub SetTypeList4Date(Optional ByVal CurrentValue As String = "")
        cbo_Type.Items.Clear()
        cbo_Type.Items.Add("Anniversary")
        cbo_Type.Items.Add("Other")
        If Not String.IsNullOrEmpty(CurrentValue) Then
            If (CurrentValue.ToLower <> "anniversary") And (CurrentValue.ToLower <> "other") Then
                cbo_Type.Items.Add(CurrentValue)
            End If
        End If
    End Sub

    Public Sub Display(ByVal e_Vent As Google.GData.Contacts.Event)
        Bypass = True
        ' A missing event is replaced with a new one, so Tag holds an Event afterwards and later
        ' edits have somewhere to go.
        If IsNothing(e_Vent) Then e_Vent = New Google.GData.Contacts.Event
        Tag = e_Vent
        If Not IsNothing(e_Vent.When) Then DateTime_Date.Value = e_Vent.When.StartTime
        Bypass = True
        Dim t As String = ""
        ' The relation value is shown when set; otherwise the custom label is shown.
        If IsNothing(e_Vent.Relation) Then
            t = e_Vent.Label
        Else
            t = e_Vent.Relation
        End If
        ' Bypass is still set here, so changing the text does not write it back or mark the
        ' control dirty.
        cbo_Type.Text = t
        SetTypeList4Date(t)
        Bypass = False
        Dirty = False
        Bypass = False
    End Sub

    Private Sub DateTime_Date_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTime_Date.ValueChanged
        If Bypass Then Exit Sub
        If IsNothing(Tag) Then Exit Sub
        If TypeOf (Tag) Is Google.GData.Contacts.Event Then
            Dim e_Vent As Google.GData.Contacts.Event = Tag
            ' The start and end are both the picked date, and the last argument marks it as
            ' all-day.
            e_Vent.When = New [When](DateTime_Date.Value, DateTime_Date.Value, True)
            ' This also writes the current type into the event, and that call sets Dirty and
            ' raises ItemChanged on its own, so the edit is reported once.
            cbo_Type_TextChanged(Me, New System.EventArgs)
            Return
        End If
        ' Reached only when Tag holds something other than an Event.
        Dirty = True
        RaiseEvent ItemChanged(Tag)
    End Sub


    Private Sub cbo_Type_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_Type.TextChanged
        If Bypass Then Exit Sub
        If IsNothing(Tag) Then Exit Sub
        Dim x As String = cbo_Type.Text
        ' Tag is typed Object, so Relation and Label are resolved at run time.
        If IsNothing(Tag.Relation) Then Tag.Label = Nothing
        If IsNothing(Tag.Label) Then Tag.Relation = Nothing
        ' "Anniversary" in any case is stored as the relation. Empty text is stored as the label
        ' "other", and any other text as a custom label.
        If x.ToLower = "anniversary" Then
            Tag.Relation = "anniversary"
        Else
            If String.IsNullOrEmpty(x) Then
                Tag.label = "other"
            Else
                Tag.Label = x
            End If
        End If
        Dirty = True
        RaiseEvent ItemChanged(Tag)
    End Sub

    Private Sub rbtn_DeleteMe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtn_DeleteMe.Click
        ' The control does not remove itself; the owner decides what to do.
        RaiseEvent DeleteMe(Me)
    End Sub

End Class
