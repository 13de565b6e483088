' Shows one kind of Google contact data (postal addresses, email addresses, phone numbers, IM
' addresses or event dates) as a stack of entry controls, and returns the edited data. A Display
' overload clears the list and adds one docked entry per element through the _DisplayItem overload
' that takes the same type. The matching Get function walks the entries in display order and
' collects the objects held in their Tag, skipping empty entries. Each entry's DeleteMe and
' ItemChanged events come back here, and adding or removing any child control resizes the list and
' sets Dirty. GoogleType chooses what the add button creates, and IsLicensed gates that button.
Imports Google.GData.Extensions
Imports Google.GData.Contacts
Imports System.Windows.Forms

Public Class control_Google_ItemList
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Chooses what the add button creates; the value's name, with underscores turned to spaces,
    ''' becomes the button caption.
    ''' </summary>
    Public Enum GoogleItemType
        Nickname
        Email
        Telephone
        Postal_Address
        Important_Date
        Website
        Person
        Instant_Messaging
        Custom
    End Enum


    Private m_GoogleType As GoogleItemType = GoogleItemType.Email
    ''' <summary>
    ''' Set True whenever a child control is added or removed or an entry reports a change; Clear
    ''' and a completed Display reset it to False, so it marks edits made since the last load.
    ''' </summary>
    Public Dirty As Boolean = False
    ''' <summary>
    ''' Starts True; when False, the add button shows a prompt instead of adding an entry.
    ''' </summary>
    Private m_IsLicensed As Boolean = True
    Public Delegate Sub ItemChangedEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Raised when an entry changes, an entry is deleted, or the add button creates one; the sender
    ''' is always this list, never the entry itself.
    ''' </summary>
    Public Event ItemChanged As ItemChangedEventHandler
    Public Property IsLicensed() As Boolean
        Get
            Return m_IsLicensed
        End Get
        Set(ByVal value As Boolean)
            m_IsLicensed = value
        End Set
    End Property
    Public Property GoogleType() As GoogleItemType
        Get
            Return m_GoogleType
        End Get
        Set(ByVal value As GoogleItemType)
            m_GoogleType = value
            ' For example Postal_Address puts "Postal Address" on the button; the caption is only
            ' updated through this setter.
            Me.rbtn_AddItem.Text = Replace(value.ToString, "_", " ")
        End Set
    End Property

#Region "ToHTML"
    ''' <summary>
    ''' Returns an html representation of the contents of this control.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ToHTML() As String
        Dim sHTML As String = ""
        ' BringToFront moves each new entry to index 0 of Controls, so this loop runs over them in
        ' reverse, oldest first, as they are displayed. The Get functions follow the same order.
        For Each ctl As Control In Me.Controls.Cast(Of Control).Reverse
            If TypeOf ctl Is control_GoogleItem Then
                sHTML &= DirectCast(ctl, control_GoogleItem).ToHTML
            ElseIf TypeOf ctl Is control_GoogleDate Then
                sHTML &= DirectCast(ctl, control_GoogleDate).ToHTML
            End If
        Next
        Return sHTML
    End Function
#End Region

#Region "Delete Item"
    ''' <summary>
    ''' Handles an entry's DeleteMe. Removing it fires ControlRemoved, whose handler recomputes the
    ''' height and sets Dirty, so neither is done here. Disposing afterwards releases the entry,
    ''' since nothing else in this list refers to it.
    ''' </summary>
    Private Sub _DeleteItemHandler(ByVal sender As System.Windows.Forms.Control)
        Me.Controls.Remove(sender)
        sender.Dispose()
        GC.Collect()
        RaiseEvent ItemChanged(Me, New EventArgs)
    End Sub
