' Reprices every line of the order's price list and rolls the results up into per-category totals,
' then builds the invoice net, VAT, grand total and margin figures from the order's price row.
' RefreshItemPrices writes each line's list price, the stored sTOTALDISC value, the currency and
' the exchange rate to s3ORDERDETAIL. It can also write furniture, appliance and carriage sums to
' s3ORDERPRICE. GetInvoiceTotals later reads that s3ORDERPRICE row back, so it reflects the new
' prices only when it runs after RefreshItemPrices has written them. VAT rates are looked up by
' code in s3EXTERNAL through GetVATChoice and GetVATValue, which GetItemVAT also uses.
Imports ADODB
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI

Partial Public Class frmSalesNew

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The net, VAT and grand total boxes that GetInvoiceTotals fills as text formatted to two
    ''' decimals.
    ''' </summary>
    Friend WithEvents txtInvGTot As System.Windows.Forms.TextBox
    Friend WithEvents txtInvVAT As System.Windows.Forms.TextBox
    Friend WithEvents txtInvTot As System.Windows.Forms.TextBox


    Private Sub RefreshItemPrices()

        Dim iCnt As Integer = 0

        Dim lItemType As Short = 0
        Dim sItem As String = ""
        Dim lSysID As Long
        Dim sDetail As String
        Dim sQty As String
        Dim sLabel As String = ""
        Dim sFinish As String = ""
        Dim sDetail2 As String = ""

        Dim dChargePrice As Double
        Dim rATE As Double
        Dim dLIST As Double = 0.0
        Dim dDiscount As Double = 0.0
        Dim dGrossPrice As Double
        Dim dFurnp As Double = 0
        Dim dApplp As Double = 0
        Dim dCarrp As Double = 0

        Dim lQty As Long = 0
        Dim sitemNo As String
        Dim sType As String
        Dim SQL As String = ""
        Dim sLength As String = ""
        Dim sLength2 As String = ""
        Dim sHoleCut As String = ""

        Dim lItemTyp As String

        Dim iCurrList As Long
        Dim sCurrCode As String
        Dim dExchRate As Double

        ' The customer's currency is taken from s3CUSTOMER, and a result of 0 falls back to the
        ' agCURRENCIES row flagged as the home currency. The exchange rate is read once here and
        ' stamped on every repriced line.
        iCurrList = GetID("SYSCURRENCIES", "s3CUSTOMER", "SYSID=" & Me.lblCUSTID.Text)

        If iCurrList = 0 Then
            iCurrList = GetID("SYSCURRENCIES", "agCURRENCIES", "bHOMECURR='True'")
        End If

        dExchRate = GetDbl("agCURRENCIES", "rEXCHRATE", "SYSCURRENCIES=" & iCurrList.ToString())

        ' Columns used: 0 item number, 1 quantity, 2 item code, 4 detail, 5 the quantity text
        ' passed to the check, 8 label, 9 finish, 10 length, 15 the second dimension for area
        ' pricing, 11 and 12 the price and discount written back, and 13 the s3ORDERDETAIL SYSID.
        For Each lvItem As ListViewItem In lvItemsPrice.Items

            sItem = lvItem.SubItems(2).Text
            sDetail = lvItem.SubItems(4).Text
            sQty = lvItem.SubItems(5).Text
            lQty = CLng(lvItem.SubItems(1).Text)
            sLabel = lvItem.SubItems(8).Text
            sFinish = lvItem.SubItems(9).Text
            sitemNo = lvItem.SubItems(0).Text

            lItemType = GetItemType(CLng(sitemNo))

            ' A line is repriced only when the check returns "OK". Otherwise its columns and
            ' database row are left as they were, and its value is left out of every category
            ' total.
            If CheckCodeExists(sItem, sDetail, sQty, True, False) = "OK" Then

                ' The list price label is read straight after a successful check and added to any
                ' swap-item price for the label, finish and detail.
                dChargePrice = CDbl(lblListPrice.Text) + AddSwapItemPrice(sitemNo, sLabel, sFinish, sDetail)
                If lItemType.ToString = "14" Then
                    'FURNITURE ---- WORKTOPS ONLY

                    Select Case getWorktopType(sitemNo)
                        ' Example: a per-metre price of 50 with length 2.4 in column 10 gives 120.
                        Case "L"
                            'Per M price so multiply net price by length
                            dChargePrice = dChargePrice * CDbl(lvItem.SubItems(10).Text)
                        ' Example: a price of 50 with 2.4 in column 10 and 0.6 in column 15 gives
                        ' 50 × 1.44 = 72.
                        Case "A"
                            'Area price so multiply net price by AREA
                            dChargePrice = dChargePrice * (CDbl(lvItem.SubItems(10).Text) * CDbl(lvItem.SubItems(15).Text))

                        Case Else
                            'apply the standard price
                    End Select
                End If

                ' The discount is rounded to two places before any use, so the column text, the
                ' margin figure and the totals all use the rounded value.
                dDiscount = CDbl(Format(GetItemDiscount(Me.lblCUSTID.Text, lItemType.ToString, dChargePrice), "0.00"))
                lvItem.SubItems(11).Text = Format(dChargePrice, "0.00")
                lvItem.SubItems(12).Text = Format(dDiscount, "0.00")

                'new CHECKING MARGIN
                If dDiscount <> 0.0 Then
                    ' sTOTALDISC therefore holds charge minus discount, or 0 when there is no
                    ' discount. GetItemVAT subtracts this value from sLIST, which leaves the
                    ' discount value for discounted lines and the full charge for the others.
                    dGrossPrice = dChargePrice - dDiscount
                Else
                    dGrossPrice = 0.0
                End If

                ' Detail values are written with the invariant culture, so the decimal separator
                ' is always a point whatever the machine's locale.
                UpdateData("s3ORDERDETAIL", "sLIST", dChargePrice.ToString(System.Globalization.CultureInfo.InvariantCulture), "SYSID=" & lvItem.SubItems(13).Text)
                UpdateData("s3ORDERDETAIL", "sTOTALDISC", dGrossPrice.ToString(System.Globalization.CultureInfo.InvariantCulture), "SYSID=" & lvItem.SubItems(13).Text)

                UpdateData("s3ORDERDETAIL", "SYSCURRENCIES", iCurrList.ToString(), "SYSID=" & lvItem.SubItems(13).Text)
                UpdateData("s3ORDERDETAIL", "sEXCHRATE", dExchRate.ToString(System.Globalization.CultureInfo.InvariantCulture), "SYSID=" & lvItem.SubItems(13).Text)

                ' GET EACH ITEM TYPE AND ADD THE TOTALS FOR EACH OF THE TYPES
                If lItemType.ToString = "14" Then
                    'FURNITURE
                    If dDiscount <> 0.0 Then
                        ' When the discount value is non-zero, that value rather than the charge
                        ' price is multiplied by the quantity and added to the total. Example: a
                        ' discount of 80 on quantity 3 adds 240.
                        dFurnp += (dDiscount * lQty)
                    Else
                        dFurnp += (dChargePrice * lQty)
                    End If
                ElseIf lItemType.ToString = "16" Then
                    'APPLIANCES
                    If dDiscount <> 0.0 Then
                        ' Type 16 lines accumulate in rATE, which is later saved as the appliance
                        ' total sAPPL.
                        rATE += (dDiscount * lQty)
                    Else
                        rATE += (dChargePrice * lQty)
                    End If

                ElseIf lItemType.ToString = "18" Then
                    'CARRIAGE
                    If dDiscount <> 0.0 Then
                        dCarrp += (CDbl(Format(dDiscount, "0.00")) * lQty)

                    Else
                        dCarrp += (dChargePrice * lQty)
                    End If

                Else
                    ' Any type other than 14, 16 or 18 is added to the furniture total.
                    If dDiscount <> 0.0 Then
                        dFurnp += (dDiscount * lQty)
                    Else
                        dFurnp += (dChargePrice * lQty)
                    End If
                End If

            Else
                cMsgBoxOK("Ok", "Could not Get a New Price for a " & sItem & " it may no longer be available.", "Item Error", False, False)
            End If
        Next

