' Saves edits to the selected order line. btnUpdateItem_Click checks access and the entered data,
' and stores the resolved range, carcass, handle and drawer-handle IDs in the form fields
' iItemRangeID, iItemCarcassID, iItemHandleID and iItemDrawerHandleID. It then reprices the line,
' takes the line's old value out of the order totals and puts its new value in. It copies the
' edited values into the matching rows of lviewItems and lvItemsPrice, which share row indexes. It
' then calls UpdateItem, which reads those same form fields, so they must be set before it runs.
' UpdateItem writes the s3ORDERDETAIL row one column at a time, using the invariant culture so
' numbers reach the SQL with a period as the decimal separator.
Imports BELLEROPHON.s3GBCode
Imports ADODB

Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mySYSID is the s3ORDERDETAIL key taken from column 18 of the selected row, myDiscPrice is
    ''' the discounted unit price or 0, and myList is the list price. Every value goes to UpdateData
    ''' as a ready SQL literal: text is wrapped in quotes here, and "NULL" is passed bare for an
    ''' empty choice.
    ''' </summary>
    Private Sub UpdateItem(ByVal mySYSID As String, ByVal myDiscPrice As Double, ByVal myList As Double)
        Dim iCurrency As Long
        Dim sQuery, myHandingID, myDecorEndID, myDecorHandID, myNotes As String
        Dim dExchRate As Double
        sQuery = ""
        ' The stored total discount is the list price minus the discounted price, so a list price
        ' of 100 and a discounted price of 85 store 15.00. A discounted price of 0 means no
        ' discount, and 0 is stored.
        If myDiscPrice <> 0 Then
            myDiscPrice = myList - myDiscPrice
        Else
            myDiscPrice = 0
        End If

        'Check Handing
        If cboxItemHanding.Text <> "" Then
            ' The handing ID is picked from arrHANDING by the combo's list position, which relies
            ' on PopHanding filling the combo and the array in the same order.
            myHandingID = arrHANDING(cboxItemHanding.SelectedIndex).SYSID
        Else
            myHandingID = "NULL"
        End If

        'Check Decor End
        If cboxItemDecEnd.Text <> "" Then
            ' Unlike handing and decor hand, decor end is looked up by its code text rather than
            ' by list position.
            myDecorEndID = GetID("SYSID", "s3ORDERDECOREND", "dCODE='" & Replace(cboxItemDecEnd.Text, "'", "''") & "'")
        Else
            myDecorEndID = "NULL"
        End If

        'Check Decor Hand
        If cboxItemDecHand.Text <> "" Then
            ' Decor hand is read by list position like handing, so arrITEMDECENDHAND must follow
            ' the combo's order.
            myDecorHandID = arrITEMDECENDHAND(cboxItemDecHand.SelectedIndex).SYSID
        Else
            myDecorHandID = "NULL"
        End If

        myNotes = Trim(CheckString(txtItemNotes.Text))
        ' The customer's currency is used, and a result of 0 falls back to the currency flagged
        ' bHOMECURR='True'. The exchange rate is then read for whichever currency was chosen.
        ' lblCUSTID.Text goes into the SQL unquoted, so it must hold a numeric ID.
        iCurrency = GetID("SYSCURRENCIES", "s3CUSTOMER", "SYSID=" & lblCUSTID.Text)
        If iCurrency = 0 Then
            iCurrency = GetID("SYSCURRENCIES", "agCURRENCIES", "bHOMECURR='True'")
        End If
        dExchRate = GetDbl("agCURRENCIES", "rEXCHRATE", "SYSCURRENCIES=" & iCurrency.ToString)

        ' Each column gets its own UpdateData call on the same SYSID. The range, carcass, handle
        ' and drawer IDs come from the form fields that btnUpdateItem_Click set just before this
        ' call.
        UpdateData("s3ORDERDETAIL", "sITEM", lblSTOCKID.Text, "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sRANGE", iItemRangeID.ToString, "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sCARCASS", iItemCarcassID.ToString, "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sHANDLE", iItemHandleID.ToString, "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sDRAWER", iItemDrawerHandleID.ToString, "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sHANDING", myHandingID, "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sDECOREND", myDecorEndID, "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sDECORHAND", myDecorHandID, "SYSID=" & mySYSID)
        ' Quantity and worktop sizes go through NumericSqlValue, so text that will not parse still
        ' yields a number in the SQL.
        UpdateData("s3ORDERDETAIL", "sQTY", NumericSqlValue(txtQty.Text), "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sLENGTH", NumericSqlValue(txtWtopLen.Text), "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sWIDTH", NumericSqlValue(txtWtopDepth.Text), "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sLIST", myList.ToString(System.Globalization.CultureInfo.InvariantCulture), "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sUSERMOD", Str(myDad.UserId), "SYSID=" & mySYSID)
        ' The modification time is written month first, then day, year and 24-hour time.
        UpdateData("s3ORDERDETAIL", "sUSERDATE", "'" & Format(Now, "MM/dd/yyyy HH:mm") & "'", "SYSID=" & mySYSID)
        ' The discount is written with two decimals and a period separator whatever the machine's
        ' culture.
        UpdateData("s3ORDERDETAIL", "sTOTALDISC", myDiscPrice.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture), "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sLINENOTES", "'" & myNotes & "'", "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "SYSCURRENCIES", iCurrency.ToString, "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sEXCHRATE", dExchRate.ToString(System.Globalization.CultureInfo.InvariantCulture), "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sITEMCODE", "'" & CheckString(txtItem.Text) & "'", "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sVATRATE", cnstVATVALUE.ToString(System.Globalization.CultureInfo.InvariantCulture), "SYSID=" & mySYSID)
        UpdateUserModified()


    End Sub

    ''' <summary>
    ''' TryParse tries the current culture first. If that fails, Val reads the leading number, so
    ''' "12abc" gives "12" and empty text gives "0". The result is always in invariant form, such as
    ''' "2.5".
    ''' </summary>
    Private Function NumericSqlValue(ByVal sValue As String) As String
        Dim dValue As Double
        If Not Double.TryParse(sValue, dValue) Then
            dValue = Val(sValue)
        End If
        Return dValue.ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub btnUpdateItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateItem.Click
        Dim bResetRanges, bErrorFound, bItemError As Boolean
        Dim sResult, myOldItem, sPHANTOMS() As String
        Dim myDiscount, myTotalPrice, myTotalCarr, myTotalAss As Double
        Dim myItem, myDrawerItem, sCurrentHand As String
        Dim lValue, lValue2, lStockID As Long
        Dim dTemp, dVATValue As Double
        Dim iNewHand As Long
        Dim dListPrice As Double
        Dim dWT_LEN, dWTOPDEPTH, dWorkValue2, dTemp2 As Double
        Dim cSplitChars() As Char

        ' Access is checked with the form's name and the clicked control's name, so the rule that
        ' applies depends on the button's Name.
        If CanUserAccess(myDad, Me.Name, CStr(sender.name), myDad.UserId.ToString, False) Then
            If lviewItems.SelectedItems.Count > 0 Then
                ' Column 0 holds the stock ID. A row with 0 there goes to the Else at the end,
                ' which deletes its s3ORDERDETAILERRORS record and runs Add Item instead.
                If CDbl(lviewItems.SelectedItems(0).SubItems(0).Text) <> 0 Then
                    bResetRanges = False
                    sResult = ""
                    bErrorFound = False
                    lValue = 0
                    bItemError = False
                    myDiscount = 0
                    myTotalPrice = 0
                    myTotalCarr = 0
                    dVATValue = 0
                    myItem = ""
                    iNewHand = 0
                    myDrawerItem = ""
                    lValue2 = 0
                    myOldItem = ""
                    myTotalAss = 0
                    bItemError = CheckItemForErrors()
                    If Not bItemError Then
                        'DO THIS TO CHECK NUMBER OF ORDERED ITEMS
                        cSplitChars = New Char() {","c}
                        ' myPhantomItemTypes is the comma-separated SO_ADDAS1_TYPES setting read
                        ' in FormStart. Items of those types must keep a quantity of 1: Val turns
                        ' "3" into 3 and empty text into 0, and both are refused.
                        sPHANTOMS = myPhantomItemTypes.Split(cSplitChars, StringSplitOptions.None)
                        If CompareSplitString(sPHANTOMS, lblITEMTYPEID.Text) Then
                            If CDbl(Val(txtQty.Text)) > 1 Or CDbl(Val(txtQty.Text)) = 0 Then
                                cMsgBoxOK("Ok", "The Qty for this item must remain as 1. If you want to Add more then use the 'Add Item' button.", "Item Error", False, False)
                                txtQty.Focus()
                                bItemError = True
                            End If
                        End If
                    End If

                    If Not bItemError Then
                        ' A lookup that returns 0 sets bErrorFound, but the remaining lookups
                        ' still run. The IDs that did resolve are therefore already stored in the
                        ' form fields even when the update is then refused.
                        lValue = GetID("SYSID", "s3RANGES", "rRANGENAME='" & Replace(txtItemRange.Text, "'", "''") & "'")
                        If lValue = 0 Then
                            bErrorFound = True
                        Else
                            iItemRangeID = lValue
                        End If

                        ' The carcass text may match either the colour name or the colour code.
                        lValue = GetID("SYSID", "s3COLOURS", "cNAME='" & Replace(txtItemCarcass.Text, "'", "''") & "' OR cCODE='" & Replace(txtItemCarcass.Text, "'", "''") & "'")
                        If lValue = 0 Then
                            bErrorFound = True
                        Else
                            iItemCarcassID = lValue
                        End If

                        ' An empty handle is allowed and gives an ID of 0, and the drawer handle
                        ' below works the same way.
                        If txtItemHandle.Text <> "" Then
                            lValue = GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & Replace(txtItemHandle.Text, "'", "''") & "'")
                            If lValue = 0 Then
                                bErrorFound = True
                            Else
                                iItemHandleID = lValue
                            End If
                        Else
                            iItemHandleID = 0
                        End If

                        If txtItemDrawerHandle.Text <> "" Then
                            lValue = GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & Replace(txtItemDrawerHandle.Text, "'", "''") & "'")
                            If lValue = 0 Then
                                bErrorFound = True
                            Else
                                iItemDrawerHandleID = lValue
                            End If
                        Else
                            iItemDrawerHandleID = 0
                        End If
                        If Not bErrorFound Then
                            Dim bOldFuzzy As Boolean
                            ' The fuzzy checkbox is cleared for this call and then restored, so
                            ' CheckCodeExists always runs with it unchecked, whatever the user had
                            ' chosen.
                            bOldFuzzy = chkboxItemFuzzy.Checked
                            chkboxItemFuzzy.Checked = False
                            sResult = CheckCodeExists(txtItem.Text, txtItemRange.Text, txtItemCarcass.Text, True, False)
                            chkboxItemFuzzy.Checked = bOldFuzzy
                        End If

                        If Not bErrorFound Then
                            Dim myItemID, myItemHandingID As Long
                            Dim sRecHand, sStrucSQL As String
                            Dim rsIHand As ADODB.Recordset
                            myItemID = GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & Replace(txtItem.Text, "'", "''") & "'")
                            ' The item's default handing comes from its s3STOCKSTRUCTURE row and
                            ' is turned into an hCODE from s3ORDERHANDING. If no row matches,
                            ' sRecHand stays empty.
                            myItemHandingID = GetID("sHANDING", "s3STOCKSTRUCTURE", "sSTOCKID=" & myItemID.ToString)
                            sRecHand = ""
                            sStrucSQL = ""
                            rsIHand = New ADODB.Recordset
                            sStrucSQL = "SELECT TOP 1 hCODE FROM s3ORDERHANDING WHERE SYSID=" & myItemHandingID.ToString
                            rsIHand.Open(sStrucSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                            If rsIHand.RecordCount > 0 Then
                                sRecHand = rsIHand.Fields("hCODE").Value
                            End If
                            rsIHand.Close()

                            ' In VB, comparing a string with Nothing is the same as comparing it
                            ' with empty text, so this test means a non-empty code other than "U".
                            ' A structure handing of "L" with "R" chosen is an error, while "U" or
                            ' no code accepts any handing.
                            If sRecHand <> "U" And sRecHand <> Nothing Then
                                If cboxItemHanding.Text <> sRecHand Then
                                    bErrorFound = True
                                End If
                            End If
                        End If

                        ' Saving goes ahead only when the code check returns exactly "OK" and no
                        ' lookup or handing error was found. Any other result changes nothing and
                        ' shows no message from this method.
                        If Not bResetRanges And sResult = "OK" And Not bErrorFound Then
                            lStockID = CLng(lblSTOCKID.Text)
                            dListPrice = CDbl(lblListPrice.Text)

                            'Get New Handles
                            If lblITEMTYPEID.Text = "1" Or lblITEMTYPEID.Text = "12" Then
                                myItem = txtItemHandle.Text
                                iNewHand = iItemHandleID
                                myDrawerItem = txtItemDrawerHandle.Text
                                lValue2 = iItemDrawerHandleID
                            Else
                                myItem = ""
                                iNewHand = 0
                                iItemHandleID = 0
                                myDrawerItem = ""
                                lValue2 = 0
                                iItemDrawerHandleID = 0
                            End If

                            ' Underlining marks a row that has notes.
                            If Trim(txtItemNotes.Text) <> "" Then
                                lviewItems.SelectedItems(0).Font = New Font(lviewItems.Font, FontStyle.Underline)
                            Else
                                lviewItems.SelectedItems(0).Font = New Font(lviewItems.Font, FontStyle.Regular)
                            End If

                            ' The totals are read only when prices are calculated and the order is
                            ' not FOC; otherwise they start from 0 and are not written back.
                            ' myTotalCarr holds sAPPL and myTotalAss holds sCARR, and each goes
                            ' back to the column it came from.
                            If bCalcPrices Then
                                If Not IsFOC() Then
                                    myTotalPrice = Format(CDbl(GetDoubleValue("sFURN", "s3ORDERPRICE", "sORDERNO=" & iOrdNo)), "0.00")
                                    myTotalCarr = Format(CDbl(GetDoubleValue("sAPPL", "s3ORDERPRICE", "sORDERNO=" & iOrdNo)), "0.00")
                                    myTotalAss = Format(CDbl(GetDoubleValue("sCARR", "s3ORDERPRICE", "sORDERNO=" & iOrdNo)), "0.00")
                                End If
                            End If
                            ' The old line's value comes off the total for its old type: type 16
                            ' from myTotalCarr, type 18 from myTotalAss, and any other type from
                            ' myTotalPrice. The old discounted price is used when it is nonzero,
                            ' else the old list price, so 80 at a quantity of 2 removes 160. Type
                            ' 14 always uses the discounted price, even when it is 0.
                            If myOldItemType = "14" Then
                                'Remove Discount Net Price
                                myTotalPrice = myTotalPrice - (myOldDiscPrice * myOldQty)
                            ElseIf myOldItemType = "16" Then
                                'Remove Discount for Apple Items
                                If myOldDiscPrice <> 0 Then
                                    myTotalCarr = myTotalCarr - (myOldDiscPrice * myOldQty)
                                Else
                                    myTotalCarr = myTotalCarr - (myOldListPrice * myOldQty)
                                End If
                            ElseIf myOldItemType = "18" Then
                                'Remove Discount for Assembly Items
                                If myOldDiscPrice <> 0 Then
                                    myTotalAss = myTotalAss - (myOldDiscPrice * myOldQty)
                                Else
                                    myTotalAss = myTotalAss - (myOldListPrice * myOldQty)
                                End If
                            Else
                                If myOldDiscPrice <> 0 Then
                                    myTotalPrice = myTotalPrice - (myOldDiscPrice * myOldQty)
                                Else
                                    myTotalPrice = myTotalPrice - (myOldListPrice * myOldQty)
                                End If
                            End If
                            If lblITEMTYPEID.Text = "14" Then   'Remove Wtop Length * Price
                                ' Worktop prices are per unit size. Type "L" multiplies by the
                                ' length and "A" by length times depth, so a price of 50 with
                                ' length 3 gives 150, and with depth 0.6 gives 90. Any other type
                                ' keeps the price from lblListPrice.
                                sCurrentHand = getWorktopType(lblSTOCKID.Text)
                                If sCurrentHand = "L" Then
                                    dWorkValue2 = dListPrice
                                    dTemp2 = CDbl(txtWtopLen.Text)
                                    dListPrice = dWorkValue2 * dTemp2
                                End If
                                If sCurrentHand = "A" Then
                                    dTemp = dListPrice
                                    dWT_LEN = CDbl(txtWtopLen.Text)
                                    dWTOPDEPTH = CDbl(txtWtopDepth.Text)
                                    dListPrice = dTemp * (dWT_LEN * dWTOPDEPTH)
                                End If
                            End If
                            ' The swap-item price is added after the worktop sizing, so it is not
                            ' multiplied by length or depth.
                            dListPrice = dListPrice + AddSwapItemPrice(lblSTOCKID.Text, cboxItemDecEnd.Text, cboxItemDecHand.Text, txtItemRange.Text)

                            'Calc Discount
                            myDiscount = GetItemDiscount(lblCUSTID.Text, lblITEMTYPEID.Text, dListPrice)

                            'Use this if Item is a Work Top
                            If lblITEMTYPEID.Text = "14" Then
                                ' myDiscount is the discounted unit price: when nonzero it
                                ' replaces dListPrice in the totals, and it is rounded to two
                                ' decimals by Format before being multiplied by the quantity.
                                ' Worktops always add the discounted price, even when it is 0.
                                myTotalPrice = myTotalPrice + (Format(myDiscount, "0.00") * CDbl(txtQty.Text))
                            ElseIf lblITEMTYPEID.Text = "16" Then
                                'Work out Apple Discount
                                If myDiscount <> 0 Then
                                    myTotalCarr = myTotalCarr + (Format(myDiscount, "0.00") * CDbl(txtQty.Text))
                                Else
                                    myTotalCarr = myTotalCarr + (dListPrice * CDbl(txtQty.Text))
                                End If
                            ElseIf lblITEMTYPEID.Text = "18" Then
                                'Work out Assembly Discount
                                If myDiscount <> 0 Then
                                    myTotalAss = myTotalAss + (Format(myDiscount, "0.00") * CDbl(txtQty.Text))
                                Else
                                    myTotalAss = myTotalAss + (dListPrice * CDbl(txtQty.Text))
                                End If
                            Else
                                If myDiscount <> 0 Then
                                    myTotalPrice = myTotalPrice + (Format(myDiscount, "0.00") * CDbl(txtQty.Text))
                                Else
                                    myTotalPrice = myTotalPrice + (dListPrice * CDbl(txtQty.Text))
                                End If
                            End If


                            ' The old code is read before column 2 is overwritten below, because
                            ' the change log reports it.
                            myOldItem = lviewItems.SelectedItems(0).SubItems(2).Text
                            lviewItems.SelectedItems(0).ForeColor = Color.Green
                            ' Both list views are updated at the same row index, but some columns
                            ' differ between them. The drawer handle is column 19 in lviewItems
                            ' and 14 in lvItemsPrice, and the depth is column 21 and 15.
                            lviewItems.SelectedItems(0).SubItems(0).Text = lblSTOCKID.Text
                            lviewItems.SelectedItems(0).SubItems(1).Text = txtQty.Text
                            lvItemsPrice.Items(lviewItems.SelectedItems(0).Index).SubItems(1).Text = txtQty.Text
                            lviewItems.SelectedItems(0).SubItems(2).Text = txtItem.Text
                            lvItemsPrice.Items(lviewItems.SelectedItems(0).Index).SubItems(2).Text = txtItem.Text
                            lviewItems.SelectedItems(0).SubItems(3).Text = txtItemDesc.Text
                            lvItemsPrice.Items(lviewItems.SelectedItems(0).Index).SubItems(3).Text = txtItemDesc.Text
                            lviewItems.SelectedItems(0).SubItems(4).Text = txtItemRange.Text
                            lvItemsPrice.Items(lviewItems.SelectedItems(0).Index).SubItems(4).Text = txtItemRange.Text
                            lviewItems.SelectedItems(0).SubItems(5).Text = txtItemCarcass.Text
                            lvItemsPrice.Items(lviewItems.SelectedItems(0).Index).SubItems(5).Text = txtItemCarcass.Text
                            lviewItems.SelectedItems(0).SubItems(6).Text = myItem
                            lvItemsPrice.Items(lviewItems.SelectedItems(0).Index).SubItems(6).Text = myItem
                            lviewItems.Items(lviewItems.SelectedItems(0).Index).SubItems(19).Text = myDrawerItem
                            lvItemsPrice.Items(lviewItems.SelectedItems(0).Index).SubItems(14).Text = myDrawerItem

                            lviewItems.SelectedItems(0).SubItems(7).Text = cboxItemHanding.Text
                            lvItemsPrice.Items(lviewItems.SelectedItems(0).Index).SubItems(7).Text = cboxItemHanding.Text
                            lviewItems.SelectedItems(0).SubItems(8).Text = cboxItemDecEnd.Text
                            lvItemsPrice.Items(lviewItems.SelectedItems(0).Index).SubItems(8).Text = cboxItemDecEnd.Text
                            lviewItems.SelectedItems(0).SubItems(9).Text = cboxItemDecHand.Text
                            lvItemsPrice.Items(lviewItems.SelectedItems(0).Index).SubItems(9).Text = cboxItemDecHand.Text
                            lviewItems.SelectedItems(0).SubItems(10).Text = txtWtopLen.Text
                            lvItemsPrice.Items(lviewItems.SelectedItems(0).Index).SubItems(10).Text = txtWtopLen.Text
                            lviewItems.SelectedItems(0).SubItems(21).Text = txtWtopDepth.Text
                            lvItemsPrice.Items(lviewItems.SelectedItems(0).Index).SubItems(15).Text = txtWtopDepth.Text
                            ' Column 11 of lvItemsPrice gets the repriced list price and its
                            ' column 12 the discounted price, while column 11 of lviewItems only
                            ' gets "Y".
                            lvItemsPrice.Items(lviewItems.SelectedItems(0).Index).SubItems(11).Text = Format(dListPrice, "0.00")
                            lviewItems.SelectedItems(0).SubItems(11).Text = "Y"

                            ' Columns 12 to 17 and 20 hold IDs and are left empty when the
                            ' matching text is empty. Columns 14 and 20 take iNewHand and lValue2,
                            ' so for types other than 1 and 12 they show 0 whenever handle text is
                            ' present.
                            If txtItemRange.Text = "" Then
                                lviewItems.SelectedItems(0).SubItems(12).Text = ""
                            Else
                                lviewItems.SelectedItems(0).SubItems(12).Text = CStr(iItemRangeID)
                            End If
                            If txtItemCarcass.Text = "" Then
                                lviewItems.SelectedItems(0).SubItems(13).Text = ""
                            Else
                                lviewItems.SelectedItems(0).SubItems(13).Text = CStr(iItemCarcassID)
                            End If
                            If txtItemHandle.Text = "" Then
                                lviewItems.SelectedItems(0).SubItems(14).Text = ""
                            Else
                                lviewItems.SelectedItems(0).SubItems(14).Text = CStr(iNewHand)
                            End If
                            If txtItemDrawerHandle.Text = "" Then
                                lviewItems.SelectedItems(0).SubItems(20).Text = ""
                            Else
                                lviewItems.SelectedItems(0).SubItems(20).Text = CStr(lValue2)
                            End If
                            If cboxItemHanding.Text = "" Then
                                lviewItems.SelectedItems(0).SubItems(15).Text = ""
                            Else
                                lviewItems.SelectedItems(0).SubItems(15).Text = CStr(arrHANDING(cboxItemHanding.SelectedIndex).SYSID)
                            End If
                            If cboxItemDecEnd.Text = "" Then
                                lviewItems.SelectedItems(0).SubItems(16).Text = ""
                            Else
                                ' The decor end ID is looked up by code again here, and UpdateItem
                                ' repeats the same lookup.
                                lviewItems.SelectedItems(0).SubItems(16).Text = CStr(GetID("SYSID", "s3ORDERDECOREND", "dCODE='" & Replace(cboxItemDecEnd.Text, "'", "''") & "'"))
                            End If
                            If cboxItemDecHand.Text = "" Then
                                lviewItems.SelectedItems(0).SubItems(17).Text = ""
                            Else
                                lviewItems.SelectedItems(0).SubItems(17).Text = CStr(arrITEMDECENDHAND(cboxItemDecHand.SelectedIndex).SYSID)
                            End If
                            btnUpdateItem.Enabled = False
                            lvItemsPrice.Items(lviewItems.SelectedItems(0).Index).SubItems(12).Text = Format(myDiscount, "0.00")
                            ' Column 18 of the selected row is the s3ORDERDETAIL key that
                            ' UpdateItem writes to.
                            UpdateItem(lviewItems.SelectedItems(0).SubItems(18).Text, myDiscount, dListPrice)
                            If myDiscount <> 0 Then
                                dVATValue = dVATValue + (myDiscount / 100 * GetVATValue("s3EXTERNAL", "eVALUE", "eCODE='STD'"))
                            Else
                                dVATValue = dVATValue + ((CDbl(lblListPrice.Text)) / 100 * GetVATValue("s3EXTERNAL", "eVALUE", "eCODE='STD'"))
                            End If

                            If bCalcPrices Then
                                If Not IsFOC() Then
                                    If lblITEMTYPEID.Text = "18" Then
                                        ' Both branches write the same three values; only the
                                        ' order of the statements differs.
                                        UpdateData("s3ORDERPRICE", "sCARR", myTotalAss.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture), "sORDERNO=" & iOrdNo)
                                        UpdateData("s3ORDERPRICE", "sFURN", myTotalPrice.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture), "sORDERNO=" & iOrdNo)
                                        UpdateData("s3ORDERPRICE", "sAPPL", myTotalCarr.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture), "sORDERNO=" & iOrdNo)
                                    Else
                                        UpdateData("s3ORDERPRICE", "sFURN", myTotalPrice.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture), "sORDERNO=" & iOrdNo)
                                        UpdateData("s3ORDERPRICE", "sAPPL", myTotalCarr.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture), "sORDERNO=" & iOrdNo)
                                        UpdateData("s3ORDERPRICE", "sCARR", myTotalAss.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture), "sORDERNO=" & iOrdNo)
                                    End If
                                End If
                            End If

                            UpdateUserModified()
                            GetUserUpdateInfo()
                            ' When change recording is on, the log names both codes if the code
                            ' changed, such as "Amended Item from 'A' to 'B'."
                            If bRecChanges Then
                                If myOldItem <> txtItem.Text Then
                                    RecChange("Amended Item from '" & myOldItem & "' to '" & txtItem.Text & "'.")
                                Else
                                    RecChange("Amended Item '" & txtItem.Text & "'.")
                                End If
                            End If
                            bItemsAmended = True
                            ClearItemInfo()
                        End If
                    End If
                    ' This message covers only lookup and handing failures. Errors from
                    ' CheckItemForErrors or the phantom quantity check never reach it, because
                    ' bErrorFound stays False on that path.
                    If bErrorFound Then
                        cMsgBoxOK("Ok", "You are trying to Add Invalid data. Check the Range, Carcass, Handle Details and Handing Combinations are correct.", "Error", False, False)
                    End If
                Else
                    ' Column 18 gives the key of the error record to delete before the line is
                    ' added again.
                    DelData("s3ORDERDETAILERRORS", "SYSID=" & lviewItems.SelectedItems(0).SubItems(18).Text)
                    btnAddItem.PerformClick()
                End If
            End If
        Else
            'Exit for the user - they cannot modify this data
            Exit Sub
        End If
    End Sub
    Private Sub btnSaveOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveOrder.Click
    End Sub

#Region " Windows Form Designer generated code "

#End Region


End Class
