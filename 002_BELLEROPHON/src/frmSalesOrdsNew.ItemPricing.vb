' Recalculates the price of every item line on a sales order and writes the results back to the
' grid and to the order detail rows. RefreshOrderPriceing is the entry point: it confirms and
' validates, then calls RefreshItemPrices. RefreshItemPrices walks GridViewOrdItemsP row by row,
' rebuilds each list price (with length or area scaling for piece-sold stock), gets the customer's
' net price from GetItemDiscount and adds each line's value into the agORDERPRICE NetValue totals.
' ApplyMiscItemDisc then prices lines flagged sIGNORELIST as a percentage of the other lines,
' using RoundList for optional rounding. The per-line increments assume ClearOrderPricing has run
' before them.
Imports System.Data.OleDb
Imports ADODB
Imports System.Math

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Item Grid Editing"


    ''' <summary>
    ''' Confirms, then checks the customer and the Level 1 order type, refreshes the line prices and
    ''' recomputes the dependent figures in sequence: list totals, invoice prices, invoice totals,
    ''' and finally a reload of the grid. Orders generated from a blanket order keep their stored
    ''' prices, because RefreshItemPrices(False) reuses the existing values instead of fetching new
    ''' ones.
    ''' </summary>
    Private Sub RefreshOrderPriceing(Optional ByVal bShowMsg As Boolean = True)
        Dim iConf As Short = 0
        ' Read once up front so the same flag drives both the pricing mode and the closing
        ' message.
        Dim bFromBlanket As Boolean = GetBool("GENFROMBORD", "s3ORDERS", "SYSID=" & iOrdNo, myDad)
        If bShowMsg Then
            iConf = cMsgBox("Yes", "No", "This will get the latest prices for all Items on the Order and will re-calculate all Pricing Information. Do you wish to proceed?", "Please Confirm", False, False)
        Else
            ' Forcing 1 skips the prompt, so silent callers proceed as if Yes had been chosen.
            iConf = 1
        End If
        If iConf = 1 Then
            If GridViewOrdItemsP.RowCount > 0 Then
                Dim bErr As Boolean = False
                ' The bErr checks are chained so that only the first failing validation shows a
                ' message.
                If bErr = False Then
                    If lblCUSTID.Text = "0" Then
                        cMsgBoxOK("Ok", "You must choose a Customer before you can Refresh the Item Prices.", "Customer Error", False, False)
                        bErr = True
                    End If
                End If
                If bErr = False Then
                    If txtLevel1.Text = "" Then
                        cMsgBoxOK("Ok", "You must Enter a Level 1 Order Type for this Order before you can Refresh the Item Prices.", "Order Level Error", False, False)
                        bErr = True
                    End If
                End If
                If bErr = False Then
                    Try
                        If bFromBlanket Then
                            RefreshItemPrices(False)
                        Else
                            RefreshItemPrices()
                        End If
                        ' Runs after RefreshItemPrices has written sLIST and sTOTALDISC for every
                        ' line.
                        GetListPriceTotals()
                        GetInvoicePrices(False, "")
                        GetInvoiceTotals(False, "")
                        GetOrderItems()
                        'Get the current version of this Order.
                        Dim ordVer As Integer = GetID("iREVISIONNO", "agREVISIONS", "iORDNO=" & iOrdNo & " AND bCURRENTVER='True'")
                        ' An ordVer of 0 means no current revision row was found, so nothing is
                        ' copied.
                        If ordVer <> 0 Then 'There is a Rev Stored
                            'Copy over any stored items for that Revision and update the new version items with the stored revision prices
                            CopyNewVerItems(iOrdNo, ordVer.ToString)
                            CopyNewVerPriceing(iOrdNo, ordVer.ToString)
                        End If
                        UpdateUserModified()
                        GetUserUpdateInfo()
                        ' The change is logged and the order version is raised only on the
                        ' interactive path; a silent refresh (bShowMsg False) changes prices
                        ' without a revision entry.
                        If bRecChanges Then
                            If bShowMsg Then
                                RecChange("Refreshed the Item Pricing.")
                                IncOrdVer()
                            End If
                        End If
                        If bShowMsg Then
                            If bFromBlanket Then
                                cMsgBoxOK("Ok", "The Item Prices were not Refreshed with the latest pricing as this order was created from a Blanket Type Order.", "Complete", False, False)
                            Else
                                cMsgBoxOK("Ok", "The Item Prices were Refreshed.", "Complete", False, False)
                            End If
                        End If
                    Catch ex As Exception
                        ' Any exception from the pricing chain ends up here with one generic
                        ' message; steps already completed before the failure are not undone here.
                        cMsgBoxOK("Ok", "There was an Error Updating the Item Prices.", "Error", False, False)
                    End Try
                End If

            Else
                If bShowMsg Then
                    cMsgBoxOK("Ok", "There are no Items to Refresh.", "No Items", False, False)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reprices every grid row. With bGetNewPrice True, the list price comes from the current stock
    ''' price plus the swap-item prices, and the net price comes from GetItemDiscount. With False,
    ''' the grid's "Item List" and the stored sTOTALDISC are reused unchanged, so only the currency,
    ''' exchange rate, VAT rate and order price totals are rewritten.
    ''' </summary>
    Private Sub RefreshItemPrices(Optional ByVal bGetNewPrice As Boolean = True)
        Dim rowNum As Integer = 0
        Dim sItemCode As String = ""
        Dim colour As String
        Dim ListTotal As Double
        Dim DiscTotal As Double
        Dim OrdID As String
        Dim unit As Long
        Dim StockID As String
        Dim NetVal As Double
        Dim LineTotVal As Double
        Dim Range As String = ""
        ListTotal = 0
        OrdID = ""
        DiscTotal = 0
        StockID = ""
        Dim sSwap1 As String
        Dim sSwap2 As String
        NetVal = 0
        LineTotVal = 0
        sSwap1 = ""
        sSwap2 = ""
        Dim bIgnores As Boolean = False
        Dim prodType As String = ""
        ' The fuzzy-lookup checkbox is cleared for the whole loop and restored at the end, so
        ' anything that reads it during CheckCodeExistsNew sees it unchecked.
        Dim iFuzzLook As Boolean = chkboxItemFuzzy.Checked
        chkboxItemFuzzy.Checked = False
        ' Falls back to the home currency when the customer has no currency set; that currency's
        ' rEXCHRATE is then stamped onto every line.
        Dim CurrID As Long = GetID("SYSCURRENCIES", "s3CUSTOMER", "SYSID=" & lblCUSTID.Text)
        If CurrID = 0 Then
            CurrID = GetID("SYSCURRENCIES", "agCURRENCIES", "bHOMECURR='True'")
        End If
        Dim ConvRate As Double = GetDbl("agCURRENCIES", "rEXCHRATE", "SYSCURRENCIES=" & CurrID.ToString)

        Dim iOrdStatus As Long = 0
        iOrdStatus = GetID("ORDSTATUS", "s3ORDERS", "SYSID=" & iOrdNo)

        ' The loop below only adds increments to agORDERPRICE.NetValue, so the totals have to be
        ' cleared first; FOC orders skip both the clear and the increments.
        If bCalcPrices Then
            If Not IsFOC() Then
                ClearOrderPricing()
            End If
        End If

        For rowNum = 0 To GridViewOrdItemsP.RowCount - 1
            ListTotal = GridViewOrdItemsP.GetRowCellValue(rowNum, "Item List")
            OrdID = GridViewOrdItemsP.GetRowCellValue(rowNum, "ID")
            sItemCode = GridViewOrdItemsP.GetRowCellValue(rowNum, "Code")
            Range = GridViewOrdItemsP.GetRowCellValue(rowNum, "Range")
            colour = GridViewOrdItemsP.GetRowCellValue(rowNum, "Colour")
            unit = GridViewOrdItemsP.GetRowCellValue(rowNum, "Qty")
            StockID = GridViewOrdItemsP.GetRowCellValue(rowNum, "STOCKID")
            prodType = GridViewOrdItemsP.GetRowCellValue(rowNum, "TYPECODE")
            Try
                ' Column names come from the label captions. If the read throws, sSwap1 keeps the
                ' previous row's value, because it is not reset inside the loop.
                sSwap1 = FixNull(GridViewOrdItemsP.GetRowCellValue(rowNum, LabelControl71.Text))
            Catch ex As Exception
            End Try
            Try
                sSwap2 = FixNull(GridViewOrdItemsP.GetRowCellValue(rowNum, LabelControl72.Text))
            Catch ex As Exception
            End Try
            ' Reuse path: NetVal temporarily holds the grid list price and LineTotVal holds the
            ' stored sTOTALDISC; both are consumed further down.
            If Not bGetNewPrice Then
                NetVal = GridViewOrdItemsP.GetRowCellValue(rowNum, "Item List")
                LineTotVal = Format(GetDbl("s3ORDERDETAIL", "sTOTALDISC", "SYSID=" & OrdID.ToString), "0.00")
            End If

            ' lblListPrice is read only after this check returns "OK", so the check must come
            ' before the list price is built below.
            If CheckCodeExistsNew(sItemCode, Range, colour, True, False) = "OK" Then
                If bGetNewPrice Then
                    ' Items flagged to ignore the list price keep the grid's "Item List" value and
                    ' get no discount.
                    bIgnores = IgnoreListPrice(StockID)
                    If bIgnores = False Then
                        ListTotal = lblListPrice.Text + AddSwapItemPrice(StockID, sSwap1, sSwap2, Range)
                    End If
                Else
                    ListTotal = NetVal
                End If
                ' Piece-sold stock types scale the unit list price by the sold-by code: "L"
                ' multiplies by Length, and "A" multiplies by Length × Depth. For example, 40.00
                ' with Length 2.5 gives 100.00; with Depth 0.6 as well, 40 × 1.5 gives 60.00. Any
                ' other code leaves the price unchanged.
                If GetBool("bPIECES", "s3STOCKTYPES", "sTYPECODE='" & prodType & "'", myDad) Then
                    Dim sType As String = getWorktopType(StockID)
                    If sType = "L" Then
                        Dim dTemp As Double = ListTotal
                        Dim dLength As Double = GridViewOrdItemsP.GetRowCellValue(rowNum, "Length")
                        ListTotal = dTemp * dLength
                    End If
                    If sType = "A" Then 'Worktop Areas
                        Dim dTemp As Double = ListTotal
                        Dim dLength As Double = GridViewOrdItemsP.GetRowCellValue(rowNum, "Length")
                        Dim dDepth As Double = GridViewOrdItemsP.GetRowCellValue(rowNum, "Depth")
                        ListTotal = dTemp * (dLength * dDepth)
                    End If
                End If
                If bGetNewPrice Then
                    If Not bIgnores Then
                        ' GetItemDiscount returns the net price after discounts, or 0 when no
                        ' discount rule matches. So DiscTotal holds a net price despite its name,
                        ' and 0 means no discount.
                        DiscTotal = Format(GetItemDiscount(lblCUSTID.Text, prodType, ListTotal), "0.00")
                    Else
                        DiscTotal = 0
                    End If
                Else
                    DiscTotal = LineTotVal
                End If
                GridViewOrdItemsP.SetRowCellValue(rowNum, "Item List", Format(ListTotal, "0.00"))
                GridViewOrdItemsP.SetRowCellValue(rowNum, "Item Disc", Format(DiscTotal, "0.00"))
                ' With new prices, NetVal becomes list minus net (list 200.00 and net 153.90 give
                ' 46.10) and is stored in sTOTALDISC. On the reuse path, the stored sTOTALDISC is
                ' written back as it is. A zero DiscTotal stores 0.
                If DiscTotal <> 0 Then
                    If bGetNewPrice Then
                        NetVal = ListTotal - DiscTotal
                    Else
                        NetVal = DiscTotal
                    End If
                Else
                    NetVal = 0
                End If
                ' The invariant culture keeps the decimal separator a period in the values passed
                ' to UpdateData, whatever the user's locale.
                UpdateData("s3ORDERDETAIL", "sLIST", ListTotal.ToString(System.Globalization.CultureInfo.InvariantCulture), "SYSID=" & OrdID)
                UpdateData("s3ORDERDETAIL", "sTOTALDISC", NetVal.ToString(System.Globalization.CultureInfo.InvariantCulture), "SYSID=" & OrdID)
                UpdateData("s3ORDERDETAIL", "SYSCURRENCIES", CurrID.ToString, "SYSID=" & OrdID)
                UpdateData("s3ORDERDETAIL", "sEXCHRATE", ConvRate.ToString(System.Globalization.CultureInfo.InvariantCulture), "SYSID=" & OrdID)
                ' The VAT rate is restamped only while the order is not live, completed or
                ' delivered, so those orders keep the rate they were saved with.
                If iOrdStatus <> cnstLIVEORDER And iOrdStatus <> cnstCOMPORDER And iOrdStatus <> cnstDELIVERED Then
                    UpdateData("s3ORDERDETAIL", "sVATRATE", cnstVATVALUE.ToString(System.Globalization.CultureInfo.InvariantCulture), "SYSID=" & OrdID)
                End If
                If Not bIgnores Then
                    If bCalcPrices Then
                        Dim iProdType As Long = 0
                        Dim bFoundProdTypes As Boolean = False
                        iProdType = IsProdTypeCalc(prodType)
                        ' Only product types for which IsProdTypeCalc returns a nonzero id
                        ' contribute. The line value is net × qty when a net price exists,
                        ' otherwise list × qty. For example, net 153.90 × 2 adds 307.80 to that
                        ' type's NetValue row.
                        If Not iProdType = 0 Then
                            Dim iTempTotal As Double = 0
                            If DiscTotal <> 0 Then
                                iTempTotal = Format(DiscTotal, "0.00") * unit
                            Else
                                iTempTotal = ListTotal * unit
                            End If
                            If bCalcPrices Then
                                If Not IsFOC() Then
                                    bFoundProdTypes = True
                                    UpdateData("agORDERPRICE", "NetValue", "NetValue+" & iTempTotal.ToString(System.Globalization.CultureInfo.InvariantCulture), "OrderNo=" & iOrdNo & " AND sysInvoiceValues=" & iProdType.ToString)
                                End If
                            End If
                        End If
                    End If
                End If
            Else
                ' A line whose code no longer resolves keeps its old grid values and adds nothing
                ' to the totals; the loop moves on to the next row.
                cMsgBoxOK("Ok", "Could not Get a New Price for a " & sItemCode & " it may no longer be available.", "Item Error", False, False)
            End If
        Next
        ' Runs after the loop, so the flagged lines are priced once every other line has been
        ' processed.
        ApplyMiscItemDisc()
        ClearItemInfo()
        chkboxItemFuzzy.Checked = iFuzzLook
    End Sub

    ''' <summary>
    ''' Prices each order line flagged sIGNORELIST whose stock item has list price option 1, as a
    ''' percentage of the other lines' "Line Tot" values. With option affect 2, only lines whose
    ''' product type is linked to the item in agSTOCKLISTPRICEPRODOPTS count; otherwise every other
    ''' line counts. For example, other lines totalling 2000.00 and an sLISTPRICE of 5 give 100.00.
    ''' </summary>
    Private Sub ApplyMiscItemDisc()
        'HEADER LEVEL LIST PRICE RND OPT
        Dim iCount1 As Integer = 0
        Dim rsLocal As New ADODB.Recordset
        Dim strTemp As String = ""
        Dim itemLP As Double = 0
        Dim iProdType As Long = 0
        Dim LineTotVal As Double = 0
        Dim TotalListValue As Double = 0
        Dim TotalLPOther As Double = 0
        Dim bApplyToGroup As Boolean = False
        ' The right outer joins keep each flagged detail row even when its stock description or
        ' type is absent; the ISNULL defaults then make LPOPT 0, so such rows are skipped.
        strTemp = "SELECT s3ORDERDETAIL.SYSID,s3ORDERDETAIL.sQTY, s3ORDERDETAIL.sITEM,s3ORDERDETAIL.sRANGE,s3STOCKTYPES.sTYPECODE,ISNULL(s3STOCKDESCRIPTION.iLISTPRICERND,'False') AS LPRND, "
        strTemp = strTemp & "ISNULL(s3STOCKDESCRIPTION.iLISTPRICERNDOPT,-1) AS RNDOPT,ISNULL(s3STOCKDESCRIPTION.iLISTPRICEOPT,0) AS LPOPT, ISNULL(s3STOCKDESCRIPTION.iLISTPRICEAFFECT,0) AS LPAFF "
        strTemp = strTemp & "FROM s3STOCKTYPES RIGHT OUTER JOIN "
        strTemp = strTemp & "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE RIGHT OUTER JOIN "
        strTemp = strTemp & "s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM "
        strTemp = strTemp & "WHERE s3ORDERDETAIL.sIGNORELIST='True' AND s3ORDERDETAIL.sORDERID=" & Val(iOrdNo).ToString
        rsLocal.Open(strTemp, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        Try
        If rsLocal.RecordCount > 0 Then
            rsLocal.MoveFirst()
            Do While Not rsLocal.EOF
                itemLP = 0
                ' Reset for each flagged line, so each one sums the other lines independently.
                TotalListValue = 0
                If rsLocal.Fields("LPOPT").Value = 1 Then
                    If rsLocal.Fields("LPAFF").Value = 2 Then
                        bApplyToGroup = True
                    Else
                        bApplyToGroup = False
                    End If
                    For iCount1 = 0 To GridViewOrdItemsP.RowCount - 1
                        ' The flagged line itself is excluded from its own base.
                        If GridViewOrdItemsP.GetRowCellValue(iCount1, "ID") <> rsLocal.Fields("SYSID").Value Then
                            If bApplyToGroup Then
                                iProdType = GetID("SYSID", "s3STOCKTYPES", "sTYPECODE='" & GridViewOrdItemsP.GetRowCellValue(iCount1, "TYPECODE").ToString & "'")
                                If Not iProdType = 0 Then
                                    If Not GetID("SYSSTOCKLISTPRICEPRODOPTS", "agSTOCKLISTPRICEPRODOPTS", "iSTOCKID=" & rsLocal.Fields("sITEM").Value.ToString & " AND iPRODTYPEID=" & iProdType.ToString) = 0 Then
                                        LineTotVal = GridViewOrdItemsP.GetRowCellValue(iCount1, "Line Tot")
                                        TotalListValue = TotalListValue + LineTotVal
                                    End If
                                End If
                            Else
                                LineTotVal = GridViewOrdItemsP.GetRowCellValue(iCount1, "Line Tot")
                                TotalListValue = TotalListValue + LineTotVal
                            End If
                        End If
                    Next
                    TotalLPOther = GetDbl("s3STOCKRANGECOSTING", "sLISTPRICE", "sSTOCKID=" & rsLocal.Fields("sITEM").Value.ToString & " AND sRANGEID=" & rsLocal.Fields("sRANGE").Value.ToString)
                    ' A zero percentage leaves the line's stored list price untouched.
                    If Not TotalLPOther = 0 Then
                        itemLP = (TotalListValue / 100) * TotalLPOther
                        itemLP = Format(itemLP, "0.00")
                        ' Rounding first takes the nearest whole value, then RoundList rounds to
                        ' the step chosen by RNDOPT.
                        If rsLocal.Fields("LPRND").Value = True Then
                            itemLP = RoundList(Math.Round(itemLP), rsLocal.Fields("RNDOPT").Value)
                        End If
                        UpdateData("s3ORDERDETAIL", "sLIST", itemLP.ToString, "SYSID=" & rsLocal.Fields("SYSID").Value.ToString)
                        If bCalcPrices Then
                            Dim iProdType2 As Long = 0
                            Dim bFoundProdTypes2 As Boolean = False
                            iProdType2 = IsProdTypeCalc(rsLocal.Fields("sTYPECODE").Value)
                            If Not iProdType2 = 0 Then
                                ' The contribution to the order price total is the per-unit list
                                ' price times sQTY. As in RefreshItemPrices, it is added only for
                                ' calc product types on non-FOC orders.
                                itemLP = itemLP * rsLocal.Fields("sQTY").Value
                                If bCalcPrices Then
                                    If Not IsFOC() Then
                                        bFoundProdTypes2 = True
                                        UpdateData("agORDERPRICE", "NetValue", "NetValue+" & itemLP.ToString(System.Globalization.CultureInfo.InvariantCulture), "OrderNo=" & iOrdNo & " AND sysInvoiceValues=" & iProdType2.ToString)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                rsLocal.MoveNext()
            Loop
        End If
        Finally
            ' The Finally block closes the recordset even if a row fails partway through the loop.
            rsLocal.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rounds to the nearest 10, 100 or 1000 for option 0, 1 or 2; any other option uses a step of
    ''' 1. A result of 0 is raised to one step, so a small price never rounds to nothing. For
    ''' example, with option 1, 1234 gives 12.34, then 12, then 1200; 40 gives 0.4, then 0, then
    ''' 100. Math.Round uses banker's rounding, so 1250 gives 12.5, then 12, then 1200. On any
    ''' error, the input is returned unchanged.
    ''' </summary>
    Private Function RoundList(ByVal dList As Double, ByVal iRndOpt As Short) As Double
        Dim dTemp As Double = 0
        Dim iApplyOpt As Short = 1
        Try
            If iRndOpt = 0 Then
                iApplyOpt = 10
            End If
            If iRndOpt = 1 Then
                iApplyOpt = 100
            End If
            If iRndOpt = 2 Then
                iApplyOpt = 1000
            End If
            dTemp = dList / iApplyOpt
            dTemp = System.Math.Round(dTemp)
            If dTemp = 0 Then
                dTemp = 1
            End If
            dTemp = dTemp * iApplyOpt
        Catch ex As Exception
            dTemp = dList
        End Try
        Return dTemp
    End Function

    ''' <summary>
    ''' Starts from the list price less the user's customer-type discount. It then compounds every
    ''' s3CUSTOMERDISCOUNTS row for the customer (or for the outlet when bUseOutletDisc is set)
    ''' whose date, order type, product type and range or category all match, and which has no
    ''' exclusion for this product type. For example, list 200 with a type discount of 10 gives 180;
    ''' a 5% rule then gives 171, and a further 10% rule gives 153.90. Returns 0 when the customer
    ''' has no rows or none match.
    ''' </summary>
    Private Function GetItemDiscount(ByVal CustID As String, ByVal ProdType As String, ByVal myList As Double) As Double
        Dim custTrue As Short = 0
        Dim dNetPrice As Double = 0
        Dim rsData As New ADODB.Recordset
        Dim rsExcl As New ADODB.Recordset
        Dim strTemp As String = ""
        Dim ProdTypeID As Long = 0
        Dim OrdTypeID As Long = 0
        Dim RangeID As Long = 0
        Dim CatID As Long = 0
        Dim bExactMatch As Boolean = False
        ' The order type, product type and range are resolved from text to ids; text that matches
        ' nothing gives 0.
        OrdTypeID = GetIDByText("SELECT SYSID FROM s3ORDERTYPELEVEL2 WHERE lDESC = ?", txtLevel2.Text)
        ProdTypeID = GetIDByText("SELECT SYSID FROM s3STOCKTYPES WHERE sTYPECODE = ?", ProdType)
        RangeID = GetIDByText("SELECT SYSID FROM s3RANGES WHERE rRANGENAME = ?", txtItemRange.Text)
        CatID = GetID("RCATTYPE", "s3RANGES", "SYSID=" & RangeID)
        ' The base discount comes from the logged-in user's customer type, not from CustID.
        ' custTrue is a Short, so the percentage is held as a whole number.
        strTemp = "SELECT s3CUSTOMERTYPES.DISCOUNT FROM s3USER LEFT OUTER JOIN s3CUSTOMERTYPES ON s3USER.CUSTTYPE = s3CUSTOMERTYPES.SYSID WHERE s3USER.SYSID = " & Str(myDad.UserId)
        rsData.Open(strTemp, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If rsData.RecordCount > 0 Then
            custTrue = FixNullDbl(rsData.Fields("DISCOUNT").Value)
        End If
        rsData.Close()
        If Not bUseOutletDisc Then
            strTemp = "SELECT * FROM s3CUSTOMERDISCOUNTS WHERE cCUSTID=" & Val(CustID).ToString
        Else
            strTemp = "SELECT * FROM s3CUSTOMERDISCOUNTS WHERE cCUSTID=" & iOutletID.ToString
        End If
        rsData.Open(strTemp, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        dNetPrice = (myList / 100) * custTrue
        dNetPrice = myList - dNetPrice
        If rsData.RecordCount > 0 Then
            Do While Not rsData.EOF
                Dim bDateTrue As Boolean = False
                Dim bOrdTypeTrue As Boolean = False
                Dim bProdTypeTrue As Boolean = False
                Dim bCatOrRangeTrue As Boolean = False
                Dim bExclusionFound As Boolean = False
                'Check if Cat/Range are setup
                strTemp = "SELECT     COUNT(SYSCUSTOMERDISCOUNTS) "
                strTemp = strTemp & " FROM         agCUSTOMERRANGEDISCOUNTS "
                strTemp = strTemp & " WHERE SYSCUSTOMERDISCOUNTS = " & rsData.Fields("SYSID").Value
                Dim cmdCat As New System.Data.OleDb.OleDbCommand(strTemp, myDad.myOleConnection)
                ' A discount row with no range or category links applies to all ranges. Once links
                ' exist, it applies only if one of them matches the current range id or that
                ' range's category.
                If FixNullInt(cmdCat.ExecuteScalar) > 0 Then
                    strTemp = "SELECT     COUNT(SYSCUSTOMERDISCOUNTS) "
                    strTemp = strTemp & " FROM         agCUSTOMERRANGEDISCOUNTS "
                    strTemp = strTemp & " WHERE SYSCUSTOMERDISCOUNTS = " & rsData.Fields("SYSID").Value & " AND (IRANGEID = " & RangeID & " OR ICATID = " & CatID & ")"
                    cmdCat.CommandText = strTemp
                    If FixNullInt(cmdCat.ExecuteScalar) > 0 Then
                        'Found the Record'
                        bCatOrRangeTrue = True
                    Else
                        bCatOrRangeTrue = False
                    End If
                Else
                    bCatOrRangeTrue = True
                End If
                ' A null start date makes the rule undated, whatever the end date; otherwise the
                ' current time must lie between start and end, inclusive.
                If rsData.Fields("cDISCOUNTSTARTDATE").Value Is DBNull.Value Then
                    bDateTrue = True
                Else
                    If rsData.Fields("cDISCOUNTSTARTDATE").Value <= Now() And rsData.Fields("cDISCOUNTENDDATE").Value >= Now() Then
                        bDateTrue = True
                    End If
                End If
                ' A null or 0 order type means the rule applies to any order type; the product
                ' type check below works the same way.
                If rsData.Fields("cORDTYPE").Value Is DBNull.Value Or FixNullInt(rsData.Fields("cORDTYPE").Value) = 0 Then
                    bOrdTypeTrue = True
                Else
                    If rsData.Fields("cORDTYPE").Value.ToString = OrdTypeID Then
                        bOrdTypeTrue = True
                    End If
                End If
                If rsData.Fields("cPRODTYPE").Value Is DBNull.Value Or FixNullInt(rsData.Fields("cPRODTYPE").Value) = 0 Then
                    bProdTypeTrue = True
                Else
                    If rsData.Fields("cPRODTYPE").Value.ToString = ProdTypeID Then
                        bProdTypeTrue = True
                    End If
                End If
                If bDateTrue And bOrdTypeTrue And bProdTypeTrue And bCatOrRangeTrue Then
                    ' bExactMatch is set even when an exclusion then blocks the percentage, so an
                    ' excluded match returns the price as reduced so far rather than 0.
                    bExactMatch = True
                    strTemp = "SELECT * FROM s3CUSTOMERDISCOUNTSEXCLUSIONS WHERE cDISCSYSID=" & rsData.Fields("SYSID").Value.ToString
                    rsExcl.Open(strTemp, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                    If rsExcl.RecordCount > 0 Then
                        rsExcl.MoveFirst()
                        Do While Not rsExcl.EOF
                            If rsExcl.Fields("cPRODTYPE").Value = ProdTypeID Then
                                bExclusionFound = True
                            End If
                            rsExcl.MoveNext()
                        Loop
                    End If
                    rsExcl.Close()
                    If Not bExclusionFound Then
                        dNetPrice = dNetPrice - ((dNetPrice / 100) * rsData.Fields("cDISCOUNT").Value)
                    Else
                    End If

                End If
                rsData.MoveNext()
            Loop
        Else
            dNetPrice = Nothing
        End If
        rsData.Close()
        If Not bExactMatch Then
            dNetPrice = Nothing
        End If
        Return dNetPrice
    End Function

    ''' <summary>
    ''' Runs a one-parameter OLE DB query. A null value is sent as an empty string, and no row or a
    ''' null result returns 0.
    ''' </summary>
    Private Function GetIDByText(ByVal sSql As String, ByVal sValue As String) As Long
        Dim cmdLookup As New System.Data.OleDb.OleDbCommand(sSql, myDad.myOleConnection)
        cmdLookup.Parameters.AddWithValue("@p1", If(sValue, ""))
        Dim oResult As Object = cmdLookup.ExecuteScalar()
        If oResult Is Nothing OrElse IsDBNull(oResult) Then
            Return 0
        End If
        Return Convert.ToInt64(oResult)
    End Function

    ''' <summary>
    ''' Returns the sSOLDBY code for the stock item, or an empty string when the lookup throws or
    ''' finds no row.
    ''' </summary>
    Private Function getWorktopType(ByVal sysid As String) As String
        Dim strType As String = ""
        Try
            Dim rs As ADODB.Recordset = GetData("s3STOCKDESCRIPTION", "sSOLDBY", "sSTOCKID=" & sysid)
            rs.MoveFirst()
            strType = rs.Fields("sSOLDBY").Value.ToString
            rs.Close()
        Catch ex As Exception
        End Try
        Return strType
    End Function

#End Region

    ''' <summary>
    ''' Treats the order as free of charge unless its level 4 order type description is exactly
    ''' "INVOICE"; a missing description also counts as FOC.
    ''' </summary>
    Private Function IsFOC() As Boolean
        Dim bReturn As Boolean = False
        Dim ordFOC As Long = GetID("sLEVEL4", "s3ORDERTYPE", "sORDID=" & iOrdNo)
        Dim Val4 As String = GetText("s3ORDERTYPELEVEL4", "lDESC", "SYSID=" & ordFOC.ToString)
        If Val4 = "INVOICE" Then
            bReturn = False
        Else
            bReturn = True
        End If
        Return bReturn
    End Function
End Class