REM CLEAR THE HYPERTEXT LABELS

        ClearItemInfo()

REM UPDATE THE TABLE WITH THE ITEM GOES AGAINST

        If bCalcPrices = True Then
            ' The category totals are saved only when bCalcPrices is set and IsFOC returns False.
            ' Otherwise the stored s3ORDERPRICE values stay as they were, even though the detail
            ' lines were updated above.
            If IsFOC() = False Then
                UpdateData("s3ORDERPRICE", "sFURN", dFurnp.ToString(), "sORDERNO=" & iOrdNo)
                UpdateData("s3ORDERPRICE", "sAPPL", rATE.ToString(), "sORDERNO=" & iOrdNo)
                UpdateData("s3ORDERPRICE", "sCARR", dCarrp.ToString(), "sORDERNO=" & iOrdNo)
            End If

        End If


    End Sub

    Private Sub lvItemsPrice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvItemsPrice.SelectedIndexChanged
        ' Clearing the selection inside its own change event means the price list never keeps a
        ' highlighted row.
        lvItemsPrice.SelectedItems.Clear()
    End Sub
    Private Sub GetInvoiceTotals()

        Dim RsInfo As Recordset
        Dim rqty As Double
        Dim rlist As Double
        Dim rGross As Double
        Dim rDisc As Double
        Dim rEmpDisc As Double
        Dim rVAT As Double
        Dim rInvTot As Double
        Dim rTemp As Double
        Dim rGrandTot As Double
        Dim rSTD As Double
        Dim rRED As Double
        Dim rZERO As Double
        Dim rEXE As Double

        Try

            RsInfo = New Recordset
            ' Each row whose eCODE is STD, RED, ZER or EXE sets the matching local rate. If two
            ' rows share a code, the later one wins.
            RsInfo = GetData("s3EXTERNAL", "*", "SYSID>0")
            rSTD = 0.0
            rRED = 0.0
            rEXE = 0.0
            rZERO = 0.0
            If RsInfo.RecordCount > 0 Then
                RsInfo.MoveFirst()
                Do While RsInfo.EOF = False
                    If RsInfo.Fields("eCODE").Value = "STD" Then
                        rSTD = CDbl(RsInfo.Fields("eVALUE").Value)
                    End If
                    If RsInfo.Fields("eCODE").Value = "RED" Then
                        rRED = CDbl(RsInfo.Fields("eVALUE").Value)
                    End If
                    If RsInfo.Fields("eCODE").Value = "ZER" Then
                        rZERO = CDbl(RsInfo.Fields("eVALUE").Value)
                    End If
                    If RsInfo.Fields("eCODE").Value = "EXE" Then
                        rEXE = CDbl(RsInfo.Fields("eVALUE").Value)
                    End If
                    RsInfo.MoveNext()
                Loop
            End If
            RsInfo.Close()

            RsInfo = GetData("s3ORDERPRICE", "*", "sORDERNO=" & Me.iOrdNo)
            rInvTot = 0.0
            rVAT = 0.0
            rTemp = 0.0
            rDisc = 0.0
            rGrandTot = 0.0
            rlist = 0.0
            rEmpDisc = 0.0
            rGross = 0.0
            Dim pBoolean As Boolean

            ' With no s3ORDERPRICE row, every figure stays 0, and the boxes below show 0.00 apart
            ' from the margin, which still uses the two list boxes.
            If RsInfo.RecordCount > 0 Then
                rInvTot += FixNullDbl(RsInfo.Fields("sFURN").Value)  'furn
                rInvTot += FixNullDbl(RsInfo.Fields("sAPPL").Value)  'appl
                rInvTot += FixNullDbl(RsInfo.Fields("sAPPLEXVAT").Value) 'applexVAT
                rInvTot += FixNullDbl(RsInfo.Fields("sTILE").Value)  'tile
                rInvTot += FixNullDbl(RsInfo.Fields("sFLOOR").Value) 'floor
                rInvTot += FixNullDbl(RsInfo.Fields("sSOLIDSURF").Value) 'solidsurf
                ' rGross takes in only the six goods fields (furniture, appliances, appliances ex
                ' VAT, tile, floor and solid surface). Fitting, carriage and the other service
                ' fields are added to the invoice total afterwards, so they never count toward
                ' margin.
                rGross = rInvTot
                rInvTot += FixNullDbl(RsInfo.Fields("sTILEFIT").Value)   'tilefit
                rInvTot += FixNullDbl(RsInfo.Fields("sFITT").Value) 'fitt
                rInvTot += FixNullDbl(RsInfo.Fields("sENV").Value) 'env
                rInvTot += FixNullDbl(RsInfo.Fields("sFLOORFIT").Value)  'floorfit
                rInvTot += FixNullDbl(RsInfo.Fields("sPARTP").Value)  'partp
                rInvTot += FixNullDbl(RsInfo.Fields("sCARR").Value)  'carr
                rInvTot += FixNullDbl(RsInfo.Fields("sLOAD").Value)  'load
                rInvTot += FixNullDbl(RsInfo.Fields("sCOVER").Value) 'cover

                ' Each field's VAT is amount / 100 × rate, with the rate chosen by the field's own
                ' v column. Example: sFURN 200 with sFURNv 0 maps to STD, and if that rate is 20
                ' it adds 40.
                rTemp = GetVATValue(GetVATChoice(FixNullInt(RsInfo.Fields("sFURNv").Value))) 'furnv
                rVAT += (FixNullDbl(RsInfo.Fields("sFURN").Value) / 100 * rTemp)

                rTemp = GetVATValue(GetVATChoice(FixNullInt(RsInfo.Fields("sAPPLv").Value))) 'applv
                rVAT += (FixNullDbl(RsInfo.Fields("sAPPL").Value) / 100 * rTemp)

                rTemp = GetVATValue(GetVATChoice(FixNullInt(RsInfo.Fields("sTILEv").Value)))    'tilev
                rVAT += (FixNullDbl(RsInfo.Fields("sTILE").Value) / 100 * rTemp)

                rTemp = GetVATValue(GetVATChoice(FixNullInt(RsInfo.Fields("sFITTv").Value))) 'fittv
                rVAT += (FixNullDbl(RsInfo.Fields("sFITT").Value) / 100 * rTemp)

                rTemp = GetVATValue(GetVATChoice(FixNullInt(RsInfo.Fields("sFLOORv").Value))) 'floorv
                rVAT += (FixNullDbl(RsInfo.Fields("sFLOOR").Value) / 100 * rTemp)

                rTemp = GetVATValue(GetVATChoice(FixNullInt(RsInfo.Fields("sENVv").Value))) 'ENVv
                rVAT += (FixNullDbl(RsInfo.Fields("sENV").Value) / 100 * rTemp)

                rTemp = GetVATValue(GetVATChoice(FixNullInt(RsInfo.Fields("sTILEFITv").Value))) 'tilefitv
                rVAT += (FixNullDbl(RsInfo.Fields("sTILEFIT").Value) / 100 * rTemp)

                rTemp = GetVATValue(GetVATChoice(FixNullInt(RsInfo.Fields("sFLOORFITv").Value))) 'flOORv
                rVAT += (FixNullDbl(RsInfo.Fields("sFLOORFIT").Value) / 100 * rTemp)

                rTemp = GetVATValue(GetVATChoice(FixNullInt(RsInfo.Fields("sPARTPv").Value))) 'PARTPv
                rVAT += (FixNullDbl(RsInfo.Fields("sPARTP").Value) / 100 * rTemp)

                rTemp = GetVATValue(GetVATChoice(FixNullInt(RsInfo.Fields("sCARRv").Value))) 'carrv
                rVAT += (FixNullDbl(RsInfo.Fields("sCARR").Value) / 100 * rTemp)

                rTemp = GetVATValue(GetVATChoice(FixNullInt(RsInfo.Fields("sLOADv").Value))) 'loadv
                rVAT += (FixNullDbl(RsInfo.Fields("sLOAD").Value) / 100 * rTemp)

                rTemp = GetVATValue(GetVATChoice(FixNullInt(RsInfo.Fields("sCOVERv").Value))) 'coverv
                rVAT += (FixNullDbl(RsInfo.Fields("sCOVER").Value) / 100 * rTemp)

                rTemp = GetVATValue(GetVATChoice(FixNullInt(RsInfo.Fields("sSOLIDSURFv").Value))) 'solidSurfv
                rVAT += (FixNullDbl(RsInfo.Fields("sSOLIDSURF").Value) / 100 * rTemp)

                rTemp = GetVATValue(GetVATChoice(FixNullInt(RsInfo.Fields("sAPPLEXVATv").Value))) 'appLEXVATv
                rVAT += (FixNullDbl(RsInfo.Fields("sAPPLEXVAT").Value) / 100 * rTemp)

                ' bCalcVAT off zeroes the calculated VAT, but a stored override below can still
                ' set rVAT again.
                If bCalcVAT = False Then
                    rVAT = 0
                End If

                Me.chkOverrideVAT.Checked = FixNullBool(RsInfo.Fields("sOVERIDE").Value)
                If chkOverrideVAT.Checked = True Then
                    Me.txtOverrideVAT.Text = Format(FixNullDbl(RsInfo.Fields("sOVERIDEVAT").Value), "0.00")
                Else
                    Me.txtOverrideVAT.Text = Format(FixNullDbl(RsInfo.Fields("sOVERIDEVAT").Value), "0.00")
                End If

                ' Whichever way bCalcPrices is set, a true sOVERIDE replaces the calculated VAT
                ' with sOVERIDEVAT. That replaced value is what the grand total uses.
                If bCalcPrices = False Then
                    pBoolean = FixNullBool(RsInfo.Fields("sOVERIDE").Value)
                    If pBoolean = True Then
                        rVAT = CDbl(RsInfo.Fields("sOVERIDEVAT").Value)
                    End If

                Else

                    pBoolean = FixNullBool(RsInfo.Fields("sOVERIDE").Value)
                    If pBoolean = True Then
                        rVAT = CDbl(RsInfo.Fields("sOVERIDEVAT").Value)
                    End If


                End If


            End If

            Me.txtInvTot.Text = Format(rInvTot, "0.00")

            If bCalcPrices = False Then
                ' When the override flag is set, the VAT box shows 0.00, yet rGrandTot still adds
                ' the override VAT. The displayed net plus VAT then does not equal the displayed
                ' grand total.
                If RsInfo.RecordCount > 0 AndAlso FixNullBool(RsInfo.Fields("sOVERIDE").Value) = True Then
                    Me.txtInvVAT.Text = "0.00"
                Else
                    Me.txtInvVAT.Text = Format(rVAT, "0.00")
                End If
            Else
                If RsInfo.RecordCount > 0 AndAlso FixNullBool(RsInfo.Fields("sOVERIDE").Value) = True Then
                    Me.txtInvVAT.Text = "0.00"
                Else
                    Me.txtInvVAT.Text = Format(rVAT, "0.00")
                End If

            End If

            rGrandTot = rInvTot + rVAT

            Me.txtInvGTot.Text = Format(rGrandTot, "0.00")
            ' Margin is rGross minus (total list minus total discount), using the two text boxes
            ' as they stand. Example: rGross 1000, list 1200 and discount 400 give 1000 − 800 =
            ' 200.
            rEmpDisc = CDbl(Me.txtTotList.Text) - CDbl(Me.txtTotDisc.Text)
            Me.txtMargin.Text = Format(rGross - rEmpDisc, "0.00")

            If rGross <> 0 Then
                ' The percentage uses the margin text already rounded to two places. From the
                ' example, 200 / 1000 × 100 gives 20.00. A zero rGross shows 0.00 instead of
                ' dividing.
                Me.txtMarginPer.Text = Format(CDbl(Me.txtMargin.Text) / rGross * 100, "0.00")
            Else
                Me.txtMarginPer.Text = "0.00"
            End If

            RsInfo.Close()

        Catch ex As Exception
            ' Any failure, including non-numeric text in the list boxes, closes the recordset if
            ' it is still open and shows one generic message. The boxes set before the failure
            ' keep their new values.
            If RsInfo IsNot Nothing AndAlso RsInfo.State = ObjectStateEnum.adStateOpen Then
                RsInfo.Close()
            End If
            cMsgBoxOK("Ok", "There was an Error Generating the Invoice Values.", "Error", False, False)
        End Try

    End Sub
    Private Function GetVATChoice(ByVal myIndex As Integer) As String
        GetVATChoice = "STD"
        ' Index 0 to 3 maps to STD, RED, ZER and EXE in that order. This line replaces the "STD"
        ' assigned above for any input, so that earlier value never reaches the caller.
        GetVATChoice = CStr(Choose(myIndex + 1, "STD", "RED", "ZER", "EXE"))

    End Function
    Private Function GetVATValue(ByVal myCode As String) As Double

        Dim myRs As Recordset
        Dim sSQL As String

        GetVATValue = 0.0

        myRs = New Recordset
        ' Single quotes in the code are doubled so the value stays one SQL string literal. The
        ' first matching row's eVALUE is returned, or 0.0 when no row matches.
        sSQL = "SELECT eVALUE FROM s3EXTERNAL WHERE eCODE='" & Replace(myCode, "'", "''") & "'"
        myRs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified, -1)
        If myRs.RecordCount > 0 Then
            GetVATValue = CDbl(myRs.Fields("eVALUE").Value)
        End If

        myRs.Close()

        myRs = Nothing


    End Function

    Private Function GetItemVAT(ByVal myOrdNo As String) As Double
        Dim myRs As Recordset
        Dim sSQL As String

        GetItemVAT = 0.0
        sSQL = ""

        myRs = New Recordset
        Dim sTemp As Double = 0.0
        ' The outer joins keep every VATable detail line of the order, even one whose item has no
        ' stock description or stock type. Only rows with sVATABLE equal to 'True' are summed.
        sSQL = "SELECT s3ORDERDETAIL.*, s3STOCKTYPES.sTYPECODE FROM s3STOCKTYPES RIGHT OUTER JOIN s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE RIGHT OUTER JOIN s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM WHERE s3ORDERDETAIL.sORDERID='" & Replace(myOrdNo, "'", "''") & "' AND s3ORDERDETAIL.sVATABLE='True'" & " ORDER BY s3ORDERDETAIL.SYSID"

        myRs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified, -1)
        'Makes a summation of each of the lines
        If myRs.RecordCount > 0 Then
            myRs.MoveFirst()
            Do While myRs.EOF = False

                sTemp = GetVATValue(GetVATChoice(FixNullInt(myRs.Fields("sVATRATE").Value)))

                If FixNullInt(myRs.Fields("sTYPECODE").Value) = 14 Then
                    ' Type 14 lines are scaled by length in millimetres divided by 1000. Example:
                    ' quantity 2, length 3000, sLIST 40 and sTOTALDISC 10 give 2 × 3 × 30 = 180,
                    ' which adds 36 at a rate of 20.
                    GetItemVAT += (myRs.Fields("sQTY").Value * (myRs.Fields("sLENGTH").Value / 1000) * (myRs.Fields("sLIST").Value - myRs.Fields("sTOTALDISC").Value)) / 100 * sTemp
                Else
                    ' For other lines, the VAT is the quantity times (sLIST minus sTOTALDISC),
                    ' divided by 100 and multiplied by the line's own VAT rate.
                    GetItemVAT += ((myRs.Fields("sQTY").Value * myRs.Fields("sLIST").Value) - (myRs.Fields("sQTY").Value * myRs.Fields("sTOTALDISC").Value)) / 100 * sTemp
                End If
                myRs.MoveNext()
            Loop
        End If

        myRs.Close()
        myRs = Nothing

    End Function

    Private Sub HandleKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSourceMaster.KeyPress, txtSourceDetail.KeyPress, txtCustAge.KeyPress, txtLevel1.KeyPress, txtLevel2.KeyPress, txtLevel3.KeyPress, txtLevel4.KeyPress, txtFOC2.KeyPress, txtFOC1.KeyPress, txtLevel7.KeyPress, txtLevel6.KeyPress, txtLevel5.KeyPress
        ' Marking every key press as handled stops typed characters from reaching these boxes, so
        ' they change only when code sets their text.
        e.Handled = True
    End Sub


    Private Sub lviewSOSummary_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewSOSummary.SelectedIndexChanged

    End Sub
End Class
