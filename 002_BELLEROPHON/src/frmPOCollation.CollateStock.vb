' Collates several ticked factory orders into combined commercial and retail views.
' btnCollate_Click checks the ticked rows, replaces the tab pages with the collated tab and runs
' Collate twice: once for orders whose fourth column reads Commercial, and once for every other
' ticked order. Collate reads each order's lines through a recordset and copies qualifying orders
' into that outlet's collated order list. It then calls SaveTempCollatedPo and the outlet's
' grouping function. The grouping functions merge lines that share item code, supplier code and
' description, summing quantities and keeping the earliest delivery date, and their result drives
' the summary display. The per-outlet arrays are form-level state that each pass resets before
' refilling.
Partial Public Class frmPOCollation
    Inherits System.Windows.Forms.Form

#Region "Variables"

    ''' <summary>
    ''' Allocation lists for the commercial and retail passes. Collate empties the matching one at
    ''' the start of its pass by using ReDim to upper bound -1, which gives a zero-length array.
    ''' </summary>
    Private arrALLOCATEDCOMMITEMS() As ALLOCATEDITEMS
    Private arrALLOCATEDRETITEMS() As ALLOCATEDITEMS

    ''' <summary>
    ''' Commercial lines merged by item code, supplier code and description; GroupCollatedCommItems
    ''' rebuilds it from scratch on every call.
    ''' </summary>
    Private arrCOMMGROUPEDITEMS() As POITEMS

    ''' <summary>
    ''' Retail counterpart of arrCOMMGROUPEDITEMS, rebuilt on every call of GroupCollatedRetItems.
    ''' </summary>
    Private arrRETGROUPEDITEMS() As POITEMS

#End Region

#Region "Collate Stock"


    ''' <summary>
    ''' Collation needs more than one ticked order and no ticked MRP order. Both checks run before
    ''' ClearArrays or any tab change, so a rejected click leaves the form's state as it was.
    ''' </summary>
    Private Sub btnCollate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCollate.Click

        Dim bItemsExistCol As Boolean = False

        ' A row counts as an MRP order when it is ticked and drawn in blue; one such row blocks
        ' the whole collation.
        For Each mySelectedOrd As ListViewItem In lviewFactOrders.Items
            If mySelectedOrd.Checked = True Then
                If mySelectedOrd.ForeColor = Color.Blue Then
                    bItemsExistCol = True
                End If
            End If
        Next

        If bItemsExistCol = True Then
            s3GBCode.cMsgBoxOK("Ok", "You have an MRP order ticked for Collation. MRP orders cannot be collated and have to be done individually.", "Cannot Continue", False, False)

        End If

        If bItemsExistCol = False Then

            ' The test is strictly greater than one, so a single ticked order goes to the error
            ' message below instead of being collated.
            If lviewFactOrders.CheckedItems.Count > 1 Then

                'check one
                If s3GBCode.cMsgBox("Yes", "No", "Please Note that this may take several minutes depending on the number of Orders Ticked for Collation.", "Collate These Orders?", False, False) = 1 Then

                    '*****************************************************
                    'Start the variables for collation. 
                    '*****************************************************
                    ClearArrays()

                    Cursor.Current = Cursors.WaitCursor

                    '*****************************************************
                    'Remove the Logistics Tab Pages 
                    '*****************************************************
                    Dim myTp As TabPage
                    ' Every existing tab page is removed, so the collated tab added next is the
                    ' only one shown.
                    For Each myTp In tcFactOrders.TabPages
                        tcFactOrders.TabPages.Remove(myTp)
                    Next

                    '*****************************************************
                    'Show the Collated Tab Page.
                    '*****************************************************
                    tcFactOrders.TabPages.Add(tpCollated)
                    ' Both generate buttons are enabled as soon as collation starts, before either
                    ' pass has run.
                    btnGenerateCommercial.Enabled = True
                    btnGenerateRetail.Enabled = True
                    tcFactOrders.SelectedTab = tpCollated
                    tcCollated.SelectedTab = tpCommercial


                    '*****************************************************
                    'Carry out the Collation functionality.
                    '*****************************************************
                    myPOType = "COLLATED"

                    ' Centres the progress panel over the commercial items list. The division
                    ' yields a Double that is rounded on assignment; for example, a list 600 wide
                    ' and a panel 200 wide give Left = 300 - 100 = 200.
                    pProgress.Left = (lviewCommItems.Width / 2) - (pProgress.Width / 2)
                    pProgress.Top = (lviewCommItems.Height / 2) - (pProgress.Height / 2)

                    ' Collate advances pb1 once for every row of lviewFactOrders, ticked or not,
                    ' so Maximum equals the full row count and the bar fills exactly on each pass.
                    ' Value is set back to 0 before the retail pass.
                    pb1.Maximum = lviewFactOrders.Items.Count
                    lblProgHead.Text = "Collating Commercial Orders..."
                    pb1.Value = 0
                    pProgress.Visible = True
                    pProgress.Refresh()

                    ' The commercial pass (True) takes only rows whose fourth column is
                    ' Commercial, and the retail pass below takes every other ticked row, so each
                    ' ticked order is handled in exactly one pass.
                    Collate(lviewCommOrds, lviewCommItems, lviewCommSummary, True)

                    ' The count can be lower than the number of ticked commercial orders, because
                    ' Collate lists an order only when its recordset has records and at least one
                    ' line qualifies.
                    lblCommHead.Text = "Commercial Orders (" & lviewCommOrds.Items.Count.ToString & ")"

                    lblProgHead.Text = "Collating Retail Orders..."
                    pb1.Value = 0
                    pProgress.Refresh()

                    Collate(lviewRetOrds, lviewRetItems, lviewRetSummary, False)

                    lblRetHead.Text = "Retail Orders (" & lviewRetOrds.Items.Count.ToString & ")"

                    pProgress.Visible = False

                    Cursor.Current = Cursors.Default

                    ' This message shows whenever the user confirmed, even if a pass listed no
                    ' orders.
                    s3GBCode.cMsgBoxOK("Ok", "The Ticked Orders were Collated.", "Complete", False, False)

                End If

            Else
                s3GBCode.cMsgBoxOK("Ok", "You must Tick more than one Order for you to be able to Collate.", "Collation Error", False, False)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Builds one outlet's collated views. myCommOutLet selects the commercial rows and arrays when
    ''' True and the retail ones otherwise. All three target lists are cleared first, so running it
    ''' again does not pile up rows.
    ''' </summary>
    Private Sub Collate(ByVal lvCollatedOrds As ListView, ByVal lvCollatedItems As ListView, ByVal lvCollatedSummary As ListView, ByVal myCommOutLet As Boolean)
        Dim i As Integer
        Dim lvColadd As ListViewItem
        Dim bOK As Boolean
        Dim strCommercial As String
        Dim strPONos As String
        Dim rsGetCollatedItems As ADODB.Recordset
        Dim j As Integer
        Dim bFirstOrd As Boolean

        ' ReDim to -1 leaves zero-length arrays, so GetUpperBound returns -1 until items are
        ' added.
        If myCommOutLet = True Then
            ReDim arrCOMMPOITEMS(-1)
            ReDim arrALLOCATEDCOMMITEMS(-1)
        Else
            ReDim arrRETPOITEMS(-1)
            ReDim arrALLOCATEDRETITEMS(-1)
        End If

        lvCollatedOrds.Items.Clear()
        lvCollatedItems.Items.Clear()
        lvCollatedSummary.Items.Clear()

        rsGetCollatedItems = New ADODB.Recordset
        strCommercial = "Commercial"
        bOK = False
        strPONos = ""

        For i = 0 To lviewFactOrders.Items.Count - 1

            'get the items on the order then add the BO to the available stock. then increment the allocated stock.
            If lviewFactOrders.Items(i).Checked = True Then
                ' bFirstOrd is set per ticked order, so each factory order is copied into
                ' lvCollatedOrds at most once, however many of its lines qualify.
                bFirstOrd = True
                If myCommOutLet = True Then
                    ' The comparison is exact, so any difference in case or spacing sends the
                    ' order to the retail pass instead.
                    If lviewFactOrders.Items(i).SubItems(3).Text = strCommercial Then

                        ' Mid(..., 3) drops the first two characters of the row text before the
                        ' lookup; for example, "AB1234" gives "1234". GetPONums receives the same
                        ' key.
                        rsGetCollatedItems = GetCollatedItems(Mid(lviewFactOrders.Items(i).Text, 3))
                        rsGetCollatedItems.Open()

                        ' An order whose recordset has no records adds nothing and never appears
                        ' in the collated list.
                        If rsGetCollatedItems.RecordCount > 0 Then

                            strPONos = GetPONums(Mid(lviewFactOrders.Items(i).Text, 3))

                            rsGetCollatedItems.MoveFirst()

                            ' The counted loop plus MoveNext visits each record once, starting
                            ' from the first.
                            For j = 1 To rsGetCollatedItems.RecordCount

                                ' Lines with PONO zero list the order only when
                                ' GetCollatedSuppCodes returns True. A line with any other PONO
                                ' lists the order unconditionally, with the PO number string as an
                                ' extra column.
                                If rsGetCollatedItems.Fields("PONO").Value = 0 Then

                                    ' STOCKID and RANGEID pass through FixNullInt, while QTY,
                                    ' ORDSYSID and HANDING are passed as raw field values.
                                    bOK = GetCollatedSuppCodes(rsGetCollatedItems.Fields("QTY").Value, s3GBCode.FixNullInt(rsGetCollatedItems.Fields("STOCKID").Value), _
                                                              s3GBCode.FixNullInt(rsGetCollatedItems.Fields("RANGEID").Value), _
                                                              lviewFactOrders.Items(i).SubItems(1).Text, myCommOutLet, rsGetCollatedItems.Fields("ORDSYSID").Value, _
                                                              rsGetCollatedItems.Fields("HANDING").Value, 0)

                                    If bOK = True Then
                                        If bFirstOrd = True Then
                                            ' Clone copies the source row and its subitems. The
                                            ' colours are then taken from the target list, so a
                                            ' copy does not keep the source row's colouring.
                                            lvColadd = lviewFactOrders.Items(i).Clone
                                            lvColadd.BackColor = lvCollatedOrds.BackColor
                                            lvColadd.ForeColor = lvCollatedOrds.ForeColor
                                            lvCollatedOrds.Items.Add(lvColadd)
                                            bFirstOrd = False
                                        End If
                                    End If

                                Else
                                    If bFirstOrd = True Then
                                        lvColadd = lviewFactOrders.Items(i).Clone

                                        lvColadd.BackColor = lvCollatedOrds.BackColor
                                        lvColadd.ForeColor = lvCollatedOrds.ForeColor

                                        ' Only this branch appends strPONos, so rows listed
                                        ' through the PONO-zero branch carry one column fewer.
                                        lvColadd.SubItems.Add(strPONos)

                                        lvCollatedOrds.Items.Add(lvColadd)

                                        bFirstOrd = False
                                    End If

                                End If


                                rsGetCollatedItems.MoveNext()

                            Next
                        End If
                        ' Close runs whether or not records were found, since Open was called
                        ' before the count check.
                        rsGetCollatedItems.Close()

                    End If

                Else
                    ' The retail pass takes any ticked row whose fourth column is not exactly
                    ' Commercial, including an empty one.
                    If lviewFactOrders.Items(i).SubItems(3).Text <> strCommercial Then

                        rsGetCollatedItems = GetCollatedItems(Mid(lviewFactOrders.Items(i).Text, 3))
                        rsGetCollatedItems.Open()

                        If rsGetCollatedItems.RecordCount > 0 Then

                            strPONos = GetPONums(Mid(lviewFactOrders.Items(i).Text, 3))

                            rsGetCollatedItems.MoveFirst()

                            ' Same record walk and branching as the commercial pass, with
                            ' myCommOutLet False passed on to GetCollatedSuppCodes.
                            For j = 1 To rsGetCollatedItems.RecordCount

                                If rsGetCollatedItems.Fields("PONO").Value = 0 Then

                                    bOK = GetCollatedSuppCodes(rsGetCollatedItems.Fields("QTY").Value, s3GBCode.FixNullInt(rsGetCollatedItems.Fields("STOCKID").Value), _
                                                               s3GBCode.FixNullInt(rsGetCollatedItems.Fields("RANGEID").Value), _
                                                               lviewFactOrders.Items(i).SubItems(1).Text, myCommOutLet, rsGetCollatedItems.Fields("ORDSYSID").Value, _
                                                               rsGetCollatedItems.Fields("HANDING").Value, 0)

                                    If bOK = True Then
                                        If bFirstOrd = True Then
                                            lvColadd = lviewFactOrders.Items(i).Clone

                                            lvColadd.BackColor = lvCollatedOrds.BackColor
                                            lvColadd.ForeColor = lvCollatedOrds.ForeColor

                                            lvCollatedOrds.Items.Add(lvColadd)
                                            bFirstOrd = False
                                        End If

                                    End If

                                Else
                                    If bFirstOrd = True Then
                                        lvColadd = lviewFactOrders.Items(i).Clone

                                        lvColadd.BackColor = lvCollatedOrds.BackColor
                                        lvColadd.ForeColor = lvCollatedOrds.ForeColor

                                        lvColadd.SubItems.Add(strPONos)

                                        lvCollatedOrds.Items.Add(lvColadd)
                                        bFirstOrd = False
                                    End If
                                End If

                                rsGetCollatedItems.MoveNext()

                            Next

                        End If
                        rsGetCollatedItems.Close()

                    End If

                End If

            End If

            ' The increment sits outside the Checked test, so unticked rows also move the bar,
            ' which keeps it in step with Maximum.
            pb1.Value += 1

            ' The loop holds the UI thread, so the panel is repainted explicitly after every row.
            pProgress.Refresh()

        Next

        ' Runs once, after every ticked order has been processed and before grouping, which reads
        ' arrCOMMPOITEMS or arrRETPOITEMS.
        SaveTempCollatedPo(myCommOutLet)

        'take out the same items an increment the quantities.

        Dim bNoItemsFound As Boolean = False

        'get the Total Number of SC. BO quantities on the orders.

        'display the records from the os table. minus the total number of commercial SC. BO quantities.
        ' this is then the quantity that is available for retail sales.

        If myCommOutLet = True Then
            ' True means the grouping found no lines; that flag and the target lists are passed to
            ' the summary routine.
            bNoItemsFound = GroupCollatedCommItems()

            ShowCollatedComSummary(bNoItemsFound, myCommOutLet, lvCollatedItems, lvCollatedSummary)

        Else
            bNoItemsFound = GroupCollatedRetItems()

            ShowCollatedRetSummary(bNoItemsFound, myCommOutLet, lvCollatedItems, lvCollatedSummary)


        End If


    End Sub