#End Region

    ''' <summary>
    ''' Handles an entry's ItemChanged and forwards it with the list as sender, so listeners
    ''' subscribe once here instead of to every entry.
    ''' </summary>
    Private Sub _ItemChanged(ByVal Sender As Object)
        Dirty = True
        RaiseEvent ItemChanged(Me, New EventArgs)
    End Sub
    Public Sub Clear()
        ' Goes backwards because disposing an entry removes it and shifts the later indices down.
        ' Only entry controls are removed, so the add button always stays.
        For I As Integer = Me.Controls.Count - 1 To 0 Step -1
            If TypeOf Me.Controls(I) Is control_GoogleItem Or TypeOf Me.Controls(I) Is control_GoogleDate Then Me.Controls(I).Dispose()
        Next
        ' Replaces whatever Tag held with a new empty object.
        Me.Tag = New Object
        ' Must come after the loop: each disposal fired ControlRemoved, which set Dirty back to
        ' True.
        Dirty = False
    End Sub
    ''' <summary>
    ''' Sums the heights of every child, the add button included. Because entries dock to the top
    ''' and stack, that sum is the height needed to show all of them. For example, a 25-pixel button
    ''' and two 40-pixel entries give 105.
    ''' </summary>
    Public Sub AdjustHeight()
        Dim iHeight As Integer = 0
        For Each ctl As Control In Me.Controls
            iHeight += ctl.Height
        Next
        Me.Height = iHeight
        Return
    End Sub

#Region "***** STRUCTURED POSTAL ADDRESSES *****"
#Region "StructuredPostalAddress"

#Region "Get StructuredPostalAddress"
    Public Function GetPostalAddresses() As ExtensionCollection(Of Google.GData.Extensions.StructuredPostalAddress)
        Dim Address As ExtensionCollection(Of Google.GData.Extensions.StructuredPostalAddress) = New ExtensionCollection(Of Google.GData.Extensions.StructuredPostalAddress)

        For Each ctl As Control In Me.Controls.Cast(Of Control).Reverse
            If TypeOf ctl Is control_GoogleItem Then
                If DirectCast(ctl, control_GoogleItem).HasData = True Then
                    If TypeOf ctl.Tag Is Google.GData.Extensions.StructuredPostalAddress Then
                        Address.Add(DirectCast(ctl.Tag, Google.GData.Extensions.StructuredPostalAddress))
                    End If
                End If
            End If
        Next

        Return Address

    End Function
#End Region

#Region "Display StructuredPostalAddress"
    ''' <summary>
    ''' Call order is Clear, then one _DisplayItem per element, then a height adjustment. On a
    ''' Nothing or empty collection only Clear runs, leaving just the add button; its removals
    ''' already adjusted the height, and Dirty is already False.
    ''' </summary>
    Public Sub Display(ByVal PostalAddresses As ExtensionCollection(Of Google.GData.Extensions.StructuredPostalAddress))
        ' Make sure the user control is cleared
        Me.Clear()

        ' Make sure that we are not dealing with an nothing collection or empty_AddressHTML
        If IsNothing(PostalAddresses) Then Return
        If PostalAddresses.Count = 0 Then Exit Sub

        ' For every item in the collection, add it to the control
        For Each Address As Google.GData.Extensions.StructuredPostalAddress In PostalAddresses
            _DisplayItem(Address)
        Next

        ' Adjust the height of this control
        Me.AdjustHeight()
        ' Each _DisplayItem call fired ControlAdded and set Dirty, so it is reset here to make a
        ' freshly loaded list read as unchanged.
        Dirty = False
    End Sub
    ''' <summary>
    ''' Builds one entry. Handlers are attached before the entry is shown, so later edits and
    ''' deletions reach this list. BringToFront moves the entry to index 0, so among the top-docked
    ''' controls it is laid out last, below the earlier entries.
    ''' </summary>
    Private Sub _DisplayItem(ByVal PostalAddress As Google.GData.Extensions.StructuredPostalAddress)
        Dim ctlItem As control_GoogleItem = New control_GoogleItem
        AddHandler ctlItem.DeleteMe, AddressOf _DeleteItemHandler
        AddHandler ctlItem.ItemChanged, AddressOf _ItemChanged
        ctlItem.Display(PostalAddress)
        Me.Controls.Add(ctlItem)
        ctlItem.Dock = System.Windows.Forms.DockStyle.Top
        ctlItem.BringToFront()
        Me.Refresh()
    End Sub
#End Region

#End Region
#End Region

#Region "***** EMAILS *****"

#Region "email Addresses"

#Region "Get email Addresses"
    ''' <summary>
    ''' Entries with HasData False are left out, so a blank row added with the button never reaches
    ''' the result. The items returned are the objects stored in each entry's Tag, not copies.
    ''' </summary>
    Public Function GetEmailAddresses() As ExtensionCollection(Of Google.GData.Extensions.EMail)

        Dim Addresses As ExtensionCollection(Of Google.GData.Extensions.EMail) = New ExtensionCollection(Of Google.GData.Extensions.EMail)
        For Each ctl As Control In Me.Controls.Cast(Of Control).Reverse
            If TypeOf ctl Is control_GoogleItem Then
                If DirectCast(ctl, control_GoogleItem).HasData = True Then
                    If TypeOf ctl.Tag Is Google.GData.Extensions.EMail Then
                        Addresses.Add(DirectCast(ctl.Tag, Google.GData.Extensions.EMail))
                    End If
                End If
            End If
        Next

        Return Addresses

    End Function
#End Region

#Region "Display email Addresses"
    ''' <summary>
    ''' Follows the same Clear, add, resize, reset-Dirty sequence as the postal address overload.
    ''' The compiler picks this overload when given an EMail collection.
    ''' </summary>
    Public Sub Display(ByVal EmailAddresses As ExtensionCollection(Of Google.GData.Extensions.EMail))
        ' Make sure the user control is cleared
        Me.Clear()
        ' Make sure that we are not dealing with an nothing collection or empty_AddressHTML
        If IsNothing(EmailAddresses) Then Return
        If EmailAddresses.Count = 0 Then Exit Sub
        ' For every item in the collection, add it to the control
        For Each EMail As Google.GData.Extensions.EMail In EmailAddresses
            _DisplayItem(EMail)
        Next
        ' Adjust the height of this control
        Me.AdjustHeight()
        Me.Dirty = False
    End Sub
    Private Sub _DisplayItem(ByVal e_Mail As Google.GData.Extensions.EMail)
        Dim ctlItem As control_GoogleItem = New control_GoogleItem
        AddHandler ctlItem.DeleteMe, AddressOf _DeleteItemHandler
        AddHandler ctlItem.ItemChanged, AddressOf _ItemChanged
        ctlItem.Display(e_Mail)
        Me.Controls.Add(ctlItem)
        ctlItem.Dock = System.Windows.Forms.DockStyle.Top
        ctlItem.BringToFront()
        Me.Refresh()

    End Sub
#End Region

#End Region

#End Region

#Region "***** Phone Numbers *****"

#Region "Get Phone Numbers"
    ''' <summary>
    ''' Like the other Get functions, it collects only entries whose Tag holds this exact type, so
    ''' entries of other kinds in the same list are ignored.
    ''' </summary>
    Public Function GetPhoneNumbers() As ExtensionCollection(Of Google.GData.Extensions.PhoneNumber)

        Dim Phones As ExtensionCollection(Of Google.GData.Extensions.PhoneNumber) = New ExtensionCollection(Of Google.GData.Extensions.PhoneNumber)
        For Each ctl As Control In Me.Controls.Cast(Of Control).Reverse
            If TypeOf ctl Is control_GoogleItem Then
                If DirectCast(ctl, control_GoogleItem).HasData = True Then
                    If TypeOf ctl.Tag Is Google.GData.Extensions.PhoneNumber Then
                        Phones.Add(DirectCast(ctl.Tag, Google.GData.Extensions.PhoneNumber))
                    End If
                End If
            End If
        Next

        Return Phones

    End Function
#End Region

#Region "Display Phone Numbers"
    ''' <summary>
    ''' Takes PhoneNumber unqualified through the Google.GData.Extensions import; it is the same
    ''' type that GetPhoneNumbers returns.
    ''' </summary>
    Public Sub Display(ByVal PhoneNumbers As ExtensionCollection(Of PhoneNumber))
        ' Make sure the user control is cleared
        Me.Clear()

        ' Make sure that we are not dealing with an nothing collection or empty_AddressHTML
        If IsNothing(PhoneNumbers) Then Return
        If PhoneNumbers.Count = 0 Then Exit Sub

        ' For every item in the collection, add it to the control
        For Each Phone As PhoneNumber In PhoneNumbers
            _DisplayItem(Phone)
        Next

        ' Adjust the height of this control
        Me.AdjustHeight()
        Me.Dirty = False
    End Sub
    Private Sub _DisplayItem(ByVal e_Phone As PhoneNumber)
        Dim ctlItem As control_GoogleItem = New control_GoogleItem
        AddHandler ctlItem.DeleteMe, AddressOf _DeleteItemHandler
        AddHandler ctlItem.ItemChanged, AddressOf _ItemChanged
        ctlItem.Display(e_Phone)
        Me.Controls.Add(ctlItem)
        ctlItem.Dock = System.Windows.Forms.DockStyle.Top
        ctlItem.BringToFront()
        Me.Refresh()

    End Sub
#End Region

#End Region

#Region "***** Event Dates *****"
#Region "Event Dates"
#Region "Get Event Dates"
    ''' <summary>
    ''' Event dates live in control_GoogleDate entries and are tested with HasDate, not HasData; a
    ''' control_GoogleItem is never picked up here.
    ''' </summary>
    Public Function GetEventDates() As ExtensionCollection(Of Google.GData.Contacts.Event)

        Dim Events As ExtensionCollection(Of Google.GData.Contacts.Event) = New ExtensionCollection(Of Google.GData.Contacts.Event)
        For Each ctl As Control In Me.Controls.Cast(Of Control).Reverse
            If TypeOf ctl Is control_GoogleDate Then
                If DirectCast(ctl, control_GoogleDate).HasDate = True Then
                    If TypeOf ctl.Tag Is Google.GData.Contacts.Event Then
                        Events.Add(DirectCast(ctl.Tag, Google.GData.Contacts.Event))
                    End If
                End If
            End If
        Next

        Return Events

    End Function
#End Region

#Region "Display IM_Addresses"
    ''' <summary>
    ''' Same sequence as the other Display overloads, for IMAddress collections; each address
    ''' becomes a control_GoogleItem entry.
    ''' </summary>
    Public Sub Display(ByVal IM_Addresses As ExtensionCollection(Of Google.GData.Extensions.IMAddress))
        ' Make sure the user control is cleared
        Me.Clear()
        ' Make sure that we are not dealing with an nothing collection or empty_AddressHTML
        If IsNothing(IM_Addresses) Then Return
        If IM_Addresses.Count = 0 Then Exit Sub
        ' For every item in the collection, add it to the control
        For Each IM_Address As Google.GData.Extensions.IMAddress In IM_Addresses
            _DisplayItem(IM_Address)
        Next

        ' Adjust the height of this control
        Me.AdjustHeight()
        Dirty = False
    End Sub
    Private Sub _DisplayItem(ByVal IM_Address As Google.GData.Extensions.IMAddress)
        Dim ctlItem As control_GoogleItem = New control_GoogleItem
        AddHandler ctlItem.DeleteMe, AddressOf _DeleteItemHandler
        AddHandler ctlItem.ItemChanged, AddressOf _ItemChanged
        ctlItem.Display(IM_Address)
        Me.Controls.Add(ctlItem)
        ctlItem.Dock = System.Windows.Forms.DockStyle.Top
        ctlItem.BringToFront()
        Me.Refresh()
    End Sub
#End Region
#End Region
#End Region

#Region "***** IM_Addresses *****"
#Region "IM_Addresses"
#Region "Get IM_Addresses"
    Public Function GetIMAddresses() As ExtensionCollection(Of Google.GData.Extensions.IMAddress)

        Dim Addresses As ExtensionCollection(Of Google.GData.Extensions.IMAddress) = New ExtensionCollection(Of Google.GData.Extensions.IMAddress)
        For Each ctl As Control In Me.Controls.Cast(Of Control).Reverse
            If TypeOf ctl Is control_GoogleItem Then
                If DirectCast(ctl, control_GoogleItem).HasData = True Then
                    If TypeOf ctl.Tag Is Google.GData.Extensions.IMAddress Then
                        Addresses.Add(DirectCast(ctl.Tag, Google.GData.Extensions.IMAddress))
                    End If
                End If
            End If
        Next

        Return Addresses

    End Function
#End Region

#Region "Display Event Dates"
    ''' <summary>
    ''' Unlike the other overloads, every event becomes a control_GoogleDate entry, which
    ''' GetEventDates later reads back.
    ''' </summary>
    Public Sub Display(ByVal EventDates As ExtensionCollection(Of Google.GData.Contacts.Event))
        ' Make sure the user control is cleared
        Me.Clear()
        ' Make sure that we are not dealing with an nothing collection or empty_AddressHTML
        If IsNothing(EventDates) Then Return
        If EventDates.Count = 0 Then Exit Sub
        ' For every item in the collection, add it to the control
        For Each [Event] As Google.GData.Contacts.Event In EventDates
            _DisplayItem([Event])
        Next

        ' Adjust the height of this control
        Me.AdjustHeight()
        Dirty = False
    End Sub
    ''' <summary>
    ''' Mirrors the other _DisplayItem overloads but creates a control_GoogleDate; its DeleteMe and
    ''' ItemChanged events go to the same two handlers.
    ''' </summary>
    Private Sub _DisplayItem(ByVal e_Vent As Google.GData.Contacts.Event)
        Dim ctlItem As control_GoogleDate = New control_GoogleDate
        AddHandler ctlItem.DeleteMe, AddressOf _DeleteItemHandler
        AddHandler ctlItem.ItemChanged, AddressOf _ItemChanged
        ctlItem.Display(e_Vent)
        Me.Controls.Add(ctlItem)
        ctlItem.Dock = System.Windows.Forms.DockStyle.Top
        ctlItem.BringToFront()
        Me.Refresh()
    End Sub
#End Region
#End Region

#End Region

    ''' <summary>
    ''' Handles both ControlAdded and ControlRemoved, so every add and every deletion, including
    ''' those made during Clear and Display, resizes the list and marks it dirty.
    ''' </summary>
    Private Sub control_Google_ItemList_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles Me.ControlAdded, Me.ControlRemoved
        Me.AdjustHeight()
        Me.Dirty = True
    End Sub

    Private Sub control_Google_ItemList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Makes the initial height fit whatever children exist at load, normally just the add
        ' button.
        Me.AdjustHeight()
    End Sub

    ''' <summary>
    ''' Adds one blank entry of the current GoogleType so the user can fill it in.
    ''' </summary>
    Private Sub rbtn_Add_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtn_AddItem.Click
        ' Check for license
        If Not IsLicensed Then
            ' When unlicensed, asks through a Yes/No task dialog. Yes tries to open the vendor
            ' website in the default browser, and a failure to start it is shown as a warning.
            ' Either way the method returns without adding an entry.
            If DevComponents.DotNetBar.TaskDialog.Show("Feature disabled...", CType(3, DevComponents.DotNetBar.eTaskDialogIcon), "This feature is enabled when licensed.", "<b>Would you like to license Contactosaurus now to enable all features?</b> Licensing the software will enable all of the features of Contactosaurus. The software can be easily licensed online at www.vendor.example.", DevComponents.DotNetBar.eTaskDialogButton.Yes Or DevComponents.DotNetBar.eTaskDialogButton.No) = DevComponents.DotNetBar.eTaskDialogResult.Yes Then
                Dim PID As System.Diagnostics.Process
                Try
                    PID = System.Diagnostics.Process.Start("http://www.vendor.example")
                Catch ex As Exception
                    DevComponents.DotNetBar.MessageBoxEx.Show(ex.Message, "Unable to open Website....", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
            End If
            Exit Sub
        End If

        If m_GoogleType = GoogleItemType.Postal_Address Then
            ' Passing a new object of a given class makes overload resolution choose the matching
            ' _DisplayItem, and so the matching entry control. ControlAdded has already set Dirty,
            ' so only the event is raised.
            Me._DisplayItem(New Google.GData.Extensions.StructuredPostalAddress)
            RaiseEvent ItemChanged(Me, New EventArgs)
        ElseIf m_GoogleType = GoogleItemType.Custom Then

        ElseIf m_GoogleType = GoogleItemType.Email Then
            Dim x As New Google.GData.Extensions.EMail
            ' A new email entry starts with the work relation set on Rel.
            x.Rel = "http://schemas.google.com/g/2005#work"
            Me._DisplayItem(x)
            RaiseEvent ItemChanged(Me, New EventArgs)
        ElseIf m_GoogleType = GoogleItemType.Important_Date Then
            ' A new Event is shown in a control_GoogleDate; GetEventDates skips it until HasDate
            ' is True.
            Me._DisplayItem(New Google.GData.Contacts.Event)
            RaiseEvent ItemChanged(Me, New EventArgs)
        ElseIf m_GoogleType = GoogleItemType.Instant_Messaging Then
            Me._DisplayItem(New Google.GData.Extensions.IMAddress)
            RaiseEvent ItemChanged(Me, New EventArgs)
        ElseIf m_GoogleType = GoogleItemType.Nickname Then

        ElseIf m_GoogleType = GoogleItemType.Person Then

        ElseIf m_GoogleType = GoogleItemType.Telephone Then
            Dim x As New Google.GData.Extensions.PhoneNumber
            ' A new phone entry also starts with the work relation set on Rel.
            x.Rel = "http://schemas.google.com/g/2005#work"
            Me._DisplayItem(x)
            RaiseEvent ItemChanged(Me, New EventArgs)
        ElseIf m_GoogleType = GoogleItemType.Website Then

        End If
    End Sub

End Class
