' Sets the colours of rows in several DevExpress grid views through their style events. Five views
' share an antique-white row style, and two others get light yellow. GridView2 also handles cell
' styling, which colours its CHECK column by its value. The three delegate types describe handlers
' that take an ID and mouse arguments.
Partial Class DRAVONEXScheduler
    Inherits System.Windows.Forms.UserControl

    Public Delegate Sub LVL1ClickEventHandler(ByVal IDnum As Long, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Delegate Sub LVL2ClickEventHandler(ByVal IDnum As Long, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Delegate Sub LVL3ClickEventHandler(ByVal IDnum As Long, ByVal e As System.Windows.Forms.MouseEventArgs)

    Private Sub Gen_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView2.RowCellStyle

        ' The sender is called late-bound. A negative row handle is not a data row, so it is
        ' skipped. A False value gives light blue, a True value gives light green, and any other
        ' value, such as null, keeps the row colour.
        If e.RowHandle >= 0 And e.Column.FieldName = "CHECK" And sender.GetRowCellValue(e.RowHandle, "CHECK") = False Then
            e.Appearance.BackColor = Color.LightBlue
        ElseIf e.RowHandle >= 0 And e.Column.FieldName = "CHECK" And sender.GetRowCellValue(e.RowHandle, "CHECK") = True Then
            e.Appearance.BackColor = Color.LightGreen
        End If

    End Sub

    Private Sub Gen_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridView5.RowStyle, _
    GridView4.RowStyle, GridView3.RowStyle, GridView2.RowStyle, GridView1.RowStyle
        ' Any exception is swallowed, so a failure leaves that row with its default look.
        Try
            If e.RowHandle >= 0 Then
                e.Appearance.BackColor = Color.AntiqueWhite
                e.Appearance.ForeColor = Color.Black

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' These two views use light yellow rather than the antique white of the other five.
    ''' </summary>
    Private Sub weekend_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridView7.RowStyle, _
    GridView6.RowStyle
        Try
            If e.RowHandle >= 0 Then
                e.Appearance.BackColor = Color.LightYellow
                e.Appearance.ForeColor = Color.Black

            End If

        Catch ex As Exception

        End Try
    End Sub

End Class
