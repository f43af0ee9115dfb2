' Handles ordering and reprinting on the purchase-order screen. Ordering a P.O. checks the user's
' on-stop flag and the ticked order and print options, runs each chosen output, then marks the
' header and lines as ordered and updates stock-range levels through SetStockLevels. The file also
' covers list selection, search and date-range filtering through PopPOList, batch reprinting of
' ordered P.O.s as file copies, and the door/drawer check menu. Shared form state links these
' parts: ItemOnIndex records the selected row so it can be reselected after a refresh,
' myPOListFocus gates item checks, and bCreateErr is read after the outputs to decide whether the
' order is recorded.
Imports ADODB
Partial Public Class frmPOMy
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the ordering flow in a fixed order: on-stop check, option validation, confirmation, the
    ''' chosen outputs, then the database updates. Each earlier stage can exit before anything is
    ''' written.
    ''' </summary>
    Private Sub btnOrderPO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOrderPO.Click
        Dim rsSO As New ADODB.Recordset
        Dim SQL As String
        Dim bOnStop As Boolean = False

        ' Looks up the ONSTOP flag on the purchasing-power row linked to the current user's staff
        ' record. Only the value "Y" blocks ordering.
        SQL = "SELECT s3PURCHASINGPOWER.ONSTOP" & " FROM s3PURCHASINGPOWER "
        SQL = SQL & "LEFT OUTER JOIN "
        SQL = SQL & "s3STAFF ON s3PURCHASINGPOWER.STAFFID = s3STAFF.STAFFID "
        SQL = SQL & "WHERE s3STAFF.USERid ='" & Str(myDad.UserId) & "'"

        rsSO.Open(SQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        Dim OptionChecked As Boolean = True
        Dim myOptMsg As String = "You must have at least one 'Order This P.O. Options' ticked before you can Order this Purchase Order."

        If rsSO.Fields("ONSTOP").Value = "Y" Then
            bOnStop = True
        End If
        rsSO.Close()

        If bOnStop Then
            s3GBCode.cMsgBoxOK("OK", "Your account is On Stop. Please contact your Line Manager for further details", "Error", False, False)
            Exit Sub
        End If

        '/// Check to see atleast one LIST BOX option is selected
        Dim myI As Short
        ' OptionChecked works inverted: it starts True and is cleared by any ticked order option.
        ' True at the check below therefore means nothing is ticked, and myOptMsg is shown.
        For myI = 0 To lboxOrderOpts.Items.Count - 1
            If lboxOrderOpts.GetItemChecked(myI) = True Then
                OptionChecked = False
            End If
        Next
        ' When Print (index 0) is ticked, the test restarts against the print options, so at least
        ' one print option must also be ticked. For example, Print ticked with no print option
        ' ticked shows the second message.
        If lboxOrderOpts.GetItemChecked(0) = True Then
            OptionChecked = True
            myOptMsg = "You must have at least one 'Print P.O. Option' ticked before you can Order this Purchase Order."
            For myI = 0 To lboxPrintOpts.Items.Count - 1
                If lboxPrintOpts.GetItemChecked(myI) = True Then
                    OptionChecked = False
                End If
            Next
        End If

        If OptionChecked Then
            s3GBCode.cMsgBoxOK("Ok", myOptMsg, "Error", False, False)
            Exit Sub
        End If

        If s3GBCode.cMsgBox("Yes", "No", "Order This Purchase Order?", "Confirm Order", False, False) <> 1 Then
            Exit Sub
        End If
        ' optionsOK collects failures from the three outputs. They run independently, so a failed
        ' print does not stop a later email or fax.
        Dim optionsOK As Boolean = True
        Cursor.Current = Cursors.WaitCursor
        If lboxOrderOpts.GetItemChecked(0) = True Then
            '///Print P.O.
            If Printing.PrinterSettings.InstalledPrinters.Count = 0 Then
                optionsOK = False
                s3GBCode.cMsgBoxOK("Ok", "You do not have any installed Printers. Either install one or choose another Order Option.", "Printer Error", False, False)
            Else
                Dim myDialog As New PrintDialog
                ' Cancelling the print dialog counts as a failed option, which later keeps the
                ' P.O. unordered.
                If myDialog.ShowDialog <> DialogResult.Cancel Then
                    Cursor.Current = Cursors.WaitCursor
                    CreateCrystalPO("PRINT", False)
                Else
                    optionsOK = False
                End If
            End If
        End If
        If lboxOrderOpts.GetItemChecked(1) = True Then
            '///Email P.O.
            If Not lblUSEREMAIL.Text = "" Then
                Cursor.Current = Cursors.WaitCursor
                CreateCrystalPO("EMAIL", False)
            Else
                optionsOK = False
                s3GBCode.cMsgBoxOK("Ok", "You do not have an Email Address assigned to your Staff Name. Either choose another Order Option or contact I.T. to assign you one.", "Email Error", False, False)
            End If
        End If
        If lboxOrderOpts.GetItemChecked(2) Then
            '///Lan Fax P.O.
            If Not Printing.PrinterSettings.InstalledPrinters.Count = 0 Then
                Cursor.Current = Cursors.WaitCursor
                CreateCrystalPO("FAX", False)
            Else
                optionsOK = False
                s3GBCode.cMsgBoxOK("Ok", "You do not have any installed Printers/Lan Fax's. Either install one or choose another Order Option.", "Lan Fax Error", False, False)
            End If

        End If
        Try
            ' optionsOK is False if any chosen option could not run (no printer, print dialog
            ' cancelled, no staff email); the status is then left unchanged even if another option
            ' already printed or emailed the P.O. bCreateErr True also leaves it unordered.
            If optionsOK And bCreateErr = False Then
                Cursor.Current = Cursors.WaitCursor
                Dim CommandY As New OleDb.OleDbCommand
                ' The header gets the ordered flag, ordered timestamp, status ORD and the
                ' orderer's id. Dates are formatted MM/dd/yyyy, so the text is month-first
                ' whatever the local settings.
                SQL = "UPDATE s3POMAIN SET pORDERED='Y',"
                SQL = SQL & "pORDEREDDATETIME='" & Format(Now, "MM/dd/yyyy HH:mm:ss") & "',"
                SQL = SQL & "pSTATUS='ORD',"
                SQL = SQL & "pSTATUSDATE='" & Format(Now, "MM/dd/yyyy HH:mm") & "',"
                SQL = SQL & "pPOORDEREDBY=" & myDad.UserId.ToString
                SQL = SQL & " WHERE pPONO='" & lblOrderNo.Text & "'"
                CommandY.CommandText = SQL
                CommandY.Connection = myDad.myOleConnection
                CommandY.ExecuteScalar()

                ' Every line of the P.O. gets the same ORD status and status date as the header.
                SQL = "UPDATE s3POLINE SET pSTATUS='ORD',"
                SQL = SQL & "pSTATUSDATE='" & Format(Now, "MM/dd/yyyy HH:mm") & "'"
                SQL = SQL & " WHERE pPONO='" & lblOrderNo.Text & "'"
                CommandY.CommandText = SQL
                CommandY.Connection = myDad.myOleConnection
                CommandY.ExecuteScalar()
                ' Disabling the button stops the same P.O. being ordered twice from this view.
                btnOrderPO.Enabled = False
                ' Stock levels are only touched for P.O.s not flagged for direct delivery.
                ' pCOLLATED is read as text, so only "True" or "False" triggers SetStockLevels;
                ' any other value, such as an empty one, leaves stock unchanged.
                If Not s3GBCode.GetBool("pDIRECTDEL", "s3POMAIN", "pPONO=" & lblOrderNo.Text, myDad) Then
                    Dim mycoll As String = s3GBCode.GetText("pCOLLATED", "s3POMAIN", "pPONO=" & lblOrderNo.Text, myDad)
                    If mycoll = "False" Then SetStockLevels(lblOrderNo.Text, False)
                    If mycoll = "True" Then SetStockLevels(lblOrderNo.Text, True)
                End If

                Cursor.Current = Cursors.Default
                s3GBCode.cMsgBoxOK("Ok", "You have now Ordered This Purchase Order.", "Order Status Changed", False, False)
            End If

            '///Refresh the List Of Purchase Orders
            btnRefresh.PerformClick()
            '///Attempt to Reselect the Purchase Order that was 'Ordered'
            Try
                ' Runs after the refresh whether or not the order was recorded. ItemOnIndex is the
                ' row index from before the refresh, so it may now point at another P.O. or be out
                ' of range, which the empty Catch absorbs.
                lviewPOList.Items(ItemOnIndex).Selected = True
                lviewPOList.EnsureVisible(ItemOnIndex)
            Catch selError As Exception
            End Try
        Catch OrdError As Exception
            ' Any exception from the updates, SetStockLevels or the refresh ends here with one
            ' generic message.
            s3GBCode.cMsgBoxOK("Ok", "Error Setting Order Status to Ordered.", "Error", False, False)
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' For each P.O. line linked to a stock range costing row, adds the ordered units to on-order,
    ''' optionally to allocated, and logs old and new levels through logTransaction.
    ''' </summary>
    Private Sub SetStockLevels(ByVal myPoNo As String, ByVal bPOCollated As Boolean)
        Dim mySQL As String = ""
        Dim StockCmd As String = ""
        Dim StockRec As New ADODB.Recordset
        Dim PurchCmd As New OleDb.OleDbCommand
        Dim NewSL, OldSL As Long
        Dim NewAll, OldAll As Long
        Dim OldSO, NewSO As Long
        Dim RecvQty As Long
        Dim oldInst, newinst As Long
        Dim CreditLineID As Long
        ' ISNULL makes a missing pack size count as 1. The unit quantity is pQTY times PACKSIZE: 3
        ' packs of 12 gives 36, and 5 with no pack size gives 5.
        mySQL = "SELECT s3POLINE.SYSID, s3POLINE.pPONO, s3POLINE.pCODE, s3POLINE.pQTY, s3POLINE.pSTOCKCRANGECOSTID, s3STOCKRANGECOSTING.sSTOCKID, s3STOCKRANGECOSTING.sRANGEID, s3POLINE.pOURCODE, s3POLINE.pCOLLATED, ISNULL(s3POLINE.pPACKSIZE,1) AS PACKSIZE FROM s3POLINE LEFT OUTER JOIN s3STOCKRANGECOSTING ON s3POLINE.pSTOCKCRANGECOSTID = s3STOCKRANGECOSTING.SYSID WHERE pPONO=" & myPoNo
        ' Cursor type 1 is keyset and lock -1 is unspecified. A keyset cursor reports a real
        ' RecordCount, which the check below relies on.
        StockRec.Open(mySQL, myDad.myConnection, 1, -1)

        If StockRec.RecordCount > 0 Then

            StockRec.MoveFirst()
            Dim CommandX As New OleDb.OleDbCommand
            CommandX.Connection = myDad.myOleConnection
            ' The PURCHASE ORDERS transaction-type id is fetched for each line into CreditLineID
            ' and passed to logTransaction.
            CommandX.CommandText = "SELECT SYSSTOCKTRANSACTIONTYPE FROM AGSTOCKTRANSACTIONTYPE WHERE SDESC = 'PURCHASE ORDERS'"
            Dim rsRangeLevels As New Recordset
            rsRangeLevels.ActiveConnection = myDad.myConnection

            While Not StockRec.EOF
                ' Lines with no range costing id skip all level changes; a null id counts as 0.
                If s3GBCode.FixNullInt(StockRec.Fields("pSTOCKCRANGECOSTID").Value) <> 0 Then
                    ' rsRangeLevels is reused for each line, so it must be closed before the next Open.
                    rsRangeLevels.Open("SELECT * FROM s3STOCKRANGELEVELS WHERE sSTOCKID=" & StockRec.Fields("sSTOCKID").Value.ToString & " AND sRANGEID=" & StockRec.Fields("sRANGEID").Value.ToString)
                    If Not rsRangeLevels.EOF Then
                        rsRangeLevels.MoveFirst()
                        ' Old values are read before the UPDATE below, so the logged pair is
                        ' before and after this line. For example, SONORDER 10 with 3 packs of 12
                        ' logs OldSO 10 and NewSO 46.
                        OldSL = rsRangeLevels.Fields("SCURRENT").Value
                        OldAll = rsRangeLevels.Fields("SALLOCATED").Value
                        oldInst = s3GBCode.FixNullInt(rsRangeLevels.Fields("SUNALLOCATED").Value)
                        newinst = oldInst
                        OldSO = rsRangeLevels.Fields("SONORDER").Value
                        ' Ordering does not change current stock, so the logged new level equals
                        ' the old one. RecvQty is the unit quantity.
                        NewSL = OldSL
                        NewSO = OldSO + (StockRec.Fields("pQTY").Value * StockRec.Fields("PACKSIZE").Value)
                        RecvQty = StockRec.Fields("pQTY").Value * StockRec.Fields("PACKSIZE").Value
                        CreditLineID = CLng(CommandX.ExecuteScalar)
                    End If
                    rsRangeLevels.Close()
                    ' The on-order change is an increment in SQL rather than a write-back of
                    ' NewSO, so it adds to whatever value the row holds when the update runs.
                    StockCmd = "UPDATE s3STOCKRANGELEVELS SET sONORDER=sONORDER + " & (StockRec.Fields("pQTY").Value * StockRec.Fields("PACKSIZE").Value).ToString & " WHERE sSTOCKID=" & StockRec.Fields("sSTOCKID").Value.ToString & " AND sRANGEID=" & StockRec.Fields("sRANGEID").Value.ToString
                    PurchCmd.CommandText = StockCmd
                    PurchCmd.Connection = myDad.myOleConnection
                    PurchCmd.ExecuteScalar()
                    ' For an uncollated P.O., units are added to allocated only when chkboxAlloc
                    ' is ticked and the item is not a stock item. For a collated P.O. the checkbox
                    ' is ignored and only the stock-item test applies. Otherwise NewAll repeats
                    ' OldAll.
                    If Not bPOCollated Then
                        If chkboxAlloc.Checked = True Then
                            If Not s3GBCode.IsStockItem(StockRec.Fields("sSTOCKID").Value.ToString, StockRec.Fields("sRANGEID").Value.ToString, myDad) Then
                                StockCmd = "UPDATE s3STOCKRANGELEVELS SET sALLOCATED=sALLOCATED + " & (StockRec.Fields("pQTY").Value * StockRec.Fields("PACKSIZE").Value).ToString & " WHERE sSTOCKID=" & StockRec.Fields("sSTOCKID").Value.ToString & " AND sRANGEID=" & StockRec.Fields("sRANGEID").Value.ToString
                                PurchCmd.CommandText = StockCmd
                                PurchCmd.Connection = myDad.myOleConnection
                                PurchCmd.ExecuteScalar()
                                NewAll = OldAll + (StockRec.Fields("pQTY").Value * StockRec.Fields("PACKSIZE").Value)
                            Else
                                NewAll = OldAll
                            End If
                        Else
                            NewAll = OldAll
                        End If
                    Else
                        If Not s3GBCode.IsStockItem(StockRec.Fields("sSTOCKID").Value.ToString, StockRec.Fields("sRANGEID").Value.ToString, myDad) Then
                            StockCmd = "UPDATE s3STOCKRANGELEVELS SET sALLOCATED=sALLOCATED + " & (StockRec.Fields("pQTY").Value * StockRec.Fields("PACKSIZE").Value).ToString & " WHERE sSTOCKID=" & StockRec.Fields("sSTOCKID").Value.ToString & " AND sRANGEID=" & StockRec.Fields("sRANGEID").Value.ToString
                            PurchCmd.CommandText = StockCmd
                            PurchCmd.Connection = myDad.myOleConnection
                            PurchCmd.ExecuteScalar()
                            NewAll = OldAll + (StockRec.Fields("pQTY").Value * StockRec.Fields("PACKSIZE").Value)
                        Else
                            NewAll = OldAll
                        End If
                    End If
                End If
                ' logTransaction is called for every line, including those skipped above. For
                ' skipped lines the level variables keep the values from the previous processed
                ' line, or zero if none has been processed.
                s3GBCode.logTransaction(StockRec.Fields("sSTOCKID").Value, StockRec.Fields("sRANGEID").Value, CreditLineID, myDad, myPoNo, OldSL, NewSL, OldAll, NewAll, OldSO, NewSO, oldInst, newinst, RecvQty, "")
                StockRec.MoveNext()
            End While
        End If
        StockRec.Close()
    End Sub

    '///////////////////////////////////////////////////////////////////////////////////////
    '///////////////////////////////LISTVIEW SELECTION/////////////////////////////////////
    '///////////////////////////////////////////////////////////////////////////////////////
    Private Sub lviewPOList_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewPOList.GotFocus
        ' myPOListFocus tracks whether the P.O. list has focus; lviewItems_ItemCheck reads it.
        myPOListFocus = True
    End Sub

    Private Sub lviewPOList_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewPOList.LostFocus
        myPOListFocus = False
    End Sub

    Private Sub lviewItems_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lviewItems.ItemCheck
        '///used to stop any item being 'checked' programatically
        If Not myPOListFocus Then
            ' Setting NewValue back to CurrentValue cancels the check change, so item checks on
            ' lviewItems only take effect while myPOListFocus is True.
            e.NewValue = e.CurrentValue
        End If
    End Sub

    Private Sub lviewPOList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewPOList.SelectedIndexChanged
        '///Pops all details for the clicked/selected P.O.
        If lviewPOList.SelectedItems.Count > 0 Then
            ' ItemOnIndex is kept so btnOrderPO_Click can reselect the same row after refreshing.
            ' Details load header first, then items.
            ItemOnIndex = lviewPOList.SelectedItems(0).Index
            GetMainPODetails()
            GetItemPODetails()
        End If
    End Sub

    Private Sub lboxOrderOpts_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lboxOrderOpts.ItemCheck
        ' Ticking Print (index 0) shows the print-options panel. Unticking any item, not only
        ' Print, hides it.
        If e.NewValue = CheckState.Checked Then
            If e.Index = 0 Then
                '///Print List Box Option
                pPrintPoOpts.Visible = True
            End If
        Else
            pPrintPoOpts.Visible = False
        End If

        If e.NewValue = CheckState.Checked Then
            If e.Index = 1 Then
                '///Email List Box Option
                If txtEmail.Text = "" Then
                    e.NewValue = e.CurrentValue
                    s3GBCode.cMsgBoxOK("Ok", "You cannot Send this P.O. by Email as the Supplier has no Email address setup.", "Email Error", False, False)
                End If
            End If
        End If
        If e.NewValue = CheckState.Checked Then
            If e.Index = 2 Then
                '///Lan Fax
            End If
        End If
    End Sub
    Private Sub lboxOrderOpts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lboxOrderOpts.SelectedIndexChanged

    End Sub

    Private Sub txtFindPO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindPO.KeyDown
        ' Enter in the search box filters by P.O. number or by supplier reference, depending on
        ' CBpoSearch. In P.O. mode, non-numeric text is ignored without a message.
        If Not txtFindPO.Text = "" Then
            If e.KeyValue = Keys.Enter Then
                If CBpoSearch.Text = "P.O." Then
                    Dim myPONum As Long
                    If Long.TryParse(txtFindPO.Text, myPONum) Then
                        PopPOList("", " pPONO=" & myPONum.ToString)
                    End If
                ElseIf CBpoSearch.Text = "S.O." Then
                    ' Supplier reference search is a prefix match. Single quotes are doubled so
                    ' the typed text stays inside the SQL string, e.g. O'B becomes O''B.
                    PopPOList("", " pSUPPREF LIKE '" & txtFindPO.Text.Replace("'", "''") & "%' ")
                End If
            End If
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Both ends of the date range are inclusive and formatted month-first, matching the key
        ' handlers below.
        PopPOList("pDATE>='" & Format(dtpFrom.Value, "MM/dd/yyyy") & "' AND pDATE<='" & Format(dtpTo.Value, "MM/dd/yyyy") & "'", "")
    End Sub

    Private Sub dtpFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom.KeyDown
        If e.KeyValue = Keys.Enter Then
            PopPOList("pDATE>='" & Format(dtpFrom.Value, "MM/dd/yyyy") & "' AND pDATE<='" & Format(dtpTo.Value, "MM/dd/yyyy") & "'", "")
        End If
    End Sub

    Private Sub dtpFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        ' Moving dtpTo forward keeps From no later than To. The resulting dtpTo change event finds
        ' the dates equal and does nothing, so the two handlers do not loop.
        If dtpFrom.Value > dtpTo.Value Then
            dtpTo.Value = dtpFrom.Value
        End If
    End Sub

    Private Sub dtpTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo.KeyDown
        If e.KeyValue = Keys.Enter Then
            PopPOList("pDATE>='" & Format(dtpFrom.Value, "MM/dd/yyyy") & "' AND pDATE<='" & Format(dtpTo.Value, "MM/dd/yyyy") & "'", "")
        End If
    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        If dtpTo.Value < dtpFrom.Value Then
            dtpFrom.Value = dtpTo.Value
        End If
    End Sub

    Private Sub txtFindPO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFindPO.TextChanged
    End Sub

    ''' <summary>
    ''' Retries deleting the file named by fname on each tick and stops the timer only once Delete
    ''' returns without throwing. A locked file throws and is retried on the next tick; an absent
    ''' file does not throw, so it also stops the timer.
    ''' </summary>
    Private Sub tDelete_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tDelete.Tick
        Try
            System.IO.File.Delete(fname)
            tDelete.Enabled = False
        Catch nodeleteerr As Exception

        End Try
    End Sub

    Private Sub btnRePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRePrint.Click
        If Not Printing.PrinterSettings.InstalledPrinters.Count = 0 Then
            Dim myDialog As New PrintDialog
            If myDialog.ShowDialog <> DialogResult.Cancel Then
                Cursor.Current = Cursors.WaitCursor
                ' The first print option is ticked only for the duration of CreateCrystalPO, then
                ' cleared. That item therefore ends unticked whatever its state was before.
                lboxPrintOpts.SetItemChecked(0, True)
                CreateCrystalPO("PRINT", False)
                lboxPrintOpts.SetItemChecked(0, False)
            End If
        Else
            s3GBCode.cMsgBoxOK("Ok", "You do not have any installed Printers. Either install one or choose another Order Option.", "Printer Error", False, False)
        End If
    End Sub

    Private Sub btnBatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatch.Click
        If Not Printing.PrinterSettings.InstalledPrinters.Count = 0 Then
            ' The list box is cleared before the dialog, so the progress log shows only this run.
            ListBox1.Items.Clear()
            Dim myDialog As New PrintDialog
            If myDialog.ShowDialog <> DialogResult.Cancel Then
                Cursor.Current = Cursors.WaitCursor
                ' Re-enabled when CreateCrystalBatch finishes or reports an error.
                btnBatch.Enabled = False
                CreateCrystalBatch("PRINT")
            End If
        Else
            s3GBCode.cMsgBoxOK("Ok", "You do not have any installed Printers. Either install one or choose another Order Option.", "Printer Error", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Prints one file copy for each ordered P.O. dated within the picker range. A single report
    ''' and viewer are reused, with only the selection formula changed between P.O.s, and progress
    ''' lines go to ListBox1.
    ''' </summary>
    Private Sub CreateCrystalBatch(ByVal myOption As String)
        Dim myRows As New ADODB.Recordset
        Try
            bCreateErr = False
            Dim mycrReportDocument As CrystalDecisions.CrystalReports.Engine.ReportDocument = s3GBCode.GetReport("PO", myDad)
            Dim mycrReportViewer As New CrystalDecisions.Windows.Forms.CrystalReportViewer
            mycrReportViewer.ReportSource = mycrReportDocument
            mycrReportViewer.Zoom(1)
            Dim cmdSQL As String = ""
            Dim Cntr As Integer = 1
            ' A null pORDERED counts as not ordered, so only P.O.s marked Y are printed, in P.O.
            ' number order.
            cmdSQL = "SELECT pPONO, pDATE FROM s3POMAIN WHERE (pDATE >= '" & Format(dtpFrom.Value, "MM/dd/yyyy") & "') AND (pDATE <= '" & Format(dtpTo.Value, "MM/dd/yyyy") & "') AND (ISNULL(pORDERED, 'N') = 'Y') ORDER BY pPONO"
            myRows.Open(cmdSQL, myDad.myConnection, 1, -1)
            If myRows.RecordCount > 0 Then
                ListBox1.Items.Add(myRows.RecordCount.ToString & " to be Printed.")
                ListBox1.SetSelected(ListBox1.Items.Count - 1, True)
                myRows.MoveFirst()
                While Not myRows.EOF
                    Dim myRecordSelection As String = "{s3POMAIN.pPONO} = " & myRows.Fields("pPONO").Value.ToString
                    mycrReportViewer.SelectionFormula = myRecordSelection
                    Dim myHeading As CrystalDecisions.CrystalReports.Engine.TextObject = mycrReportDocument.ReportDefinition.ReportObjects("TextHeading")
                    Dim myBarCode As CrystalDecisions.CrystalReports.Engine.FormulaFieldDefinition = mycrReportDocument.DataDefinition.FormulaFields("ProperBarCode")
                    Dim myEmailBarCode As CrystalDecisions.CrystalReports.Engine.FormulaFieldDefinition = mycrReportDocument.DataDefinition.FormulaFields("EmailBarCode")
                    ' Only "PRINT" produces output; any other option walks the rows and prints
                    ' nothing. For print, the email barcode formula is emptied and the heading
                    ' reads File Copy.
                    If myOption = "PRINT" Then
                        myEmailBarCode.Text = ""
                        myHeading.Text = "File Copy"
                        mycrReportViewer.RefreshReport()
                        ' Prints one uncollated copy; start and end page 0 print all pages.
                        mycrReportDocument.PrintToPrinter(1, False, 0, 0)
                        ListBox1.Items.Add(myRows.Fields("pPONO").Value.ToString & " Printed at " & Format(Now, "HH:mm") & ". " & Cntr.ToString)
                        ListBox1.SetSelected(ListBox1.Items.Count - 1, True)
                    End If
                    myRows.MoveNext()
                    ' Cntr numbers each printed P.O. from 1 in the log line, so the third row's
                    ' line ends with 3.
                    Cntr = Cntr + 1
                End While
            End If
            myRows.Close()
            ListBox1.Items.Add("Done.")
            btnBatch.Enabled = True
            ListBox1.SetSelected(ListBox1.Items.Count - 1, True)
        Catch RprtErr As Exception
            ' bCreateErr is set so callers can tell the batch failed. The recordset is closed only
            ' if still open, and the button is re-enabled as on success.
            bCreateErr = True
            If myRows.State = ObjectStateEnum.adStateOpen Then myRows.Close()
            btnBatch.Enabled = True
            s3GBCode.cMsgBoxOK("Ok", "Error Creating P.O.", "Error", False, False)
        End Try
    End Sub

    Private Sub ShowDoorDrawerCheckForToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowDoorDrawerCheckForToolStripMenuItem.Click
        Dim mySuppref As String
        ' Relies on a selected row, which cmsPOs_Opening ensures by disabling this item when
        ' nothing is selected.
        mySuppref = GetOrdNo(lviewPOList.SelectedItems(0).SubItems(0).Text)
        ShowDoorCheck(mySuppref, lviewPOList.SelectedItems(0).SubItems(0).Text)
    End Sub

    Private Sub cmsPOs_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsPOs.Opening
        If lviewPOList.SelectedItems.Count <> 0 Then
            ShowDoorDrawerCheckForToolStripMenuItem.Text = "Show Door/Drawer Check for " & lviewPOList.SelectedItems(0).SubItems(0).Text & " against Factory Order"
            ShowDoorDrawerCheckForToolStripMenuItem.Enabled = True
        Else
            ShowDoorDrawerCheckForToolStripMenuItem.Text = "No PO Selected"
            ShowDoorDrawerCheckForToolStripMenuItem.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Returns the P.O.'s supplier reference without its first two characters, so "SO12345" gives
    ''' "12345". A reference of two characters or fewer gives an empty string, and no matching P.O.
    ''' leaves the default "0".
    ''' </summary>
    Private Function GetOrdNo(ByVal myPONo As String) As String
        GetOrdNo = "0"
        Dim RsOrd As New ADODB.Recordset
        Dim SQL As String = ""
        SQL = "SELECT TOP 1 pSUPPREF FROM s3POMAIN WHERE pPONO=" & myPONo
        RsOrd.Open(SQL, myDad.myConnection, 1, -1)
        If RsOrd.RecordCount > 0 Then
            GetOrdNo = RsOrd.Fields("pSUPPREF").Value
            GetOrdNo = Mid(GetOrdNo, 3, Len(GetOrdNo))
        End If
        RsOrd.Close()
    End Function

End Class
