' A collapsible checklist of contact groups. The caller fills GoogleGroups, then calls Display,
' which rebuilds one checkable node per titled group and ticks each node whose group Id equals a
' membership's HRef. GetMemberships turns the ticked nodes back into a new membership collection,
' so the two calls round-trip. Expanded switches the control's height between the header button
' alone and the button plus the tree. ItemChanged is raised only when a node's check state differs
' between its mouse-down and the click that follows.
Imports Google.Contacts
Imports Google.GData.Client
Imports Google.GData.Contacts
Imports Google.GData.Extensions
Imports DevComponents.AdvTree
Imports DevComponents.DotNetBar

Public Class control_Google_Groups
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Must be filled before Display, because _ShowGroups reads this list each time the tree is
    ''' rebuilt.
    ''' </summary>
    Public GoogleGroups As New List(Of Google.Contacts.Group)
    ''' <summary>
    ''' Empty means no mouse-down is pending. NodeMouseDown sets it and NodeClick clears it.
    ''' </summary>
    Private m_CheckState As String = ""
    Private m_IsExpanded As Boolean = False
    Public Event ItemChanged(ByVal sender As Object, ByVal e As System.EventArgs)

#Region " Public Properties "
    Public ReadOnly Property Groups() As Integer
        Get
            Return Me.AdvTree1.Nodes.Count
        End Get
    End Property
    Public ReadOnly Property CheckedCount() As Integer
        Get
            Dim cnt As Integer = 0
            For Each n As Node In Me.AdvTree1.Nodes
                If n.Checked = True Then
                    cnt += 1
                End If
            Next
            Return cnt
        End Get
    End Property

    ''' <summary>
    ''' With "System Group: Friends" and "Family" ticked, the loop builds ", System Group: Friends,
    ''' Family". The prefix is then removed and the leading two characters dropped, giving "Friends,
    ''' Family". With nothing ticked it returns "".
    ''' </summary>
    Public ReadOnly Property ToHTML() As String
        Get
            Dim html As String = ""
            For Each n As Node In Me.AdvTree1.Nodes
                If n.Checked = True Then
                    html &= ", " & n.Text
                End If
            Next
            html = html.Replace("System Group: ", "")
            If html.Length > 2 Then
                html = Strings.Right(html, html.Length - 2)
            End If
            Return html
        End Get
    End Property

    Public Sub Clear()
        Me.AdvTree1.Nodes.Clear()
        Me.Expanded = False
    End Sub
    Public Property Expanded() As Boolean
        Get
            Return m_IsExpanded
        End Get
        Set(ByVal value As Boolean)

            If value = True Then
                ' The expanded height depends on the tree's current height and adds 4 pixels,
                ' against 2 when collapsed.
                Me.Height = Me.rbtn_GroupShowHide.Height + Me.AdvTree1.Height + 4
                Me.rbtn_GroupShowHide.Image = Me.ImageList1.Images(1)

            Else
                Me.Height = Me.rbtn_GroupShowHide.Height + 2
                Me.rbtn_GroupShowHide.Image = Me.ImageList1.Images(0)

            End If
            m_IsExpanded = value
            Me.Refresh()

        End Set
    End Property

#End Region

#Region " Public Functions "
    ''' <summary>
    ''' A group with a null or empty title gets no node, so it can never be ticked and never appears
    ''' in GetMemberships.
    ''' </summary>
    Private Sub _ShowGroups()
        AdvTree1.Nodes.Clear()
        If IsNothing(GoogleGroups) Then
            Exit Sub
        End If
        If GoogleGroups.Count = 0 Then
            Exit Sub
        End If
        Dim n As Node
        For Each g As Google.Contacts.Group In GoogleGroups
            If Not String.IsNullOrEmpty(g.Title) Then
                n = New Node(g.Title)
                n.CheckBoxVisible = True
                n.Tag = g
                Me.AdvTree1.Nodes.Add(n)
            End If

        Next g
    End Sub
    Public Sub Display(ByVal GoogleGroupMemberships As ExtensionCollection(Of Google.GData.Contacts.GroupMembership))

        ' Clear also collapses the control, so the early exits below leave it collapsed with no
        ' ticks.
        Me.Clear()
        _ShowGroups()
        If IsNothing(GoogleGroupMemberships) Then
            Exit Sub
        End If
        If GoogleGroupMemberships.Count = 0 Then
            Exit Sub
        End If

        Dim g As Google.Contacts.Group
        For Each gm As Google.GData.Contacts.GroupMembership In GoogleGroupMemberships
            For Each n As Node In Me.AdvTree1.Nodes
                ' Each node's Tag holds the Group set in _ShowGroups. Every membership is compared
                ' with every node.
                g = CType(n.Tag, Google.Contacts.Group)
                If g.Id = gm.HRef Then
                    n.Checked = True
                End If
            Next
        Next gm

        ' Expands only when at least one membership matched a shown group.
        Me.Expanded = Me.HasGroups

    End Sub
    Public Function HasGroups() As Boolean
        For Each n As Node In Me.AdvTree1.Nodes
            If n.Checked Then Return True
        Next
        Return False
    End Function

    Public Function GetMemberships() As ExtensionCollection(Of Google.GData.Contacts.GroupMembership)

        Dim returnResults As New ExtensionCollection(Of Google.GData.Contacts.GroupMembership)
        Dim gm As Google.GData.Contacts.GroupMembership
        Dim g As Google.Contacts.Group
        For Each n As Node In Me.AdvTree1.Nodes
            If n.Checked Then
                ' Only HRef is set, from the group Id, which is the same field Display matches on.
                gm = New Google.GData.Contacts.GroupMembership
                g = CType(n.Tag, Google.Contacts.Group)
                gm.HRef = g.Id
                returnResults.Add(gm)
            End If
        Next
        Return returnResults

    End Function

#End Region

    Private Sub rbtn_GroupShowHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn_GroupShowHide.Click
        Me.Expanded = Not m_IsExpanded
    End Sub

    ''' <summary>
    ''' The check state is compared as text with the value saved on mouse-down, so a click that
    ''' toggled the checkbox raises the event. A click with no recorded mouse-down raises nothing.
    ''' </summary>
    Private Sub AdvTree1_NodeClick(ByVal sender As Object, ByVal e As DevComponents.AdvTree.TreeNodeMouseEventArgs) Handles AdvTree1.NodeClick
        If m_CheckState <> "" Then
            If m_CheckState <> e.Node.CheckState.ToString Then
                RaiseEvent ItemChanged(Me, New System.EventArgs)
            End If
        End If
        m_CheckState = ""
    End Sub
    Private Sub AdvTree1_NodeMouseDown(ByVal sender As Object, ByVal e As DevComponents.AdvTree.TreeNodeMouseEventArgs) Handles AdvTree1.NodeMouseDown
        m_CheckState = e.Node.CheckState.ToString
    End Sub

End Class
