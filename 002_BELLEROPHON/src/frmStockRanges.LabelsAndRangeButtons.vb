' Manages the ranges attached to the stock item open in frmStock, along with their range labels,
' supplier links and limit fields. Each bulk action (print, remove) temporarily filters
' grdViewRanges to ticked rows so that RowCount and GetDataRow walk only those rows, then clears
' the filter. Add and remove actions run SQL through myDad's connections and then refresh the page
' and frmStock's "levels" tab. Label printing passes the chosen range-costing id to the PrintPage
' handler through the mysRCID field. Pressing Enter in the editable fields either validates the
' limits or flags frmStock to prompt for a save.
Partial Public Class frmStockRanges
    Inherits System.Windows.Forms.Form

    Private Sub btnPrintLabels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintLabels.Click

        ' With this filter applied, RowCount and GetDataRow(i) below count only the ticked rows,
        ' not the whole grid.
        grdViewRanges.ActiveFilterString = "[Check] = True"


        Dim dSourceCol As DataColumn
        Dim dPrintCol As DataColumn
        Dim dTable As DataTable
        Dim dRow As DataRow
        Dim i As Integer = 0

        dTable = New DataTable
        dSourceCol = New DataColumn
        dPrintCol = New DataColumn

        Dim nLabel As Integer = GetID("SYSLABELTABLES", "AGLABELTABLES", "SLABELNAME = 'Ranges Label'", myDad)

        dTable.Columns.Add(dSourceCol)
        dTable.Columns.Add(dPrintCol)

        ' Each ticked range gets its own print job, keyed by its SYSID.
        For i = 0 To grdViewRanges.RowCount - 1
            myROW = grdViewRanges.GetDataRow(i)

            dRow = dTable.NewRow
            dRow(0) = "s3STOCKRANGECOSTING.SYSID"
            dRow(1) = myROW.Item("SYSID")

            'add print label code
            PrintRangeLabel(myROW.Item("SYSID"))

        Next
        ' Clearing the filter shows all ranges again. It runs only if no exception escapes the
        ' loop.
        grdViewRanges.ActiveFilterString = ""
    End Sub

    Private Sub PrintRangeLabel(ByVal sRCID As String)
        Try
            Dim myPaper As System.Drawing.Printing.PaperSize
            Dim myDoc As New System.Drawing.Printing.PrintDocument()
            myDoc.DocumentName = "Printing a Barcode"
            ' The PrintPage handler takes no range argument, so the id is handed over in this
            ' form-level field. Each job prints before the next loop pass overwrites it.
            mysRCID = sRCID
            ' PaperSize is measured in hundredths of an inch, so the label is 2.76 by 2.68 inches.
            myPaper = New System.Drawing.Printing.PaperSize("custom size", 276, 268)
            myDoc.DefaultPageSettings.PaperSize = myPaper
            ' The handler is attached to this new PrintDocument only. It never sets HasMorePages,
            ' so each job prints exactly one page.
            AddHandler myDoc.PrintPage, AddressOf Me.PrintDocumentOnPrintPageFromDLL1
            ' Print runs the PrintPage handler. Any error from setup, the handler or the printer
            ' lands in the catch below and is shown with its full exception text.
            myDoc.Print()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "Error : " & ex.ToString, "Error on print label", True, True)
        End Try
    End Sub

    Private Sub PrintDocumentOnPrintPageFromDLL1(ByVal sender As Object, ByVal ppea As System.Drawing.Printing.PrintPageEventArgs)

        ''Step 1: Create Barcode
        Dim oBC As IDAutomation.Windows.Forms.LinearBarCode.Barcode
        oBC = New IDAutomation.Windows.Forms.LinearBarCode.Barcode

        Dim canvas As System.Drawing.Graphics
        Dim headingFont As System.Drawing.Font
        Dim headingFont2 As System.Drawing.Font
        Dim myImage As System.Drawing.Imaging.Metafile

        'put record
        Dim RS As ADODB.Recordset
        RS = New ADODB.Recordset
        RS.ActiveConnection = myDad.myConnection
        Dim sSQL As String
        Dim sDesc As String = "na"
        Dim sBarcode As String = "na"
        Dim sCode As String = "na"
        Dim sName As String = "na"
        Dim sRangeName As String = "na"
        Dim sRangeDesc As String = "na"

        ' The barcode encodes the range-costing id itself, not the supplier code printed as text.
        oBC.DataToEncode = mysRCID

        ' The query starts from the single s3STOCKRANGECOSTING row and outer-joins the stock
        ' description, the range and its suppliers. A missing description, range or supplier gives
        ' nulls, and a range with several suppliers gives several rows.
        sSQL = "SELECT     s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, s3RANGES.rRANGENAME, s3STOCKSUPPLIERS.sSUPPCODE, s3SUPPLIERS.sCOMPANYNAME "
        sSQL = sSQL & "FROM s3SUPPLIERS RIGHT OUTER JOIN s3STOCKSUPPLIERS ON s3SUPPLIERS.SYSID = s3STOCKSUPPLIERS.sSUPPLIERID RIGHT OUTER JOIN "
        sSQL = sSQL & "s3STOCKRANGECOSTING LEFT OUTER JOIN s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID ON "
        sSQL = sSQL & " s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID LEFT OUTER JOIN "
        sSQL = sSQL & "s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID WHERE s3STOCKRANGECOSTING.SYSID = " & mysRCID


        RS.Open(sSQL)

        ' Only the first row is read, so with several suppliers only one supplier code and name is
        ' printed. If no row comes back, MoveFirst raises an error, the catch swallows it and
        ' every text stays "na". Null fields turn into empty strings through DBNull.ToString.
        Try
            RS.MoveFirst()
            sDesc = RS.Fields("sSHORTDESC").Value.ToString
            sCode = RS.Fields("sOURCODE").Value.ToString
            sBarcode = RS.Fields("sSUPPCODE").Value.ToString
            sName = RS.Fields("sCOMPANYNAME").Value.ToString
            sRangeName = RS.Fields("rRANGENAME").Value.ToString

        Catch ex As Exception
        End Try
        RS.Close()

        canvas = ppea.Graphics
        ' All drawing coordinates below are in millimetres from the page origin.
        canvas.PageUnit = GraphicsUnit.Millimeter
        canvas.PageScale = 1.0F
        headingFont = New Font("Tahoma", 9.75, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        headingFont2 = New Font("Tahoma", 15.75, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        'Step 3: Create Barcode Image
        oBC.RefreshPrinterDPI()
        ' RefreshPrinterDPI runs first so the barcode picture is built for the printer's
        ' resolution.
        myImage = oBC.Picture
        canvas.DrawImage(myImage, 10, 30)
        ' Layout from the top, in mm: the large code at y 3, then description, supplier code,
        ' supplier name and range at 10, 15, 20 and 25. The barcode image sits beneath them at
        ' (10, 30).
        canvas.DrawString(sCode, headingFont2, System.Drawing.Brushes.Black, 2, 3)
        canvas.DrawString(sDesc, headingFont, System.Drawing.Brushes.Black, 2, 10)
        canvas.DrawString("SUP CODE: " & sBarcode, headingFont, System.Drawing.Brushes.Black, 2, 15)
        canvas.DrawString("SUP NAME: " & sName, headingFont, System.Drawing.Brushes.Black, 2, 20)
        canvas.DrawString("RANGE   : " & sRangeName, headingFont, System.Drawing.Brushes.Black, 2, 25)
        ' The fonts are created on every page and disposed here. The barcode image and the canvas
        ' are left alone.
        headingFont.Dispose()
        headingFont2.Dispose()

    End Sub

    Private Sub grdViewRanges_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles grdViewRanges.FocusedRowChanged
        ' Moving focus to another range reloads whatever RangeChange shows for it.
        RangeChange()
    End Sub

    Private Sub btnRemRanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemRanges.Click
        Dim CurrentRow As Integer
        Dim RangeSysID As Integer
        Dim myCMD As OleDb.OleDbCommand

        Dim rValue As Long

        ' Without access rights the click does nothing at all: no filter, no refresh.
        If CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) Then
            grdViewRanges.ActiveFilterString = "[Check] = True"
            If grdViewRanges.RowCount > 0 Then

                rValue = cMsgBox("Yes", "No", "This will also Remove any Associated Supplier Information. Are you sure you want to Remove the ticked Ranges?", "Confirm Removal", False, False)
                ' A result of 1 is the first button, "Yes". Any other answer skips the deletion
                ' but still refreshes below.
                If rValue = 1 Then
                    Dim CanDeleteRecord As String
                    Cursor.Current = Cursors.WaitCursor
                    CurrentRow = 0
                    CanDeleteRecord = ""
                    Try
                        myCMD = New OleDb.OleDbCommand
                        grdViewRanges.ActiveFilterString = "[Check] = True"
                        ' Only ticked rows are visible under the filter, so the Check test below
                        ' passes for each row reached here.
                        For CurrentRow = 0 To grdViewRanges.RowCount - 1
                            myROW = grdViewRanges.GetDataRow(CurrentRow)
                            RangeSysID = FixNullInt(myROW.Item("SysID"))
                            If myROW.Item("Check") = True Then
                                ' CheckRangeUsed returns a reason text that blocks deletion. An
                                ' empty string allows deletion.
                                CanDeleteRecord = CheckRangeUsed(frmStock.recordID.ToString, myROW.Item("RangeID").ToString, RangeSysID.ToString)

                                If CanDeleteRecord = "" Then
                                    ' Five deletes run in turn, each as its own command: the
                                    ' range-costing row, supplier links by stock and range,
                                    ' supplier info by range-costing id, range levels, and then
                                    ' location levels.
                                    myCMD.CommandText = "DELETE FROM s3STOCKRANGECOSTING WHERE SYSID=" & RangeSysID
                                    myCMD.Connection = myDad.myOleConnection
                                    myCMD.ExecuteScalar()

                                    myCMD.CommandText = "DELETE FROM s3STOCKSUPPS WHERE sSTOCKID=" & frmStock.recordID & " AND sRANGEID = " & myROW.Item("RangeID")
                                    myCMD.Connection = myDad.myOleConnection
                                    myCMD.ExecuteScalar()

                                    myCMD.CommandText = "DELETE FROM s3STOCKSUPPLIERS WHERE sRANGECOSTID=" & RangeSysID
                                    myCMD.Connection = myDad.myOleConnection
                                    myCMD.ExecuteScalar()

                                    myCMD.CommandText = "DELETE FROM s3STOCKRANGELEVELS WHERE sSTOCKID=" & frmStock.recordID & " AND sRANGEID = " & myROW.Item("RangeID")
                                    myCMD.Connection = myDad.myOleConnection
                                    myCMD.ExecuteScalar()

                                    ' Location levels are matched on sCOLOURID against the range
                                    ' id, not on a range column.
                                    myCMD.CommandText = "DELETE FROM s3STOCKLOCLEVEL WHERE sSTOCKID=" & frmStock.recordID & " AND sCOLOURID = " & myROW.Item("RangeID")
                                    myCMD.Connection = myDad.myOleConnection
                                    myCMD.ExecuteScalar()
                                Else
                                    ' A blocked range shows the reason text, with the range name
                                    ' as the box title. The loop then goes on to the next ticked
                                    ' row.
                                    cMsgBoxOK("Ok", CanDeleteRecord & Chr(13) & Chr(10) & "Cannot be removed as history would be lost.", myROW.Item("Range"), False, False)
                                End If

                            End If
                        Next
                    Catch
                        ' Any failure ends the whole loop, so ticked ranges after the failing one
                        ' are not processed. Deletes already executed are not rolled back here.
                        Call cMsgBoxOK("Ok", "There was an Error Removing the selected Ranges.", "Error", False, False)
                    End Try
                    grdViewRanges.ActiveFilterString = ""
                    Cursor.Current = Cursors.Default
                End If
            End If
            ' This runs even when the user declined, so the grid and the levels tab always reload
            ' after the click.
            grdViewRanges.ActiveFilterString = ""
            updatePage(currStockID)
            frmStock.upDateTab("levels", 0, True)
        End If
    End Sub

    Private Function CheckRangeUsed(ByVal myStockID As String, ByVal myRangeID As String, ByVal myRangeSYSID As String) As String

        ' Always returns an empty string, so btnRemRanges_Click removes every ticked range it
        ' reaches.
        CheckRangeUsed = ""

    End Function

    Private Sub btnAddRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRange.Click
        Dim lookupRangesMultiSelect As Collection
        Dim sCriteria As String
        Dim RS As ADODB.Recordset
        Dim sSQL As String
        Dim sInsertSQL As String
        Dim nRangeID As Integer
        Dim nCounter As Integer
        Dim passLevels As Integer()
        Dim allocation As Integer
        Dim available As Integer
        Dim er As Exception

        If CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) Then


            RS = New ADODB.Recordset
            sInsertSQL = ""

            nCounter = 0

            nRangeID = 0

            sCriteria = ""
            ' Quotes are doubled so a range type such as O'Neil still forms a valid SQL literal. A
            ' blank box adds no type condition.
            If Trim(cboxRangeType.Text) <> "" Then
                sCriteria = " AND s3RANGECATTYPES.rDESCRIPTION='" & Replace(cboxRangeType.Text, "'", "''") & "'"
            End If


            ' Offers only ranges with rAVAILABLE 'True', in name order. The LEFT JOIN keeps ranges
            ' that have no category type, but only while no type filter is set.
            sSQL = "SELECT s3RANGES.SYSID AS RANGEID, RRANGENAME AS [RANGE] "
            sSQL = sSQL & "FROM s3RANGES LEFT OUTER JOIN "
            sSQL = sSQL & "s3RANGECATTYPES ON s3RANGES.rCATTYPE = s3RANGECATTYPES.SYSID "
            sSQL = sSQL & "WHERE rAVAILABLE='True'" & sCriteria & " ORDER BY rRANGENAME"


            lookupRangesMultiSelect = New Collection
            ' The returned collection is 1-based, and its items are range names, which GetID turns
            ' back into ids further down.
            lookupRangesMultiSelect = ShowLookupGridMultiSelect(myDad, sSQL, "RANGE", "RANGEID", True, 0)

            RS.ActiveConnection = myDad.myConnection
            sSQL = ""

            TextEdit1.Text = ""

            Cursor.Current = Cursors.WaitCursor
            If lookupRangesMultiSelect.Count > 0 Then

                ' A single "ALL" pick is replaced by every range from getALL.
                If lookupRangesMultiSelect.Count = 1 And lookupRangesMultiSelect.Item(1) = "ALL" Then
                    lookupRangesMultiSelect = getALL("S3RANGES", sSQL)
                End If

                ' checkType returns an array, and indexes 2 and 3 are read. When it is empty, both
                ' levels stay 0.
                passLevels = frmStock.checkType(currStockID)

                allocation = 0
                available = 0
                If passLevels.Length > 0 Then
                    ' passLevels(3) is written to SMIN and passLevels(2) to SMAX in the levels
                    ' insert below.
                    available = passLevels(3)
                    allocation = passLevels(2)
                End If

                For nCounter = 1 To lookupRangesMultiSelect.Count
                    ' The id is looked up by exact range name, with quotes doubled.
                    nRangeID = GetID("SYSID", "S3RANGES", "RRANGENAME = '" & lookupRangesMultiSelect.Item(nCounter).ToString.Replace("'", "''") & "'", myDad)

                    'check if this range is not already added.

                    myCMD.CommandText = "SELECT COUNT(SYSID) FROM s3STOCKRANGECOSTING WHERE sSTOCKID=" & frmStock.recordID & " AND sRANGEID=" & nRangeID
                    ' The COUNT check skips ranges already on this stock item. Ranges picked twice
                    ' in one batch would each still pass, because the inserts run only after the
                    ' loop.
                    If FixNullInt(myCMD.ExecuteScalar()) = 0 Then
                        ' Each new range adds two statements, a costing row and a levels row, each
                        ' with its own GetNewSeed id. They are appended to sSQL and joined with
                        ' ";".
                        sSQL = sSQL & "INSERT INTO s3STOCKRANGECOSTING (SYSID,sLISTPRICE,sSTOCKID,sRANGEID,sLEADTIME) VALUES ("
                        sSQL = sSQL & GetNewSeed(myDad) & ",0," & frmStock.recordID & ", " & nRangeID & ", 0);"

                        sSQL = sSQL & " INSERT INTO S3STOCKRANGELEVELS (SYSID, SSTOCKID, SRANGEID, SCURRENT, SALLOCATED, SMAX, SMIN, SONORDER, SUNALLOCATED) VALUES "
                        sSQL = sSQL & " (" & GetNewSeed(myDad) & "," & frmStock.recordID & "," & nRangeID & ",0,0," & allocation & "," & available & ",0,0)"
                    End If
                Next

                ' All inserts go to the database as one batch. If it throws, the error shows and
                ' updateMade is not called, but the page is still refreshed. Ranges already on
                ' the item add nothing.
                If sSQL <> "" Then
                    myCMD.CommandText = sSQL
                    Try
                        myCMD.ExecuteScalar()
                        frmStock.updateMade()
                    Catch er
                        cMsgBoxOK("OK", "Error adding new ranges.", "Error", True, True)
                    End Try
                End If

                ' The page is reloaded even when the batch failed or nothing was inserted.
                updatePage(frmStock.recordID)
                frmStock.upDateTab("levels", 0, True)
            End If

            Cursor.Current = Cursors.Arrow

        End If


    End Sub

    Private Sub btnAddSupplier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSupplier.Click
        Dim lookupSuppMultiSelect As Collection
        Dim RS As ADODB.Recordset
        Dim sSQL As String
        Dim nRangeID As Integer
        Dim nSuppID As Integer
        Dim nCount As Integer
        Dim sTmp As String
        Dim bDefault As Boolean
        Dim er As Exception
        Dim nRCID As Integer

        If CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) Then

            ' Suppliers are added to the range focused in the grid. With no focused data row,
            ' nothing happens.
            myROW = grdViewRanges.GetDataRow(grdViewRanges.FocusedRowHandle)
            If myROW Is Nothing Then Exit Sub

            nRangeID = myROW.Item("RangeID")
            nRCID = myROW.Item("SYSID")

            RS = New ADODB.Recordset
            sTmp = ""

            nCount = 0

            nSuppID = 0

            sSQL = "SELECT SCODE, SCOMPANYNAME AS SUPPLIER FROM S3SUPPLIERS ORDER BY SCOMPANYNAME"

            lookupSuppMultiSelect = New Collection
            ' The lookup is keyed on SCODE but returns supplier names, which GetID matches against
            ' SCOMPANYNAME.
            lookupSuppMultiSelect = ShowLookupGridMultiSelect(myDad, sSQL, "SUPPLIER", "SCODE", True, 0)

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            RS.ActiveConnection = myDad.myConnection
            sSQL = ""

            TextEdit1.Text = ""

            If lookupSuppMultiSelect.Count > 0 Then

                'if All is selected than get all supplier ids and add this range to them
                If lookupSuppMultiSelect.Count = 1 And lookupSuppMultiSelect.Item(1).ToString.ToUpper = "ALL" Then
                    lookupSuppMultiSelect = getALL("S3SUPPLIERS", "")
                End If

                For nCount = 1 To lookupSuppMultiSelect.Count
                    ' Name matching means two suppliers with the same company name resolve to
                    ' whichever id GetID returns.
                    nSuppID = GetID("SYSID", "S3SUPPLIERS", "SCOMPANYNAME = '" & lookupSuppMultiSelect.Item(nCount).ToString.Replace("'", "''") & "'", myDad)
                    ' Suppliers already linked to this stock item and range are skipped silently.
                    If Not checkSupplierAdded(frmStock.recordID, nRangeID, nSuppID) Then
                        bDefault = True
                        ' The first supplier linked to a stock item and range becomes the default.
                        ' For example, picking A and B when no default exists inserts A with True,
                        ' and then B sees A's default and gets False.
                        myCMD.CommandText = "SELECT COUNT(SYSID) FROM S3STOCKSUPPS WHERE SSTOCKID = " & frmStock.recordID & " AND SRANGEID = " & nRangeID & " AND isNull(SDEFAULT, 'False') = 'TRUE'"
                        If FixNullInt(myCMD.ExecuteScalar()) > 0 Then
                            bDefault = False
                        Else
                            bDefault = True
                        End If
                        ' Each supplier is inserted and committed on its own, so the default check
                        ' for the next one sees this row.
                        sSQL = " INSERT INTO S3STOCKSUPPS(SYSID, SSUPPID, SRANGEID, SSTOCKID, sDEFAULT) VALUES (" & GetNewSeed(myDad) & ", " & nSuppID & ", " & nRangeID & ", " & frmStock.recordID & ", '" & FixNullBool(bDefault) & "');"
                        myCMD.CommandText = sSQL
                        Try
                            myCMD.ExecuteScalar()
                            ' After each successful insert the range detail reloads and frmStock
                            ' is told a change was made. A failure shows a message, and the loop
                            ' goes on to the next supplier.
                            RangeChange()
                            frmStock.updateMade()
                        Catch er
                            cMsgBoxOK("OK", "Error adding new supplier to range.", "Error", True, True)
                        End Try

                    End If
                Next

            End If
            System.Windows.Forms.Cursor.Current = Cursors.Arrow

        End If

    End Sub

    ''' <summary>
    ''' Returns the sum of the "Limit" or "Current Level" column over every row of
    ''' grdViewCustLimits. Any other column name returns 0. For example, limits of 5 and 10 give 15.
    ''' </summary>
    Function sumLimitGrid(ByRef column As String) As Integer
        Dim total As Integer = 0

        Dim myROW As DataRow
        Dim counter As Integer
        counter = 0

        For counter = 0 To grdViewCustLimits.RowCount - 1
            myROW = grdViewCustLimits.GetDataRow(counter)

            If column = "Limit" Then
                total = total + myROW.Item("Limit")
            ElseIf column = "Current" Then
                total = total + myROW.Item("Current Level")
            End If


        Next


        Return total

    End Function

    Private Sub limit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaxLimit.KeyDown, txtMinLimit.KeyDown
        ' Only Enter triggers validation. Val reads blank or non-numeric text as 0.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Enter Then
            Dim sum As Integer = sumLimitGrid("Limit")
            'found an error
            Dim errFound As Boolean = False
            Dim msg As String = ""
            Dim field As String = ""

            If sender.name = "txtMaxLimit" Then
                ' The maximum must cover the customer limits and the minimum. For example, with
                ' limits summing to 15, a max of 12 is refused. With a max of 20 and a min of 25,
                ' the second check refuses it.
                If Val(txtMaxLimit.Text) < sum Then
                    errFound = True
                    msg = "The maximum limit you have entered is below the sum of the customer limits for this range, please reduce the customer limits before reducing the range maximum limit."
                ElseIf Val(txtMaxLimit.Text) < Val(txtMinLimit.Text) Then
                    errFound = True
                    msg = "The maximum limit you have entered is below the minimum limit for this range, please reduce the minimum limit before reducing the range maximum limit."
                End If
                field = "MAXLIMIT"
            ElseIf sender.name = "txtMinLimit" Then
                ' The minimum may not exceed the customer-limit total or the maximum. For example,
                ' with a sum of 15, a min of 16 is refused.
                If Val(txtMinLimit.Text) > sum Then
                    errFound = True
                    msg = "The minimum limit you have entered is above the sum of the customer limits for this range, please increase the customer limits before increasing the range minimum limit."
                ElseIf Val(txtMinLimit.Text) > Val(txtMaxLimit.Text) Then
                    errFound = True
                    msg = "The minimum limit you have entered is above the maximum limit for this range, please increase the maximum limit before increasing the range minimum limit."
                End If
                field = "MINLIMIT"
            End If

            If errFound = True Then
                ' On error, the stored value for the edited field (MAXLIMIT or MINLIMIT) is
                ' reloaded before the message is shown.
                getMaxAndMinLimit(currStockID, rangeID, field)
                cMsgBoxOK("OK", msg, "Error", True, True)
            Else
                ' A valid value is not saved here. frmStock is only flagged to prompt a save of
                ' the ranges.
                bUpdate = True
                frmStock.updatePrompt(bUpdate, "ranges")
            End If
        End If
    End Sub

    Private Sub txtCurrent_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCurrent.KeyDown

    End Sub

    ''' <summary>
    ''' Enter in any of these range fields flags a pending update and asks frmStock to prompt for a
    ''' save.
    ''' </summary>
    Private Sub control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtColourMargin2.KeyDown, txtColourAvCost.KeyDown, txtLowLeadTime.KeyDown, txtListPrice.KeyDown, txtReqQty.KeyDown, txtAlloc.KeyDown, txtColourMargin1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Enter Then
            bUpdate = True
            frmStock.updatePrompt(bUpdate, "ranges")
        End If
    End Sub

    ''' <summary>
    ''' Enter in a supplier-info field runs the edit-supplier-info button. txtReqQty is also handled
    ''' by control_KeyDown, so Enter there does both.
    ''' </summary>
    Private Sub suppInfo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtReqQty.KeyDown, txtMinOrdQty.KeyDown, txtCommCost.KeyDown, txtCommCurrCost.KeyDown, txtSize.KeyDown, txtLTime.KeyDown, txtRetCost.KeyDown, txtRetCurrCost.KeyDown, txtSuppInfoCode.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Enter Then
            btnEditSuppInfo.PerformClick()
        End If
    End Sub


End Class
