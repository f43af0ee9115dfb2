' Links order-progress entries to stock valuation categories, applies check-list filters and
' recalculates stock valuations. The category selected in lbValCat is turned into an id through
' GetID, and every option query, insert and delete below is limited to that id. SaveData and
' DelData build INSERT and DELETE text and run it on myDad.myOleConnection. After each change the
' right-hand option grid is reloaded through PopOrdProgress. IndStockValuationDT returns one row
' per colour or range of a stock item, with its price and, when that price is zero, a reason.
Imports System.Data.OleDb

Partial Public Class frmStockVals
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' When the setup page is about to show, a category is selected first, so the option query
    ''' below has a title to look up. Then both grids load: every progress entry on the left, and
    ''' the entries already tagged to the category on the right.
    ''' </summary>
    Private Sub xtcStockVals_SelectedPageChanging(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangingEventArgs) Handles xtcStockVals.SelectedPageChanging

        If e.Page Is xtpSetup Then
            If lbValCat.SelectedIndex < 0 Then lbValCat.SelectedIndex = 0
            Me.PopOrdProgress(GridOrdProg, GridViewOrdProg, "OrdProg", "SELECT SYSID AS ID, oDESCRIPTION AS [Progress ]" & "FROM s3ORDERPROGRESS")
            ' The title is quoted by doubling each single quote, so Men's becomes 'Men''s'. The
            ' LEFT OUTER JOIN keeps setup rows whose iPROGID has no progress row; those rows show
            ' an empty description.
            Me.PopOrdProgress(GridOptOrdProg, GridViewOptOrdProg, "OrdOptProg", "SELECT agSTOCKVALSETUP.SYSSTOCKVALSETUP AS ID, s3ORDERPROGRESS.oDESCRIPTION AS Progress " & _
             "FROM agSTOCKVALSETUP LEFT OUTER JOIN s3ORDERPROGRESS ON agSTOCKVALSETUP.iPROGID = s3ORDERPROGRESS.SYSID " & _
             "WHERE iVALTYPE=" & GetID("SYSSTOCKVALID", "agSTOCKVALCAT", "STITLE = '" & Replace(lbValCat.SelectedItem, "'", "''") & "'", myDad))

        End If

    End Sub

    ''' <summary>
    ''' Wired to lbValCat, not to a radio group. It reloads the right-hand grid for the new category
    ''' and renames the group box to match.
    ''' </summary>
    Private Sub rgProgSetup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbValCat.SelectedIndexChanged

        Me.PopOrdProgress(GridOptOrdProg, GridViewOptOrdProg, "OrdOptProg", "SELECT agSTOCKVALSETUP.SYSSTOCKVALSETUP AS ID, s3ORDERPROGRESS.oDESCRIPTION AS Progress " & _
           "FROM agSTOCKVALSETUP LEFT OUTER JOIN s3ORDERPROGRESS ON agSTOCKVALSETUP.iPROGID = s3ORDERPROGRESS.SYSID " & _
           "WHERE iVALTYPE=" & GetID("SYSSTOCKVALID", "agSTOCKVALCAT", "STITLE = '" & Replace(lbValCat.SelectedItem, "'", "''") & "'", myDad))

        GroupControl2.Text = "Levels for " & lbValCat.SelectedItem

    End Sub

    ''' <summary>
    ''' The checks run as a chain: each one runs only if the earlier ones passed, and only the first
    ''' failing message is shown.
    ''' </summary>
    Private Sub btnAddOrdProg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddOrdProg.Click

        Dim myErr As Boolean = False
        Dim myString As String = ""

        If Not myErr Then
            If GridViewOrdProg.SelectedRowsCount = 0 Then
                myErr = True
                myString = "Cannot add as there is no progress selected."
            End If
        End If

        If Not myErr Then
            ' This lookup is not filtered by iVALTYPE. A progress entry tagged in any category is
            ' refused, so each progress can belong to one category at most.
            If GetID("SYSSTOCKVALSETUP", "agSTOCKVALSETUP", "iPROGID=" & GridViewOrdProg.GetRowCellValue(GridViewOrdProg.FocusedRowHandle, "ID").ToString, myDad) <> 0 Then
                myErr = True
                myString = "Cannot add as the selected progress as it is already tagged against an option."
            End If
        End If

        If Not myErr Then

            ' Values are joined unquoted, so all three must be numeric text. For example, seed
            ' 1234, category 5 and progress 17 give INSERT INTO agSTOCKVALSETUP
            ' (SYSSTOCKVALSETUP,iVALTYPE,iPROGID) VALUES (1234,5,17). SaveData reports errors
            ' itself and does not rethrow them, so the refresh below runs even if the insert
            ' failed.
            Me.SaveData("agSTOCKVALSETUP", "SYSSTOCKVALSETUP,iVALTYPE,iPROGID", _
            GetNewSeed(myDad).ToString & "," & _
            GetID("SYSSTOCKVALID", "agSTOCKVALCAT", "STITLE = '" & Replace(lbValCat.SelectedItem, "'", "''") & "'", myDad).ToString & "," & _
            GridViewOrdProg.GetRowCellValue(GridViewOrdProg.FocusedRowHandle, "ID").ToString)


            Me.PopOrdProgress(GridOptOrdProg, GridViewOptOrdProg, "OrdOptProg", "SELECT agSTOCKVALSETUP.SYSSTOCKVALSETUP AS ID, s3ORDERPROGRESS.oDESCRIPTION AS Progress " & _
               "FROM agSTOCKVALSETUP LEFT OUTER JOIN s3ORDERPROGRESS ON agSTOCKVALSETUP.iPROGID = s3ORDERPROGRESS.SYSID " & _
               "WHERE iVALTYPE=" & GetID("SYSSTOCKVALID", "agSTOCKVALCAT", "STITLE = '" & Replace(lbValCat.SelectedItem, "'", "''") & "'", myDad).ToString)

            ' Focus moves to the next progress row, so repeated clicks tag entries in sequence.
            ' Any exception from setting the handle is ignored.
            Try
                GridViewOrdProg.FocusedRowHandle += 1
            Catch ex As Exception

            End Try
        Else
            cMsgBoxOK("Ok", myString, "Information", False, False)


        End If

    End Sub

    ''' <summary>
    ''' myFields and myValues must match in count and order. Values are placed into the statement as
    ''' given, so a text value must already carry its own quotes. A failure shows a generic message
    ''' and is not rethrown, so the caller cannot tell that the save failed.
    ''' </summary>
    Private Sub SaveData(ByVal myTable As String, ByVal myFields As String, ByVal myValues As String)
        Dim tempCmd As System.Data.OleDb.OleDbCommand
        Dim tempString As String
        Try
            tempString = "INSERT INTO " & myTable & " (" & myFields & ") VALUES (" & myValues & ")"
            tempCmd = New System.Data.OleDb.OleDbCommand
            tempCmd.CommandText = tempString
            tempCmd.Connection = myDad.myOleConnection
            ' ExecuteScalar runs the statement even though an INSERT returns no rows; its result
            ' is discarded.
            tempCmd.ExecuteScalar()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error on Save.", "Error", False, False)

        End Try

    End Sub

    ''' <summary>
    ''' Every row matching myWhere is removed. An empty myWhere leaves a bare WHERE, and that
    ''' failure ends in the generic delete message.
    ''' </summary>
    Private Sub DelData(ByVal myTable As String, ByVal myWhere As String)
        Try
            Dim myStr As String = "DELETE FROM " & myTable & " WHERE " & myWhere

            Dim myCmd As New System.Data.OleDb.OleDbCommand
            myCmd.CommandText = myStr
            myCmd.Connection = myDad.myOleConnection
            myCmd.ExecuteScalar()

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error on Delete.", "Error", False, False)
        End Try
    End Sub

    Private Sub btnRemoveOrdProg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveOrdProg.Click
        ' Nothing happens without a selected row. The delete then uses the ID of the focused row,
        ' which can differ from the selected one.
        If GridViewOptOrdProg.SelectedRowsCount = 0 Then Exit Sub
        Me.DelData("agSTOCKVALSETUP", "SYSSTOCKVALSETUP=" & GridViewOptOrdProg.GetRowCellValue(GridViewOptOrdProg.FocusedRowHandle, "ID").ToString)

        Me.PopOrdProgress(GridOptOrdProg, GridViewOptOrdProg, "OrdOptProg", "SELECT agSTOCKVALSETUP.SYSSTOCKVALSETUP AS ID, s3ORDERPROGRESS.oDESCRIPTION AS Progress " & _
          "FROM agSTOCKVALSETUP LEFT OUTER JOIN s3ORDERPROGRESS ON agSTOCKVALSETUP.iPROGID = s3ORDERPROGRESS.SYSID " & _
          "WHERE iVALTYPE=" & GetID("SYSSTOCKVALID", "agSTOCKVALCAT", "STITLE = '" & Replace(lbValCat.SelectedItem, "'", "''") & "'", myDad).ToString)
    End Sub

    ''' <summary>
    ''' Every setup row of the current category is deleted at once, with no confirmation.
    ''' </summary>
    Private Sub btnRemoveAllOrdProg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveAllOrdProg.Click

        Me.DelData("agSTOCKVALSETUP", "iVALTYPE=" & GetID("SYSSTOCKVALID", "agSTOCKVALCAT", "STITLE = '" & Replace(lbValCat.SelectedItem, "'", "''") & "'", myDad).ToString)

        Me.PopOrdProgress(GridOptOrdProg, GridViewOptOrdProg, "OrdOptProg", "SELECT agSTOCKVALSETUP.SYSSTOCKVALSETUP AS ID, s3ORDERPROGRESS.oDESCRIPTION AS Progress " & _
          "FROM agSTOCKVALSETUP LEFT OUTER JOIN s3ORDERPROGRESS ON agSTOCKVALSETUP.iPROGID = s3ORDERPROGRESS.SYSID " & _
          "WHERE iVALTYPE=" & GetID("SYSSTOCKVALID", "agSTOCKVALCAT", "STITLE = '" & Replace(lbValCat.SelectedItem, "'", "''") & "'", myDad).ToString)
    End Sub

    Private Sub btnRefreshLocs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshLocs.Click
        PopLocations()
    End Sub

    ''' <summary>
    ''' Items 0 and 1 are special entries. Changing item 0 clears every other item. Changing item 1
    ''' clears all items, item 0 included. Changing any other item clears items 0 and 1, so the
    ''' special entries never stay checked alongside individual ones. The handler runs for
    ''' unchecking as well, because the new state is never tested.
    ''' </summary>
    Private Sub clbcLocations_ItemChecking(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckingEventArgs) Handles clbcLocations.ItemChecking
        Dim loopy As Int16 = 0

        If e.Index = 0 Then
            For loopy = 1 To clbcLocations.ItemCount - 1
                clbcLocations.Items(loopy).CheckState = CheckState.Unchecked
            Next
        ElseIf e.Index = 1 Then
            For loopy = 0 To clbcLocations.ItemCount - 1
                clbcLocations.Items(loopy).CheckState = CheckState.Unchecked
            Next
        Else
            clbcLocations.Items(0).CheckState = CheckState.Unchecked
            clbcLocations.Items(1).CheckState = CheckState.Unchecked
        End If

    End Sub

    Private Sub clbcLocations_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clbcLocations.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Applies the same exclusivity rules to the type list as clbcLocations_ItemChecking does to
    ''' locations.
    ''' </summary>
    Private Sub clbcTypes_ItemChecking(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckingEventArgs) Handles clbcTypes.ItemChecking
        Dim loopy As Int16 = 0

        If e.Index = 0 Then
            For loopy = 1 To clbcTypes.ItemCount - 1
                clbcTypes.Items(loopy).CheckState = CheckState.Unchecked
            Next
        ElseIf e.Index = 1 Then
            For loopy = 0 To clbcTypes.ItemCount - 1
                clbcTypes.Items(loopy).CheckState = CheckState.Unchecked
            Next
        Else
            clbcTypes.Items(0).CheckState = CheckState.Unchecked
            clbcTypes.Items(1).CheckState = CheckState.Unchecked
        End If

    End Sub

    Private Sub clbcTypes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clbcTypes.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The grid is cleared and errorLog is reset before each run. The progress bar is set to a 0 to
    ''' 1 range, so it only shows that work is under way.
    ''' </summary>
    Private Sub btnRefreshView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshView.Click
        Dim stockID As Integer = 0
        startTime = Date.Now

        Cursor.Current = Cursors.WaitCursor
        GridValues.DataSource = ""
        errorLog = ""

        pbFinCalc.Visible = True
        pbFinCalc.Properties.Maximum = 1
        pbFinCalc.Properties.Minimum = 0
        pbFinCalc.Position = pbFinCalc.Properties.Minimum
        pbFinCalc.Properties.Step = 1

        ' With a stock code entered, only that item is valued. An empty box passes 0 to
        ' getValuations instead.
        If txtStockSearch.Text <> "" Then
            ' A result of 0 or less is treated as "not found", and getValuations is not called.
            stockID = GetID("sSTOCKID", "S3STOCKDESCRIPTION", "SOURCODE = '" & Replace(txtStockSearch.Text, "'", "''") & "'", myDad)
            If stockID > 0 Then
                Try
                    Me.getValuations(stockID)
                Catch ex As Exception
                    ' Any exception from getValuations is reported as a time-out, whatever its
                    ' real cause.
                    cMsgBoxOK("OK", "The valuations has timed out, please try again later.", "Error", True, True)
                End Try
            Else
                cMsgBoxOK("OK", "Can't find stock item " & txtStockSearch.Text, "Error", True, True)
            End If
        Else
            Try
                Me.getValuations(0)
            Catch ex As Exception
                cMsgBoxOK("OK", "The valuations has timed out, please try again later.", "Error", True, True)
            End Try
        End If

        ' The bar and cursor are reset whether or not the valuation succeeded, because both
        ' failures are caught above.
        pbFinCalc.Visible = False
        pbFinCalc.Position = 0
        Cursor.Current = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Builds a three-column table: the colour or range name, the price from getResult, and an Info
    ''' text explaining a zero price. It also clears GridValues as a side effect.
    ''' </summary>
    Public Function IndStockValuationDT(ByVal stockID As Integer) As System.Data.DataTable
        Dim levelsDT As New System.Data.DataTable
        Dim retDT As New System.Data.DataTable
        Dim adp As OleDb.OleDbDataAdapter
        Dim colsCol, valsCol, infoCol As System.Data.DataColumn
        Dim sqlStr, intCol, rightCost, colName, valName, infoStr As String
        Dim loopy As Integer
        Dim tableStr, whereCol As String
        Dim isMade As Boolean
        Dim retRow, levelsRow As System.Data.DataRow
        Dim myCmd As OleDb.OleDbCommand
        Dim price As Double

        sqlStr = ""
        intCol = ""
        tableStr = ""
        whereCol = ""
        rightCost = ""
        loopy = 0
        price = 0
        colName = ""
        valName = ""
        myCmd = New OleDb.OleDbCommand

        infoStr = ""

        myCmd.Connection = myDad.myOleConnection

        GridValues.DataSource = ""
        GridViewValues.Columns.Clear()

        ' Made items are always valued at current cost. Other items use the method chosen in
        ' rgValMethod, and no selection (-1) also means current cost.
        isMade = isMadeIn(stockID)
        If isMade Then
            rightCost = "Current (£)"
        Else
            Select Case rgValMethod.SelectedIndex
                Case -1
                    rightCost = "Current (£)"
                Case 0
                    rightCost = "Current (£)"
                Case 1
                    rightCost = "Average (£)"
                Case 2
                    rightCost = "FIFO (£)"
                Case 3
                    rightCost = "FILO (£)"
            End Select
        End If

        ' Made items are read one row per colour level, joined to s3STOCKCOLOURS. Other items are
        ' read one row per range level, with the name looked up in S3RANGES.
        If isMade Then
            sqlStr = "SELECT s3STOCKCOLOURS.SYSID, s3STOCKCOLOURS.sCOLOURID FROM s3STOCKLEVELS INNER JOIN s3STOCKCOLOURS ON s3STOCKLEVELS.sCOLOURID = s3STOCKCOLOURS.SYSID " & _
             "WHERE s3STOCKLEVELS.SSTOCKID = " & stockID
            intCol = "SYSID"
            tableStr = "S3COLOURS"
            whereCol = "cNAME"
            colName = "COLOUR"
        Else
            sqlStr = "SELECT * FROM S3STOCKRANGELEVELS WHERE SSTOCKID = " & stockID
            intCol = "sRANGEID"
            tableStr = "S3RANGES"
            whereCol = "rRANGENAME"
            colName = "RANGE"
        End If

        valName = rightCost

        colsCol = New System.Data.DataColumn(colName)
        valsCol = New System.Data.DataColumn(valName)
        infoCol = New System.Data.DataColumn("Info")

        colsCol.Caption = colName
        valsCol.Caption = valName
        infoCol.Caption = "Info"

        retDT.Columns.Clear()
        retDT.Rows.Clear()
        retDT.Clear()
        ' The first two columns are added by name, but the Info column is added as the infoCol
        ' object. That same object is later used as the key when Info text is written.
        retDT.Columns.Add(colName)
        retDT.Columns.Add(valName)
        retDT.Columns.Add(infoCol)
        retDT.Columns(0).Namespace = colName
        retDT.Columns(1).Namespace = valName
        retDT.Columns(2).Namespace = "Info"

        adp = New OleDb.OleDbDataAdapter(sqlStr, myDad.myOleConnection)
        adp.Fill(levelsDT)

        For loopy = 0 To levelsDT.Rows.Count - 1
            levelsRow = levelsDT.Rows(loopy)
            ' For made items, intCol switches each pass: SYSID (the s3STOCKCOLOURS row id) is
            ' passed to getResult, then SCOLOURID (the colour id) is used for the name and level
            ' lookups. For example, the first pass uses SYSID and then SCOLOURID, and the next
            ' pass returns to SYSID. For ranges, intCol stays sRANGEID throughout.
            If intCol = "SCOLOURID" Then intCol = "SYSID"
            price = Me.getResult(isMade, rightCost, stockID, levelsRow.Item(intCol), "", "FROM S3STOCKLEVELS WHERE")

            retRow = retDT.NewRow
            If intCol = "SYSID" Then intCol = "SCOLOURID"

            ' The colour or range name is looked up by its id, using cNAME or rRANGENAME as chosen
            ' above.
            infoStr = GetText(whereCol, tableStr, "SYSID = " & levelsRow.Item(intCol), myDad)

            retRow.Item(colName) = infoStr
            retRow.Item(valName) = price
            ' For a zero price, any errorLog text is used as the reason. Otherwise the stock level
            ' is checked first, then the cost, and the first zero found becomes the message.
            If price = 0 Then
                If errorLog <> "" Then
                    retRow.Item(infoCol) = errorLog
                Else
                    If isMade Then
                        ' This zero-level check reads the colour level row for this stock item and
                        ' colour.
                        myCmd.CommandText = "SELECT SCURRENT FROM S3STOCKLEVELS WHERE SSTOCKID = " & stockID & " AND SCOLOURID = " & levelsRow.Item(intCol)
                        If myCmd.ExecuteScalar = 0 Then
                            retRow.Item(infoCol) = "Current level zero."
                        Else
                            myCmd.CommandText = "SELECT SCOST FROM S3STOCKCOLOURS WHERE SSTOCKID = " & stockID & " AND SCOLOURID = " & levelsRow.Item(intCol)
                            If myCmd.ExecuteScalar = 0 Then
                                retRow.Item(infoCol) = "Current cost price zero."
                            End If
                        End If
                    Else
                        ' The range level is passed through FixNullInt, so a missing row counts as
                        ' a zero level.
                        myCmd.CommandText = "SELECT SCURRENT FROM S3STOCKRANGELEVELS WHERE SSTOCKID = " & stockID & " AND SRANGEID = " & levelsRow.Item(intCol)
                        If FixNullInt(myCmd.ExecuteScalar) = 0 Then
                            retRow.Item(infoCol) = "Current level zero."
                        Else
                            ' The supplier cost is the average of retail and commission cost for
                            ' the default supplier. For example, 10 and 14 give 12.
                            myCmd.CommandText = "SELECT (SRETAILCOST + SCOMMCOST)/2 FROM s3STOCKSUPPLIERS INNER JOIN s3STOCKRANGECOSTING ON s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID " & _
                             "WHERE SSTOCKID = " & stockID & " AND SRANGEID = " & levelsRow.Item(intCol) & " AND SSUPPLIERID = " & Me.getDefaultSupplier(stockID, levelsRow.Item(intCol))
                            If FixNullDbl(myCmd.ExecuteScalar) = 0 Then
                                retRow.Item(infoCol) = "Supplier cost price zero."
                            End If
                        End If
                    End If
                End If
            End If

            ' Every level row is added, including rows with a nonzero price and an empty Info.
            retDT.Rows.Add(retRow)
        Next
        Return retDT
    End Function
End Class
