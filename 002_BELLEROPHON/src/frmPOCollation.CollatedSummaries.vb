' Builds the two collated purchase-order views, item list and supplier summary, for either
' commercial or retail grouped items. The first pass runs each grouped item's quantity through
' CheckStockQty, writes the result back into its QTY, records an allocation for items not yet on a
' PO, adds net, VAT and gross values to running totals, and adds a row to the item list. Later
' passes group the items by supplier name, sum each supplier's quantity and cost, and add one
' summary row per supplier with a min-spend status. Last, the caption of the matching generate
' button is set from the summary row count. Those later passes read the QTY written back by the
' first pass, so the passes must run in this order.
Imports ADODB
Partial Public Class frmPOCollation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Distinct suppliers of the commercial grouped items, with their summed QTY and TOTAL.
    ''' ShowCollatedComSummary rebuilds it with ReDim on each run, and it stays filled at form level
    ''' after the method returns.
    ''' </summary>
    Dim arrCOMMSUPPLIERS() As SUPPLIERS
    ''' <summary>
    ''' Distinct suppliers of the retail grouped items, with their summed QTY and TOTAL.
    ''' ShowCollatedRetSummary rebuilds it on each run in the same way as the commercial list.
    ''' </summary>
    Dim arrRETSUPPLIERS() As SUPPLIERS

    ''' <summary>
    ''' Fills lvCollatedItems and lvCollatedSummary from arrCOMMGROUPEDITEMS and sets a button
    ''' caption. myCommOutlet chooses both the cost column, COMMCOST or RETCOST, and the button,
    ''' commercial or retail. Allocations are always marked COMMOUTLET = True. Neither list is
    ''' cleared here, so rows are appended to whatever the lists already hold.
    ''' </summary>
    Private Sub ShowCollatedComSummary(ByVal myNOITEMSFOUNDS As Boolean, ByVal myCommOutlet As Boolean, ByVal lvCollatedItems As ListView, ByVal lvCollatedSummary As ListView)
        Dim myTotal As Double = 0
        Dim myQty As Integer = 0
        Dim myVatTotal As Double = 0
        Dim loopint As Integer = 0
        Dim loopint2 As Integer = 0
        Dim myLineQty As Integer
        Dim myStockQTY As Integer
        Dim myOnOrd As Integer
        Dim myLineVal As Double
        Dim myLineValVAT As Double
        Dim myNEWITEM As ListViewItem
        Dim myLeadText As Color
        Dim mysupplier As String
        Dim myfound As Boolean
        Dim inew As Integer
        Dim mySummaryItem As ListViewItem
        Dim myItemVATTotal As Double
        Dim myMinSpend As Double
        If myNOITEMSFOUNDS = False Then
            For loopint = 0 To arrCOMMGROUPEDITEMS.GetUpperBound(0)
                myLineVal = 0
                myLineValVAT = 0
                ' The grouped quantity is rounded up to a whole number before the stock check, and
                ' this rounded value is kept in myLineQty as the requested amount.
                myStockQTY = RoundUp(arrCOMMGROUPEDITEMS(loopint).QTY)
                myOnOrd = 0
                myLineQty = myStockQTY
                ' CheckStockQty returns the quantity still to buy for this stock line. From here
                ' on the item's QTY holds that checked value, and the supplier passes below use
                ' it.
                myStockQTY = CheckStockQty(myStockQTY, arrCOMMGROUPEDITEMS(loopint).STOCKID, arrCOMMGROUPEDITEMS(loopint).RANGEID, arrCOMMGROUPEDITEMS(loopint).ITEMID, arrCOMMGROUPEDITEMS(loopint).STOCKSUPPID)
                arrCOMMGROUPEDITEMS(loopint).QTY = myStockQTY
                myOnOrd = myStockQTY
                ' Only items not yet on a PO (PONO = 0) are recorded as allocations. Each record
                ' stores the requested quantity in QTY and the checked quantity in ONORD. For
                ' example, a request of 10 that the check cuts to 4 gives QTY 10 and ONORD 4.
                If arrCOMMGROUPEDITEMS(loopint).PONO = 0 Then
                    ' GetUpperBound is called on the allocation array, so it must already be
                    ' dimensioned before this runs. Each allocation grows the array by one slot at
                    ' the end and keeps the existing slots.
                    ReDim Preserve arrALLOCATEDCOMMITEMS(arrALLOCATEDCOMMITEMS.GetUpperBound(0) + 1)
                    arrALLOCATEDCOMMITEMS(arrALLOCATEDCOMMITEMS.GetUpperBound(0)).STOCKID = arrCOMMGROUPEDITEMS(loopint).STOCKID
                    arrALLOCATEDCOMMITEMS(arrALLOCATEDCOMMITEMS.GetUpperBound(0)).RANGEID = arrCOMMGROUPEDITEMS(loopint).RANGEID
                    arrALLOCATEDCOMMITEMS(arrALLOCATEDCOMMITEMS.GetUpperBound(0)).QTY = myLineQty
                    arrALLOCATEDCOMMITEMS(arrALLOCATEDCOMMITEMS.GetUpperBound(0)).COMMOUTLET = True
                    arrALLOCATEDCOMMITEMS(arrALLOCATEDCOMMITEMS.GetUpperBound(0)).ONORD = myOnOrd
                End If

                ' VAT is the net value divided by 100 times myVATVal, so myVATVal is a percentage.
                ' For example, 3 units at a COMMCOST of 10.50 give a net of 31.50, and at a rate
                ' of 20 that gives VAT 6.30 and gross 37.80. The running totals take every item,
                ' including those with no quantity left.
                If myCommOutlet = True Then
                    myLineVal = myStockQTY * arrCOMMGROUPEDITEMS(loopint).COMMCOST
                    myTotal = myTotal + myLineVal
                    myQty = myQty + myStockQTY
                    myLineValVAT = (myLineVal / 100) * myVATVal
                    myVatTotal = myVatTotal + myLineValVAT
                Else
                    myLineVal = myStockQTY * arrCOMMGROUPEDITEMS(loopint).RETCOST
                    myTotal = myTotal + myLineVal
                    myQty = myQty + myStockQTY
                    myLineValVAT = (myLineVal / 100) * myVATVal
                    myVatTotal = myVatTotal + myLineValVAT
                End If
                ' Only items with a positive checked quantity get a row, so items the stock check
                ' reduced to zero are added to the totals but are not listed.
                If myStockQTY > 0 Then
                    myNEWITEM = New ListViewItem(myStockQTY)
                    ' The row turns red when the delivery date is fewer days away than the item's
                    ' lead time. For example, a delivery date 5 days from now with a lead time of
                    ' 7 gives 5 < 7, so red. A gap of 7 or more gives green.
                    If DateDiff(DateInterval.Day, Now, arrCOMMGROUPEDITEMS(loopint).DELDATE) < arrCOMMGROUPEDITEMS(loopint).LEADTIME Then
                        myLeadText = Color.Red
                    Else
                        myLeadText = Color.Green
                    End If
                    ' MORECHOICES items are shown in bold. The bold font is built from
                    ' lviewSuppItems' font, not from the target list's font.
                    If arrCOMMGROUPEDITEMS(loopint).MORECHOICES = True Then
                        myNEWITEM.Font = New Font(lviewSuppItems.Font, FontStyle.Bold)
                    End If
                    myNEWITEM.ForeColor = myLeadText
                    ' The order of the sub-items fixes the column of each value. After the
                    ' quantity come code, description, supplier code and name, lead time, both
                    ' unit costs, net, VAT and gross, SUPPID, a blank, OURCODE, ITEMID, RANGEID
                    ' and STOCKID.
                    myNEWITEM.SubItems.Add(arrCOMMGROUPEDITEMS(loopint).ITEMCODE)
                    myNEWITEM.SubItems.Add(arrCOMMGROUPEDITEMS(loopint).ITEMDESC)
                    myNEWITEM.SubItems.Add(arrCOMMGROUPEDITEMS(loopint).SUPPCODE)
                    myNEWITEM.SubItems.Add(arrCOMMGROUPEDITEMS(loopint).SUPPNAME)
                    myNEWITEM.SubItems.Add(arrCOMMGROUPEDITEMS(loopint).LEADTIME)
                    myNEWITEM.SubItems.Add(Format(arrCOMMGROUPEDITEMS(loopint).RETCOST, "0.00"))
                    myNEWITEM.SubItems.Add(Format(arrCOMMGROUPEDITEMS(loopint).COMMCOST, "0.00"))
                    myNEWITEM.SubItems.Add(Format(myLineVal, "0.00"))
                    myNEWITEM.SubItems.Add(Format(myLineValVAT, "0.00"))
                    myNEWITEM.SubItems.Add(Format(myLineVal + myLineValVAT, "0.00"))
                    myNEWITEM.SubItems.Add(arrCOMMGROUPEDITEMS(loopint).SUPPID)
                    myNEWITEM.SubItems.Add("")
                    myNEWITEM.SubItems.Add(arrCOMMGROUPEDITEMS(loopint).OURCODE)
                    myNEWITEM.SubItems.Add(arrCOMMGROUPEDITEMS(loopint).ITEMID)
                    myNEWITEM.SubItems.Add(arrCOMMGROUPEDITEMS(loopint).RANGEID)
                    myNEWITEM.SubItems.Add(arrCOMMGROUPEDITEMS(loopint).STOCKID)
                    ' Every listed row starts ticked.
                    myNEWITEM.Checked = True
                    lvCollatedItems.Items.AddRange(New ListViewItem() {myNEWITEM})
                End If
            Next
        End If
        If myNOITEMSFOUNDS = False Then
            mysupplier = ""
            ' ReDim without Preserve starts a fresh list with one empty element, so QTY and TOTAL
            ' begin at zero on each run.
            ReDim arrCOMMSUPPLIERS(0)
            For loopint = 0 To arrCOMMGROUPEDITEMS.GetUpperBound(0)
                ' Only items whose checked QTY is still positive bring their supplier into the
                ' list.
                If arrCOMMGROUPEDITEMS(loopint).QTY > 0 Then
                    myfound = False
                    ' Element 0 is filled only when the first grouped item has a positive
                    ' quantity. Otherwise element 0 keeps an empty name and zero QTY, later
                    ' suppliers are appended after it, and the summary loop skips it.
                    If loopint = 0 Then
                        arrCOMMSUPPLIERS(loopint).SUPPNAME = arrCOMMGROUPEDITEMS(loopint).SUPPNAME
                        arrCOMMSUPPLIERS(loopint).SUPPID = arrCOMMGROUPEDITEMS(loopint).SUPPID
                        mysupplier = arrCOMMGROUPEDITEMS(loopint).SUPPNAME
                    Else
                        ' Suppliers are matched by name, not by SUPPID. An item from the same
                        ' supplier as the last one appended skips the search. Any other name is
                        ' appended only if the linear search does not find it.
                        If mysupplier <> arrCOMMGROUPEDITEMS(loopint).SUPPNAME Then
                            For loopint2 = 0 To arrCOMMSUPPLIERS.GetUpperBound(0)
                                If arrCOMMSUPPLIERS(loopint2).SUPPNAME = arrCOMMGROUPEDITEMS(loopint).SUPPNAME Then myfound = True
                            Next
                            If myfound = False Then
                                inew = arrCOMMSUPPLIERS.GetUpperBound(0) + 1
                                ReDim Preserve arrCOMMSUPPLIERS(inew)
                                arrCOMMSUPPLIERS(inew).SUPPNAME = arrCOMMGROUPEDITEMS(loopint).SUPPNAME
                                arrCOMMSUPPLIERS(inew).SUPPID = arrCOMMGROUPEDITEMS(loopint).SUPPID
                                mysupplier = arrCOMMGROUPEDITEMS(loopint).SUPPNAME
                            End If
                        End If
                    End If
                End If
            Next
            ' For each supplier, this pass adds up the rounded quantity and cost of every matching
            ' item with a positive quantity. For example, 2 units at 5.00 plus 4 units at 1.25
            ' give a QTY of 6 and a TOTAL of 15.00.
            For loopint = 0 To arrCOMMSUPPLIERS.GetUpperBound(0)
                mysupplier = arrCOMMSUPPLIERS(loopint).SUPPNAME
                For loopint2 = 0 To arrCOMMGROUPEDITEMS.GetUpperBound(0)
                    If mysupplier = arrCOMMGROUPEDITEMS(loopint2).SUPPNAME Then
                        If arrCOMMGROUPEDITEMS(loopint2).QTY > 0 Then
                            ' The supplier QTY starts at zero after the ReDim above, so rounding
                            ' it up on each addition keeps the running sum whole.
                            arrCOMMSUPPLIERS(loopint).QTY = RoundUp(arrCOMMSUPPLIERS(loopint).QTY) + RoundUp(arrCOMMGROUPEDITEMS(loopint2).QTY)
                            If myCommOutlet = True Then
                                arrCOMMSUPPLIERS(loopint).TOTAL = arrCOMMSUPPLIERS(loopint).TOTAL + (RoundUp(arrCOMMGROUPEDITEMS(loopint2).QTY) * arrCOMMGROUPEDITEMS(loopint2).COMMCOST)
                            Else
                                arrCOMMSUPPLIERS(loopint).TOTAL = arrCOMMSUPPLIERS(loopint).TOTAL + (RoundUp(arrCOMMGROUPEDITEMS(loopint2).QTY) * arrCOMMGROUPEDITEMS(loopint2).RETCOST)
                            End If
                        End If
                    End If
                Next
            Next
            Dim myTotalsShown As Boolean = False
            ' Each supplier with a positive summed quantity becomes one summary row, showing name,
            ' quantity, net, VAT and gross, followed by the total block, SUPPID and a min-spend
            ' status. Suppliers with zero quantity, such as an empty element 0, are skipped.
            For loopint = 0 To arrCOMMSUPPLIERS.GetUpperBound(0)
                mySummaryItem = New ListViewItem(arrCOMMSUPPLIERS(loopint).SUPPNAME)
                myItemVATTotal = 0
                If arrCOMMSUPPLIERS(loopint).QTY > 0 Then
                    mySummaryItem.SubItems.Add(arrCOMMSUPPLIERS(loopint).QTY)
                    mySummaryItem.SubItems.Add(Format(arrCOMMSUPPLIERS(loopint).TOTAL, "0.00"))
                    myItemVATTotal = (arrCOMMSUPPLIERS(loopint).TOTAL / 100) * myVATVal
                    mySummaryItem.SubItems.Add(Format(myItemVATTotal, "0.00"))
                    mySummaryItem.SubItems.Add(Format(arrCOMMSUPPLIERS(loopint).TOTAL + myItemVATTotal, "0.00"))
                    ' The quantity and money totals for the whole list are written only onto the
                    ' first row added. Other rows get blanks in those places so SUPPID stays in the
                    ' same column on every row.
                    If myTotalsShown = False Then
                        myTotalsShown = True
                        mySummaryItem.SubItems.Add("")
                        mySummaryItem.SubItems.Add(CStr(myQty))
                        mySummaryItem.SubItems.Add(Format(myTotal, "0.00"))
                        mySummaryItem.SubItems.Add(Format(myVatTotal, "0.00"))
                        mySummaryItem.SubItems.Add(Format(myTotal + myVatTotal, "0.00"))
                        mySummaryItem.SubItems.Add(arrCOMMSUPPLIERS(loopint).SUPPID)
                    Else
                        mySummaryItem.SubItems.Add("")
                        mySummaryItem.SubItems.Add("")
                        mySummaryItem.SubItems.Add("")
                        mySummaryItem.SubItems.Add("")
                        mySummaryItem.SubItems.Add("")
                        mySummaryItem.SubItems.Add(arrCOMMSUPPLIERS(loopint).SUPPID)
                    End If
                    ' A min spend of 0 from GetSupplierMinSpend means no limit. Otherwise the
                    ' minimum is checked against the supplier's gross total, VAT included. For
                    ' example, a minimum of 100 against a net of 80 at a rate of 20 gives 96,
                    ' which is below the minimum, so the row is red.
                    myMinSpend = GetSupplierMinSpend(arrCOMMSUPPLIERS(loopint).SUPPID.ToString)
                    If myMinSpend <> 0 Then
                        If myMinSpend > arrCOMMSUPPLIERS(loopint).TOTAL + myItemVATTotal Then
                            mySummaryItem.SubItems.Add("Below Min Spend")
                            mySummaryItem.BackColor = Color.Red
                        Else
                            mySummaryItem.SubItems.Add("Ok")
                            mySummaryItem.BackColor = Color.Green
                        End If
                    Else
                        mySummaryItem.SubItems.Add("No Limit")
                        mySummaryItem.BackColor = Color.Green
                    End If
                    mySummaryItem.Checked = True
                    lvCollatedSummary.Items.AddRange(New ListViewItem() {mySummaryItem})
                End If
            Next
            ' The caption depends on how many summary rows the list holds, one PO per row, and
            ' myCommOutlet chooses which button gets it. Rows already in the list before this call
            ' are counted too.
            If myCommOutlet = True Then
                If lvCollatedSummary.Items.Count < 1 Then
                    btnGenerateCommercial.Text = "No Items to Buy"
                End If
                If lvCollatedSummary.Items.Count = 1 Then
                    btnGenerateCommercial.Text = "Create " & lvCollatedSummary.Items.Count.ToString & " P.O. for the Supplier"
                End If
                If lvCollatedSummary.Items.Count > 1 Then
                    btnGenerateCommercial.Text = "Create " & lvCollatedSummary.Items.Count.ToString & " P.O.'s for the Suppliers"
                End If
            Else
                If lvCollatedSummary.Items.Count < 1 Then
                    btnGenerateRetail.Text = "No Items to Buy"
                End If
                If lvCollatedSummary.Items.Count = 1 Then
                    btnGenerateRetail.Text = "Create " & lvCollatedSummary.Items.Count.ToString & " P.O. for the Supplier"
                End If
                If lvCollatedSummary.Items.Count > 1 Then
                    btnGenerateRetail.Text = "Create " & lvCollatedSummary.Items.Count.ToString & " P.O.'s for the Suppliers"
                End If
            End If
        Else
            ' When no items were found, neither list is touched and no allocations are recorded;
            ' only the button caption changes.
            If myCommOutlet = True Then
                btnGenerateCommercial.Text = "No Items to Buy"
            Else
                btnGenerateRetail.Text = "No Items to Buy"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Does the same work as ShowCollatedComSummary, but for arrRETGROUPEDITEMS,
    ''' arrALLOCATEDRETITEMS and arrRETSUPPLIERS, and it marks allocations COMMOUTLET = False. As in
    ''' the commercial routine, the cost column and the button still follow myCommOutlet, not the
    ''' retail arrays.
    ''' </summary>
    Private Sub ShowCollatedRetSummary(ByVal myNOITEMSFOUNDS As Boolean, ByVal myCommOutlet As Boolean, ByVal lvCollatedItems As ListView, ByVal lvCollatedSummary As ListView)
        Dim myTotal As Double = 0
        Dim myQty As Integer = 0
        Dim myVatTotal As Double = 0
        Dim loopint As Integer = 0
        Dim loopint2 As Integer = 0
        Dim myLineQty As Integer
        Dim myStockQTY As Integer
        Dim myOnOrd As Integer
        Dim myLineVal As Double
        Dim myLineValVAT As Double
        Dim myNEWITEM As ListViewItem
        Dim myLeadText As Color
        Dim mysupplier As String
        Dim myfound As Boolean
        Dim inew As Integer
        Dim mySummaryItem As ListViewItem
        Dim myItemVATTotal As Double
        Dim myMinSpend As Double
        If myNOITEMSFOUNDS = False Then
            For loopint = 0 To arrRETGROUPEDITEMS.GetUpperBound(0)
                myLineVal = 0
                myLineValVAT = 0
                ' The rounded request is kept in myLineQty, and the checked quantity then replaces
                ' the item's QTY, which the supplier passes below read.
                myStockQTY = RoundUp(arrRETGROUPEDITEMS(loopint).QTY)
                myOnOrd = 0
                myLineQty = myStockQTY
                myStockQTY = CheckStockQty(myStockQTY, arrRETGROUPEDITEMS(loopint).STOCKID, arrRETGROUPEDITEMS(loopint).RANGEID, arrRETGROUPEDITEMS(loopint).ITEMID, arrRETGROUPEDITEMS(loopint).STOCKSUPPID)
                arrRETGROUPEDITEMS(loopint).QTY = myStockQTY
                myOnOrd = myStockQTY
                ' For an item not yet on a PO, the requested and checked quantities are recorded
                ' separately. For example, a request of 6 with 6 still needed gives QTY 6 and
                ' ONORD 6.
                If arrRETGROUPEDITEMS(loopint).PONO = 0 Then
                    ReDim Preserve arrALLOCATEDRETITEMS(arrALLOCATEDRETITEMS.GetUpperBound(0) + 1)
                    arrALLOCATEDRETITEMS(arrALLOCATEDRETITEMS.GetUpperBound(0)).STOCKID = arrRETGROUPEDITEMS(loopint).STOCKID
                    arrALLOCATEDRETITEMS(arrALLOCATEDRETITEMS.GetUpperBound(0)).RANGEID = arrRETGROUPEDITEMS(loopint).RANGEID
                    arrALLOCATEDRETITEMS(arrALLOCATEDRETITEMS.GetUpperBound(0)).QTY = myLineQty
                    arrALLOCATEDRETITEMS(arrALLOCATEDRETITEMS.GetUpperBound(0)).COMMOUTLET = False
                    arrALLOCATEDRETITEMS(arrALLOCATEDRETITEMS.GetUpperBound(0)).ONORD = myOnOrd
                End If
                If myCommOutlet = True Then
                    myLineVal = myStockQTY * arrRETGROUPEDITEMS(loopint).COMMCOST
                    myTotal = myTotal + myLineVal
                    myQty = myQty + myStockQTY
                    myLineValVAT = (myLineVal / 100) * myVATVal
                    myVatTotal = myVatTotal + myLineValVAT
                Else
                    myLineVal = myStockQTY * arrRETGROUPEDITEMS(loopint).RETCOST
                    myTotal = myTotal + myLineVal
                    myQty = myQty + myStockQTY
                    myLineValVAT = (myLineVal / 100) * myVATVal
                    myVatTotal = myVatTotal + myLineValVAT
                End If
                If myStockQTY > 0 Then
                    myNEWITEM = New ListViewItem(myStockQTY)
                    ' The same lead-time test as above. For example, a delivery date 10 days away
                    ' with a lead time of 3 gives green.
                    If DateDiff(DateInterval.Day, Now, arrRETGROUPEDITEMS(loopint).DELDATE) < arrRETGROUPEDITEMS(loopint).LEADTIME Then
                        myLeadText = Color.Red
                    Else
                        myLeadText = Color.Green
                    End If
                    If arrRETGROUPEDITEMS(loopint).MORECHOICES = True Then
                        myNEWITEM.Font = New Font(lviewSuppItems.Font, FontStyle.Bold)
                    End If
                    myNEWITEM.ForeColor = myLeadText
                    myNEWITEM.SubItems.Add(arrRETGROUPEDITEMS(loopint).ITEMCODE)
                    myNEWITEM.SubItems.Add(arrRETGROUPEDITEMS(loopint).ITEMDESC)
                    myNEWITEM.SubItems.Add(arrRETGROUPEDITEMS(loopint).SUPPCODE)
                    myNEWITEM.SubItems.Add(arrRETGROUPEDITEMS(loopint).SUPPNAME)
                    myNEWITEM.SubItems.Add(arrRETGROUPEDITEMS(loopint).LEADTIME)
                    myNEWITEM.SubItems.Add(Format(arrRETGROUPEDITEMS(loopint).RETCOST, "0.00"))
                    myNEWITEM.SubItems.Add(Format(arrRETGROUPEDITEMS(loopint).COMMCOST, "0.00"))
                    myNEWITEM.SubItems.Add(Format(myLineVal, "0.00"))
                    myNEWITEM.SubItems.Add(Format(myLineValVAT, "0.00"))
                    myNEWITEM.SubItems.Add(Format(myLineVal + myLineValVAT, "0.00"))
                    myNEWITEM.SubItems.Add(arrRETGROUPEDITEMS(loopint).SUPPID)
                    myNEWITEM.SubItems.Add("")
                    myNEWITEM.SubItems.Add(arrRETGROUPEDITEMS(loopint).OURCODE)
                    myNEWITEM.SubItems.Add(arrRETGROUPEDITEMS(loopint).ITEMID)
                    myNEWITEM.SubItems.Add(arrRETGROUPEDITEMS(loopint).RANGEID)
                    myNEWITEM.SubItems.Add(arrRETGROUPEDITEMS(loopint).STOCKID)
                    myNEWITEM.Checked = True
                    lvCollatedItems.Items.AddRange(New ListViewItem() {myNEWITEM})
                End If
            Next
        End If
        If myNOITEMSFOUNDS = False Then
            mysupplier = ""
            ' Resets the retail supplier list to one empty element. The first positive item fills
            ' element 0 only if it sits at index 0, and suppliers are then matched by name.
            ReDim arrRETSUPPLIERS(0)
            For loopint = 0 To arrRETGROUPEDITEMS.GetUpperBound(0)
                If arrRETGROUPEDITEMS(loopint).QTY > 0 Then
                    myfound = False
                    If loopint = 0 Then
                        arrRETSUPPLIERS(loopint).SUPPNAME = arrRETGROUPEDITEMS(loopint).SUPPNAME
                        arrRETSUPPLIERS(loopint).SUPPID = arrRETGROUPEDITEMS(loopint).SUPPID
                        mysupplier = arrRETGROUPEDITEMS(loopint).SUPPNAME
                    Else
                        If mysupplier <> arrRETGROUPEDITEMS(loopint).SUPPNAME Then
                            For loopint2 = 0 To arrRETSUPPLIERS.GetUpperBound(0)
                                If arrRETSUPPLIERS(loopint2).SUPPNAME = arrRETGROUPEDITEMS(loopint).SUPPNAME Then myfound = True
                            Next
                            If myfound = False Then
                                inew = arrRETSUPPLIERS.GetUpperBound(0) + 1
                                ReDim Preserve arrRETSUPPLIERS(inew)
                                arrRETSUPPLIERS(inew).SUPPNAME = arrRETGROUPEDITEMS(loopint).SUPPNAME
                                arrRETSUPPLIERS(inew).SUPPID = arrRETGROUPEDITEMS(loopint).SUPPID
                                mysupplier = arrRETGROUPEDITEMS(loopint).SUPPNAME
                            End If
                        End If
                    End If
                End If
            Next
            ' Sums the rounded checked quantity and cost per supplier name. For example, one item
            ' of 3 units at RETCOST 2.00 gives a QTY of 3 and a TOTAL of 6.00.
            For loopint = 0 To arrRETSUPPLIERS.GetUpperBound(0)
                mysupplier = arrRETSUPPLIERS(loopint).SUPPNAME
                For loopint2 = 0 To arrRETGROUPEDITEMS.GetUpperBound(0)
                    If mysupplier = arrRETGROUPEDITEMS(loopint2).SUPPNAME Then
                        If arrRETGROUPEDITEMS(loopint2).QTY > 0 Then
                            arrRETSUPPLIERS(loopint).QTY = RoundUp(arrRETSUPPLIERS(loopint).QTY) + RoundUp(arrRETGROUPEDITEMS(loopint2).QTY)
                            If myCommOutlet = True Then
                                arrRETSUPPLIERS(loopint).TOTAL = arrRETSUPPLIERS(loopint).TOTAL + (RoundUp(arrRETGROUPEDITEMS(loopint2).QTY) * arrRETGROUPEDITEMS(loopint2).COMMCOST)
                            Else
                                arrRETSUPPLIERS(loopint).TOTAL = arrRETSUPPLIERS(loopint).TOTAL + (RoundUp(arrRETGROUPEDITEMS(loopint2).QTY) * arrRETGROUPEDITEMS(loopint2).RETCOST)
                            End If
                        End If
                    End If
                Next
            Next
            Dim myTotalsShown As Boolean = False
            For loopint = 0 To arrRETSUPPLIERS.GetUpperBound(0)
                mySummaryItem = New ListViewItem(arrRETSUPPLIERS(loopint).SUPPNAME)
                myItemVATTotal = 0
                ' Suppliers with zero summed quantity get no row. The overall totals go on the
                ' first row added, and later rows get blanks so SUPPID stays in the same column.
                If arrRETSUPPLIERS(loopint).QTY > 0 Then
                    mySummaryItem.SubItems.Add(arrRETSUPPLIERS(loopint).QTY)
                    mySummaryItem.SubItems.Add(Format(arrRETSUPPLIERS(loopint).TOTAL, "0.00"))
                    myItemVATTotal = (arrRETSUPPLIERS(loopint).TOTAL / 100) * myVATVal
                    mySummaryItem.SubItems.Add(Format(myItemVATTotal, "0.00"))
                    mySummaryItem.SubItems.Add(Format(arrRETSUPPLIERS(loopint).TOTAL + myItemVATTotal, "0.00"))

                    If myTotalsShown = False Then
                        myTotalsShown = True
                        mySummaryItem.SubItems.Add("")
                        mySummaryItem.SubItems.Add(CStr(myQty))
                        mySummaryItem.SubItems.Add(Format(myTotal, "0.00"))
                        mySummaryItem.SubItems.Add(Format(myVatTotal, "0.00"))
                        mySummaryItem.SubItems.Add(Format(myTotal + myVatTotal, "0.00"))
                        mySummaryItem.SubItems.Add(arrRETSUPPLIERS(loopint).SUPPID)
                    Else
                        mySummaryItem.SubItems.Add("")
                        mySummaryItem.SubItems.Add("")
                        mySummaryItem.SubItems.Add("")
                        mySummaryItem.SubItems.Add("")
                        mySummaryItem.SubItems.Add("")
                        mySummaryItem.SubItems.Add(arrRETSUPPLIERS(loopint).SUPPID)
                    End If
                    ' The minimum spend is compared with net plus VAT. For example, a minimum of
                    ' 50 against a net of 50 at a rate of 20 gives 60, which is not below it, so
                    ' the row shows Ok in green.
                    myMinSpend = GetSupplierMinSpend(arrRETSUPPLIERS(loopint).SUPPID.ToString)
                    If myMinSpend <> 0 Then
                        If myMinSpend > arrRETSUPPLIERS(loopint).TOTAL + myItemVATTotal Then
                            mySummaryItem.SubItems.Add("Below Min Spend")
                            mySummaryItem.BackColor = Color.Red
                        Else
                            mySummaryItem.SubItems.Add("Ok")
                            mySummaryItem.BackColor = Color.Green
                        End If
                    Else
                        mySummaryItem.SubItems.Add("No Limit")
                        mySummaryItem.BackColor = Color.Green
                    End If
                    mySummaryItem.Checked = True
                    lvCollatedSummary.Items.AddRange(New ListViewItem() {mySummaryItem})
                End If
            Next
            ' The button caption counts every row now in the summary list, so a list holding three
            ' suppliers reads as a request to create 3 POs.
            If myCommOutlet = True Then
                If lvCollatedSummary.Items.Count < 1 Then
                    btnGenerateCommercial.Text = "No Items to Buy"
                End If
                If lvCollatedSummary.Items.Count = 1 Then
                    btnGenerateCommercial.Text = "Create " & lvCollatedSummary.Items.Count.ToString & " P.O. for the Supplier"
                End If
                If lvCollatedSummary.Items.Count > 1 Then
                    btnGenerateCommercial.Text = "Create " & lvCollatedSummary.Items.Count.ToString & " P.O.'s for the Suppliers"
                End If
            Else
                If lvCollatedSummary.Items.Count < 1 Then
                    btnGenerateRetail.Text = "No Items to Buy"
                End If
                If lvCollatedSummary.Items.Count = 1 Then
                    btnGenerateRetail.Text = "Create " & lvCollatedSummary.Items.Count.ToString & " P.O. for the Supplier"
                End If
                If lvCollatedSummary.Items.Count > 1 Then
                    btnGenerateRetail.Text = "Create " & lvCollatedSummary.Items.Count.ToString & " P.O.'s for the Suppliers"
                End If
            End If
        Else
            ' With no items found, only the caption is set; the lists and the allocation array are
            ' left as they were.
            If myCommOutlet = True Then
                btnGenerateCommercial.Text = "No Items to Buy"
            Else
                btnGenerateRetail.Text = "No Items to Buy"
            End If
        End If
    End Sub

End Class