#Region "Collate Grouping"
    ''' <summary>
    ''' Merges arrCOMMPOITEMS lines that share ITEMCODE, SUPPCODE and ITEMDESC into
    ''' arrCOMMGROUPEDITEMS, summing QTY and keeping the earliest DELDATE. It returns True only when
    ''' arrCOMMPOITEMS is empty. In that case the loop never runs and arrCOMMGROUPEDITEMS keeps its
    ''' single default element. For example, lines A qty 2, B qty 1 and A qty 3 give two groups: A
    ''' qty 5 and B qty 1.
    ''' </summary>
    Private Function GroupCollatedCommItems() As Boolean
        'this basically adds up the number of items that have the same itemcode

        'this is done for when the user tries to generate sales orders from the gridgroup, Rather than the actual group.
        ReDim arrCOMMGROUPEDITEMS(0)

        Dim i As Integer
        Dim n As Integer
        Dim dtDelDate As Date
        Dim strItemCode As String = ""
        Dim bNoItemsFound As Boolean
        Dim strTempSuppCode As String = ""
        Dim strTempDesc As String = ""

        n = 0
        i = 0

        bNoItemsFound = True
        ' With an empty source (upper bound -1), the loop body never executes.
        For i = 0 To arrCOMMPOITEMS.GetUpperBound(0)
            Dim bItemFound As Boolean = False

            strItemCode = arrCOMMPOITEMS(i).ITEMCODE
            strTempSuppCode = arrCOMMPOITEMS(i).SUPPCODE
            strTempDesc = arrCOMMPOITEMS(i).ITEMDESC

            dtDelDate = arrCOMMPOITEMS(i).DELDATE

            ' The first line fills slot 0, which ReDim (0) created; here i and 0 are the same
            ' index.
            If i = 0 Then
                bNoItemsFound = False
                ' A group's other fields, such as supplier name, costs and IDs, come from its
                ' first line; later matching lines change only QTY and DELDATE.
                arrCOMMGROUPEDITEMS(i).QTY = arrCOMMPOITEMS(i).QTY
                arrCOMMGROUPEDITEMS(i).ITEMCODE = arrCOMMPOITEMS(i).ITEMCODE
                arrCOMMGROUPEDITEMS(i).ITEMDESC = arrCOMMPOITEMS(i).ITEMDESC
                arrCOMMGROUPEDITEMS(i).SUPPCODE = arrCOMMPOITEMS(i).SUPPCODE
                arrCOMMGROUPEDITEMS(i).SUPPNAME = arrCOMMPOITEMS(i).SUPPNAME
                arrCOMMGROUPEDITEMS(i).LEADTIME = arrCOMMPOITEMS(i).LEADTIME
                arrCOMMGROUPEDITEMS(i).RETCOST = arrCOMMPOITEMS(i).RETCOST
                arrCOMMGROUPEDITEMS(i).COMMCOST = arrCOMMPOITEMS(i).COMMCOST
                arrCOMMGROUPEDITEMS(i).SUPPID = arrCOMMPOITEMS(i).SUPPID
                arrCOMMGROUPEDITEMS(i).DELDATE = arrCOMMPOITEMS(i).DELDATE
                arrCOMMGROUPEDITEMS(i).OURCODE = arrCOMMPOITEMS(i).OURCODE
                arrCOMMGROUPEDITEMS(i).ITEMID = arrCOMMPOITEMS(i).ITEMID

                arrCOMMGROUPEDITEMS(i).MORECHOICES = arrCOMMPOITEMS(i).MORECHOICES
                arrCOMMGROUPEDITEMS(i).RANGEID = arrCOMMPOITEMS(i).RANGEID
                arrCOMMGROUPEDITEMS(i).STOCKID = arrCOMMPOITEMS(i).STOCKID
                arrCOMMGROUPEDITEMS(i).STOCKSUPPID = arrCOMMPOITEMS(i).STOCKSUPPID

            Else

                ' A key is appended only when no group matches it, so at most one group can match.
                ' The scan still runs to the end rather than exiting early.
                For n = 0 To arrCOMMGROUPEDITEMS.GetUpperBound(0)
                    'CHECK WHETHER THE ITEMCODE AND SUPPCODE AND ITEMDESC ALREADY EXISTS
                    If strItemCode = arrCOMMGROUPEDITEMS(n).ITEMCODE And strTempSuppCode = arrCOMMGROUPEDITEMS(n).SUPPCODE And strTempDesc = arrCOMMGROUPEDITEMS(n).ITEMDESC Then
                        ' For a group holding 2 and a line of 3, the group becomes 5.
                        arrCOMMGROUPEDITEMS(n).QTY = arrCOMMGROUPEDITEMS(n).QTY + arrCOMMPOITEMS(i).QTY
                        ' Keeps the earliest date; a group dated day 10 meeting a line dated day 5
                        ' becomes day 5.
                        If dtDelDate < arrCOMMGROUPEDITEMS(n).DELDATE Then
                            arrCOMMGROUPEDITEMS(n).DELDATE = dtDelDate
                        End If
                        bItemFound = True
                    End If
                Next

                ' An unmatched key grows the array by one through ReDim Preserve, so groups stay
                ' in order of first appearance.
                If bItemFound = False Then
                    'ADD THE SUMMARY LINE TO THE ARRAY
                    bNoItemsFound = False
                    Dim p As Integer
                    p = arrCOMMGROUPEDITEMS.GetUpperBound(0) + 1
                    ReDim Preserve arrCOMMGROUPEDITEMS(p)
                    arrCOMMGROUPEDITEMS(p).QTY = arrCOMMPOITEMS(i).QTY
                    arrCOMMGROUPEDITEMS(p).ITEMCODE = arrCOMMPOITEMS(i).ITEMCODE
                    arrCOMMGROUPEDITEMS(p).ITEMDESC = arrCOMMPOITEMS(i).ITEMDESC
                    arrCOMMGROUPEDITEMS(p).SUPPCODE = arrCOMMPOITEMS(i).SUPPCODE
                    arrCOMMGROUPEDITEMS(p).SUPPNAME = arrCOMMPOITEMS(i).SUPPNAME
                    arrCOMMGROUPEDITEMS(p).LEADTIME = arrCOMMPOITEMS(i).LEADTIME
                    arrCOMMGROUPEDITEMS(p).RETCOST = arrCOMMPOITEMS(i).RETCOST
                    arrCOMMGROUPEDITEMS(p).COMMCOST = arrCOMMPOITEMS(i).COMMCOST
                    arrCOMMGROUPEDITEMS(p).SUPPID = arrCOMMPOITEMS(i).SUPPID
                    arrCOMMGROUPEDITEMS(p).DELDATE = arrCOMMPOITEMS(i).DELDATE
                    arrCOMMGROUPEDITEMS(p).OURCODE = arrCOMMPOITEMS(i).OURCODE
                    arrCOMMGROUPEDITEMS(p).ITEMID = arrCOMMPOITEMS(i).ITEMID

                    arrCOMMGROUPEDITEMS(p).MORECHOICES = arrCOMMPOITEMS(i).MORECHOICES
                    arrCOMMGROUPEDITEMS(p).RANGEID = arrCOMMPOITEMS(i).RANGEID
                    arrCOMMGROUPEDITEMS(p).STOCKID = arrCOMMPOITEMS(i).STOCKID
                    arrCOMMGROUPEDITEMS(p).STOCKSUPPID = arrCOMMPOITEMS(i).STOCKSUPPID

                End If

            End If
        Next

        Return bNoItemsFound

    End Function

    ''' <summary>
    ''' Retail counterpart of GroupCollatedCommItems, with the same matching key, summing,
    ''' earliest-date rule and empty-source result, applied to arrRETPOITEMS and arrRETGROUPEDITEMS.
    ''' </summary>
    Private Function GroupCollatedRetItems() As Boolean
        'this basically adds up the number of items that have the same itemcode

        'this is done for when the user tries to generate sales orders from the gridgroup, Rather than the actual group.
        ReDim arrRETGROUPEDITEMS(0)

        Dim i As Integer
        Dim n As Integer
        Dim dtDelDate As Date
        Dim strItemCode As String = ""
        Dim bNoItemsFound As Boolean
        Dim strTempSuppCode As String = ""
        Dim strTempDesc As String = ""

        n = 0
        i = 0

        bNoItemsFound = True
        ' With an empty arrRETPOITEMS, the loop body never executes and the function returns True.
        For i = 0 To arrRETPOITEMS.GetUpperBound(0)
            Dim bItemFound As Boolean = False

            strItemCode = arrRETPOITEMS(i).ITEMCODE
            strTempSuppCode = arrRETPOITEMS(i).SUPPCODE
            strTempDesc = arrRETPOITEMS(i).ITEMDESC

            dtDelDate = arrRETPOITEMS(i).DELDATE

            ' The first line fills slot 0 from ReDim (0); its other fields stay as they were set
            ' from this line.
            If i = 0 Then
                bNoItemsFound = False
                arrRETGROUPEDITEMS(i).QTY = arrRETPOITEMS(i).QTY
                arrRETGROUPEDITEMS(i).ITEMCODE = arrRETPOITEMS(i).ITEMCODE
                arrRETGROUPEDITEMS(i).ITEMDESC = arrRETPOITEMS(i).ITEMDESC
                arrRETGROUPEDITEMS(i).SUPPCODE = arrRETPOITEMS(i).SUPPCODE
                arrRETGROUPEDITEMS(i).SUPPNAME = arrRETPOITEMS(i).SUPPNAME
                arrRETGROUPEDITEMS(i).LEADTIME = arrRETPOITEMS(i).LEADTIME
                arrRETGROUPEDITEMS(i).RETCOST = arrRETPOITEMS(i).RETCOST
                arrRETGROUPEDITEMS(i).COMMCOST = arrRETPOITEMS(i).COMMCOST
                arrRETGROUPEDITEMS(i).SUPPID = arrRETPOITEMS(i).SUPPID
                arrRETGROUPEDITEMS(i).DELDATE = arrRETPOITEMS(i).DELDATE
                arrRETGROUPEDITEMS(i).OURCODE = arrRETPOITEMS(i).OURCODE
                arrRETGROUPEDITEMS(i).ITEMID = arrRETPOITEMS(i).ITEMID

                arrRETGROUPEDITEMS(i).MORECHOICES = arrRETPOITEMS(i).MORECHOICES
                arrRETGROUPEDITEMS(i).RANGEID = arrRETPOITEMS(i).RANGEID
                arrRETGROUPEDITEMS(i).STOCKID = arrRETPOITEMS(i).STOCKID
                arrRETGROUPEDITEMS(i).STOCKSUPPID = arrRETPOITEMS(i).STOCKSUPPID

            Else

                ' Only one group can match, because a key is appended solely when this scan finds
                ' none.
                For n = 0 To arrRETGROUPEDITEMS.GetUpperBound(0)
                    'CHECK WHETHER THE ITEMCODE AND SUPPCODE AND ITEMDESC ALREADY EXISTS
                    If strItemCode = arrRETGROUPEDITEMS(n).ITEMCODE And strTempSuppCode = arrRETGROUPEDITEMS(n).SUPPCODE And strTempDesc = arrRETGROUPEDITEMS(n).ITEMDESC Then
                        arrRETGROUPEDITEMS(n).QTY = arrRETGROUPEDITEMS(n).QTY + arrRETPOITEMS(i).QTY
                        ' Replaces the group's date only with an earlier one, so the group ends up
                        ' with the earliest date among its lines.
                        If dtDelDate < arrRETGROUPEDITEMS(n).DELDATE Then
                            arrRETGROUPEDITEMS(n).DELDATE = dtDelDate
                        End If
                        bItemFound = True
                    End If
                Next

                ' A new key is appended at upper bound + 1, keeping groups in order of first
                ' appearance.
                If bItemFound = False Then
                    'ADD THE SUMMARY LINE TO THE ARRAY
                    bNoItemsFound = False
                    Dim p As Integer
                    p = arrRETGROUPEDITEMS.GetUpperBound(0) + 1
                    ReDim Preserve arrRETGROUPEDITEMS(p)
                    arrRETGROUPEDITEMS(p).QTY = arrRETPOITEMS(i).QTY
                    arrRETGROUPEDITEMS(p).ITEMCODE = arrRETPOITEMS(i).ITEMCODE
                    arrRETGROUPEDITEMS(p).ITEMDESC = arrRETPOITEMS(i).ITEMDESC
                    arrRETGROUPEDITEMS(p).SUPPCODE = arrRETPOITEMS(i).SUPPCODE
                    arrRETGROUPEDITEMS(p).SUPPNAME = arrRETPOITEMS(i).SUPPNAME
                    arrRETGROUPEDITEMS(p).LEADTIME = arrRETPOITEMS(i).LEADTIME
                    arrRETGROUPEDITEMS(p).RETCOST = arrRETPOITEMS(i).RETCOST
                    arrRETGROUPEDITEMS(p).COMMCOST = arrRETPOITEMS(i).COMMCOST
                    arrRETGROUPEDITEMS(p).SUPPID = arrRETPOITEMS(i).SUPPID
                    arrRETGROUPEDITEMS(p).DELDATE = arrRETPOITEMS(i).DELDATE
                    arrRETGROUPEDITEMS(p).OURCODE = arrRETPOITEMS(i).OURCODE
                    arrRETGROUPEDITEMS(p).ITEMID = arrRETPOITEMS(i).ITEMID

                    arrRETGROUPEDITEMS(p).MORECHOICES = arrRETPOITEMS(i).MORECHOICES
                    arrRETGROUPEDITEMS(p).RANGEID = arrRETPOITEMS(i).RANGEID
                    arrRETGROUPEDITEMS(p).STOCKID = arrRETPOITEMS(i).STOCKID
                    arrRETGROUPEDITEMS(p).STOCKSUPPID = arrRETPOITEMS(i).STOCKSUPPID

                End If

            End If
        Next

        Return bNoItemsFound

    End Function
#End Region


#End Region

#Region "Designer Variables"

    Friend WithEvents lviewCommOrds As System.Windows.Forms.ListView
    Friend WithEvents lblCommHead As System.Windows.Forms.Label
    Friend WithEvents lviewCommSummary As System.Windows.Forms.ListView
    Friend WithEvents lviewRetOrds As System.Windows.Forms.ListView
    Friend WithEvents lblRetHead As System.Windows.Forms.Label
    Friend WithEvents lviewRetSummary As System.Windows.Forms.ListView
    Friend WithEvents lviewRetItems As System.Windows.Forms.ListView
    ''' <summary>
    ''' Panel holding lblProgHead and pb1; it is centred over lviewCommItems and shown only while
    ''' both passes run.
    ''' </summary>
    Friend WithEvents pProgress As System.Windows.Forms.Panel
    Friend WithEvents lblProgHead As System.Windows.Forms.Label
    Friend WithEvents pb1 As System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' Enabled at the start of a collation run in btnCollate_Click.
    ''' </summary>
    Friend WithEvents btnGenerateCommercial As System.Windows.Forms.Button
    Friend WithEvents btnGenerateRetail As System.Windows.Forms.Button
#End Region

End Class
