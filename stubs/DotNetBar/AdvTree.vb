' Stand-in for DevComponents DotNetBar: its tree control, shown as a flat list of nodes with check
' boxes, and the parts that the designers set.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevComponents.DotNetBar

Namespace DevComponents.AdvTree

    ''' <summary>
    ''' This Node has no child Nodes collection, unlike DotNetBar's AdvTree Node, so every node here
    ''' is top level and drawn as one flat row.
    ''' </summary>
    Public Class Node
        Friend Tree As AdvTree
        Private m_Checked As Boolean
        Public Property Text As String
        Public Property Tag As Object
        Public Property CheckBoxVisible As Boolean

        Public Sub New(ByVal text As String)
            Me.Text = text
        End Sub

        Public Property Checked As Boolean
            Get
                Return m_Checked
            End Get
            Set(ByVal value As Boolean)
                m_Checked = value
                If Tree IsNot Nothing Then Tree.Invalidate()
            End Set
        End Property

        Public ReadOnly Property CheckState As CheckState
            Get
                Return If(m_Checked, CheckState.Checked, CheckState.Unchecked)
            End Get
        End Property
    End Class

    Public Class NodeCollection
        Inherits Collection(Of Node)
        Private ReadOnly Owner As AdvTree

        Friend Sub New(ByVal owner As AdvTree)
            Me.Owner = owner
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Node)
            item.Tree = Owner
            MyBase.InsertItem(index, item)
            Owner.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Owner.Invalidate()
        End Sub
    End Class

    Public Class TreeNodeMouseEventArgs
        Inherits MouseEventArgs
        Public ReadOnly Property Node As Node

        Public Sub New(ByVal node As Node, ByVal e As MouseEventArgs)
            MyBase.New(e.Button, e.Clicks, e.X, e.Y, e.Delta)
            Me.Node = node
        End Sub
    End Class

    Public Class Cell
        Public Property Name As String = ""
        Public Property StyleMouseOver As ElementStyle
    End Class

    Public Class NodeConnector
        Public Property LineColor As Color
    End Class

    Public Class ColumnWidth
        Public Property Absolute As Integer
        Public Property AutoSize As Boolean
    End Class

    Public Class ColumnHeader
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public ReadOnly Property Width As New ColumnWidth
    End Class

    ''' <summary>
    ''' Shows its Nodes one to a row. A click on a node's check box raises NodeMouseDown on mouse
    ''' down, toggles the box on mouse up and then raises NodeClick.
    ''' </summary>
    Public Class AdvTree
        Inherits Control
        Implements ISupportInitialize

        Const CheckBoxWidth As Integer = 20
        Private Down As Node
        Public Event NodeMouseDown(ByVal sender As Object, ByVal e As TreeNodeMouseEventArgs)
        Public Event NodeClick(ByVal sender As Object, ByVal e As TreeNodeMouseEventArgs)
        Public ReadOnly Property Nodes As NodeCollection
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property NodeStyle As ElementStyle
        ''' <summary>
        ''' Only stored. This stub draws no connector lines between nodes, while DotNetBar's AdvTree
        ''' draws them when a connector is set.
        ''' </summary>
        Public Property NodesConnector As NodeConnector
        Public Property CellEdit As Boolean
        Public Property ColumnsVisible As Boolean
        Public Property ExpandWidth As Integer
        Public Property NodeHorizontalSpacing As Integer
        Public Property LicenseKey As String = ""
        Public Property PathSeparator As String = ""

        Public Sub New()
            Nodes = New NodeCollection(Me)
            DoubleBuffered = True
        End Sub

        Private ReadOnly Property RowHeight As Integer
            Get
                Return Font.Height + 4
            End Get
        End Property

        Private Function NodeAt(ByVal y As Integer) As Node
            Dim index As Integer = y \ RowHeight
            If index < 0 OrElse index >= Nodes.Count Then Return Nothing
            Return Nodes(index)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For i As Integer = 0 To Nodes.Count - 1
                Dim n As Node = Nodes(i)
                Dim y As Integer = i * RowHeight
                If n.CheckBoxVisible Then
                    CheckBoxRenderer.DrawCheckBox(e.Graphics, New Point(3, y + (RowHeight - 13) \ 2), If(n.Checked, VisualStyles.CheckBoxState.CheckedNormal, VisualStyles.CheckBoxState.UncheckedNormal))
                End If
                TextRenderer.DrawText(e.Graphics, n.Text, Font, New Point(CheckBoxWidth, y + 2), ForeColor)
            Next
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Down = NodeAt(e.Y)
            If Down IsNot Nothing Then RaiseEvent NodeMouseDown(Me, New TreeNodeMouseEventArgs(Down, e))
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Dim n As Node = NodeAt(e.Y)
            If n Is Nothing OrElse n IsNot Down Then Return
            If n.CheckBoxVisible AndAlso e.X < CheckBoxWidth Then n.Checked = Not n.Checked
            RaiseEvent NodeClick(Me, New TreeNodeMouseEventArgs(n, e))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
