' Stand-in for the DevExpress control library: DevExpress.XtraGrid.Views.Grid.ViewInfo, what a grid
' view shows where.
Imports DevExpress.XtraGrid.Columns

Namespace DevExpress.XtraGrid.Views.Grid.ViewInfo

    Public Class GridHitInfo
        Public Sub New(hitPoint As Point, rowHandle As Integer, column As GridColumn)
            Me.HitPoint = hitPoint : Me.RowHandle = rowHandle : Me.Column = column
        End Sub
        Public ReadOnly Property HitPoint As Point
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
    End Class

    Public Class GridViewInfo
        Public Sub New(rowsShown As Integer)
            RowsInfo = New List(Of Integer)(Enumerable.Range(0, rowsShown))
        End Sub
        ' One entry for each row on screen.
        Public ReadOnly Property RowsInfo As List(Of Integer)
    End Class

End Namespace
