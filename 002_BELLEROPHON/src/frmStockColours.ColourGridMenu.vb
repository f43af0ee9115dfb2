' Opens the colour grid's popup menu at the pointer when the grid is right-clicked while it has
' rows and a focused row.
Imports DevExpress.XtraGrid.Views.Grid
Partial Public Class frmStockColours
    Inherits System.Windows.Forms.Form

    Private Sub grdColours_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdColours.MouseClick
        Dim ptrPoint As Point
        If grdViewColours.RowCount > 0 And grdViewColours.FocusedRowHandle > -1 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' Uses the cursor's screen coordinates rather than e.Location, which is relative
                ' to the grid.
                ptrPoint.X = System.Windows.Forms.Cursor.Position.X
                ptrPoint.Y = System.Windows.Forms.Cursor.Position.Y
                PopupMenu1.ShowPopup(BarManager1, ptrPoint)
            End If
        End If
    End Sub

End Class
