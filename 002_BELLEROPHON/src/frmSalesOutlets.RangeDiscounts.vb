' Keeps each outlet's range discounts in step with the database. PopRangeDiscs loads the outlet's
' rows into gcRangeDisc with an extra Tick column, and the add and remove buttons insert or delete
' rows for ticked entries and then reload that grid. A right click on either grid stores that
' grid's view in myGlobalGV and opens PopupMenu1, whose tick, untick and invert items then act on
' the stored view. Editing a discount cell writes the new value at once to the row keyed by the
' hidden ID column.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors

Partial Public Class frmSalesOutlets
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Tick is added to the table before Fill, so every loaded row starts as False. The RIGHT OUTER
    ''' JOIN keeps discount rows whose range has no matching s3RANGES row, and their Range and
    ''' CatType come back null.
    ''' </summary>
    Private Sub PopRangeDiscs(ByVal myOutletID As String)
        Dim oData As OleDbDataAdapter
        Dim n As Short = 0
        Dim cmd As String = ""
        Dim tbl As DataTable
        Dim colTick As DataColumn
        colTick = New DataColumn("Tick")
        colTick.DataType = GetType(System.Boolean)
        colTick.DefaultValue = False

        cmd = "SELECT agSALESOUTLETSRANGEDISC.SYSSALESOUTLETSRANGEDISC AS ID, agSALESOUTLETSRANGEDISC.iSALESOUTLETID AS OUTLETID, agSALESOUTLETSRANGEDISC.iRANGEID AS RANGEID, "
        cmd = cmd & "agSALESOUTLETSRANGEDISC.dSTANDISC AS StanDisc, agSALESOUTLETSRANGEDISC.dDISPDISC AS DispDisc, s3RANGES.rRANGENAME AS Range, s3RANGECATTYPES.rDESCRIPTION AS CatType "
        cmd = cmd & "FROM s3RANGECATTYPES INNER JOIN "
        cmd = cmd & "s3RANGES ON s3RANGECATTYPES.SYSID = s3RANGES.rCATTYPE RIGHT OUTER JOIN "
        cmd = cmd & "agSALESOUTLETSRANGEDISC ON s3RANGES.SYSID = agSALESOUTLETSRANGEDISC.iRANGEID "
        ' OleDb binds "?" markers by position, so the single AddWithValue below supplies the
        ' outlet id.
        cmd = cmd & "WHERE agSALESOUTLETSRANGEDISC.iSALESOUTLETID=?"
        oData = New OleDbDataAdapter(cmd, myDad.myOleConnection)
        oData.SelectCommand.Parameters.AddWithValue("?", myOutletID)
        tbl = New DataTable("RangesDisc")
        tbl.Columns.Add(colTick)

        oData.Fill(tbl)
        gcRangeDisc.DataSource = tbl
        gvRangeDisc.Columns("ID").Visible = False
        gvRangeDisc.Columns("OUTLETID").Visible = False
        gvRangeDisc.Columns("RANGEID").Visible = False
        gvRangeDisc.Columns("StanDisc").Width = 65
        gvRangeDisc.Columns("DispDisc").Width = 65
        gvRangeDisc.Columns("Range").Width = 120
        gvRangeDisc.Columns("CatType").Width = 100
        gvRangeDisc.Columns("Tick").OptionsColumn.ShowCaption = False
        gvRangeDisc.Columns("Tick").Width = 40
        ' Only the two discount columns and Tick stay editable. These names must match the grid's
        ' column names, and gvRangeDisc_CellValueChanged tests the same names.
        For n = 0 To gvRangeDisc.Columns.Count - 1
            If gvRangeDisc.Columns.Item(n).Name = "colStanDisc" Or gvRangeDisc.Columns.Item(n).Name = "colDispDisc" Or gvRangeDisc.Columns.Item(n).Name = "colTick" Then
                gvRangeDisc.Columns.Item(n).OptionsColumn.AllowEdit = True
            Else
                gvRangeDisc.Columns.Item(n).OptionsColumn.AllowEdit = False
            End If

        Next

    End Sub

    Private Sub btnAddTickRanges_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddTickRanges.Click
        Dim n As Integer
        Dim constr As String
        Dim mypart() As String
        ' Nothing runs unless a real outlet row is focused, because myOutletID comes from that
        ' row.
        If GridViewOutlets.FocusedRowHandle >= 0 Then
            n = 0
            constr = ""
            For n = 0 To gvRanges.RowCount - 1
                If gvRanges.GetRowCellValue(n, "Tick") = True Then
                    ' Ranges already linked to this outlet are skipped, so pressing the button
                    ' again adds no duplicates. The tick is cleared whether or not a row was
                    ' inserted.
                    If IsRangeAdded(myOutletID, gvRanges.GetRowCellValue(n, "ID").ToString) = False Then
                        ' The values are joined in the same order as the column list passed to
                        ' insertData. For example, seed 501, outlet 12, range 7, standard 5 and
                        ' display 2.5 give "501,12,7,5,2.5".
                        ReDim mypart(5)
                        mypart(0) = getNewSeed(myDad).ToString
                        mypart(1) = ","
                        mypart(2) = myOutletID
                        mypart(3) = ","
                        mypart(4) = gvRanges.GetRowCellValue(n, "ID").ToString
                        mypart(5) = ","
                        constr = String.Concat(mypart)
                        constr = constr & seAddStan.Value.ToString & "," & seAddDisp.Value.ToString
                        insertData("agSALESOUTLETSRANGEDISC", "SYSSALESOUTLETSRANGEDISC,iSALESOUTLETID,iRANGEID,dSTANDISC,dDISPDISC", constr, myDad)
                    End If
                    gvRanges.SetRowCellValue(n, "Tick", False)

                End If
            Next
            PopRangeDiscs(myOutletID)
        End If
    End Sub
    ''' <summary>
    ''' Tells btnAddTickRanges_Click whether an outlet and range pair already has a discount row.
    ''' </summary>
    Private Function IsRangeAdded(ByVal myOutletID As String, ByVal myRangeID As String) As Boolean
        Dim bResult As Boolean = False
        Dim myCommand As OleDbCommand = New OleDbCommand()
        Dim constr As String = ""
        constr = "SELECT SYSSALESOUTLETSRANGEDISC FROM agSALESOUTLETSRANGEDISC WHERE iSALESOUTLETID=? AND iRANGEID=?"
        myCommand.CommandText = constr
        myCommand.Parameters.AddWithValue("?", myOutletID)
        myCommand.Parameters.AddWithValue("?", myRangeID)
        myCommand.Connection = myDad.myOleConnection
        ' ExecuteScalar returns the first matching key, or Nothing when no row matches. The pair
        ' counts as added only when that value is nonzero after FixNullInt.
        If FixNullInt(myCommand.ExecuteScalar) <> 0 Then bResult = True
        Return bResult
    End Function

    Private Sub btnRemoveTickRanges_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemoveTickRanges.Click
        Dim n As Integer
        If GridViewOutlets.FocusedRowHandle >= 0 Then
            n = 0
            ' Each ticked row is deleted by its ID. The grid is reloaded only after the loop, so
            ' the row handles stay valid while it runs.
            For n = 0 To gvRangeDisc.RowCount - 1
                If gvRangeDisc.GetRowCellValue(n, "Tick") = True Then
                    deleteData("agSALESOUTLETSRANGEDISC", "SYSSALESOUTLETSRANGEDISC=" & gvRangeDisc.GetRowCellValue(n, "ID").ToString, myDad)

                End If
            Next
            PopRangeDiscs(myOutletID)
        End If
    End Sub


    Private Sub bbiTickAll_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiTickAll.ItemClick
        Tick(myGlobalGV, True)
    End Sub

    Private Sub bbiUnTick_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiUnTick.ItemClick
        Tick(myGlobalGV, False)
    End Sub

    Private Sub bbiInvertTick_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiInvertTick.ItemClick
        Tick(myGlobalGV, False, True)
    End Sub
    ''' <summary>
    ''' RowCount covers only the rows the view shows, so a filter limits which rows change. With
    ''' bInvert, bTickVal is replaced for each row by the opposite of its current tick. For example,
    ''' rows True and False become False and True.
    ''' </summary>
    Private Sub Tick(ByVal myGV As DevExpress.XtraGrid.Views.Grid.GridView, ByVal bTickVal As Boolean, Optional ByVal bInvert As Boolean = False)
        Dim n As Integer = 0
        For n = 0 To myGV.RowCount - 1
            If bInvert = True Then bTickVal = Not (myGV.GetRowCellValue(n, "Tick"))
            myGV.SetRowCellValue(n, "Tick", bTickVal)
        Next


    End Sub


    Private Sub gcRanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gcRanges.Click

    End Sub

    Private Sub gcRanges_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gcRanges.MouseClick
        If e.Button = MouseButtons.Right Then
            ' The popup items act on whichever view is stored here, so it must be set before the
            ' menu opens.
            myGlobalGV = gvRanges

            PopupMenu1.ShowPopup(BarManager1, New Point(Cursor.Position.X, Cursor.Position.Y))
        End If

    End Sub

    Private Sub gcRangeDisc_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gcRangeDisc.MouseClick
        If e.Button = MouseButtons.Right Then
            myGlobalGV = gvRangeDisc
            PopupMenu1.ShowPopup(BarManager1, New Point(Cursor.Position.X, Cursor.Position.Y))

        End If
    End Sub

    ''' <summary>
    ''' Each edit is saved to the database straight away, keyed by the hidden ID of the edited row.
    ''' </summary>
    Private Sub gvRangeDisc_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles gvRangeDisc.CellValueChanged
        If (e.Column.Name = "colStanDisc") Then
            s3GBCode.UpdateData("agSALESOUTLETSRANGEDISC", "dSTANDISC", e.Value.ToString, "SYSSALESOUTLETSRANGEDISC=" & gvRangeDisc.GetRowCellValue(e.RowHandle, "ID").ToString, myDad)
        End If
        If (e.Column.Name = "colDispDisc") Then
            s3GBCode.UpdateData("agSALESOUTLETSRANGEDISC", "dDISPDISC", e.Value.ToString, "SYSSALESOUTLETSRANGEDISC=" & gvRangeDisc.GetRowCellValue(e.RowHandle, "ID").ToString, myDad)
        End If
    End Sub

    ''' <summary>
    ''' Ticks every range that has the same CatType as the focused range.
    ''' </summary>
    Private Sub bbiTickCatalogue_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiTickCatalogue.ItemClick
        Dim n As Integer
        Dim ThisRow As DataRow = gvRanges.GetDataRow(gvRanges.FocusedRowHandle)
        If ThisRow Is Nothing Then Exit Sub
        ' Doubling the quotes keeps a value such as O'Neil valid inside the filter string. While
        ' the filter is on, RowCount and row handles refer only to the matching rows, and the
        ' filter is cleared afterwards.
        gvRanges.ActiveFilterString = "CatType = '" & Replace(ThisRow("CatType").ToString, "'", "''") & "'"
        n = gvRanges.RowCount
        For n = 0 To gvRanges.RowCount - 1
            ThisRow = gvRanges.GetDataRow(n)
            ThisRow("Tick") = True
        Next
        gvRanges.ActiveFilterString = ""
    End Sub

    ''' <summary>
    ''' Works the same way as bbiTickCatalogue_ItemClick, but clears the tick for every range with
    ''' the focused range's CatType.
    ''' </summary>
    Private Sub bbiUnTickCatalogue_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiUnTickCatalogue.ItemClick
        Dim n As Integer
        Dim ThisRow As DataRow = gvRanges.GetDataRow(gvRanges.FocusedRowHandle)
        If ThisRow Is Nothing Then Exit Sub
        gvRanges.ActiveFilterString = "CatType = '" & Replace(ThisRow("CatType").ToString, "'", "''") & "'"
        n = gvRanges.RowCount
        For n = 0 To gvRanges.RowCount - 1
            ThisRow = gvRanges.GetDataRow(n)
            ThisRow("Tick") = False
        Next
        gvRanges.ActiveFilterString = ""

    End Sub
End Class
