' Handles the sales order form's item pricing and tab navigation: it checks product and range
' blocks, prices decor-end subtypes and swapped bill-of-materials parts, and recalculates item
' totals and VAT. Lookups go through shared helpers such as GetID, GetBool, GetDouble and GetData
' against the connection held by myDad, using OleDb for parameterised queries and ADODB recordsets
' for reads. Tab changes drive the flow. Switching tabs is refused unless an order is loaded or
' being created. Opening the pricing tab reruns GetItemPrices, GetOrderPricing and
' GetInvoiceTotals only after bItemsAmended has been set. The code-finder panel passes a chosen
' code back through CheckCodeExists with fuzzy matching turned off.
Imports ADODB
Imports System.Data.OleDb

Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' True while a new order is being entered; it lets tabs change with no order number shown and
    ''' makes the pricing tab fill the VAT combos.
    ''' </summary>
    Dim myNewMode As Boolean
    ''' <summary>
    ''' bOrderLocked freezes the enabled state of the item buttons, bItemsAmended marks that pricing
    ''' must be recalculated on the next visit to the pricing tab, and bCalcVAT, when False, makes
    ''' PopVATCombos preselect the fourth VAT option.
    ''' </summary>
    Dim bOrderLocked, bItemsAmended, bCalcVAT As Boolean

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The tab pages are matched by their Name strings in tcNewOrder_SelectedIndexChanged, so
    ''' renaming a page silently stops its tab logic from running.
    ''' </summary>
    Friend WithEvents tpOrders As System.Windows.Forms.TabPage
    Friend WithEvents txtFindSO As System.Windows.Forms.TextBox
    Friend WithEvents btnRefreshSOrds As System.Windows.Forms.Button
    Friend WithEvents cboxVATFloorFit As System.Windows.Forms.ComboBox
    Friend WithEvents cboxVATTileFit As System.Windows.Forms.ComboBox
    Friend WithEvents cboxVATEnv As System.Windows.Forms.ComboBox
    Friend WithEvents txtTotVAT As System.Windows.Forms.TextBox
    Friend WithEvents txtTotDisc As System.Windows.Forms.TextBox
    Friend WithEvents txtItemGTot As System.Windows.Forms.TextBox
    Friend WithEvents txtItemTot As System.Windows.Forms.TextBox
    Friend WithEvents lblORDERNO As System.Windows.Forms.Label
    Friend WithEvents cboxVATSolidSurf As System.Windows.Forms.ComboBox
    Friend WithEvents txtPONum As System.Windows.Forms.TextBox
    Friend WithEvents txtSearchText As System.Windows.Forms.TextBox
    Friend WithEvents tpCustDetails As System.Windows.Forms.TabPage
    Friend WithEvents tpDelivery As System.Windows.Forms.TabPage
    Friend WithEvents tpOrderInfo As System.Windows.Forms.TabPage
    Friend WithEvents tpOrderDetails As System.Windows.Forms.TabPage
    Friend WithEvents txtCustRefNo As System.Windows.Forms.TextBox
#End Region

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, e.g. it's
    ''' becomes it''s; Nothing gives an empty string instead of an error.
    ''' </summary>
    Private Function EscapeQuotes(ByVal sValue As String) As String
        If sValue Is Nothing Then
            Return ""
        End If
        Return sValue.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Counts block rows that match the stock item or its type and also the current customer or
    ''' that customer's type, taking the type from s3CUSTOMER by lblCUSTID; any non-zero count means
    ''' blocked, and a failed query leaves the result False.
    ''' </summary>
    Private Function IsProductBlocked(ByVal sStockID As String, ByVal sTypeID As String) As Boolean
        Dim sCode As String = ""
        Dim myCustTypeID As String
        Dim myCommand As New OleDbCommand
        IsProductBlocked = False
        myCustTypeID = GetID("TYPE", "s3CUSTOMER", "SYSID=" & lblCUSTID.Text).ToString
        sCode = "SELECT COUNT(SYSSTOCKCUSTTYPEBLOCK) FROM agSTOCKCUSTTYPEBLOCK WHERE (iSTOCKID=? OR iTYPEID=?) AND (iCUSTID=? OR iCUSTTYPEID=?)"
        myCommand.Connection = myDad.myOleConnection
        myCommand.CommandText = sCode
        ' OleDb binds ? placeholders by position, not by name, so these four parameters must be
        ' added in the same order as the placeholders in sCode.
        myCommand.Parameters.AddWithValue("@iSTOCKID", sStockID)
        myCommand.Parameters.AddWithValue("@iTYPEID", sTypeID)
        myCommand.Parameters.AddWithValue("@iCUSTID", lblCUSTID.Text)
        myCommand.Parameters.AddWithValue("@iCUSTTYPEID", myCustTypeID)
        Try
            If Not s3GBCode.FixNullInt(myCommand.ExecuteScalar) = 0 Then
                IsProductBlocked = True
            End If
        Catch exNew As Exception
        End Try
    End Function

    ''' <summary>
    ''' Looks up the range ID by name and the item's stock type and subtype, then looks for an
    ''' availability row for that range matching either of them.
    ''' </summary>
    Private Function IsItemTypeBlocked(ByVal myItemID As String, ByVal myRange As String) As Boolean
        'True means BLOCKED
        'False means OK to add

        Dim myRangeID, MyMat, mySubMat As Long
        Dim myCommand As New OleDbCommand
        Dim sCode As String
        IsItemTypeBlocked = False
        myRangeID = GetID("SYSID", "s3RANGES", "rRANGENAME='" & EscapeQuotes(myRange) & "'")
        MyMat = GetID("sSTOCKTYPE", "s3STOCKDESCRIPTION", "sSTOCKID=" & myItemID)
        mySubMat = GetID("SYSSTOCKSUBTYPES", "s3STOCKDESCRIPTION", "sSTOCKID=" & myItemID)

        sCode = "SELECT sSYSSTOCKRANGEAVAIL FROM agSTOCKRANGEAVAILABLE WHERE (sRANGEID=" & myRangeID.ToString & ") AND (sTYPESYS=" & MyMat.ToString & " OR sTYPESYS=" & mySubMat.ToString & ")"
        myCommand.CommandText = sCode
        myCommand.Connection = myDad.myOleConnection

        Try
            ' The first column of the first matching row decides the result; any exception from
            ' the query is swallowed and leaves False.
            If myCommand.ExecuteScalar <> 0 Then
                IsItemTypeBlocked = True
            End If
        Catch exNew As Exception
        End Try
    End Function

    ''' <summary>
    ''' Starts from zero and takes the stock subtype's fCOST only when the decor-end code has
    ''' dUSESTOCKSUBPRICE set and the item has a non-zero subtype, then scales that cost by the
    ''' handing multiplier.
    ''' </summary>
    Private Function AddSubTypePrice(ByVal myStockID As String, ByVal myCode As String, ByVal myHand As String) As Double
        AddSubTypePrice = 0 'just a default, it's either the decor option cost or the subtype cost
        Dim myCheck As Boolean
        myCheck = GetBool("dUSESTOCKSUBPRICE", "s3ORDERDECOREND", "dCODE='" & EscapeQuotes(myCode) & "'", myDad)
        Dim dSubTypePrice As Long
        Dim iHand As Double
        If myCheck = True Then
            Try
                dSubTypePrice = GetID("SYSSTOCKSUBTYPES", "s3STOCKDESCRIPTION", "sSTOCKID=" & myStockID)
                myCheck = Not (dSubTypePrice = 0)
                If myCheck Then
                    AddSubTypePrice = GetDouble("fCOST", "agSTOCKSUBTYPES", "SYSSTOCKSUBTYPES=" & dSubTypePrice.ToString, myDad)
                End If
            Catch exNew As Exception
                ' Any lookup failure resets the price to zero rather than passing the error on.
                AddSubTypePrice = 0
            End Try
        End If
        ' Handing is applied only when a hand code is given and a price was found; e.g. a cost of
        ' 40 with a multiplier of 1.5 gives 60.
        myCheck = Not (myHand = "")
        If myCheck Then
            myCheck = Not (AddSubTypePrice = 0)
            If myCheck Then
                ' Defaults to 1 so that a failed multiplier lookup leaves the price unchanged; a
                ' stored multiplier of 0 is also ignored rather than zeroing the price.
                iHand = 1
                Try
                    iHand = GetDouble("fMULTIPLIER", "s3ORDERDECORENDHAND", "dCODE='" & EscapeQuotes(myHand) & "'", myDad)
                Catch exHand As Exception
                End Try
                myCheck = Not (iHand = 0)
                If myCheck Then
                    AddSubTypePrice = AddSubTypePrice * iHand
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Adds up list prices of swap stock items from the bill of materials in two independent passes
    ''' that both add into the result: one for made-in parts when the code has bSWAPTYPE, and one
    ''' for bought-in parts when it has bSWAPTYPEBOUGHTIN. Prices come from s3STOCKRANGECOSTING for
    ''' the named range.
    ''' </summary>
    Private Function AddSwapItemPrice(ByVal myStockID As String, ByVal myCode As String, ByVal myHand As String, ByVal myRange As String) As Double
        AddSwapItemPrice = 0
        Dim myCheck As Boolean

        myCheck = GetBool("bSWAPTYPE", "s3ORDERDECOREND", "dCODE='" & EscapeQuotes(myCode) & "'", myDad)
        If myCheck = True Then
            Dim myRangeID As Long = GetID("SYSID", "s3RANGES", "rRANGENAME='" & EscapeQuotes(myRange) & "'")
            Dim myParts As New ListBox
            Dim x As Short = 0
            myParts = s3GBCode.GetMyParts(myStockID, myDad) 'check for only Parts Made In
            Dim myNewStockID As Long = 0
            Dim myHandString As String = ""
            Dim myHandInt As Long = 0
            For x = 0 To myParts.Items.Count - 1
                ' Only parts flagged as swap items with a non-zero swap stock ID count; the part's
                ' BOM handing is turned into a code and compared with myHand.
                If IsItemMadeIn(myParts.Items(x).ToString, myDad) Then
                    'the part is a Made In, now check for a swap part
                    If GetBool("bSWAPITEM", "s3BILLOFMATERIALS", "bSTOCKID=" & myStockID & " AND bCHILD=" & myParts.Items(x).ToString, myDad) = True Then
                        'check for hand change
                        myNewStockID = 0
                        myNewStockID = GetID("bSWAPSTOCKID", "s3BILLOFMATERIALS", "bSTOCKID=" & myStockID & " AND bCHILD=" & myParts.Items(x).ToString)
                        If Not (myNewStockID = 0) Then
                            myHandInt = GetID("bHANDING", "s3BILLOFMATERIALS", "bSTOCKID=" & myStockID & " AND bCHILD=" & myParts.Items(x).ToString)
                            myHandString = GetText("s3ORDERHANDING", "hCODE", "SYSID=" & myHandInt.ToString)
                            ' A matching hand always adds the swap price, while a different hand
                            ' adds it only when the requested hand has bADDALL set; e.g. two
                            ' matched swap parts priced 12.50 and 7.50 add 20.00.
                            If myHandString = myHand Then
                                'the boms handing = the item code's custom handing
                                AddSwapItemPrice += GetDouble("sLISTPRICE", "s3STOCKRANGECOSTING", "sSTOCKID=" & myNewStockID.ToString & " AND sRANGEID=" & myRangeID.ToString, myDad)
                            Else
                                'add the Diff Hand price if the BOMs hand is bADDALL
                                myCheck = GetBool("bADDALL", "s3ORDERDECORENDHAND", "dCODE='" & EscapeQuotes(myHand) & "'", myDad)
                                If myCheck Then
                                    AddSwapItemPrice += GetDouble("sLISTPRICE", "s3STOCKRANGECOSTING", "sSTOCKID=" & myNewStockID.ToString & " AND sRANGEID=" & myRangeID.ToString, myDad)
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        End If

        'now wee need to check for boughtin parts that have an additional item which need to be plac=ed in kitchen stocks
        myCheck = GetBool("bSWAPTYPEBOUGHTIN", "s3ORDERDECOREND", "dCODE='" & EscapeQuotes(myCode) & "'", myDad)
        If myCheck = True Then
            Dim myRangeID As Long = GetID("SYSID", "s3RANGES", "rRANGENAME='" & EscapeQuotes(myRange) & "'")
            ' A bought-in swap part with no price in the order's range falls back to its price
            ' under the range named NOT REQUIRED.
            Dim myRangeID2 As Long = GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'")
            Dim myPrice As Double = 0
            Dim myParts As New ListBox
            Dim x As Short = 0
            myParts = s3GBCode.GetMyParts(myStockID, myDad) 'check for only Parts Not Made In
            Dim myNewStockID As Long = 0
            Dim myHandString As String = ""
            Dim myHandInt As Long = 0
            For x = 0 To myParts.Items.Count - 1
                If Not IsItemMadeIn(myParts.Items(x).ToString, myDad) Then
                    'the part is a Not Made In part, now check for a swap part
                    If GetBool("bSWAPITEM", "s3BILLOFMATERIALS", "bSTOCKID=" & myStockID & " AND bCHILD=" & myParts.Items(x).ToString, myDad) = True Then
                        'check for hand change
                        myNewStockID = 0
                        myNewStockID = GetID("bSWAPSTOCKID", "s3BILLOFMATERIALS", "bSTOCKID=" & myStockID & " AND bCHILD=" & myParts.Items(x).ToString)
                        If Not (myNewStockID = 0) Then
                            myHandInt = GetID("bHANDING", "s3BILLOFMATERIALS", "bSTOCKID=" & myStockID & " AND bCHILD=" & myParts.Items(x).ToString)
                            myHandString = GetText("s3ORDERHANDING", "hCODE", "SYSID=" & myHandInt.ToString)
                            If myHandString = myHand Then
                                'the boms handing = the item code's custom handing
                                myPrice = GetDouble("sLISTPRICE", "s3STOCKRANGECOSTING", "sSTOCKID=" & myNewStockID.ToString & " AND sRANGEID=" & myRangeID.ToString, myDad)
                                ' The fallback applies only when the hand matches; the bADDALL
                                ' path below uses the order's range price alone.
                                If myPrice = 0 Then
                                    myPrice = GetDouble("sLISTPRICE", "s3STOCKRANGECOSTING", "sSTOCKID=" & myNewStockID.ToString & " AND sRANGEID=" & myRangeID2.ToString, myDad)
                                End If
                                AddSwapItemPrice += myPrice
                            Else
                                'add the Diff Hand price if the BOMs hand is bADDALL
                                myCheck = GetBool("bADDALL", "s3ORDERDECORENDHAND", "dCODE='" & EscapeQuotes(myHand) & "'", myDad)
                                If myCheck Then
                                    AddSwapItemPrice += GetDouble("sLISTPRICE", "s3STOCKRANGECOSTING", "sSTOCKID=" & myNewStockID.ToString & " AND sRANGEID=" & myRangeID.ToString, myDad)
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Double-clicking a found code acts like pressing Use Code; PerformClick does nothing while
    ''' that button is disabled.
    ''' </summary>
    Private Sub lviewFindCodes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewFindCodes.DoubleClick
        btnUseCode.PerformClick()
    End Sub

    ''' <summary>
    ''' Lets through digits, backspace (8) and a single full stop (46); any other key, or a second
    ''' full stop when the box already holds one, is swallowed by setting Handled.
    ''' </summary>
    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            If Not (Asc(e.KeyChar).ToString = 8) And Not Asc(e.KeyChar).ToString = 46 Then 'for the .
                e.Handled = True
            Else
                If Asc(e.KeyChar).ToString = 46 Then
                    'user has typed a full stop, check if there is one already
                    Dim inPos As Integer = InStr(1, txtQty.Text, ".")
                    If inPos > 0 Then
                        e.Handled = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cancels any tab change unless a new order is being entered or an order number is shown, and
    ''' tells the user why the change was refused.
    ''' </summary>
    Private Sub tcNewOrder_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tcNewOrder.Selecting
        If myNewMode Or Not (lblORDERNO.Text = "") Then
            'Order is selected or a new order is being entered so allow the tab to be changed
        Else
            'no order is selected, so cancel the tab change
            Dim sMsg As String
            sMsg = tcNewOrder.SelectedTab.Text
            e.Cancel = True
            cMsgBoxOK("Ok", "To view the '" & sMsg & "' details you must either Start a New Order or double click on an Order in the List.", "No Order to View", False, False)

        End If
    End Sub

    Private Sub tcNewOrder_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcNewOrder.SelectedIndexChanged
        ' Returning to the orders list refreshes it only when all four search boxes are blank, so
        ' a list produced by a search is kept.
        If tcNewOrder.SelectedTab.Name = "tpOrders" Then
            'find the orders
            Dim bText As Boolean = False
            If Not (Trim(txtFindSO.Text) = "") Then
                bText = True
            End If
            If Not (Trim(txtFindCustRef.Text) = "") Then
                bText = True
            End If
            If Not (Trim(txtSearchText.Text) = "") Then
                bText = True
            End If
            If Not (Trim(txtPONum.Text) = "") Then
                bText = True
            End If
            If Not bText Then
                btnRefreshSOrds.PerformClick()
            End If
        End If
        If tcNewOrder.SelectedTab.Name = "tpOrderDetails" Then
            'change the focus
            If txtDefRange.Text = "" Then
            Else
                txtQty.Focus()
            End If
            'check Collection status
            Dim bService, bCollection As Boolean
            ' The service link button needs every one of these: level 3 SERVICE, level 4 FOC, FOC1
            ' reading TO FOLLOW in any letter case, level 6 ADDITIONAL and a link order number.
            bService = True
            bCollection = True
            If Not (txtLevel3.Text = "SERVICE") Then
                bService = False
            End If
            If Not (txtLevel4.Text = "FOC") Then
                bService = False
            End If
            If Not (UCase(txtFOC1.Text) = "TO FOLLOW") Then
                bService = False
            End If
            If Not (txtLevel6.Text = "ADDITIONAL") Then
                bService = False
            End If
            If Trim(txtLinkOrder.Text) = "" Then
                bService = False
            End If
            If bService Then
                btnShowToFollow.Text = "Show To Follow Link Items"
                btnShowToFollow.Visible = True
            Else
                pLinkOrdItems.Visible = False
                btnShowToFollow.Visible = False
            End If
            ' Otherwise a collection link needs the collection box checked, level 6 ADDITIONAL and
            ' a link order; if both checks fail, the button and the link items panel are hidden.
            If Not bService Then
                If chkCollection.Checked = False Then
                    bCollection = False
                End If
                If Not (txtLevel6.Text = "ADDITIONAL") Then
                    bCollection = False
                End If
                If Trim(txtLinkOrder.Text) = "" Then
                    bCollection = False
                End If
                If bCollection Then
                    btnShowToFollow.Text = "Show Collection Link Items"
                    btnShowToFollow.Visible = True
                Else
                    pLinkOrdItems.Visible = False
                    btnShowToFollow.Visible = False
                End If
            End If
        End If
        If tcNewOrder.SelectedTab.Name = "tpCustDetails" Then
            GetUserUpdateInfo()
            txtCustRefNo.Focus()
        End If
        If tcNewOrder.SelectedTab.Name = "tpDelivery" Then
            txtCustRefDel.Focus()
        End If
        If tcNewOrder.SelectedTab.Name = "tpOrderInfo" Then
            txtSalesPerson.Focus()
        End If
        If tcNewOrder.SelectedTab.Name = "tpPricing" Then
            'update prices if prices were changed 
            If bItemsAmended Then
                GetItemPrices()
                GetOrderPricing()
                GetInvoiceTotals()
                bItemsAmended = False
            End If
            'show the VAT opts but only when a new order is found
            If myNewMode Then
                PopVATCombos(True)
            End If
        End If
        ' Runs on every tab change, so the item notes and delivery date panels never stay open
        ' across tabs.
        pItemNotes.Visible = False
        pDelDates.Visible = False
    End Sub

    ''' <summary>
    ''' Makes sure the order has an s3ORDERPRICE row: a new row is created with a fresh seed as its
    ''' SYSID and then tagged with the order number in a second update.
    ''' </summary>
    Private Sub CheckPricingRec()
        If Not CheckRecordExists("s3ORDERPRICE", "sORDERNO=" & iOrdNo) Then
            Dim sNewSeed As String = s3GBCode.GetNewSeed(myDad).ToString
            SaveData("s3ORDERPRICE", "SYSID", sNewSeed)
            UpdateData("s3ORDERPRICE", "sORDERNO", iOrdNo, "SYSID=" & sNewSeed)
        End If
    End Sub

    ''' <summary>
    ''' Sums list and discount values times quantity over the order's detail lines that are not
    ''' exploded (a null sEXPLODED counts as not exploded). Each line's net is added to the
    ''' appliance or furniture box by stock type code, and the totals and VAT at the standard rate
    ''' are written afterwards.
    ''' </summary>
    Private Sub GetItemPrices()
        Dim objRecD As New ADODB.Recordset
        Dim myCommand As String = ""
        Dim dListTot, dDiscTot, dLine, dVatAppl As Double
        Dim dVATValue As Double = 0
        Dim iType As Short
        dDiscTot = 0
        dListTot = 0
        ' The item count comes from the price list view, not from the recordset read below.
        txtNoOfItems.Text = lvItemsPrice.Items.Count.ToString
        objRecD = GetData("s3ORDERDETAIL", "*", "sORDERID=" & iOrdNo & "AND ISNULL(sEXPLODED,'False')='False'")
        If objRecD.RecordCount > 0 Then
            objRecD.MoveFirst()
            Do While Not objRecD.EOF
                iType = GetItemType(objRecD.Fields("sITEM").Value.ToString)
                dLine = 1
                dVatAppl = FixNullDbl(objRecD.Fields("sLIST").Value)
                dVATValue = FixNullDbl(objRecD.Fields("sTOTALDISC").Value)
                'to save time and some confusion lets put the VAT applicables into appropriate furniture boxes
                If iType = 14 Then 'the item is VAT Labour
                    dListTot += (dVatAppl * FixNullInt(objRecD.Fields("sQTY").Value) * dLine)
                    dDiscTot += (dVATValue * FixNullInt(objRecD.Fields("sQTY").Value) * dLine)
                    If iType = 16 Then 'some code to calc VAT later
                        txtVATAppl.Text = Format(CDbl(txtVATAppl.Text) + ((dVatAppl * FixNullInt(objRecD.Fields("sQTY").Value) * dLine) - (dVATValue * FixNullInt(objRecD.Fields("sQTY").Value) * dLine)), "£0.00")
                    Else
                        txtFurn.Text = Format(CDbl(txtFurn.Text) + ((dVatAppl * FixNullInt(objRecD.Fields("sQTY").Value) * dLine) - (dVATValue * FixNullInt(objRecD.Fields("sQTY").Value) * dLine)), "£0.00")
                    End If
                Else 'not VAT labour
                    dListTot += FixNullDbl(objRecD.Fields("sLIST").Value) * FixNullInt(objRecD.Fields("sQTY").Value)
                    dDiscTot += FixNullDbl(objRecD.Fields("sTOTALDISC").Value) * FixNullInt(objRecD.Fields("sQTY").Value)
                    ' Type 16 lines add their net (list minus discount, times quantity) to
                    ' txtVATAppl and other types add it to txtFurn; each box is added to its
                    ' current text, so it must already hold a number.
                    If iType = 16 Then 'some code to calc VAT later
                        txtVATAppl.Text = Format(CDbl(txtVATAppl.Text) + ((dVatAppl * FixNullInt(objRecD.Fields("sQTY").Value)) - (dVATValue * FixNullInt(objRecD.Fields("sQTY").Value))), "£0.00")
                    Else
                        txtFurn.Text = Format(CDbl(txtFurn.Text) + ((dVatAppl * FixNullInt(objRecD.Fields("sQTY").Value)) - (dVATValue * FixNullInt(objRecD.Fields("sQTY").Value))), "£0.00")
                    End If
                End If

                objRecD.MoveNext()
            Loop
        End If
        txtTotList.Text = Format(dListTot, "0.00")
        txtTotDisc.Text = Format(dDiscTot, "0.00")
        dVATValue = GetVATValue("s3EXTERNAL", "*", "eCODE='STD'")
        ' VAT is the rate as a percentage of the net, worked from the two-place totals just
        ' written; e.g. list 200.00, discount 50.00 and a rate of 20 give VAT 30.00, item total
        ' 150.00 and grand total 180.00.
        txtTotVAT.Text = Format(((CDbl(txtTotList.Text) - CDbl(txtTotDisc.Text)) / 100) * dVATValue, "£0.00")
        txtItemTot.Text = Format(dListTot - dDiscTot, "0.00")
        txtItemGTot.Text = Format(CDbl(txtTotList.Text) - CDbl(txtTotDisc.Text) + CDbl(txtTotVAT.Text), "0.00")
        objRecD.Close()
    End Sub

    ''' <summary>
    ''' Returns eVALUE from the first row of the built query, or 0 when no row matches, so myField
    ''' must include eVALUE; the keyset cursor gives a usable RecordCount.
    ''' </summary>
    Private Function GetVATValue(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As Double
        Dim objRecVat As ADODB.Recordset
        Dim myCommand As String
        GetVATValue = 0
        Dim calcVAT As Double
        objRecVat = New ADODB.Recordset
        myCommand = "SELECT " & myField & " FROM " & myTable & " WHERE " & myWhere
        objRecVat.Open(myCommand, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        If objRecVat.RecordCount > 0 Then
            calcVAT = CDbl(objRecVat.Fields("eVALUE").Value)
            GetVATValue = calcVAT
        End If
        objRecVat.Close()
    End Function

    ''' <summary>
    ''' The right outer join keeps the stock description row even when no stock type matches it, and
    ''' the resulting null sTYPECODE gives 0; an unknown stock ID also gives 0.
    ''' </summary>
    Private Function GetItemType(ByVal myStockID As Long) As Short
        Dim objRecType As New ADODB.Recordset
        GetItemType = 0
        objRecType = GetData("s3STOCKTYPES RIGHT OUTER JOIN s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE", "*", "s3STOCKDESCRIPTION.sSTOCKID=" & myStockID.ToString)
        If objRecType.RecordCount > 0 AndAlso Not IsDBNull(objRecType.Fields("sTYPECODE").Value) Then
            GetItemType = CShort(objRecType.Fields("sTYPECODE").Value.ToString)
        End If
        objRecType.Close()
    End Function 'GetItemType

    ''' <summary>
    ''' Fills all fourteen VAT combos through PopVATOpts; each combo needs at least four entries,
    ''' because index 3 is selected below.
    ''' </summary>
    Private Sub PopVATCombos(ByVal bShowFirst As Boolean)
        'VAT is calculated on totals so the combo is resd only showing total VAT rates for the component boxes
        PopVATOpts(cboxVATFurn, bShowFirst, False)
        PopVATOpts(cboxVATAppl, bShowFirst, False)
        PopVATOpts(cboxVATTile, bShowFirst, False)
        PopVATOpts(cboxVATFit, bShowFirst, False)
        PopVATOpts(cboxVATFloor, bShowFirst, False)
        PopVATOpts(cboxVATEnv, bShowFirst, False)
        PopVATOpts(cboxVATTileFit, bShowFirst, False)
        PopVATOpts(cboxVATFloorFit, bShowFirst, False)
        PopVATOpts(cboxVATPartP, bShowFirst, False)
        PopVATOpts(cboxVATCarri, bShowFirst, False)
        PopVATOpts(cboxVATLoad, bShowFirst, False)
        PopVATOpts(cboxVATCover, bShowFirst, False)
        PopVATOpts(cboxVATSolidSurf, bShowFirst, False)
        PopVATOpts(cboxNonVATAppl, bShowFirst, False)
        ' The thirteen VAT combos get the fourth option only when bCalcVAT is False, while the
        ' non-VAT appliance combo always gets it.
        If Not bCalcVAT Then
            cboxVATFurn.SelectedIndex = 3
            cboxVATAppl.SelectedIndex = 3
            cboxVATTile.SelectedIndex = 3
            cboxVATFit.SelectedIndex = 3
            cboxVATFloor.SelectedIndex = 3
            cboxVATEnv.SelectedIndex = 3
            cboxVATTileFit.SelectedIndex = 3
            cboxVATFloorFit.SelectedIndex = 3
            cboxVATPartP.SelectedIndex = 3
            cboxVATCarri.SelectedIndex = 3
            cboxVATLoad.SelectedIndex = 3
            cboxVATCover.SelectedIndex = 3
            cboxVATSolidSurf.SelectedIndex = 3

        End If
        cboxNonVATAppl.SelectedIndex = 3

    End Sub

    Private Sub btnCancelCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelCode.Click
        pFindCodes.Visible = False
        btnUseCode.Enabled = False
        txtItem.Focus()
    End Sub

    ''' <summary>
    ''' Copies the chosen code into the item box and checks it against the range and the row's
    ''' fourth column, turning fuzzy matching off for the check and restoring the user's setting
    ''' afterwards.
    ''' </summary>
    Private Sub btnUseCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUseCode.Click
        pFindCodes.Visible = False
        ' Needs a selected row; the button is enabled only while one is selected.
        txtItem.Text = lviewFindCodes.SelectedItems(0).SubItems(0).Text
        btnUseCode.Enabled = False
        'check the code, note a fuzzy search is done on the item first
        Dim bOld As Boolean
        bOld = chkboxItemFuzzy.Checked
        chkboxItemFuzzy.Checked = False
        CheckCodeExists(txtItem.Text, txtItemRange.Text, lviewFindCodes.SelectedItems(0).SubItems(3).Text, True, True)
        chkboxItemFuzzy.Checked = bOld
    End Sub

    Private Sub lviewFindCodes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewFindCodes.SelectedIndexChanged
        If lviewFindCodes.SelectedItems.Count > 0 Then
            btnUseCode.Enabled = True
        Else
            btnUseCode.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' While the order is locked the buttons keep their current state. Otherwise a selection
    ''' enables Remove, and no selection disables both Remove and Update; Update is never enabled
    ''' here.
    ''' </summary>
    Private Sub lviewItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewItems.SelectedIndexChanged
        If Not bOrderLocked Then
            If lviewItems.SelectedItems.Count > 0 Then
                btnRemoveItem.Enabled = True
            Else
                btnRemoveItem.Enabled = False
                btnUpdateItem.Enabled = False
            End If
        End If

    End Sub

End Class
