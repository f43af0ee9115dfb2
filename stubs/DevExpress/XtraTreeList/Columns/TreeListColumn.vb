' Stand-in for the DevExpress control library: DevExpress.XtraTreeList.Columns, the columns of a
' tree list. A node keeps one value for each column, by the column's absolute index.
Imports DevExpress.Utils

Namespace DevExpress.XtraTreeList.Columns

    Public Class TreeListOptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property AllowSize As Boolean = True
        ''' <summary>
        ''' Not read in this stub, and the table's columns are never sortable, while DevExpress
        ''' sorts by a column when its header is clicked and this is true.
        ''' </summary>
        Public Property AllowSort As Boolean = True
    End Class

    Public Class TreeListColumn
        Inherits Component

        Friend Tree As TreeList
        Private mCaption As String = "", mVisible As Boolean, mIndex As Integer = -1

        Public Property Name As String = ""
        Public Property FieldName As String = ""
        Public Property MinWidth As Integer = 20
        ''' <summary>
        ''' Used here only as a fill weight, so visible columns share the width in proportion,
        ''' rather than taking this many pixels as in DevExpress.
        ''' </summary>
        Public Property Width As Integer = 75
        Public ReadOnly Property Format As New FormatInfo
        Public ReadOnly Property OptionsColumn As New TreeListOptionsColumn

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(value As String)
                mCaption = If(value, "")
                If Tree IsNot Nothing Then Tree.ColumnsChanged()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                If value = mVisible Then Return
                mVisible = value
                mIndex = If(value, If(Tree Is Nothing, 0, Tree.Columns.List.Where(Function(c) c.mVisible).Count - 1), -1)
                If Tree IsNot Nothing Then Tree.ColumnsChanged()
            End Set
        End Property

        Public Property VisibleIndex As Integer
            Get
                Return mIndex
            End Get
            Set(value As Integer)
                mIndex = Math.Max(value, -1) : mVisible = value >= 0
                If Tree IsNot Nothing Then Tree.ColumnsChanged()
            End Set
        End Property

        Public ReadOnly Property AbsoluteIndex As Integer
            Get
                Return If(Tree Is Nothing, -1, Tree.Columns.List.IndexOf(Me))
            End Get
        End Property
    End Class

    Public Class TreeListColumnCollection
        Implements IEnumerable

        Friend ReadOnly List As New List(Of TreeListColumn)
        Private ReadOnly mTree As TreeList

        Friend Sub New(tree As TreeList)
            mTree = tree
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As TreeListColumn
            Get
                Return List(index)
            End Get
        End Property

        ' A column is found by its field name, its name or its caption, in any case.
        Default Public ReadOnly Property Item(fieldName As String) As TreeListColumn
            Get
                For Each pick As Func(Of TreeListColumn, String) In {Function(c As TreeListColumn) c.FieldName, Function(c As TreeListColumn) c.Name, Function(c As TreeListColumn) c.Caption}
                    Dim f = List.Find(Function(c) String.Equals(pick(c), fieldName, StringComparison.OrdinalIgnoreCase))
                    If f IsNot Nothing Then Return f
                Next
                Return Nothing
            End Get
        End Property

        Public Sub AddRange(columns As TreeListColumn())
            For Each c In columns
                c.Tree = mTree : List.Add(c)
            Next
            mTree.ColumnsChanged()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

End Namespace
