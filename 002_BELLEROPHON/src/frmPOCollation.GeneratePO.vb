' Turns the suppliers ticked in the summary list into purchase orders awaiting authorisation, and
' handles the order list, tick menus and item-notes panel around that. btGeneratePO_Click checks
' the requested delivery date against the order's activation date, then calls SavePO once per
' ticked summary row, passing that row's supplier ID. SavePO writes one s3POMAIN header and one
' s3POLINE per matching item row, then stamps the new PO number on the s3ORDERDETAIL rows listed
' in the temp table. PO numbers and row IDs come from GetNewPOSeed and GetNewSeed, and each new PO
' number is appended to myPONOsCreated, which the click handler reports and sends as an alert.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Public Class frmPOCollation
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Comma-separated PO numbers made in one Generate run; SavePO adds each as "," plus the
    ''' number, so the text starts with a comma until btGeneratePO_Click strips the first character.
    ''' For example, POs 101 and 102 give ",101,102", shown as "101,102".
    ''' </summary>
    Dim myPONOsCreated As String

    Friend WithEvents lblOutlet As System.Windows.Forms.Label
    ''' <summary>
    ''' When unticked, btGeneratePO_Click refuses to create POs; when ticked, SavePO writes
    ''' dtpItemDelDate's date as the requested delivery date, otherwise it writes NULL.
    ''' </summary>
    Friend WithEvents chkItemDelDate As System.Windows.Forms.CheckBox
    Friend WithEvents dtpItemDelDate As System.Windows.Forms.DateTimePicker


    ''' <summary>
    ''' Records which mouse button pressed the list, so ShowSingle opens an order only after a left
    ''' click.
    ''' </summary>
    Private Sub lviewFactOrders_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lviewFactOrders.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            myLeftButton = True
        Else
            myLeftButton = False
        End If

    End Sub

    Private Sub lviewFactOrders_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewFactOrders.SelectedIndexChanged
    End Sub


    Private Sub ShowSingle()
        'Shows the Details for the Order when the user selects change order
        Dim t As TabPage
        ' Does nothing unless the last mouse press on lviewFactOrders was the left button and a
        ' row is selected.
        If myLeftButton Then
            If lviewFactOrders.SelectedItems.Count > 0 Then
                sMsgCodeErr = ""
                For Each t In tcFactOrders.TabPages
                    tcFactOrders.TabPages.Remove(t)
                Next
                ' Only the order-number and items tabs are added back, with the items tab
                ' selected.
                tcFactOrders.TabPages.Add(tpOrderNo)
                tcFactOrders.TabPages.Add(tpItems)
                tcFactOrders.SelectedTab = tpItems
                ' The first two characters of column 0 are dropped to get the order number; for
                ' example "XX1234" gives "1234". The same value feeds ViewOrderDetail and, through
                ' lblOrderNo, the lookups in btGeneratePO_Click and SavePO.
                lblOrderNo.Text = Mid(lviewFactOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewFactOrders.SelectedItems(0).SubItems(0).Text))
                ViewOrderDetail(Mid(lviewFactOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewFactOrders.SelectedItems(0).SubItems(0).Text)))
                ' A blue row sets bMRPord; any other colour clears it.
                If lviewFactOrders.SelectedItems(0).ForeColor = Color.Blue Then
                    bMRPord = True
                Else
                    bMRPord = False
                End If
            End If
        End If
    End Sub
    Private Sub TickAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TickAllToolStripMenuItem.Click
        'Tick All the Items
        TickItems(lviewFactOrders, True)
    End Sub
    Private Sub TickItems(ByVal myListView As ListView, ByVal myTickValue As Boolean)
        'Tick or Untick the List view Checked Property according to the value given
        Dim i As Integer
        ' Any error while setting Checked is swallowed, leaving the rows before it already
        ' changed.
        Try
            i = 0
            For i = 0 To myListView.Items.Count - 1
                myListView.Items(i).Checked = myTickValue
            Next
        Catch myErr As Exception

        End Try

    End Sub
    Private Sub TickItemsByOutlet(ByVal myListView As ListView, ByVal myTickValue As Boolean, ByVal myCommOutlet As Boolean)
        'Tick or Untick the List view Checked Property according to the value given
        Dim i As Integer
        Try
            i = 0
            For i = 0 To myListView.Items.Count - 1
                ' The outlet test reads column 3 of lviewFactOrders at the same index; with
                ' myCommOutlet only rows reading exactly "Commercial" change, otherwise only the
                ' other rows change.
                If myCommOutlet Then
                    If lviewFactOrders.Items(i).SubItems(3).Text = "Commercial" Then
                        myListView.Items(i).Checked = myTickValue
                    End If
                Else
                    If lviewFactOrders.Items(i).SubItems(3).Text <> "Commercial" Then
                        myListView.Items(i).Checked = myTickValue
                    End If
                End If
            Next
        Catch myErr As Exception

        End Try

    End Sub
    Private Sub UnTickAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnTickAllToolStripMenuItem.Click
        'Untick all the Items
        TickItems(lviewFactOrders, False)
    End Sub

    Private Sub ViewItemNotesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewItemNotesToolStripMenuItem.Click
        'Get and show the Item Notes including Line Notes
        Dim rstNotes As New ADODB.Recordset
        Dim sSQL As String
        If lviewItems.SelectedItems.Count > 0 Then
            sSQL = ""
            Try
                ' Column 4 of the selected item row is the s3ORDERDETAIL SYSID, concatenated into
                ' the query unquoted.
                sSQL = "SELECT sLINENOTES FROM s3ORDERDETAIL WHERE SYSID=" & lviewItems.SelectedItems(0).SubItems(4).Text
                rstNotes.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
                If rstNotes.RecordCount > 0 Then
                    ' The panel is hidden first and shown again only when the notes are not empty,
                    ' so a line without notes leaves it closed.
                    pNotes.Visible = False
                    If rstNotes.Fields("sLINENOTES").Value <> "" Then
                        lblItemNotes.Text = "Items Notes for a " & lviewItems.SelectedItems(0).SubItems(1).Text
                        txtItemNotes.Text = FixNull(rstNotes.Fields("sLINENOTES").Value)
                        ' Centres the panel over the item list; for example a list 600 wide and a
                        ' panel 200 wide give Left 200.
                        pNotes.Left = (lviewItems.Width / 2) - (pNotes.Width / 2)
                        pNotes.Top = (lviewItems.Height / 2) - (pNotes.Height / 2)
                        pNotes.Visible = True
                    End If
                End If
                rstNotes.Close()
            Catch Myerr As Exception
                ' On any error the recordset is closed only if still open, and no message is
                ' shown.
                If rstNotes.State = ObjectStateEnum.adStateOpen Then rstNotes.Close()
            End Try
        End If
    End Sub

    Private Sub cmsItems_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsItems.Opening
        'Show the Item Notes Context Menu Item only if the Item is selected, otherwise it would throw an error
        If lviewItems.SelectedItems.Count < 1 Then
            cmsItems.Items(0).Enabled = False
        Else
            cmsItems.Items(0).Enabled = True
        End If
    End Sub
    Private Sub btCloseNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCloseNotes.Click
        'Close the Item Outlet and Line Notes
        pNotes.Visible = False
    End Sub

    Private Sub btGeneratePO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGeneratePO.Click
        'Go through selected Orders and Create a Purchase Order accordingly.
        'First Create a New PO record with the Purchase Order Info from and then
        'cycle through the Items that have been picked for committed and add a record
        If lviewSummary.CheckedItems.Count > 0 Then

            ' A requested delivery date is mandatory; without the tick the user only gets the Date
            ' Error message.
            If (chkItemDelDate.Checked = True) Then
                Dim myOrderDate As Date = Nothing
                Dim bGo As Boolean = True
                Dim myResult As String
                Try

                    'Check if Order Activation Date <> ""

                    myResult = s3GBCode.GetText("sACTDATE", "s3ORDERINFO", "sORDERID=" & lblOrderNo.Text, myDad)
                    ' With no activation date myOrderDate stays Nothing, the earliest Date, so any
                    ' chosen date passes the test below and the user is always asked to confirm.
                    If (myResult <> "") Then
                        myOrderDate = CType(myResult, Date)
                        myOrderDate = myOrderDate.Date
                    End If

                    If (dtpItemDelDate.Value.Date >= myOrderDate) Then
                        ' cMsgBox returns 1 for the first button, Yes; any other answer stops the
                        ' run.
                        If s3GBCode.cMsgBox("Yes", "No", "The Requested Delivery Date for the PO will be after or on the same day as the Delivery Date of the Order. Continue with this?", "Please Confirm", False, False) = 1 Then
                            bGo = True
                        Else
                            bGo = False
                        End If
                    End If

                Catch myErr As Exception
                    ' A lookup or date conversion failure only shows this message; bGo is still
                    ' True, so generation goes on to the Yes/No prompt.
                    s3GBCode.cMsgBoxOK("Ok", "Error Getting the Delivery date for the Order.", "Error", False, False)
                End Try

                If bGo Then
                    If s3GBCode.cMsgBox("Yes", "No", btGeneratePO.Text & "?", "Please Confirm", False, False) = 1 Then
                        Cursor.Current = Cursors.WaitCursor
                        Dim i As Integer = 0
                        Dim bCommPO As Boolean = False
                        myPONOsCreated = ""

                        ' bCommPO follows the outlet label and is passed to every SavePO call.
                        If lblOutlet.Text = "Commercial" Then
                            bCommPO = True
                            Dim myTableName As String = "s3TEMPPO_S" & Trim(Str(myDad.UserId)) & "C"
                        Else
                            bCommPO = False
                            Dim myTableName As String = "s3TEMPPO_S" & Trim(Str(myDad.UserId)) & "R"
                        End If

                        ' One SavePO call per ticked summary row; column 10 of lviewSummary holds
                        ' the supplier ID that ShowSummary placed there, and the row index lets
                        ' SavePO read that row's totals.
                        For i = 0 To lviewSummary.Items.Count - 1
                            If lviewSummary.Items(i).Checked Then
                                Call SavePO(i, lviewSummary.Items(i).SubItems(10).Text, lviewSuppItems, lviewSummary, myTableName, chkItemDelDate, dtpItemDelDate, bCommPO)
                            End If
                        Next i
                        Cursor.Current = Cursors.Default
                        ' Drops the leading comma left by SavePO.
                        myPONOsCreated = Mid(myPONOsCreated, 2)

                        'Show the user the P.O.No's generated, create an alert for the purchase manager for those ordered.
                        s3GBCode.cMsgBoxOK("Ok", "Purchase Order(s) Created and Awaiting Authorisation." & Chr(13) & Chr(10) & "P.O. No's " & myPONOsCreated, "Success", False, False)
                        Call SendPOAlert(myDad.UserId, "has Collated the following PO's(" & myPONOsCreated & ") and are waiting for you to Authorise.")
                        ' Disabled after a run so the same selection cannot create a second set of
                        ' POs.
                        btGeneratePO.Enabled = False
                    End If
                End If
            Else
                s3GBCode.cMsgBoxOK("Ok", "You must Request a Delivery Date. If you don't know then estimate at one.", "Date Error", False, False)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Writes one PO for the supplier in summary row mySuppLoop: a header in s3POMAIN, a line in
    ''' s3POLINE for each row of lvItems whose column 11 equals mySUPPID, then the new PO number
    ''' onto the matching s3ORDERDETAIL rows. mySUPPID is compared as text and placed in the SQL
    ''' unquoted.
    ''' </summary>
    Private Sub SavePO(ByRef mySuppLoop As Integer, ByRef mySUPPID As String, ByVal lvItems As ListView, ByVal lvSummary As ListView, ByVal myTableName As String, ByVal myChk As CheckBox, ByVal mydtp As DateTimePicker, ByVal myCommPO As Boolean, Optional ByVal bCollated As Boolean = False)
        ' Purpose       : To Write a Supplier/PO record to s3POMAIN until customer signs
        Cursor.Current = Cursors.WaitCursor
        Dim i As Integer
        Dim myCustomerID As Long
        Dim rstTemp As New ADODB.Recordset
        Dim sSQL As String
        Dim sSQL2 As String
        Dim myLetterCode As String
        Dim myPO_ORDID As Long
        Dim myPONO As Long
        Dim myPeriodNo As Integer
        Dim myValueExVAT As Decimal
        Dim myVAT As Decimal
        Dim myTotalValue As Decimal
        Dim myDescription As String
        Dim myDelDate As String
        Dim myCommentDate As Date
        Dim myReqDelDate As Date
        Dim myMain As frmBellerophon
        Dim myAuthBy As Long

        'Initialise the Local Variables
        sSQL = ""
        sSQL2 = ""
        i = 0
        myDescription = ""
        myCommentDate = Nothing
        myDelDate = "NULL"
        myReqDelDate = Nothing
        myMain = myDad
        myLetterCode = ""
        myPONO = 0
        myPeriodNo = 0
        myCustomerID = 0
        myPO_ORDID = 0

        'Check the Order Type First
        If bCollated Then
            myLetterCode = ""
        Else
            ' For a single order the letter code is "SO" plus the order number, with "(S)" added
            ' for SERVICE orders; for example order 1234 gives "SO1234(S)". This branch needs a
            ' selected row in lviewFactOrders. The code is stored as pSUPPREF on the header and
            ' pIREF on each line.
            If lviewFactOrders.SelectedItems(0).SubItems(7).Text = "SERVICE" Then
                myLetterCode = "SO" & lblOrderNo.Text & "(S)"
            Else
                myLetterCode = "SO" & lblOrderNo.Text
            End If
        End If


        'Retrieve CustomerID
        sSQL2 = "SELECT SYSID FROM s3CUSTOMER WHERE ACCOUNTNO='" & cnstDefCustCode & "'"
        ' The PO's customer is the default account cnstDefCustCode; if that account is missing the
        ' ID stays 0.
        rstTemp.Open(sSQL2, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        If rstTemp.RecordCount > 0 Then
            myCustomerID = rstTemp.Fields("SYSID").Value
        End If
        rstTemp.Close()

        'Now Agree the PO No and record in the PO Seed
        myPONO = GetNewPOSeed(myDad)

        ' The header SYSID comes from a separate seed from the PO number above, so the two values
        ' differ.
        myPO_ORDID = GetNewSeed(myDad)


        'Get the Current Period
        myPeriodNo = GetPeriodNo(myDad)

        ' myDelDate is spliced into the SQL as is: the bare word NULL when unticked, otherwise a
        ' quoted month/day/year date.
        If myChk.Checked Then
            myReqDelDate = mydtp.Value
            myDelDate = "'" & Format(myReqDelDate, "MM/dd/yyyy") & "'"
        End If

        Try
            sSQL = "INSERT INTO s3POMAIN "
            sSQL = sSQL & "(SYSID,pPONO,pTIME,pDATE,pPERIODNO,pSUPPNAME,pCUSTNAME,pORDEREDBY,pVALUEEXVAT,"
            sSQL = sSQL & "pVAT,pTOTAL,pAUTH,pLASTUPDBY,pLASTUPDTIME,pLASTUPDDATE,pSTATUS,pSTATUSDATE,"
            sSQL = sSQL & "pREQDELDATE,pCOLLATED,pDELADDID,pSUPPREF) VALUES "
            sSQL = sSQL & "(" & myPO_ORDID.ToString & ","
            sSQL = sSQL & myPONO.ToString & ",'"
            sSQL = sSQL & Format(Now, "HH:mm") & "','"
            sSQL = sSQL & Format(Now, "MM/dd/yyyy") & "',"
            sSQL = sSQL & myPeriodNo.ToString & ","
            sSQL = sSQL & mySUPPID & ","
            sSQL = sSQL & myCustomerID.ToString & ","
            sSQL = sSQL & Str(myDad.UserId) & ","
            ' Header amounts come from columns 2, 3 and 4 of the summary row, the supplier's total
            ' ex VAT, its VAT and the total with VAT, and are written as quoted text with two
            ' decimals; CDec throws on a blank cell, which lands in the Catch.
            myValueExVAT = CDec(lvSummary.Items(mySuppLoop).SubItems(2).Text)
            myVAT = CDec(lvSummary.Items(mySuppLoop).SubItems(3).Text)
            myTotalValue = CDec(lvSummary.Items(mySuppLoop).SubItems(4).Text)
            sSQL = sSQL & "'" & Format(myValueExVAT, "########0.00") & "',"
            sSQL = sSQL & "'" & Format(myVAT, "########0.00") & "',"
            sSQL = sSQL & "'" & Format(myTotalValue, "########0.00") & "',"
            sSQL = sSQL & "'N',"
            sSQL = sSQL & Str(myDad.UserId) & ",'"
            sSQL = sSQL & Format(Now, "HH:mm") & "','"
            sSQL = sSQL & Format(Now, "MM/dd/yyyy") & "',"
            ' New POs start with pAUTH 'N' and status REQ, which is why the user is told they
            ' await authorisation.
            sSQL = sSQL & "'REQ','" & Format(Now(), "MM/dd/yyyy HH:mm") & "',"
            sSQL = sSQL & myDelDate & ","
            sSQL = sSQL & "'True',"
            ' The delivery address is the customer's head-office address ID, or 0 when there is
            ' none.
            sSQL = sSQL & GetSigma3DelID(myCustomerID.ToString) & ","
            ' Only pSUPPREF goes in as a ? parameter; every other value is concatenated.
            sSQL = sSQL & "?)"
            Dim cmd As New System.Data.OleDb.OleDbCommand
            cmd.CommandText = sSQL
            cmd.Connection = myMain.myOleConnection
            cmd.Parameters.AddWithValue("@pSUPPREF", myLetterCode)
            cmd.ExecuteScalar()
            ' Recorded only after the header insert succeeds.
            myPONOsCreated = myPONOsCreated & "," & myPONO.ToString

            'Get the UsersID and add the Items to the DB
            myAuthBy = GetID("SYSID", "s3STAFF", "USERID=" & Str(myDad.UserId))
            For i = 0 To lvItems.Items.Count - 1
                ' Only item rows for this supplier; column 11 is the SUPPID that ShowSummary
                ' wrote.
                If lvItems.Items(i).SubItems(11).Text = mySUPPID Then
                    ' Each line gets its own SYSID from the seed.
                    myPO_ORDID = GetNewSeed(myDad)
                    sSQL = "INSERT INTO s3POLINE"
                    sSQL = sSQL & " (SYSID,pPONO,pCODE,pQTY,pDESC,pOURCODE,pNEWORREP,pINTOREXT,pVATABLE,"
                    sSQL = sSQL & "pECUSTNAME,pECUSTREF,pEJOBNO,pIEMPNAME,pIDEPT,pIREF,pVALUE,pVAT,"
                    sSQL = sSQL & "pTOTAL,pAUTH,pADDEDBY,pADDEDTIME,pADDEDDATE,pLASTUPDBY,pLASTUPDTIME,"
                    sSQL = sSQL & "pLASTUPDDATE,pCOSTCENTRE,pSTATUS,pSTATUSDATE,pQTYREC,"
                    sSQL = sSQL & "pSTOCKCRANGECOSTID,pCOLLATED) VALUES "
                    sSQL = sSQL & "(" & myPO_ORDID.ToString & ","
                    sSQL = sSQL & myPONO.ToString & ","
                    sSQL = sSQL & "?,"
                    sSQL = sSQL & "?,"
                    ' Description and our code (columns 2 and 13) go through CheckString before
                    ' being quoted, while the department has its quotes doubled inline.
                    myDescription = CheckString(lvItems.Items(i).SubItems(2).Text)
                    sSQL = sSQL & "'" & myDescription & "',"
                    myDescription = CheckString(lvItems.Items(i).SubItems(13).Text)
                    sSQL = sSQL & "'" & myDescription & "',"
                    sSQL = sSQL & "'N',"
                    sSQL = sSQL & "'I',"
                    sSQL = sSQL & "'Y',"
                    sSQL = sSQL & "'',"
                    sSQL = sSQL & "'',"
                    sSQL = sSQL & "'',"
                    sSQL = sSQL & "" & myAuthBy.ToString & ","
                    sSQL = sSQL & "'" & Replace(myDad.UserDept, "'", "''") & "',"
                    myDescription = myLetterCode
                    sSQL = sSQL & "?,"
                    ' Line amounts come from columns 8 to 10, the order cost, VAT and total that
                    ' ShowSummary computed for the line.
                    myValueExVAT = CDec(lvItems.Items(i).SubItems(8).Text)
                    myVAT = CDec(lvItems.Items(i).SubItems(9).Text)
                    myTotalValue = CDec(lvItems.Items(i).SubItems(10).Text)
                    sSQL = sSQL & "'" & Format(myValueExVAT, "########0.00") & "',"
                    sSQL = sSQL & "'" & Format(myVAT, "########0.00") & "',"
                    sSQL = sSQL & "'" & Format(myTotalValue, "########0.00") & "',"
                    sSQL = sSQL & "'N',"
                    sSQL = sSQL & "" & Str(myDad.UserId) & ","
                    sSQL = sSQL & "'" & Format(Now, "HH:mm") & "',"
                    myCommentDate = Now
                    sSQL = sSQL & "'" & Format(myCommentDate, "MM/dd/yyyy") & "',"
                    sSQL = sSQL & "'" & Str(myDad.UserId) & "',"
                    sSQL = sSQL & "'" & Format(Now, "HH:mm") & "',"
                    myCommentDate = Now
                    sSQL = sSQL & "'" & Format(myCommentDate, "MM/dd/yyyy") & "','"
                    sSQL = sSQL & cnstDefCostCentre & "',"
                    sSQL = sSQL & "'REQ','" & Format(Now(), "MM/dd/yyyy HH:mm") & "',0,"
                    sSQL = sSQL & lvItems.Items(i).SubItems(14).Text & ","
                    sSQL = sSQL & "'True')"
                    cmd.CommandText = sSQL
                    cmd.Connection = myMain.myOleConnection
                    ' Clearing removes the header's pSUPPREF parameter; the three parameters must
                    ' then be added in the order of the ? markers: code, quantity, letter code.
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@pCODE", lvItems.Items(i).SubItems(1).Text)
                    cmd.Parameters.AddWithValue("@pQTY", lvItems.Items(i).SubItems(0).Text)
                    cmd.Parameters.AddWithValue("@pIREF", myDescription)
                    cmd.ExecuteScalar()
                    ' Cleared again so the UPDATE statements below, which have no markers, run
                    ' with no parameters.
                    cmd.Parameters.Clear()

                    'Now Update the orderDetails with the PO No connected
                    sSQL2 = "SELECT * FROM " & myTableName
                    ' The temp table maps each item code and supplier back to the s3ORDERDETAIL
                    ' rows it came from; every matching row gets the new PO number, since grouping
                    ' merged them into this one line. Quotes in the item code are doubled.
                    sSQL2 = sSQL2 & " WHERE tITEMCODE='" & Replace(lvItems.Items(i).SubItems(1).Text, "'", "''") & "' AND "
                    sSQL2 = sSQL2 & "tSUPPID=" & mySUPPID.ToString()
                    rstTemp.Open(sSQL2, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
                    If rstTemp.RecordCount > 0 Then
                        rstTemp.MoveFirst()
                        Do While rstTemp.EOF = False
                            'Update the PONo for this record
                            sSQL = "UPDATE s3ORDERDETAIL SET sPONO=" & myPONO.ToString & " WHERE SYSID=" & rstTemp.Fields("tORDDETAILID").Value.ToString
                            cmd.CommandText = sSQL
                            cmd.Connection = myMain.myOleConnection
                            cmd.ExecuteScalar()
                            rstTemp.MoveNext()
                        Loop
                    End If
                    rstTemp.Close()
                End If
            Next i
            Cursor.Current = Cursors.Default
        Catch Myerr As Exception
            Cursor.Current = Cursors.Default
            s3GBCode.cMsgBoxOK("Ok", "Error Saving the P.O.", "Error", False, False)
        End Try
    End Sub

    Private Function AdjustQtys(ByVal myQty As Integer, ByVal mySuppID As String, ByVal myRangeCostID As String, ByVal myRangeID As String, ByVal myStockID As String, ByVal myPOVal As Double, ByVal myCommOutlet As Boolean) As Integer
        'Check that the Qty added brings the Qty up to the Minimum Order Qty or Pack Size and adjust Accoridingly
        Dim myOrderedQty As Integer = myQty
        Dim rstData As New ADODB.Recordset
        Dim sSQL As String = ""
        Dim myStockMax As Integer = 0
        Dim myStockMin As Integer = 0
        Dim mySuppMinimum As Integer = 0
        Dim mySuppPackSize As Integer = 0
        Dim myMinSuppValue As Double = 0
        Dim myCost As Double = 0
        'Check the Min and Max Levels First
        sSQL = "SELECT * FROM s3STOCKRANGELEVELS WHERE sSTOCKID=" & myStockID & " AND sRANGEID=" & myRangeID
        rstData.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        If rstData.RecordCount > 0 Then
            myStockMax = FixNullInt(rstData.Fields("sMAX").Value)
            myStockMin = FixNullInt(rstData.Fields("sMIN").Value)
        End If
        rstData.Close()

        'Now Check the Costs and Minimum Quantities
        sSQL = "SELECT * FROM s3STOCKSUPPLIERS WHERE sRANGECOSTID=" & myRangeCostID
        rstData.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        If rstData.RecordCount > 0 Then
            mySuppMinimum = FixNullInt(rstData.Fields("sMINORDQTY").Value)
            mySuppPackSize = FixNullInt(rstData.Fields("sPACKSIZE").Value)
            If myCommOutlet Then
                myCost = FixNullInt(rstData.Fields("sCOMMCOST").Value)
            Else
                myCost = FixNullInt(rstData.Fields("sRETAILCOST").Value)
            End If
        End If
        rstData.Close()

        'Get the Supplier Header Data and check that the Minimum PO value is exceeded
        sSQL = "SELECT * FROM s3SUPPLIERS WHERE SYSID=" & mySuppID
        rstData.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        If rstData.RecordCount > 0 Then
            myMinSuppValue = FixNullInt(rstData.Fields("sMINDORDQTY").Value)
        End If
        rstData.Close()

        If myQty < myStockMin Then
            myQty = myQty + (myStockMin - myQty)
        End If

        Return myOrderedQty

    End Function

    ''' <summary>
    ''' Returns the SYSID of the customer's first head-office address as text, or "0" when there is
    ''' none; SavePO splices the result unquoted as pDELADDID.
    ''' </summary>
    Private Function GetSigma3DelID(ByVal myCustID As String) As String
        'Get the Sigma3 Delivery Address hooked into the Order to check for Accounts Dept
        Dim sSQL As String = ""
        Dim rstTemp As New ADODB.Recordset
        Dim lngID As Long = 0

        'Check for the Head Office Address
        sSQL = "SELECT TOP 1 * FROM s3CUSTOMERADDRESSES "
        sSQL = sSQL & "WHERE (CUSTOMERID = " & myCustID & ") AND (HEADOFFICE = 'Y')"
        rstTemp.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        If rstTemp.RecordCount > 0 Then
            lngID = rstTemp.Fields("SYSID").Value
        End If
        rstTemp.Close()
        Return lngID.ToString
    End Function

    ''' <summary>
    ''' Reserves the next PO number: inserts a time-stamped row into s3POSEED, reads the identity
    ''' just generated on the connection, then deletes the row whose pPOSEED is one less. For
    ''' example, a new identity of 501 deletes row 500. On any error it shows a message and returns
    ''' 0.
    ''' </summary>
    Private Function GetNewPOSeed(ByRef myMain As frmBellerophon) As Long
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim cmd1 As System.Data.OleDb.OleDbCommand
        Dim cmd2 As System.Data.OleDb.OleDbCommand
        Dim sTime As String
        Dim sDate As String
        Dim GetSeed As Integer

        Try
            GetSeed = 0
            sTime = Format(Now(), "HH:mm")
            sDate = Format(Now(), "MM/dd/yyyy")

            cmd = New System.Data.OleDb.OleDbCommand("INSERT INTO s3POSEED (pIDDate,pIDTime) VALUES ('" & sDate & "','" & sTime & "')", myMain.myOleConnection)
            cmd1 = New System.Data.OleDb.OleDbCommand("SELECT @@IDENTITY from s3POSEED", myMain.myOleConnection)
            cmd.ExecuteScalar()
            GetSeed = cmd1.ExecuteScalar
            cmd2 = New System.Data.OleDb.OleDbCommand("DELETE FROM s3POSEED where pPOSEED=" & CStr(GetSeed - 1).ToString(), myMain.myOleConnection)
            cmd2.ExecuteScalar()
            GetNewPOSeed = GetSeed
        Catch Myerr As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Generating Purchase Order No.", "Error", False, False)
        End Try
    End Function

    ''' <summary>
    ''' Builds SELECT field FROM table WHERE clause from the raw arguments and returns the first
    ''' row's value through FixNullInt, or 0 when no row matches; SavePO uses it for the staff
    ''' SYSID.
    ''' </summary>
    Private Function GetID(ByRef myField As String, ByRef myTable As String, ByRef myWhere As String) As Long
        'Purpose     : To read any of the typical SYSID fields from the various tables
        Dim rstTemp As New ADODB.Recordset
        Dim sSQL As String
        Dim myID As Long
        sSQL = ""
        myID = 0
        sSQL = "SELECT " & myField & " FROM " & myTable & " WHERE " & myWhere
        rstTemp.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        If rstTemp.RecordCount > 0 Then
            myID = FixNullInt(rstTemp.Fields(myField).Value)
        End If
        rstTemp.Close()
        GetID = myID
    End Function



End Class
