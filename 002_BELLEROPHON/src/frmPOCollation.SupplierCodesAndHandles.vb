' Builds purchase-order lines for an order item by walking its parts' bill-of-materials children
' and taking each child's default supplier in the item's range. GetSuppCodes appends one entry to
' the shared arrPOITEMS array per default-supplier row. For rows of type code 2 or 3 it calls
' CheckForHandles, which resolves a handle or drawer stock ID and calls back into GetSuppCodes, or
' GetCollatedSuppCodes when collated, so the two recurse. Type code 14 rows swap in the recordset
' from GetWorkTopSQL and rescale the quantity. CheckStockQty separately turns an ordered quantity
' into a quantity to buy from the range's stock levels.
Imports ADODB
Imports System.Data.SqlClient
Imports IDAutomation.LinearBarCode
Imports System.Math

Partial Public Class frmPOCollation
    Inherits System.Windows.Forms.Form

#Region "Code to get Supplier Codes collating same orders???????"
    ''' <summary>
    ''' Returns True when this call added at least one arrPOITEMS entry. Items added by the
    ''' recursive handle calls don't count toward it. Rows with a null sDEFAULT append text to the
    ''' shared sMsgCodeErr. A part with no matching rows shows a message box.
    ''' </summary>
    Private Function GetSuppCodes(ByVal myQty As Double, ByVal myStockID As Long, ByVal myRangeID As Long, ByVal myDelDate As Date, ByVal CommOrder As Boolean, ByVal myOrdSYSID As Long, ByVal myHanding As String, Optional ByVal myPONO As Long = 0) As Boolean
        Dim SQL As String = ""
        Dim rs As New ADODB.Recordset
        Dim rs1 As New ADODB.Recordset
        Dim lst As New ListBox
        Dim iCount As Integer = 0
        Dim iTranNO As Integer
        Dim bGotOne As Boolean = False
        Dim iNewRange As Long
        Dim sNotReq As String = ""
        ' The loop body can change myRangeID (to iNOTREQ) and myQty (for worktops), so both are
        ' saved here and restored at the top of every part.
        iNewRange = myRangeID
        Dim dQtyBackup As Double = myQty
        ' Each item in the returned list is a stock ID, used below as bSTOCKID in the
        ' bill-of-materials query.
        lst = GetMyParts(myStockID, myDad)
        For iCount = 0 To lst.Items.Count - 1
            myRangeID = iNewRange
            myQty = dQtyBackup
            SQL = "SELECT s3BILLOFMATERIALS.bCHILD, s3BILLOFMATERIALS.bSTOCKID, s3STOCKDESCRIPTION.sOURCODE, "
            SQL &= "s3STOCKDESCRIPTION.sMADEIN, s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.sSUPPDESC, "
            SQL &= "s3STOCKSUPPLIERS.sRETAILCOST, s3STOCKSUPPLIERS.sCOMMCOST, s3STOCKSUPPLIERS.sLEADTIME, "
            SQL &= "s3SUPPLIERS.sCODE, s3SUPPLIERS.sCOMPANYNAME, s3STOCKSUPPLIERS.sSUPPLIERID, "
            SQL &= "s3BILLOFMATERIALS.SYSID, s3STOCKRANGECOSTING.SYSID AS ITEMID, s3STOCKTYPES.sTYPECODE, "
            SQL &= "s3STOCKDESCRIPTION.sSOLDBY,s3STOCKRANGECOSTING.sRANGEID, s3STOCKSUPPS.sDEFAULT, s3STOCKSUPPLIERS.sREQQTY, "
            SQL &= "s3STOCKSUPPLIERS.SYSID AS STOCKSUPPID "
            SQL &= "FROM s3STOCKTYPES RIGHT OUTER JOIN "
            SQL &= "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE LEFT OUTER JOIN "
            SQL &= "s3STOCKSUPPLIERS AS s3STOCKSUPPLIERS LEFT OUTER JOIN "
            SQL &= "s3STOCKSUPPS ON s3STOCKSUPPLIERS.sSUPPLIERID = s3STOCKSUPPS.sSUPPID RIGHT OUTER JOIN "
            SQL &= "s3STOCKRANGECOSTING ON s3STOCKSUPPS.sRANGEID = s3STOCKRANGECOSTING.sRANGEID AND "
            SQL &= "s3STOCKSUPPS.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID AND "
            SQL &= "s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID LEFT OUTER JOIN "
            SQL &= "s3SUPPLIERS ON s3STOCKSUPPLIERS.sSUPPLIERID = s3SUPPLIERS.SYSID ON "
            SQL &= "s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID RIGHT OUTER JOIN "
            SQL &= "s3BILLOFMATERIALS ON s3STOCKDESCRIPTION.sSTOCKID = s3BILLOFMATERIALS.bCHILD "
            ' Keeps only bought-in children (sMADEIN 'false') that have range costing in the
            ' item's range or in the iNOTREQ range. The outer joins let supplier columns such as
            ' sDEFAULT come back null.
            SQL &= "WHERE (s3BILLOFMATERIALS.bSTOCKID = " & lst.Items(iCount).ToString & ") AND (s3STOCKDESCRIPTION.sMADEIN = 'false') "
            SQL &= "AND (s3STOCKRANGECOSTING.sRANGEID = " & myRangeID.ToString & " OR s3STOCKRANGECOSTING.sRANGEID =" & iNOTREQ.ToString & ")"
            ' A keyset cursor gives a real RecordCount, which the > 0 test here and the > 1
            ' MORECHOICES test rely on.
            rs.Open(SQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                ' Only the first row is tested. If it is costed in iNOTREQ, every entry for this
                ' part is stored with iNOTREQ as RANGEID, and the worktop and handle calls also
                ' use it.
                If rs.Fields("sRANGEID").Value = iNOTREQ Then myRangeID = iNOTREQ
                ' These hold the chosen supplier's values. Each default row overwrites them before
                ' its entry is written, so no comparison between rows takes place.
                Dim dBestComm As Double = 999999
                Dim dBestRet As Double = 999999
                Dim sBestCode As String = ""
                Dim sBestSupp As String = ""
                Dim sBestSuppDesc As String = ""
                Dim sBestSuppCode As String = ""
                Dim sBestSuppName As String = ""
                Dim iBestLeadTime As Integer = 0
                Dim lBestSuppID As Long = 0
                Dim lBestItemID As Long = 0
                Dim lStockSuppID As Long = 0
                Dim bFoundARetail As Boolean = False
                Dim bFoundAComm As Boolean = False
                Dim bIsOverDue As Boolean = False
                Const BEST_DRAWERPOS As Integer = 999999
                Dim iBestDrawer As Integer = BEST_DRAWERPOS
                If DateDiff(DateInterval.Day, Now, myDelDate) < 0 Then bIsOverDue = True
                Dim IsWorkTop As Boolean = False
                While rs.EOF = False
                    ' The worktop swap happens at most once per part; after it, rs is the worktop
                    ' recordset and IsWorkTop stays True.
                    If IsWorkTop = False Then
                        If rs.Fields("sTYPECODE").Value = 14 Then
                            Dim sSoldBy As String
                            Dim lColID As Long
                            sSoldBy = FixNull(rs.Fields("sSOLDBY").Value) ' <-- ultimately use this to identify whether a worktop is as Linear or an area type
                            ' The order line's sCARCASS value is the colour that GetWorkTopSQL
                            ' matches against cCOLOURID.
                            lColID = GetID("sCARCASS", "s3ORDERDETAIL", "SYSID=" & myOrdSYSID.ToString)
                            SQL = GetWorkTopSQL(lst.Items(iCount).ToString, myRangeID.ToString, lColID.ToString)
                            rs1.Open(SQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                            ' When worktop rows exist, they replace the BOM rows. The loop carries
                            ' on from the first worktop row, and the remaining BOM rows are
                            ' dropped.
                            If rs1.RecordCount > 0 Then
                                IsWorkTop = True
                                rs.Close()
                                rs = rs1
                                ' A fresh object is needed because the old rs1 is now referenced
                                ' by rs and is closed at the end of this part.
                                rs1 = New ADODB.Recordset
                                If sSoldBy = "E" Then
                                End If
                                If sSoldBy = "L" Then
                                    Dim lHeight As Long = FixNullInt(GetID("sX", "s3STOCKSTRUCTURE", "sSTOCKID=" & lst.Items(iCount).ToString))
                                    Dim lLength As Double = GetText("sLENGTH", "s3ORDERDETAIL", "SYSID=" & myOrdSYSID.ToString, myDad)
                                    ' myQty is sLENGTH divided by sX in thousandths. For example,
                                    ' length 2.4 and sX 600 give 2.4 / 0.6 = 4. A zero sX gives a
                                    ' non-finite quantity. The new myQty holds for this part only;
                                    ' the next part starts again from the ordered quantity.
                                    myQty = lLength / (lHeight / 1000)
                                End If
                                If sSoldBy = "A" Then
                                    Dim lHeight As Long = FixNullInt(GetID("sX", "s3STOCKSTRUCTURE", "sSTOCKID=" & lst.Items(iCount).ToString))
                                    Dim lWidth As Long = FixNullInt(GetID("sZ", "s3STOCKSTRUCTURE", "sSTOCKID=" & lst.Items(iCount).ToString))
                                    Dim lLength As Double = GetText("sLENGTH", "s3ORDERDETAIL", "SYSID=" & myOrdSYSID.ToString, myDad)
                                    ' An area worktop is ordered by its area: sLENGTH times the
                                    ' width sZ in thousandths, e.g. 2.4 x 0.6 = 1.44.
                                    myQty = lLength * (lWidth / 1000)
                                End If
                            Else
                                ' With no worktop rows, this row is handled as an ordinary BOM
                                ' row. IsWorkTop stays False, so a later type 14 row tries the
                                ' worktop query again.
                                rs1.Close()
                            End If
                        End If
                    End If
                    ' A commercial order takes sCOMMCOST and zeroes the retail cost; otherwise
                    ' sRETAILCOST is taken and the commercial cost is zeroed.
                    If CommOrder = True Then
                        ' The message names the ordered item's sOURCODE and this row's sOURCODE.
                        ' It is added once per such row, so repeated calls can list the same pair
                        ' more than once.
                        If rs.Fields("sDEFAULT").Value Is DBNull.Value Then
                            Dim sType As String = GetText("sOURCODE", "s3STOCKDESCRIPTION", "sSTOCKID=" & myStockID.ToString, myDad)
                            sMsgCodeErr = sMsgCodeErr + "For a '" + sType + "' a '" + rs.Fields("sOURCODE").Value + "' has information missing." + vbCrLf
                        End If
                        ' Only rows flagged as default produce an entry. The flag is set False on
                        ' other rows so that an earlier default row is not written again.
                        If FixNullBool(rs.Fields("sDEFAULT").Value) = True Then
                            dBestComm = rs.Fields("sCOMMCOST").Value
                            dBestRet = 0
                            sBestSuppCode = rs.Fields("sSUPPCODE").Value
                            sBestSuppDesc = rs.Fields("sSUPPDESC").Value
                            sBestSupp = FixNull(rs.Fields("sCODE").Value)
                            sBestSuppName = FixNull(rs.Fields("sCOMPANYNAME").Value)
                            iBestLeadTime = rs.Fields("sLEADTIME").Value
                            sBestCode = rs.Fields("sOURCODE").Value
                            lBestSuppID = rs.Fields("sSUPPLIERID").Value
                            lBestItemID = rs.Fields("ITEMID").Value
                            lStockSuppID = rs.Fields("STOCKSUPPID").Value
                            bFoundAComm = True
                        Else
                            bFoundAComm = False
                        End If
                    Else
                        ' Retail branch: same null check and message as the commercial branch
                        ' above.
                        If rs.Fields("sDEFAULT").Value Is DBNull.Value Then
                            Dim sType As String = GetText("sOURCODE", "s3STOCKDESCRIPTION", "sSTOCKID=" & myStockID.ToString, myDad)
                            sMsgCodeErr = sMsgCodeErr + "For a '" + sType + "' a '" + rs.Fields("sOURCODE").Value + "' has information missing." + vbCrLf
                        End If
                        ' Mirrors the commercial branch, but fills dBestRet and sets
                        ' bFoundARetail.
                        If FixNullBool(rs.Fields("sDEFAULT").Value) = True Then
                            dBestRet = rs.Fields("sRETAILCOST").Value
                            dBestComm = 0
                            sBestSuppCode = rs.Fields("sSUPPCODE").Value
                            sBestSuppDesc = rs.Fields("sSUPPDESC").Value
                            sBestSupp = FixNull(rs.Fields("sCODE").Value)
                            sBestSuppName = FixNull(rs.Fields("sCOMPANYNAME").Value)
                            iBestLeadTime = rs.Fields("sLEADTIME").Value
                            sBestCode = rs.Fields("sOURCODE").Value
                            lBestSuppID = rs.Fields("sSUPPLIERID").Value
                            lBestItemID = rs.Fields("ITEMID").Value
                            lStockSuppID = rs.Fields("STOCKSUPPID").Value
                            bFoundARetail = True
                        Else
                            bFoundARetail = False
                        End If
                    End If
                    If bFoundARetail Or bFoundAComm Then
                        ' Grows the array by one slot per entry. arrPOITEMS must already be
                        ' dimensioned, since GetUpperBound on a Nothing array throws.
                        iTranNO = arrPOITEMS.GetUpperBound(0) + 1
                        ReDim Preserve arrPOITEMS(iTranNO)
                        ' sREQQTY is a per-unit multiplier, with null or 0 treated as 1. For
                        ' example, myQty 4 and sREQQTY 2 give QTY 8.
                        Dim lQty As Integer = FixNullInt(rs.Fields("sREQQTY").Value)
                        If lQty = 0 Then
                            lQty = 1
                        End If
                        arrPOITEMS(iTranNO).QTY = myQty * lQty
                        arrPOITEMS(iTranNO).ITEMCODE = sBestSuppCode
                        arrPOITEMS(iTranNO).ITEMDESC = sBestSuppDesc
                        arrPOITEMS(iTranNO).SUPPCODE = sBestSupp
                        arrPOITEMS(iTranNO).SUPPNAME = sBestSuppName
                        arrPOITEMS(iTranNO).LEADTIME = iBestLeadTime
                        arrPOITEMS(iTranNO).RETCOST = dBestRet
                        arrPOITEMS(iTranNO).COMMCOST = dBestComm
                        arrPOITEMS(iTranNO).SUPPID = lBestSuppID
                        arrPOITEMS(iTranNO).ORDSYSID = myOrdSYSID
                        arrPOITEMS(iTranNO).PONO = myPONO
                        arrPOITEMS(iTranNO).DELDATE = myDelDate
                        arrPOITEMS(iTranNO).OURCODE = sBestCode
                        arrPOITEMS(iTranNO).ITEMID = lBestItemID
                        arrPOITEMS(iTranNO).RANGEID = myRangeID
                        ' Worktop rows carry the matched product's sSTOCKID. BOM rows have no
                        ' sSTOCKID column, so the part's ID is used instead.
                        If IsWorkTop = True Then
                            arrPOITEMS(iTranNO).STOCKID = rs.Fields("sSTOCKID").Value
                        Else
                            arrPOITEMS(iTranNO).STOCKID = lst.Items(iCount).ToString
                        End If
                        arrPOITEMS(iTranNO).STOCKSUPPID = lStockSuppID
                        ' Counts every row in the current recordset, not only default ones. After
                        ' a worktop swap it counts the worktop rows.
                        If rs.RecordCount > 1 Then
                            arrPOITEMS(iTranNO).MORECHOICES = True
                        Else
                            arrPOITEMS(iTranNO).MORECHOICES = False
                        End If
                        bGotOne = True
                    End If
                    ' Runs for every type 2 or 3 row, default or not. It passes myOrdSYSID as the
                    ' order-line key and the possibly rescaled myQty, with bCollated False so the
                    ' recursion returns to GetSuppCodes.
                    If rs.Fields("sTYPECODE").Value = 2 Or rs.Fields("sTYPECODE").Value = 3 Then
                        CheckForHandles(myOrdSYSID.ToString, rs.Fields("sTYPECODE").Value.ToString, myHanding, myQty, myStockID, myRangeID, myDelDate, CommOrder, myOrdSYSID, False, myPONO)
                    End If
                    Try
                        rs.MoveNext()
                    Catch ex As Exception
                    End Try
                End While
            Else
                Try
                    ' No rows came back. A warning is shown only when the part's sMADEIN text is
                    ' "False", naming its sOURCODE and the range. Any lookup error is swallowed.
                    If GetText("sMADEIN", "s3STOCKDESCRIPTION", "sSTOCKID=" & lst.Items(iCount).ToString, myDad).ToString = "False" Then
                        Dim sOurCode As String = GetText("sOURCODE", "s3STOCKDESCRIPTION", "sSTOCKID=" & lst.Items(iCount).ToString, myDad)
                        Dim sRange As String = GetText("rRANGENAME", "s3RANGES", "SYSID=" & myRangeID.ToString, myDad)
                        cMsgBoxOK("Continue", "A '" & sOurCode & "' could not be found in the Range '" & sRange & "'", "Code Problem", False, False)
                    End If
                Catch ex As Exception
                End Try
            End If
            ' Closed on each pass so the same object can be reopened for the next part. After a
            ' swap this closes the worktop recordset.
            rs.Close()
        Next
        Return bGotOne
    End Function
#End Region

#Region "check fo handles"
    ''' <summary>
    ''' Resolves the handle (myLeft) or drawer (myRight) stock ID for an order line and orders its
    ''' parts through GetSuppCodes, or GetCollatedSuppCodes when bCollated is True. Nothing is
    ''' ordered when the resolved ID is 0.
    ''' </summary>
    Private Sub CheckForHandles(ByVal myItemSYSID As String, ByVal myItemType As String, ByVal myHanding As String, ByVal myQty As Double, ByVal myStockID As Long, ByVal myRangeID As Long, ByVal myDelDate As Date, ByVal CommOrder As Boolean, ByVal myOrdSYSID As Long, ByVal bCollated As Boolean, Optional ByVal myPONO As Long = 0)
        Dim rs As New ADODB.Recordset
        Dim myTotalText As String = ""
        Dim myLeft As String = ""
        Dim myRight As String = ""
        Dim myGet As String = ""

        ' The order line's sORDERID is the key into s3ORDERINFO for the order-wide defaults used
        ' below.
        Dim myItemInfoID As String = GetID("sORDERID", "s3ORDERDETAIL", "SYSID=" & myItemSYSID).ToString

        Dim myHand As String = GetID("sHANDLE", "s3ORDERDETAIL", "SYSID=" & myItemSYSID).ToString
        Dim myDraw As String = GetID("sDRAWER", "s3ORDERDETAIL", "SYSID=" & myItemSYSID).ToString
        ' A 0 on the order line means it is unset, so the order-wide sDEFHANDLE is used. CDbl
        ' throws if the lookup text isn't numeric.
        If CDbl(myHand) = 0 Then
            myLeft = GetID("sDEFHANDLE", "s3ORDERINFO", "sORDERID=" & myItemInfoID).ToString
        Else
            myLeft = myHand
        End If
        ' The same fallback applies to the drawer, using the order-wide sDEFDRAWER.
        If CDbl(myDraw) = 0 Then
            myRight = GetID("sDEFDRAWER", "s3ORDERINFO", "sORDERID=" & myItemInfoID).ToString
        Else
            myRight = myDraw
        End If
        ' "D" and "F" take the drawer ID. "U" and "A" take 0, so nothing is ordered. "T", "B",
        ' "L", "R" and any other code take the handle ID.
        Select Case myHanding
            Case "T"
                myGet = myLeft
            Case "B"
                myGet = myLeft
            Case "L"
                myGet = myLeft
            Case "R"
                myGet = myLeft
            Case "U"
                myGet = 0
            Case "D"
                myGet = myRight
            Case "A"
                myGet = 0
            Case "F"
                myGet = myRight
            Case Else
                myGet = myLeft
        End Select
        ' For example, handing "D" with sDRAWER 0 and an order default of 57 gives myGet "57".
        ' That value becomes the stock ID of the recursive call, with the same quantity, range,
        ' date and PO number.
        If CDbl(myGet) <> 0 Then 'the best choice
            If bCollated = False Then
                GetSuppCodes(myQty, myGet, FixNullInt(myRangeID), myDelDate, CommOrder, myOrdSYSID, myHanding, myPONO)
            Else
                GetCollatedSuppCodes(myQty, myGet, FixNullInt(myRangeID), myDelDate, CommOrder, myOrdSYSID, myHanding, myPONO)
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Starts from the worktop part (s3STOCKDESCRIPTION_1) and joins its s3STOCKSTRUCTURE material
    ''' type through s3STOCKCOLMATMATCHES to the products (cPRODSYS) of the given colour. It then
    ''' joins their range costing and suppliers in the given range. The column names match the
    ''' fields GetSuppCodes reads after the swap, so any field read there must stay in this SELECT.
    ''' </summary>
    Private Function GetWorkTopSQL(ByVal myStockID As String, ByVal myRangeID As String, ByVal myCol As String) As String
        Dim SQL As String = ""
        SQL &= "SELECT s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.sSUPPDESC, s3STOCKSUPPLIERS.sRETAILCOST, s3STOCKSUPPLIERS.sCOMMCOST, "
        SQL &= "s3STOCKSUPPLIERS.sLEADTIME, s3SUPPLIERS.sCODE, s3SUPPLIERS.sCOMPANYNAME, s3STOCKSUPPLIERS.sSUPPLIERID, "
        SQL &= "s3STOCKRANGECOSTING.SYSID AS ITEMID, s3STOCKDESCRIPTION.sSOLDBY, s3STOCKDESCRIPTION.sOURCODE, s3STOCKSUPPS.sDEFAULT, "
        SQL &= "s3STOCKSUPPLIERS.sREQQTY, s3STOCKSUPPLIERS.SYSID AS STOCKSUPPID, s3STOCKTYPES.sTYPECODE, "
        SQL &= "s3STOCKDESCRIPTION.sSTOCKID "
        SQL &= "FROM s3STOCKTYPES RIGHT OUTER JOIN "
        SQL &= "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE LEFT OUTER JOIN "
        SQL &= "s3SUPPLIERS RIGHT OUTER JOIN "
        SQL &= "s3STOCKSUPPS RIGHT OUTER JOIN "
        SQL &= "s3STOCKSUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID RIGHT OUTER JOIN "
        SQL &= "s3STOCKRANGECOSTING ON s3STOCKSUPPS.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID AND "
        SQL &= "s3STOCKSUPPS.sRANGEID = s3STOCKRANGECOSTING.sRANGEID AND s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID ON "
        SQL &= "s3SUPPLIERS.SYSID = s3STOCKSUPPLIERS.sSUPPLIERID ON "
        SQL &= "s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID RIGHT OUTER JOIN "
        SQL &= "s3STOCKCOLMATMATCHES ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKCOLMATMATCHES.cPRODSYS RIGHT OUTER JOIN "
        SQL &= "s3STOCKSTRUCTURE ON s3STOCKCOLMATMATCHES.cMATTYPE = s3STOCKSTRUCTURE.sMATERIALTYPE RIGHT OUTER JOIN "
        SQL &= "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION_1.sSTOCKID "
        ' The three arguments are placed unquoted into the text, so they must be numeric ID
        ' strings.
        SQL &= "WHERE (s3STOCKDESCRIPTION_1.sSTOCKID = " & myStockID & ") AND (s3STOCKCOLMATMATCHES.cCOLOURID = " & myCol & ") "
        SQL &= "AND (s3STOCKRANGECOSTING.sRANGEID = " & myRangeID & ")"
        Return SQL
    End Function

    ''' <summary>
    ''' Returns 0 when the stock and range have no s3STOCKRANGELEVELS row. Otherwise the result
    ''' depends on sMAX and the shortfall, as traced below.
    ''' </summary>
    Private Function CheckStockQty(ByVal myOrdQty As Integer, ByVal myStockID As String, ByVal myRangeID As String, ByVal myRangeCostID As Long, ByVal myStockSuppID As Long) As Integer
        'find order qty and subtract stock levels
        Dim myCurStock As Integer = 0
        Dim myDiff As Integer = 0
        Dim myMinOrdQty As Integer = 0
        Dim myPackSize As Integer = 0
        Dim myTotAvail As Double = 0
        Dim SQL As String = ""
        Dim rs As New ADODB.Recordset
        Dim rs1 As New ADODB.Recordset
        SQL = "SELECT * FROM s3STOCKRANGELEVELS WHERE sSTOCKID=" & myStockID & " AND sRANGEID=" & myRangeID
        rs.Open(SQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If rs.RecordCount > 0 Then
            ' Outside an MRP order (bMRPord False), the shortfall is the ordered quantity minus
            ' free stock. For example, 5 ordered with current 3, on order 0 and allocated 1 gives
            ' 5 - 2 = 3.
            If bMRPord = False Then
                myCurStock = FixNullInt(rs.Fields("sCURRENT").Value) + FixNullInt(rs.Fields("sONORDER").Value) - FixNullInt(rs.Fields("sALLOCATED").Value)
                myDiff = myOrdQty - myCurStock
                ' A shortfall below sMIN has sMIN added to it: with sMIN 4, the 3 above becomes 7.
                If myDiff < FixNullInt(rs.Fields("sMIN").Value) Then myDiff = FixNullInt(rs.Fields("sMIN").Value) + myDiff
            Else
                myDiff = myOrdQty
            End If
            ' A positive shortfall is topped up the same way by the supplier row's sMINORDQTY. For
            ' example, 3 with a minimum of 10 becomes 13.
            If myDiff > 0 Then
                SQL = "SELECT * FROM s3STOCKSUPPLIERS WHERE SYSID=" & myStockSuppID.ToString
                rs1.Open(SQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                If rs1.RecordCount > 0 Then
                    myMinOrdQty = FixNullInt(rs1.Fields("sMINORDQTY").Value)
                    myPackSize = FixNullInt(rs1.Fields("sPACKSIZE").Value)
                    If myDiff < myMinOrdQty Then myDiff = myMinOrdQty + myDiff
                End If
                rs1.Close()
                ' With a positive shortfall, the result is 0 when sMAX exceeds 1 and the ordered
                ' quantity otherwise.
                If FixNullInt(rs.Fields("sMAX").Value) > 1 Then
                    'RESTOCKER
                    myDiff = 0
                End If
                If FixNullInt(rs.Fields("sMAX").Value) <= 1 Then
                    'CUST ORDER
                    myDiff = myOrdQty
                End If
            Else
                ' With a zero or negative shortfall, the result is the ordered quantity when sMAX
                ' is at most 1. Otherwise the shortfall itself is returned, and it can be
                ' negative.
                If FixNullInt(rs.Fields("sMAX").Value) <= 1 Then
                    'CUST ORDER
                    myDiff = myOrdQty
                End If
            End If
        End If
        rs.Close()
        Return myDiff
    End Function

End Class
