' Receives purchase-order lines on the expected-deliveries form. A line can be marked received,
' received-unchecked, missing or damaged. Received quantities are moved into stock, a goods-in
' transaction is logged, and the PO header is set to REC once no line is left outstanding. Tree
' nodes carry the database keys: a PO node's Tag is the PO number, an item node's Tag is the
' s3POLINE SYSID, and its ToolTipText is the ordered quantity. ReceiveItem fills txtQtyOrdered,
' txtPrvRec and txtOutStanding, updates the line, then calls UpdateStock, UpdateUserMod and
' UpdatePurchaseOrders in that order. Label printing and the missing/damaged dialog read those
' same text boxes afterwards, so the boxes carry state from one step to the next.
Imports system.Data.OleDb
Imports System.ComponentModel
Imports System.Drawing.Printing

Partial Public Class frmExpectedDels
    Inherits Form

    'this method now marks items as received.
    Private Sub SetItemsRec(ByVal myVal As String, ByVal myPONO As String, ByVal myNode As TreeNode)
        'sets the status of the pos lines and the pos (if all lines are rec then set to rec).
        Dim mDate As Date
        ' The date of the current day's tree is read from that day's label text by implicit
        ' conversion, so the label must hold a parseable date. If the tree name matches no case,
        ' mDate keeps the default Date value, which is before today, so the colouring below still
        ' runs.
        Select Case myCurTreeView.Name
            Case "tvMon"
                mDate = lblMonDate.Text
            Case "tvTue"
                mDate = lblTueDate.Text
            Case "tvWed"
                mDate = lblWedDate.Text
            Case "tvThu"
                mDate = lblThuDate.Text
            Case "tvFri"
                mDate = lblFriDate.Text
            Case "tvSat"
                mDate = lblSatDate.Text
        End Select
        Try
            ' Only ticked children of the PO node are processed; unticked lines are left untouched
            ' in the database and on screen.
            For Each tmp As TreeNode In myNode.Nodes
                If tmp.Checked Then
                    ' With "REC" the whole outstanding quantity is received. Any other value goes
                    ' through ReceiveItem with bUnRec set, which writes status RECUN and the
                    ' purple colour but changes no quantities or stock.
                    If myVal = "REC" Then
                        ReceiveItem(myCurTreeView, tmp.Tag.ToString, tmp)
                        If chkboxLabels.Checked Then
                            Dim i As Integer = 0
                            Dim j As Integer = 0
                            ' The line SYSID is put in lblItemID before printing, and GetStockType
                            ' is passed that text.
                            lblItemID.Text = tmp.Tag.ToString()
                            Dim stkTypeID As Integer = GetStockType(lblItemID.Text)
                            If stkTypeID = 25 Then
                                'kartons have only one label 
                                PrintLabel()
                            Else
                                ' ReceiveItem leaves the qty received in this delivery in
                                ' txtOutStanding, so one label prints for each unit of this
                                ' delivery only.
                                j = CInt(txtOutStanding.Text)
                                ' txtOutStanding still holds this line's outstanding quantity from
                                ' ReceiveItem; for example 3 gives three PrintLabel calls. CInt
                                ' rounds a fractional value (2.5 becomes 2), and 0 prints nothing.
                                For i = 1 To j
                                    PrintLabel()
                                Next
                            End If
                        End If
                    Else
                        ReceiveItem(myCurTreeView, tmp.Tag.ToString, tmp, True)
                    End If
                End If
            Next
                'if line is older then or todays date, colour the PO to show partial deliveries have been made
                If mDate.Date <= Today Then       'changed in v1.05.2we want to see partial deliveries even in the past.
                    ' While any line of the PO is still not REC (RECUN lines count too), the PO
                    ' node turns silver to show a partial delivery; otherwise it takes the tree's
                    ' background. This check runs only for days up to today.
                    If s3GBCode.CondRecordCount(myDad, "s3POLINE", "pPONO=" & myNode.Tag.ToString & " AND pSTATUS <> 'REC'") > 0 Then
                        myNode.BackColor = Color.Silver
                    Else
                        myNode.BackColor = myCurTreeView.BackColor
                    End If
                End If
                ' Purple marks a PO with at least one received-unchecked line; nothing here resets
                ' it when no such line remains.
                If s3GBCode.CondRecordCount(myDad, "s3POLINE", "pPONO=" & myNode.Tag.ToString & " AND pSTATUS = 'RECUN'") > 0 Then
                    myNode.ForeColor = Color.Purple
                End If
                ' The header status is set to REC only when every line is received.
                If myVal <> "REC" OrElse s3GBCode.CondRecordCount(myDad, "s3POLINE", "pPONO=" & myPONO & " AND pSTATUS <> 'REC'") = 0 Then
                    UpdateData("s3POMAIN", "pSTATUS", "'" & myVal & "'", "pPONO=" & myPONO)
                End If
        Catch ex As Exception
            ' An exception stops the loop at the failing line; lines already processed keep their
            ' database changes and colours.
            s3GBCode.cMsgBoxOK("Ok", "There was an Error Setting the P.O. Status and Qty Received. Please Check.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' bCreateGRN records which button closed myForm, False for Cancel and True for OK, for the
    ''' code that showed that dialog to read.
    ''' </summary>
    Private Sub btnCancelDelNo_Click(sender As Object, e As EventArgs) Handles btnCancelDelNo.Click
        bCreateGRN = False
        myForm.Close()
    End Sub

    Private Sub btnOKDelNo_Click(sender As Object, e As EventArgs) Handles btnOKDelNo.Click
        bCreateGRN = True
        myForm.Close()
    End Sub

    Private Sub ClearAllTicksToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ClearAllTicksToolStripMenuItem.Click
        ' cmsTV.SourceControl is the tree the menu was opened on; it is passed as the TreeView
        ' argument.
        ClearTicks(cmsTV.SourceControl, False)
    End Sub

    ''' <summary>
    ''' Sets every node to myTickVal across the day, PO and item levels, plus a fourth level only
    ''' under item nodes that have children. Nodes below that depth are not visited.
    ''' </summary>
    Private Sub ClearTicks(ByVal myTreeView As TreeView, ByVal myTickVal As Boolean)
        For Each myEle As TreeNode In myTreeView.Nodes
            'this clears ticks at the days level
            myEle.Checked = myTickVal
            For Each t2Ele As TreeNode In myEle.Nodes
                'this clears ticks at the po level
                t2Ele.Checked = myTickVal
                For Each t3Ele As TreeNode In t2Ele.Nodes
                    'this clear ticks at the item level
                    If t3Ele.Nodes.Count > 0 Then
                        t3Ele.Checked = myTickVal
                        For Each t4Ele As TreeNode In t3Ele.Nodes
                            t4Ele.Checked = myTickVal
                        Next
                    Else
                        t3Ele.Checked = myTickVal
                    End If
                Next
            Next
        Next
    End Sub

    Private Sub TickAllToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TickAllToolStripMenuItem.Click
        ClearTicks(cmsTV.SourceControl, True)
    End Sub

    ''' <summary>
    ''' Enables the reschedule entry only when some sibling of the selected node, or the node
    ''' itself, is ticked.
    ''' </summary>
    Private Sub cmsItem_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsItem.Opening
        Try
            Dim bFound As Boolean = False
            Dim currNode As TreeNode = Nothing
            For Each currNode In myCurTreeView.SelectedNode.Parent.Nodes
                If currNode.Checked Then
                    bFound = True
                    Exit For
                End If
            Next
            If bFound Then
                ToolStripMenuItem1.Enabled = True
                ' At level 2 the parent is the PO node; at any other level the PO tag is taken
                ' from the grandparent. Example: a level-3 node uses
                ' SelectedNode.Parent.Parent.Tag.
                If myCurTreeView.SelectedNode.Level = 2 Then
                    ToolStripMenuItem1.Text = "Set New Expected Delivery Date for Ticked on PO " & myCurTreeView.SelectedNode.Parent.Tag.ToString
                Else
                    ToolStripMenuItem1.Text = "Set New Expected Delivery Date for Ticked on PO " & myCurTreeView.SelectedNode.Parent.Parent.Tag.ToString
                End If
            Else
                ToolStripMenuItem1.Enabled = False
                ToolStripMenuItem1.Text = "No Items Ticked"
            End If

        Catch ex As Exception
            ' Any failure, such as no selected node or a node without a parent, cancels the menu
            ' instead of showing it.
            e.Cancel = True
        End Try
    End Sub

    Private Sub SetItemAsMissingToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SetItemAsMissingToolStripMenuItem.Click
        'sets the status of the selected item to missing (deliveries)
        UpdateItemStatus(cmsItem.SourceControl, "MIS")
    End Sub

    Private Sub SetItemAsDamagedToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SetItemAsDamagedToolStripMenuItem.Click
        'sets the status of the selected item to damaged (deliveries)
        UpdateItemStatus(cmsItem.SourceControl, "DMG")
    End Sub

    'this method marks items as damaged or missing
    Private Sub UpdateItemStatus(ByVal myTreeView As TreeView, ByVal myStat As String)
        ' The pMiss panel is moved into myMissForm and sized only on the first call;
        ' bMissControlAdded stops later calls from adding it again.
        If bMissControlAdded = False Then
            myMissForm.BackColor = Color.White
            myMissForm.StartPosition = FormStartPosition.CenterScreen
            myMissForm.ShowInTaskbar = False
            myMissForm.FormBorderStyle = FormBorderStyle.FixedDialog
            myMissForm.ControlBox = False
            myMissForm.Width = pMiss.Width + 10
            myMissForm.Height = pMiss.Height
            myMissForm.Controls.Add(pMiss)
            pMiss.Dock = DockStyle.Fill
            pMiss.Visible = True
            bMissControlAdded = True
        End If
        lblMissItem.Text = myTreeView.SelectedNode.Text
        lblMissTVName.Text = myTreeView.Name
        ' lblMissStat carries MIS or DMG to btnMissOK_Click, which picks the status and the node
        ' prefix from it.
        lblMissStat.Text = myStat
        txtQtyOrdered.Text = myTreeView.SelectedNode.ToolTipText
        txtPrvRec.Text = s3GBCode.GetID("pQTYREC", "s3POLINE", "SYSID=" & myTreeView.SelectedNode.Tag.ToString, myDad)
        ' Outstanding equals ordered minus previously received; for example ordered 10 and
        ' received 4 gives 6, which is also the default missing quantity. A tooltip that is not
        ' numeric makes CDbl throw.
        txtOutStanding.Text = CDbl(txtQtyOrdered.Text) - CDbl(txtPrvRec.Text)
        txtMissQty.Text = txtOutStanding.Text
        txtMissQty.SelectAll()
        txtMissQty.Focus()
        If myStat = "MIS" Then
            lblHowMany.Text = "Qty Missing?"
            lblRec.Text = "Missing"
        Else
            lblHowMany.Text = "Qty Damaged?"
            lblRec.Text = "Damaged"
        End If
        ' Shown modally; control returns here after btnMissOK or btnMissCancel closes the form.
        myMissForm.ShowDialog()
    End Sub

    Private Sub txtMissQty_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtMissQty.KeyPress
        ' number /no FullStop No ............................................. No BackSpace
        If Not Char.IsNumber(e.KeyChar) Then
            'works out if a decimal has already happened?
            Dim n As Long = 0
            ' Digits, backspace and a single period get through; every other key is suppressed.
            If Asc(e.KeyChar) <> 8 Then
                'not number and not backspace
                If Asc(e.KeyChar) <> 46 Then
                    ' not period do not let handle
                    e.Handled = True
                Else
                    If Asc(e.KeyChar) = 46 Then
                        ' InStr gives the 1-based position of an existing period, or 0 when there
                        ' is none.
                        n = InStr(1, txtMissQty.Text, ".")
                        If n > 0 Then
                            e.Handled = True                'suppress if there is already 1 period
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub txtMissQty_TextChanged(sender As Object, e As System.EventArgs) Handles txtMissQty.TextChanged

    End Sub

    Private Sub btnMissCancel_Click(sender As Object, e As EventArgs) Handles btnMissCancel.Click
        myMissForm.Close()
    End Sub

    Private Sub btnMissOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMissOK.Click
        Dim bError As Boolean = False
        If (bError = False) Then
            ' Val reads only a leading number, so blank or non-numeric text gives 0 and is
            ' rejected.
            If ((Val(txtMissQty.Text) = 0) Or (Trim(txtMissQty.Text)) = "") Then
                bError = True
                s3GBCode.cMsgBoxOK("Ok", "The Qty Missing/Damaged cannot blank or 0.", "Qty Error", False, False)
            End If
        End If
        If (bError = False) Then
            ' Example: 6 outstanding and 8 entered is rejected; 6 entered is allowed.
            If ((Val(txtMissQty.Text) > Val(txtOutStanding.Text))) Then
                bError = True
                s3GBCode.cMsgBoxOK("Ok", "The Qty Missing/Damaged cannot be more than the Outstanding Qty.", "Qty Error", False, False)
            End If
        End If
        If (bError = False) Then
            Try
                Dim myTreeView As TreeView = myCurTreeView
                Dim lineText As String = myTreeView.SelectedNode.Text
                Dim prefix As String = ""
                If lblMissStat.Text = "MIS" Then
                    prefix = "M"
                Else
                    prefix = "D"
                End If
                ' The line status becomes MIS or DMG. pQTYREC then rises by outstanding minus
                ' missing, and stock rises by the same amount (scaled by pack size in
                ' UpdateStock). For example, 6 outstanding with 2 missing adds 4. Because the line
                ' is no longer REC, UpdatePurchaseOrders cannot promote the PO header on this
                ' path.
                UpdateData("s3POLINE", "pSTATUS", "'" & lblMissStat.Text & "'", "SYSID=" & myTreeView.SelectedNode.Tag.ToString)
                UpdateData2("s3POLINE", "pQTYREC=pQTYREC+ ", CDbl(txtOutStanding.Text) - CDbl(txtMissQty.Text), "SYSID=" & myTreeView.SelectedNode.Tag.ToString)
                UpdateStock(myTreeView.SelectedNode.Tag.ToString, CDbl(txtOutStanding.Text) - CDbl(txtMissQty.Text))
                UpdateUserMod(myTreeView.SelectedNode.Tag.ToString)
                UpdatePurchaseOrders(myTreeView.SelectedNode.Tag.ToString)
                myTreeView.SelectedNode.ForeColor = Color.Orange
                ' The orange colour and the M or D prefix mark the node on screen. Marking the
                ' node again adds another prefix.
                myTreeView.SelectedNode.Text = prefix & " " & lineText
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error Setting the Status of the Item.", "Error", False, False)
            End Try
            ' The dialog closes whether or not the updates succeeded.
            myMissForm.Close()
        End If
    End Sub

    'this updates the stock record
    Private Sub UpdateStock(ByVal poLineID As String, ByVal qty As Double)
        '' When the item is received,  sOnOrder decreases by -X
        '' Allocated remains at Y
        '' And sCurrent increases by X
        '' Unallocated increases by +X
    
        Dim sSQL As String = "SELECT     s3POLINE.pSTOCKCRANGECOSTID, s3POLINE.pCOLLATED, s3POLINE.pQTYREC, s3STOCKRANGECOSTING.sSTOCKID, s3STOCKRANGECOSTING.sRANGEID, s3POLINE.pPONO " & _
                            "FROM         s3POLINE INNER JOIN " & _
                                                   "s3STOCKRANGECOSTING ON s3POLINE.pSTOCKCRANGECOSTID = s3STOCKRANGECOSTING.SYSID " & _
                            "WHERE s3POLINE.SYSID = " & poLineID
       
        ' factor is the line's pack size; quantities arrive in order units and are converted to
        ' stock units.
        Dim factor As Integer = 0
        ' get the PACKSIZE and X by the PACKSIZE
        ' Log the Goods In in s3STOCKRANGELOG 
        '' this is going to be the qty received ( pQTYREC from the s3POLINE) x conversion ( pPACKSIZE from s3POLINE)
        Dim myCmd As New OleDbCommand
        myCmd.Connection = myDad.myOleConnection
        ' The GOODS IN transaction type id is looked up by its description on every call and
        ' passed to logTransaction.
        myCmd.CommandText = "SELECT SYSSTOCKTRANSACTIONTYPE FROM AGSTOCKTRANSACTIONTYPE WHERE SDESC = 'GOODS IN'"
        Dim transactionType As Long = myCmd.ExecuteScalar()
        Dim rsStockValues As New ADODB.Recordset
        rsStockValues.ActiveConnection = myDad.myConnection
        Try
            factor = s3GBCode.GetID("pPACKSIZE", "s3POLINE", "SYSID=" & poLineID, myDad)
            ' A pack size of 0 is treated as 1. Example: qty 4 with pack size 12 becomes 48 stock
            ' units.
            If factor = 0 Then
                factor = 1
            End If
            qty = qty * factor
            rsStockValues.Open(sSQL)
            Dim rangeID As Long, stockID As Long, bCollated As Boolean, qtyREcd As Integer
            ' stockID and rangeID come from the costing row joined to the PO line, and they select
            ' the stock-levels row below. If the join finds nothing they stay 0.
            If rsStockValues.RecordCount > 0 Then
                rangeID = rsStockValues.Fields("sRANGEID").Value
                stockID = rsStockValues.Fields("sSTOCKID").Value
                bCollated = rsStockValues.Fields("pCOLLATED").Value
                qtyREcd = rsStockValues.Fields("pQTYREC").Value
            End If
            ' The OleDb '?' placeholder is filled by position, so the parameter name is only a
            ' label. The dispatch note number is found through the PO and passed as text to
            ' logTransaction as the transaction reference.
            myCmd.CommandText = "SELECT s3DISPATCHNOTES.DISPNO FROM s3DISPATCHNOTEPOS INNER JOIN s3DISPATCHNOTES ON s3DISPATCHNOTEPOS.DISPNOTEID = s3DISPATCHNOTES.SYSID INNER JOIN s3POMAIN ON s3DISPATCHNOTEPOS.POID = s3POMAIN.SYSID WHERE pPONO = ?"   ' changed in v1.10 to pick the right disp no
            ' pPONO is read from rsStockValues before it is closed, so the recordset must still be
            ' open here.
            myCmd.Parameters.AddWithValue("@pPONO", rsStockValues.Fields("pPONO").Value)
            Dim dispno As Long = s3GBCode.FixNullInt(myCmd.ExecuteScalar)
            rsStockValues.Close()
            sSQL = "SELECT * FROM s3STOCKRANGELEVELS WHERE sSTOCKID=" & stockID & " AND sRANGEID=" & rangeID
            Dim currentFigure As Long
            Dim newFigure As Long
            Dim allocatedPNFigure As Long
            Dim previousAllocatedFigure As Long
            Dim onOrderFigure As Long
            Dim newOnOrderFigure As Long
            Dim unAllocatedFigure As Long
            Dim newUnallocatedFigure As Long
            rsStockValues.Open(sSQL)
            If Not rsStockValues.EOF Then
                rsStockValues.MoveFirst()
                currentFigure = s3GBCode.FixNullInt(rsStockValues.Fields("SCURRENT").Value)
                ' Worked example with qty 48: current 10 becomes 58, on order 48 becomes 0,
                ' unallocated 2 becomes 50. Allocated is unchanged and is logged as both the
                ' previous and the new figure.
                newFigure = currentFigure + qty                         ' add goods received 
                allocatedPNFigure = s3GBCode.FixNullInt(rsStockValues.Fields("SALLOCATED").Value)   ' now nothing happens to allocated
                previousAllocatedFigure = allocatedPNFigure
                onOrderFigure = CLng(rsStockValues.Fields("SONORDER").Value)
                newOnOrderFigure = onOrderFigure - qty              ' subtract qrt received from  on order.
                unAllocatedFigure = s3GBCode.FixNullInt(rsStockValues.Fields("SUNALLOCATED").Value)      ' now unallocated increases instead
                newUnallocatedFigure = unAllocatedFigure + qty
                ' The log entry is written only when a stock-levels row exists for this stock and
                ' range.
                s3GBCode.logTransaction(stockID, rangeID, transactionType, myDad, CType(dispno, String), currentFigure, newFigure, allocatedPNFigure, previousAllocatedFigure, onOrderFigure, newOnOrderFigure, unAllocatedFigure, newUnallocatedFigure, CInt(qty), "")
            End If
            ' After closing, the levels row is updated in SQL with the same three changes the log
            ' recorded: on order down by qty, current and unallocated up by qty.
            rsStockValues.Close()
75:         UpdateTable("UPDATE s3STOCKRANGELEVELS SET sONORDER=sONORDER - " & qty.ToString & ",sCURRENT=sCURRENT + " & qty.ToString & ",sUNALLOCATED=sUNALLOCATED + " & qty.ToString & " WHERE sSTOCKID=" & stockID.ToString & " AND sRANGEID=" & rangeID.ToString)
        Catch ex As Exception
            ' The full exception text is shown, including the failing statement's error.
            s3GBCode.cMsgBoxOK("OK", "ERROR :" & ex.ToString, "An error occured", True, True)
        End Try

    End Sub

    'this gen function updates a table
    Private Sub UpdateTable(ByVal mSQL As String)

        ' Runs any SQL statement through ExecuteScalar on the shared connection. Exceptions are
        ' swallowed, so a failed update gives no message to the caller.
        Dim td As String = ""
        Dim SQLString As New OleDbCommand
        Dim SQLDad As frmBellerophon = myDad
        Try
            'exectue
            td = mSQL
            SQLString.CommandText = td
            SQLString.Connection = SQLDad.myOleConnection
            SQLString.ExecuteScalar()
        Catch ex As Exception
        End Try
    End Sub

    'this method updates the purchase orders (if all lines are rec then set to rec).
    Private Sub UpdatePurchaseOrders(ByVal myPOLineID As String)
        ''get po ID
        Dim mySQLStr As New OleDbCommand
        mySQLStr.Connection = myDad.myOleConnection
        ' The line SYSID is mapped to its PO number, which CheckAll and the header update both key
        ' on.
        mySQLStr.CommandText = "SELECT TOP 1 pPONO from s3POLINE where SYSID=?"
        mySQLStr.Parameters.AddWithValue("@SYSID", myPOLineID)
        'pPONO
        Dim poID As Long = mySQLStr.ExecuteScalar()
        'checkALL
        If CheckAll(poID) Then
            ' Once CheckAll finds no non-REC lines, the header is set to REC. The GRN number is
            ' then traced from the PO SYSID through s3DISPATCHNOTEPOS to s3DISPATCHNOTES. A failed
            ' lookup leaves DISPNO empty, but the POREC alert is still sent.
            Dim DISPNO As String = ""
            UpdateTable("UPDATE s3POMAIN SET pSTATUS='REC' WHERE pPONO=" & poID.ToString)
            Try
                Dim posysid As String = s3GBCode.GetID("SYSID", "s3POMAIN", "pPONO=" & poID.ToString, myDad).ToString
                Dim dispID As String = s3GBCode.GetID("DISPNOTEID", "s3DISPATCHNOTEPOS", "POID=" & posysid, myDad).ToString()
                DISPNO = s3GBCode.GetText("DISPNO", "s3DISPATCHNOTES", "SYSID=" & dispID, myDad)
            Catch ex As Exception
            End Try
            s3GBCode.GetUserForAlert("POREC", myDad, "Purchase Order: " & poID.ToString & " has been fully received on GRN: " & DISPNO)
        End If
    End Sub

    ''' <summary>
    ''' Although the parameter is named LINEID, it receives a PO number. The function returns True
    ''' when no line of that PO has a status other than REC, and it also returns True if the query
    ''' throws.
    ''' </summary>
    Private Function CheckAll(ByVal LINEID As String) As Boolean
         ' find out if all lines are REC on a specific po

        Dim myCheck As Boolean = True
        Dim sSQL As String
        Dim CheckCmd As OleDbCommand
        sSQL = "SELECT COUNT(pSTATUS)as cnt from s3POLINE where pPONO=? and pSTATUS<>'REC'"
        CheckCmd = New OleDbCommand
        CheckCmd.Connection = myDad.myOleConnection
        CheckCmd.CommandText = sSQL
        CheckCmd.Parameters.AddWithValue("@pPONO", LINEID)
        Try
            ' The count is narrowed to Short.
            Dim num As Short = CheckCmd.ExecuteScalar()
            If num > 0 Then
                myCheck = False
            End If

        Catch ex As Exception
        End Try

        Return myCheck
    End Function

   
    'added for delivery search checkboxes to unselect the other checkboxes on the search delivery panel in Release 1.53 (16/04/2007)
    Private Sub chkboxAppl_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxAppl.CheckedChanged
        'unselect the others
        If chkboxAppl.Checked = True Then
            ' Unticking the other boxes raises their CheckedChanged handlers, but those act only
            ' when checked, so the handlers do not loop.
            chkboxStock.Checked = False
            chkboxBought.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Same rule as chkboxAppl: at most one of the three search-type boxes is ticked, and none is
    ''' also allowed.
    ''' </summary>
    Private Sub chkboxStock_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxStock.CheckedChanged
        'unselect the others

        If chkboxStock.Checked = True Then
            chkboxAppl.Checked = False
            chkboxBought.Checked = False

        End If

    End Sub

    Private Sub chkboxBought_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxBought.CheckedChanged
        'unselect the others

        If chkboxBought.Checked = True Then
            chkboxAppl.Checked = False
            chkboxStock.Checked = False

        End If

    End Sub

    ''' <summary>
    ''' chkboxRec and chkboxRecUnCheck exclude each other; both may be off.
    ''' </summary>
    Private Sub chkboxRec_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxRec.CheckedChanged
        'unselect the others

        If chkboxRec.Checked = True Then
            Me.chkboxRecUnCheck.Checked = False
        End If


    End Sub


    Private Sub chkboxRecUnCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxRecUnCheck.CheckedChanged
        'unselect the others

        If chkboxRecUnCheck.Checked = True Then
            Me.chkboxRec.Checked = False
        End If

    End Sub


    ''' <summary>
    ''' Every key event on cboxSearchOpt is marked handled by this KeyDown handler and the KeyPress
    ''' handler below.
    ''' </summary>
    Private Sub cboxSearchOpt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxSearchOpt.KeyDown
        'Added in v1.05.14
        e.Handled = True
    End Sub

    Private Sub cboxSearchOpt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxSearchOpt.KeyPress
        'Added in v1.05.14
        e.Handled = True
    End Sub


    Private Sub cboxSearchOpt_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxSearchOpt.SelectedIndexChanged
    End Sub



    ''' <summary>
    ''' Reloads only the current day's tree for mySelDate; the other days are untouched.
    ''' </summary>
    Private Sub RefreshSelectedDayToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshSelectedDayToolStripMenuItem.Click
        'Added in Release 1.53 (18/03/2007)
        'refresh the data for the selected day tree
        PopTrees(myCurTreeView, mySelDate)
    End Sub

    ''' <summary>
    ''' Receives the selected line whether or not it is ticked, then recolours its PO node the same
    ''' way SetItemsRec does. No labels are printed on this path.
    ''' </summary>
    Private Sub SetItemAsReceivedToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetItemAsReceivedToolStripMenuItem.Click
        'fixed V1.05.18
        Dim myTreeView As TreeView = myCurTreeView
        ReceiveItem(myTreeView, myTreeView.SelectedNode.Tag.ToString, myTreeView.SelectedNode)
        ' mySelDate must convert with CDate, or the recolouring throws.
        If CDate(mySelDate).Date <= Today Then
            If s3GBCode.CondRecordCount(myDad, "s3POLINE", "pPONO=" & myTreeView.SelectedNode.Parent.Tag.ToString & " AND pSTATUS <> 'REC'") > 0 Then
                myTreeView.SelectedNode.Parent.BackColor = Color.Silver
            Else
                myTreeView.SelectedNode.Parent.BackColor = myTreeView.BackColor
            End If
        End If
    End Sub

    Private Sub ReceiveItem(ByVal myTreeView As TreeView, ByVal myItemID As String, ByVal myNode As TreeNode, Optional ByVal bUnRec As Boolean = False)
        Try
            txtQtyOrdered.Text = myNode.ToolTipText
            txtPrvRec.Text = s3GBCode.GetID("pQTYREC", "s3POLINE", "SYSID=" & myItemID, myDad)
            ' The quantity boxes are filled even on the RECUN path, though only the REC path uses
            ' them.
            txtOutStanding.Text = CDbl(txtQtyOrdered.Text) - CDbl(txtPrvRec.Text)
            txtMissQty.Text = txtOutStanding.Text
            If Not bUnRec Then
                UpdateData("s3POLINE", "pSTATUS", "'REC'", "SYSID=" & myItemID)
            Else
                UpdateData("s3POLINE", "pSTATUS", "'RECUN'", "SYSID=" & myItemID)
            End If
            If Not bUnRec Then
                ' The whole outstanding quantity is added, so pQTYREC ends equal to the ordered
                ' quantity. Example: ordered 10 with 4 received adds 6, and UpdateStock receives
                ' that 6.
                UpdateData2("s3POLINE", "pQTYREC=pQTYREC+ ", txtOutStanding.Text, "SYSID=" & myItemID)
                UpdateStock(myItemID, txtOutStanding.Text)
                UpdateUserMod(myItemID)
                UpdatePurchaseOrders(myItemID)
            End If
            If Not bUnRec Then
                ' Dark green marks a received line; purple marks one received unchecked.
                myNode.ForeColor = Color.DarkGreen
            Else
                myNode.ForeColor = Color.Purple
            End If
        Catch ex As Exception
            ' A failure part way through can leave the status written while quantities and stock
            ' are not.
            s3GBCode.cMsgBoxOK("Ok", "Error Setting the Status of the Item.", "Error", False, False)
        End Try
    End Sub

    'this method updates the last user and time when they click "change qty rec"
    Private Sub UpdateUserMod(ByVal myPOLineID As String)

        ' Three separate updates write the user id, the time as HH:mm and the date as month-first
        ' text. Failures are ignored.
        Try
        ' user ID, current time and current date
        UpdateData("s3POLINE", "pLASTUPDBY", myDad.UserId.ToString, "SYSID=" & myPOLineID)
        UpdateData("s3POLINE", "pLASTUPDTIME", "'" & Format(Now, "HH:mm") & "'", "SYSID=" & myPOLineID)
        UpdateData("s3POLINE", "pLASTUPDDATE", "'" & Format(Now, "MM/dd/yyyy") & "'", "SYSID=" & myPOLineID)
        Catch ex As Exception
        End Try

    End Sub

    'this method prints a label
    Private Sub PrintLabel()

        Try
            ' A new PrintDocument is built for each label. Paper size comes from the default
            ' printer's settings, and PrintDocumentOnPrintPageFromDLL draws the page. Print sends
            ' the job without showing a dialog.
            Dim myDoc As New PrintDocument()
            Dim myprint As New PrintDialog
            myDoc.DocumentName = "Printing a Barcode"
            myDoc.DefaultPageSettings.PaperSize = myprint.PrinterSettings.DefaultPageSettings.PaperSize
            AddHandler myDoc.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL
            myDoc.Print()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "Error : " & ex.ToString, "Error on print label", True, True)
        End Try

    End Sub

End Class
