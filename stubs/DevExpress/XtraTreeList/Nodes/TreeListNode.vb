' Stand-in for the DevExpress control library: DevExpress.XtraTreeList.Nodes, the nodes of a tree
' list: each holds a value for every column and the nodes below it.
Imports DevExpress.XtraTreeList.Columns

Namespace DevExpress.XtraTreeList.Nodes

    Public Class TreeListNode
        Private ReadOnly mTree As TreeList
        Friend ReadOnly Values As New List(Of Object)
        Friend mParent As TreeListNode
        Private mExpanded As Boolean

        Friend Sub New(tree As TreeList, id As Integer)
            mTree = tree : Me.Id = id
            Nodes = New TreeListNodes(tree, Me)
        End Sub

        Public ReadOnly Property Id As Integer
        Public ReadOnly Property Nodes As TreeListNodes
        Public Property Tag As Object
        Public Property ImageIndex As Integer = -1
        Public Property SelectImageIndex As Integer = -1
        Public Property StateImageIndex As Integer = -1

        Public ReadOnly Property TreeList As TreeList
            Get
                Return mTree
            End Get
        End Property

        Public ReadOnly Property ParentNode As TreeListNode
            Get
                Return mParent
            End Get
        End Property

        Public ReadOnly Property Level As Integer
            Get
                Return If(mParent Is Nothing, 0, mParent.Level + 1)
            End Get
        End Property

        Public Property Expanded As Boolean
            Get
                Return mExpanded
            End Get
            Set(value As Boolean)
                mExpanded = value : mTree.NodesChanged()
            End Set
        End Property

        Friend Function Index(column As Object) As Integer
            If TypeOf column Is TreeListColumn Then Return DirectCast(column, TreeListColumn).AbsoluteIndex
            If TypeOf column Is String Then
                Dim c = mTree.Columns(CStr(column))
                Return If(c Is Nothing, -1, c.AbsoluteIndex)
            End If
            Return CInt(column)
        End Function

        ' A cell's value, by column, column index or field name.
        Default Public Property Item(column As Object) As Object
            Get
                Return GetValue(column)
            End Get
            Set(value As Object)
                SetValue(column, value)
            End Set
        End Property

        Public Function GetValue(column As Object) As Object
            Dim i = Index(column)
            Return If(i >= 0 AndAlso i < Values.Count, Values(i), Nothing)
        End Function

        Public Sub SetValue(column As Object, value As Object)
            Dim i = Index(column)
            If i < 0 Then Return
            While Values.Count <= i
                Values.Add(Nothing)
            End While
            Values(i) = value
            mTree.ValueSet(Me, i, value)
        End Sub

        Public Function GetDisplayText(column As Object) As String
            Dim i = Index(column)
            If i < 0 OrElse i >= mTree.Columns.Count Then Return If(GetValue(i), "").ToString
            Return mTree.Columns(i).Format.Format(GetValue(i))
        End Function
    End Class

    Public Class TreeListNodes
        Implements IEnumerable

        Friend ReadOnly List As New List(Of TreeListNode)
        Private ReadOnly mTree As TreeList, mOwner As TreeListNode

        Friend Sub New(tree As TreeList, owner As TreeListNode)
            mTree = tree : mOwner = owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As TreeListNode
            Get
                Return List(index)
            End Get
        End Property

        Public ReadOnly Property LastNode As TreeListNode
            Get
                Return List.LastOrDefault
            End Get
        End Property

        Friend Sub Add(n As TreeListNode)
            n.mParent = mOwner : List.Add(n) : mTree.NodesChanged()
        End Sub

        Friend Sub Remove(n As TreeListNode)
            List.Remove(n) : n.mParent = Nothing : mTree.NodesChanged()
        End Sub

        ''' <summary>
        ''' Here the tree's focus is dropped without raising FocusedNodeChanged, even when these are
        ''' a child's nodes and the focused node lies elsewhere. In DevExpress a change of focus
        ''' raises that event.
        ''' </summary>
        Public Sub Clear()
            List.Clear() : mTree.NodesCleared()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

End Namespace
