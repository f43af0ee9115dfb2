' Order-processing helpers for the sales order form, built on ADODB recordsets and OleDb commands
' over the shared connections held by myDad. HowFarIsKM is the distance test behind WhichRoutes
' and WhichRoutes1, which turn an order's grid reference into a comma list of nearby route IDs.
' OrderSchedRoutes links the order to the scheduled run of a chosen route on a date. ExplodeItems
' expands each made-in order line into its bought-in bill-of-materials children, plus handle or
' drawer items, through AddExplodedItem. The routines share the form's current order number
' iOrdNo, which callers can override on some of them.
Imports ADODB
Imports System.Data.OleDb
Imports DevExpress.XtraEditors.Repository
Imports System.Drawing.Printing
Imports System.Security.Cryptography.X509Certificates
Imports System.Math
Imports DevExpress.XtraReports.UI
Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Returns True only when the category type of the order's default range has rCODE "H". When no
    ''' category row is found, sSTEP1 stays empty and the result is False.
    ''' </summary>
    Private Function IsVelvorix() As Boolean
        IsVelvorix = False
        Dim iRangeID As Integer
        iRangeID = GetID("sDEFRANGE", "s3ORDERINFO", "sORDERID=" & iOrdNo.ToString)
        Dim iCatType As Integer
        iCatType = GetID("rCATTYPE", "s3RANGES", "SYSID=" & iRangeID.ToString)
        Dim sSTEP1 As String
        Dim rst As ADODB.Recordset
        Dim sCODE As String
        sSTEP1 = ""
        sCODE = ""
        rst = New ADODB.Recordset
        sCODE = "SELECT TOP 1 rCODE FROM s3RANGECATTYPES WHERE SYSID=" & iCatType.ToString
        ' A keyset cursor is opened so RecordCount gives a real count; a forward-only cursor would
        ' report -1 and the check below would never pass.
        rst.Open(sCODE, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If rst.RecordCount > 0 Then
            sSTEP1 = rst.Fields("rCODE").Value
        End If
        If sSTEP1 = "H" Then
            IsVelvorix = True
        End If
        rst.Close()
    End Function
    ''' <summary>
    ''' Builds a comma-separated list of distinct route IDs that have at least one waypoint within
    ''' its own rWAYDIST radius of the given point. Routes are filtered by the order's level-1 type
    ''' flag, and hidden routes are left out unless the user's clearance is 9 or more. The result is
    ''' an empty string when nothing matches.
    ''' </summary>
    Private Function WhichRoutes(ByVal Eastings As Integer, ByVal Northings As Integer, ByVal myDate As DateTime) As String
        Dim sRoutes As String = ""
        Dim mySQL As String
        Dim i As Integer
        Dim mySpare As Double
        Dim rst As ADODB.Recordset
        Dim lID As Long
        Dim sWhere As String = ""
        Dim lType As Long
        Dim sRST As String
        Dim sType As String = ""
        lType = GetID("sLEVEL1", "s3ORDERTYPE", "sORDID=" & iOrdNo)
        sType = GetText("s3ORDERTYPELEVEL1", "lDESC", "SYSID=" & lType.ToString)
        ' Only KITCHEN, BEDROOM and BATHROOM add a route flag filter; any other type description
        ' leaves all routes eligible.
        If sType = "KITCHEN" Then sWhere = sWhere & " AND rKIT='True' "
        If sType = "BEDROOM" Then sWhere = sWhere & " AND rBED='True' "
        If sType = "BATHROOM" Then sWhere = sWhere & " AND rBATH='True' "
        If myDad.SecClear >= 9 Then
            sRST = "where 1=1"
        Else
            sRST = "where s3DISPROUTES.rHIDE='FALSE'"
        End If
        mySQL = "SELECT     s3DISPROUTESWAYPOINTS.rWAYDIST, s3DISPROUTESWAYPOINTS.rROUTEID, s3DISPROUTESWAYPOINTS.rWAYREFE, " & _
                " s3DISPROUTESWAYPOINTS.rWAYREFN FROM s3DISPROUTESWAYPOINTS INNER JOIN " & _
                "s3DISPROUTES ON s3DISPROUTESWAYPOINTS.rROUTEID = s3DISPROUTES.SYSID " & sRST & sWhere
        i = 0
        lID = 0
        lID = -1
        rst = New ADODB.Recordset
        rst.Open(mySQL, myDad.myConnection)        'SUITE DD AMMENDED
        Do While Not rst.EOF
            mySpare = HowFarIsKM(Eastings, Northings, rst.Fields("rWAYREFE").Value, rst.Fields("rWAYREFN").Value)
            If mySpare <= rst.Fields("rWAYDIST").Value Then
                ' Wrapping both sides in commas stops partial matches: with sRoutes "12,34," a
                ' route 4 searches for ",4," in ",12,34," and is added, while a second 34 is found
                ' and skipped.
                If InStr("," & sRoutes, "," & rst.Fields("rROUTEID").Value.ToString & ",") <= 0 Then
                    sRoutes = sRoutes & rst.Fields("rROUTEID").Value.ToString & ","
                End If
            End If
            rst.MoveNext()
        Loop
        rst.Close()
        ' Strips the trailing comma left by the loop, so "12,34," becomes "12,34".
        If sRoutes.Length > 0 Then sRoutes = Mid(sRoutes, 1, sRoutes.Length - 1)
        WhichRoutes = sRoutes
    End Function
#Region "Routines"
    ''' <summary>
    ''' Same waypoint radius search as WhichRoutes, but only enabled routes are considered, and
    ''' route eligibility comes from agDISPROUTETYPES rows that link the route to the order's
    ''' level-1 type, not from per-route kitchen, bedroom or bathroom flags.
    ''' </summary>
    Private Function WhichRoutes1(ByVal Eastings As Integer, ByVal Northings As Integer, ByVal myDate As DateTime) As String
        Dim sRoutes As String = ""
        Dim mySQL As String
        Dim i As Integer
        Dim mySpare As Double
        Dim rst As ADODB.Recordset
        Dim lID As Long
        Dim sWhere As String = ""
        Dim lType As Long
        Dim sRST As String
        Dim sType As String = ""
        lType = GetID("sLEVEL1", "s3ORDERTYPE", "sORDID=" & iOrdNo)
        If myDad.SecClear >= 9 Then
            sRST = "where s3DISPROUTES.rENABLED='True'"
        Else
            sRST = "where s3DISPROUTES.rHIDE='FALSE' AND s3DISPROUTES.rENABLED='True'"
        End If
        ' When no agDISPROUTETYPES row matches, the subquery yields NULL and the "<> 0" test is
        ' not true, so that route's waypoints are excluded.
        mySQL = "SELECT s3DISPROUTESWAYPOINTS.rWAYDIST, s3DISPROUTESWAYPOINTS.rROUTEID, s3DISPROUTESWAYPOINTS.rWAYREFE, " & _
                "s3DISPROUTESWAYPOINTS.rWAYREFN FROM s3DISPROUTESWAYPOINTS INNER JOIN " & _
                "s3DISPROUTES ON s3DISPROUTESWAYPOINTS.rROUTEID = s3DISPROUTES.SYSID " & _
                sRST & _
                " AND ((SELECT TOP (1) iROUTEID FROM agDISPROUTETYPES WHERE (iROUTEID = s3DISPROUTESWAYPOINTS.rROUTEID) AND (iORDLVL1ID = " & lType.ToString & ")) <> 0)"
        i = 0
        lID = 0
        lID = -1
        rst = New ADODB.Recordset
        rst.Open(mySQL, myDad.myConnection)        'SUITE DD AMMENDED
        Do While Not rst.EOF
            mySpare = HowFarIsKM(Eastings, Northings, rst.Fields("rWAYREFE").Value, rst.Fields("rWAYREFN").Value)
            If mySpare <= rst.Fields("rWAYDIST").Value Then
                If InStr("," & sRoutes, "," & rst.Fields("rROUTEID").Value.ToString & ",") <= 0 Then
                    sRoutes = sRoutes & rst.Fields("rROUTEID").Value.ToString & ","
                End If
            End If
            rst.MoveNext()
        Loop
        rst.Close()
        If sRoutes.Length > 0 Then sRoutes = Mid(sRoutes, 1, sRoutes.Length - 1)
        WhichRoutes1 = sRoutes
    End Function
#End Region
    ''' <summary>
    ''' Straight-line distance between two grid points, divided by 100. For example, from (0,0) to
    ''' (300,400) gives dX²=90000 and dY²=160000; the square root of 250000 is 500, so the result is
    ''' 5. It is compared directly against rWAYDIST by the route finders.
    ''' </summary>
    Private Function HowFarIsKM(ByVal iStartX As Integer, ByVal iStartY As Integer, ByVal iEndX As Integer, ByVal iEndY As Integer) As Double
        Dim dX As Double
        Dim dY As Double
        Dim dZ As Double

        If iStartX > iEndX Then
            dX = CDbl(iStartX - iEndX)
        Else
            dX = CDbl(iEndX - iStartX)
        End If
        If iStartY > iEndY Then
            dY = CDbl(iStartY - iEndY)
        Else
            dY = CDbl(iEndY - iStartY)
        End If
        dX = dX * dX : dY = dY * dY : dZ = Sqrt(dX + dY)

        dZ = dZ / 100

        '-- return how far in miles (or whatever distance unit is being used)
        Return dZ
    End Function
    ''' <summary>
    ''' Reads the FORCEROUTE flag of the customer who owns the given order through a parameterised
    ''' query. When there is no matching row, ExecuteScalar returns Nothing and CBool gives False.
    ''' Any exception, such as a non-numeric order number or a NULL flag that CBool cannot convert,
    ''' also leaves the result False.
    ''' </summary>
    Private Function CheckCustForce(ByVal iOrdNo As String) As Boolean
        Dim sSQL As String
        CheckCustForce = False
        Try
            sSQL = "SELECT s3CUSTOMER.FORCEROUTE FROM s3CUSTOMER INNER JOIN s3ORDERS ON s3CUSTOMER.SYSID = s3ORDERS.CUSTID WHERE(s3ORDERS.SYSID = ?)"
            Dim sqlCMD As OleDbCommand = New OleDbCommand
            sqlCMD.Connection = myDad.myOleConnection
            sqlCMD.CommandText = sSQL
            sqlCMD.Parameters.AddWithValue("?", CLng(iOrdNo))
            CheckCustForce = CBool(sqlCMD.ExecuteScalar)
        Catch myEx As Exception

        End Try
    End Function
    ''' <summary>
    ''' Returns a recordset of the users subscribed to the system alert with the given code. Single
    ''' quotes in the code are doubled before it is placed in the SQL. If the open fails, the
    ''' recordset is returned unopened, so callers should check its State before reading it.
    ''' </summary>
    Private Function GetUsersForAlert(ByVal sAlertCode As String) As Recordset
        Dim rst As Recordset = New ADODB.Recordset
        Dim sSQL As String = ""
        Try
            sSQL = "SELECT s3SYSTEMALERTS.sALERTCODE, s3USERALERTS.sUSERID" & _
                " FROM s3USERALERTS INNER JOIN" & _
                " s3SYSTEMALERTS ON s3USERALERTS.sALERTTYPE = s3SYSTEMALERTS.SYSID" & _
                " WHERE s3SYSTEMALERTS.sALERTCODE = '" & Replace(sAlertCode, "'", "''") & "'"

            rst.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        Catch myEX As Exception
        End Try
        Return rst
    End Function
    ''' <summary>
    ''' Records which scheduled run of a route, on a given date, the order is booked on. The route
    ''' defaults to the one shown in lblROUTEID and the order defaults to iOrdNo. If no scheduled
    ''' run exists for that route and date, nothing is written.
    ''' </summary>
    Private Sub OrderSchedRoutes(ByVal myDate As Date, ByVal myUpdate As Boolean, Optional ByVal iRouteID As Long = 0, Optional ByVal myOrdNo As String = "")
        Dim rst As New ADODB.Recordset
        Dim sSQL As String = ""
        Dim sRouteID As String = ""
        Dim iOrdID As String = ""
        If iRouteID = 0 Then
            sRouteID = lblROUTEID.Text
        Else
            sRouteID = iRouteID.ToString
        End If
        If myOrdNo = "" Then
            iOrdID = iOrdNo
        Else
            iOrdID = myOrdNo
        End If
        sSQL = "SELECT s3DISPSCHEDULEDROUTES.SYSID" & _
            " FROM s3DISPSCHEDULEDROUTES INNER JOIN" & _
            " s3DISPROUTESCHEDID ON s3DISPSCHEDULEDROUTES.dROUTEID = s3DISPROUTESCHEDID.SYSID INNER JOIN" & _
            " s3DISPROUTES ON s3DISPROUTESCHEDID.sSCHEDID = s3DISPROUTES.SYSID" & _
            " WHERE (s3DISPROUTES.SYSID = " & sRouteID & ") AND (s3DISPSCHEDULEDROUTES.dDATE = '" & Format(myDate, "MM/dd/yyyy") & "') ORDER BY s3DISPSCHEDULEDROUTES.dDATE"
        rst.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        If rst.RecordCount > 0 Then
            rst.MoveFirst()
            ' In insert mode any existing link rows for the order are deleted first, so the order
            ' ends up with exactly one new row. In update mode the existing rows are changed in
            ' place, and nothing is added if none exist.
            If myUpdate = False Then
                DelData("s3ORDERSCHEDROUTES", "oORDERID=" & iOrdID)
                SaveData("s3ORDERSCHEDROUTES", "SYSID,oORDERID,oSCHEDROUTEID,iUSERID,dDATETIME", _
                    GetNewSeed(myDad).ToString & "," & iOrdID & "," & rst.Fields("SYSID").Value.ToString & "," & myDad.UserId.ToString & ",'" & Format(Now, "MM/dd/yyyy HH:mm") & "'")
            Else
                UpdateData("s3ORDERSCHEDROUTES", "oSCHEDROUTEID", rst.Fields("SYSID").Value.ToString, "oORDERID=" & iOrdID)
                UpdateData("s3ORDERSCHEDROUTES", "iUSERID", myDad.UserId.ToString, "oORDERID=" & iOrdID)
                UpdateData("s3ORDERSCHEDROUTES", "dDATETIME", "'" & Format(Now, "MM/dd/yyyy HH:mm") & "'", "oORDERID=" & iOrdID)
            End If
        End If
        rst.Close()
    End Sub
    ''' <summary>
    ''' Expands each made-in line of the order that is not yet exploded into its bought-in
    ''' bill-of-materials children. Each child is written through AddExplodedItem against the parent
    ''' line's ITEMID. Children whose stock type carries ADDNONBOM also bring in a handle or drawer
    ''' item, chosen by handing. Any error closes the open recordsets and shows a support message.
    ''' </summary>
    Private Sub ExplodeItems(ByVal myOrdNo As String)
        Cursor.Current = Cursors.WaitCursor
        Dim myEx As Exception
        Dim lBOMQTY As Integer
        Dim lINCQTY As Integer
        Dim sOPT As String
        Dim sSTRUCTFIELD As String
        Dim lSTRUCTVAL As Integer
        Dim lCARCASSID As Long
        Dim lIDEF As Long
        Dim rst As ADODB.Recordset = New ADODB.Recordset
        Dim rst2 As ADODB.Recordset = New ADODB.Recordset
        Try
            ' The order-level EXPLODED flag is written before any line is processed.
            UpdateData("s3ORDERS", "EXPLODED", "'True'", "SYSID=" & myOrdNo)
            ' The ID of the range named 'NOT REQUIRED' serves as a fallback range, both in the
            ' costing match and when a handle or drawer has no costing in the child's range.
            lIDEF = GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'")
            Dim ListBox1 As New ListBox
            Dim sSQL As String = ""
            Dim i As Short = 0
            Dim lCarc As Long = 0
            ' These four settings control the quantity bump below. sOPT chooses which side (ITEM1,
            ' ITEM2 or BOTH) gets lINCQTY added when the carcass structure field sSTRUCTFIELD
            ' reaches lSTRUCTVAL.
            sOPT = GetText("agORDERITEMHANDCONVOPTS", "sOPT", "SYSORDERITEMHANDCONVOPTS>0")
            lINCQTY = GetID("iINCQTY", "agORDERITEMHANDCONVOPTS", "SYSORDERITEMHANDCONVOPTS>0")
            sSTRUCTFIELD = GetText("agORDERITEMHANDCONVOPTS", "sSTRUCTFIELD", "SYSORDERITEMHANDCONVOPTS>0")
            lSTRUCTVAL = GetID("iSTRUCTVAL", "agORDERITEMHANDCONVOPTS", "SYSORDERITEMHANDCONVOPTS>0")
            ' Selects only lines whose stock is made in and whose sDETEXPLODED is not True; a NULL
            ' value counts as not exploded.
            sSQL = "SELECT *,s3ORDERHANDING.hCODE,s3ORDERDETAIL.SYSID AS ITEMID FROM s3ORDERDETAIL LEFT OUTER JOIN s3ORDERHANDING ON s3ORDERDETAIL.sHANDING = s3ORDERHANDING.SYSID LEFT OUTER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID WHERE (s3ORDERDETAIL.sORDERID = " & myOrdNo & ") AND (s3STOCKDESCRIPTION.sMADEIN = 'True') AND (ISNULL(s3ORDERDETAIL.sDETEXPLODED, 'False')='False')"
            rst.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            If rst.RecordCount > 0 Then
                rst.MoveFirst()
                Dim sHandle As String
                Dim sDrawer As String
                Do While Not rst.EOF
                    ' ExplodedOK is reset per order line, not per child, so once it turns True the
                    ' remaining children of that line add no handle or drawer items.
                    Dim ExplodedOK As Boolean = False
                    sHandle = CStr(s3GBCode.FixNullInt(rst.Fields("sHANDLE").Value))
                    sDrawer = CStr(s3GBCode.FixNullInt(rst.Fields("sDRAWER").Value))
                    ' GetMyParts supplies the child stock IDs for this line's item as ListBox
                    ' items, and each one is matched against the bill of materials below.
                    ListBox1 = GetMyParts(s3GBCode.FixNullInt(rst.Fields("sITEM").Value), myDad)
                    lCarc = s3GBCode.FixNullInt(rst.Fields("sRANGE").Value)
                    For i = 0 To ListBox1.Items.Count - 1
                        'get the correct item
                        sSQL = "SELECT s3BILLOFMATERIALS.bCHILD, s3BILLOFMATERIALS.bSTOCKID, s3STOCKDESCRIPTION.sOURCODE, "
                        sSQL = sSQL & "s3STOCKDESCRIPTION.sMADEIN, s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.sSUPPDESC, "
                        sSQL = sSQL & "s3STOCKSUPPLIERS.sRETAILCOST, s3STOCKSUPPLIERS.sCOMMCOST, s3STOCKSUPPLIERS.sLEADTIME, "
                        sSQL = sSQL & "s3SUPPLIERS.sCODE, s3SUPPLIERS.sCOMPANYNAME, s3STOCKSUPPLIERS.sSUPPLIERID, "
                        sSQL = sSQL & "s3BILLOFMATERIALS.SYSID, s3STOCKRANGECOSTING.SYSID AS ITEMID, s3STOCKTYPES.sTYPECODE, "
                        sSQL = sSQL & "s3STOCKRANGECOSTING.sLISTPRICE, s3STOCKRANGECOSTING.sRANGEID, ISNULL(s3BILLOFMATERIALS.bQTY,1) AS BOMQTY, "
                        sSQL = sSQL & "ISNULL(s3BILLOFMATERIALS.bHANDING,0) AS BOMHANDING, ISNULL(s3STOCKTYPES.bADDNONBOM,'False') AS ADDNONBOM "
                        sSQL = sSQL & "FROM s3STOCKTYPES RIGHT OUTER JOIN "
                        sSQL = sSQL & "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE LEFT OUTER JOIN "
                        sSQL = sSQL & "s3STOCKSUPPLIERS AS s3STOCKSUPPLIERS LEFT OUTER JOIN "
                        sSQL = sSQL & "s3SUPPLIERS ON s3STOCKSUPPLIERS.sSUPPLIERID = s3SUPPLIERS.SYSID RIGHT OUTER JOIN "
                        sSQL = sSQL & "s3STOCKRANGECOSTING ON s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID ON "
                        sSQL = sSQL & "s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID RIGHT OUTER JOIN "
                        sSQL = sSQL & "s3BILLOFMATERIALS ON s3STOCKDESCRIPTION.sSTOCKID = s3BILLOFMATERIALS.bCHILD "
                        ' Only bought-in children (sMADEIN false) are matched, and only those
                        ' costed in the line's range or in the 'NOT REQUIRED' range.
                        sSQL = sSQL & "WHERE (s3BILLOFMATERIALS.bSTOCKID = " & rst.Fields("sITEM").Value.ToString & ") AND (s3STOCKDESCRIPTION.sMADEIN = 'false') "
                        sSQL = sSQL & "AND (s3STOCKRANGECOSTING.sRANGEID = " & lCarc.ToString & " OR s3STOCKRANGECOSTING.sRANGEID =" & lIDEF.ToString & ") "
                        sSQL = sSQL & "AND (s3BILLOFMATERIALS.bCHILD = " & ListBox1.Items(i).ToString & ")"
                        ' rst2 is closed at the end of each pass, so the same recordset object can
                        ' be reopened for the next child.
                        rst2.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
                        If rst2.RecordCount > 0 Then
                            AddExplodedItem(myOrdNo, _
                                rst2.Fields("bCHILD").Value.ToString, _
                                rst2.Fields("sRANGEID").Value.ToString, _
                                rst.Fields("sCARCASS").Value.ToString, _
                                rst2.Fields("BOMQTY").Value.ToString, _
                                rst.Fields("ITEMID").Value.ToString, _
                                GetBOMHanding(rst.Fields("sITEM").Value.ToString, ListBox1.Items(i).ToString))
                            If rst2.Fields("ADDNONBOM").Value = True Then
                                ' Missing handle or drawer IDs fall back to the order's defaults
                                ' and then to each other. For example, a line with handle 0 and
                                ' drawer 55, and no order default handle, ends with both set to
                                ' 55.
                                If sHandle = 0 Then sHandle = CStr(GetID("sDEFHANDLE", "s3ORDERINFO", "sORDERID=" & myOrdNo))
                                If sDrawer = 0 Then sDrawer = CStr(GetID("sDEFDRAWER", "s3ORDERINFO", "sORDERID=" & myOrdNo))
                                If sHandle = 0 Then sHandle = sDrawer
                                If sDrawer = 0 Then sDrawer = sHandle
                                If sDrawer = 0 And sDrawer = 0 Then ExplodedOK = True
                                If Not ExplodedOK Then
                                    'lookup handing
                                    Dim sHandingCode As String
                                    Dim sWhat As String
                                    ' The handing comes from the BOM row first and falls back to
                                    ' the order line's own handing code. WhichHandle then maps it
                                    ' to ITEM1 (add the handle) or ITEM2 (add the drawer).
                                    sHandingCode = GetText("s3ORDERHANDING", "hCODE", "SYSID=" & rst2.Fields("BOMHANDING").Value.ToString)
                                    If sHandingCode = "" Then sHandingCode = FixNull(rst.Fields("hCODE").Value)
                                    sWhat = WhichHandle(FixNull(sHandingCode))
                                    If sWhat = "ITEM1" Then
                                        lBOMQTY = rst2.Fields("BOMQTY").Value
                                        If sOPT <> "" Then
                                            If sOPT = "ITEM1" Or sOPT = "BOTH" Then
                                                Try
                                                    lCARCASSID = GetID("sITEM", "s3ORDERDETAIL", "SYSID=" & rst.Fields("ITEMID").Value.ToString)
                                                    ' Worked case: with BOMQTY 2, lINCQTY 1 and
                                                    ' lSTRUCTVAL 600, a carcass whose structure field
                                                    ' reads 720 gets quantity 3. Lookup errors are
                                                    ' swallowed and the plain BOM quantity is kept.
                                                    If GetDbl("s3STOCKSTRUCTURE", sSTRUCTFIELD, "sSTOCKID=" & lCARCASSID.ToString) >= lSTRUCTVAL Then
                                                        lBOMQTY = lBOMQTY + lINCQTY
                                                    End If
                                                Catch myEx
                                                End Try
                                            End If
                                        End If
                                        Dim sRangeID As String = rst2.Fields("sRANGEID").Value.ToString
                                        ' If the handle has no costing row in the child's range,
                                        ' it is added under the 'NOT REQUIRED' range instead.
                                        If GetID("SYSID", "s3STOCKRANGECOSTING", "sSTOCKID=" & sHandle & _
                                                    " AND sRANGEID=" & sRangeID) = 0 Then
                                            'use the custom range for now
                                            sRangeID = GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'")
                                        End If
                                        AddExplodedItem(myOrdNo, _
                                        sHandle, _
                                        sRangeID, _
                                        rst.Fields("sCARCASS").Value.ToString, _
                                        lBOMQTY.ToString, _
                                        rst.Fields("ITEMID").Value.ToString, _
                                        GetBOMHanding(rst.Fields("sITEM").Value.ToString, ListBox1.Items(i).ToString))
                                    End If
                                    If sWhat = "ITEM2" Then
                                        lBOMQTY = rst2.Fields("BOMQTY").Value
                                        If sOPT <> "" Then
                                            If sOPT = "ITEM2" Or sOPT = "BOTH" Then
                                                Try
                                                    lCARCASSID = GetID("sITEM", "s3ORDERDETAIL", "SYSID=" & rst.Fields("ITEMID").Value.ToString)
                                                    ' Same structure-based quantity bump as the handle
                                                    ' branch, applied when sOPT is ITEM2 or BOTH.
                                                    If GetDbl("s3STOCKSTRUCTURE", sSTRUCTFIELD, "sSTOCKID=" & lCARCASSID.ToString) >= lSTRUCTVAL Then
                                                        lBOMQTY = lBOMQTY + lINCQTY
                                                    End If
                                                Catch myEx
                                                End Try
                                            End If
                                        End If
                                        Dim sRangeID As String = rst2.Fields("sRANGEID").Value.ToString
                                        ' If the drawer has no costing row in the child's range,
                                        ' it falls back to the 'NOT REQUIRED' range, the same way
                                        ' the handle does.
                                        If GetID("SYSID", "s3STOCKRANGECOSTING", "sSTOCKID=" & sDrawer & _
                                                    " AND sRANGEID=" & sRangeID) = 0 Then
                                            'use the custom range for now
                                            sRangeID = GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'")
                                        End If
                                        AddExplodedItem(myOrdNo, _
                                        sDrawer, _
                                        sRangeID, _
                                        rst.Fields("sCARCASS").Value.ToString, _
                                        lBOMQTY.ToString, _
                                        rst.Fields("ITEMID").Value.ToString, _
                                        GetBOMHanding(rst.Fields("sITEM").Value.ToString, ListBox1.Items(i).ToString))
                                    End If
                                End If
                            End If
                        End If
                        rst2.Close()
                    Next
                    rst.MoveNext()
                Loop
            End If
            rst.Close()
        Catch myEx
            ' Both recordsets are closed only if still open, since the failure may occur between
            ' opening and closing either of them.
            If rst2.State = ObjectStateEnum.adStateOpen Then rst2.Close()
            If rst.State = ObjectStateEnum.adStateOpen Then rst.Close()
            cMsgBoxOK("Ok", "There was an Error Exploding the Boughtin Items. Please contact support for further assistance.", "Error", False, False)
        End Try
        ' The wait cursor is restored whether the explode finished or went through the error
        ' handler.
        Cursor.Current = Cursors.Default
    End Sub
End Class
