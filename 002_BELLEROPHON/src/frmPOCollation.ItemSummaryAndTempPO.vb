' Merges the rows of arrPOITEMS into one line per item code, supplier code and description, then
' fills two list views: one with a row per line showing cost, VAT and lead-time colouring, and one
' with a row per supplier showing totals and minimum-spend status. It then sets the generate
' button's caption from the number of checked supplier rows. GroupItems must run before
' ShowSummary, because ShowSummary reads arrGROUPEDITEMS and overwrites its quantities with what
' CheckStockQty returns. The outlet flag passed to each method chooses between COMMCOST and
' RETCOST for pricing, and it also sets the last letter of the scratch table name. SaveTempPo and
' SaveTempCollatedPo drop and rebuild a per-user scratch table of item code and supplier ID pairs,
' and UpdateTempPo rewrites pairs in that same table, so one of them must have run first with the
' same PO type and flag.
Option Strict Off
Option Explicit On


Partial Public Class frmPOCollation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One entry per distinct combination of ITEMCODE, SUPPCODE and ITEMDESC, built by GroupItems;
    ''' ShowSummary later replaces each QTY with the stock-checked quantity.
    ''' </summary>
    Private arrGROUPEDITEMS() As POITEMS
    ''' <summary>
    ''' One entry per supplier name that has at least one line with QTY above zero, rebuilt on each
    ''' ShowSummary call; QTY and TOTAL start at zero because a fresh ReDim clears the elements.
    ''' </summary>
    Private arrSUPPLIERS() As SUPPLIERS
    ''' <summary>
    ''' Holds the SUPPID of every shown line whose PONO is not zero, and a supplier found here gets
    ''' an unchecked summary row. Duplicates can occur and do no harm, since only membership is
    ''' tested.
    ''' </summary>
    Private arrORDEREDSUPPS() As ORDEREDSUPPS
    ''' <summary>
    ''' Source rows that SaveTempCollatedPo writes to the scratch table when the outlet flag is
    ''' True.
    ''' </summary>
    Private arrCOMMPOITEMS() As POITEMS
    ''' <summary>
    ''' Source rows that SaveTempCollatedPo writes to the scratch table when the outlet flag is
    ''' False.
    ''' </summary>
    Private arrRETPOITEMS() As POITEMS

    ''' <summary>
    ''' Quantities of matching rows are summed into the first row seen for that key, and every other
    ''' field keeps that first row's values. The result is True only when arrPOITEMS has upper bound
    ''' -1, because handling row 0 always clears myGrouped; in that case arrGROUPEDITEMS is left
    ''' holding one default element.
    ''' </summary>
    Private Function GroupItems() As Boolean
        ' ReDim without Preserve discards the previous grouping and leaves one empty slot, which
        ' row 0 fills directly.
        ReDim arrGROUPEDITEMS(0)

        Dim I, J As Integer
        Dim mySearchICode As String = ""
        Dim myGrouped As Boolean
        Dim mySearchSCode As String = ""
        Dim mySearchIDesc As String = ""

        I = 0
        J = 0
        myGrouped = True

        For I = 0 To arrPOITEMS.GetUpperBound(0)
            Dim myFound As Boolean
            myFound = False

            mySearchICode = arrPOITEMS(I).ITEMCODE
            mySearchSCode = arrPOITEMS(I).SUPPCODE
            mySearchIDesc = arrPOITEMS(I).ITEMDESC

            ' Row 0 writes straight into the slot made by the ReDim instead of searching, so the
            ' search below never compares against the blank default element.
            If I = 0 Then
                myGrouped = False
                arrGROUPEDITEMS(I).QTY = arrPOITEMS(I).QTY
                arrGROUPEDITEMS(I).ITEMCODE = arrPOITEMS(I).ITEMCODE
                arrGROUPEDITEMS(I).ITEMDESC = arrPOITEMS(I).ITEMDESC
                arrGROUPEDITEMS(I).SUPPCODE = arrPOITEMS(I).SUPPCODE
                arrGROUPEDITEMS(I).SUPPNAME = arrPOITEMS(I).SUPPNAME
                arrGROUPEDITEMS(I).LEADTIME = arrPOITEMS(I).LEADTIME
                arrGROUPEDITEMS(I).RETCOST = arrPOITEMS(I).RETCOST
                arrGROUPEDITEMS(I).COMMCOST = arrPOITEMS(I).COMMCOST
                arrGROUPEDITEMS(I).SUPPID = arrPOITEMS(I).SUPPID
                arrGROUPEDITEMS(I).PONO = arrPOITEMS(I).PONO
                arrGROUPEDITEMS(I).DELDATE = arrPOITEMS(I).DELDATE
                arrGROUPEDITEMS(I).OURCODE = arrPOITEMS(I).OURCODE
                arrGROUPEDITEMS(I).ITEMID = arrPOITEMS(I).ITEMID
                arrGROUPEDITEMS(I).MORECHOICES = arrPOITEMS(I).MORECHOICES
                arrGROUPEDITEMS(I).RANGEID = arrPOITEMS(I).RANGEID
                arrGROUPEDITEMS(I).STOCKID = arrPOITEMS(I).STOCKID
                arrGROUPEDITEMS(I).STOCKSUPPID = arrPOITEMS(I).STOCKSUPPID
            Else
                ' Keys stay unique because a row is appended only when no match exists, so at most
                ' one entry receives the quantity. Example: rows A/S1 qty 2, B/S1 qty 1 and A/S1
                ' qty 3 give two entries, A with 5 and B with 1.
                For J = 0 To arrGROUPEDITEMS.GetUpperBound(0)
                    ' The match is exact on all three fields, so two rows with the same code and
                    ' supplier but different descriptions remain separate lines.
                    If mySearchICode = arrGROUPEDITEMS(J).ITEMCODE And mySearchSCode = arrGROUPEDITEMS(J).SUPPCODE And mySearchIDesc = arrGROUPEDITEMS(J).ITEMDESC Then
                        arrGROUPEDITEMS(J).QTY = arrGROUPEDITEMS(J).QTY + arrPOITEMS(I).QTY
                        myFound = True
                    End If
                Next
                If myFound = False Then
                    myGrouped = False
                    ' New keys go on the end, so the grouped order follows first appearance in
                    ' arrPOITEMS.
                    Dim myAddedIndex As Integer = arrGROUPEDITEMS.GetUpperBound(0) + 1
                    ReDim Preserve arrGROUPEDITEMS(myAddedIndex)
                    arrGROUPEDITEMS(myAddedIndex).QTY = arrPOITEMS(I).QTY
                    arrGROUPEDITEMS(myAddedIndex).ITEMCODE = arrPOITEMS(I).ITEMCODE
                    arrGROUPEDITEMS(myAddedIndex).ITEMDESC = arrPOITEMS(I).ITEMDESC
                    arrGROUPEDITEMS(myAddedIndex).SUPPCODE = arrPOITEMS(I).SUPPCODE
                    arrGROUPEDITEMS(myAddedIndex).SUPPNAME = arrPOITEMS(I).SUPPNAME
                    arrGROUPEDITEMS(myAddedIndex).LEADTIME = arrPOITEMS(I).LEADTIME
                    arrGROUPEDITEMS(myAddedIndex).RETCOST = arrPOITEMS(I).RETCOST
                    arrGROUPEDITEMS(myAddedIndex).COMMCOST = arrPOITEMS(I).COMMCOST
                    arrGROUPEDITEMS(myAddedIndex).SUPPID = arrPOITEMS(I).SUPPID
                    arrGROUPEDITEMS(myAddedIndex).PONO = arrPOITEMS(I).PONO
                    arrGROUPEDITEMS(myAddedIndex).DELDATE = arrPOITEMS(I).DELDATE
                    arrGROUPEDITEMS(myAddedIndex).OURCODE = arrPOITEMS(I).OURCODE
                    arrGROUPEDITEMS(myAddedIndex).ITEMID = arrPOITEMS(I).ITEMID
                    arrGROUPEDITEMS(myAddedIndex).MORECHOICES = arrPOITEMS(I).MORECHOICES
                    arrGROUPEDITEMS(myAddedIndex).RANGEID = arrPOITEMS(I).RANGEID
                    arrGROUPEDITEMS(myAddedIndex).STOCKID = arrPOITEMS(I).STOCKID
                    arrGROUPEDITEMS(myAddedIndex).STOCKSUPPID = arrPOITEMS(I).STOCKSUPPID
                End If
            End If
        Next
        Return myGrouped
    End Function

    ''' <summary>
    ''' When myNOITEMSFOUNDS is True, this only sets the button caption. Rows are appended to
    ''' lviewSuppItems and lviewSummary, and nothing here clears either list.
    ''' </summary>
    Private Sub ShowSummary(ByVal myNOITEMSFOUNDS As Boolean, ByVal myCommOutlet As Boolean)
        Dim I, J As Integer
        Dim myNEWQTY, myOLDQTY As Integer
        Dim myCOST As Double = 0
        Dim myQTY As Long = 0
        Dim myVAT As Double = 0
        Dim mySUPPLYCOST, mySUPPLYVAT As Double
        Dim myColour As Color
        myColour = Color.Empty
        I = 0
        J = 0

        If Not myNOITEMSFOUNDS Then
            ' An upper bound of -1 makes an empty array, so the membership loop further down runs
            ' zero times when no line carries a PO number.
            ReDim arrORDEREDSUPPS(-1)
            'INSERT ITEMS AND SUPPLIERS
            For I = 0 To arrGROUPEDITEMS.GetUpperBound(0)
                mySUPPLYCOST = 0
                mySUPPLYVAT = 0
                ' The grouped quantity is rounded up before the stock check, so 2.5 becomes 3.
                myNEWQTY = RoundUp(arrGROUPEDITEMS(I).QTY)
                myOLDQTY = 0
                Dim myOrg As Integer = myNEWQTY
                Dim myOnOrd As Integer = 0
                ' CheckStockQty's result replaces the quantity used for cost, display and the
                ' supplier totals below, while myOrg keeps the rounded requested figure.
                myOLDQTY = CheckStockQty(myNEWQTY, CStr(arrGROUPEDITEMS(I).STOCKID), CStr(arrGROUPEDITEMS(I).RANGEID), CLng(arrGROUPEDITEMS(I).ITEMID), arrGROUPEDITEMS(I).STOCKSUPPID)
                myNEWQTY = myOLDQTY
                myOnOrd = myOLDQTY
                arrGROUPEDITEMS(I).QTY = myNEWQTY
                ' Only lines without a PO number are recorded in arrALLOCATEDITEMS, with QTY set
                ' to the rounded request and ONORD to the checked quantity; arrALLOCATEDITEMS must
                ' already exist as an array because GetUpperBound is called on it.
                If arrGROUPEDITEMS(I).PONO = 0 Then
                    ReDim Preserve arrALLOCATEDITEMS(arrALLOCATEDITEMS.GetUpperBound(0) + 1)
                    arrALLOCATEDITEMS(arrALLOCATEDITEMS.GetUpperBound(0)).STOCKID = arrGROUPEDITEMS(I).STOCKID
                    arrALLOCATEDITEMS(arrALLOCATEDITEMS.GetUpperBound(0)).RANGEID = arrGROUPEDITEMS(I).RANGEID
                    arrALLOCATEDITEMS(arrALLOCATEDITEMS.GetUpperBound(0)).QTY = myOrg
                    arrALLOCATEDITEMS(arrALLOCATEDITEMS.GetUpperBound(0)).ONORD = myOnOrd
                End If
                ' VAT is the cost times myVATVal percent. For example, 4 units at 12.50 cost
                ' 50.00, and with myVATVal 20 the VAT is 10.00; the running totals take in every
                ' grouped line.
                If myCommOutlet Then
                    mySUPPLYCOST = myNEWQTY * arrGROUPEDITEMS(I).COMMCOST
                    myCOST = myCOST + mySUPPLYCOST
                    myQTY = myQTY + myNEWQTY
                    mySUPPLYVAT = mySUPPLYCOST / 100 * myVATVal
                    myVAT = myVAT + mySUPPLYVAT
                Else
                    mySUPPLYCOST = myNEWQTY * arrGROUPEDITEMS(I).RETCOST
                    myCOST = myCOST + mySUPPLYCOST
                    myQTY = myQTY + myNEWQTY
                    mySUPPLYVAT = mySUPPLYCOST / 100 * myVATVal
                    myVAT = myVAT + mySUPPLYVAT
                End If
                ' Lines left without a positive quantity get no row in lviewSuppItems.
                If myNEWQTY > 0 Then
                    Dim lviewItem As ListViewItem = New ListViewItem(CStr(myNEWQTY)) ' QTY
                    ' DateDiff counts day boundaries from now to the date in txtActDelDate, which
                    ' CDate must be able to parse. With delivery 5 days away and a lead time of 7
                    ' the row is red, and at 7 or more days it is green.
                    If DateDiff(DateInterval.Day, Now, CDate(txtActDelDate.Text)) < arrGROUPEDITEMS(I).LEADTIME Then
                        myColour = System.Drawing.Color.Red
                    Else
                        myColour = System.Drawing.Color.Green
                    End If
                    If arrGROUPEDITEMS(I).MORECHOICES Then
                        lviewItem.Font = New System.Drawing.Font(Me.lviewSuppItems.Font, FontStyle.Bold)
                    End If
                    lviewItem.ForeColor = myColour
                    ' Subitems fill the columns in this order, so adding or moving one shifts
                    ' every later column.
                    lviewItem.SubItems.Add(arrGROUPEDITEMS(I).ITEMCODE) ' CODE
                    lviewItem.SubItems.Add(arrGROUPEDITEMS(I).ITEMDESC) 'DESC
                    lviewItem.SubItems.Add(arrGROUPEDITEMS(I).SUPPCODE) ' SUPP CODE
                    lviewItem.SubItems.Add(arrGROUPEDITEMS(I).SUPPNAME) ' SUPP  NAME
                    lviewItem.SubItems.Add(CStr(arrGROUPEDITEMS(I).LEADTIME))
                    lviewItem.SubItems.Add(Format(arrGROUPEDITEMS(I).RETCOST, "0.00"))
                    lviewItem.SubItems.Add(Format(arrGROUPEDITEMS(I).COMMCOST, "0.00"))
                    lviewItem.SubItems.Add(Format(mySUPPLYCOST, "0.00")) ' ORDER COST
                    lviewItem.SubItems.Add(Format(mySUPPLYVAT, "0.00")) ' ORDER VAT
                    lviewItem.SubItems.Add(Format(mySUPPLYCOST + mySUPPLYVAT, "0.00")) ' ORDER TOTAL
                    lviewItem.SubItems.Add(CStr(arrGROUPEDITEMS(I).SUPPID))
                    lviewItem.SubItems.Add(CStr(arrGROUPEDITEMS(I).PONO))
                    lviewItem.SubItems.Add(arrGROUPEDITEMS(I).OURCODE)
                    lviewItem.SubItems.Add(arrGROUPEDITEMS(I).ITEMID)
                    lviewItem.SubItems.Add(CStr(arrGROUPEDITEMS(I).RANGEID))
                    lviewItem.SubItems.Add(CStr(arrGROUPEDITEMS(I).STOCKID))
                    ' A PO number above zero starts the row unchecked, while zero or a negative
                    ' number starts it checked.
                    If arrGROUPEDITEMS(I).PONO > 0 Then
                        lviewItem.Checked = False
                    Else
                        lviewItem.Checked = True
                    End If
                    ' Any nonzero PONO, including a negative one, marks the supplier as already
                    ' ordered.
                    If arrGROUPEDITEMS(I).PONO <> 0 Then
                        ReDim Preserve arrORDEREDSUPPS(arrORDEREDSUPPS.GetUpperBound(0) + 1)
                        arrORDEREDSUPPS(arrORDEREDSUPPS.GetUpperBound(0)).SUPPID = arrGROUPEDITEMS(I).SUPPID
                    End If
                    Me.lviewSuppItems.Items.AddRange(New ListViewItem() {lviewItem})
                End If
            Next
        End If
        If Not myNOITEMSFOUNDS Then
            Dim myLastSupp As String = ""
            Dim myFirstSupp As Boolean = True
            ' Suppliers are grouped by SUPPNAME, so two IDs sharing one name share an entry that
            ' holds the first ID seen.
            ReDim arrSUPPLIERS(0)
            For I = 0 To arrGROUPEDITEMS.GetUpperBound(0)
                If arrGROUPEDITEMS(I).QTY > 0 Then
                    Dim myNewSuppier As Boolean = False
                    If myFirstSupp Then
                        myFirstSupp = False
                        arrSUPPLIERS(0).SUPPNAME = arrGROUPEDITEMS(I).SUPPNAME
                        arrSUPPLIERS(0).SUPPID = arrGROUPEDITEMS(I).SUPPID
                        myLastSupp = arrGROUPEDITEMS(I).SUPPNAME
                    Else
                        ' myLastSupp skips the scan when consecutive lines share a supplier; it
                        ' changes only when a new supplier is appended.
                        If Not myLastSupp = arrGROUPEDITEMS(I).SUPPNAME Then
                            'CHECK IF SUPP IN ARR THEN IF NOT ADD TO ARR
                            For J = 0 To arrSUPPLIERS.GetUpperBound(0)
                                If arrSUPPLIERS(J).SUPPNAME = arrGROUPEDITEMS(I).SUPPNAME Then
                                    ' Despite its name, myNewSuppier set to True means the
                                    ' supplier is already in the array.
                                    myNewSuppier = True
                                End If
                            Next
                            If Not myNewSuppier Then
                                Dim myCNT As Integer = arrSUPPLIERS.GetUpperBound(0) + 1
                                ReDim Preserve arrSUPPLIERS(myCNT)
                                arrSUPPLIERS(myCNT).SUPPNAME = arrGROUPEDITEMS(I).SUPPNAME
                                arrSUPPLIERS(myCNT).SUPPID = arrGROUPEDITEMS(I).SUPPID
                                myLastSupp = arrGROUPEDITEMS(I).SUPPNAME
                            End If
                        End If
                    End If
                End If
            Next
            ' Each supplier sums, over all its positive lines, the rounded quantity and the
            ' quantity times cost. For example, lines of 3 at 10.00 and 2 at 4.50 give QTY 5 and
            ' TOTAL 39.00.
            For I = 0 To arrSUPPLIERS.GetUpperBound(0)
                myLastSupp = arrSUPPLIERS(I).SUPPNAME
                For J = 0 To arrGROUPEDITEMS.GetUpperBound(0)
                    If myLastSupp = arrGROUPEDITEMS(J).SUPPNAME Then
                        If arrGROUPEDITEMS(J).QTY > 0 Then
                            arrSUPPLIERS(I).QTY = RoundUp(arrSUPPLIERS(I).QTY) + RoundUp(arrGROUPEDITEMS(J).QTY)
                            If myCommOutlet Then
                                arrSUPPLIERS(I).TOTAL = arrSUPPLIERS(I).TOTAL + (RoundUp(arrGROUPEDITEMS(J).QTY) * arrGROUPEDITEMS(J).COMMCOST)
                            Else
                                arrSUPPLIERS(I).TOTAL = arrSUPPLIERS(I).TOTAL + (RoundUp(arrGROUPEDITEMS(J).QTY) * arrGROUPEDITEMS(J).RETCOST)
                            End If
                        End If
                    End If
                Next
            Next
            For I = 0 To arrSUPPLIERS.GetUpperBound(0)
                Dim lviewI As ListViewItem = New ListViewItem(arrSUPPLIERS(I).SUPPNAME)
                Dim mySUPPCOST As Double = 0
                ' Only suppliers with a positive quantity get a row; when no line qualified, the
                ' single default entry has QTY 0 and is skipped.
                If arrSUPPLIERS(I).QTY > 0 Then
                    lviewI.SubItems.Add(CStr(arrSUPPLIERS(I).QTY))
                    lviewI.SubItems.Add(Format(arrSUPPLIERS(I).TOTAL, "0.00"))
                    mySUPPCOST = arrSUPPLIERS(I).TOTAL / 100 * myVATVal
                    lviewI.SubItems.Add(Format(mySUPPCOST, "0.00"))
                    lviewI.SubItems.Add(Format(arrSUPPLIERS(I).TOTAL + mySUPPCOST, "0.00"))
                    ' The grand totals of all lines go only on the first supplier's row, after a
                    ' blank column, and other rows get blanks instead so that SUPPID always lands
                    ' in the same column.
                    If I = 0 Then
                        lviewI.SubItems.Add("")
                        lviewI.SubItems.Add(CStr(myQTY))
                        lviewI.SubItems.Add(Format(myCOST, "0.00"))
                        lviewI.SubItems.Add(Format(myVAT, "0.00"))
                        lviewI.SubItems.Add(Format(myCOST + myVAT, "0.00"))
                        lviewI.SubItems.Add(CStr(arrSUPPLIERS(I).SUPPID))
                    Else
                        lviewI.SubItems.Add("")
                        lviewI.SubItems.Add("")
                        lviewI.SubItems.Add("")
                        lviewI.SubItems.Add("")
                        lviewI.SubItems.Add("")
                        lviewI.SubItems.Add(CStr(arrSUPPLIERS(I).SUPPID))
                    End If
                    Dim mySupMinSpe As Double
                    ' A GetSupplierMinSpend result of 0 means no minimum; otherwise the minimum is
                    ' compared with the total including VAT. For example, a minimum of 100 against
                    ' 80.00 plus 16.00 VAT gives Below Min Spend in red.
                    mySupMinSpe = GetSupplierMinSpend(arrSUPPLIERS(I).SUPPID.ToString)
                    If Not mySupMinSpe = 0 Then
                        If mySupMinSpe > arrSUPPLIERS(I).TOTAL + mySUPPCOST Then
                            lviewI.SubItems.Add("Below Min Spend")
                            lviewI.BackColor = System.Drawing.Color.Red
                        Else
                            lviewI.SubItems.Add("Ok")
                            lviewI.backcolor = System.Drawing.Color.Green
                        End If
                    Else
                        lviewI.SubItems.Add("No Limit")
                        lviewI.backcolor = System.Drawing.Color.Green
                    End If
                    lviewI.Checked = True
                    ' The row starts checked and becomes unchecked as soon as its SUPPID is found
                    ' in arrORDEREDSUPPS; before a match, the Else branch only rewrites True.
                    For J = 0 To arrORDEREDSUPPS.GetUpperBound(0)
                        If arrSUPPLIERS(I).SUPPID = arrORDEREDSUPPS(J).SUPPID Then
                            lviewI.Checked = False
                            Exit For
                        Else
                            lviewI.Checked = True
                        End If
                    Next
                    Me.lviewSummary.Items.AddRange(New ListViewItem() {lviewI})
                End If
            Next
            ' The caption reflects how many supplier rows are checked, with one P.O. per checked
            ' row: none, one or several.
            If Me.lviewSummary.CheckedItems.Count < 1 Then
                Me.btGeneratePO.Text = "No Items to Buy"
            End If
            If Me.lviewSummary.CheckedItems.Count = 1 Then
                Me.btGeneratePO.Text = "Create " + Me.lviewSummary.CheckedItems.Count.ToString + " P.O. for the Supplier"
            End If
            If Me.lviewSummary.CheckedItems.Count > 1 Then
                Me.btGeneratePO.Text = "Create " + Me.lviewSummary.CheckedItems.Count.ToString + " P.O.'s for the Suppliers"
            End If
        Else
            Me.btGeneratePO.Text = "No Items to Buy"
        End If
    End Sub
    ''' <summary>
    ''' Rounds any fractional value up to the next whole number by splitting its text form at the
    ''' decimal separator. For example, 2.3 gives InitVal 2, myRem 0.3 and myBuf 0.7, so the result is 2 + 0.3 +
    ''' 0.7 = 3. Whole values come back unchanged.
    ''' </summary>
    Private Function RoundUp(ByVal myVal As Double) As Integer
        Dim Ans As Integer = 0
        Dim DotPos As Integer
        ' InStr is 1-based and returns 0 when the separator is absent; the separator comes from
        ' the current culture, which ToString also uses, so the two agree.
        DotPos = InStr(myVal.ToString, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator, CompareMethod.Text)
        ' When ToString shows no decimal separator, the value goes through CInt, which rounds to
        ' the nearest even number rather than up.
        If Not DotPos = 0 Then
            ' Mid starting at DotPos keeps the separator in the text, so 4.75 gives .75, which
            ' parses as 0.75 under the same culture.
            Dim myRem As Double = CDbl(Mid(myVal.ToString, DotPos, Len(myVal.ToString)))
            Dim InitVal As Integer
            ' Left up to DotPos minus 1 gives the whole part, 4 for 4.75, and myBuf of 0.25 then
            ' brings the answer to 5.
            InitVal = CInt(Strings.Left(myVal.ToString, DotPos - 1))
            Dim myBuf As Double
            myBuf = 1 - myRem
            myVal = myVal + myBuf
            ' The Double sum is converted to Integer implicitly under Option Strict Off, and that
            ' conversion rounds to nearest, so tiny floating error in myRem plus myBuf does not
            ' change the result.
            Ans = InitVal + myRem + myBuf
        Else
            Ans = CInt(myVal)
        End If
        Return Ans
    End Function
    ''' <summary>
    ''' Rebuilds the scratch table from arrPOITEMS, with one row per raw item rather than per
    ''' grouped line, and SYSID set to the array index.
    ''' </summary>
    Private Sub SaveTempPo(ByVal myCommOutlet As Boolean)
        Dim cmd2 As New OleDb.OleDbCommand
        Dim myStr As String = ""
        Dim myCom As frmBellerophon
        myCom = myDad
        ' The name is s3TEMPPO_ plus S or C by PO type, then the user ID, then C or R by the
        ' outlet flag; for example, SINGLE with user 42 and the flag False gives s3TEMPPO_S42R.
        ' Str puts a leading space before positive numbers, which Trim removes, and the shared
        ' myTableName keeps this name afterwards.
        myTableName = "s3TEMPPO_"
        Dim I As Integer = 0
        If myPOType = "SINGLE" Then
            myTableName = myTableName + "S" + Trim(Str(myDad.UserId))
        Else
            myTableName = myTableName + "C" + Trim(Str(myDad.UserId))
        End If
        If myCommOutlet Then
            myTableName = myTableName + "C"
        Else
            myTableName = myTableName + "R"
        End If
        ' A new frmBellerophon instance is used only for its connection objects; both connections
        ' are opened here and then closed and disposed at the end.
        Dim myCon As New frmBellerophon
        Dim myConStr As String = "Provider=sqloledb;User ID=<DB_USER>; pwd=<DB_PASSWORD>; Data Source=" + s3GBCode.cnstSERVERNAME + "; Initial Catalog=" + s3GBCode.cnstDBNAME + ";Trusted_Connection=True;"
        myCon.myConnection.ConnectionString = myConStr
        myCon.myOleConnection.ConnectionString = myConStr
        myCon.myConnection.Open()
        myCon.myOleConnection.Open()
        ' DROP fails when the table does not exist yet, and that error is ignored so the first run
        ' still goes on to create it.
        Try
            myStr = "DROP TABLE " + myTableName
            cmd2.CommandText = myStr
            cmd2.Connection = myCon.myOleConnection
            cmd2.ExecuteScalar()
        Catch ex As Exception
        End Try
        myStr = "CREATE TABLE " + myTableName + " (SYSID BIGINT, tORDDETAILID BIGINT, tITEMCODE VARCHAR(60), tSUPPID BIGINT)"
        cmd2.CommandText = myStr
        cmd2.Connection = myCon.myOleConnection
        cmd2.ExecuteScalar()
        For I = 0 To arrPOITEMS.GetUpperBound(0)
            ' OleDb uses positional question-mark markers, so the parameters must be added in
            ' column order; the names passed to AddWithValue are not matched.
            myStr = "INSERT INTO " + myTableName + " (SYSID,tORDDETAILID,tITEMCODE,tSUPPID) VALUES (?,?,?,?)"
            cmd2.CommandText = myStr
            cmd2.Parameters.Clear()
            cmd2.Parameters.AddWithValue("@SYSID", I)
            cmd2.Parameters.AddWithValue("@ORDDETAILID", arrPOITEMS(I).ORDSYSID)
            ' A Nothing item code is stored as an empty string.
            cmd2.Parameters.AddWithValue("@ITEMCODE", If(arrPOITEMS(I).ITEMCODE, ""))
            cmd2.Parameters.AddWithValue("@SUPPID", arrPOITEMS(I).SUPPID)
            ' The inserts run on the parent form's connection, not the one opened above, so that
            ' connection must already be open.
            cmd2.Connection = myCom.myOleConnection
            cmd2.ExecuteScalar()
        Next I
        myCon.myOleConnection.Close()
        myCon.myConnection.Close()
        myCon.Dispose()
    End Sub
    ''' <summary>
    ''' Uses the same table name as SaveTempPo, so for a given user, PO type and flag, whichever of
    ''' the two runs last decides the table's rows.
    ''' </summary>
    Private Sub SaveTempCollatedPo(ByVal myCommOutlet As Boolean)
        Dim cmd2 As New OleDb.OleDbCommand
        Dim myStr As String = ""
        Dim myCom As frmBellerophon
        myCom = myDad
        myTableName = "s3TEMPPO_"
        Dim I As Integer = 0
        If myPOType = "SINGLE" Then
            myTableName = myTableName + "S" + Trim(Str(myDad.UserId))
        Else
            myTableName = myTableName + "C" + Trim(Str(myDad.UserId))
        End If
        If myCommOutlet Then
            myTableName = myTableName + "C"
        Else
            myTableName = myTableName + "R"
        End If
        Dim myCon As New frmBellerophon
        Dim myConStr As String = "Provider=sqloledb;User ID=<DB_USER>; pwd=<DB_PASSWORD>; Data Source=" + s3GBCode.cnstSERVERNAME + "; Initial Catalog=" + s3GBCode.cnstDBNAME + ";Trusted_Connection=True;"
        myCon.myConnection.ConnectionString = myConStr
        myCon.myOleConnection.ConnectionString = myConStr
        myCon.myConnection.Open()
        myCon.myOleConnection.Open()
        Try
            myStr = "DROP TABLE " + myTableName
            cmd2.CommandText = myStr
            cmd2.Connection = myCon.myOleConnection
            cmd2.ExecuteScalar()
        Catch ex As Exception
        End Try
        myStr = "CREATE TABLE " + myTableName + " (SYSID BIGINT, tORDDETAILID BIGINT, tITEMCODE VARCHAR(60), tSUPPID BIGINT)"
        cmd2.CommandText = myStr
        cmd2.Connection = myCon.myOleConnection
        cmd2.ExecuteScalar()
        ' The flag that chose the table's last letter also chooses the source array, so C tables
        ' are filled from arrCOMMPOITEMS and R tables from arrRETPOITEMS.
        If myCommOutlet Then
            For I = 0 To arrCOMMPOITEMS.GetUpperBound(0)
                myStr = "INSERT INTO " + myTableName + " (SYSID,tORDDETAILID,tITEMCODE,tSUPPID) VALUES (?,?,?,?)"
                cmd2.CommandText = myStr
                cmd2.Parameters.Clear()
                cmd2.Parameters.AddWithValue("@SYSID", I)
                cmd2.Parameters.AddWithValue("@ORDDETAILID", arrCOMMPOITEMS(I).ORDSYSID)
                cmd2.Parameters.AddWithValue("@ITEMCODE", If(arrCOMMPOITEMS(I).ITEMCODE, ""))
                cmd2.Parameters.AddWithValue("@SUPPID", arrCOMMPOITEMS(I).SUPPID)
                cmd2.Connection = myCom.myOleConnection
                cmd2.ExecuteScalar()
            Next I
        Else
            For I = 0 To arrRETPOITEMS.GetUpperBound(0)
                myStr = "INSERT INTO " + myTableName + " (SYSID,tORDDETAILID,tITEMCODE,tSUPPID) VALUES (?,?,?,?)"
                cmd2.CommandText = myStr
                cmd2.Parameters.Clear()
                cmd2.Parameters.AddWithValue("@SYSID", I)
                cmd2.Parameters.AddWithValue("@ORDDETAILID", arrRETPOITEMS(I).ORDSYSID)
                cmd2.Parameters.AddWithValue("@ITEMCODE", If(arrRETPOITEMS(I).ITEMCODE, ""))
                cmd2.Parameters.AddWithValue("@SUPPID", arrRETPOITEMS(I).SUPPID)
                cmd2.Connection = myCom.myOleConnection
                cmd2.ExecuteScalar()
            Next I
        End If
        myCon.myOleConnection.Close()
        myCon.myConnection.Close()
        myCon.Dispose()

    End Sub
    ''' <summary>
    ''' Rewrites every row whose item code and supplier ID both equal the old values. It does not
    ''' create the table, and it runs on the parent form's connection, which must already be open.
    ''' </summary>
    Private Sub UpdateTempPo(ByVal myCommOutlet As Boolean, ByVal myOldSuppID As String, ByVal myOldItemCode As String, ByVal myNewSuppID As String, ByVal myNewItemCode As String)
        Dim cmd2 As New OleDb.OleDbCommand
        Dim myStr As String = ""
        Dim myCom As frmBellerophon
        myCom = myDad
        myTableName = "s3TEMPPO_"
        If myPOType = "SINGLE" Then
            myTableName = myTableName + "S" + Trim(Str(myDad.UserId))
        Else
            myTableName = myTableName + "C" + Trim(Str(myDad.UserId))
        End If
        If myCommOutlet Then
            myTableName = myTableName + "C"
        Else
            myTableName = myTableName + "R"
        End If
        ' The parameters below follow the marker order: new code, new supplier, old code, old
        ' supplier. An empty old code matches rows whose code was stored from Nothing, because
        ' those were written as an empty string.
        myStr = "UPDATE " + myTableName + " SET tITEMCODE=? ,tSUPPID=? WHERE tITEMCODE=? AND tSUPPID=?"
        cmd2.CommandText = myStr
        cmd2.Parameters.AddWithValue("@NEWITEMCODE", If(myNewItemCode, ""))
        cmd2.Parameters.AddWithValue("@NEWSUPPID", myNewSuppID)
        cmd2.Parameters.AddWithValue("@OLDITEMCODE", If(myOldItemCode, ""))
        cmd2.Parameters.AddWithValue("@OLDSUPPID", myOldSuppID)
        cmd2.Connection = myCom.myOleConnection
        cmd2.ExecuteScalar()
    End Sub
End Class
