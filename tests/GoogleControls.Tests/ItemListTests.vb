''' <summary>The item lists and their rows and the rules they rest on.</summary>
Public Class ItemListTests

    ''' <summary>
    ''' RowsOf reverses the list's Controls, so index 0 is the top row, and each row is read as its
    ''' text box followed by its type picker's text. The list's height must equal the add button's
    ''' height plus the height of every row, and Display alone must not mark the list dirty.
    ''' </summary>
    <Fact> Sub Display_ShowsOneRowPerItemWithItsTextAndType()
        Dim mails As control_Google_ItemList = EmailList(New EMail With {.Address = "a@example.com", .Rel = Work}, New EMail With {.Address = "b@example.com", .Rel = Home})
        Assert.Equal({"a@example.com Work", "b@example.com Home"}, RowsOf(Of control_GoogleItem)(mails).Select(Function(r) Box(r).Text & " " & r.cbo_Type.Text))
        Assert.Equal(mails.rbtn_AddItem.Height + RowsOf(Of control_GoogleItem)(mails).Sum(Function(r) r.Height), mails.Height)
        Assert.False(mails.Dirty)

        Dim phones As control_Google_ItemList = Host(New control_Google_ItemList)
        phones.Display(New ExtensionCollection(Of PhoneNumber) From {New PhoneNumber With {.Value = "555-0100", .Rel = Other}})
        Dim ims As control_Google_ItemList = Host(New control_Google_ItemList)
        ims.Display(New ExtensionCollection(Of IMAddress) From {New IMAddress With {.Address = "jane"}})
        Dim dates As control_Google_ItemList = Host(New control_Google_ItemList)
        ' An Event collection is shown as date rows instead of text rows, so it is read back with
        ' RowsOf(Of control_GoogleDate).
        dates.Display(New ExtensionCollection(Of [Event]) From {New [Event] With {.Relation = "anniversary", .When = New [When](New Date(2005, 6, 1), New Date(2005, 6, 1), True)}})
        Assert.Equal("555-0100 Other", Box(RowsOf(Of control_GoogleItem)(phones)(0)).Text & " " & RowsOf(Of control_GoogleItem)(phones)(0).cbo_Type.Text)
        ' An IM address with neither label nor rel still shows a type, Google Talk.
        Assert.Equal("jane Google Talk", Box(RowsOf(Of control_GoogleItem)(ims)(0)).Text & " " & RowsOf(Of control_GoogleItem)(ims)(0).cbo_Type.Text)
        Dim day As control_GoogleDate = RowsOf(Of control_GoogleDate)(dates).Single()
        Assert.Equal(New Date(2005, 6, 1), day.DateTime_Date.Value)
        Assert.Equal("anniversary", day.cbo_Type.Text)

        ' A Nothing collection is accepted: the list drops its rows and shrinks to the add button
        ' alone.
        mails.Display(CType(Nothing, ExtensionCollection(Of EMail)))
        Assert.Empty(RowsOf(Of control_GoogleItem)(mails))
        Assert.Equal(mails.rbtn_AddItem.Height, mails.Height)
    End Sub

    ''' <summary>
    ''' Typing in a row's box writes straight into the EMail it shows, marks both the row and the
    ''' list dirty, and raises ItemChanged. The blank row added afterwards stays on screen, but
    ''' GetEmailAddresses returns only the filled one, and GetPhoneNumbers returns nothing from an
    ''' email list.
    ''' </summary>
    <Fact> Sub EditingARow_ChangesItsGDataObject_AndGetSkipsBlankRows()
        Dim mail As New EMail With {.Address = "a@example.com", .Rel = Work}
        Dim list As control_Google_ItemList = EmailList(mail)
        Dim changes As Integer = 0
        AddHandler list.ItemChanged, Sub(s, e) changes += 1
        Dim row As control_GoogleItem = RowsOf(Of control_GoogleItem)(list).Single()

        Box(row).Text = "new@example.com"
        Assert.Equal("new@example.com", mail.Address)
        Assert.True(row.Dirty)
        Assert.True(list.Dirty)
        Assert.True(changes > 0)

        list.rbtn_AddItem.PerformClick()
        Assert.Equal(2, RowsOf(Of control_GoogleItem)(list).Count)
        Assert.Equal({mail}, list.GetEmailAddresses())
        Assert.Empty(list.GetPhoneNumbers())
    End Sub

    ''' <summary>
    ''' Each pair is the picker text and the Rel expected after it. Matching ignores case (other
    ''' gives Other), and a blank picker falls back to Other. Any text outside Work, Home and Other
    ''' clears Rel and goes to Label instead, so Custom gives Rel Nothing and Label Custom; whenever
    ''' Rel is set, Label is Nothing.
    ''' </summary>
    <Fact> Sub TypePicker_WritesRelForWorkHomeOther_AndLabelForAnythingElse()
        Dim mail As New EMail With {.Address = "a@example.com", .Rel = Work}
        Dim row As control_GoogleItem = RowsOf(Of control_GoogleItem)(EmailList(mail)).Single()
        For Each pick As String() In {({"Home", Home}), ({"other", Other}), ({"", Other}), ({"Custom", Nothing}), ({"Work", Work})}
            row.cbo_Type.Text = pick(0)
            Assert.Equal(pick(1), mail.Rel)
            Assert.Equal(If(pick(1) Is Nothing, pick(0), Nothing), mail.Label)
        Next
    End Sub

    ''' <summary>
    ''' A label already in the picker adds no entry: the IM row labelled talk keeps 8 entries, while
    ''' Matrix makes 9 and is selected. For email, HOME matches an existing entry regardless of case
    ''' and leaves 3, while Cottage raises the count to 4.
    ''' </summary>
    <Fact> Sub TypeList_AddsOnlyUnknownLabels()
        Dim list As control_Google_ItemList = Host(New control_Google_ItemList)
        list.Display(New ExtensionCollection(Of IMAddress) From {New IMAddress With {.Address = "a", .Label = "talk"}, New IMAddress With {.Address = "b", .Label = "Matrix"}})
        Dim rows As List(Of control_GoogleItem) = RowsOf(Of control_GoogleItem)(list)
        Assert.Equal(8, rows(0).cbo_Type.Items.Count)
        Assert.Equal(9, rows(1).cbo_Type.Items.Count)
        Assert.Equal("Matrix", rows(1).cbo_Type.Text)

        Dim mails As control_Google_ItemList = EmailList(New EMail With {.Address = "a", .Label = "HOME"}, New EMail With {.Address = "b", .Label = "Cottage"})
        Assert.Equal({3, 4}, RowsOf(Of control_GoogleItem)(mails).Select(Function(r) r.cbo_Type.Items.Count))
    End Sub

    ''' <summary>
    ''' A custom label shows in the picker and survives an edit of the box. The text changes, but
    ''' Label stays and Rel stays Nothing, and ToHTML writes the label after the address.
    ''' </summary>
    <Fact> Sub LabelledEmailAndPhone_ShowTheLabel_AndKeepItAfterAnEdit()
        Dim mails As control_Google_ItemList = EmailList(New EMail With {.Address = "ann@cottage.example", .Label = "Cottage"})
        Dim phones As control_Google_ItemList = Host(New control_Google_ItemList)
        phones.Display(New ExtensionCollection(Of PhoneNumber) From {New PhoneNumber With {.Value = "555-0100", .Label = "Boat"}})
        Dim mailRow As control_GoogleItem = RowsOf(Of control_GoogleItem)(mails).Single()
        Dim phoneRow As control_GoogleItem = RowsOf(Of control_GoogleItem)(phones).Single()
        Assert.Equal({"Cottage", "Boat"}, {mailRow.cbo_Type.Text, phoneRow.cbo_Type.Text})

        Box(mailRow).Text = "ann@boat.example"
        Box(phoneRow).Text = "555-0199"
        Dim mail As EMail = mails.GetEmailAddresses().Single()
        Dim phone As PhoneNumber = phones.GetPhoneNumbers().Single()
        Assert.Equal({"ann@boat.example", "Cottage", Nothing, "555-0199", "Boat", Nothing}, {mail.Address, mail.Label, mail.Rel, phone.Value, phone.Label, phone.Rel})
        Assert.Equal("ann@boat.example - Cottage<br/>", mails.ToHTML())
    End Sub

    ''' <summary>
    ''' The box shows the stored LF line breaks as CRLF. On edit, CRLF becomes LF and the empty line
    ''' between the two street lines is dropped. Each kept line is preceded by LF, so the stored
    ''' text starts with one: LF 2 High Street LF Shelbyville.
    ''' </summary>
    <Fact> Sub PostalAddress_ShowsCrLf_StoresLf_AndDropsEmptyLines()
        Dim address As New StructuredPostalAddress With {.FormattedAddress = "1 Main Street" & vbLf & "Springfield", .Label = "Office"}
        Dim list As control_Google_ItemList = Host(New control_Google_ItemList)
        list.Display(New ExtensionCollection(Of StructuredPostalAddress) From {address})
        Dim row As control_GoogleItem = RowsOf(Of control_GoogleItem)(list).Single()
        Assert.Equal("1 Main Street" & vbCrLf & "Springfield", Box(row).Text)
        Assert.Equal("Office", row.cbo_Type.Text)
        Assert.Equal(64, row.Height)

        Box(row).Text = "2 High Street" & vbCrLf & vbCrLf & "Shelbyville"
        Assert.Equal(vbLf & "2 High Street" & vbLf & "Shelbyville", address.FormattedAddress)
        Assert.Equal({address}, list.GetPostalAddresses())
    End Sub

    ''' <summary>
    ''' An Event with a label but no When is shown, yet left out of GetEventDates and ToHTML;
    ''' setting the date picker fills When.StartTime and makes it count. Choosing Anniversary writes
    ''' the lowercase relation and clears Label. A blank picker writes the label other and clears
    ''' Relation, unlike email rows, where a blank picker gives the Other rel.
    ''' </summary>
    <Fact> Sub DateRow_WritesWhenAndRelationOrLabel_AndGetSkipsRowsWithoutDate()
        Dim e As New [Event] With {.Label = "Wedding"}
        Dim list As control_Google_ItemList = Host(New control_Google_ItemList With {.GoogleType = control_Google_ItemList.GoogleItemType.Important_Date})
        list.Display(New ExtensionCollection(Of [Event]) From {e})
        Dim row As control_GoogleDate = RowsOf(Of control_GoogleDate)(list).Single()
        Assert.Equal(3, row.cbo_Type.Items.Count)
        Assert.Equal("Wedding", row.cbo_Type.Text)
        Assert.Empty(list.GetEventDates())
        Assert.Equal("", row.ToHTML())

        row.DateTime_Date.Value = New Date(2010, 5, 4)
        Assert.Equal(New Date(2010, 5, 4), e.When.StartTime)
        Assert.Equal({e}, list.GetEventDates())
        Assert.Equal(New Date(2010, 5, 4).ToShortDateString & " - Wedding<br/>", row.ToHTML())

        row.cbo_Type.Text = "Anniversary"
        Assert.Equal("anniversary", e.Relation)
        Assert.Null(e.Label)
        row.cbo_Type.Text = ""
        Assert.Equal("other", e.Label)
        Assert.Null(e.Relation)
    End Sub

    ''' <summary>
    ''' For each text type, one click adds one empty row and raises ItemChanged exactly once; new
    ''' email and phone rows start with Rel Work. An Important_Date list adds a date row whose Tag
    ''' is a new Event.
    ''' </summary>
    <Fact> Sub AddButton_AddsABlankRowOfTheListsType()
        For Each type As control_Google_ItemList.GoogleItemType In {control_Google_ItemList.GoogleItemType.Email, control_Google_ItemList.GoogleItemType.Telephone,
                                                                    control_Google_ItemList.GoogleItemType.Postal_Address, control_Google_ItemList.GoogleItemType.Instant_Messaging}
            Dim list As control_Google_ItemList = Host(New control_Google_ItemList With {.GoogleType = type})
            Dim changes As Integer = 0
            AddHandler list.ItemChanged, Sub(s, e) changes += 1
            list.rbtn_AddItem.PerformClick()
            Dim row As control_GoogleItem = RowsOf(Of control_GoogleItem)(list).Single()
            Assert.Equal("", Box(row).Text)
            Assert.Equal(1, changes)
            If type = control_Google_ItemList.GoogleItemType.Email Or type = control_Google_ItemList.GoogleItemType.Telephone Then Assert.Equal(Work, row.Tag.Rel)
        Next
        Dim dates As control_Google_ItemList = Host(New control_Google_ItemList With {.GoogleType = control_Google_ItemList.GoogleItemType.Important_Date})
        dates.rbtn_AddItem.PerformClick()
        Assert.IsType(Of [Event])(RowsOf(Of control_GoogleDate)(dates).Single().Tag)
    End Sub

    ''' <summary>
    ''' Without a licence, the add button opens a modal box that Answer closes with No, and its
    ''' caption and first label are checked. The list keeps a single child control, so no row was
    ''' added.
    ''' </summary>
    <Fact> Sub AddButton_Unlicensed_AddsNothingAndShowsTheLicenceDialog()
        Dim list As control_Google_ItemList = Host(New control_Google_ItemList With {.IsLicensed = False})
        Dim seen As String = Answer("No", Sub() list.rbtn_AddItem.PerformClick())
        Assert.StartsWith("Feature disabled...|This feature is enabled when licensed.", seen)
        Assert.Equal(1, list.Controls.Count)
    End Sub

    ''' <summary>
    ''' Deleting the top row removes it and its GData object from GetEmailAddresses, shrinks the
    ''' list and raises ItemChanged once.
    ''' </summary>
    <Fact> Sub DeleteButton_RemovesTheRow()
        Dim gone As New EMail With {.Address = "a@example.com"}
        Dim list As control_Google_ItemList = EmailList(gone, New EMail With {.Address = "b@example.com"})
        Dim height As Integer = list.Height
        Dim changes As Integer = 0
        AddHandler list.ItemChanged, Sub(s, e) changes += 1

        RowsOf(Of control_GoogleItem)(list)(0).rbtn_DeleteMe.PerformClick()

        Assert.Equal("b@example.com", Box(RowsOf(Of control_GoogleItem)(list).Single()).Text)
        Assert.True(list.Height < height)
        Assert.Equal(1, changes)
        Assert.DoesNotContain(gone, list.GetEmailAddresses())
    End Sub

    ''' <summary>
    ''' ToHTML writes one address - type&lt;br/&gt; entry for each filled row, top to bottom,
    ''' skipping the blank row the add button made. With its picker emptied, a row writes its
    ''' address alone, without the dash.
    ''' </summary>
    <Fact> Sub ToHTMLAndGet_ListFilledRowsInDisplayOrder_WithTheirType()
        Dim list As control_Google_ItemList = EmailList(New EMail With {.Address = "a@example.com", .Rel = Work}, New EMail With {.Address = "b@example.com", .Rel = Home})
        list.rbtn_AddItem.PerformClick()
        Assert.Equal("a@example.com - Work<br/>b@example.com - Home<br/>", list.ToHTML())
        Assert.Equal({"a@example.com", "b@example.com"}, list.GetEmailAddresses().Select(Function(m) m.Address))
        RowsOf(Of control_GoogleItem)(list)(0).cbo_Type.Items.Clear()
        RowsOf(Of control_GoogleItem)(list)(0).cbo_Type.Text = ""
        Assert.Equal("a@example.com<br/>", RowsOf(Of control_GoogleItem)(list)(0).ToHTML())
    End Sub

End Class
