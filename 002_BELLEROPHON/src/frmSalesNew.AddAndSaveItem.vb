' Adds one order line on the sales form by checking the chosen customer, item, range, carcass,
' handles and handing, then writing the line to two list views and to the s3ORDERDETAIL table.
' AddItem resolves each entered code to its database ID and keeps those IDs in form-level fields
' (iItemRangeID, iItemCarcassID, iItemHandleID, iItemDrawerHandleID). SaveItem reads those same
' fields when it builds the insert, so it must run after AddItem has set them. When price
' calculation is on, the running furniture, appliance and carriage totals in s3ORDERPRICE are
' reloaded, increased by the new line and written back. ClearItemInfo resets the entry fields for
' the next item, and the code search button runs the item-code check on its own.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ADODB
Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When set, AddItem reloads the order's stored totals from s3ORDERPRICE and writes the new
    ''' totals back, except for free-of-charge orders.
    ''' </summary>
    Private bCalcPrices As Boolean
    ''' <summary>
    ''' Kept in the same order as the items of cboxItemHanding, because the combo's SelectedIndex is
    ''' used directly as the index to find the handing SYSID.
    ''' </summary>
    Private arrHANDING() As HANDING
    ''' <summary>
    ''' Kept in the same order as the items of cboxItemDecHand, and indexed by that combo's
    ''' SelectedIndex to get the decor-hand SYSID.
    ''' </summary>
    Private arrITEMDECENDHAND() As DECENDHAND

    ''' <summary>
    ''' Two error flags are used: myItemErr stops the add with no message of its own, while myErr
    ''' leads to one general "invalid data" message at the end.
    ''' </summary>
    Private Sub AddItem(Optional ByVal bShowMsg As Boolean = True)
        Dim myErr As Boolean = False
        Dim myItemErr As Boolean = False
        Dim myRangeID As Long
        Dim iItemDiscount As Double
        Dim iItmStat As String = ""
        Dim newItem As System.Windows.Forms.ListViewItem
        Dim newItemPrice As System.Windows.Forms.ListViewItem

        iItemDiscount = 0

        myRangeID = 0
        myErr = False

        Dim tot_price As Double
        Dim tot_price_app As Double
        Dim tot_price_carr As Double
        Dim myHandle, myDrawerHandle As String
        Dim myHandleID, myDrawerHandleID As Long
        Dim dVATVALUE As Double
        tot_price = 0
        tot_price_app = 0
        tot_price_carr = 0
        dVATVALUE = 0

        myHandle = ""
        myHandleID = 0
        myDrawerHandle = ""
        myDrawerHandleID = 0

        If Not myItemErr Then
            ' A customer ID of 0 means no customer has been picked yet, and lines cannot be added
            ' without one.
            If lblCUSTID.Text = 0 Then
                myItemErr = True
                s3GBCode.cMsgBoxOK("Ok", "You must choose a Valid Customer before you Can Add Items to this Order.", "Customer Error", False, False)
            End If
        End If
        If Not myItemErr Then
            myItemErr = CheckItemForErrors()
        End If

        If Not myItemErr Then
            ' The range must exist by name and be marked available. A zero ID from the lookup
            ' means no match was found.
            myRangeID = GetID("SYSID", "s3RANGES", "rRANGENAME='" & txtItemRange.Text.Replace("'", "''") & "' AND rAVAILABLE='True'")
            If myRangeID = 0 Then
                myErr = True
            Else
                iItemRangeID = myRangeID
            End If
            ' The carcass can be entered either as its colour name or as its code.
            myRangeID = Me.GetID("SYSID", "s3COLOURS", "cNAME='" & Me.txtItemCarcass.Text.Replace("'", "''") & "' OR cCODE='" & Me.txtItemCarcass.Text.Replace("'", "''") & "'")
            If myRangeID = 0 Then
                myErr = True
            Else
                iItemCarcassID = myRangeID
            End If

            ' Handles are optional. An empty box stores ID 0 instead of being treated as an error.
            If Me.txtItemHandle.Text <> "" Then
                myRangeID = Me.GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & Me.txtItemHandle.Text.Replace("'", "''") & "'")
                If myRangeID = 0 Then
                    myErr = True
                Else
                    iItemHandleID = myRangeID
                End If
            Else
                iItemHandleID = 0
            End If

            If Me.txtItemDrawerHandle.Text <> "" Then
                myRangeID = Me.GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & Me.txtItemDrawerHandle.Text.Replace("'", "''") & "'")
                If myRangeID = 0 Then
                    myErr = True
                Else
                    iItemDrawerHandleID = myRangeID
                End If
            Else
                iItemDrawerHandleID = 0
            End If

            If Not myErr Then
                ' The fuzzy-match checkbox is turned off for this exact code check and then put
                ' back, so the user's choice is kept.
                Dim fuzzy As Boolean = chkboxItemFuzzy.Checked
                chkboxItemFuzzy.Checked = False
                iItmStat = Me.CheckCodeExists(Me.txtItem.Text, _
                                              Me.txtItemRange.Text, _
                                              Me.txtItemCarcass.Text, _
                                              bShowMsg, _
                                              False)
                chkboxItemFuzzy.Checked = fuzzy
            End If

            If Not myErr Then
                ' Reads the stock item's default handing. If it is "U" or nothing is found, any
                ' handing is allowed; otherwise the handing chosen in the combo must match it
                ' exactly.
                Dim stockid As Long = Me.GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & Me.txtItem.Text.Replace("'", "''") & "'")
                Dim defaultHanding As Long = Me.GetID("sHANDING", "s3STOCKSTRUCTURE", "sSTOCKID=" & stockid.ToString)
                Dim iHanding As String = ""

                Dim sSQL As String = ""
                Dim rs As New Recordset

                sSQL = "SELECT TOP 1 hCODE FROM s3ORDERHANDING WHERE SYSID=" & defaultHanding.ToString
                rs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, -1)
                If rs.RecordCount > 0 Then
                    iHanding = rs.Fields("hCODE").Value
                End If
                rs.Close()

                If iHanding <> "U" And iHanding <> Nothing Then
                    If cboxItemHanding.Text <> iHanding Then
                        myErr = True
                    End If
                End If

            End If

            ' The line is added only if every lookup succeeded and CheckCodeExists returned "OK".
            If (Not myErr) And (iItmStat = "OK" And (Not myErr)) Then
                Dim iLStock As Long = lblSTOCKID.Text
                Dim iLPrice As Double = lblListPrice.Text

                newItem = New System.Windows.Forms.ListViewItem(CStr(iLStock))
                newItemPrice = New System.Windows.Forms.ListViewItem(CStr(iLStock))

                ' Only item types 1 and 12 keep handle details. For all other types the shared
                ' handle ID fields are also set to 0, so SaveItem stores no handle for them.
                If lblITEMTYPEID.Text = "1" Or lblITEMTYPEID.Text = "12" Then
                    myHandle = txtItemHandle.Text
                    myHandleID = iItemHandleID
                    myDrawerHandle = txtItemDrawerHandle.Text
                    myDrawerHandleID = iItemDrawerHandleID

                Else
                    myHandle = ""
                    myHandleID = 0
                    iItemHandleID = 0

                    myDrawerHandle = ""
                    myDrawerHandleID = 0
                    iItemDrawerHandleID = 0


                End If

                Dim dLenPrice As Double
                Dim dLength As Double
                Dim dAreaPrice As Double
                Dim dAreaLength As Double

                ' Worktops (type 14) are priced by size when sold by length ("L") or by area
                ' ("A"). For example, a list price of 50 and a length of 3 gives 150. With a depth
                ' of 0.6 as well, area pricing gives 50 × 3 × 0.6 = 90. Any other sold-by value
                ' leaves the unit price as it is.
                If lblITEMTYPEID.Text = "14" Then
                    Dim worktoptype As String = getWorktopType(lblSTOCKID.Text)
                    If worktoptype = "L" Then
                        dLenPrice = iLPrice
                        dLength = txtWtopLen.Text
                        iLPrice = dLenPrice * dLength
                    End If
                    If worktoptype = "A" Then
                        dAreaPrice = iLPrice
                        dAreaLength = txtWtopLen.Text
                        Dim dAreaDepth As Double = txtWtopDepth.Text
                        iLPrice = dAreaPrice * (dAreaLength * dAreaDepth)
                    End If

                End If


                ' The swap-item price for the chosen decor end and hand is added before the
                ' discount is worked out, so the discount applies to the combined price.
                iLPrice = iLPrice + AddSwapItemPrice(lblSTOCKID.Text, cboxItemDecEnd.Text, cboxItemDecHand.Text, txtItemRange.Text)
                iItemDiscount = GetItemDiscount(lblCUSTID.Text, lblITEMTYPEID.Text, iLPrice)

                ' Both rows share the same first columns in the same order. After these, the price
                ' row gets the unit price, and the items row gets the flag and the IDs.
                newItem.SubItems.Add(txtQty.Text)
                newItemPrice.SubItems.Add(txtQty.Text)
                newItem.SubItems.Add(txtItem.Text)
                newItemPrice.SubItems.Add(txtItem.Text)
                newItem.SubItems.Add(txtItemDesc.Text)
                newItemPrice.SubItems.Add(txtItemDesc.Text)
                newItem.SubItems.Add(txtItemRange.Text)
                newItemPrice.SubItems.Add(txtItemRange.Text)
                newItem.SubItems.Add(txtItemCarcass.Text)
                newItemPrice.SubItems.Add(txtItemCarcass.Text)
                newItem.SubItems.Add(myHandle)
                newItemPrice.SubItems.Add(myHandle)
                newItem.SubItems.Add(cboxItemHanding.Text)
                newItemPrice.SubItems.Add(cboxItemHanding.Text)
                newItem.SubItems.Add(cboxItemDecEnd.Text)
                newItemPrice.SubItems.Add(cboxItemDecEnd.Text)
                newItem.SubItems.Add(cboxItemDecHand.Text)
                newItemPrice.SubItems.Add(cboxItemDecHand.Text)
                newItem.SubItems.Add(txtWtopLen.Text)
                newItemPrice.SubItems.Add(txtWtopLen.Text)


                newItemPrice.SubItems.Add(Format(CDbl(iLPrice), "0.00"))

                newItem.SubItems.Add("Y")

                ' Each ID column is filled only when its text box or combo has a value. Otherwise
                ' it is left blank to match the NULL or 0 that SaveItem writes.
                If txtItemRange.Text = "" Then
                    newItem.SubItems.Add("")
                Else
                    newItem.SubItems.Add(iItemRangeID)
                End If
                If txtItemCarcass.Text = "" Then
                    newItem.SubItems.Add("")
                Else
                    newItem.SubItems.Add(iItemCarcassID)
                End If
                If txtItemHandle.Text = "" Then
                    newItem.SubItems.Add("")
                Else
                    newItem.SubItems.Add(myHandleID)
                End If
                If cboxItemHanding.Text = "" Then
                    newItem.SubItems.Add("")
                Else
                    newItem.SubItems.Add(arrHANDING(cboxItemHanding.SelectedIndex).SYSID)
                End If
                If cboxItemDecEnd.Text = "" Then
                    newItem.SubItems.Add("")
                Else
                    ' The decor end ID is looked up by its code in the database, rather than taken
                    ' from an array like handing and decor hand.
                    newItem.SubItems.Add(GetID("SYSID", "s3ORDERDECOREND", "dCODE='" & cboxItemDecEnd.Text.Replace("'", "''") & "'"))
                End If
                If cboxItemDecHand.Text = "" Then
                    newItem.SubItems.Add("")
                Else
                    newItem.SubItems.Add(arrITEMDECENDHAND(cboxItemDecHand.SelectedIndex).SYSID)
                End If

                ' This one new seed becomes the SYSID of the saved detail row and is placed in
                ' both list-view rows, which ties the three together.
                Dim newid As Long = s3GBCode.GetNewSeed(myDad)
                Dim strID As String = newid.ToString()

                newItem.SubItems.Add(strID)
                newItem.SubItems.Add(myDrawerHandle)
                If txtItemDrawerHandle.Text = "" Then
                    newItem.SubItems.Add("")
                Else
                    newItem.SubItems.Add(myDrawerHandleID)
                End If

                newItemPrice.SubItems.Add(Format(iItemDiscount, "0.00"))
                newItemPrice.SubItems.Add(strID)
                newItemPrice.SubItems.Add(myDrawerHandle)

                ' Lines that have notes are shown underlined in the items list.
                If Trim(txtItemNotes.Text) <> "" Then
                    newItem.Font = New System.Drawing.Font(Me.lviewItems.Font, FontStyle.Underline)
                End If
                newItem.SubItems.Add(txtWtopDepth.Text)
                newItemPrice.SubItems.Add(txtWtopDepth.Text)

                newItem.SubItems.Add("")
                Me.lviewItems.Items.AddRange(New System.Windows.Forms.ListViewItem() {newItem})
                Me.lvItemsPrice.Items.AddRange(New System.Windows.Forms.ListViewItem() {newItemPrice})
                btnSaveOrder.Enabled = True
                btnRemoveAll.Enabled = True

                Me.lviewItems.Items.Item(Me.lviewItems.Items.Count - 1).EnsureVisible()

                ' The discounted unit price is passed as myDiscPrice and the undiscounted price as
                ' myList. SaveItem uses the two to work out the discount amount it stores.
                Call SaveItem(strID, iItemDiscount, iLPrice)

                ' If totals are not reloaded here, they start at zero, so the sums below count
                ' only this line.
                If bCalcPrices Then
                    If Not IsFOC() Then
                        tot_price = Format(CDbl(GetDoubleValue("sFURN", "s3ORDERPRICE", "sORDERNO=" & iOrdNo)), "0.00")
                        tot_price_app = Format(CDbl(GetDoubleValue("sAPPL", "s3ORDERPRICE", "sORDERNO=" & iOrdNo)), "0.00")
                        tot_price_carr = Format(CDbl(GetDoubleValue("sCARR", "s3ORDERPRICE", "sORDERNO=" & iOrdNo)), "0.00")
                    End If
                End If
                ' Each line adds quantity × unit price to one total: type 16 goes to appliances,
                ' type 18 goes to carriage, and every other type (including worktops) goes to
                ' furniture. A discounted price is used when one exists, rounded to two places.
                ' For example, a list price of 100, a discounted price of 85 and a quantity of 2
                ' add 170.
                If lblITEMTYPEID.Text = "14" Then
                    If iItemDiscount <> 0 Then
                        tot_price += CDbl(Format(iItemDiscount, "0.00")) * CDbl(txtQty.Text)
                    Else
                        tot_price += (iLPrice) * (CDbl(txtQty.Text))
                    End If
                Else
                    If lblITEMTYPEID.Text = "16" Then
                        If iItemDiscount <> 0 Then
                            tot_price_app += CDbl(Format(iItemDiscount, "0.00")) * CDbl(txtQty.Text)
                        Else
                            tot_price_app += (iLPrice) * (CDbl(txtQty.Text))
                        End If
                    Else
                        If lblITEMTYPEID.Text = "18" Then
                            If iItemDiscount <> 0 Then
                                tot_price_carr += CDbl(Format(iItemDiscount, "0.00")) * CDbl(txtQty.Text)
                            Else
                                tot_price_carr += (iLPrice) * (CDbl(txtQty.Text))
                            End If
                        Else
                            If iItemDiscount <> 0 Then
                                tot_price += CDbl(Format(iItemDiscount, "0.00")) * CDbl(txtQty.Text)
                            Else
                                tot_price += (iLPrice) * (CDbl(txtQty.Text))
                            End If
                        End If
                    End If
                End If
                If iItemDiscount <> 0 Then
                    dVATVALUE += (iItemDiscount / 100) * GetVATValue("s3EXTERNAL", "eVALUE", "eCODE='STD'")
                Else
                    dVATVALUE += (iLPrice / 100) * GetVATValue("s3EXTERNAL", "eVALUE", "eCODE='STD'")
                End If

                ' Carriage lines write carriage and appliance totals, and all other lines write
                ' furniture and appliance totals, so the total just changed is always one of those
                ' written. The invariant culture makes sure the SQL gets a dot as the decimal
                ' separator.
                If bCalcPrices Then
                    If Not IsFOC() Then
                        If lblITEMTYPEID.Text = "18" Then
                            UpdateData("s3ORDERPRICE", "sCARR", tot_price_carr.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture), "sORDERNO=" & iOrdNo)
                            UpdateData("s3ORDERPRICE", "sAPPL", tot_price_app.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture), "sORDERNO=" & iOrdNo)
                        Else
                            UpdateData("s3ORDERPRICE", "sFURN", tot_price.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture), "sORDERNO=" & iOrdNo)
                            UpdateData("s3ORDERPRICE", "sAPPL", tot_price_app.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture), "sORDERNO=" & iOrdNo)
                        End If

                    End If
                End If

            End If
        End If
        ' One message covers every lookup and handing failure, without saying which check failed.
        If myErr Then
            Call s3GBCode.cMsgBoxOK("Ok", "You are trying to Add Invalid data. Check the Range, Carcass, Handle Details and Handing Combinations are correct.", "Error", False, False)
        End If
    End Sub
    ''' <summary>
    ''' Returns the sSOLDBY value for a stock ID. Any error while reading, such as an empty
    ''' recordset, returns an empty string, which AddItem treats as a per-unit price.
    ''' </summary>
    Private Function getWorktopType(ByVal sysid As String) As String
        Dim strType As String = ""
        Try
            Dim rs As ADODB.Recordset
            rs = GetData("s3STOCKDESCRIPTION", "sSOLDBY", "sSTOCKID=" & sysid)
            rs.MoveFirst()
            strType = (rs.Fields("sSOLDBY").Value).ToString
            rs.Close()
        Catch ex As Exception

        End Try
        Return strType

    End Function
    ''' <summary>
    ''' Builds one insert into s3ORDERDETAIL using the form's current entry fields and the IDs that
    ''' AddItem has just set. It then records who changed the order and refreshes that display.
    ''' </summary>
    Private Sub SaveItem(ByVal mySYSID As String, ByVal myDiscPrice As Double, ByVal myList As Double)
        Dim strCols As String = ""
        Dim strVals As String = ""
        Dim strDecorEndSQL As String
        Dim strDecorHandSQL As String
        Dim strHanding As String
        Dim strNotes As String
        Dim iQty As String
        Dim nDiscount As Double

        Dim sCustCurr As Long
        Dim dExchRate As Double
        nDiscount = 0
        ' Numbers are read using the current culture and written in invariant form, so the SQL
        ' always uses a dot decimal. This is why ClearItemInfo sets the worktop boxes to "0"
        ' rather than leaving them empty.
        iQty = CDbl(txtQty.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
        Dim strLength As String = CDbl(txtWtopLen.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
        Dim strWidth As String = CDbl(txtWtopDepth.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)

        ' The stored discount is the amount taken off each unit, not the discounted price. For
        ' example, a list price of 100 and a discounted price of 85 store 15. With no discounted
        ' price, 0 is stored.
        If myDiscPrice <> 0 Then
            nDiscount = myList - myDiscPrice
        End If

        ' Missing handing and decor values become the unquoted SQL keyword NULL in the value list.
        If cboxItemHanding.Text <> "" Then
            strHanding = arrHANDING(Me.cboxItemHanding.SelectedIndex).SYSID
        Else
            strHanding = "NULL"
        End If

        If cboxItemDecEnd.Text <> "" Then
            strDecorEndSQL = GetID("SYSID", "s3ORDERDECOREND", "dCODE='" & cboxItemDecEnd.Text.Replace("'", "''") & "'")
        Else
            strDecorEndSQL = "NULL"
        End If

        If cboxItemDecHand.Text <> "" Then
            strDecorHandSQL = arrITEMDECENDHAND(Me.cboxItemDecHand.SelectedIndex).SYSID
        Else
            strDecorHandSQL = "NULL"
        End If
        strNotes = Trim(s3GBCode.CheckString(Me.txtItemNotes.Text))


        ''get customer currency
        sCustCurr = GetID("SYSCURRENCIES", "s3CUSTOMER", "SYSID=" & lblCUSTID.Text)
        ' If the customer has no currency set, the home currency is used, and the exchange rate is
        ' read for whichever currency was chosen.
        If sCustCurr = 0 Then
            sCustCurr = GetID("SYSCURRENCIES", "agCURRENCIES", "bHOMECURR='True'")
        End If
        dExchRate = GetDbl("agCURRENCIES", "rEXCHRATE", "SYSCURRENCIES=" & sCustCurr.ToString)

        ' The values below must stay in the same order and count as these columns. New lines are
        ' always saved as not exploded, with the fixed standard VAT rate.
        strCols = "SYSID,sITEM,sRANGE,sCARCASS,sHANDLE,sDRAWER,sHANDING,sDECOREND,sDECORHAND,sQTY,sLENGTH,sLIST,sUSERMOD,sUSERDATE,sORDERID,sTOTALDISC,sLINENOTES,sEXPLODED,sWIDTH,SYSCURRENCIES,sEXCHRATE,sITEMCODE,sVATRATE"
        strVals = mySYSID & "," & lblSTOCKID.Text & "," & iItemRangeID.ToString & "," & _
                  iItemCarcassID.ToString & "," & iItemHandleID.ToString & "," & iItemDrawerHandleID.ToString() & "," & _
                  strHanding & "," & strDecorEndSQL & "," & strDecorHandSQL & "," & iQty & "," & _
                  strLength & "," & myList.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & Str(myDad.UserId) & ",'" & _
                  Format(Now, "MM/dd/yyyy HH:mm") & "'," & iOrdNo & "," & nDiscount.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture) & ",'" & strNotes & "','False'," & _
                  strWidth & "," & sCustCurr.ToString & "," & dExchRate.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & s3GBCode.CheckString(txtItem.Text) & "'," & s3GBCode.cnstVATVALUE.ToString(System.Globalization.CultureInfo.InvariantCulture)

        ' SaveData runs the insert. The two calls after it update and then redisplay the
        ' user-modified information for the order.
        Call SaveData("s3ORDERDETAIL", strCols, strVals)
        UpdateUserModified()
        GetUserUpdateInfo()
    End Sub
    ''' <summary>
    ''' Resets the item entry area for the next line. Quantity goes back to 1, handing to "U", and
    ''' the hidden stock, price, type and length labels to 0.
    ''' </summary>
    Private Sub ClearItemInfo()
        txtQty.Text = "1"
        txtItem.Text = ""
        cboxItemHanding.Text = "U"
        Dim iHandingIndex As Short = cboxItemHanding.SelectedIndex
        cboxItemHanding.SelectedIndex = iHandingIndex
        txtItemType.Text = ""
        txtItemDesc.Text = ""
        lblSTOCKID.Text = "0"
        lblListPrice.Text = "0"
        lblITEMTYPEID.Text = "0"
        lblITEMLENGTH.Text = "0"
        cboxItemDecEnd.Text = ""
        cboxItemDecHand.Text = ""
        txtItem.Focus()
        ' The worktop length and depth boxes are hidden until a worktop is chosen. They are set to
        ' "0" so that SaveItem can still parse them for other items.
        lblWtopLen.Visible = False
        txtWtopLen.Visible = False

        lblWtopDepth.Visible = False
        txtWtopDepth.Visible = False
        txtWtopLen.Text = "0"
        txtWtopDepth.Text = "0"
        txtItemNotes.Text = ""
    End Sub
    ''' <summary>
    ''' Runs the item-code check with messages shown, but only when the order is not locked and an
    ''' item code has been entered.
    ''' </summary>
    Private Sub btnCodeSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCodeSearch.Click
        If Not bOrderLocked Then
            If txtItem.Text <> "" Then
                CheckCodeExists(s3GBCode.CheckString(txtItem.Text), txtItemRange.Text, txtItemCarcass.Text, True, False)
            End If
        End If
    End Sub
End Class
