' Filters keystrokes in several charge text boxes so they accept only numbers, and works out which
' delivery dates can be offered for the current sales order. GetDelDates drives the date side. It
' gathers lead time, build time, cut-off day, outlet and the delivery postcode's coordinates, and
' derives an earliest date. CheckCapacity then pushes that date forward until the production week
' has room. Route lookup, CheckCustForce, LimitDelDates and the user's security level narrow a
' query of scheduled route runs, and the runs with spare van space are listed in lvAvailDates.
' Every query uses the order number iOrdNo and the connections held by myDad.
Imports System.Data.OleDb
Imports System.Math
Imports ADODB
Imports System.Drawing.Image
Imports System.Drawing.Imaging
Imports DevExpress.XtraCharts

Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

#Region "start up code "
    Friend WithEvents txtFloorFit As System.Windows.Forms.TextBox
    Friend WithEvents txtTileFit As System.Windows.Forms.TextBox

#End Region

#Region " Code from frmSales3g copied here "


    ''' <summary>
    ''' Returns True when the key must be rejected, because callers copy the result into e.Handled.
    ''' Digits and backspace pass. A '.' or '-' passes only while myText does not already contain
    ''' one. Any other character is blocked. Example: with text "12.5", typing '.' returns True and
    ''' is discarded, while typing '7' returns False.
    ''' </summary>
    Private Function AllowNumOrDecimalPoint(ByVal myChar As Char, _
    ByVal myText As TextBox) As Boolean
        Dim i As Integer

        If Char.IsNumber(myChar) Then
            AllowNumOrDecimalPoint = False
        Else
            ' Backspace matches none of the branches below, so the result stays at its default
            ' False and the key is allowed.
            If (Asc(myChar) <> 8) And (Asc(myChar) <> 46) And (Asc(myChar) <> 45) Then
                'not '.', '-', backspace or number: not allowable
                AllowNumOrDecimalPoint = True
            ElseIf Asc(myChar) = 46 Then
                ' is '.'
                i = InStr(1, myText.Text, ".")
                ' InStr is 1-based and returns 0 when the character is absent, so any existing
                ' point blocks a second one.
                If i >= 1 Then
                    AllowNumOrDecimalPoint = True
                End If
            ElseIf Asc(myChar) = 45 Then
                ' is '-'
                i = InStr(1, myText.Text, "-")
                If i >= 1 Then
                    AllowNumOrDecimalPoint = True
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Each KeyPress handler passes its own box to AllowNumOrDecimalPoint and sets e.Handled to
    ''' discard the key when the result is True.
    ''' </summary>
    Private Sub txtFurn_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFurn.KeyPress
        Dim iPass As Boolean
        iPass = AllowNumOrDecimalPoint(e.KeyChar, txtFurn)
        If iPass = True Then e.Handled = True
    End Sub


    Private Sub txtFurn_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFurn.TextChanged

    End Sub


    Private Sub txtAppl_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVATAppl.KeyPress
        Dim iPass As Boolean
        iPass = AllowNumOrDecimalPoint(e.KeyChar, txtVATAppl)
        If iPass = True Then e.Handled = True
    End Sub


    Private Sub txtTile_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTile.KeyPress
        Dim iPass As Boolean
        iPass = AllowNumOrDecimalPoint(e.KeyChar, txtTile)
        If iPass = True Then e.Handled = True
    End Sub

    Private Sub txtTile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTile.TextChanged

    End Sub

    Private Sub txtFit_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFit.KeyPress
        Dim iPass As Boolean
        iPass = AllowNumOrDecimalPoint(e.KeyChar, txtFit)
        If iPass = True Then e.Handled = True
    End Sub


    Private Sub txtFit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFit.TextChanged

    End Sub


    Private Sub txtFloor_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFloor.KeyPress
        Dim iPass As Boolean
        iPass = AllowNumOrDecimalPoint(e.KeyChar, txtFloor)
        If iPass = True Then e.Handled = True
    End Sub


    Private Sub txtFloor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFloor.TextChanged

    End Sub

    Private Sub txtEnv_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEnv.KeyPress
        Dim iPass As Boolean
        iPass = AllowNumOrDecimalPoint(e.KeyChar, txtEnv)
        If iPass = True Then e.Handled = True
    End Sub


    Private Sub txtEnv_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEnv.TextChanged

    End Sub


    Private Sub txtTileFit_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim iPass As Boolean
        iPass = AllowNumOrDecimalPoint(e.KeyChar, txtTileFit)
        If iPass = True Then e.Handled = True
    End Sub


    Private Sub txtTileFit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub txtFloorFit_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim iPass As Boolean
        iPass = AllowNumOrDecimalPoint(e.KeyChar, txtFloorFit)
        If iPass = True Then e.Handled = True
    End Sub

    Private Sub txtFloorFit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtPartP_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPartP.KeyPress
        Dim iPass As Boolean
        iPass = AllowNumOrDecimalPoint(e.KeyChar, txtPartP)
        If iPass = True Then e.Handled = True
    End Sub

    Private Sub txtPartP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartP.TextChanged

    End Sub

    Private Sub txtCarri_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCarri.KeyPress
        Dim iPass As Boolean
        iPass = AllowNumOrDecimalPoint(e.KeyChar, txtCarri)
        If iPass = True Then e.Handled = True
    End Sub

    Private Sub txtCarri_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCarri.LostFocus


    End Sub

    Private Sub txtCarri_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCarri.TextChanged

    End Sub

    Private Sub txtLoad_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLoad.KeyPress
        Dim iPass As Boolean
        iPass = AllowNumOrDecimalPoint(e.KeyChar, txtLoad)
        If iPass = True Then e.Handled = True
    End Sub

    Private Sub txtLoad_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLoad.TextChanged

    End Sub

    Private Sub txtCover_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCover.KeyPress
        Dim iPass As Boolean
        iPass = AllowNumOrDecimalPoint(e.KeyChar, txtCover)
        If iPass = True Then e.Handled = True
    End Sub


