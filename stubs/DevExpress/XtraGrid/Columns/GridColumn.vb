' Stand-in for the DevExpress control library: DevExpress.XtraGrid.Columns, the columns of a grid
' view. Each column names a field of the bound rows and shows as one column of the view's table.
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid.Columns

    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property AllowFocus As Boolean = True
        Public Property ShowCaption As Boolean = True
    End Class

    Public Class GridColumn
        Inherits Component

        Friend mView As ColumnView
        Friend Col As DataGridViewColumn
        Private mField As String = "", mCaption As String, mWidth As Integer = 75
        Private mEdit As RepositoryItem

        Public Property Name As String = ""
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property AppearanceHeader As New AppearanceObject
        Public ReadOnly Property OptionsColumn As New OptionsColumn

        Public Property FieldName As String
            Get
                Return mField
            End Get
            Set(value As String)
                mField = If(value, "") : Rebuild()
            End Set
        End Property

        ' Without a caption of its own a column shows its field name split at each inner capital.
        Public Property Caption As String
            Get
                If mCaption IsNot Nothing Then Return mCaption
                Dim s As New System.Text.StringBuilder
                For i = 0 To mField.Length - 1
                    Dim c = mField(i)
                    If i > 0 AndAlso Char.IsUpper(c) AndAlso Char.IsLower(mField(i - 1)) Then s.Append(" "c)
                    s.Append(If(c = "_"c, " "c, c))
                Next
                Return s.ToString
            End Get
            Set(value As String)
                mCaption = value
                If Col IsNot Nothing Then Col.HeaderText = If(OptionsColumn.ShowCaption, Caption, "")
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mView IsNot Nothing AndAlso mView.VisibleOrder.Contains(Me)
            End Get
            Set(value As Boolean)
                If mView Is Nothing OrElse value = Visible Then Return
                If value Then mView.VisibleOrder.Add(Me) Else mView.VisibleOrder.Remove(Me)
                mView.ShowOrder()
            End Set
        End Property

        Public Property VisibleIndex As Integer
            Get
                Return If(mView Is Nothing, -1, mView.VisibleOrder.IndexOf(Me))
            End Get
            Set(value As Integer)
                If mView Is Nothing Then Return
                mView.VisibleOrder.Remove(Me)
                If value >= 0 Then mView.VisibleOrder.Insert(Math.Min(value, mView.VisibleOrder.Count), Me)
                mView.ShowOrder()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return mWidth
            End Get
            Set(value As Integer)
                mWidth = Math.Max(value, 2)
                If mView IsNot Nothing Then mView.ShowWidth(Me)
            End Set
        End Property

        Public Property ColumnEdit As RepositoryItem
            Get
                Return mEdit
            End Get
            Set(value As RepositoryItem)
                mEdit = value : Rebuild()
            End Set
        End Property

        Public ReadOnly Property ColumnEditName As String
            Get
                Return If(mEdit Is Nothing, "", mEdit.Name)
            End Get
        End Property

        ' The editor the column edits with: its own, or a text editor for a column without one.
        Public ReadOnly Property RealColumnEdit As RepositoryItem
            Get
                ' This stub always makes a text editor, even for Boolean or date columns, and
                ' keeps it in ColumnEdit, so ColumnEdit and ColumnEditName are no longer empty
                ' after one read. DevExpress picks a default editor by the column's type and
                ' leaves ColumnEdit unset.
                If mEdit Is Nothing Then mEdit = New RepositoryItemTextEdit
                Return mEdit
            End Get
        End Property

        Public Property SortOrder As ColumnSortOrder
            Get
                Dim s = If(mView Is Nothing, Nothing, mView.SortInfo.List.Find(Function(i) i.Column Is Me))
                Return If(s Is Nothing, ColumnSortOrder.None, s.SortOrder)
            End Get
            Set(value As ColumnSortOrder)
                If mView IsNot Nothing Then mView.SortInfo.SetSort(Me, value)
            End Set
        End Property

        ' The column's place in the view's Columns; setting it moves the column there.
        Public Property AbsoluteIndex As Integer
            Get
                Return If(mView Is Nothing, -1, mView.Columns.IndexOf(Me))
            End Get
            Set(value As Integer)
                If mView Is Nothing Then Return
                Dim l = mView.Columns.List
                l.Remove(Me) : l.Insert(Math.Max(0, Math.Min(value, l.Count)), Me)
            End Set
        End Property

        ' The type of the values of the field the column shows (Object where the rows have no such field).
        Public ReadOnly Property ColumnType As Type
            Get
                Dim p = If(mView Is Nothing, Nothing, mView.Bs.GetItemProperties(Nothing).Find(mField, True))
                Return If(p Is Nothing, GetType(Object), p.PropertyType)
            End Get
        End Property

        Public ReadOnly Property ColumnHandle As Integer
            Get
                Return AbsoluteIndex
            End Get
        End Property

        Private Sub Rebuild()
            If mView IsNot Nothing Then mView.BuildColumns()
        End Sub
    End Class

    Public Class GridColumnCollection
        Implements IEnumerable

        Friend ReadOnly List As New List(Of GridColumn)
        Private ReadOnly mView As ColumnView

        Friend Sub New(view As ColumnView)
            mView = view
        End Sub

        Public ReadOnly Property View As ColumnView
            Get
                Return mView
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As GridColumn
            Get
                Return List(index)
            End Get
        End Property

        ' A column is found by its field name, in any case, or else by its name.
        Default Public ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                Return If(ColumnByFieldName(fieldName), List.Find(Function(c) String.Equals(c.Name, fieldName, StringComparison.OrdinalIgnoreCase)))
            End Get
        End Property

        Public Function ColumnByFieldName(fieldName As String) As GridColumn
            Return If(List.Find(Function(c) c.FieldName = fieldName), List.Find(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase)))
        End Function

        Public Function ColumnByName(columnName As String) As GridColumn
            Return List.Find(Function(c) c.Name = columnName)
        End Function

        Friend Function IndexOf(c As GridColumn) As Integer
            Return List.IndexOf(c)
        End Function

        ' A column made for a field is named col and the field's letters and digits ("Inv Qty": colInvQty).
        Friend Function Add(fieldName As String) As GridColumn
            Dim c As New GridColumn With {.Name = "col" & String.Concat(fieldName.Where(Function(ch) Char.IsLetterOrDigit(ch) OrElse ch = "_"c)), .FieldName = fieldName}
            c.mView = mView
            List.Add(c) : mView.VisibleOrder.Add(c)
            Return c
        End Function

        Public Sub Clear()
            For Each c In List
                c.mView = Nothing : c.Col = Nothing
            Next
            List.Clear() : mView.VisibleOrder.Clear() : mView.BuildColumns()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

    Public Class GridColumnSortInfo
        Public Sub New(column As GridColumn, sortOrder As ColumnSortOrder)
            Me.Column = column : Me.SortOrder = sortOrder
        End Sub
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property SortOrder As ColumnSortOrder
    End Class

    ' The view's sort: columns in order, the first GroupCount of them grouping the rows.
    Public Class GridColumnSortInfoCollection
        Private ReadOnly mView As ColumnView
        Friend ReadOnly List As New List(Of GridColumnSortInfo)
        Friend GroupCount As Integer

        Friend Sub New(view As ColumnView)
            mView = view
        End Sub

        Public Sub ClearAndAddRange(sortInfos As GridColumnSortInfo(), groupCount As Integer)
            List.Clear()
            For Each s In sortInfos
                If s.Column IsNot Nothing AndAlso s.SortOrder <> ColumnSortOrder.None Then List.Add(s)
            Next
            Me.GroupCount = Math.Min(groupCount, List.Count)
            mView.ApplySort()
        End Sub

        Friend Sub SetSort(c As GridColumn, order As ColumnSortOrder)
            List.RemoveAll(Function(s) s.Column Is c)
            If order <> ColumnSortOrder.None Then List.Add(New GridColumnSortInfo(c, order))
            mView.ApplySort()
        End Sub
    End Class

End Namespace
