' Collates the bought-in components of a purchase-order line into the s3POCOLLATION table, and
' builds the filter used when listing collated rows. GetBoughtInItems expands a stock item into
' its parts through GetMyParts. For each part it reads bill-of-materials, range costing, range
' level and supplier rows, then either inserts a new collation row or refreshes the quantities and
' prices of an existing row that is not yet ordered. Missing supplier details are appended to the
' form-level sMsgCodeErr text, and components of type code 2 or 3 are passed on to CheckForHandles
' with the same order-line arguments. GetItemFilter turns the three filter check boxes into an AND
' fragment over s3POCOLLATIONTEMP_1 columns, to be appended to a query.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Partial Public Class frmPOCollation1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one s3POCOLLATION row per order line, supplier-costing row and BOM row for every
    ''' bought-in part of myItemSTOCKID, scaled by myItemQTY. With bUseOtherSQL False the parts' BOM
    ''' children are queried; with True the parts themselves are queried.
    ''' </summary>
    Private Sub GetBoughtInItems(ByVal myOrdNo As String, ByVal bComOutlet As Boolean, _
    ByVal myPOType As Short, ByVal myItemSYSID As String, _
    ByVal myItemSTOCKID As Long, ByVal myItemQTY As Double, _
    ByVal myItemHANDING As String, ByVal myItemRANGEID As String, Optional ByVal bUseOtherSQL As Boolean = False)

        Dim sSQL As String = ""
        Dim sFields As String = ""
        Dim sSQL1 As String = ""
        Dim sSQL2 As String = ""
        Dim sSQL4 As String = ""
        Dim sSQLX As String = ""
        Dim sLastSQL As String
        Dim rsData As New ADODB.Recordset
        Dim rsTemp As New ADODB.Recordset
        Dim lMinOrdQty As Integer
        Dim lMinLvl As Integer
        Dim myQty As Double
        Dim myQtyFinal As Double
        Dim myQtyFinalX As Double
        Dim lItemCount As Integer
        Dim lAllocQty As Integer
        Dim dTotalPrice As Double
        Dim dItemPrice As Double
        Dim iLoop As Integer
        Dim iItemCount As Integer
        Dim sSupplierCode As String = ""
        Dim sSupplierDesc As String = ""
        Dim lSuppID As Long
        Dim bSameSTOCK As Boolean = False
        Dim lSTOCKID As Long

        ' An empty range would leave "sRANGEID =  OR" in the WHERE clause, so "0" keeps the SQL
        ' well formed.
        If myItemRANGEID = "" Then
            myItemRANGEID = "0"
        End If

        ' INSERT values are positional. The 29 names here must stay in exactly the order sSQLX is
        ' built below, so a column added here needs a matching value there.
        sFields = "SYSID,ORDDETID,STOCKID,BOMID,QTY,SUPPID,ORDNO,OURCODE,OURDESC,SUPPCODE,SUPPDESC,PRICE,LEADTIME,"
        sFields = sFields & "DEFAULTSUPP,RANGEID,ITEMORDERED,POTYPE,NEWQTY,TOTPRICE,RANGECOSTID,ALLOCQTY,DATETIMEADD,"
        sFields = sFields & "STOCKSUPPID,USEME,MAXLVL,STOCKTYPE,COMOUTLET,BOMSYSID,PACKSIZE"

        ' Sorting puts repeated stock ids next to each other, which is what lets the lSTOCKID
        ' comparison below detect a part that appears more than once.
        Dim myArray As New ListBox
        myArray = GetMyParts(myItemSTOCKID, myDad)
        myArray.Sorted = True

        For iLoop = 0 To myArray.Items.Count - 1
            If bUseOtherSQL = False Then
                ' lSTOCKID starts at 0, so the first part always counts as new. bSameSTOCK is only
                ' reassigned on this branch; with bUseOtherSQL it stays False and repeats are not
                ' summed.
                If lSTOCKID <> myArray.Items.Item(iLoop) Then
                    lSTOCKID = myArray.Items.Item(iLoop)
                    bSameSTOCK = False
                Else
                    bSameSTOCK = True
                End If

                ' Joins each BOM row to its child's description, type, range costing, range stock
                ' levels and supplier costing. The right outer joins keep a BOM row even when
                ' supplier data is absent, leaving those columns null.
                sSQL = "SELECT s3BILLOFMATERIALS.bCHILD, s3BILLOFMATERIALS.bSTOCKID, "
                sSQL = sSQL & "s3BILLOFMATERIALS.bQTY, s3BILLOFMATERIALS.SYSID AS BOMSYSID, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, "
                sSQL = sSQL & "s3STOCKDESCRIPTION.sMADEIN, s3STOCKRANGECOSTING.sRANGEID, s3STOCKSUPPS.sSUPPID, "
                sSQL = sSQL & "s3STOCKSUPPS.sDEFAULT, s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.sSUPPDESC, "
                sSQL = sSQL & "s3STOCKSUPPLIERS.sRETAILCOST, s3STOCKSUPPLIERS.sCOMMCOST, s3STOCKSUPPLIERS.sLEADTIME, "
                sSQL = sSQL & "s3STOCKTYPES.sTYPECODE, s3STOCKRANGELEVELS.sCURRENT, s3STOCKRANGELEVELS.sALLOCATED, "
                sSQL = sSQL & "s3STOCKRANGELEVELS.sMAX, s3STOCKRANGELEVELS.sMIN, s3STOCKRANGELEVELS.sONORDER, "
                sSQL = sSQL & "s3STOCKRANGECOSTING.SYSID AS RANGECOSTID, s3STOCKSUPPLIERS.sMINORDQTY, s3STOCKSUPPLIERS.sREQQTY, "
                sSQL = sSQL & "s3STOCKSUPPLIERS.SYSID AS STOCKSUPPID, s3STOCKDESCRIPTION.sSOLDBY, s3STOCKSUPPLIERS.sPACKSIZE  "
                sSQL = sSQL & "FROM s3STOCKSUPPS RIGHT OUTER JOIN "
                sSQL = sSQL & "s3STOCKSUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID RIGHT OUTER JOIN "
                sSQL = sSQL & "s3STOCKRANGELEVELS RIGHT OUTER JOIN "
                sSQL = sSQL & "s3STOCKRANGECOSTING ON s3STOCKRANGELEVELS.sRANGEID = s3STOCKRANGECOSTING.sRANGEID AND "
                sSQL = sSQL & "s3STOCKRANGELEVELS.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID ON s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID AND "
                sSQL = sSQL & "s3STOCKSUPPS.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID AND s3STOCKSUPPS.sRANGEID = s3STOCKRANGECOSTING.sRANGEID RIGHT OUTER JOIN "
                sSQL = sSQL & "s3STOCKTYPES RIGHT OUTER JOIN "
                sSQL = sSQL & "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE ON "
                sSQL = sSQL & "s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID RIGHT OUTER JOIN "
                sSQL = sSQL & "s3BILLOFMATERIALS ON s3STOCKDESCRIPTION.sSTOCKID = s3BILLOFMATERIALS.bCHILD "
                ' Accepts rows costed for the order line's range or for the iNOTREQ range. Made-in
                ' items are excluded, so only bought-in parts are collated.
                sSQL = sSQL & "WHERE (s3STOCKRANGECOSTING.sRANGEID = " & myItemRANGEID & " OR "
                sSQL = sSQL & "s3STOCKRANGECOSTING.sRANGEID = " & iNOTREQ.ToString & ") AND (s3BILLOFMATERIALS.bSTOCKID=" & myArray.Items.Item(iLoop).ToString & ") "
                sSQL = sSQL & "AND (s3STOCKDESCRIPTION.sMADEIN = 'False') "
                ' sSQL4, sSQL1 and sSQL2 are never assigned in this method, so they append
                ' nothing.
                sSQL = sSQL & sSQL4 & sSQL1 & sSQL2
            Else

                ' Same projection and joins as above, but filtered on the part's own stock id
                ' instead of on BOM rows whose parent is the part.
                sSQL = "SELECT s3BILLOFMATERIALS.bCHILD, s3BILLOFMATERIALS.bSTOCKID, "
                sSQL = sSQL & "s3BILLOFMATERIALS.bQTY, s3BILLOFMATERIALS.SYSID AS BOMSYSID, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, "
                sSQL = sSQL & "s3STOCKDESCRIPTION.sMADEIN, s3STOCKRANGECOSTING.sRANGEID, s3STOCKSUPPS.sSUPPID, "
                sSQL = sSQL & "s3STOCKSUPPS.sDEFAULT, s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.sSUPPDESC, "
                sSQL = sSQL & "s3STOCKSUPPLIERS.sRETAILCOST, s3STOCKSUPPLIERS.sCOMMCOST, s3STOCKSUPPLIERS.sLEADTIME, "
                sSQL = sSQL & "s3STOCKTYPES.sTYPECODE, s3STOCKRANGELEVELS.sCURRENT, s3STOCKRANGELEVELS.sALLOCATED, "
                sSQL = sSQL & "s3STOCKRANGELEVELS.sMAX, s3STOCKRANGELEVELS.sMIN, s3STOCKRANGELEVELS.sONORDER, "
                sSQL = sSQL & "s3STOCKRANGECOSTING.SYSID AS RANGECOSTID, s3STOCKSUPPLIERS.sMINORDQTY, s3STOCKSUPPLIERS.sREQQTY, "
                sSQL = sSQL & "s3STOCKSUPPLIERS.SYSID AS STOCKSUPPID, s3STOCKDESCRIPTION.sSOLDBY, s3STOCKSUPPLIERS.sPACKSIZE "
                sSQL = sSQL & "FROM s3STOCKSUPPS RIGHT OUTER JOIN "
                sSQL = sSQL & "s3STOCKSUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID RIGHT OUTER JOIN "
                sSQL = sSQL & "s3STOCKRANGELEVELS RIGHT OUTER JOIN "
                sSQL = sSQL & "s3STOCKRANGECOSTING ON s3STOCKRANGELEVELS.sRANGEID = s3STOCKRANGECOSTING.sRANGEID AND "
                sSQL = sSQL & "s3STOCKRANGELEVELS.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID ON "
                sSQL = sSQL & "s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID AND s3STOCKSUPPS.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID AND "
                sSQL = sSQL & "s3STOCKSUPPS.sRANGEID = s3STOCKRANGECOSTING.sRANGEID RIGHT OUTER JOIN "
                sSQL = sSQL & "s3STOCKTYPES RIGHT OUTER JOIN "
                sSQL = sSQL & "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE ON "
                sSQL = sSQL & "s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID RIGHT OUTER JOIN "
                sSQL = sSQL & "s3BILLOFMATERIALS ON s3STOCKDESCRIPTION.sSTOCKID = s3BILLOFMATERIALS.bCHILD "
                sSQL = sSQL & "WHERE (s3STOCKRANGECOSTING.sRANGEID = " & myItemRANGEID & " OR "
                sSQL = sSQL & "s3STOCKRANGECOSTING.sRANGEID = " & iNOTREQ.ToString & ") AND (s3STOCKDESCRIPTION.sSTOCKID=" & myArray.Items.Item(iLoop).ToString & ") "
                sSQL = sSQL & "AND (s3STOCKDESCRIPTION.sMADEIN = 'False') "
                sSQL = sSQL & sSQL4 & sSQL1 & sSQL2
            End If

            ' A keyset cursor gives a usable RecordCount and allows MoveFirst after a full pass.
            ' Both loops below rely on this.
            rsData.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, -1)

            If rsData.RecordCount > 0 Then
                rsData.MoveFirst()
                Dim bNEXTREC As Boolean = False
                Dim bFOUNDREC As Boolean = False
                Dim bHASRANGE As Boolean = False

                ' First pass only records whether any row is costed for the order line's own
                ' range. This decides whether rows for the other range are skipped.
                Do Until rsData.EOF
                    If FixNullInt(rsData.Fields("sRANGEID").Value) = myItemRANGEID Then bHASRANGE = True
                    rsData.MoveNext()
                Loop
                rsData.MoveFirst()

                Do Until rsData.EOF
                    bFOUNDREC = False
                    ' When several rows exist and at least one matches the exact range, rows for
                    ' any other range are skipped. Exact-range costing therefore wins, and the
                    ' fallback range is used only when nothing else is present.
                    If rsData.RecordCount > 1 And bHASRANGE Then
                        If FixNullInt(rsData.Fields("sRANGEID").Value) <> myItemRANGEID Then
                            bFOUNDREC = True
                        End If
                    End If

                    If bFOUNDREC = False Then
                        ' Units needed = order quantity × BOM quantity × supplier required
                        ' quantity. For example, 2 × 3 × 1 = 6. Null fields count as 0, which
                        ' zeroes the quantity.
                        myQty = FixNullDbl(myItemQTY) * FixNullInt(rsData.Fields("bQTY").Value) * FixNullInt(rsData.Fields("sREQQTY").Value)
                        lMinOrdQty = FixNullInt(rsData.Fields("sMINORDQTY").Value)
                        lMinLvl = FixNullInt(rsData.Fields("sMIN").Value)
                        ' Assigning the Double to an Integer rounds it, so fractional quantities
                        ' lose their fraction in ALLOCQTY.
                        lAllocQty = myQty
                        myQtyFinal = myQty

                        ' With a pack size, myQtyFinal becomes a number of packs and myQtyFinalX
                        ' the units those packs hold. For example, 6 units with pack size 4 gives
                        ' 1.5. If RoundUp returns 2, that means 2 packs and 8 units.
                        If FixNullInt(rsData.Fields("sPACKSIZE").Value) > 0 Then
                            Dim myQtyX As Double
                            myQtyX = myQtyFinal
                            myQtyFinal = myQtyFinal / FixNullInt(rsData.Fields("sPACKSIZE").Value)

                            Try
                                myQtyFinal = RoundUp(myQtyFinal)
                            Catch Errors As Exception
                                ' If RoundUp throws, the unpacked unit count is kept as the pack
                                ' count. myQtyFinalX is then that count times the pack size.
                                myQtyFinal = myQtyX
                            End Try

                            myQtyFinalX = myQtyFinal * FixNullInt(rsData.Fields("sPACKSIZE").Value)
                        Else
                            myQtyFinal = myQtyFinal
                            myQtyFinalX = myQtyFinal
                        End If
                        ' Commercial outlets are priced at commercial cost and others at retail
                        ' cost. Each cost is formatted to five decimals and converted back to a
                        ' number under Option Strict Off. The total uses packed units, e.g. 8 ×
                        ' 1.25 = 10.
                        If bComOutlet = True Then
                            dTotalPrice = myQtyFinalX * VB.Format(FixNullDbl(rsData.Fields("sCOMMCOST").Value), "0.00000")
                            dItemPrice = VB.Format(FixNullDbl(rsData.Fields("sCOMMCOST").Value), "0.00000")
                        Else
                            dTotalPrice = myQtyFinalX * VB.Format(FixNullDbl(rsData.Fields("sRETAILCOST").Value), "0.00000")
                            dItemPrice = VB.Format(FixNullDbl(rsData.Fields("sRETAILCOST").Value), "0.00000")
                        End If
                        sSupplierCode = FixNull(rsData.Fields("sSUPPCODE").Value)
                        sSupplierDesc = FixNull(rsData.Fields("sSUPPDESC").Value)
                        lSuppID = FixNullInt(rsData.Fields("sSUPPID").Value)

                        sSupplierCode = CheckString(sSupplierCode)
                        sSupplierDesc = CheckString(sSupplierDesc)

                        ' A row is new unless one already exists for this order line,
                        ' supplier-costing row and BOM row.
                        If CheckItemAdded(myItemSYSID, rsData.Fields("STOCKSUPPID").Value.ToString, rsData.Fields("BOMSYSID").Value.ToString) = False Then
                            ' Values in sFields order. STOCKID receives the BOM parent (bSTOCKID)
                            ' and BOMID the child (bCHILD). QTY holds the raw units, and text
                            ' fields are quoted after CheckString.
                            sSQLX = GetNewSeed(myDad).ToString _
                                    & "," & myItemSYSID & "," & rsData.Fields("bSTOCKID").Value.ToString & "," & rsData.Fields("bCHILD").Value.ToString & "," & myQty.ToString & "," & lSuppID.ToString _
                                    & "," & myOrdNo & ",'" & CheckString(rsData.Fields("sOURCODE").Value) & "','" & CheckString(rsData.Fields("sSHORTDESC").Value) & "','" & sSupplierCode & "','" _
                                    & sSupplierDesc & "',"

                            If bComOutlet = True Then
                                sSQLX = sSQLX & VB.Format(FixNullDbl(rsData.Fields("sCOMMCOST").Value), "0.00000").ToString & ","
                            Else
                                sSQLX = sSQLX & VB.Format(FixNullDbl(rsData.Fields("sRETAILCOST").Value), "0.00000").ToString & ","
                            End If

                            ' ITEMORDERED always starts as 'False'. NEWQTY gets the pack-adjusted
                            ' quantity, ALLOCQTY the rounded units, and DATETIMEADD the local time
                            ' in month/day order.
                            sSQLX = sSQLX & rsData.Fields("sLEADTIME").Value.ToString & ",'" _
                                    & rsData.Fields("sDEFAULT").Value.ToString & "'," & rsData.Fields("sRANGEID").Value.ToString & "," _
                                    & "'False'," _
                                    & myPOType.ToString & "," & myQtyFinal.ToString & "," _
                                    & dTotalPrice.ToString & "," & rsData.Fields("RANGECOSTID").Value.ToString & "," & lAllocQty.ToString & ",'" _
                                    & VB.Format(VB.Now, "MM/dd/yyyy HH:mm:ss") & "'," & rsData.Fields("STOCKSUPPID").Value.ToString & ","
                            ' USEME mirrors the supplier default flag, normalised to 'True' or
                            ' 'False' even when sDEFAULT is null.
                            If FixNullBool(rsData.Fields("sDEFAULT").Value) = True Then
                                sSQLX = sSQLX & "'True',"
                            Else
                                sSQLX = sSQLX & "'False',"
                            End If
                            sSQLX = sSQLX & FixNullInt(rsData.Fields("sMAX").Value).ToString & "," & rsData.Fields("sTYPECODE").Value.ToString & ",'" _
                                    & bComOutlet.ToString & "'," & rsData.Fields("BOMSYSID").Value.ToString & "," _
                                    & rsData.Fields("sPACKSIZE").Value.ToString

                            ' A null column turns into an empty string, which leaves a gap in the
                            ' value list. Any SaveData failure is shown as missing stock data, not
                            ' rethrown, and the loop carries on.
                            Try
                                SaveData("s3POCOLLATION", sFields, sSQLX)
                            Catch errSave As Exception
                                cMsgBoxOK("Ok", "The Code " + rsData.Fields("sOURCODE").Value + " has vital data missing from it in Stock Records. Please check and amend accordingly.", "Data Error", False, False)
                            End Try
                        Else
                            ' Existing rows are only refreshed while not yet ordered. Rows already
                            ' marked ordered keep their stored figures.
                            If GetText("ITEMORDERED", "s3POCOLLATION", "ORDDETID=" & myItemSYSID & " AND STOCKSUPPID=" & rsData.Fields("STOCKSUPPID").Value.ToString, myDad) = "False" Then
                                ' For a repeated part, the stored NEWQTY is added to the new
                                ' figures so occurrences accumulate. For example, 2 stored packs
                                ' plus 2 new packs gives 4 packs; with pack size 4 that is 16
                                ' units, priced at unit price × 16. Without a repeat, the row is
                                ' simply overwritten with this pass's values.
                                If bSameSTOCK = True Then
                                    lItemCount = GetID("NEWQTY", "s3POCOLLATION", "ORDDETID=" & myItemSYSID & " AND STOCKSUPPID=" & rsData.Fields("STOCKSUPPID").Value.ToString)

                                    myQty = lItemCount + myQty
                                    myQtyFinal = lItemCount + myQtyFinal

                                    lAllocQty = lItemCount + lAllocQty
                                    If FixNullInt(rsData.Fields("sPACKSIZE").Value) > 0 Then
                                        myQtyFinalX = myQtyFinal * FixNullInt(rsData.Fields("sPACKSIZE").Value)
                                    Else
                                        myQtyFinalX = myQtyFinal
                                    End If
                                    dTotalPrice = dItemPrice * myQtyFinalX
                                End If

                                ' Each field is a separate update keyed on order line and
                                ' supplier-costing row, so one failure can leave the row partly
                                ' updated.
                                UpdateData("s3POCOLLATION", "QTY", myQty.ToString, "ORDDETID=" & myItemSYSID & " AND STOCKSUPPID=" & rsData.Fields("STOCKSUPPID").Value.ToString)
                                ' A failed NEWQTY update is swallowed: sLastSQL only keeps the
                                ' query text, and the remaining updates still run.
                                Try
                                    UpdateData("s3POCOLLATION", "NEWQTY", myQtyFinal.ToString, "ORDDETID=" & myItemSYSID & " AND STOCKSUPPID=" & rsData.Fields("STOCKSUPPID").Value.ToString)
                                Catch Errors As Exception
                                    sLastSQL = sSQL
                                End Try
                                UpdateData("s3POCOLLATION", "ALLOCQTY", lAllocQty.ToString, "ORDDETID=" & myItemSYSID & " AND STOCKSUPPID=" & rsData.Fields("STOCKSUPPID").Value.ToString)
                                UpdateData("s3POCOLLATION", "PRICE", dItemPrice.ToString, "ORDDETID=" & myItemSYSID & " AND STOCKSUPPID=" & rsData.Fields("STOCKSUPPID").Value.ToString)
                                UpdateData("s3POCOLLATION", "TOTPRICE", dTotalPrice.ToString, "ORDDETID=" & myItemSYSID & " AND STOCKSUPPID=" & rsData.Fields("STOCKSUPPID").Value.ToString)
                                UpdateData("s3POCOLLATION", "SUPPCODE", "'" & sSupplierCode & "'", "ORDDETID=" & myItemSYSID & " AND STOCKSUPPID=" & rsData.Fields("STOCKSUPPID").Value.ToString)
                                UpdateData("s3POCOLLATION", "SUPPDESC", "'" & sSupplierDesc & "'", "ORDDETID=" & myItemSYSID & " AND STOCKSUPPID=" & rsData.Fields("STOCKSUPPID").Value.ToString)
                            End If
                        End If
                        ' Runs after both insert and update. PO types 1 and 2 add a line to
                        ' sMsgCodeErr; other PO types report nothing.
                        If sSupplierCode = "" Or sSupplierDesc = "" Or lSuppID = 0 Then
                            If myPOType = 1 Then
                                sMsgCodeErr = sMsgCodeErr + "Code: " + rsData.Fields("sOURCODE").Value + " has Supplier info missing." + vbCrLf
                            End If
                            If myPOType = 2 Then
                                If bComOutlet = True Then
                                    sMsgCodeErr = sMsgCodeErr + "Commercial Code: " + rsData.Fields("sOURCODE").Value + " has Supplier info missing." + vbCrLf
                                Else
                                    sMsgCodeErr = sMsgCodeErr + "Retail Code: " + rsData.Fields("sOURCODE").Value + " has Supplier info missing." + vbCrLf
                                End If
                            End If
                        End If

                        ' CheckForHandles gets the original order-line arguments, not this
                        ' component's, once for each qualifying row.
                        If (rsData.Fields("sTYPECODE").Value = 2 Or rsData.Fields("sTYPECODE").Value = 3) Then
                            CheckForHandles(myOrdNo, bComOutlet, myPOType, myItemSYSID, myItemSTOCKID, myItemQTY, myItemHANDING, myItemRANGEID)
                        End If
                    End If
                    rsData.MoveNext()
                Loop
            Else
                ' No matching rows: a bought-in part with no costing in the range triggers a
                ' warning naming the code and range. Any failure during these lookups is silently
                ' ignored.
                Try
                    If GetText("sMADEIN", "s3STOCKDESCRIPTION", "sSTOCKID=" & myArray.Items.Item(iLoop).ToString, myDad).ToString = "False" Then
                        Dim sTempSOURCODE As String = GetText("sOURCODE", "s3STOCKDESCRIPTION", "sSTOCKID=" & myArray.Items.Item(iLoop).ToString, myDad)
                        Dim sTempRANGENAME As String = GetText("rRANGENAME", "s3RANGES", "SYSID=" & myItemRANGEID.ToString, myDad)
                        cMsgBoxOK("Continue", "A '" & sTempSOURCODE & "' could not be found in the Range '" & sTempRANGENAME & "'", "Code Problem", False, False)
                    End If
                Catch errCheck As Exception

                End Try
            End If
            ' rsData is reused for every part, so it must be closed before the next Open.
            rsData.Close()
        Next
    End Sub
    ''' <summary>
    ''' Returns an AND fragment, or "" when no box or all three boxes are checked. Single boxes: To
    ''' Order is MAXLVL&lt;=1 excluding types 15 and 16, Stock is MAXLVL&gt;1, and Appliances is
    ''' types 15 and 16 only.
    ''' </summary>
    Private Function GetItemFilter() As String
        Dim sSQLX As String = ""
        Dim hTo As String = ""
        Dim sS As String = ""
        Dim aP As String = ""

        If chkbToOrder.Checked = True Then
            hTo = " AND (s3POCOLLATIONTEMP_1.MAXLVL<=1) AND (s3POCOLLATIONTEMP_1.STOCKTYPE NOT IN (15,16)) "
        End If

        If chkbStock.Checked = True Then
            sS = " AND (s3POCOLLATIONTEMP_1.MAXLVL>1) "

        End If

        If chkbAppl.Checked = True Then
            aP = " AND (s3POCOLLATIONTEMP_1.STOCKTYPE IN (15,16)) "

        End If

        ' Checking two boxes replaces the single conditions with one combined clause and clears
        ' the other box's fragment, so the same condition is not ANDed twice. The <=1 OR >1 test
        ' still drops rows whose MAXLVL is null.
        If chkbToOrder.Checked = True And chkbStock.Checked Then
            hTo = " AND (s3POCOLLATIONTEMP_1.MAXLVL<=1 OR s3POCOLLATIONTEMP_1.MAXLVL>1) AND (s3POCOLLATIONTEMP_1.STOCKTYPE NOT IN (15,16)) "
            sS = ""
        End If

        ' Stock plus Appliances widens to either condition rather than requiring both.
        If chkbAppl.Checked = True And chkbStock.Checked Then
            aP = " AND ((s3POCOLLATIONTEMP_1.MAXLVL > 1) OR (s3POCOLLATIONTEMP_1.STOCKTYPE IN(15,16))) "
            sS = ""
        End If

        If chkbAppl.Checked = True And chkbToOrder.Checked Then
            aP = " AND ((s3POCOLLATIONTEMP_1.MAXLVL <= 1) OR (s3POCOLLATIONTEMP_1.STOCKTYPE IN(15,16))) "
            hTo = ""
        End If

        ' All three boxes together mean no restriction. This runs last, so it overrides whatever
        ' the pair branches produced.
        If chkbToOrder.Checked = True And chkbStock.Checked And chkbAppl.Checked = True Then
            hTo = ""
            sS = ""
            aP = ""
        End If

        sSQLX = hTo & sS & aP
        Return sSQLX
    End Function
End Class