#End Region
#Region " This part to display delivery dates "

    ''' <summary>
    ''' Reads the weekly limit that CheckCapacity compares against, from the WEEKSTOPULL column of
    ''' the settings row whose iROW is 3. The scalar is converted to Integer implicitly.
    ''' </summary>
    Private Function GetFullCap() As Integer
        Dim mySQL As String
        mySQL = "SELECT WEEKSTOPULL from s3GBDBVARS WHERE iROW=3"
        Dim myComm As New OleDbCommand
        myComm.Connection = myDad.myOleConnection
        myComm.CommandText = mySQL
        GetFullCap = myComm.ExecuteScalar
    End Function

    ''' <summary>
    ''' Moves myDate forward one whole week at a time, keeping the same weekday, until the
    ''' Monday-to-Sunday week containing it can take myOrdUnits more units. Example: a Wednesday
    ''' with 45 counted lines that week, 10 units ordered and a limit of 50 gives 55 &gt; 50, so the
    ''' next Wednesday is tested.
    ''' </summary>
    Private Function CheckCapacity(ByVal myDate As Date, ByVal myOrdUnits As Integer) As Date
        Dim myWeekStart As Date
        Dim myMaxDate As Date
        CheckCapacity = myDate
        Dim iModi As Short
        ' iModi is the offset back to Monday, so myWeekStart is that week's Monday and myMaxDate
        ' is its Sunday.
        Select Case myDate.DayOfWeek
            Case DayOfWeek.Monday
                iModi = 0
            Case DayOfWeek.Tuesday
                iModi = -1
            Case DayOfWeek.Wednesday
                iModi = -2
            Case DayOfWeek.Thursday
                iModi = -3
            Case DayOfWeek.Friday
                iModi = -4
            Case DayOfWeek.Saturday
                iModi = -5
            Case DayOfWeek.Sunday
                iModi = -6
        End Select
        myWeekStart = myDate.AddDays(iModi)
        myMaxDate = myWeekStart.AddDays(6)
        CheckCapacity = myDate
        Dim iPoint As Boolean = False
        Do Until iPoint = True
            Dim iNumOrders As Integer
            Dim myCom As New System.Data.OleDb.OleDbCommand
            ' Counts order lines whose sACTDATE falls inside the week and whose stock type has
            ' code '1'. The end bound carries 23:59:59 so lines timed during Sunday still count.
            ' Dates are written month first into the SQL text.
            Dim mySQL() As String = {"SELECT COUNT(s3ORDERDETAIL.SYSID) from s3ORDERDETAIL INNER JOIN s3ORDERINFO on s3ORDERDETAIL.sORDERID=s3ORDERINFO.sORDERID INNER JOIN s3STOCKDESCRIPTION ON s3STOCKDESCRIPTION.SSTOCKID=s3ORDERDETAIL.sITEM WHERE (sACTDATE>='", Format(myWeekStart, "MM/dd/yyyy"), "' AND sACTDATE<='", Format(myMaxDate, "MM/dd/yyyy 23:59:59"), "' ) and  s3STOCKDESCRIPTION.sSTOCKTYPE=(SELECT SYSID from s3STOCKTYPES WHERE sTYPECODE='1')"}
            myCom.Connection = myDad.myOleConnection
            myCom.CommandText = String.Concat(mySQL)
            iNumOrders = myCom.ExecuteScalar
            ' A week with no counted lines is accepted whatever myOrdUnits is, so an order larger
            ' than the limit still stops at the first empty week. GetFullCap is re-read on every
            ' pass.
            If iNumOrders > 0 AndAlso (iNumOrders + myOrdUnits) > GetFullCap() Then
                CheckCapacity = CheckCapacity.AddDays(7)
                myWeekStart = myWeekStart.AddDays(7)
                myMaxDate = myMaxDate.AddDays(7)
            Else
                iPoint = True
            End If
        Loop

    End Function

    ''' <summary>
    ''' Looks up the FORCEROUTE flag of the customer on order iOrdNo. If no row is found, the empty
    ''' scalar converts to False. Any error, such as a null flag that cannot convert to Boolean, is
    ''' swallowed and also gives False.
    ''' </summary>
    Private Function CheckCustForce(ByVal iOrdNo As String) As Boolean
        Dim iVal As Boolean
        iVal = False
        Dim cCom As OleDbCommand
        Dim mySQL As String
        Try
            mySQL = "SELECT s3CUSTOMER.FORCEROUTE FROM s3CUSTOMER INNER JOIN s3ORDERS ON s3CUSTOMER.SYSID = s3ORDERS.CUSTID WHERE(s3ORDERS.SYSID = ?)"
            cCom = New OleDbCommand
            cCom.Connection = myDad.myOleConnection
            cCom.CommandText = mySQL
            cCom.Parameters.AddWithValue("@SYSID", iOrdNo)
            iVal = cCom.ExecuteScalar()
        Catch ex As Exception

        End Try
        Return iVal
    End Function
    ''' <summary>
    ''' Returns the order's SALESOUTLET, or -1 if the lookup throws. GetDelDates matches this value
    ''' against each van's vOUTLET, and vans with vOUTLET -1 are accepted for any outlet.
    ''' </summary>
    Private Function GetSalesOutlet(ByVal iOrdNo As String) As Long
        Dim lVal As Long
        lVal = -1
        Dim cCom As OleDbCommand
        Dim mySQL As String
        Try
            mySQL = "SELECT SALESOUTLET FROM s3ORDERS WHERE SYSID = ?"
            cCom = New OleDbCommand
            cCom.Connection = myDad.myOleConnection
            cCom.CommandText = mySQL
            cCom.Parameters.AddWithValue("@SYSID", iOrdNo)
            lVal = cCom.ExecuteScalar()
        Catch ex As Exception

        End Try
        Return lVal
    End Function
    ''' <summary>
    ''' Fills lvAvailDates with the scheduled route runs the order can go on and returns "NOROUTES",
    ''' "NOCAPACITY" or "AVAILABLE". The earliest date is the next cut-off day plus the longer of
    ''' build time and lead time, moved on by CheckCapacity. It is reset to now for service orders,
    ''' overrides and IsHepplewhite.
    ''' </summary>
    Private Function GetDelDates() As String
        Cursor.Current = Cursors.WaitCursor
        Dim iOrders As Integer = 0
        ' iOrders is the order's unit count. It is used both in the weekly capacity test and as
        ' the space a van must still have free.
        iOrders = GetUnitCount(myDad, iOrdNo)
        Dim goodRoutes As String
        Dim myReturnVals As String = ""

        lvAvailDates.Items.Clear()
        'get the northing and easting for the deliveryaddress
        Dim gbp As NorthEast = GetNorthEast(GetDelPostcode(iOrdNo))
        'lead time
        Dim iLeadTime As Integer = GetMaxLeadTIme(iOrdNo)
        'order outlet
        Dim iOutlet As Integer = GetSalesOutlet(iOrdNo)
        'build time
        Dim iBuildtime As Integer = GetBUILDTIME()
        'cutoff day
        Dim iCutDay As Integer = GetCUTDAY(iOrdNo)
        'Get the current date and time
        Dim myNow As Date = Now()
        Dim iMachine As String = "1"
        Dim myComm As New OleDbCommand

        Dim mySQL As String = ""
        mySQL = ""
        mySQL = mySQL & " SELECT  TOP 1 sSYSMACHINES, sMNAME , sSTARTDATE , sENDDATE , sREASON ,sTYPE  FROM "
        mySQL = mySQL & " agMACHINES "
        mySQL = mySQL & " INNER JOIN  agMACHINEGROUPS ON agMACHINES.sGROUPID = agMACHINEGROUPS.sSYSMACHINEGROUPS "

        mySQL = mySQL & " INNER JOIN  agMACHINEDOWNTIME ON agMACHINES.sSYSMACHINES = agMACHINEDOWNTIME.sMACHINEID "
        mySQL = mySQL & " WHERE ('" & Format(myNow, "MM/dd/yyyy HH:mm:ss") & "'" & " > sSTARTDATE) AND " & " ('" & Format(myNow, "MM/dd/yyyy HH:mm:ss")
        mySQL = mySQL & "' < sENDDATE ) AND (sTYPE = 'DOWN') AND (sSYSMACHINES = '" + iMachine.ToString() + "') "

        myComm.Connection = myDad.myOleConnection
        myComm.CommandText = mySQL
        Try
            Dim myChecker As Integer
            myChecker = myComm.ExecuteScalar

        Catch ex As Exception

        End Try


        Dim subtract As Short
        Dim addDays As Short
        Dim toDate As Date
        Dim firstDate As Date
        Dim differ As Short
        Dim weeks As Short
        Dim latest As Date
        ' DayOfWeek counts Sunday as 0, so toDate is the next cut-off weekday strictly after
        ' today. Example: cut day 5 on a Wednesday (3) adds 2 days. On a Friday the difference is
        ' 0, so 7 are added. On a Saturday, -1 becomes 6.
        subtract = iCutDay - Today.DayOfWeek
        If subtract > 0 Then
            addDays = subtract
        Else
            addDays = 7 + subtract
        End If
        toDate = Today.AddDays(addDays)
        'work out all days into date variables (dt stands for diff date)
        firstDate = toDate
        ' Because firstDate is set equal to toDate, differ and weeks are 0 here. The Select below
        ' therefore keeps a non-negative build time and turns a negative one into 0.
        differ = DateDiff(DateInterval.Day, firstDate, toDate)
        weeks = differ / 7

        Select Case weeks
            Case Is <= iBuildtime
                iBuildtime = iBuildtime - weeks 'how many weeks lead off?
            Case Is > iBuildtime
                iBuildtime = 0
        End Select
        'Latest date
        latest = toDate
        ' Adds two weekend days for every five lead-time days. The / gives a Double that is
        ' rounded when stored in the Integer. Example: a lead time of 12 gives 2.4, rounded to 2,
        ' so 4 days are added for a 16-day span. A lead time of 13 gives 2.6, rounded to 3, adding
        ' 6.
        Dim iConst As Integer = iLeadTime / 5
        iConst = iConst * 2
        'remove weeknding days
        If (iBuildtime * 7) < iLeadTime + iConst Then
            'add leadtime
            'workout number of days for a lead time
            latest = latest.AddDays(iLeadTime + iConst)
        Else
            ' Reached when the build weeks in days are at least the padded lead time, so the later
            ' of the two is always used. Example: 3 build weeks (21 days) beat a 16-day lead span,
            ' giving toDate plus 21.
            latest = latest.AddDays(iBuildtime * 7)
        End If
        ' Pushes the date forward in whole weeks until production capacity allows the order.
        ' iNewLate keeps this result so the Catch below can fall back to it.
        latest = CheckCapacity(latest, iOrders)
        Dim iNewLate As Date
        iNewLate = latest
        Dim sPoint As String = ""
        If iNewLate > latest Then
            latest = iNewLate
        End If
        Dim lsTYPE As Long = GetID("sLEVEL3", "s3ORDERTYPE", "sORDID=" + iOrdNo.ToString)
        ' Service orders skip the lead-time date entirely. They start from now, and the users set
        ' up for SERVORD alerts are asked to check the requested date.
        If lsTYPE.ToString = cnstSERVICE Then
            latest = Now()


            GetUserForAlert("SERVORD", myDad, "SO" + iOrdNo.ToString + "  is a service order, please check the requested delivery date and amend the actual delivery accordingly.")
        ElseIf myDad.SecClear >= 9 Then
            ' If override security clear, then allow them to review rat much as they want when on override check
            If cbOverride.Checked Then
                latest = Now()

            End If
        End If
        Try
            ' When IsHepplewhite returns True, the search also starts from now, replacing any date
            ' worked out above.
            If IsHepplewhite() Then

                latest = Now()
            End If
        Catch ex As Exception
            ' If IsHepplewhite throws, latest returns to the capacity-checked date, which drops any
            ' earlier reset to Now.
            latest = iNewLate
        End Try
        'go through routes which fit for lat date and all before.
        goodRoutes = WhichRoutes1(gbp.East, gbp.North, latest)
        Dim iCustForce As Boolean
        iCustForce = CheckCustForce(iOrdNo)
        ' An empty route list becomes "0" so the IN(...) clause below stays valid SQL. The same
        ' value later selects the NOROUTES outcome.
        If goodRoutes = "" Then
            goodRoutes = "0"
        End If
        ' Builds a WHERE prefix that ends in AND. Level 99 and above sees every route. Otherwise
        ' only routes whose rFORCE matches the customer's FORCEROUTE are shown, and users below
        ' level 9 also lose routes marked rHIDE.
        If myDad.SecClear >= 99 Then
            sPoint = ""
        Else
            If iCustForce = False Then
                If myDad.SecClear >= 9 Then
                    sPoint = "(s3DISPROUTES.rFORCE='FALSE') AND"
                Else

                    sPoint = "(s3DISPROUTES.rHIDE='FALSE') AND (s3DISPROUTES.rFORCE='FALSE') AND"
                End If
            Else
                If myDad.SecClear >= 9 Then
                    sPoint = "(s3DISPROUTES.rFORCE='TRUE') AND"
                Else
                    sPoint = "(s3DISPROUTES.rHIDE='FALSE') AND (s3DISPROUTES.rFORCE='TRUE') AND"
                End If
            End If
        End If
        Dim iShowNum As Short
        ' Customers forced onto a route are offered only the earliest matching run (TOP 1). Other
        ' customers see up to 60 runs.
        If iCustForce = True Then
            iShowNum = 1
        Else
            iShowNum = 60
        End If
        lsTYPE = GetID("sLEVEL3", "s3ORDERTYPE", "sORDID=" + iOrdNo.ToString)
        ' Non-service orders may be pinned to a run already booked for the same delivery address.
        ' LimitDelDates returns either an empty string or a clause ending in AND, which is
        ' appended to sPoint.
        If Not lsTYPE.ToString = cnstSERVICE Then
            sPoint = sPoint & LimitDelDates(iOrders, latest)
        End If
        ' Lists runs dated on or after latest, in date order, for routes in goodRoutes and vans of
        ' the order's outlet or outlet -1. A run qualifies when its count of type-code-'1' lines,
        ' with null read as 0, leaves at least iOrders of vCAPACITY. Example: capacity 20 with 14
        ' used and 5 units gives 14 <= 15, so the run is listed.
        Dim myRouteSQL As String = "SELECT     TOP (" + iShowNum.ToString + ") s3DISPROUTES.rROUTENAME, s3DISPSCHEDULEDROUTES.dDATE, s3DISPROUTES.SYSID, s3DISPVANS.vNAME, s3DISPVANS.vCAPACITY , (SELECT     COUNT(s3ORDERSCHEDROUTES.oORDERID) AS QTY FROM         s3ORDERSCHEDROUTES INNER JOIN " & _
                      "s3ORDERDETAIL ON s3ORDERSCHEDROUTES.oORDERID = s3ORDERDETAIL.sORDERID INNER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID WHERE     (s3STOCKTYPES.sTYPECODE = '1') GROUP BY s3ORDERSCHEDROUTES.oSCHEDROUTEID having oSCHEDROUTEID=s3DISPSCHEDULEDROUTES.SYSID) as qtyUSED, s3DISPSCHEDULEDROUTES.SYSID AS [ROUTEID] FROM         s3DISPSCHEDULEDROUTES INNER JOIN s3DISPROUTESCHEDID ON s3DISPSCHEDULEDROUTES.dROUTEID = s3DISPROUTESCHEDID.SYSID INNER JOIN s3DISPROUTES ON s3DISPROUTESCHEDID.sSCHEDID = s3DISPROUTES.SYSID INNER JOIN " & _
                      "s3DISPSCHEDVANS ON s3DISPSCHEDULEDROUTES.SYSID = s3DISPSCHEDVANS.vSCHEDROUTEID INNER JOIN s3DISPVANS ON s3DISPSCHEDVANS.vVANID = s3DISPVANS.SYSID WHERE  " + sPoint + " (s3DISPVANS.vOUTLET=" + iOutlet.ToString + " OR s3DISPVANS.vOUTLET=-1) AND (s3DISPROUTES.SYSID IN( " + goodRoutes + ")) AND (s3DISPSCHEDULEDROUTES.dDATE >= '" + Format(latest, "MM/dd/yyyy") + "') AND isnull(" + _
                      "(SELECT     COUNT(s3ORDERSCHEDROUTES.oORDERID) AS QTY" & _
                      " FROM         s3ORDERSCHEDROUTES INNER JOIN" & _
                      " s3ORDERDETAIL ON s3ORDERSCHEDROUTES.oORDERID = " & _
                      " s3ORDERDETAIL.sORDERID INNER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = " & _
                      " s3STOCKDESCRIPTION.sSTOCKID INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = " & _
                      " s3STOCKTYPES.SYSID WHERE     (s3STOCKTYPES.sTYPECODE = '1') " & _
                      " GROUP BY s3ORDERSCHEDROUTES.oSCHEDROUTEID having oSCHEDROUTEID=s3DISPSCHEDULEDROUTES.SYSID),0)<=(vCAPACITY-" & iOrders.ToString & ") ORDER BY s3DISPSCHEDULEDROUTES.dDATE"
        Dim adoAvail As Recordset
        adoAvail = GetData2(myRouteSQL)
        Dim Count As Integer = -1
        ' Any error while reading the recordset ends the listing quietly and leaves Count as it
        ' stands.
        Try
            adoAvail.MoveFirst()

            Do While Not adoAvail.EOF
                Dim iUSED As Integer

                ' qtyUSED is null for a run with no booked lines, so it is read as 0 before the
                ' capacity test is repeated here.
                If adoAvail.Fields("qtyUSED").Value Is DBNull.Value Then
                    iUSED = 0
                Else
                    iUSED = adoAvail.Fields("qtyUSED").Value
                End If
                If adoAvail.Fields("vCAPACITY").Value - iUSED >= iOrders Then
                    ' Count starts at -1 and rises by one for each listed row. It stays below 0
                    ' only when nothing was listed, which later means NOCAPACITY.
                    Count = Count + 1
                    ' Column order is: formatted date, route SYSID, route name, van capacity,
                    ' units used, spare units, then the scheduled-run id.
                    Dim li As New ListViewItem(Format(adoAvail.Fields("dDate").Value, "dddd dd MMMM yyyy"))
                    li.SubItems.Add(FixNullInt(adoAvail.Fields("SYSID").Value))
                    li.SubItems.Add(FixNull(adoAvail.Fields("rROUTENAME").Value))
                    li.SubItems.Add(FixNullInt(adoAvail.Fields("vCAPACITY").Value))
                    li.SubItems.Add(FixNullInt(adoAvail.Fields("qtyUSED").Value))
                    li.SubItems.Add(FixNullInt(adoAvail.Fields("vCAPACITY").Value) - FixNullInt(adoAvail.Fields("qtyUSED").Value))
                    li.SubItems.Add(adoAvail.Fields("ROUTEID").Value)
                    lvAvailDates.Items.AddRange(New ListViewItem() {li})
                End If

                adoAvail.MoveNext()

            Loop
        Catch ex As Exception
        End Try
        adoAvail.Close()
        ' A missing route for the delivery area takes precedence over the capacity outcome. The
        ' user is told, and each user set up for NOROUTE alerts receives a system alert naming the
        ' order.
        If goodRoutes = "0" Then
            myReturnVals = "NOROUTES"
            cMsgBoxOK("Ok", "There is no route which will fit the order. Contact Customer Services for further Information.", "No Route", False, False)
            Dim adoMessage As New ADODB.Recordset
            adoMessage = GetUsersForAlert("NOROUTE")
            If adoMessage.RecordCount > 0 Then
                adoMessage.MoveFirst()
                Do While Not adoMessage.EOF
                    SystemALERT(myDad, (adoMessage.Fields("sUSERID").Value).ToString, myDad.lbluser.Text & " requested a delivery date for Sales Order (SO" & iOrdNo & ") but there is no route in the area. Please check.")
                    adoMessage.MoveNext()

                Loop
            End If
            Try
                adoMessage.Close()
            Catch ex As Exception

            End Try
        Else
            ' Routes exist for the area, but no run passed the filters and the capacity test.
            If Count < 0 Then
                myReturnVals = "NOCAPACITY"
                cMsgBoxOK("Ok", "There are no Assigned Vans to Scheduled Routes available or No Scheduled Routes with Capacity, however there is a route. Please contact Customer Services.", "Route Problem", False, False)

            Else
                myReturnVals = "AVAILABLE"
            End If
        End If

        Cursor.Current = Cursors.Default
        Return myReturnVals
    End Function

    ''' <summary>
    ''' Returns a WHERE fragment that pins the route query to one scheduled run, or an empty string.
    ''' It applies only when the customer type in lblCustType has bLIMITDELDATES set. It then looks
    ''' for the run with the highest id, dated on or after dEarliestDate, on which any order for the
    ''' same delivery address is booked. Any error gives the empty string.
    ''' </summary>
    Private Function LimitDelDates(ByVal myOrdCapCount As Integer, ByVal dEarliestDate As Date) As String


        Dim addqry As String = ""
        Dim availaCap As Integer
        Dim llOID As Long
        Dim adoQuery As ADODB.Recordset
        Dim strSQL As String

        Try
            If GetBool("bLIMITDELDATES", "s3CUSTOMERTYPES", "CODE='" & lblCustType.Text.Replace("'", "''") & "'", myDad) Then

                ' llOID is the order's delivery address id, used to find other orders sent to the
                ' same address.
                llOID = GetID("DELADDID", "s3ORDERS", "SYSID=" & iOrdNo)


                strSQL = ""

                adoQuery = New ADODB.Recordset
                availaCap = 0

                ' USED counts order lines on the run whose stock type is flagged bINCINCAPACITY,
                ' with null read as 0. Missing run or van values come back as 0 through ISNULL.
                strSQL = strSQL & "SELECT TOP (1) ISNULL(s3DISPSCHEDULEDROUTES.SYSID, 0) AS ROUTEID, ISNULL(s3DISPVANS.vCAPACITY,0) AS VANCAP, ISNULL "
                strSQL = strSQL & "((SELECT COUNT(s3ORDERSCHEDROUTES.oORDERID) AS QTY "
                strSQL = strSQL & "FROM s3ORDERSCHEDROUTES INNER JOIN "
                strSQL = strSQL & "s3ORDERDETAIL ON s3ORDERSCHEDROUTES.oORDERID = s3ORDERDETAIL.sORDERID INNER JOIN "
                strSQL = strSQL & "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN "
                strSQL = strSQL & "s3STOCKTYPES AS s3STOCKTYPES_1 ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES_1.SYSID "
                strSQL = strSQL & "WHERE (s3STOCKTYPES_1.sTYPECODE IN "
                strSQL = strSQL & "(SELECT sTYPECODE "
                strSQL = strSQL & "FROM s3STOCKTYPES AS s3STOCKTYPES "
                strSQL = strSQL & "WHERE (bINCINCAPACITY = 'True'))) "
                strSQL = strSQL & "GROUP BY s3ORDERSCHEDROUTES.oSCHEDROUTEID "
                strSQL = strSQL & "HAVING (s3ORDERSCHEDROUTES.oSCHEDROUTEID = s3DISPSCHEDULEDROUTES.SYSID)), 0) AS USED "
                strSQL = strSQL & "FROM s3DISPVANS RIGHT OUTER JOIN "
                strSQL = strSQL & "s3DISPSCHEDVANS ON s3DISPVANS.SYSID = s3DISPSCHEDVANS.vVANID RIGHT OUTER JOIN "
                strSQL = strSQL & "s3DISPSCHEDULEDROUTES ON s3DISPSCHEDVANS.vSCHEDROUTEID = s3DISPSCHEDULEDROUTES.SYSID RIGHT OUTER JOIN "
                strSQL = strSQL & "s3ORDERS RIGHT OUTER JOIN "
                strSQL = strSQL & "s3ORDERSCHEDROUTES AS s3ORDERSCHEDROUTES_1 ON s3ORDERS.SYSID = s3ORDERSCHEDROUTES_1.oORDERID ON "
                strSQL = strSQL & "s3DISPSCHEDULEDROUTES.SYSID = s3ORDERSCHEDROUTES_1.oSCHEDROUTEID "
                strSQL = strSQL & "WHERE(s3ORDERS.DELADDID = " & llOID.ToString & ") AND (s3DISPSCHEDULEDROUTES.dDATE>='" & Format(dEarliestDate, "MM/dd/yyyy") & "') ORDER BY ROUTEID DESC"

                adoQuery.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)


                If adoQuery.RecordCount > 0 Then

                    ' A ROUTEID of 0 means no scheduled run was found for the address, so no
                    ' restriction is added.
                    If adoQuery.Fields("ROUTEID").Value <> 0 Then
                        'VANCAP - USED = Availa
                        availaCap = adoQuery.Fields("VANCAP").Value - adoQuery.Fields("USED").Value
                        ' The clause is added only if the run still has room. Example: capacity 20
                        ' with 14 used leaves 6, so an order of 5 units is pinned, while one of 7
                        ' is left to the normal route search. The trailing AND lets the fragment
                        ' sit before the outlet condition.
                        If availaCap >= myOrdCapCount Then
                            addqry = " (s3DISPSCHEDULEDROUTES.SYSID=" + adoQuery.Fields("ROUTEID").Value.ToString + ") AND "
                        End If

                    End If

                End If

                adoQuery.Close()


            End If
        Catch ex As Exception

        End Try

        Return addqry
    End Function

#End Region

End Class
