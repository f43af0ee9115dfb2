' Partial form code that turns order lines into purchase-order quantities and supplier choices by
' querying stock, bill-of-materials, range-costing and supplier tables, with a few date-picker and
' list handlers. Reads go through ADODB recordsets opened on myDad.myConnection, and stock-level
' updates run as OleDb commands on myDad's myOleConnection. GetCollatedSuppCodes walks each part's
' bought-in children, swapping in the query from GetWorkTopSQL for worktop rows and keeping the
' default supplier's details. CheckStockQty and SetAllocatedForItem both depend on the form-level
' bMRPord flag, which decides whether current stock levels are considered and whether sALLOCATED
' is touched. Record IDs are joined into the SQL text unquoted, so every ID argument must be
' numeric text.
Imports ADODB
Imports System.Data.OleDb

Partial Public Class frmPOCollation1
    Inherits System.Windows.Forms.Form


    Private Sub UpdateTempPo(ByVal myCommOutlet As Boolean, ByVal myOldSuppID As String, ByVal myOldItemCode As String, ByVal myNewSuppID As String, ByVal myNewItemCode As String)

    End Sub

    ''' <summary>
    ''' Picks the handle or drawer stock ID for one order line and, when one applies, passes it to
    ''' GetBoughtInItems with a final True. For example, handing "D", a line drawer of 0 and an
    ''' order default drawer of 57 give myDrawer "57", and that ID is then ordered at myItemQTY.
    ''' </summary>
    Private Sub CheckForHandles(ByVal myOrdNo As String, ByVal bComOutlet As Boolean, ByVal myPOType As Short, ByVal myItemSYSID As String, ByVal myItemSTOCKID As Long, ByVal myItemQTY As Double, ByVal myItemHANDING As String, ByVal myItemRANGEID As String)

        Dim myRecords As New ADODB.Recordset
        Dim mySQL As String = ""
        Dim myItemHANDLE As String
        Dim myInfoHANDLE As String = ""
        Dim myInfoDRAWER As String = ""
        Dim myItemDRAWER As String
        Dim myDrawer As String = ""

        ' Both values come from the line's s3ORDERDETAIL row; a 0 means the line names no handle
        ' or drawer of its own.
        myItemHANDLE = GetID("sHANDLE", "s3ORDERDETAIL", "SYSID=" & myItemSYSID).ToString
        myItemDRAWER = GetID("sDRAWER", "s3ORDERDETAIL", "SYSID=" & myItemSYSID).ToString

        ' A line value of 0 falls back to the order-wide default in s3ORDERINFO; any other value
        ' overrides that default.
        If myItemHANDLE = 0 Then
            myInfoHANDLE = GetID("sDEFHANDLE", "s3ORDERINFO", "sORDERID=" & myOrdNo).ToString
        Else
            myInfoHANDLE = myItemHANDLE
        End If

        If myItemDRAWER = 0 Then
            myInfoDRAWER = GetID("sDEFDRAWER", "s3ORDERINFO", "sORDERID=" & myOrdNo).ToString
        Else
            myInfoDRAWER = myItemDRAWER
        End If

        ' Top, bottom, left, right and any unlisted handing use the handle; drawer and filler use
        ' the drawer; unit and accessory get 0, which skips the call below.
        Select Case myItemHANDING
            Case "T" 'Top
                myDrawer = myInfoHANDLE
            Case "B" 'Bottom
                myDrawer = myInfoHANDLE
            Case "L" 'Left
                myDrawer = myInfoHANDLE
            Case "R" 'Right
                myDrawer = myInfoHANDLE
            Case "U" 'Unit
                myDrawer = 0
            Case "D" 'Drawer
                myDrawer = myInfoDRAWER
            Case "A" 'Accesory
                myDrawer = 0
            Case "F" 'Filler
                myDrawer = myInfoDRAWER
            Case Else 'Something Else!
                myDrawer = myInfoHANDLE
        End Select

        'get the handles for the worktops
        If Not myDrawer = 0 Then
            ' A 0 result (from U, A, or a missing handle or drawer with no order default) orders
            ' nothing.
            GetBoughtInItems(myOrdNo, bComOutlet, myPOType, myItemSYSID, myDrawer, myItemQTY, myItemHANDING, myItemRANGEID, True)
        End If

    End Sub

    ''' <summary>
    ''' Builds, without running it, the query for the parts that go with a worktop stock item in a
    ''' given carcass colour and range. The chain starts at the worktop's s3STOCKDESCRIPTION_1 row,
    ''' follows its s3STOCKSTRUCTURE material type to s3STOCKCOLMATMATCHES for that colour, and from
    ''' each matched product (cPRODSYS) reaches range costing, supplier links, stock levels and BOM
    ''' rows. Its column list includes every field the BOM loop in GetCollatedSuppCodes reads
    ''' (sTYPECODE, sDEFAULT, costs, supplier code, ITEMID, STOCKSUPPID), so the result can replace
    ''' that loop's recordset.
    ''' </summary>
    Private Function GetWorkTopSQL(ByVal myStockID As String, ByVal myRangeID As String, ByVal myCol As String) As String
        Dim mySQL As String = ""

        mySQL = "SELECT s3BILLOFMATERIALS.bCHILD, s3BILLOFMATERIALS.bSTOCKID, "
        mySQL = mySQL & "s3BILLOFMATERIALS.bQTY, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, "
        mySQL = mySQL & "s3STOCKDESCRIPTION.sMADEIN, s3STOCKRANGECOSTING.sRANGEID, s3STOCKSUPPS.sSUPPID, "
        mySQL = mySQL & "s3STOCKSUPPS.sDEFAULT, s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.sSUPPDESC, "
        mySQL = mySQL & "s3STOCKSUPPLIERS.sRETAILCOST, s3STOCKSUPPLIERS.sCOMMCOST, s3STOCKSUPPLIERS.sLEADTIME, "
        mySQL = mySQL & "s3STOCKTYPES.sTYPECODE, s3STOCKRANGELEVELS.sCURRENT, s3STOCKRANGELEVELS.sALLOCATED, "
        mySQL = mySQL & "s3STOCKRANGELEVELS.sMAX, s3STOCKRANGELEVELS.sMIN, s3STOCKRANGELEVELS.sONORDER, "
        mySQL = mySQL & "s3STOCKRANGECOSTING.SYSID AS RANGECOSTID, s3STOCKSUPPLIERS.sMINORDQTY, s3STOCKSUPPLIERS.sREQQTY, "
        mySQL = mySQL & "s3STOCKSUPPLIERS.SYSID AS STOCKSUPPID, s3STOCKDESCRIPTION.sSOLDBY, "
        mySQL = mySQL & "s3SUPPLIERS.sCODE, s3SUPPLIERS.sCOMPANYNAME, s3STOCKSUPPLIERS.sSUPPLIERID, s3STOCKRANGECOSTING.SYSID AS ITEMID "
        mySQL = mySQL & "FROM s3SUPPLIERS RIGHT OUTER JOIN "
        mySQL = mySQL & "s3STOCKSUPPS RIGHT OUTER JOIN "
        mySQL = mySQL & "s3STOCKSUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID RIGHT OUTER JOIN "
        mySQL = mySQL & "s3STOCKRANGELEVELS RIGHT OUTER JOIN "
        mySQL = mySQL & "s3STOCKRANGECOSTING ON s3STOCKRANGELEVELS.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID AND "
        mySQL = mySQL & "s3STOCKRANGELEVELS.sRANGEID = s3STOCKRANGECOSTING.sRANGEID ON s3STOCKSUPPS.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID AND "
        mySQL = mySQL & "s3STOCKSUPPS.sRANGEID = s3STOCKRANGECOSTING.sRANGEID AND s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID ON "
        mySQL = mySQL & "s3SUPPLIERS.SYSID = s3STOCKSUPPLIERS.sSUPPLIERID RIGHT OUTER JOIN "
        mySQL = mySQL & "s3BILLOFMATERIALS RIGHT OUTER JOIN "
        mySQL = mySQL & "s3STOCKDESCRIPTION ON s3BILLOFMATERIALS.bSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
        mySQL = mySQL & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID ON "
        mySQL = mySQL & "s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID RIGHT OUTER JOIN "
        mySQL = mySQL & "s3STOCKCOLMATMATCHES ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKCOLMATMATCHES.cPRODSYS RIGHT OUTER JOIN "
        mySQL = mySQL & "s3STOCKSTRUCTURE ON s3STOCKCOLMATMATCHES.cMATTYPE = s3STOCKSTRUCTURE.sMATERIALTYPE RIGHT OUTER JOIN "
        mySQL = mySQL & "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION_1.sSTOCKID "
        ' The WHERE filters on columns from the outer-joined side, so only rows with a colour
        ' match and range costing in myRangeID come back. All three arguments are inserted
        ' unquoted and must be numeric text.
        mySQL = mySQL & "WHERE (s3STOCKDESCRIPTION_1.sSTOCKID = " & myStockID & ") AND (s3STOCKCOLMATMATCHES.cCOLOURID = " & myCol & ") "
        mySQL = mySQL & "AND (s3STOCKRANGECOSTING.sRANGEID = " & myRangeID & ")"

        GetWorkTopSQL = mySQL

    End Function

    ''' <summary>
    ''' Works out how many of a stock item to order in a range. Returns 0 when the range has no
    ''' s3STOCKRANGELEVELS row.
    ''' </summary>
    Private Function CheckStockQty(ByVal myOrdQty As Integer, ByVal myStockID As String, ByVal myRangeID As String, ByVal myRangeCostID As Long, ByVal myStockSuppID As Long) As Integer
        Dim myRangeLevels As New ADODB.Recordset
        Dim myCurrent As Integer = 0
        Dim myOnOrd As Integer = 0
        Dim myMinOrderQty As Integer = 0
        Dim mySQL As String
        Dim myPackSize As Integer = 0
        Dim myTotalOrdered As Double = 0

        Dim myOnSupplierRecs As New ADODB.Recordset


        mySQL = ""
        mySQL = "SELECT * FROM s3STOCKRANGELEVELS WHERE sSTOCKID=" & myStockID & " AND sRANGEID=" & myRangeID

        ' Only the first matching level row is read below.
        myRangeLevels.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, -1)

        If myRangeLevels.RecordCount > 0 Then
            If Not bMRPord Then
                ' Free stock = current + on order − allocated. For example, 10 + 5 − 3 = 12.
                myCurrent = FixNullInt(myRangeLevels.Fields("sCURRENT").Value) + FixNullInt(myRangeLevels.Fields("sONORDER").Value) - FixNullInt(myRangeLevels.Fields("sALLOCATED").Value)
                ' Shortfall against this order: ordering 20 with 12 free gives 8. A surplus makes
                ' this negative.
                myOnOrd = myOrdQty - myCurrent

                ' A shortfall below sMIN has sMIN added rather than being raised to it. With sMIN
                ' 10, a shortfall of 8 becomes 18, and a surplus of −7 becomes 3. A large surplus
                ' stays negative, for example −25 + 10 = −15.
                If myOnOrd < FixNullInt(myRangeLevels.Fields("sMIN").Value) Then
                    myOnOrd = FixNullInt(myRangeLevels.Fields("sMIN").Value) + myOnOrd
                End If
            Else
                ' For MRP orders, stock levels are ignored and the whole order quantity is the
                ' shortfall.
                myOnOrd = myOrdQty
            End If

            ' Zero or negative quantities skip the supplier check and are returned unchanged.
            If myOnOrd > 0 Then
                'now check if the minimum ordering quantity of the supplier is greater than the order plus the levels
                mySQL = "SELECT * FROM s3STOCKSUPPLIERS WHERE SYSID=" & myStockSuppID.ToString

                myOnSupplierRecs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, -1)
                If myOnSupplierRecs.RecordCount > 0 Then
                    ' The supplier rule also adds its minimum: 18 with a minimum order of 25
                    ' becomes 43, while 30 with the same minimum stays 30.
                    myMinOrderQty = FixNullInt(myOnSupplierRecs.Fields("sMINORDQTY").Value)
                    myPackSize = FixNullInt(myOnSupplierRecs.Fields("sPACKSIZE").Value)
                    If myOnOrd < myMinOrderQty Then
                        myOnOrd = myMinOrderQty + myOnOrd
                    End If
                End If
                myOnSupplierRecs.Close()

            End If
        End If

        myRangeLevels.Close()

        ' The result is a whole number; the caller decides what to do with zero or negative
        ' values.
        Return (myOnOrd)

    End Function

    ''' <summary>
    ''' Returns the supplier's sMINORDVALUE, or 0 when no s3SUPPLIERS row has that SYSID.
    ''' </summary>
    Private Function GetSupplierMinSpend(ByVal mySuppID As String) As Double
        Dim mySupplierRecs As New ADODB.Recordset
        Dim mySQL As String = ""

        GetSupplierMinSpend = 0
        mySQL = "SELECT * FROM s3SUPPLIERS WHERE SYSID=" & mySuppID

        mySupplierRecs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, -1)
        If mySupplierRecs.RecordCount > 0 Then
            GetSupplierMinSpend = FixNullDbl(mySupplierRecs.Fields("sMINORDVALUE").Value)
        End If

        mySupplierRecs.Close()
    End Function

    ''' <summary>
    ''' Adds to the stock-level counters for one item and range. sALLOCATED rises by myQty only on
    ''' non-MRP orders, and sONORDER always rises by myOnOrd. An exception from either update leaves
    ''' the method without raising it, and if the allocation update throws, the on-order update is
    ''' not attempted.
    ''' </summary>
    Private Sub SetAllocatedForItem(ByVal myStockID As String, ByVal myRangeID As String, ByVal myQty As Integer, ByVal myOnOrd As Integer)
        Try
            Dim myAllocCommand As New OleDbCommand
            Dim mySQL As String = ""
            Dim myRef As frmBellerophon = myDad

            ' For MRP orders, only sONORDER changes.
            If Not bMRPord Then
                mySQL = "UPDATE s3STOCKRANGELEVELS SET sALLOCATED=sALLOCATED+ " & myQty.ToString & " WHERE sSTOCKID=" & myStockID & " AND sRANGEID=" & myRangeID

                myAllocCommand.CommandText = mySQL
                myAllocCommand.Connection = myRef.myOleConnection
                myAllocCommand.ExecuteScalar()
            End If

            ' The command object is reused, with new SQL for the second statement.
            mySQL = "UPDATE s3STOCKRANGELEVELS SET sONORDER=sONORDER+ " & myOnOrd.ToString & " WHERE sSTOCKID=" & myStockID & " AND sRANGEID=" & myRangeID

            myAllocCommand.CommandText = mySQL
            myAllocCommand.Connection = myRef.myOleConnection
            myAllocCommand.ExecuteScalar()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' For each part returned by GetMyParts, finds its bought-in BOM children in the order's range
    ''' and captures the default supplier's code, costs, lead time and IDs. Returns True only for a
    ''' non-commercial order where at least one child row is flagged sDEFAULT. Commercial orders and
    ''' parts with no default row return False.
    ''' </summary>
    Private Function GetCollatedSuppCodes(ByVal myQty As Double, ByVal myStockID As Long, ByVal myRangeID As Long, ByVal myDelDate As Date, ByVal CommOrder As Boolean, ByVal myOrdSYSID As Long, ByVal myHanding As String, Optional ByVal myPONO As Long = 0) As Boolean

        Dim myBoMRs As New ADODB.Recordset
        Dim myStockSuppDefRecs As New ADODB.Recordset
        Dim mySQL As String = ""
        Dim mylistOfRecords As New ListBox
        Dim z As Integer = 0
        Dim FoundOrder As Boolean = False

        Dim myChildPart As Boolean = False


        Dim myMasterRangeID As Long
        Dim myPartDepth As Double
        Dim mySoldBy As String
        Dim myStructureID As Long
        Dim myColTypeOD As Long
        Dim myColTypeHGT As Long

        ' myRangeID is changed per part inside the loop, so the caller's range is kept here and
        ' restored for each part.
        myMasterRangeID = myRangeID
        ' The ListBox is used only as a list of part stock IDs, one per item.
        mylistOfRecords = GetMyParts(myStockID, myDad)

        For z = 0 To mylistOfRecords.Items.Count - 1

            'Chase up Bill of Materials 
            myRangeID = myMasterRangeID

            ' Children are BOM rows whose child stock is not made in (sMADEIN 'false'), costed
            ' either in the order's range or in the iNOTREQ range.
            mySQL = "SELECT s3BILLOFMATERIALS.bCHILD, s3BILLOFMATERIALS.bSTOCKID, s3STOCKDESCRIPTION.sOURCODE, "
            mySQL = mySQL & "s3STOCKDESCRIPTION.sMADEIN, s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.sSUPPDESC, "
            mySQL = mySQL & "s3STOCKSUPPLIERS.sRETAILCOST, s3STOCKSUPPLIERS.sCOMMCOST, s3STOCKSUPPLIERS.sLEADTIME, "
            mySQL = mySQL & "s3SUPPLIERS.sCODE, s3SUPPLIERS.sCOMPANYNAME, s3STOCKSUPPLIERS.sSUPPLIERID, "
            mySQL = mySQL & "s3BILLOFMATERIALS.SYSID, s3STOCKRANGECOSTING.SYSID AS ITEMID, s3STOCKTYPES.sTYPECODE, "
            mySQL = mySQL & "s3STOCKDESCRIPTION.sSOLDBY,s3STOCKRANGECOSTING.sRANGEID, s3STOCKSUPPS.sDEFAULT, s3STOCKSUPPLIERS.sREQQTY, "
            mySQL = mySQL & "s3STOCKSUPPLIERS.SYSID AS STOCKSUPPID "
            mySQL = mySQL & "FROM s3STOCKTYPES RIGHT OUTER JOIN "
            mySQL = mySQL & "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE LEFT OUTER JOIN "
            mySQL = mySQL & "s3STOCKSUPPLIERS AS s3STOCKSUPPLIERS LEFT OUTER JOIN "
            mySQL = mySQL & "s3STOCKSUPPS ON s3STOCKSUPPLIERS.sSUPPLIERID = s3STOCKSUPPS.sSUPPID RIGHT OUTER JOIN "
            mySQL = mySQL & "s3STOCKRANGECOSTING ON s3STOCKSUPPS.sRANGEID = s3STOCKRANGECOSTING.sRANGEID AND "
            mySQL = mySQL & "s3STOCKSUPPS.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID AND "
            mySQL = mySQL & "s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID LEFT OUTER JOIN "
            mySQL = mySQL & "s3SUPPLIERS ON s3STOCKSUPPLIERS.sSUPPLIERID = s3SUPPLIERS.SYSID ON "
            mySQL = mySQL & "s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID RIGHT OUTER JOIN "
            mySQL = mySQL & "s3BILLOFMATERIALS ON s3STOCKDESCRIPTION.sSTOCKID = s3BILLOFMATERIALS.bCHILD "
            mySQL = mySQL & "WHERE (s3BILLOFMATERIALS.bSTOCKID = " & mylistOfRecords.Items.Item(z).ToString & ") AND (s3STOCKDESCRIPTION.sMADEIN = 'false') "
            mySQL = mySQL & "AND (s3STOCKRANGECOSTING.sRANGEID = " & myRangeID.ToString & " OR s3STOCKRANGECOSTING.sRANGEID =" & iNOTREQ.ToString & ")"


            myBoMRs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, -1)
            'THIS BIT ENTERS THE  IF THE STOCK HAS A BILL OF MATERIALS!!!!
            If myBoMRs.RecordCount > 0 Then

                'Add load for Bill of Materials - create a lowest price entry
                myBoMRs.MoveFirst()

                ' Only the first row is checked. If it is costed under iNOTREQ, that range is used
                ' for this part's worktop query below.
                If myBoMRs.Fields("sRANGEID").Value = iNOTREQ Then
                    myRangeID = iNOTREQ
                End If

                'CREATE A HIGH PRICE TO PRECLUDE #10 AMENDMENT..

                Const highPrice As Double = 999999

                Dim CommCostcapture As Double
                Dim RetCostCapture As Double
                Dim HoldingSuppCode As String
                Dim HoldingSuppDetail As String
                Dim HoldingSuppOutlet As String
                Dim HoldingSupplierID As Long = 0
                Dim HoldingSuppAdd As String

                Dim HoldingStockID As Long = 0


                Dim mysideCount As Integer


                Dim myStockSuppRecs As Long = 0

                Dim holdingSourCode As String

                Dim myFoundOrder As Boolean = False

                ' highPrice and 999999 act as "nothing captured yet" markers until a default
                ' supplier row overwrites them.
                mysideCount = 999999
                RetCostCapture = highPrice
                CommCostcapture = highPrice
                holdingSourCode = ""
                HoldingSuppCode = ""
                HoldingSuppDetail = ""
                HoldingSuppAdd = ""
                HoldingSuppOutlet = ""
                FoundOrder = False
                myFoundOrder = False

                Dim mypastDel As Boolean = False
                If DateDiff(DateInterval.Day, Now, myDelDate) < 0 Then
                    mypastDel = True
                End If

                myChildPart = False
                ' myChildPart makes the worktop lookup happen at most once per part, because it
                ' becomes True as soon as a worktop recordset replaces the BOM one.
                Do While Not myBoMRs.EOF

                    If myChildPart = False Then
                        ' Type code 14 rows trigger the worktop query, keyed by the part, the
                        ' current range and the line's sCARCASS colour taken from s3ORDERDETAIL.
                        If myBoMRs.Fields("sTYPECODE").Value = 14 Then
                            mySoldBy = FixNull(myBoMRs.Fields("sSOLDBY").Value)
                            myColTypeOD = GetID("sCARCASS", "s3ORDERDETAIL", "SYSID=" & myOrdSYSID.ToString)
                            mySQL = GetWorkTopSQL(mylistOfRecords.Items.Item(z).ToString, myRangeID.ToString, myColTypeOD.ToString)

                            myStockSuppDefRecs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, -1)
                            If myStockSuppDefRecs.RecordCount > 0 Then
                                myChildPart = True
                                ' The BOM recordset is closed and replaced by the worktop rows, so
                                ' this same pass continues on the first worktop row and later
                                ' passes walk the rest. A fresh recordset is created for any later
                                ' lookup.
                                myBoMRs.Close()
                                myBoMRs = myStockSuppDefRecs
                                myStockSuppDefRecs = New ADODB.Recordset
                                If mySoldBy = "E" Then

                                End If
                                ' Sold by length: quantity = line length ÷ (sX ÷ 1000). For
                                ' example, 3000 ÷ (4100 ÷ 1000) ≈ 731.7. myQty is ByVal, so this
                                ' changes only the local copy.
                                If mySoldBy = "L" Then
                                    myStructureID = FixNullInt(GetID("sX", "s3STOCKSTRUCTURE", "sSTOCKID=" & mylistOfRecords.Items.Item(z).ToString))
                                    myPartDepth = CDbl(GetText("sLENGTH", "s3ORDERDETAIL", "SYSID=" & myOrdSYSID.ToString, myDad))
                                    myQty = myPartDepth / (myStructureID / 1000)
                                End If
                                ' For example, a length of 3000 and an sZ of 600 give 3000 × 0.6 =
                                ' 1800.
                                If mySoldBy = "A" Then
                                    myStructureID = FixNullInt(GetID("sX", "s3STOCKSTRUCTURE", "sSTOCKID=" & mylistOfRecords.Items.Item(z).ToString))
                                    myColTypeHGT = FixNullInt(GetID("sZ", "s3STOCKSTRUCTURE", "sSTOCKID=" & mylistOfRecords.Items.Item(z).ToString))
                                    myPartDepth = CDbl(GetText("sLENGTH", "s3ORDERDETAIL", "SYSID=" & myOrdSYSID.ToString, myDad))
                                    ' Ordered by area: sLENGTH times the width sZ in thousandths.
                                    myQty = myPartDepth * (myColTypeHGT / 1000)
                                End If
                            Else
                                myStockSuppDefRecs.Close()
                            End If
                        End If
                    End If

                    ' Only rows flagged sDEFAULT are captured, and each one overwrites the
                    ' previous, so the last default row wins. A commercial order stores sCOMMCOST
                    ' in RetCostCapture and zeroes CommCostcapture, while a retail order stores
                    ' sRETAILCOST in CommCostcapture and zeroes RetCostCapture.
                    If CommOrder Then
                        If FixNullBool(myBoMRs.Fields("sDEFAULT").Value) Then

                            RetCostCapture = myBoMRs.Fields("sCOMMCOST").Value
                            CommCostcapture = 0

                            HoldingSuppCode = myBoMRs.Fields("sSUPPCODE").Value
                            HoldingSuppDetail = myBoMRs.Fields("sSUPPDESC").Value
                            HoldingSuppOutlet = FixNull(myBoMRs.Fields("sCODE").Value)
                            HoldingSuppAdd = FixNull(myBoMRs.Fields("sCOMPANYNAME").Value)
                            mysideCount = myBoMRs.Fields("sLEADTIME").Value
                            holdingSourCode = myBoMRs.Fields("sOURCODE").Value
                            HoldingSupplierID = myBoMRs.Fields("sSUPPLIERID").Value
                            HoldingStockID = myBoMRs.Fields("ITEMID").Value
                            myStockSuppRecs = myBoMRs.Fields("STOCKSUPPID").Value
                            FoundOrder = True

                        Else
                            ' Each non-default row clears the flag again, so it reflects only the
                            ' current row.
                            FoundOrder = False
                        End If
                    Else
                        If FixNullBool(myBoMRs.Fields("sDEFAULT").Value) Then
                            CommCostcapture = myBoMRs.Fields("sRETAILCOST").Value
                            RetCostCapture = 0
                            HoldingSuppCode = myBoMRs.Fields("sSUPPCODE").Value
                            HoldingSuppDetail = myBoMRs.Fields("sSUPPDESC").Value
                            HoldingSuppOutlet = FixNull(myBoMRs.Fields("sCODE").Value)
                            HoldingSuppAdd = FixNull(myBoMRs.Fields("sCOMPANYNAME").Value)
                            mysideCount = myBoMRs.Fields("sLEADTIME").Value
                            holdingSourCode = myBoMRs.Fields("sOURCODE").Value
                            HoldingSupplierID = myBoMRs.Fields("sSUPPLIERID").Value
                            HoldingStockID = myBoMRs.Fields("ITEMID").Value
                            myStockSuppRecs = myBoMRs.Fields("STOCKSUPPID").Value

                            myFoundOrder = True
                        Else
                            myFoundOrder = False
                        End If
                    End If

                    ' On a retail order, the function's True is set from the first default row
                    ' onward and is never cleared.
                    If FoundOrder = True Or myFoundOrder = True Then
                        If CommOrder Then
                        Else
                            GetCollatedSuppCodes = True
                        End If
                    End If

                    'Nowmove through the re-cordset - but if it is the collated parts then reset it to the original position in the loop

                    If myBoMRs.Fields("sTYPECODE").Value = 2 Or myBoMRs.Fields("sTYPECODE").Value = 3 Then

                        Dim myListFiller As ListBox
                        Dim myRSFiller As ADODB.Recordset
                        Dim myLevelFiller As Integer

                        myLevelFiller = z
                        myRSFiller = myBoMRs
                        myListFiller = mylistOfRecords

                        myBoMRs = myRSFiller
                        mylistOfRecords = myListFiller
                        z = myLevelFiller

                    End If

                    ' An error from MoveNext is discarded, and the loop then relies on EOF to end.
                    Try
                        myBoMRs.MoveNext()
                    Catch ex As Exception

                    End Try
                Loop
            Else
                Try
                    ' Reached when a part has no bought-in children in the range. If the part
                    ' itself is not made in, the user is told its source code is missing from the
                    ' named range. Lookup errors are discarded and no message is shown.
                    If GetText("sMADEIN", "s3STOCKDESCRIPTION", "sSTOCKID=" & mylistOfRecords.Items.Item(z).ToString, myDad).ToString = "False" Then
                        Dim mySourceCode As String = GetText("sOURCODE", "s3STOCKDESCRIPTION", "sSTOCKID=" & mylistOfRecords.Items.Item(z).ToString, myDad)
                        Dim myRangeName As String = GetText("rRANGENAME", "s3RANGES", "SYSID=" & myRangeID.ToString, myDad)
                        cMsgBoxOK("Continue", "A '" & mySourceCode & "' could not be found in the Range '" & myRangeName & "'", "Code Problem", False, False)
                    End If
                Catch ex As Exception

                End Try

            End If

            ' Closes whichever recordset is current, which is the worktop one if it was swapped
            ' in.
            myBoMRs.Close()

        Next z

    End Function

    ''' <summary>
    ''' Clears only the TextBoxes that are direct children of pOrderNo; TextBoxes inside nested
    ''' containers keep their text.
    ''' </summary>
    Private Sub ResetTextBoxs()
        Dim myItem As Control

        For Each myItem In pOrderNo.Controls
            If TypeOf myItem Is TextBox Then myItem.Text = ""
        Next
    End Sub

    Private Sub lviewItems_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)

    End Sub

    ''' <summary>
    ''' Pressing Enter in either date picker runs the same refresh as clicking the button.
    ''' </summary>
    Private Sub dtpFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom.KeyDown
        If e.KeyValue = Windows.Forms.Keys.Enter Then
            btnRefreshList.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Keeps From no later than To by pushing To forward. For example, moving From to the 10th
    ''' while To is the 5th sets To to the 10th.
    ''' </summary>
    Private Sub dtpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        If dtpFrom.Value > dtpTo.Value Then
            dtpTo.Value = dtpFrom.Value
        End If
    End Sub

    Private Sub dtpTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo.KeyDown
        If e.KeyValue = Windows.Forms.Keys.Enter Then
            btnRefreshList.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' The mirror rule: moving To before From pulls From back to the same date.
    ''' </summary>
    Private Sub dtpTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        If dtpTo.Value < dtpFrom.Value Then
            dtpFrom.Value = dtpTo.Value
        End If
    End Sub

    Private Sub ViewFactoryOrderForToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If lviewFactOrders.SelectedItems.Count > 0 Then
            ' Mid from position 3 drops the first two characters of the first column, so "AB1234"
            ' passes "1234". The length argument is larger than what remains, which Mid accepts
            ' and returns the rest.
            ViewOrderDetail(Mid(lviewFactOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewFactOrders.SelectedItems(0).SubItems(0).Text)))
        End If
    End Sub

    ''' <summary>
    ''' The order-type list is refilled through PopOrdType each time it opens, so it reflects data
    ''' current at that moment.
    ''' </summary>
    Private Sub cboxOrdType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxOrdType.DropDown

        PopOrdType(sender)

    End Sub
End Class
