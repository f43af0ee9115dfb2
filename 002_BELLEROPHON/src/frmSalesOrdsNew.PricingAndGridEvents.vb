' Holds the order form's handlers for saving a line item, saving invoice pricing, converting an
' order to a blanket order and calling items off it, showing the longest supplier lead time, and
' driving the customer-order grids and key filters. Values go to the database one column at a time
' through UpdateData, each passed as SQL literal text: numbers unquoted, text and dates wrapped in
' single quotes, and missing lookups as the word NULL. Both save paths end the same way. They
' stamp the user and time, run UpdateUserModified, and copy the saved rows into the order's
' current revision when agREVISIONS marks one.
Imports System
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D
Imports System.Drawing
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Globalization

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Turns user-typed numbers into invariant-culture text so they can go into SQL unquoted.
    ''' Nothing, empty or blank input comes back unchanged. A parse with thousands separators is
    ''' tried first, so "1,234.5" gives "1234.5". If that fails, Val keeps only the leading number,
    ''' so "12abc" gives "12" and "abc" gives "0".
    ''' </summary>
    Private Function NumericText(ByVal myText As String) As String
        Dim myValue As Double
        If myText Is Nothing OrElse myText.Trim = "" Then
            Return myText
        End If
        If Not Double.TryParse(myText.Trim, NumberStyles.Number, CultureInfo.InvariantCulture, myValue) OrElse Double.IsNaN(myValue) OrElse Double.IsInfinity(myValue) Then
            myValue = Val(myText)
        End If
        Return myValue.ToString(CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Writes every edited field of one order line (row mySYSID in s3ORDERDETAIL) from the item
    ''' panel controls and the item IDs held on the form.
    ''' </summary>
    Private Sub UpdateItem(ByVal mySYSID As String, ByVal myDiscPrice As Double, ByVal myList As Double, ByVal bIgnoreListPrice As Boolean)

        Dim iCustCurID As Long
        Dim myDec As String
        Dim myDecHand As String
        Dim myDiscReason As String = ""
        Dim bDiscOverride As Boolean
        Dim myHand As String
        Dim myItemNotes As String
        Dim dExchRate As Double
        Dim iOrderRevNo As Integer

        ' Any nonzero myDiscPrice is a discounted unit price chosen by the user, and zero means no
        ' discount.
        bDiscOverride = CBool(myDiscPrice)

        If bDiscOverride = True Then
            ' The stored figure is the discount amount, not the price. With list 100 and
            ' discounted price 80, sTOTALDISC becomes 20.00.
            myDiscPrice = myList - myDiscPrice
        Else
            myDiscPrice = 0
        End If

        ' The handing and decor combo texts are codes resolved to their lookup SYSID; quotes are
        ' doubled so a code containing an apostrophe still forms a valid filter. An empty combo
        ' stores the literal NULL.
        If cboxItemHanding.Text <> "" Then
            myHand = GetID("SYSID", "s3ORDERHANDING", "hCODE='" & Replace(cboxItemHanding.Text, "'", "''") & "'").ToString
        Else
            myHand = "NULL"
        End If
        If cboxItemDecEnd.Text <> "" Then
            myDec = GetID("SYSID", "s3ORDERDECOREND", "dCODE='" & Replace(cboxItemDecEnd.Text, "'", "''") & "'").ToString
        Else
            myDec = "NULL"
        End If

        If cboxItemDecHand.Text <> "" Then
            myDecHand = GetID("SYSID", "s3ORDERDECORENDHAND", "dCODE='" & Replace(cboxItemDecHand.Text, "'", "''") & "'").ToString
        Else
            myDecHand = "NULL"
        End If


        myItemNotes = Trim(CheckString(txtItemNotes.Text))

        iCustCurID = GetID("SYSCURRENCIES", "s3CUSTOMER", "SYSID=" & lblCUSTID.Text)

        ' A zero currency means the customer has none set, so the currency flagged as home in
        ' agCURRENCIES is used instead. The rate stored with the line then comes from that
        ' currency.
        If iCustCurID = 0 Then
            'assign Home Currency to s3ORD
            iCustCurID = GetID("SYSCURRENCIES", "agCURRENCIES", "bHOMECURR='True'")
        End If
        dExchRate = GetDbl("agCURRENCIES", "rEXCHRATE", "SYSCURRENCIES=" & iCustCurID.ToString)

        UpdateData("s3ORDERDETAIL", "sITEM", lblSTOCKID.Text, "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sRANGE", iItemRangeID.ToString, "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sCARCASS", iItemCarcassID.ToString, "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sHANDLE", iItemHandleID.ToString, "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sDRAWER", iItemDrawerHandleID.ToString, "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sHANDING", myHand, "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sDECOREND", myDec, "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sDECORHAND", myDecHand, "SYSID=" & mySYSID)
        ' Quantity and dimensions pass through NumericText because they are written unquoted and
        ' must use a '.' decimal point whatever the UI culture.
        UpdateData("s3ORDERDETAIL", "sQTY", NumericText(txtQty.Text), "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sLENGTH", NumericText(txtWtopLen.Text), "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sWIDTH", NumericText(txtWtopDepth.Text), "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sLIST", myList.ToString(CultureInfo.InvariantCulture), "SYSID=" & mySYSID)

        UpdateData("s3ORDERDETAIL", "sUSERMOD", Str(myDad.UserId), "SYSID=" & mySYSID)
        ' The timestamp is written as a quoted month/day/year string to minute precision.
        UpdateData("s3ORDERDETAIL", "sUSERDATE", "'" & Format(Now(), "MM/dd/yyyy HH:mm") & "'", "SYSID=" & mySYSID)

        UpdateData("s3ORDERDETAIL", "sTOTALDISC", myDiscPrice.ToString("0.00", CultureInfo.InvariantCulture), "SYSID=" & mySYSID)

        UpdateData("s3ORDERDETAIL", "sLINENOTES", "'" & myItemNotes & "'", "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "SYSCURRENCIES", iCustCurID.ToString, "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sEXCHRATE", dExchRate.ToString(CultureInfo.InvariantCulture), "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sITEMCODE", "'" & CheckString(txtItem.Text) & "'", "SYSID=" & mySYSID)

        UpdateData("s3ORDERDETAIL", "sIGNORELIST", "'" & bIgnoreListPrice.ToString & "'", "SYSID=" & mySYSID)
        UpdateData("s3ORDERDETAIL", "sVATRATE", cnstVATVALUE.ToString(CultureInfo.InvariantCulture), "SYSID=" & mySYSID)
        UpdateUserModified()

        ' Only orders with a current revision row get their items and pricing copied into it. A
        ' zero result, meaning no current revision, skips both copies.
        iOrderRevNo = GetID("iREVISIONNO", "agREVISIONS", "iORDNO=" & iOrdNo.ToString & " AND bCURRENTVER='True'")
        If iOrderRevNo <> 0 Then
            CopyNewVerItems(iOrdNo, iOrderRevNo.ToString)
            'on successful modification of this orders items go copy order pricing
            CopyNewVerPriceing(iOrdNo, iOrderRevNo.ToString)
        End If
    End Sub

    Private Sub btnRefreshPrices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshPrices.Click
        ' Refreshing runs only when CanUserAccess grants this user the clicked button on this
        ' form.
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = True Then
            RefreshOrderPriceing(True)
        End If
    End Sub

    Private Sub btnUpdatePricing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdatePricing.Click

        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = True Then
            ' A return value of 1 from cMsgBox is the first button, "Yes".
            If cMsgBox("Yes", "No", "Are you Sure you want to Update the Invoice Details?", "Please Confirm", False, False) = 1 Then
                Try
                    ' Makes sure the order has a base agORDERPRICE row, saved with an empty
                    ' invoice key, before the per-invoice rows are written.
                    If CheckRecordExists("agORDERPRICE", "OrderNo=" & iOrdNo) = False Then
                        Dim myNewSeed As Long = GetNewSeed(myDad)
                        Dim mySysInvNo As String = myNewSeed.ToString
                        SaveNewOrderPrice(iOrdNo, "")
                    End If

                    Dim fCtrl As Control
                    Dim cCtrl As Control

                    Dim myOrdInvoicingID As String = ""

                    Dim myCurrentOrdInvPosID As Long = 0
                    ' The order's current status decides below whether VAT rates may still be
                    ' re-read.
                    myCurrentOrdInvPosID = GetID("ORDSTATUS", "s3ORDERS", "SYSID=" & iOrdNo)

                    ' Each panel in flpInvBoxs is one invoice box. Its Tag-carrying "txtInv|" text
                    ' box holds the net value and its "cboxInv|" combo holds the VAT code.
                    For Each fCtrl In flpInvBoxs.Controls
                        'Find groupboxes on form 
                        If TypeOf (fCtrl) Is PanelControl Then
                            For Each cCtrl In fCtrl.Controls
                                If Mid(cCtrl.Name, 1, 7) = "txtInv|" Then
                                    ' A missing agORDERPRICE row for this invoice key is created
                                    ' first so the following update has a row to change.
                                    If GetID("sysOrderPrice", "agORDERPRICE", "sysInvoiceValues=" + cCtrl.Tag) = 0 Then
                                        SaveNewOrderPrice(iOrdNo, cCtrl.Tag.ToString)
                                    End If
                                    UpdateData("agORDERPRICE", "NetValue", NumericText(cCtrl.Text), "OrderNo=" + iOrdNo + " AND sysInvoiceValues=" + cCtrl.Tag)
                                    ' The key is remembered for the VAT combo of the same panel.
                                    ' This relies on the text box coming before the combo in the
                                    ' panel's Controls order; otherwise the VAT would be written
                                    ' against the previous panel's key.
                                    myOrdInvoicingID = cCtrl.Tag
                                End If

                                If Mid(cCtrl.Name, 1, 8) = "cboxInv|" Then

                                    ' VAT holds the SYSID of the s3EXTERNAL row whose eCODE
                                    ' matches the combo text.
                                    UpdateData("agORDERPRICE", "VAT", GetID("SYSID", "s3EXTERNAL", "eCODE='" & Replace(cCtrl.Text, "'", "''") & "'").ToString, "OrderNo=" & iOrdNo & " AND sysInvoiceValues=" + myOrdInvoicingID)

                                    ' The stored VAT rate is re-read only while the order is not
                                    ' live, completed or delivered. Past those states the earlier
                                    ' rate stays on the invoice even if the code's rate has
                                    ' changed.
                                    If myCurrentOrdInvPosID <> cnstLIVEORDER And myCurrentOrdInvPosID <> cnstCOMPORDER And myCurrentOrdInvPosID <> cnstDELIVERED Then

                                        UpdateData("agORDERPRICE", "fVATRate", GetDouble("eVALUE", "s3EXTERNAL", "eCODE='" & Replace(cCtrl.Text, "'", "''") & "'", myDad).ToString, "OrderNo=" & iOrdNo & " AND sysInvoiceValues=" + myOrdInvoicingID)

                                    End If
                                End If
                            Next
                        End If
                    Next

                    UpdateData("agORDERPRICE", "bOverrideVAT", "'" & chkOverrideVAT.Checked.ToString & "'", "OrderNo=" & iOrdNo)
                    ' When the override box is unchecked, the override value is reset to 0.00
                    ' rather than left at its last value.
                    If chkOverrideVAT.Checked = True Then
                        UpdateData("agORDERPRICE", "fOverrideVAL", NumericText(txtOverrideVAT.Text), "OrderNo=" & iOrdNo)
                    Else
                        UpdateData("agORDERPRICE", "fOverrideVAL", "0.00", "OrderNo=" & iOrdNo)
                    End If

                    UpdateData("agORDERPRICE", "iUserMod", Str(myDad.UserId), "OrderNo=" & iOrdNo)
                    UpdateData("agORDERPRICE", "dUserDate", "'" & Format(Now(), "MM/dd/yyyy HH:mm") & "'", "OrderNo=" & iOrdNo)

                    Dim iOrderRevNo As Integer = GetID("iREVISIONNO", "agREVISIONS", "iORDNO=" & iOrdNo.ToString & " AND bCURRENTVER='True'")
                    If iOrderRevNo <> 0 Then
                        CopyNewVerPriceing(iOrdNo, iOrderRevNo.ToString)
                    End If

                    ' The unsaved-pricing flag is cleared only after all writes have been issued.
                    ' A change is recorded and the order version incremented only when bRecChanges
                    ' is set.
                    bOrderPriceChg = False
                    UpdateUserModified()
                    GetUserUpdateInfo()
                    If bRecChanges = True Then
                        RecChange("Updated the Invoice Details.")
                        IncOrdVer()
                    End If

                    ' Recalculates the displayed invoice totals from what was just saved.
                    GetInvoiceTotals(False, "")
                    cMsgBoxOK("Ok", "The Pricing Information has been Updated.", "Success", False, False)

                Catch ex As Exception
                    cMsgBoxOK("Ok", "There was an Error Updating the Pricing Information.", "Error", False, False)
                End Try

            End If
        End If

    End Sub

    Private Sub cboxSOrdStatus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxSOrdStatus.KeyDown

    End Sub

    Private Sub cboxSOrdStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxSOrdStatus.SelectedIndexChanged

    End Sub

    Private Sub GridCustOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridCustOrders.Click

    End Sub

    Private Sub GridViewCustOrders_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewCustOrders.DoubleClick
        ' Negative row handles are not data rows, for example group rows, so only a real order row
        ' is loaded.
        If GridViewCustOrders.FocusedRowHandle >= 0 Then
            lblCustFocusRow.Text = GridViewCustOrders.FocusedRowHandle
            ' The "Order No" cell becomes the form's current order, and GetOrder reloads the form
            ' from it.
            iOrdNo = GridViewCustOrders.GetRowCellValue(GridViewCustOrders.FocusedRowHandle, "Order No")
            GetOrder(iOrdNo)
        End If
    End Sub

    Private Sub GridOrdItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridOrdItems.Click

    End Sub

    Private Sub seCustOrdMonths_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub seCustOrdMonths_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtCustOrdMonths_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustOrdMonths.EditValueChanged
        ' The guard stops the grid from reloading while the form is still setting its initial
        ' values.
        If (bFormStart = False) Then
            GetCustOrders(txtCustOrdMonths.Text, False)
        End If
    End Sub

    Private Sub txtCustOrdMonths_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCustOrdMonths.KeyPress
        ' Only digits and backspace (character code 8) get through; every other key is swallowed
        ' by setting Handled.
        If Char.IsNumber(e.KeyChar) = False Then
            If Asc(e.KeyChar).ToString <> 8 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then
            ' Like the months filter, but a decimal point (code 46) is also allowed, once only.
            ' With "12.5" already typed, a second "." is rejected.
            If Asc(e.KeyChar).ToString <> 8 And Asc(e.KeyChar).ToString <> 46 Then
                e.Handled = True
            ElseIf Asc(e.KeyChar).ToString = 46 Then
                Dim myDecCount As Integer = InStr(1, txtQty.Text, ".", CompareMethod.Binary)
                If myDecCount > 0 Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    Private Sub txtItem_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtItem.KeyPress
        ' KeyPress fires before the typed character lands, so an empty box here means a new code
        ' is being started. The range and carcass lists of the previous code are dropped.
        If txtItem.Text = "" Then
            txtItemRange.Properties.Items.Clear()
            txtItemCarcass.Properties.Items.Clear()
        End If
    End Sub

    Private Sub txtItem_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItem.LostFocus

        ' The typed code is looked up only when the order is unlocked, the text has changed since
        ' CodeTextChanged was last cleared, and the box is not empty.
        If bOrderLocked <> True Then
            If CodeTextChanged = True Then
                If txtItem.Text <> "" Then
                    CheckCodeExistsNew(txtItem.Text, "", "", True, False)
                End If
            End If
        End If

    End Sub

    Private Sub txtItem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItem.TextChanged
        ' Marks the code as edited so the LostFocus handler knows to check it.
        CodeTextChanged = True
    End Sub

    Private Sub GridViewFindCodes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewFindCodes.KeyDown
        ' Enter on a data row of the search grid acts as a click on btnUseCode.
        If e.KeyCode = Keys.Enter Then
            If GridViewFindCodes.FocusedRowHandle >= 0 Then
                btnUseCode.PerformClick()
            End If
        End If
    End Sub

    Private Sub GridViewSOSummary_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridViewSOSummary.RowCellStyle

    End Sub

    ''' <summary>
    ''' Shows the supplier with the longest lead time across the order's lines, as text such as
    ''' "CODE = 14 Days".
    ''' </summary>
    Private Sub btLead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLead.Click

        Dim BDCmd As OleDbCommand
        ' The first query matches suppliers to each line's own item and range.
        Dim strSQL1 As String = "SELECT TOP 1 s3STOCKSUPPLIERS.sSUPPCODE+' = '+CAST(s3STOCKSUPPLIERS.sLEADTIME as VARCHAR(50))+' Days' as SupplierCode FROM         s3ORDERDETAIL INNER JOIN s3STOCKRANGECOSTING ON s3ORDERDETAIL.sITEM = s3STOCKRANGECOSTING.sSTOCKID AND  s3ORDERDETAIL.sRANGE = s3STOCKRANGECOSTING.sRANGEID INNER JOIN s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID WHERE(s3ORDERDETAIL.sORDERID = ?) ORDER BY s3STOCKSUPPLIERS.sLEADTIME DESC"
        ' The second query reaches suppliers through the item's bill of materials children in the
        ' line's range. Both return only their longest lead time.
        Dim strSQL2 As String = "SELECT  TOP 1 s3STOCKSUPPLIERS.sSUPPCODE + ' = ' + CAST(s3STOCKSUPPLIERS.sLEADTIME AS VARCHAR(50)) + ' Days' AS SupplierCode FROM s3ORDERDETAIL INNER JOIN s3STOCKRANGECOSTING ON s3ORDERDETAIL.sRANGE = s3STOCKRANGECOSTING.sRANGEID INNER JOIN s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID INNER JOIN s3BILLOFMATERIALS ON s3STOCKRANGECOSTING.sSTOCKID = s3BILLOFMATERIALS.bCHILD AND  s3ORDERDETAIL.sITEM = s3BILLOFMATERIALS.bSTOCKID WHERE(s3ORDERDETAIL.sORDERID = ?) ORDER BY s3STOCKSUPPLIERS.sLEADTIME DESC"

        BDCmd = New OleDbCommand()
        BDCmd.Connection = myDad.myOleConnection
        BDCmd.CommandText = strSQL1
        ' The single positional OLE DB parameter stays on the command, so the second query reuses
        ' the same order number after only CommandText is swapped.
        BDCmd.Parameters.AddWithValue("@OrdNo", iOrdNo)

        Dim dataVal1 As String
        Dim dataVal2 As String
        Dim myFinDataVal As String

        Try
            dataVal1 = BDCmd.ExecuteScalar()
            BDCmd.CommandText = strSQL2
            dataVal2 = BDCmd.ExecuteScalar()
            ' The lead-time number is read from between "=" and "Days". For "SUP = 14 Days" that
            ' is " 14 ", and Val gives 14. The direct-item result wins when the BOM result is
            ' empty or its days are strictly greater; ties go to the BOM result.
            If (dataVal2 = "" AndAlso dataVal1 <> "") OrElse Val(Mid(dataVal1, InStr(dataVal1, "=", CompareMethod.Binary) + 1, InStr(dataVal1, "Days", CompareMethod.Binary) - (InStr(dataVal1, "=", CompareMethod.Binary) + 1))) > Val(Mid(dataVal2, InStr(dataVal2, "=", CompareMethod.Binary) + 1, InStr(dataVal2, "Days", CompareMethod.Binary) - (InStr(dataVal2, "=", CompareMethod.Binary) + 1))) Then
                myFinDataVal = dataVal1
            Else
                myFinDataVal = dataVal2
            End If
        Catch ex As Exception
            ' Any failure in either query or in the comparison is shown to the user as this text
            ' instead of a supplier.
            myFinDataVal = "Problem finding the longest lead time."
        End Try


        cMsgBoxOK("Ok", myFinDataVal, "Longest Lead Time", False, True)

    End Sub

    Private Sub btnConvBlanket_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConvBlanket.Click
        ' Builds a small modal dialog on the fly to ask for the blanket order's expiry date.
        If cMsgBox("Yes", "No", "Are you sure you want to Convert this Order to a Blanket Type Order? This will Lock the Order from further changes.", "Please Confirm", False, False) = 1 Then
            Dim myExpDateBtn As SimpleButton
            Dim myItemExpiryDate As DateEdit
            Dim myExpWin As New XtraForm
            myExpWin.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
            myExpWin.ShowInTaskbar = False
            myExpWin.Text = "Select an Expiry Date for the Blanket Order"
            myExpWin.ControlBox = False
            myExpWin.StartPosition = FormStartPosition.CenterScreen
            myExpWin.Width = 260
            myExpWin.Height = 100
            myExpDateBtn = New DevExpress.XtraEditors.SimpleButton
            myExpDateBtn.Text = "Ok"
            myExpDateBtn.Height = 28
            myExpDateBtn.Dock = DockStyle.Bottom
            ' The Ok button closes the dialog through myExpDateBtn_Click. With ControlBox off, the
            ' dialog has no title-bar close button.
            AddHandler myExpDateBtn.Click, New System.EventHandler(AddressOf myExpDateBtn_Click)
            myItemExpiryDate = New DateEdit
            ' The date defaults to today, which passes the past-date check below.
            myItemExpiryDate.DateTime = Now()
            ' Places the date editor near the vertical centre of the space above the docked
            ' button, centred horizontally.
            myItemExpiryDate.Top = (myExpWin.Height / 2) - (myItemExpiryDate.Height / 2) - myExpDateBtn.Height
            myItemExpiryDate.Left = (myExpWin.Width / 2) - (myItemExpiryDate.Width / 2)
            myExpWin.Controls.Add(myItemExpiryDate)
            myExpWin.Controls.Add(myExpDateBtn)
            myExpWin.ShowDialog()

            ' A date before today cancels the conversion and nothing is saved. Today itself is
            ' accepted.
            If myItemExpiryDate.DateTime.Date < Now().Date Then
                cMsgBoxOK("Ok", "You cannot set the Expiry Date as in the past.", "Date Problem", False, False)
            Else


                ' The buttons are swapped first: once the order is blanket, only call-off is
                ' offered.
                btnCallOffItems.Visible = True
                btnConvBlanket.Visible = False
                'update the s3ORDERS to New Status (BORD)
                UpdateData("s3ORDERS", "ORDSTATUS", GetID("SYSID", "s3ORDERSTATUS", "sCODE='BORD'").ToString, "SYSID=" + iOrdNo)
                UpdateData("s3ORDERS", "ORDPROGRESS", GetID("SYSID", "s3ORDERPROGRESS", "oCODE='ONORD'").ToString, "SYSID=" + iOrdNo)
                UpdateData("s3ORDERS", "BORDEXPIRY", "'" & Format(myItemExpiryDate.DateTime, "MM/dd/yyyy") & "'", "SYSID=" + iOrdNo)

                txtOrdStatus.Text = GetText("s3ORDERSTATUS", "sDESCRIPTION", "sCODE='BORD'")
                txtOrdProgress.Text = GetText("s3ORDERPROGRESS", "oDESCRIPTION", "oCODE='ONORD'")
                UpdateUserModified()
                GetUserUpdateInfo()
                If bRecChanges = True Then
                    RecChange("Changed the Order to a Blanket Type Order.")
                End If
                ' Locking follows the status change, so the panel controls reject edits for this
                ' order from now on.
                bCantModify = True
                bOrderLocked = True
                LockOrder(bOrderLocked)
            End If
            ' The dialog is disposed on both the rejected and accepted paths.
            myExpWin.Dispose()
        End If
    End Sub
    Private Sub myExpDateBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The button was added straight to the dialog, so its parent is the dialog form. The call
        ' is late-bound because sender is typed as Object.
        sender.parent.close()
    End Sub

    ''' <summary>
    ''' Shared by both order grids: each row's background is its status colour from the STATCOL
    ''' column, read as an ARGB integer.
    ''' </summary>
    Private Sub OrdersRowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles dgViewOrders.RowStyle, GridViewCustOrders.RowStyle
        Dim fCol As System.Drawing.Color = Color.White
        Dim bCol As System.Drawing.Color = Color.Black
        Try
            fCol = Color.FromArgb(sender.GetRowCellValue(e.RowHandle, "STATCOL"))
            ' Text is black on light colours and white on dark ones. Pure red has brightness
            ' exactly 0.5, so it gets white text.
            If fCol.GetBrightness() > 0.5 Then
                bCol = Color.Black
            Else
                bCol = Color.White
            End If
        Catch ex As Exception
        End Try
        e.Appearance.BackColor = fCol
        e.Appearance.ForeColor = bCol
    End Sub

    Private Sub chkboxShowLinked_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxShowLinked.CheckedChanged
        ' Showing linked orders passes "0" months and the linked flag. Unchecking goes back to the
        ' months filter typed by the user.
        If chkboxShowLinked.Checked = True Then
            GetCustOrders("0", True)
        Else
            GetCustOrders(txtCustOrdMonths.Text, False)
        End If
    End Sub

    Private Sub chkboxShowLinked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxShowLinked.Click

    End Sub


    ''' <summary>
    ''' Checks that the blanket order can still be drawn from, and that lines are selected, before
    ''' CallOffItems builds the call-off.
    ''' </summary>
    Private Sub btnCallOffItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCallOffItems.Click
        Dim bErrorCond As Boolean = False
        Dim myErrMsg As String = ""
        Dim myErrType As String = ""
        Dim myOrdExpDate As Date = Nothing
        Dim OrdDateCommand As OleDbCommand
        Dim OrdSqlQi As String
        OrdDateCommand = New OleDbCommand()
        OrdSqlQi = "SELECT BORDEXPIRY FROM s3ORDERS WHERE SYSID=?"
        OrdDateCommand.CommandText = OrdSqlQi
        OrdDateCommand.Parameters.AddWithValue("@OrdNo", iOrdNo)
        OrdDateCommand.Connection = myDad.myOleConnection
        ' The expiry is read with a parameterised query, and its time part is dropped so the
        ' comparison is by day.
        myOrdExpDate = OrdDateCommand.ExecuteScalar()
        myOrdExpDate = myOrdExpDate.Date
        ' An order expiring today can still be called off; only days before today count as lapsed.
        If myOrdExpDate < Now().Date Then
            bErrorCond = True
            myErrMsg = "You cannot Call Off any items from this order as its Expiry date (" & myOrdExpDate & ") has lapsed."
            myErrType = "Expired"
        End If
        ' Each check runs only while no earlier one has failed, so the message shown is the first
        ' problem found.
        If bErrorCond = False Then
            If GridViewOrdItemsP.SelectedRowsCount < 1 Then
                bErrorCond = True
                myErrMsg = "You must Select 1 or more Items before you can Call them Off."
                myErrType = "Nothing Selected"
            End If
        End If
        ' Failures inside CallOffItems are reported with a generic message and do not propagate
        ' out of the click.
        If bErrorCond = False Then
            Try
                CallOffItems()
            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error Generating the Call Off List.", "Error", False, False)
            End Try
        Else
            cMsgBoxOK("Ok", myErrMsg, myErrType, False, False)
        End If


    End Sub

End Class
