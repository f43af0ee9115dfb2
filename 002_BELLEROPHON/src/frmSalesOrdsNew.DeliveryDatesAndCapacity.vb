' Works out which scheduled delivery routes and dates can take the current sales order (iOrdNo),
' and reports whether any exist. GetDelDates drives this: it gathers the order's delivery
' coordinates, sales outlet, cut day, build weeks and longest lead time, turns them into an
' earliest date, asks WhichRoutes1 for routes near the coordinates, then queries vans on those
' routes that still have room. Free room is always van capacity minus the count of order lines
' whose stock type has bINCINCAPACITY set. GetDelPostcode sets the form field sOrdTown, which
' GetNorthEast falls back on, so it has to run first. Most helpers swallow errors and return 0, -1
' or an empty string.
Imports System.Drawing.Printing
Imports BELLEROPHON.s3GBCode
Imports System.Data.SqlClient
Imports System.Data.OleDb

Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils

Imports DevExpress.XtraScheduler.Services
Imports DevExpress.XtraScheduler.Native
Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Counts the customer's orders where the customer's retail outlet is named Commercial. Rows
    ''' are grouped per order sales outlet and only the first group's count is read. With no rows,
    ''' MoveFirst throws and the result stays 0.
    ''' </summary>
    Private Function IsFirstComOrder(ByVal CustID As String) As Integer
        Dim iCOUNT As Integer = 0
        Try
            Dim myQry As String = "SELECT COUNT(s3ORDERS.SYSID) AS iCount FROM s3ORDERS INNER JOIN " & _
                                  "s3CUSTOMER ON s3ORDERS.CUSTID = s3CUSTOMER.SYSID INNER JOIN " & _
                                  "s3SALESOUTLETS ON s3CUSTOMER.RETAILOUTLET = s3SALESOUTLETS.SYSID " & _
                                  "WHERE (s3SALESOUTLETS.NAME = 'Commercial') AND (s3ORDERS.CUSTID = " & CustID & ") " & _
                                  "GROUP BY s3ORDERS.SALESOUTLET, s3SALESOUTLETS.NAME"
            Dim rsCount As ADODB.Recordset = GetData2(myQry)
            rsCount.MoveFirst()
            iCOUNT = rsCount.Fields("iCOUNT").Value
            rsCount.Close()
        Catch ex As Exception

        End Try
        Return iCOUNT
    End Function

    ''' <summary>
    ''' Returns NOROUTES, NOCAPACITY or AVAILABLE and leaves the query text in the form field
    ''' sDelDatesSQL. With bCollSet it asks for one row, adds a SHORTDATE column and shows no
    ''' messages or alerts. sCollSetDateFilter goes inside the date parenthesis and myDateFilter
    ''' goes after the capacity test, so each must be empty or start with AND/OR.
    ''' </summary>
    Private Function GetDelDates(Optional ByVal bCollSet As Boolean = False, Optional ByVal myDateFilter As String = "", Optional ByVal sCollSetDateFilter As String = "") As String
        Cursor.Current = Cursors.WaitCursor
        Dim myOORDCapCount As Integer = 0
        ' Capacity units this order needs; each van offered must still have at least this much
        ' free, and LimitDelDates checks the same amount.
        myOORDCapCount = GetCapCountForOrder(myDad, iOrdNo)
        Dim bFirstComOrder As Boolean
        Dim retVAL As String = ""

        'find current delivery date of the order
        Dim cNORTHEAST As NorthEast = GetNorthEast(GetDelPostcode(iOrdNo))

        Dim iSELROUTE As String
        Dim sLIMITSQL As String = ""

        Dim iBUILDDATE, dEARLIESTBUILD, dSELECTDATE As Date
        Dim iSalesOutletID As Integer
        Dim iCutDay As Integer
        Dim iCutWeeks, iCutWeeksNum, iCutWeeksPrev As Short

        'What is the longest time from an order date until it can be scheduled
        Dim iMaxLeadTime As Integer = GetMaxLeadTIme(iOrdNo)
        Dim iProDays As Integer

        'get orders manufacturing sales outlet
        iSalesOutletID = GetSalesOutlet(iOrdNo)
        'find build time from DBVARS
        iProDays = GetBUILDTIME()
        'calculate cut weeks
        iCutDay = GetCUTDAY(iOrdNo)

        ' DayOfWeek runs from Sunday=0 to Saturday=6, so this gives the days until the next cut
        ' day, 1 to 7. With cut day 3 on a Monday (1) it is 2. On a Friday (5) it is -2, so the
        ' build date is 7-2=5 days ahead. When the cut day is today, it is a week ahead.
        iCutWeeksNum = iCutDay - Today.DayOfWeek

        If iCutWeeksNum > 0 Then
            iCutWeeksPrev = iCutWeeksNum
        Else
            iCutWeeksPrev = 7 + iCutWeeksNum
        End If
        '
        iBUILDDATE = Today.AddDays(iCutWeeksPrev)
        dEARLIESTBUILD = iBUILDDATE
        ' Both dates are the same here, so iCutWeeks is 0 and iProDays passes through unchanged
        ' unless it is negative, in which case it becomes 0.
        iCutWeeks = DateDiff(DateInterval.Day, dEARLIESTBUILD, iBUILDDATE, vbSunday, FirstWeekOfYear.Jan1)
        iCutWeeks = iCutWeeks / 7
        Select Case iCutWeeks
            Case Is <= iProDays
                iProDays = iProDays - iCutWeeks
            Case Is > iProDays
                iProDays = 0
        End Select
        dSELECTDATE = iBUILDDATE
        ' Assigning the Double to an Integer rounds, with halves going to even, and two days are
        ' added per five of lead time. A lead of 12 gives 12/5=2.4, then 2, then 4, so 16 days in
        ' all.
        Dim iMaxLeadWeeks As Integer = iMaxLeadTime / 5
        iMaxLeadWeeks = iMaxLeadWeeks * 2
        ' The select date is the build date plus the larger of the build weeks in days and the
        ' padded lead time. Two build weeks (14) against 16 gives 16.
        If iProDays * 7 < iMaxLeadTime + iMaxLeadWeeks Then
            dSELECTDATE = dSELECTDATE.AddDays(iMaxLeadTime + iMaxLeadWeeks)
        Else
            dSELECTDATE = dSELECTDATE.AddDays(iProDays * 7)
        End If
        ' Kept apart from dSELECTDATE because it is the fallback used when IsVelvorix throws.
        Dim dReqDATE As Date = iBUILDDATE.AddDays(iMaxLeadTime + iMaxLeadWeeks)
        'Now sDELDATE should be the greater of dSELECTDATE and dREQDATE
        If dReqDATE > dSELECTDATE Then dSELECTDATE = dReqDATE

        Dim iORDERTYPE As Long = GetID("sLEVEL3", "s3ORDERTYPE", "sORDID=" & iOrdNo.ToString)
        ' Service orders are offered dates from now onward, and an alert keyed SERVORD is raised
        ' asking for the delivery date to be checked.
        If iORDERTYPE.ToString = cnstSERVICE Then
            dSELECTDATE = Now
            GetUserForAlert("SERVORD", myDad, "SO" & iOrdNo.ToString & " is a service order, please check the requested delivery date and amend the actual delivery accordingly.")
        Else
            'GENERAL ORDER ROUTES
        End If

        Try
            ' Runs after the service-order branch, so it can overwrite either outcome.
            If IsVelvorix() Then dSELECTDATE = Now
        Catch ex As Exception
            dSELECTDATE = dReqDATE
        End Try

        ' The result is placed inside IN( ), so it must be a comma-separated list of route SYSIDs.
        iSELROUTE = WhichRoutes1(cNORTHEAST.East, cNORTHEAST.North, dSELECTDATE)

        bFirstComOrder = CheckCustForce(iOrdNo)
        Dim sMyDetailCols As String = ""
        ' 0 matches no route and is the marker later checked for NOROUTES.
        If iSELROUTE = "" Then iSELROUTE = "0"
        ' Clearance 99 or above sees every route. Clearance 9 or above only sees routes whose
        ' rFORCE matches the CheckCustForce result. Anyone lower also loses routes with rHIDE set.
        If myDad.SecClear >= 99 Then
            sLIMITSQL = ""
        Else
            If bFirstComOrder = False Then
                If myDad.SecClear >= 9 Then
                    sLIMITSQL = "(s3DISPROUTES.rFORCE='FALSE') AND"
                Else
                    sLIMITSQL = "(s3DISPROUTES.rHIDE='FALSE') AND (s3DISPROUTES.rFORCE='FALSE') AND"
                End If
            Else
                If myDad.SecClear >= 9 Then
                    sLIMITSQL = "(s3DISPROUTES.rFORCE='TRUE') AND"
                Else
                    sLIMITSQL = "(s3DISPROUTES.rHIDE='FALSE') AND (s3DISPROUTES.rFORCE='TRUE') AND"
                End If
            End If
        End If

        Dim ihowmany As Short
        ' Forced customers get only the first matching date; everyone else gets up to 60.
        If bFirstComOrder = True Then
            ihowmany = 1
        Else
            ihowmany = 60
        End If

        If bCollSet = True Then
            ihowmany = 1
            sMyDetailCols = ",s3DISPSCHEDULEDROUTES.dDATE as [SHORTDATE] "
        End If

        ' LimitDelDates returns either nothing or a clause ending in AND, which can sit directly
        ' before the outlet test.
        sLIMITSQL = sLIMITSQL & LimitDelDates(myOORDCapCount, dSELECTDATE)

        ' The same used-capacity subquery appears three times (Used, Free and the WHERE test) and
        ' again in LimitDelDates, so a change to what counts toward capacity must be made in all
        ' of them. Vans with outlet -1 serve every outlet. The date literal is written MM/dd/yyyy.
        ' Rows come earliest first.
        sDelDatesSQL = "SELECT TOP (" & ihowmany.ToString & ") s3DISPROUTES.SYSID AS ID, LEFT(DATENAME(dw, CONVERT(varchar(20), s3DISPSCHEDULEDROUTES.dDATE, 106)),3) + ' ' + CONVERT(varchar(20), s3DISPSCHEDULEDROUTES.dDATE, 106) as [Date]," & _
                       " s3DISPROUTES.rROUTENAME AS Route, s3DISPVANS.vCAPACITY AS [Capacity]," & _
                       " ISNULL((SELECT     COUNT(s3ORDERSCHEDROUTES.oORDERID) AS QTY FROM         " & _
                       "s3ORDERSCHEDROUTES INNER JOIN s3ORDERDETAIL ON s3ORDERSCHEDROUTES.oORDERID = s3ORDERDETAIL.sORDERID INNER JOIN " & _
                       "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = " & _
                       "s3STOCKTYPES.SYSID WHERE     (s3STOCKTYPES.sTYPECODE IN (SELECT sTYPECODE FROM s3STOCKTYPES WHERE bINCINCAPACITY='True') ) GROUP BY s3ORDERSCHEDROUTES.oSCHEDROUTEID having oSCHEDROUTEID=s3DISPSCHEDULEDROUTES.SYSID),0) as [Used]," & _
                       " s3DISPVANS.vCAPACITY-ISNULL((SELECT     COUNT(s3ORDERSCHEDROUTES.oORDERID) AS QTY FROM         " & _
                       "s3ORDERSCHEDROUTES INNER JOIN s3ORDERDETAIL ON s3ORDERSCHEDROUTES.oORDERID = s3ORDERDETAIL.sORDERID INNER JOIN " & _
                       "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = " & _
                       "s3STOCKTYPES.SYSID WHERE     (s3STOCKTYPES.sTYPECODE IN (SELECT sTYPECODE FROM s3STOCKTYPES WHERE bINCINCAPACITY='True') ) GROUP BY s3ORDERSCHEDROUTES.oSCHEDROUTEID having oSCHEDROUTEID=s3DISPSCHEDULEDROUTES.SYSID),0) AS Free," & _
                       " DATENAME(wk, CONVERT(varchar(20), s3DISPSCHEDULEDROUTES.dDATE, 106)) AS Week, " & _
                       "s3DISPSCHEDULEDROUTES.SYSID AS [ROUTEID] " & sMyDetailCols & _
                       "FROM         s3DISPSCHEDULEDROUTES INNER JOIN s3DISPROUTESCHEDID ON " & _
                       "s3DISPSCHEDULEDROUTES.dROUTEID = s3DISPROUTESCHEDID.SYSID INNER JOIN " & _
                       "s3DISPROUTES ON s3DISPROUTESCHEDID.sSCHEDID = s3DISPROUTES.SYSID INNER JOIN " & _
                       "s3DISPSCHEDVANS ON s3DISPSCHEDULEDROUTES.SYSID = s3DISPSCHEDVANS.vSCHEDROUTEID INNER JOIN " & _
                       "s3DISPVANS ON s3DISPSCHEDVANS.vVANID = s3DISPVANS.SYSID " & _
                       "WHERE  " & sLIMITSQL & " (s3DISPVANS.vOUTLET=" & iSalesOutletID.ToString & " OR s3DISPVANS.vOUTLET=-1) " & _
                       "AND (s3DISPROUTES.SYSID IN( " & iSELROUTE & ")) AND (s3DISPSCHEDULEDROUTES.dDATE >= '" & Format(dSELECTDATE, "MM/dd/yyyy") & "' " & sCollSetDateFilter & _
                       ") AND isnull((SELECT     COUNT(s3ORDERSCHEDROUTES.oORDERID) AS QTY FROM         s3ORDERSCHEDROUTES INNER JOIN " & _
                       "s3ORDERDETAIL ON s3ORDERSCHEDROUTES.oORDERID =  s3ORDERDETAIL.sORDERID INNER JOIN " & _
                       "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM =  s3STOCKDESCRIPTION.sSTOCKID INNER JOIN " & _
                       "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE =  s3STOCKTYPES.SYSID WHERE     (s3STOCKTYPES.sTYPECODE IN (" & _
                       "SELECT sTYPECODE FROM s3STOCKTYPES WHERE bINCINCAPACITY='True') )  GROUP BY s3ORDERSCHEDROUTES.oSCHEDROUTEID having oSCHEDROUTEID=s3DISPSCHEDULEDROUTES.SYSID),0)<=(vCAPACITY-" & myOORDCapCount.ToString & ") " & myDateFilter & _
"ORDER BY s3DISPSCHEDULEDROUTES.dDATE"


        ' Only the row count of this table is used below; the grid rows themselves are not kept.
        Dim sDelDatesDa As New OleDb.OleDbDataAdapter(sDelDatesSQL, myDad.myOleConnection)
        Dim sdelDatesDT As New DataTable("Grid")
        sDelDatesDa.Fill(sdelDatesDT)

        Dim iCAPROWS As Integer = -1
        Try
            If sdelDatesDT.Rows.Count > 0 Then iCAPROWS = 1
        Catch ex As Exception

        End Try

        ' A missing route takes precedence over the row count, so NOROUTES is returned even if
        ' rows came back.
        If iSELROUTE = "0" Then
            retVAL = "NOROUTES"
            If bCollSet = False Then
                cMsgBoxOK("Ok", "There is no route which will fit the order. Contact Customer Services for further Information.", "No Route", False, False)

                Dim myNoRoutes As ADODB.Recordset = New ADODB.Recordset
                myNoRoutes = GetUsersForAlert("NOROUTE")
                ' The loop runs only when the recordset reports a positive count; each NOROUTE
                ' user gets an alert naming the order and the current user.
                If myNoRoutes.RecordCount > 0 Then
                    myNoRoutes.MoveFirst()
                    Do While Not myNoRoutes.EOF
                        SystemALERT(myDad, CLng(myNoRoutes.Fields("sUSERID").Value.ToString), myDad.lbluser.Text & " requested a delivery date for Sales Order (SO" & iOrdNo & ") but there is no route in the area. Please check.")
                        myNoRoutes.MoveNext()
                    Loop
                End If

                Try
                    myNoRoutes.Close()
                Catch ex As Exception

                End Try
            End If
        Else
            ' Routes exist but no scheduled van on them has enough free capacity from the select
            ' date onward.
            If iCAPROWS < 0 Then
                retVAL = "NOCAPACITY"
                If bCollSet = False Then cMsgBoxOK("Ok", "There are no Assigned Vans to Scheduled Routes available or No Scheduled Routes with Capacity, however there is a route. Please contact Customer Services.", "Route Problem", False, False)
            Else
                retVAL = "AVAILABLE"
            End If
        End If
        Cursor.Current = Cursors.Default
        Return retVAL
    End Function

    ''' <summary>
    ''' Only for customer types with bLIMITDELDATES set: finds the latest-numbered scheduled route
    ''' on or after dEarliestDate that already carries an order for the same delivery address. It
    ''' returns a clause pinning the search to that route if its van still has room for this order,
    ''' otherwise an empty string. Any error also gives an empty string.
    ''' </summary>
    Private Function LimitDelDates(ByVal myOrdCapCount As Integer, ByVal dEarliestDate As DateTime) As String
        Dim retSTR As String = ""
        Dim iFreeSpace As Integer
        Dim ADDID As Long
        Dim rsLimit As ADODB.Recordset
        Try
            ' Quotes in the customer type code are doubled so the literal stays intact.
            If GetBool("bLIMITDELDATES", "s3CUSTOMERTYPES", "CODE='" & Replace(lblCustType.Text, "'", "''") & "'", myDad) = True Then
                ADDID = GetID("DELADDID", "s3ORDERS", "SYSID=" & iOrdNo)
                Dim sQURY As String = ""
                rsLimit = New ADODB.Recordset
                iFreeSpace = 0
                sQURY = sQURY & "SELECT TOP (1) ISNULL(s3DISPSCHEDULEDROUTES.SYSID, 0) AS ROUTEID, ISNULL(s3DISPVANS.vCAPACITY,0) AS VANCAP, ISNULL "
                sQURY = sQURY & "((SELECT COUNT(s3ORDERSCHEDROUTES.oORDERID) AS QTY "
                sQURY = sQURY & "FROM s3ORDERSCHEDROUTES INNER JOIN "
                sQURY = sQURY & "s3ORDERDETAIL ON s3ORDERSCHEDROUTES.oORDERID = s3ORDERDETAIL.sORDERID INNER JOIN "
                sQURY = sQURY & "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN "
                sQURY = sQURY & "s3STOCKTYPES AS s3STOCKTYPES_1 ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES_1.SYSID "
                sQURY = sQURY & "WHERE (s3STOCKTYPES_1.sTYPECODE IN "
                sQURY = sQURY & "(SELECT sTYPECODE "
                sQURY = sQURY & "FROM s3STOCKTYPES AS s3STOCKTYPES "
                sQURY = sQURY & "WHERE (bINCINCAPACITY = 'True'))) "
                sQURY = sQURY & "GROUP BY s3ORDERSCHEDROUTES.oSCHEDROUTEID "
                sQURY = sQURY & "HAVING (s3ORDERSCHEDROUTES.oSCHEDROUTEID = s3DISPSCHEDULEDROUTES.SYSID)), 0) AS USED "
                ' The outer-join chain starts from order route bookings; the WHERE on DELADDID and
                ' dDATE keeps only bookings for this address with a scheduled date.
                sQURY = sQURY & "FROM s3DISPVANS RIGHT OUTER JOIN "
                sQURY = sQURY & "s3DISPSCHEDVANS ON s3DISPVANS.SYSID = s3DISPSCHEDVANS.vVANID RIGHT OUTER JOIN "
                sQURY = sQURY & "s3DISPSCHEDULEDROUTES ON s3DISPSCHEDVANS.vSCHEDROUTEID = s3DISPSCHEDULEDROUTES.SYSID RIGHT OUTER JOIN "
                sQURY = sQURY & "s3ORDERS RIGHT OUTER JOIN "
                sQURY = sQURY & "s3ORDERSCHEDROUTES AS s3ORDERSCHEDROUTES_1 ON s3ORDERS.SYSID = s3ORDERSCHEDROUTES_1.oORDERID ON "
                sQURY = sQURY & "s3DISPSCHEDULEDROUTES.SYSID = s3ORDERSCHEDROUTES_1.oSCHEDROUTEID "
                sQURY = sQURY & "WHERE (s3ORDERS.DELADDID = " & ADDID.ToString & ") AND (s3DISPSCHEDULEDROUTES.dDATE>='" & Format(dEarliestDate, "MM/dd/yyyy") & "') ORDER BY ROUTEID DESC"
                ' Cursor type 1 is a keyset cursor, which lets RecordCount report a real count.
                rsLimit.Open(sQURY, myDad.myConnection, 1, -1)
                If rsLimit.RecordCount > 0 Then
                    If rsLimit.Fields("ROUTEID").Value <> 0 Then
                        ' Van capacity 20 with 17 used leaves 3, so an order needing 2 is pinned
                        ' to that route, while one needing 4 gets no restriction.
                        iFreeSpace = rsLimit.Fields("VANCAP").Value - rsLimit.Fields("USED").Value
                        If iFreeSpace >= myOrdCapCount Then retSTR = " (s3DISPSCHEDULEDROUTES.SYSID=" & rsLimit.Fields("ROUTEID").Value.ToString & ") AND "
                    End If
                End If
                rsLimit.Close()
            End If
        Catch ex As Exception

        End Try

        Return retSTR

    End Function

    ''' <summary>
    ''' Returns grid north and east for the delivery postcode, matched as a prefix. If the postcode
    ''' matches nothing, or the match has a zero coordinate, it retries with the town in sOrdTown,
    ''' taking the lowest postcode for that town. It returns 0,0 if neither lookup finds anything.
    ''' </summary>
    Private Function GetNorthEast(ByVal sPostCode As String) As NorthEast
        Dim rsNorthEast As New ADODB.Recordset
        Dim cNORTHEAST As New NorthEast
        cNORTHEAST.East = 0
        cNORTHEAST.North = 0
        ' The postcode is trimmed and given a trailing %, so an empty postcode becomes % and
        ' matches any row.
        Dim sQURY As String = "SELECT TOP 1 * FROM s3UKPOST WHERE PCD LIKE ?"
        rsNorthEast.Open(UkPostCommand(sQURY, Trim(sPostCode) & "%"), , 1, -1)
        If rsNorthEast.RecordCount > 0 Then
            cNORTHEAST.North = FixNullInt(rsNorthEast.Fields("GRN").Value)
            cNORTHEAST.East = FixNullInt(rsNorthEast.Fields("GRE").Value)
            If cNORTHEAST.North = 0 Or cNORTHEAST.East = 0 Then
                ' The recordset is closed before reopening it with the town query; the final close
                ' below is wrapped because the recordset may already be closed.
                rsNorthEast.Close()
                sQURY = "SELECT TOP 1 * FROM s3UKPOST WHERE TWN LIKE ? ORDER BY PCD"
                rsNorthEast.Open(UkPostCommand(sQURY, Trim(sOrdTown) & "%"), , 1, -1)
                If rsNorthEast.RecordCount > 0 Then
                    cNORTHEAST.North = FixNullInt(rsNorthEast.Fields("GRN").Value)
                    cNORTHEAST.East = FixNullInt(rsNorthEast.Fields("GRE").Value)
                End If

            End If
        Else
            rsNorthEast.Close()
            sQURY = "SELECT TOP 1 * FROM s3UKPOST WHERE TWN LIKE ? ORDER BY PCD"
            rsNorthEast.Open(UkPostCommand(sQURY, Trim(sOrdTown) & "%"), , 1, -1)
            If rsNorthEast.RecordCount > 0 Then
                cNORTHEAST.North = FixNullInt(rsNorthEast.Fields("GRN").Value)
                cNORTHEAST.East = FixNullInt(rsNorthEast.Fields("GRE").Value)
            End If
        End If

        Try
            rsNorthEast.Close()
        Catch ex As Exception

        End Try
        Return cNORTHEAST
    End Function

    ''' <summary>
    ''' Binds the single ? placeholder to one varchar input of up to 255 characters. The command is
    ''' returned unexecuted, and Recordset.Open runs it on the command's own connection.
    ''' </summary>
    Private Function UkPostCommand(ByVal sSQL As String, ByVal sValue As String) As ADODB.Command
        Dim myCmd As New ADODB.Command
        myCmd.ActiveConnection = myDad.myConnection
        myCmd.CommandText = sSQL
        myCmd.Parameters.Append(myCmd.CreateParameter("pVALUE", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, sValue))
        Return myCmd
    End Function

    ''' <summary>
    ''' Reads the postcode and ADDRESS4 of the order's delivery address and stores the latter in
    ''' sOrdTown. The field is cleared first so a town from an earlier order is never reused. A
    ''' failure leaves whatever had been read before it.
    ''' </summary>
    Private Function GetDelPostcode(ByVal cONO As String) As String
        Dim sRET As String = ""
        sOrdTown = ""
        Try
            Dim PostCodeRS As ADODB.Recordset = GetData("s3CUSTOMERADDRESSES RIGHT OUTER JOIN s3ORDERS ON s3CUSTOMERADDRESSES.SYSID = s3ORDERS.DELADDID", "POSTCODE", "s3ORDERS.SYSID=" & cONO & " AND s3CUSTOMERADDRESSES.DELIVERY='Y'")
            PostCodeRS.MoveFirst()
            sRET = PostCodeRS.Fields("POSTCODE").Value.ToString
            PostCodeRS.Close()

            Dim OrdTownRS As ADODB.Recordset = GetData("s3CUSTOMERADDRESSES RIGHT OUTER JOIN s3ORDERS ON s3CUSTOMERADDRESSES.SYSID = s3ORDERS.DELADDID", "ADDRESS4", "s3ORDERS.SYSID=" & cONO & " AND s3CUSTOMERADDRESSES.DELIVERY='Y'")
            OrdTownRS.MoveFirst()
            sOrdTown = OrdTownRS.Fields("ADDRESS4").Value.ToString
            OrdTownRS.Close()
        Catch ex As Exception

        End Try
        Return sRET
    End Function

    ''' <summary>
    ''' Returns the largest supplier lead time, in days, over the order's items and over
    ''' bill-of-materials children of those items in the same range. It returns -1 when neither
    ''' query yields a row.
    ''' </summary>
    Private Function GetMaxLeadTIme(ByVal sORDER As String) As Integer
        Dim myRs As ADODB.Recordset
        Dim sQURY As String
        Dim sQURY2 As String
        Dim iMAXLEAD As Integer = -1
        'FIND MAX LEAD TIME IN DAYS FOR ALL ITEMS IN ORDER
        sQURY = "SELECT TOP 1 s3STOCKSUPPLIERS.sLEADTIME FROM         s3ORDERDETAIL INNER JOIN" & _
                " s3STOCKRANGECOSTING ON s3ORDERDETAIL.sITEM = s3STOCKRANGECOSTING.sSTOCKID " & _
                "AND  s3ORDERDETAIL.sRANGE = s3STOCKRANGECOSTING.sRANGEID " & _
                "INNER JOIN s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = " & _
                "s3STOCKSUPPLIERS.sRANGECOSTID WHERE(s3ORDERDETAIL.sORDERID = " & sORDER.ToString & ") ORDER BY s3STOCKSUPPLIERS.sLEADTIME DESC"
        ' Matches range costings by range and by BOM child stock, not by the ordered item itself.
        sQURY2 = "SELECT  TOP 1 s3STOCKSUPPLIERS.sLEADTIME FROM s3ORDERDETAIL INNER JOIN " & _
            "s3STOCKRANGECOSTING ON s3ORDERDETAIL.sRANGE = s3STOCKRANGECOSTING.sRANGEID " & _
                    "INNER JOIN s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID " & _
                           "INNER JOIN s3BILLOFMATERIALS ON s3STOCKRANGECOSTING.sSTOCKID = s3BILLOFMATERIALS.bCHILD " & _
                                      "AND  s3ORDERDETAIL.sITEM = s3BILLOFMATERIALS.bSTOCKID WHERE(s3ORDERDETAIL.sORDERID = " & sORDER.ToString & ") ORDER BY s3STOCKSUPPLIERS.sLEADTIME DESC"

        myRs = GetData2(sQURY)
        Try

            myRs.MoveFirst()
            iMAXLEAD = myRs.Fields("sLEADTIME").Value
        Catch ex As Exception

        End Try

        myRs.Close()

        Dim iBOMLEAD As Integer = -1
        myRs = GetData2(sQURY2)
        Try

            myRs.MoveFirst()
            iBOMLEAD = myRs.Fields("sLEADTIME").Value
        Catch ex As Exception

        End Try

        myRs.Close()


        If iBOMLEAD > iMAXLEAD Then iMAXLEAD = iBOMLEAD

        Return iMAXLEAD
    End Function

    ''' <summary>
    ''' WEEKSTOPULL in row 2 of s3GBDBVARS holds build time in weeks; GetDelDates multiplies it by
    ''' 7.
    ''' </summary>
    Private Function GetBUILDTIME() As Integer
        Dim sQURY As String = ""
        'GET WEEKS TO PULL FROM DBVARS
        Try
            Dim myRs As ADODB.Recordset = GetData("s3GBDBVARS", "WEEKSTOPULL", "iROW=2")
            myRs.MoveFirst()
            sQURY = myRs.Fields("WEEKSTOPULL").Value.ToString

            myRs.Close()
        Catch ex As Exception

        End Try

        ' Val gives 0 for an empty or non-numeric value, including when the read failed.
        Return CInt(Val(sQURY))

    End Function

    ''' <summary>
    ''' Returns the latest cut-plan DAYOFWEEK across the colours in the order's sCARCASS fields, or
    ''' 0 when nothing is found. An error stops the scan and returns the largest day found so far.
    ''' </summary>
    Private Function GetCUTDAY(ByVal sORDER As String) As Integer
        Dim iDAYNO As Integer = 0
        Try
            'IS THERE ANY RECENT CUTS THAT CAN BE ADDED TO THE QUERY
            Dim myRs As ADODB.Recordset = GetData("s3ORDERDETAIL", "*", "sORDERID=" & sORDER)
            myRs.MoveFirst()
            Do While Not myRs.EOF
                Dim myCUTDATES As ADODB.Recordset = GetData("s3CUTPLAN", "*", "COLOUR=" & myRs.Fields("sCARCASS").Value.ToString)
                If Not myCUTDATES.EOF Then myCUTDATES.MoveFirst()
                Do While Not myCUTDATES.EOF
                    ' The string field is compared with the Integer by converting it to a number,
                    ' so the comparison is numeric rather than text ordering.
                    If myCUTDATES.Fields("DAYOFWEEK").Value.ToString > iDAYNO Then iDAYNO = myCUTDATES.Fields("DAYOFWEEK").Value.ToString
                    myCUTDATES.MoveNext()
                Loop
                myCUTDATES.Close()

                myRs.MoveNext()
            Loop
            myRs.Close()
        Catch ex As Exception

        End Try

        Return iDAYNO

    End Function

    ''' <summary>
    ''' Order's SALESOUTLET via a parameterised scalar query; -1 on error.
    ''' </summary>
    Private Function GetSalesOutlet(ByVal iOrdNo As String) As Long
        Dim retSTR As Long = -1
        Try
            Dim sOUTLETSQL As String = "SELECT SALESOUTLET FROM s3ORDERS WHERE SYSID = ?"
            Dim myCom As OleDb.OleDbCommand = New OleDb.OleDbCommand

            myCom.Connection = myDad.myOleConnection

            myCom.CommandText = sOUTLETSQL
            myCom.Parameters.AddWithValue("@SYSID", iOrdNo)
            ' No matching row gives Nothing, which converts to 0 rather than -1.
            retSTR = myCom.ExecuteScalar()
        Catch ex As Exception

        End Try
        Return retSTR
    End Function

    ''' <summary>
    ''' Starting from myDate, steps forward a week at a time until the Monday-to-Sunday week's
    ''' booked capacity lines plus myOrdUnits fit within GetFullCap. It returns myDate moved by
    ''' whole weeks.
    ''' </summary>
    Private Function CheckCapacity(ByVal myDate As DateTime, ByVal myOrdUnits As Integer) As DateTime
        Dim myNEwDate As DateTime = myDate
        Dim iWeekDates As Short

        ' Moves back to the Monday of myDate's week; a Sunday (0) goes back six days.
        Select Case myDate.DayOfWeek
            Case 1
                iWeekDates = 0
            Case 2
                iWeekDates = -1
            Case 3
                iWeekDates = -2
            Case 4
                iWeekDates = -3
            Case 5
                iWeekDates = -4
            Case 6
                iWeekDates = -5
            Case 0
                iWeekDates = -6
        End Select
        Dim dWeekStart As DateTime = myDate.AddDays(iWeekDates)
        Dim dWeekEnd As DateTime = dWeekStart.AddDays(6)
        myNEwDate = myDate
        Dim bFOUND As Boolean = False
        Do While bFOUND = False

            'THESE ARE THE DATES OF THE WEEK OF MYNEWDATE
            'NOW NEED TO WORK OUT THE CAPACITY VARIABLES

            Dim myCapSQL As String = "SELECT COUNT(s3ORDERDETAIL.SYSID) from " & _
            "s3ORDERDETAIL INNER JOIN s3ORDERINFO on s3ORDERDETAIL.sORDERID=s3ORDERINFO.sORDERID " & _
            "INNER JOIN s3STOCKDESCRIPTION ON s3STOCKDESCRIPTION.SSTOCKID=s3ORDERDETAIL.sITEM " & _
            "WHERE (sACTDATE>='" & Format(dWeekStart, "MM/dd/yyyy") & "' AND sACTDATE<='" & Format(dWeekEnd, "MM/dd/yyyy 23:59:59") & "' )" & _
            " and  s3STOCKDESCRIPTION.sSTOCKTYPE IN (SELECT SYSID from s3STOCKTYPES WHERE bINCINCAPACITY='True')"
            Dim myCOM As OleDb.OleDbCommand = New OleDb.OleDbCommand
            Dim iCount As Integer
            myCOM.Connection = myDad.myOleConnection

            myCOM.CommandText = myCapSQL

            iCount = myCOM.ExecuteScalar()
            ' A week with no booked lines is always accepted, even when the order alone exceeds
            ' capacity, so the search stops there at the latest. With capacity 100, 95 booked and
            ' an order of 8, 103 exceeds 100 and the next week is tried.
            If iCount > 0 AndAlso iCount + myOrdUnits > GetFullCap() Then

                myNEwDate = myNEwDate.AddDays(7)
                dWeekStart = dWeekStart.AddDays(7)
                dWeekEnd = dWeekEnd.AddDays(7)

            Else
                bFOUND = True
            End If
        Loop

        Return myNEwDate

    End Function


    ''' <summary>
    ''' Weekly capacity limit, read from WEEKSTOPULL in row 3 of s3GBDBVARS; it is queried again on
    ''' every loop pass of CheckCapacity.
    ''' </summary>
    Private Function GetFullCap() As Integer
        Dim sCAP As String
        sCAP = "SELECT WEEKSTOPULL from s3GBDBVARS WHERE iROW=3"
        Dim myCOM As OleDb.OleDbCommand = New OleDb.OleDbCommand

        myCOM.Connection = myDad.myOleConnection
        myCOM.CommandText = sCAP
        Return CInt(myCOM.ExecuteScalar())
    End Function

End Class
