' Gathers the lines of the commercial and retail orders listed for purchasing, passes each
' bought-in line to GetBoughtInItems, and then shows the items and a per-supplier summary from
' which purchase orders are raised. The collated and continuous paths follow the same flow. Each
' one reads order ids from a list view and queries each order's unexploded detail lines. It stores
' the orders that had lines in sCollatedComOrders or sCollatedRetOrders and then redraws a grid
' and a summary list. The generate buttons call SavePO for each ticked summary row, alert the
' purchasing authorisers through SendPOAlert and redraw from the stored order list, so one of the
' gathering routines must have run first. The remaining handlers keep button captions in step with
' ticked rows, enable date pickers, tick rows and reset the screens.
Partial Public Class frmPOCollation1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the commercial (bCom True) or retail (False) collation: each row of myLV holds an
    ''' order reference in its first column, and the detail lines of those orders are passed to
    ''' GetBoughtInItems under iCollatedPOType before the grid myDGView and the matching summary
    ''' list are redrawn.
    ''' </summary>
    Private Sub GetCollatedOrderItems(ByVal myLV As ListView, ByVal myDGView As DataGridView, ByVal bCom As Boolean)
        Dim myItem As ListViewItem
        Dim myOrderID As String
        Dim myRS As New ADODB.Recordset
        Dim strSQL As String = ""
        Dim sCurquery As String

        myOrderID = ""
        sCurquery = ""
        ' The stored order list is cleared before the loop and set again only after it, so an
        ' error part-way leaves an empty list rather than a stale one for the generate buttons.
        If bCom = True Then
            sCollatedComOrders = ""
        Else
            sCollatedRetOrders = ""
        End If

        For Each myItem In myLV.Items

            ' Drops the first two characters of the first column and keeps the rest, so a
            ' reference such as 'AB57' yields '57'.
            myOrderID = Mid$(myItem.SubItems(0).Text, 3, Len(myItem.SubItems(0).Text))

            strSQL = "SELECT s3ORDERDETAIL.SYSID, " & _
                     "s3ORDERDETAIL.sITEM AS STOCKID, " & _
                     "s3ORDERDETAIL.sQTY AS Qty, " & _
                     "s3STOCKDESCRIPTION_1.sOURCODE AS Code, "

            ' HANDING, TAGGED, PONO and Item Notes fall back to '', 'False', '0' and '' when NULL,
            ' so the HANDING value passed on below is never NULL; TYPECODE is cast to int for the
            ' type test.
            strSQL = strSQL + "ISNULL(s3ORDERHANDING.hCODE,'') AS HANDING, " & _
                              "s3ORDERDECOREND.dCODE AS DECCODE, " & _
                              "s3ORDERDECORENDHAND.dCODE AS DECHAND, "
            strSQL = strSQL + "s3STOCKDESCRIPTION.sOURCODE AS HANDLE, " & _
                             "s3STOCKDESCRIPTION_1.sSHORTDESC AS Description, " & _
                             "s3RANGES.rRANGENAME AS RANGE, "
            strSQL = strSQL + "s3COLOURS.cNAME AS CARCASS, " & _
                             "s3STOCKSTRUCTURE.sX AS WIDTH, " & _
                             "s3STOCKSTRUCTURE.sY AS HEIGHT, " & _
                             "s3STOCKSTRUCTURE.sZ AS DEPTH, "

            strSQL = strSQL + "ISNULL(s3STOCKDESCRIPTION_1.sTAGGED,'False') AS TAGGED, " & _
                              "s3STOCKDESCRIPTION_1.sMADEIN AS MADEIN, " & _
                              "CAST(s3STOCKTYPES.sTYPECODE AS int) AS TYPECODE, "
            strSQL = strSQL + "s3RANGES.SYSID AS RANGEID, " & _
                              "ISNULL(s3ORDERDETAIL.sPONO,'0') AS PONO, " & _
                              "ISNULL(s3ORDERDETAIL.sLINENOTES,'') AS [Item Notes] "

            ' The nested join chain ends with the ON that ties the aliased stock description to
            ' the detail item, and the outer joins keep every detail row even when its stock
            ' description, type or other lookups are missing.
            strSQL = strSQL + "FROM s3STOCKTYPES RIGHT OUTER JOIN "
            strSQL = strSQL + "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION_1.sSTOCKTYPE RIGHT OUTER JOIN "
            strSQL = strSQL + "s3ORDERDETAIL LEFT OUTER JOIN "
            strSQL = strSQL + "s3STOCKSTRUCTURE ON s3ORDERDETAIL.sITEM = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN "
            strSQL = strSQL + "s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID LEFT OUTER JOIN "
            strSQL = strSQL + "s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID LEFT OUTER JOIN "
            strSQL = strSQL + "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sHANDLE = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
            strSQL = strSQL + "s3ORDERDECORENDHAND ON s3ORDERDETAIL.sDECORHAND = s3ORDERDECORENDHAND.SYSID LEFT OUTER JOIN "
            strSQL = strSQL + "s3ORDERDECOREND ON s3ORDERDETAIL.sDECOREND = s3ORDERDECOREND.SYSID LEFT OUTER JOIN "
            strSQL = strSQL + "s3ORDERHANDING ON s3ORDERDETAIL.sHANDING = s3ORDERHANDING.SYSID ON s3STOCKDESCRIPTION_1.sSTOCKID = s3ORDERDETAIL.sITEM "

            ' Val turns the reference into a number, so non-numeric text gives 0; lines flagged as
            ' exploded are left out, while a NULL flag counts as not exploded.
            strSQL = strSQL + "WHERE(s3ORDERDETAIL.sORDERID = " & Val(myOrderID).ToString & ") AND ISNULL(sEXPLODED,'False')='False' "
            strSQL = strSQL + "ORDER BY SYSID"
            ' Cursor type 1 (keyset) gives a real RecordCount for the test below; the one
            ' Recordset object is reused for every order, which is why it is closed at the end of
            ' each pass.
            myRS.Open(strSQL, myDad.myConnection, 1, -1)

            ' Only orders that returned at least one line join the comma list; an order with no
            ' qualifying lines still advances the progress bar but is not listed.
            If myRS.RecordCount > 0 Then
                Do While myRS.EOF = False
                    'Get The Suppliers For This Stock Item
                    If myRS.Fields("TYPECODE").Value = "14" Then
                        If Mid(myRS.Fields("CODE").Value, 1, 1) <> "W" Then
                            GetBoughtInItems(myOrderID, bCom, iCollatedPOType, myRS.Fields("SYSID").Value.ToString, myRS.Fields("STOCKID").Value, myRS.Fields("QTY").Value, myRS.Fields("HANDING").Value, myRS.Fields("RANGEID").Value.ToString, False)
                        End If
                    Else
                        GetBoughtInItems(myOrderID, bCom, iCollatedPOType, myRS.Fields("SYSID").Value.ToString, myRS.Fields("STOCKID").Value, myRS.Fields("QTY").Value, myRS.Fields("HANDING").Value, myRS.Fields("RANGEID").Value.ToString, False)
                    End If

                    myRS.MoveNext()
                Loop
                'We have one order so add it to the list
                sCurquery = sCurquery & myOrderID & ","
            End If
            myRS.Close()

            ' pb1 advances once per list row, so its Maximum must already cover the number of rows
            ' in myLV or setting Value throws.
            pb1.Value = pb1.Value + 1
        Next

        ' Removes the trailing comma, so '57,60,' becomes '57,60'; with no orders the list becomes
        ' '0', so the value handed on is never empty.
        If sCurquery = "" Then
            sCurquery = "0"
        Else
            sCurquery = Mid(sCurquery, 1, Len(sCurquery) - 1)
        End If
        ' The final list is stored for the generate buttons, which redraw from it after saving,
        ' and then drives the item grid and the supplier summary together with the caption button
        ' for that side.
        If bCom = True Then
            sCollatedComOrders = sCurquery
            ShowCollatedItems(sCurquery, myDGView)
            ShowCollatedSummary(sCurquery, lviewComSummary, btnGenerateCommercial)
        Else
            sCollatedRetOrders = sCurquery
            ShowCollatedItems(sCurquery, myDGView)
            ShowCollatedSummary(sCurquery, lviewRetSummary, btnGenerateRetail)
        End If
    End Sub
    ''' <summary>
    ''' Follows the same flow as GetCollatedOrderItems for continuous orders: lines go to
    ''' GetBoughtInItems under iContinuousPOType, progress shows on pbContStat, and the display uses
    ''' ShowContinuousItems and the continuous summary lists and buttons. It writes the same
    ''' sCollatedComOrders and sCollatedRetOrders fields, so whichever of the two routines ran last
    ''' decides what the commercial and retail generate buttons redraw with.
    ''' </summary>
    Private Sub GetContinuousOrderItems(ByVal myLV As ListView, ByVal myDGView As DataGridView, ByVal bCom As Boolean)
        Dim myItem As ListViewItem
        Dim myOrderID As String
        Dim myRS As New ADODB.Recordset
        Dim strSQL As String = ""
        Dim sCurquery As String

        myOrderID = ""
        sCurquery = ""
        If bCom = True Then
            sCollatedComOrders = ""
        Else
            sCollatedRetOrders = ""
        End If

        For Each myItem In myLV.Items

            myOrderID = Mid$(myItem.SubItems(0).Text, 3, Len(myItem.SubItems(0).Text))

            strSQL = "SELECT s3ORDERDETAIL.SYSID, " & _
                     "s3ORDERDETAIL.sITEM AS STOCKID, " & _
                     "s3ORDERDETAIL.sQTY AS Qty, " & _
                     "s3STOCKDESCRIPTION_1.sOURCODE AS Code, "

            strSQL = strSQL + "ISNULL(s3ORDERHANDING.hCODE,'') AS HANDING, " & _
                              "s3ORDERDECOREND.dCODE AS DECCODE, " & _
                              "s3ORDERDECORENDHAND.dCODE AS DECHAND, "
            strSQL = strSQL + "s3STOCKDESCRIPTION.sOURCODE AS HANDLE, " & _
                             "s3STOCKDESCRIPTION_1.sSHORTDESC AS Description, " & _
                             "s3RANGES.rRANGENAME AS RANGE, "
            strSQL = strSQL + "s3COLOURS.cNAME AS CARCASS, " & _
                             "s3STOCKSTRUCTURE.sX AS WIDTH, " & _
                             "s3STOCKSTRUCTURE.sY AS HEIGHT, " & _
                             "s3STOCKSTRUCTURE.sZ AS DEPTH, "

            strSQL = strSQL + "ISNULL(s3STOCKDESCRIPTION_1.sTAGGED,'False') AS TAGGED, " & _
                              "s3STOCKDESCRIPTION_1.sMADEIN AS MADEIN, " & _
                              "CAST(s3STOCKTYPES.sTYPECODE AS int) AS TYPECODE, "
            strSQL = strSQL + "s3RANGES.SYSID AS RANGEID, " & _
                              "ISNULL(s3ORDERDETAIL.sPONO,'0') AS PONO, " & _
                              "ISNULL(s3ORDERDETAIL.sLINENOTES,'') AS [Item Notes] "

            strSQL = strSQL + "FROM s3STOCKTYPES RIGHT OUTER JOIN "
            strSQL = strSQL + "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION_1.sSTOCKTYPE RIGHT OUTER JOIN "
            strSQL = strSQL + "s3ORDERDETAIL LEFT OUTER JOIN "
            strSQL = strSQL + "s3STOCKSTRUCTURE ON s3ORDERDETAIL.sITEM = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN "
            strSQL = strSQL + "s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID LEFT OUTER JOIN "
            strSQL = strSQL + "s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID LEFT OUTER JOIN "
            strSQL = strSQL + "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sHANDLE = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
            strSQL = strSQL + "s3ORDERDECORENDHAND ON s3ORDERDETAIL.sDECORHAND = s3ORDERDECORENDHAND.SYSID LEFT OUTER JOIN "
            strSQL = strSQL + "s3ORDERDECOREND ON s3ORDERDETAIL.sDECOREND = s3ORDERDECOREND.SYSID LEFT OUTER JOIN "
            strSQL = strSQL + "s3ORDERHANDING ON s3ORDERDETAIL.sHANDING = s3ORDERHANDING.SYSID ON s3STOCKDESCRIPTION_1.sSTOCKID = s3ORDERDETAIL.sITEM "

            strSQL = strSQL + "WHERE(s3ORDERDETAIL.sORDERID = " & Val(myOrderID).ToString & ") AND ISNULL(sEXPLODED,'False')='False' "
            strSQL = strSQL + "ORDER BY SYSID"
            myRS.Open(strSQL, myDad.myConnection, 1, -1)

            If myRS.RecordCount > 0 Then
                Do While myRS.EOF = False
                    'Get The Suppliers For This Stock Item
                    If myRS.Fields("TYPECODE").Value = "14" Then
                        If Mid(myRS.Fields("CODE").Value, 1, 1) <> "W" Then
                            GetBoughtInItems(myOrderID, bCom, iContinuousPOType, myRS.Fields("SYSID").Value.ToString, myRS.Fields("STOCKID").Value, myRS.Fields("QTY").Value, myRS.Fields("HANDING").Value, myRS.Fields("RANGEID").Value.ToString, False)
                        End If
                    Else
                        GetBoughtInItems(myOrderID, bCom, iContinuousPOType, myRS.Fields("SYSID").Value.ToString, myRS.Fields("STOCKID").Value, myRS.Fields("QTY").Value, myRS.Fields("HANDING").Value, myRS.Fields("RANGEID").Value.ToString, False)
                    End If

                    myRS.MoveNext()
                Loop
                'We have one order so add it to the list
                sCurquery = sCurquery & myOrderID & ","
            End If
            myRS.Close()

            ' As with pb1, the Maximum of pbContStat must cover the number of rows in myLV.
            pbContStat.Value = pbContStat.Value + 1
        Next

        If sCurquery = "" Then
            sCurquery = "0"
        Else
            sCurquery = Mid(sCurquery, 1, Len(sCurquery) - 1)
        End If
        If bCom = True Then
            sCollatedComOrders = sCurquery
            ShowContinuousItems(sCurquery, myDGView)
            ShowCollatedSummary(sCurquery, lvContComSummary, btnContGenerateCom)
        Else
            sCollatedRetOrders = sCurquery
            ShowContinuousItems(sCurquery, myDGView)
            ShowCollatedSummary(sCurquery, lvContRetSummary, btnContGenerateRet)
        End If
    End Sub
    Private Function GroupCollatedCommItems() As Boolean

    End Function
    Private Function GroupCollatedRetItems() As Boolean

    End Function
    Private Sub ShowCollatedComSummary(ByVal myNOITEMSFOUNDS As Boolean, ByVal myCommOutlet As Boolean, ByVal lvCollatedItems As ListView, ByVal lvCollatedSummary As ListView)

    End Sub
    Private Sub ShowCollatedRetSummary(ByVal myNOITEMSFOUNDS As Boolean, ByVal myCommOutlet As Boolean, ByVal lvCollatedItems As ListView, ByVal lvCollatedSummary As ListView)

    End Sub
    ''' <summary>
    ''' Each menu handler passes the factory order list, the tick state to apply and True for
    ''' commercial or False for retail orders to TickItemsByOutlet.
    ''' </summary>
    Private Sub TickAllCommercialOrdersToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TickAllCommercialOrdersToolStripMenuItem.Click
        TickItemsByOutlet(lviewFactOrders, True, True)
    End Sub

    Private Sub UnTickAllCommercialOrdersToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnTickAllCommercialOrdersToolStripMenuItem.Click
        TickItemsByOutlet(lviewFactOrders, False, True)
    End Sub

    Private Sub TickAllRetailOrdersToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TickAllRetailOrdersToolStripMenuItem.Click
        TickItemsByOutlet(lviewFactOrders, True, False)
    End Sub

    Private Sub UnTickAllRetailOrdersToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnTickAllRetailOrdersToolStripMenuItem.Click
        TickItemsByOutlet(lviewFactOrders, False, False)
    End Sub

    ''' <summary>
    ''' Creates purchase orders for the ticked commercial summary rows. It does nothing unless at
    ''' least one row is ticked, it insists on a requested delivery date, and it asks for
    ''' confirmation, where the code treats a cMsgBox result of 1 as Yes.
    ''' </summary>
    Private Sub btnGenerateCommercial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerateCommercial.Click
        If lviewComSummary.CheckedItems.Count > 0 Then
            If chkComDelDate.Checked = True Then
                If cMsgBox("Yes", "No", btnGenerateCommercial.Text & "?", "Please Confirm", False, False) = 1 Then
                    Cursor.Current = Cursors.WaitCursor
                    'We Are Generating A P.O.
                    Dim myItem As ListViewItem = Nothing
                    ' myPONOsCreated is reset here and read back after the loop; for each ticked
                    ' row, the text of column 10 is passed to SavePO, and True as the seventh
                    ' argument marks the commercial side.
                    myPONOsCreated = ""
                    For Each myItem In lviewComSummary.Items
                        If myItem.Checked = True Then
                            'Creating a Purchase Order
                            SavePO(myItem.Index, myItem.SubItems(10).Text, dgColComSuppItems, lviewComSummary, chkComDelDate, dtpComDeldate, True, True, False, False, "")
                        End If
                    Next
                    Cursor.Current = Cursors.Default
                    ' Mid$ from position 2 drops the first character of the collected numbers, so
                    ' ',101,102' becomes '101,102'.
                    myPONOsCreated = Mid$(myPONOsCreated, 2)
                    cMsgBoxOK("Ok", "Purchase Order(s) Created and Awaiting Authorisation." & vbNewLine & "P.O. No's " & myPONOsCreated, "Success", False, False)
                    ' The current user's authorisers are alerted first, and then the grid and
                    ' summary are rebuilt from the stored commercial order list.
                    SendPOAlert(myDad.UserId, "has Created the following PO's(" & myPONOsCreated & ") and are waiting for you to Authorise.")
                    'Now refresh the screens
                    ShowCollatedItems(sCollatedComOrders, dgColComSuppItems)
                    ShowCollatedSummary(sCollatedComOrders, lviewComSummary, btnGenerateCommercial)
                End If
            Else
                cMsgBoxOK("Ok", "You must Request a Delivery Date. If you don't know then estimate at one.", "Date Error", False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Retail counterpart of the commercial handler, using the retail summary, grid and delivery
    ''' date controls, with False as the seventh SavePO argument.
    ''' </summary>
    Private Sub btnGenerateRetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerateRetail.Click
        If lviewRetSummary.CheckedItems.Count > 0 Then
            If chkRetDelDate.Checked = True Then
                If cMsgBox("Yes", "No", btnGenerateRetail.Text & "?", "Please Confirm", False, False) = 1 Then
                    Cursor.Current = Cursors.WaitCursor
                    'We Are Generating A P.O.
                    Dim myItem As ListViewItem = Nothing
                    myPONOsCreated = ""
                    For Each myItem In lviewRetSummary.Items
                        If myItem.Checked = True Then
                            'Creating a Purchase Order
                            SavePO(myItem.Index, myItem.SubItems(10).Text, dgColRetSuppItems, lviewRetSummary, chkRetDelDate, dtpRetDelDate, False, True, False, False, "")
                        End If
                    Next
                    Cursor.Current = Cursors.Default
                    myPONOsCreated = Mid$(myPONOsCreated, 2)
                    cMsgBoxOK("Ok", "Purchase Order(s) Created and Awaiting Authorisation." & vbNewLine & "P.O. No's " & myPONOsCreated, "Success", False, False)
                    SendPOAlert(myDad.UserId, "has Created the following PO's(" & myPONOsCreated & ") and are waiting for you to Authorise.")
                    'Now refresh the screens
                    ShowCollatedItems(sCollatedRetOrders, dgColRetSuppItems)
                    ShowCollatedSummary(sCollatedRetOrders, lviewRetSummary, btnGenerateRetail)
                End If
            Else
                cMsgBoxOK("Ok", "You must Request a Delivery Date. If you don't know then estimate at one.", "Date Error", False, False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Finds every purchasing-authorisation row whose purchasing power belongs to the staff member
    ''' with myUserID. It sends each authoriser (pUSERID) a system alert that starts with that staff
    ''' member's forename and surname. Any error is caught here and shown as one message, so a
    ''' failed alert does not stop the generate handlers that call this.
    ''' </summary>
    Private Sub SendPOAlert(ByVal myUserID As Long, ByVal myText As String)
        Dim myRs As New ADODB.Recordset
        Try
            Dim strSQL As String = ""
            Dim mySecID As Long
            Dim mystrText As String
            ' s3STAFF, reached through the purchasing power, is the staff member who created the
            ' orders and is filtered on USERid; s3STAFF_1 is joined on the authorisation row to
            ' give the authoriser's names.
            strSQL = "SELECT s3PURCHASINGAUTH.pUSERID, s3PURCHASINGAUTH.pPOWERID, " & _
            "s3STAFF.FORENAME, s3STAFF.SURNAME, s3STAFF_1.FORENAME AS AUTHFORENAME, s3STAFF_1.SURNAME AS AUTHSURNAME " & _
            "FROM s3STAFF AS s3STAFF_1 RIGHT OUTER JOIN " & _
            "s3PURCHASINGAUTH ON s3STAFF_1.USERid = s3PURCHASINGAUTH.pUSERID " & _
            "LEFT OUTER JOIN s3STAFF RIGHT OUTER JOIN " & _
            "s3PURCHASINGPOWER ON s3STAFF.STAFFID = s3PURCHASINGPOWER.STAFFID ON " & _
            "s3PURCHASINGAUTH.pPOWERID = s3PURCHASINGPOWER.SYSID WHERE s3STAFF.USERid =" & myUserID.ToString

            myRs.Open(strSQL, myDad.myConnection, 1, -1)
            If myRs.RecordCount > 0 Then
                mystrText = ""
                myRs.MoveFirst()
                Do While myRs.EOF = False
                    mySecID = myRs.Fields("pUSERID").Value
                    mystrText = myRs.Fields("FORENAME").Value + " " + myRs.Fields("SURNAME").Value + " " + myText
                    SystemALERT(myDad, mySecID, mystrText)
                    myRs.MoveNext()
                Loop
            End If
            myRs.Close()
        Catch ex As Exception
            ' Closing only when the recordset is open avoids a second error when the failure
            ' happened before Open or after the normal Close.
            If myRs.State = ADODB.ObjectStateEnum.adStateOpen Then myRs.Close()
            cMsgBoxOK("Ok", "There was an Error sending the System Alert Message.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the screen to its empty state: it hides the order number and notes panels, empties
    ''' the single-supplier, commercial and retail lists and grids, restores the captions to their
    ''' zero-order text and removes every factory order tab page.
    ''' </summary>
    Private Sub ResetAllInfo()
        pOrderNo.Visible = False
        pNotes.Visible = False
        lviewSummary.Items.Clear()
        btGeneratePO.Text = "No Items to Buy"
        lvComOrds.Items.Clear()
        dgColComSuppItems.Rows.Clear()
        lviewComSummary.Items.Clear()
        btnGenerateCommercial.Text = "No Items to Buy"
        lblCommHead.Text = "Commercial Items for (0) Orders"
        lvRetOrds.Items.Clear()
        dgColRetSuppItems.Rows.Clear()
        lviewRetSummary.Items.Clear()
        btnGenerateRetail.Text = "No Items to Buy"
        lblRetHead.Text = "Retail Items for (0) Orders"
        tcFactOrders.TabPages.Clear()
    End Sub
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        If cMsgBox("Yes", "No", "Are you sure you want to Clear all the P.O. Information?", "Confirm Clear", False, False) = 1 Then
            ResetAllInfo()
        End If
    End Sub
    Private Sub lviewSuppItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub lviewSummary_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)
    End Sub
    ''' <summary>
    ''' Sets the check state of each row whose column 11 text equals mySuppID exactly; every row
    ''' needs at least twelve subitems, or SubItems(11) throws.
    ''' </summary>
    Private Sub TickItems(ByVal mylview As ListView, ByVal myTickValue As Boolean, ByVal mySuppID As String)
        Dim iStart As Integer = 0
        Dim iEnd As Integer = 0
        Dim i As Integer = 0

        iEnd = mylview.Items.Count - 1
        For i = iStart To iEnd
            If mylview.Items.Item(i).SubItems(11).Text = mySuppID Then
                mylview.Items.Item(i).Checked = myTickValue
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Rows whose column 1 value is zero or non-numeric cannot stay ticked and are unticked at
    ''' once. For other rows, the caption follows the ticked count: no rows, one row, or the number,
    ''' so 3 gives 'Create 3 P.O.'s for the Suppliers'.
    ''' </summary>
    Private Sub lviewSummary_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs)
        If Val(e.Item.SubItems(1).Text) > 0 Then

            If lviewSummary.CheckedItems.Count < 1 Then
                btGeneratePO.Text = "No Items to Buy"
            End If
            If lviewSummary.CheckedItems.Count = 1 Then
                btGeneratePO.Text = "Create 1 P.O. for the Supplier"
            End If
            If lviewSummary.CheckedItems.Count > 1 Then
                btGeneratePO.Text = "Create " & lviewSummary.CheckedItems.Count.ToString & " P.O.'s for the Suppliers"
            End If
        Else
            ' Unticking raises ItemChecked again, which reaches this branch once more with the row
            ' already unticked, so the caption stays unchanged.
            e.Item.Checked = False
        End If
    End Sub
    Private Sub lviewSummary_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub lviewCommSummary_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)
    End Sub
    ''' <summary>
    ''' Same caption rules as lviewSummary but without the zero-value guard, so any commercial
    ''' summary row can be ticked.
    ''' </summary>
    Private Sub lviewCommSummary_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs)
        If lviewComSummary.CheckedItems.Count < 1 Then
            btnGenerateCommercial.Text = "No Items to Buy"
        End If
        If lviewComSummary.CheckedItems.Count = 1 Then
            btnGenerateCommercial.Text = "Create 1 P.O. for the Supplier"
        End If
        If lviewComSummary.CheckedItems.Count > 1 Then
            btnGenerateCommercial.Text = "Create " & lviewComSummary.CheckedItems.Count.ToString & " P.O.'s for the Suppliers"
        End If
    End Sub
    Private Sub lviewCommSummary_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub lviewCommItems_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)
    End Sub
    Private Sub lviewCommItems_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub
    Private Sub lviewCommItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub lviewRetItems_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)
    End Sub
    Private Sub lviewRetItems_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub
    Private Sub lviewRetItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub lviewRetSummary_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)
    End Sub
    ''' <summary>
    ''' Retail counterpart of the commercial caption handler, driving the retail generate button.
    ''' </summary>
    Private Sub lviewRetSummary_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs)
        If lviewRetSummary.CheckedItems.Count < 1 Then
            btnGenerateRetail.Text = "No Items to Buy"
        End If
        If lviewRetSummary.CheckedItems.Count = 1 Then
            btnGenerateRetail.Text = "Create 1 P.O. for the Supplier"
        End If
        If lviewRetSummary.CheckedItems.Count > 1 Then
            btnGenerateRetail.Text = "Create " & lviewRetSummary.CheckedItems.Count.ToString & " P.O.'s for the Suppliers"
        End If
    End Sub
    Private Sub lviewRetSummary_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Each delivery-date check box enables its date picker only while ticked, and the generate
    ''' handlers require that tick before saving; the box is then passed to ChkChanged.
    ''' </summary>
    Private Sub chkItemDelDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkItemDelDate.CheckedChanged
        dtpItemDelDate.Enabled = chkItemDelDate.Checked
        ChkChanged(sender)
    End Sub

    Private Sub chkComDelDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkComDelDate.CheckedChanged
        dtpComDeldate.Enabled = chkComDelDate.Checked
        ChkChanged(sender)
    End Sub

    Private Sub chkRetDelDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRetDelDate.CheckedChanged
        dtpRetDelDate.Enabled = chkRetDelDate.Checked
        ChkChanged(sender)
    End Sub
    ''' <summary>
    ''' Lists the suppliers set up for a stock item within a range and marks the default supplier
    ''' with X; Val turns non-numeric ids into 0. The three selected columns match the three
    ''' headings passed to ShowLookUp1.
    ''' </summary>
    Private Sub GetMoreSupps(ByVal myListView As ListView, ByVal myRangeID As String, ByVal myStockID As String, ByVal mySumListView As ListView)
        'Build The SQL String 
        Dim sSQL As String = ""
        sSQL = "SELECT s3SUPPLIERS.sCOMPANYNAME, CASE WHEN s3STOCKSUPPS.sDEFAULT = 'True' THEN 'X' ELSE '' END AS DEFSUPP, s3STOCKSUPPS.SYSID AS ID " & _
        "FROM s3STOCKSUPPS LEFT OUTER JOIN s3SUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3SUPPLIERS.SYSID " & _
        "WHERE (sRANGEID = " & Val(myRangeID).ToString & ") AND (sSTOCKID = " & Val(myStockID).ToString & ")"
        ShowLookUp1(sSQL, "Supplier Name,Default,ID", myListView, mySumListView)
    End Sub
    ''' <summary>
    ''' Runs the same query as GetMoreSupps but shows the result through ShowCommLookUp1.
    ''' </summary>
    Private Sub GetMoreCommSupps(ByVal myListView As ListView, ByVal myRangeID As String, ByVal myStockID As String, ByVal mySumListView As ListView)
        'Build The SQL String 
        Dim sSQL As String = ""
        sSQL = "SELECT s3SUPPLIERS.sCOMPANYNAME, CASE WHEN s3STOCKSUPPS.sDEFAULT = 'True' THEN 'X' ELSE '' END AS DEFSUPP, s3STOCKSUPPS.SYSID AS ID " & _
        "FROM s3STOCKSUPPS LEFT OUTER JOIN s3SUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3SUPPLIERS.SYSID " & _
        "WHERE (sRANGEID = " & Val(myRangeID).ToString & ") AND (sSTOCKID = " & Val(myStockID).ToString & ")"
        ShowCommLookUp1(sSQL, "Supplier Name,Default,ID", myListView, mySumListView)
    End Sub
End Class
