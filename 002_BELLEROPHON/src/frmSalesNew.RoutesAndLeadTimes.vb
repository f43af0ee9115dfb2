' Resolves an order's delivery location to grid coordinates, matches it against dispatch route
' waypoints, and computes lead-time, build-time and cut-day figures from order, stock and cut-plan
' tables. The usual path is GetDelPostcode (which also stores the delivery town in sOrdTown), then
' GetNorthEast with that postcode, then a route finder that measures distances with HowFarIsKM.
' GetNorthEast falls back to sOrdTown, so GetDelPostcode must run first for the same order. Most
' lookups swallow database errors and return a default (0, -1, empty string or an unopened
' recordset) instead of raising. The remaining handlers gate the Use Date button and the price
' refresh.
Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Delivery town (ADDRESS4) written by GetDelPostcode and read by GetNorthEast's town fallback;
    ''' it is reset to empty on every GetDelPostcode call, even if the lookup then fails.
    ''' </summary>
    Dim sOrdTown As String



    ''' <summary>
    ''' Follows a chain of single-value lookups: the order's default range (sDEFRANGE), then that
    ''' range's rCATTYPE, then the rCODE of that category type. Returns True only when the code is
    ''' exactly "H"; a missing category row leaves the code empty and gives False.
    ''' </summary>
    Private Function IsHepplewhite() As Boolean
        IsHepplewhite = False

        Dim sCode As String
        sCode = ""

        Dim iRangeID As Integer
        Dim iDefRange As Integer
        Dim iCatType As Integer

        iDefRange = GetID("sDEFRANGE", "s3ORDERINFO", _
            "sORDERID=" & iOrdNo.ToString)

        iCatType = GetID("rCATTYPE", "s3RANGES", "SYSID=" & iDefRange.ToString)
        sCode = ""

        Dim oRs As New ADODB.Recordset
        Dim sSQL As String
        sSQL = ""

        sSQL = "SELECT TOP 1 rCODE FROM s3RANGECATTYPES WHERE SYSID=" & iCatType.ToString
        oRs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset _
            , ADODB.LockTypeEnum.adLockUnspecified, -1)

        ' RecordCount is read from a keyset cursor, so an empty result gives 0 and sCode stays "".
        If oRs.RecordCount > 0 Then
            sCode = oRs.Fields("rCODE").Value
        End If
        If sCode = "H" Then
            IsHepplewhite = True
        End If
        oRs.Close()
    End Function


    ''' <summary>
    ''' Returns zero North and East when neither the postcode nor the town matches. A postcode row
    ''' with either coordinate 0 is treated as unusable and the town lookup is tried instead.
    ''' </summary>
    Private Function GetNorthEast(ByVal sPostCode As String) As s3GBCode.NorthEast
        Dim oRs As New ADODB.Recordset
        GetNorthEast.East = 0
        GetNorthEast.North = 0

        ' Prefix match: the trimmed postcode followed by % matches every PCD starting with it, and
        ' TOP 1 keeps only one of them. Single quotes are doubled so a quote in the input cannot
        ' end the SQL literal.
        Dim sSQL As String = "SELECT TOP 1 * FROM s3UKPOST WHERE PCD LIKE '" & Replace(Trim(sPostCode), "'", "''") & "%'"

        oRs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, -1)
        If oRs.RecordCount > 0 Then
            GetNorthEast.North = s3GBCode.FixNullInt(oRs.Fields("GRN").Value)
            GetNorthEast.East = s3GBCode.FixNullInt(oRs.Fields("GRE").Value)
            If GetNorthEast.North = 0 Or GetNorthEast.East = 0 Then
                oRs.Close()
                ' Town fallback uses sOrdTown, so it only works after GetDelPostcode has run for
                ' this order; ORDER BY PCD makes the pick stable when a town has many postcodes.
                sSQL = "SELECT TOP 1 * FROM s3UKPOST WHERE TWN LIKE '" & Replace(Trim(sOrdTown), "'", "''") & "%' ORDER BY PCD"
                oRs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, -1)
                If oRs.RecordCount > 0 Then
                    GetNorthEast.North = s3GBCode.FixNullInt(oRs.Fields("GRN").Value)
                    GetNorthEast.East = s3GBCode.FixNullInt(oRs.Fields("GRE").Value)
                End If
            End If
        Else
            oRs.Close()
            sSQL = "SELECT TOP 1 * FROM s3UKPOST WHERE TWN LIKE '" & Replace(Trim(sOrdTown), "'", "''") & "%' ORDER BY PCD"
            oRs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, -1)
            If oRs.RecordCount > 0 Then
                GetNorthEast.North = s3GBCode.FixNullInt(oRs.Fields("GRN").Value)
                GetNorthEast.East = s3GBCode.FixNullInt(oRs.Fields("GRE").Value)
            End If
        End If
        ' Any error on the final Close is ignored so the coordinates already found are still
        ' returned.
        Try
            oRs.Close()
        Catch ex As Exception

        End Try
    End Function


    ''' <summary>
    ''' Returns the delivery postcode and, as a side effect, sets sOrdTown. Any failure (no delivery
    ''' address, empty recordset, bad order number) is swallowed. The postcode then stays empty, and
    ''' the town stays empty if the second query fails.
    ''' </summary>
    Private Function GetDelPostcode(ByVal cONO As String) As String
        GetDelPostcode = ""
        sOrdTown = ""
        Try
            Dim oRs As ADODB.Recordset
            ' The DELIVERY='Y' test is in the WHERE clause, so orders whose DELADDID has no
            ' matching address row are filtered out despite the outer join.
            oRs = GetData("s3CUSTOMERADDRESSES RIGHT OUTER JOIN s3ORDERS ON s3CUSTOMERADDRESSES.SYSID = s3ORDERS.DELADDID", "POSTCODE", "s3ORDERS.SYSID=" & cONO & " AND s3CUSTOMERADDRESSES.DELIVERY='Y'")
            oRs.MoveFirst()
            GetDelPostcode = oRs.Fields("POSTCODE").Value.ToString

            oRs.Close()

            oRs = GetData("s3CUSTOMERADDRESSES RIGHT OUTER JOIN s3ORDERS ON s3CUSTOMERADDRESSES.SYSID = s3ORDERS.DELADDID", "ADDRESS4", "s3ORDERS.SYSID=" & cONO & " AND s3CUSTOMERADDRESSES.DELIVERY='Y'")
            oRs.MoveFirst()
            sOrdTown = oRs.Fields("ADDRESS4").Value.ToString
            oRs.Close()
        Catch ex As Exception

        End Try
    End Function


    ''' <summary>
    ''' Returns a comma-separated list of distinct route IDs that have any waypoint whose radius
    ''' (rWAYDIST) contains the given point, with no trailing comma. It returns "" when no waypoint
    ''' is close enough.
    ''' </summary>
    Private Function WhichRoutes(ByVal Eastings As Integer, ByVal Northings As Integer, ByVal myDate As Date) As String
        Dim oRs As ADODB.Recordset
        WhichRoutes = ""
        Dim dist As Double
        Dim iSysId As Integer
        Dim iLastId As Long
        Dim sSQL As String
        Dim sOnlyRouteIDs As String = ""
        Dim sLev1 As String = ""
        Dim iLevel1 As Long

        iLevel1 = GetID("sLEVEL1", "s3ORDERTYPE", "sORDID=" & iOrdNo)
        sLev1 = GetText("s3ORDERTYPELEVEL1", "lDESC", "SYSID=" & iLevel1.ToString)

        ' The order's level-1 description narrows the routes by the matching rKIT, rBED or rBATH
        ' flag; other descriptions add no flag filter.
        If sLev1 = "KITCHEN" Then sOnlyRouteIDs += " AND rKIT='True' "
        If sLev1 = "BEDROOM" Then sOnlyRouteIDs += " AND rBED='True' "
        If sLev1 = "BATHROOM" Then sOnlyRouteIDs += " AND rBATH='True' "

        ' sLev1 is reused here to hold the WHERE clause; users with SecClear of 9 or more also see
        ' routes marked rHIDE.
        If myDad.SecClear >= 9 Then
            sLev1 = "where 1=1"
        Else
            sLev1 = "where s3DISPROUTES.rHIDE='FALSE'"
        End If

        sSQL = "SELECT     s3DISPROUTESWAYPOINTS.rWAYDIST, " & _
            "s3DISPROUTESWAYPOINTS.rROUTEID, " & _
            "s3DISPROUTESWAYPOINTS.rWAYREFE, " & _
            " s3DISPROUTESWAYPOINTS.rWAYREFN " & _
            "FROM s3DISPROUTESWAYPOINTS " & _
            "INNER JOIN s3DISPROUTES ON s3DISPROUTESWAYPOINTS.rROUTEID = s3DISPROUTES.SYSID " & sLev1 & sOnlyRouteIDs

        iSysId = 0
        iLastId = 0
        Dim iLastRouteID As Long = -1
        oRs = New ADODB.Recordset
        oRs.Open(sSQL, myDad.myConnection, -1, -1)

        Do Until oRs.EOF
            dist = HowFarIsKM(Eastings, Northings, oRs.Fields("rWAYREFE").Value, oRs.Fields("rWAYREFN").Value)
            If dist <= oRs.Fields("rWAYDIST").Value Then
                ' Duplicate test on the whole ID: with the list "12,3," the search text is
                ' ",12,3,". Route 3 finds ",3," and is skipped, while route 2 looks for ",2," and
                ' is added, so a 2 inside 12 is not mistaken for it.
                If InStr("," & WhichRoutes, "," & oRs.Fields("rROUTEID").Value.ToString & ",") <= 0 Then
                    WhichRoutes += oRs.Fields("rROUTEID").Value.ToString & ","
                End If
            End If
            oRs.MoveNext()
        Loop
        oRs.Close()
        If WhichRoutes.Length > 0 Then
            ' Drops the trailing comma, e.g. "12,3," becomes "12,3".
            WhichRoutes = Mid(WhichRoutes, 1, WhichRoutes.Length - 1)
        End If
    End Function
    ''' <summary>
    ''' Finds a route near the point that also has a scheduled run (with vans) on or after myDate,
    ''' and returns its ID or 0. Each pass scans waypoints after the last matched SYSID. When the
    ''' matched route has no schedule, the next pass starts past that waypoint.
    ''' </summary>
    Private Function WhichRoute(ByVal Eastings As Integer, ByVal Northings As Integer, ByVal myDate As Date) As Long
        WhichRoute = 0
        Dim bFound As Boolean = False
        Dim sSQL As String = ""
        Dim dist As Double
        Dim iSysId As Integer
        Dim iLastId As Long

        iSysId = 0
        iLastId = 0
        Dim iLastRouteID As Long = -1
        Dim oRs As ADODB.Recordset
        Try
            ' Loop ends either when a scheduled route is found or when a pass matched no new
            ' waypoint, because iLastId is then unchanged from the previous pass.
            Do Until bFound = True
                Dim shortdist As Double
                shortdist = 9999

                oRs = GetData("s3DISPROUTESWAYPOINTS", "*", "SYSID>" & iLastId.ToString)
                If iLastRouteID = iLastId Then

                    Exit Do
                Else
                    iLastRouteID = iLastId
                End If
                oRs.MoveFirst()

                Do Until oRs.EOF
                    dist = HowFarIsKM(Eastings, Northings, oRs.Fields("rWAYREFE").Value, oRs.Fields("rWAYREFN").Value)
                    If dist <= oRs.Fields("rWAYDIST").Value Then
                        If shortdist > dist Then
                            shortdist = dist
                            WhichRoute = oRs.Fields("rROUTEID").Value
                            iLastId = oRs.Fields("SYSID").Value
                            ' MoveLast followed by the MoveNext below reaches EOF, so each pass
                            ' stops at the first waypoint within its radius rather than comparing
                            ' all of them.
                            oRs.MoveLast()
                        End If

                    End If
                    oRs.MoveNext()
                Loop

                oRs.Close()

                ' Lists up to 40 scheduled runs of the chosen route dated on or after myDate, each
                ' with van capacity and a count of type-code '1' stock lines already booked. Only
                ' whether any row exists is used below. The date is formatted as MM/dd/yyyy for
                ' SQL Server.
                sSQL = "SELECT     TOP (40) s3DISPROUTES.rROUTENAME, s3DISPSCHEDULEDROUTES.dDATE, s3DISPROUTES.SYSID, " & _
                "s3DISPVANS.vNAME, s3DISPVANS.vCAPACITY ," & _
                " (SELECT     COUNT(s3ORDERSCHEDROUTES.oORDERID) AS QTY " & _
                "FROM         s3ORDERSCHEDROUTES INNER JOIN " & _
                "s3ORDERDETAIL ON s3ORDERSCHEDROUTES.oORDERID = s3ORDERDETAIL.sORDERID " & _
                "INNER JOIN " & _
                "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID " & _
                "INNER JOIN " & _
                "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID " & _
                "WHERE     (s3STOCKTYPES.sTYPECODE = '1') " & _
                "GROUP BY s3ORDERSCHEDROUTES.oSCHEDROUTEID " & _
                    "having oSCHEDROUTEID=s3DISPSCHEDULEDROUTES.SYSID" & _
                    ") as qtyUSED " & _
                "FROM         s3DISPSCHEDULEDROUTES " & _
                "INNER JOIN " & _
                "s3DISPROUTESCHEDID ON s3DISPSCHEDULEDROUTES.dROUTEID = s3DISPROUTESCHEDID.SYSID " & _
                "INNER JOIN " & _
                "s3DISPROUTES ON s3DISPROUTESCHEDID.sSCHEDID = s3DISPROUTES.SYSID " & _
                "INNER JOIN " & _
                "s3DISPSCHEDVANS ON s3DISPSCHEDULEDROUTES.SYSID = s3DISPSCHEDVANS.vSCHEDROUTEID " & _
                "INNER JOIN " & _
                "s3DISPVANS ON s3DISPSCHEDVANS.vVANID = s3DISPVANS.SYSID " & _
                "WHERE (s3DISPROUTES.rHIDE='FALSE') AND (s3DISPROUTES.SYSID = " & WhichRoute.ToString & ") AND (s3DISPSCHEDULEDROUTES.dDATE >= '" & Format(myDate, "MM/dd/yyyy") & "') ORDER BY s3DISPSCHEDULEDROUTES.dDATE"


                oRs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, -1)
                If oRs.RecordCount > 0 Then
                    bFound = True
                Else
                    bFound = False
                End If
                oRs.Close()

            Loop
        Catch ex As System.Exception

        End Try
        ' Errors (such as MoveFirst on an empty waypoint set) are swallowed, so any failure or
        ' unscheduled match yields 0.
        If Not bFound Then WhichRoute = 0

    End Function
    ''' <summary>
    ''' Works like WhichRoutes, but it keeps only enabled routes and uses agDISPROUTETYPES instead
    ''' of the rKIT, rBED and rBATH flags to match the order's level-1 type.
    ''' </summary>
    Private Function WhichRoutes1(ByVal Eastings As Integer, ByVal Northings As Integer, ByVal myDate As Date) As String
        Dim oRs As ADODB.Recordset
        Dim sSQL As String
        WhichRoutes1 = ""
        Dim dist As Double
        Dim iSysId As Integer
        Dim iLastId As Long
        Dim sLev1 As String = ""
        Dim iLevel1 As Long

        iLevel1 = GetID("sLEVEL1", "s3ORDERTYPE", "sORDID=" & iOrdNo)

        If myDad.SecClear >= 9 Then
            sLev1 = "where s3DISPROUTES.rENABLED='True'"
        Else
            sLev1 = "where s3DISPROUTES.rHIDE='FALSE' AND s3DISPROUTES.rENABLED='True'"
        End If

        sSQL = "SELECT s3DISPROUTESWAYPOINTS.rWAYDIST, s3DISPROUTESWAYPOINTS.rROUTEID, " & _
            "s3DISPROUTESWAYPOINTS.rWAYREFE, s3DISPROUTESWAYPOINTS.rWAYREFN " & _
            "FROM s3DISPROUTESWAYPOINTS " & _
            "INNER JOIN s3DISPROUTES ON s3DISPROUTESWAYPOINTS.rROUTEID = s3DISPROUTES.SYSID " & sLev1 & _
            " AND ((SELECT TOP (1) iROUTEID FROM agDISPROUTETYPES WHERE (iROUTEID = s3DISPROUTESWAYPOINTS.rROUTEID) AND (iORDLVL1ID = " & iLevel1.ToString & ")) <> 0)"

        iSysId = 0
        iLastId = 0
        Dim iLastRouteID As Long = -1
        oRs = New ADODB.Recordset
        oRs.Open(sSQL, myDad.myConnection, -1, -1)

        Do Until oRs.EOF
            dist = HowFarIsKM(Eastings, Northings, oRs.Fields("rWAYREFE").Value, oRs.Fields("rWAYREFN").Value)
            If dist <= oRs.Fields("rWAYDIST").Value Then
                If InStr("," & WhichRoutes1, "," & oRs.Fields("rROUTEID").Value.ToString & ",") <= 0 Then
                    WhichRoutes1 += oRs.Fields("rROUTEID").Value.ToString & ","
                End If
            End If
            oRs.MoveNext()
        Loop
        oRs.Close()
        If WhichRoutes1.Length > 0 Then
            WhichRoutes1 = Mid(WhichRoutes1, 1, WhichRoutes1.Length - 1)
        End If
    End Function
    ''' <summary>
    ''' Straight-line distance between two grid points, divided by 100. For example, (1000,2000) to
    ''' (1300,2400) gives differences of 300 and 400, a square root of 500, and a result of 5.
    ''' </summary>
    Private Function HowFarIsKM(ByVal iStartX As Integer, ByVal iStartY As Integer, ByVal iEndX As Integer, ByVal iEndY As Integer) As Double
        Dim Xd, Yd As Double
        If iStartX > iEndX Then
            Xd = iStartX - iEndX
        Else
            Xd = iEndX - iStartX
        End If
        If iStartY > iEndY Then
            Yd = iStartY - iEndY
        Else
            Yd = iEndY - iStartY
        End If
        Xd = Xd * Xd
        Yd = Yd * Yd
        HowFarIsKM = Math.Sqrt(Xd + Yd)

        HowFarIsKM = HowFarIsKM / 100
    End Function

    ''' <summary>
    ''' Returns the largest supplier lead time over the order's items, counting both the items
    ''' themselves and their bill-of-materials child components. Each query is sorted descending
    ''' with TOP 1, so its single row is already its maximum.
    ''' </summary>
    Private Function GetMaxLeadTIme(ByVal sORDER As String) As Integer
        Dim iReturn As Integer = -1
        Dim sSQL, sSQL1 As String
        sSQL = "SELECT TOP 1 s3STOCKSUPPLIERS.sLEADTIME " & _
        "FROM         s3ORDERDETAIL INNER JOIN " & _
        "s3STOCKRANGECOSTING ON " & _
        "s3ORDERDETAIL.sITEM = s3STOCKRANGECOSTING.sSTOCKID AND  " & _
    "s3ORDERDETAIL.sRANGE = s3STOCKRANGECOSTING.sRANGEID INNER JOIN " & _
        "s3STOCKSUPPLIERS ON " & _
    "s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID " & _
        "WHERE(s3ORDERDETAIL.sORDERID = " & sORDER.ToString & ") " & _
        "ORDER BY s3STOCKSUPPLIERS.sLEADTIME DESC"

        'Includes Breakout Parts.............

        sSQL1 = "SELECT  TOP 1 s3STOCKSUPPLIERS.sLEADTIME " & _
        "FROM s3ORDERDETAIL INNER JOIN " & _
        "s3STOCKRANGECOSTING ON " & _
        "s3ORDERDETAIL.sRANGE = s3STOCKRANGECOSTING.sRANGEID INNER JOIN " & _
        "s3STOCKSUPPLIERS ON " & _
        "s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID " & _
         "INNER JOIN " & _
        "s3BILLOFMATERIALS ON s3STOCKRANGECOSTING.sSTOCKID = " & _
        "s3BILLOFMATERIALS.bCHILD AND  " & _
        "s3ORDERDETAIL.sITEM = s3BILLOFMATERIALS.bSTOCKID " & _
        "WHERE(s3ORDERDETAIL.sORDERID = " & sORDER.ToString & ") " & _
        "ORDER BY s3STOCKSUPPLIERS.sLEADTIME DESC"

        Dim oRs As ADODB.Recordset

        oRs = GetData2(sSQL)
        Try
            oRs.MoveFirst()
            ' An order with no costed supplier rows makes MoveFirst fail. The error is caught and
            ' that result stays -1.
            iReturn = oRs.Fields("sLEADTIME").Value
        Catch ex As Exception

        End Try
        oRs.Close()

        Dim iReturn1 As Integer = -1
        oRs = GetData2(sSQL1)
        Try
            oRs.MoveFirst()
            iReturn1 = oRs.Fields("sLEADTIME").Value
        Catch ex As Exception

        End Try
        oRs.Close()

        ' Takes the larger result: direct 4 and breakout 6 give 6. If both queries found nothing,
        ' the result is -1.
        If iReturn1 > iReturn Then iReturn = iReturn1

        Return iReturn
    End Function
    ''' <summary>
    ''' Reads WEEKSTOPULL from the s3GBDBVARS row with iROW 2. Val takes the leading number of the
    ''' text, so a missing row, a failed read or non-numeric text gives 0.
    ''' </summary>
    Private Function GetBUILDTIME() As Integer
        Dim sWEEKS As String = ""
        Try
            Dim oRs As ADODB.Recordset

            oRs = GetData("s3GBDBVARS", "WEEKSTOPULL", "iROW=2")
            oRs.MoveFirst()
            sWEEKS = oRs.Fields("WEEKSTOPULL").Value.ToString
            oRs.Close()

        Catch ex As Exception

        End Try
        Return CInt(Val(sWEEKS))
    End Function

    ''' <summary>
    ''' For every line on the order, looks up cut-plan rows for the line's carcass colour and
    ''' returns the highest DAYOFWEEK found. It returns 0 when the order has no lines or no plan
    ''' rows.
    ''' </summary>
    Private Function GetCUTDAY(ByVal sORDER As String) As Integer
        Dim iDayofWeek As Integer = 0
        Dim oRs As ADODB.Recordset = Nothing, oRs1 As ADODB.Recordset = Nothing
        Try

            oRs = GetData("s3ORDERDETAIL", "*", "sORDERID=" & sORDER)

            oRs.MoveFirst()
            Do Until oRs.EOF

                ' The colour value is inserted unquoted into the filter.
                oRs1 = GetData("s3CUTPLAN", "*", "COLOUR=" & oRs.Fields("sCARCASS").Value.ToString)

                If Not oRs1.EOF Then oRs1.MoveFirst()
                Do Until oRs1.EOF

                    If oRs1.Fields("DAYOFWEEK").Value.ToString > iDayofWeek Then
                        iDayofWeek = oRs1.Fields("DAYOFWEEK").Value.ToString
                    End If

                    oRs1.MoveNext()
                Loop
                oRs1.Close()

                oRs.MoveNext()
            Loop
            oRs.Close()

        Catch ex As System.Exception


        Finally
            ' Runs after success or an error, and closes only recordsets still open so a failure
            ' part-way through does not leave them open.
            If oRs1 IsNot Nothing AndAlso (oRs1.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then oRs1.Close()
            If oRs IsNot Nothing AndAlso (oRs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then oRs.Close()
        End Try
        Return iDayofWeek

    End Function

    ''' <summary>
    ''' Returns the users subscribed to the given alert code. The caller owns the recordset and must
    ''' close it. If the query fails, the recordset comes back unopened and must not be read.
    ''' </summary>
    Private Function GetUsersForAlert(ByVal sAlertCode As String) As ADODB.Recordset
        Dim oRs As New ADODB.Recordset

        Dim sSQL As String = ""

        Try

            sSQL = "SELECT s3SYSTEMALERTS.sALERTCODE, s3USERALERTS.sUSERID FROM s3USERALERTS INNER JOIN s3SYSTEMALERTS ON s3USERALERTS.sALERTTYPE = s3SYSTEMALERTS.SYSID WHERE s3SYSTEMALERTS.sALERTCODE = '" & Replace(sAlertCode, "'", "''") & "'"

            oRs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, -1)

        Catch ex As System.Exception

        End Try

        Return oRs

    End Function

    Private Sub lvAvailDates_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Use Date is enabled only while a date row is selected.
        If lvAvailDates.SelectedItems.Count > 0 Then btnUseDate.Enabled = True Else btnUseDate.Enabled = False
    End Sub

    Private Sub btnRefreshPrices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Permission is checked by form name and the clicked control's name; without access the
        ' refresh is skipped silently.
        If s3GBCode.CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then
            Exit Sub
        End If
        RefreshOrderPriceing(True)
    End Sub

    ''' <summary>
    ''' Re-prices the order and reloads the pricing, totals and item views. With bShowMsg False it
    ''' skips the confirmation, the change-log entry and the success message, but validation and
    ''' error messages still appear.
    ''' </summary>
    Private Sub RefreshOrderPriceing(Optional ByVal bShowMsg As Boolean = True)

        Dim iConfirm As Short = 0
        If bShowMsg Then
            iConfirm = s3GBCode.cMsgBox("Yes", "No", "This will get the latest prices for all Items on the Order and will re-calculate all Pricing Information. Do you wish to proceed?", "Please Confirm", False, False)
        Else
            ' 1 is the value treated as Yes, so a silent call goes straight ahead.
            iConfirm = 1
        End If
        If iConfirm = 1 Then
            If lvItemsPrice.Items.Count > 0 Then
                Dim bError As Boolean = False

                If bError = False Then
                    ' lblCUSTID shows "0" while no customer is chosen; pricing needs both a
                    ' customer and a level-1 type.
                    If lblCUSTID.Text = "0" Then
                        s3GBCode.cMsgBoxOK("Ok", "You must choose a Customer before you can Refresh the Item Prices.", "Customer Error", False, False)
                        bError = True
                    End If
                End If

                If bError = False Then
                    If txtLevel1.Text = "" Then
                        s3GBCode.cMsgBoxOK("Ok", "You must Enter a Level 1 Order Type for this Order before you can Refresh the Item Prices.", "Order Level Error", False, False)
                        bError = True
                    End If
                End If

                If bError = False Then
                    Try
                        ' Called in this order. An exception in any step shows one generic error
                        ' and skips the remaining steps, so the refresh can stop part-way.
                        RefreshItemPrices()
                        GetItemPrices()
                        GetOrderPricing()
                        GetInvoiceTotals()
                        GetOrderItems()
                        UpdateUserModified()
                        GetUserUpdateInfo()
                        ' The change is only logged when change recording is on and the refresh
                        ' was user-initiated.
                        If bRecChanges Then
                            If bShowMsg Then
                                RecChange("Refreshed the Item Pricing.")
                            End If
                        End If
                        If bShowMsg Then s3GBCode.cMsgBoxOK("Ok", "The Item Prices were Refreshed.", "Complete", False, False)
                    Catch ex As Exception
                        s3GBCode.cMsgBoxOK("Ok", "There was an Error Updating the Item Prices.", "Error", False, False)
                    End Try
                End If

            Else
                s3GBCode.cMsgBoxOK("Ok", "There are no Items to Refresh.", "No Items", False, False)
            End If
        End If
    End Sub


End Class
