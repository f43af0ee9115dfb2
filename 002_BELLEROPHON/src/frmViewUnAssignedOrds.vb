' Lets a user pair orders that have no scheduled-route assignment with scheduled routes that have
' vans, and records each pairing in the database. The two refresh buttons build SQL filters from
' the date pickers and route combo, and PopUnAssignedOrders and PopSchedRoutes turn those into
' list rows; FormStart and a timer drive both refreshes. When one row is selected in each list,
' btnUpdateOrd_Click checks whether the order's delivery postcode lies near a waypoint of the
' chosen route, then AssignOrder applies progress, date and van-capacity rules before inserting
' the link and updating the order. Several later steps read list sub-items by fixed position, so
' the column order built by the two Pop methods must stay in step with those reads.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D

Public Class frmViewUnAssignedOrds
    ''' <summary>
    ''' Source of the ADO connection (myConnection), the OleDb connection (myOleConnection) and
    ''' UserId used by every query and write here; it must be set before FormStart or any refresh
    ''' runs.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Its bUnAssigned flag is set to False when this form is disposed.
    ''' </summary>
    Public mymum As frmDispAssignOrders
    Public MainForm As Form

    ''' <summary>
    ''' Paints a diagonal gradient from white to the standard skin colour behind the form, but only
    ''' when bRemote is False; otherwise only the base background is drawn.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Errors while building or drawing the brush are ignored so that painting never raises out
        ' of the paint cycle.
        On Error Resume Next
        Dim lgbSkin As New LinearGradientBrush(ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), LinearGradientMode.BackwardDiagonal)
        If bRemote = False Then
            e.Graphics.FillRectangle(lgbSkin, ClientRectangle)
        End If
        lgbSkin.Dispose()
    End Sub

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Clears bUnAssigned on mymum once this form has been disposed.
    ''' </summary>
    Private Sub frmViewAssignedOrds_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        mymum.bUnAssigned = False
    End Sub

    ''' <summary>
    ''' Applies Skin to the form when it loads.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub

    ''' <summary>
    ''' Sets the default filters and then fills both lists, so the pickers must hold their values
    ''' before the PerformClick calls read them.
    ''' </summary>
    Public Sub FormStart()
        cboxRoute.Text = "ALL"
        dtpFrom.Value = Now
        ' The end date is taken from dtpFrom after it is assigned, so even if dtpFrom_ValueChanged
        ' pulls the start back to dtpTo, the window is still 14 days wide.
        dtpTo.Value = dtpFrom.Value.AddDays(14)
        dtpFrom1.Value = Now
        dtpTo1.Value = dtpFrom1.Value.AddDays(14)
        ' PerformClick runs the same filter building as a user click, so both lists load with the
        ' defaults just set.
        btnRefreshOrders.PerformClick()
        btnRefreshSchedRoutes.PerformClick()
    End Sub

    ''' <summary>
    ''' Fills lviewOrders with live or held orders that have no s3ORDERSCHEDROUTES row. The two
    ''' filter strings are joined directly after WHERE, so callers pass exactly one non-empty
    ''' condition and the other as "".
    ''' </summary>
    Private Sub PopUnAssignedOrders(ByVal myFilter As String, ByVal myOrderNoFilter As String)

        Dim myRs As ADODB.Recordset
        Dim N As Integer
        Dim myOrdNo As Long
        Dim myUnits As Short
        Dim _strSQL As String
        Dim litem As ListViewItem

        Try
            myRs = New ADODB.Recordset
            myUnits = 0
            myOrdNo = 0
            ' UNITS is a correlated subquery that sums order-detail quantities whose stock type
            ' code is '1', and ISNULL turns an order with no such lines into 0.
            _strSQL = "SELECT s3ORDERS.SYSID AS ORDERNO, s3SALESOUTLETS.NAME AS OUTLET, s3CUSTOMER.NAME AS CUSTNAME, "
            _strSQL = _strSQL & "s3ORDERINFO.sREQDELDATE AS REQDELDATE, s3ORDERINFO.sACTDATE AS ACTDELDATE, "
            _strSQL = _strSQL & "s3ORDERSTATUS.SYSID AS ORDSTATUSID, s3ORDERSTATUS.sCODE AS STATUSCODE, s3ORDERS.ORDDATE, "
            _strSQL = _strSQL & "ISNULL((SELECT SUM(s3ORDERDETAIL.sQTY) AS QTY "
            _strSQL = _strSQL & "FROM s3STOCKDESCRIPTION LEFT OUTER JOIN "
            _strSQL = _strSQL & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID RIGHT OUTER JOIN "
            _strSQL = _strSQL & "s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM "
            _strSQL = _strSQL & "WHERE (s3STOCKTYPES.sTYPECODE = '1') "
            _strSQL = _strSQL & "AND (s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID)), 0) AS UNITS, ISNULL(s3ORDERS.INSTORE,'False') AS ISTORE "
            _strSQL = _strSQL & "FROM s3ORDERSCHEDROUTES RIGHT OUTER JOIN "
            _strSQL = _strSQL & "s3ORDERINFO ON s3ORDERSCHEDROUTES.oORDERID = s3ORDERINFO.sORDERID RIGHT OUTER JOIN "
            _strSQL = _strSQL & "s3ORDERS ON s3ORDERINFO.sORDERID = s3ORDERS.SYSID LEFT OUTER JOIN "
            _strSQL = _strSQL & "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID LEFT OUTER JOIN "
            _strSQL = _strSQL & "s3SALESOUTLETS ON s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID LEFT OUTER JOIN "
            _strSQL = _strSQL & "s3CUSTOMER ON s3ORDERS.CUSTID = s3CUSTOMER.SYSID "
            ' The right outer joins keep orders with no schedule-route row, and "oORDERID IS NULL"
            ' then keeps only those, which is what makes the list unassigned orders.
            _strSQL = _strSQL & "WHERE " & myFilter & myOrderNoFilter & " AND (s3ORDERSCHEDROUTES.oORDERID IS NULL) "
            _strSQL = _strSQL & "AND (s3ORDERSTATUS.SYSID=" & cnstLIVEORDER & " OR s3ORDERS.ORDSTATUS=" & cnstHOLDORDER & ") "
            _strSQL = _strSQL & " ORDER BY ORDDATE"
            ' A keyset cursor is used so RecordCount returns the real row count that the loop
            ' below relies on.
            myRs.Open(_strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            lviewOrders.Items.Clear()

            ' The label shows the row count, so it reads "(0)" both for no rows and after the list
            ' is cleared.
            If myRs.RecordCount > 0 Then
                lblAssignedOrders.Text = "UnAssigned Orders (" & myRs.RecordCount.ToString & ")"
                myRs.MoveFirst()
                ' Column order matters: sub-item 0 is "SO" plus the order number, 3 is units, 4 is
                ' the actual delivery date (blank if null) and 5 is the order date; AssignOrder
                ' reads sub-item 4 and strips the "SO" from sub-item 0.
                For N = 1 To myRs.RecordCount
                    myOrdNo = myRs.Fields("ORDERNO").Value
                    myUnits = myRs.Fields("UNITS").Value
                    ' For order 123 the first column reads "SO123"; later code drops the first two
                    ' characters to recover 123.
                    litem = New ListViewItem("SO" & myOrdNo.ToString)
                    litem.SubItems.Add(FixNull(myRs.Fields("OUTLET").Value))
                    litem.SubItems.Add(FixNull(myRs.Fields("CUSTNAME").Value))
                    litem.SubItems.Add(myUnits)
                    If myRs.Fields("ACTDELDATE").Value Is DBNull.Value Then
                        litem.SubItems.Add("")
                    Else
                        litem.SubItems.Add(Format(myRs.Fields("ACTDELDATE").Value, "dd/MM/yyyy"))
                    End If
                    ' Rows whose INSTORE is true (ISNULL makes a null read as 'False') are drawn
                    ' in blue.
                    If myRs.Fields("ISTORE").Value = True Then
                        litem.ForeColor = Color.Blue
                    End If
                    litem.SubItems.Add(Format(myRs.Fields("ORDDATE").Value, "dd/MM/yyyy"))
                    lviewOrders.Items.Add(litem)
                    myRs.MoveNext()
                Next
            Else
                lblAssignedOrders.Text = "UnAssigned Orders (0)"
            End If
            myRs.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Populating the UnAssigned Orders List.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Fills lviewScheduledRoutes with enabled scheduled routes that have a named van, one row per
    ''' route and van, along with the van's capacity and the units already assigned to it.
    ''' </summary>
    Private Sub PopSchedRoutes(ByVal myFilter As String)

        Dim myRs As ADODB.Recordset
        Dim N As Integer
        Dim myMaxCap As Short
        Dim myAssigned As Short
        Dim myOrdSchedID As Long
        Dim mySchedRouteID As Long
        Dim myFree As Short
        Dim _strSQL As String
        Dim litem As ListViewItem
        Dim myFColor, myBColor As Color
        Dim mySchedType As String

        Try
            myRs = New ADODB.Recordset
            myFree = 0
            myAssigned = 0
            myMaxCap = 0
            myOrdSchedID = 0
            ' DISTINCT collapses the repeated rows produced when several orders are linked to the
            ' same scheduled route and van.
            _strSQL = "SELECT DISTINCT s3DISPSCHEDULEDROUTES.SYSID, s3DISPROUTES.rROUTENAME AS ROUTENAME, s3DISPSCHEDULEDROUTES.dDATE AS DATE, "
            _strSQL = _strSQL & "s3DISPROUTES.rROUTEDESC AS ROUTEDESC, s3DISPROUTES.rROUTECAPACITY AS ROUTECAPACITY, s3DISPSCHEDULEDROUTES.dROUTEID AS ROUTEID, "
            _strSQL = _strSQL & "s3DISPROUTESCHEDID.sSCHEDID AS SCHEDID, s3DISPROUTESCHED.sWEEK, s3DISPROUTESCHED.sBIWEEK, s3DISPROUTESCHED.sMONTH, "
            _strSQL = _strSQL & "s3DISPROUTESCHED.sONEOFF, s3DISPVANS.vNAME AS VANNAME, s3DISPVANS.vCAPACITY AS VANCAPACITY, s3DISPSCHEDVANS_1.vVANID AS VANID, "
            ' ORDSCHEDID falls back to '0' when no order is linked to the scheduled route yet, and
            ' MAINROUTEID is the route id compared later against the result of WhichRoute.
            _strSQL = _strSQL & "ISNULL(s3ORDERSCHEDROUTES_1.oSCHEDROUTEID, '0') AS ORDSCHEDID, s3DISPROUTES.SYSID AS MAINROUTEID, "
            ' ASSIGNED sums type-'1' quantities of live orders linked to this scheduled route and
            ' carried on the same van (matched through s3DISPSCHEDVANS_1.vVANID); ISNULL gives 0
            ' when there are none.
            _strSQL = _strSQL & "ISNULL((SELECT SUM(s3ORDERDETAIL.sQTY) AS QTY "
            _strSQL = _strSQL & "FROM s3ORDERS LEFT OUTER JOIN "
            _strSQL = _strSQL & "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID RIGHT OUTER JOIN "
            _strSQL = _strSQL & "s3ORDERSCHEDROUTES ON s3ORDERS.SYSID = s3ORDERSCHEDROUTES.oORDERID LEFT OUTER JOIN "
            _strSQL = _strSQL & "s3STOCKDESCRIPTION LEFT OUTER JOIN "
            _strSQL = _strSQL & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID RIGHT OUTER JOIN "
            _strSQL = _strSQL & "s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM ON "
            _strSQL = _strSQL & "s3ORDERSCHEDROUTES.oORDERID = s3ORDERDETAIL.sORDERID LEFT OUTER JOIN "
            _strSQL = _strSQL & "s3DISPSCHEDVANS ON s3ORDERSCHEDROUTES.oSCHEDROUTEID = s3DISPSCHEDVANS.vSCHEDROUTEID AND s3DISPSCHEDVANS.vVANID = s3DISPSCHEDVANS_1.vVANID "
            _strSQL = _strSQL & "WHERE (s3STOCKTYPES.sTYPECODE = '1') AND (s3ORDERSTATUS.SYSID = " & cnstLIVEORDER & ") "
            _strSQL = _strSQL & "AND (s3ORDERSCHEDROUTES.oSCHEDROUTEID = s3ORDERSCHEDROUTES_1.oSCHEDROUTEID) "
            _strSQL = _strSQL & "GROUP BY s3ORDERSCHEDROUTES.oSCHEDROUTEID), 0) AS ASSIGNED "
            _strSQL = _strSQL & "FROM s3DISPROUTESCHED RIGHT OUTER JOIN "
            _strSQL = _strSQL & "s3DISPROUTESCHEDID ON s3DISPROUTESCHED.sROUTEID = s3DISPROUTESCHEDID.SYSID LEFT OUTER JOIN "
            _strSQL = _strSQL & "s3DISPROUTES ON s3DISPROUTESCHEDID.sSCHEDID = s3DISPROUTES.SYSID RIGHT OUTER JOIN "
            _strSQL = _strSQL & "s3DISPSCHEDVANS AS s3DISPSCHEDVANS_1 RIGHT OUTER JOIN "
            _strSQL = _strSQL & "s3ORDERSCHEDROUTES AS s3ORDERSCHEDROUTES_1 RIGHT OUTER JOIN "
            _strSQL = _strSQL & "s3DISPSCHEDULEDROUTES ON s3ORDERSCHEDROUTES_1.oSCHEDROUTEID = s3DISPSCHEDULEDROUTES.SYSID ON "
            _strSQL = _strSQL & "s3DISPSCHEDVANS_1.vSCHEDROUTEID = s3DISPSCHEDULEDROUTES.SYSID ON "
            _strSQL = _strSQL & "s3DISPROUTESCHEDID.SYSID = s3DISPSCHEDULEDROUTES.dROUTEID LEFT OUTER JOIN "
            _strSQL = _strSQL & "s3DISPVANS ON s3DISPSCHEDVANS_1.vVANID = s3DISPVANS.SYSID "
            ' The caller's filter always starts with a date condition and ends with a route-name
            ' condition; the extra conditions drop routes with no van name and disabled routes.
            _strSQL = _strSQL & "WHERE " & myFilter & " AND (s3DISPVANS.vNAME <> '') "
            _strSQL = _strSQL & "AND s3DISPROUTES.rENABLED='True' "
            _strSQL = _strSQL & "ORDER BY DATE"
            myRs.Open(_strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            lviewScheduledRoutes.Items.Clear()

            ' Column order is relied on elsewhere: 0 scheduled route SYSID, 1 route name, 2 date,
            ' 3 schedule type, 4 van name, 5 van capacity, 6 ORDSCHEDID, 7 assigned, 8 free, 9
            ' main route id.
            If myRs.RecordCount > 0 Then
                myRs.MoveFirst()
                lblSchedRoute.Text = "Scheduled Routes with Vans Assigned (" & myRs.RecordCount.ToString & ")"
                For N = 1 To myRs.RecordCount
                    myOrdSchedID = myRs.Fields("ORDSCHEDID").Value
                    myAssigned = myRs.Fields("ASSIGNED").Value
                    myMaxCap = myRs.Fields("VANCAPACITY").Value
                    ' Free units are capacity minus assigned; for example a van of capacity 20
                    ' with 15 assigned shows 5 free and a green row, while 20 assigned shows 0
                    ' free and a red row.
                    myFree = myMaxCap - myAssigned
                    If myAssigned < myMaxCap Then
                        myFColor = Color.LimeGreen
                        myBColor = Color.White
                    Else
                        myFColor = Color.Red
                        myBColor = Color.White
                    End If
                    ' The flags are tested in order and each later match overwrites the earlier
                    ' one, so a route with both sWEEK and sMONTH set shows "Monthly"; a route with
                    ' none set shows blank.
                    mySchedType = ""
                    If myRs.Fields("sONEOFF").Value = True Then mySchedType = "One Off"
                    If myRs.Fields("sWEEK").Value = True Then mySchedType = "Weekly"
                    If myRs.Fields("sBIWEEK").Value = True Then mySchedType = "BI Weekly"
                    If myRs.Fields("sMONTH").Value = True Then mySchedType = "Monthly"
                    mySchedRouteID = myRs.Fields("SYSID").Value
                    litem = New ListViewItem(mySchedRouteID)
                    litem.SubItems.Add(myRs.Fields("ROUTENAME").Value)
                    litem.SubItems.Add(Format(myRs.Fields("DATE").Value, "ddd, dd/MM/yyyy"))
                    litem.SubItems.Add(mySchedType)
                    litem.SubItems.Add(myRs.Fields("VANNAME").Value)
                    litem.SubItems.Add(myRs.Fields("VANCAPACITY").Value)
                    litem.SubItems.Add(myRs.Fields("ORDSCHEDID").Value)
                    litem.SubItems.Add(myAssigned)
                    litem.SubItems.Add(myFree)
                    litem.SubItems.Add(myRs.Fields("MAINROUTEID").Value)
                    ' The chosen colour goes to BackColor and white to ForeColor, so the row
                    ' background carries the capacity status.
                    litem.ForeColor = myBColor
                    litem.BackColor = myFColor
                    lviewScheduledRoutes.Items.AddRange(New ListViewItem() {litem})
                    myRs.MoveNext()
                Next
            Else
                lblSchedRoute.Text = "Scheduled Routes with Vans Assigned (0)"
            End If
            myRs.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Populating the Scheduled Routes List.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the given combo box with "ALL" followed by every route name in name order; if the
    ''' route table is empty the combo is left empty without "ALL".
    ''' </summary>
    Private Sub PopRouteNames(ByVal myComboBox As ComboBox)

        Dim myRoutesSQL As String = ""
        Dim myRs As ADODB.Recordset

        myRs = New ADODB.Recordset
        Try
            myRoutesSQL = "SELECT rROUTENAME FROM s3DISPROUTES ORDER BY rROUTENAME"
            myRs.Open(myRoutesSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            myComboBox.Items.Clear()
            If myRs.RecordCount > 0 Then
                myComboBox.Items.Add("ALL")
                ' The recordset opens on its first row, so the loop reads RecordCount rows
                ' starting there without a MoveFirst.
                For N As Short = 1 To myRs.RecordCount
                    myComboBox.Items.Add(myRs.Fields("rROUTENAME").Value)
                    myRs.MoveNext()
                Next
            End If
            myRs.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Populating the Route Names.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Pressing Enter in either order date picker refreshes the unassigned-order list.
    ''' </summary>
    Private Sub dtpFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom.KeyDown
        If e.KeyValue = Keys.Enter Then
            btnRefreshOrders.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' This handler and dtpTo_ValueChanged keep the start no later than the end; if the end is day
    ''' 10 and the start is set to day 12, the start snaps back to day 10.
    ''' </summary>
    Private Sub dtpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        If dtpFrom.Value > dtpTo.Value Then
            dtpFrom.Value = dtpTo.Value
        End If
    End Sub

    Private Sub dtpTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo.KeyDown
        If e.KeyValue = Keys.Enter Then
            btnRefreshOrders.PerformClick()
        End If
    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        If dtpTo.Value < dtpFrom.Value Then
            dtpTo.Value = dtpFrom.Value
        End If
    End Sub

    ''' <summary>
    ''' Builds the order-date condition and reloads the unassigned orders; the update button is
    ''' disabled because reloading clears the list selection.
    ''' </summary>
    Private Sub btnRefreshOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshOrders.Click

        btnUpdateOrd.Enabled = False

        Dim myFilter As String = ""
        Dim myRouteFilter As String
        Dim myDateField As String

        myRouteFilter = ""
        myDateField = ""
        ' Dates are written as MM/dd/yyyy inside quotes for the SQL comparison; myRouteFilter is
        ' always empty in this method, so it adds nothing.
        If chkboxIncDate.Checked = True Then
            myDateField = " s3ORDERS.ORDDATE>='" & Format(dtpFrom.Value, "MM/dd/yyyy") & "' AND s3ORDERS.ORDDATE<='" & Format(dtpTo.Value, "MM/dd/yyyy") & "' " & myRouteFilter
        Else
            ' With the date box unchecked, this condition stands in for the date range so the
            ' WHERE clause still has a leading condition before the " AND ..." parts that
            ' PopUnAssignedOrders appends.
            myDateField = " s3ORDERS.ORDDATE<>'' AND s3ORDERS.ORDDATE<>''" & myRouteFilter
        End If
        PopUnAssignedOrders(myDateField, "")

    End Sub

    ''' <summary>
    ''' The route list is fetched again each time the drop-down opens, so route names added
    ''' elsewhere appear without reopening the form.
    ''' </summary>
    Private Sub cboxRouteNames_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxRouteNames.DropDown
        PopRouteNames(sender)
    End Sub

    ''' <summary>
    ''' Typing is swallowed so a value can only be picked from the list.
    ''' </summary>
    Private Sub cboxRouteNames_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxRouteNames.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Builds the scheduled-route filter from the date pickers and route combo, then reloads that
    ''' list.
    ''' </summary>
    Private Sub btnRefreshSchedRoutes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshSchedRoutes.Click

        btnUpdateOrd.Enabled = False

        Dim myFilter As String = ""
        Dim myRouteFilter As String
        Dim myDateField As String

        myRouteFilter = ""
        myDateField = ""
        ' A blank or "ALL" route choice becomes a condition that only excludes empty route names,
        ' so every named route is shown.
        If cboxRoute.Text = "" Or cboxRoute.Text = "ALL" Then
            myRouteFilter = " AND s3DISPROUTES.rROUTENAME <> '' "
        Else
            ' Single quotes in the route name are doubled so the name stays one SQL string
            ' literal; for example O'Neil becomes O''Neil.
            myRouteFilter = myRouteFilter & " AND s3DISPROUTES.rROUTENAME = '" & Replace(cboxRoute.Text, "'", "''") & "' "
        End If
        If chkboxDate.Checked = True Then
            myDateField = " s3DISPSCHEDULEDROUTES.dDATE>='" & Format(dtpFrom1.Value, "MM/dd/yyyy") & "' AND s3DISPSCHEDULEDROUTES.dDATE<='" & Format(dtpTo1.Value, "MM/dd/yyyy") & "'" & myRouteFilter
        Else
            ' As in the order refresh, this keeps a leading condition so that the route filter's
            ' leading " AND" stays valid SQL.
            myDateField = " s3DISPSCHEDULEDROUTES.dDATE<>'' AND s3DISPSCHEDULEDROUTES.dDATE<>''" & myRouteFilter
        End If
        PopSchedRoutes(myDateField)

    End Sub

    ''' <summary>
    ''' Pressing Enter in either route date picker refreshes the scheduled-route list.
    ''' </summary>
    Private Sub dtpFrom1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom1.KeyDown
        If e.KeyValue = Keys.Enter Then
            btnRefreshSchedRoutes.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the route date range ordered in the same way as the order date pickers.
    ''' </summary>
    Private Sub dtpFrom1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFrom1.ValueChanged
        If dtpFrom1.Value > dtpTo1.Value Then
            dtpFrom1.Value = dtpTo1.Value
        End If
    End Sub

    Private Sub dtpTo1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo1.KeyDown
        If e.KeyValue = Keys.Enter Then
            btnRefreshSchedRoutes.PerformClick()
        End If
    End Sub

    Private Sub dtpTo1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo1.ValueChanged
        If dtpTo1.Value < dtpFrom1.Value Then
            dtpTo1.Value = dtpFrom1.Value
        End If
    End Sub

    Private Sub cboxRoute_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxRoute.DropDown
        PopRouteNames(sender)
    End Sub

    ''' <summary>
    ''' Runs only while one order and one scheduled route are selected (the selection handlers
    ''' enable the button only then), and asks for confirmation with a warning if the order's
    ''' location does not match the route.
    ''' </summary>
    Private Sub btnUpdateOrd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateOrd.Click

        ' The refresh timer is paused because a refresh clears both lists, and this method and
        ' AssignOrder read SelectedItems(0) from them while the confirmation dialog is open.
        tRefresh.Enabled = False
        Dim myMessage As String
        Dim mySafe As Boolean
        Dim myOrderNo As Long
        ' Mid from position 3 drops the "SO" prefix, so "SO123" gives 123.
        myOrderNo = Mid(lviewOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewOrders.SelectedItems(0).SubItems(0).Text))
        Dim myNorthEast As s3GBCode.GRIDREF
        ' The order's delivery postcode is looked up, its grid values are read from s3UKPOST, and
        ' the E and N parts are passed to WhichRoute as its first and second arguments.
        myNorthEast = GetNorthEast(GetDelPostcode(myOrderNo))
        Dim myWhichRoute As Long
        myWhichRoute = WhichRoute(myNorthEast.E, myNorthEast.N)
        myMessage = ""
        ' Sub-item 9 is the main route id; WhichRoute returns 0 when no waypoint is in range,
        ' which never matches a route id and so leads to the warning text.
        If myWhichRoute = lviewScheduledRoutes.SelectedItems(0).SubItems(9).Text Then
            mySafe = True
            myMessage = "Assign this Order with the Selected Scheduled Route?"
        Else
            mySafe = False
            myMessage = "This Order doesn't appear to fit on the Scheduled Route as none of it's Waypoints are close enough." & vbNewLine & _
                            "Are you sure you want to Assign it?"
        End If
        ' AssignOrder runs only when cMsgBox returns 1, and both messages lead to the same
        ' assignment path once it is accepted.
        If cMsgBox("Yes", "No", myMessage, "Confirm Assignment", False, False) = 1 Then AssignOrder()
        tRefresh.Enabled = True

    End Sub


    ''' <summary>
    ''' Decides from the order's progress level whether the selected scheduled route is allowed,
    ''' checks van capacity, then links the order to the route and stamps it. myPrecludeFromSchedule
    ''' records which rule refused it (1, 2 or 3) so that the matching message is shown at the end.
    ''' </summary>
    Private Sub AssignOrder()

        Dim mySafe As Boolean
        Dim myPrecludeFromSchedule As Short
        Dim myLastScheduleDate As Date
        Dim mySchedDate As Date
        Dim myMessage As String
        Dim myCap, myAllowed As Integer
        Dim myVanCap As Short
        Dim myOrdSchedID As Long
        Dim myOrderNo As String
        Dim myUnits As Short
        Dim myOrdType As String
        Dim myOrdProgress As Short
        Dim myServiceWks As Short
        Dim myAmendWholeOrd As Boolean
        ' Sub-item 5 of the selected route row is the van capacity.
        myVanCap = Me.lviewScheduledRoutes.SelectedItems(0).SubItems(5).Text
        myCap = 0
        myUnits = 0
        myAllowed = 0
        myMessage = ""
        Dim myRs As New ADODB.Recordset
        myOrderNo = Mid(Me.lviewOrders.SelectedItems(0).SubItems(0).Text, 3, Len(Me.lviewOrders.SelectedItems(0).SubItems(0).Text))
        myOrdProgress = 0
        myServiceWks = 2
        mySafe = False
        myPrecludeFromSchedule = 0
        myAmendWholeOrd = False
        ' myMessage is reused here as SQL text to read the order's progress level (oORDER) and its
        ' order date.
        myMessage = "SELECT * FROM s3ORDERS LEFT OUTER JOIN "
        myMessage = myMessage & "s3ORDERPROGRESS ON s3ORDERS.ORDPROGRESS = s3ORDERPROGRESS.SYSID "
        myMessage = myMessage & "WHERE s3ORDERS.SYSID=" & myOrderNo.ToString
        myRs.Open(myMessage, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        ' If the order row is missing, the progress level stays 0 and the order is treated like
        ' the lowest levels below.
        If myRs.RecordCount > 0 Then
            myOrdProgress = myRs.Fields("oORDER").Value
            myLastScheduleDate = myRs.Fields("ORDDATE").Value
        End If
        myRs.Close()
        ' Levels 2 and below may be assigned only when the order has no actual delivery date yet
        ' (sub-item 4 blank); such orders also have their progress changed after the insert.
        If myOrdProgress <= 2 Then
            If Me.lviewOrders.SelectedItems(0).SubItems(4).Text <> "" Then
                myPrecludeFromSchedule = 3
            Else
                mySafe = True
                myAmendWholeOrd = True
            End If
        End If
        ' For levels 3 and 4, orders whose type is not cnstSERVICE must wait a number of weeks
        ' after the order date; service orders pass straight through.
        If myOrdProgress >= 3 And myOrdProgress <= 4 Then
            Dim myLev3ID As Long
            myLev3ID = GetID("sLEVEL3", "s3ORDERTYPE", "sORDID=" & myOrderNo, myDad)
            myOrdType = myLev3ID.ToString
            If myOrdType <> cnstSERVICE Then
                ' WEEKSTOPULL from row 2 of s3GBDBVARS overrides the default of 2 weeks when that
                ' row exists.
                myMessage = "SELECT * FROM s3GBDBVARS WHERE iROW=2"
                myRs.Open(myMessage, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                If myRs.RecordCount > 0 Then
                    myServiceWks = myRs.Fields("WEEKSTOPULL").Value
                End If
                myRs.Close()
                ' With the default of 2 weeks the earliest allowed schedule date is the order date
                ' plus 14 days; a route dated 13 days after the order is refused with code 1.
                mySchedDate = myLastScheduleDate.AddDays(myServiceWks * 7)
                If Me.lviewScheduledRoutes.SelectedItems(0).SubItems(2).Text >= mySchedDate Then
                    mySafe = True
                Else
                    myPrecludeFromSchedule = 1
                End If
            Else
                mySafe = True
            End If
        End If
        ' Above level 4 the scheduled route's date must be later than the current date and time,
        ' otherwise code 2 is set.
        If myOrdProgress > 4 Then
            If Me.lviewScheduledRoutes.SelectedItems(0).SubItems(2).Text > Now Then
                mySafe = True
            Else
                myPrecludeFromSchedule = 2
            End If
        End If

        ' Every progress branch sets either mySafe or a refusal code, so when this test fails one
        ' of the messages at the end is shown.
        If mySafe = True Then
            ' Sub-item 6 (ORDSCHEDID) is passed as the scheduled route id whose live type-'1'
            ' units are counted, and the order's own type-'1' units are counted too.
            myCap = GetAssignedCapacity(Me.lviewScheduledRoutes.SelectedItems(0).SubItems(6).Text)
            myUnits = GetNoOfUnits(Microsoft.VisualBasic.Right(Me.lviewOrders.SelectedItems(0).SubItems(0).Text, Len(Me.lviewOrders.SelectedItems(0).SubItems(0).Text) - 2))
            ' Example: van capacity 20 with 15 already assigned allows 5; an order of 6 units is
            ' refused with the capacity message, while 5 units fits exactly.
            myAllowed = myVanCap - myCap
            If myAllowed >= myUnits Then
                Dim myCmd As New OleDbCommand
                Dim myDadString As String
                Dim myOrdSchedRouteID As Long
                Dim MyID As Long
                Dim myActDate As Date
                Dim myDone As Boolean = False
                With myDad
                    Try
                        ' A new SYSID is drawn from GetNewSeed and the link row records the order,
                        ' the scheduled route (sub-item 0), the user and the current time.
                        MyID = GetNewSeed(myDad)
                        myOrdSchedRouteID = MyID.ToString
                        myDadString = "INSERT INTO s3ORDERSCHEDROUTES (SYSID,oORDERID,oSCHEDROUTEID,iUSERID,dDATETIME) VALUES ("
                        myDadString = myDadString & myOrdSchedRouteID.ToString & ","
                        myDadString = myDadString & myOrderNo & ","
                        myDadString = myDadString & Me.lviewScheduledRoutes.SelectedItems(0).SubItems(0).Text & ","
                        myDadString = myDadString & myDad.UserId.ToString & ",'"
                        myDadString = myDadString & Format(Now, "MM/dd/yyyy HH:mm") & "')"
                        myCmd.CommandText = myDadString
                        myCmd.Connection = .myOleConnection
                        myCmd.ExecuteScalar()

                        'Need to set the DelDate for the Order so the checks can be done properly
                        myActDate = Me.lviewScheduledRoutes.SelectedItems(0).SubItems(2).Text
                        ' The actual delivery date is taken from the route's displayed date and
                        ' written as MM/dd/yyyy.
                        myDadString = "UPDATE s3ORDERINFO SET sACTDATE='" & Format(myActDate, "MM/dd/yyyy") & "'"
                        myDadString = myDadString & " WHERE sORDERID=" & myOrderNo
                        myCmd.CommandText = myDadString
                        myCmd.Connection = .myOleConnection
                        myCmd.ExecuteScalar()
                        ' Stamps last-update date, time and user on the order after the link and
                        ' delivery date are written.
                        UpdateUserModified(myOrderNo)
                        ' Only orders that passed the level-2-or-below branch get ORDPROGRESS set
                        ' to cnstAMENDOVER.
                        If myAmendWholeOrd = True Then
                            myDadString = "UPDATE s3ORDERS SET ORDPROGRESS=" & cnstAMENDOVER
                            myDadString = myDadString & " WHERE SYSID=" & myOrderNo
                            myCmd.CommandText = myDadString
                            myCmd.Connection = .myOleConnection
                            myCmd.ExecuteScalar()
                        End If
                        ' myDone is set only after every write succeeds, so the confirmation below
                        ' is skipped when any statement throws; any writes already done before the
                        ' failure stay in place.
                        myDone = True
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "There was an Error Assigning the Order with the Selected Scheduled Route.", "Error", False, False)
                    End Try

                    ' Both lists reload whether or not the writes succeeded, which clears the
                    ' selection, so the update button is disabled again.
                    btnRefreshOrders.PerformClick()
                    btnRefreshSchedRoutes.PerformClick()
                    btnUpdateOrd.Enabled = False
                    If myDone Then cMsgBoxOK("Ok", "The Order was Assigned with the Selected Scheduled Route and will now appear in the Assiged Orders List.", "Assignment Confirmed", False, False)
                End With
            Else
                cMsgBoxOK("Ok", "You are trying to add " & myUnits.ToString & " units when there are only " & myAllowed.ToString & " units left to add. Either increase Van Capacity or Assign the Order to another Scheduled Route.", "Capacity of Van Reached", False, False)
            End If
        End If
        ' At most one of these codes is set, so at most one refusal message appears.
        If myPrecludeFromSchedule = 1 Then cMsgBoxOK("Ok", "You cannot Assign this Order as the Schedule Date is not greater than the " & (myServiceWks * 7).ToString & " days allowed from the Order Date.", "Schedule Date Problem", False, False)
        If myPrecludeFromSchedule = 2 Then cMsgBoxOK("Ok", "You cannot Assign this Order as the Schedule Date is not greater than Todays Date.", "Schedule Date Problem", False, False)
        If myPrecludeFromSchedule = 3 Then cMsgBoxOK("Ok", "This Order cannot be Assigned as it's Progress Level is still set as ENQUIRY or ON ORDER.", "Order Progress Problem", False, False)

    End Sub

    ''' <summary>
    ''' Writes the current date, time and user id to the order's last-update columns through three
    ''' separate UPDATE statements.
    ''' </summary>
    Private Sub UpdateUserModified(ByVal myOrdNo As String)
        Try
            ' The date is formatted MM/dd/yyyy and the time HH:mm:ss, each wrapped in quotes,
            ' because UpdateData inserts the value text unchanged.
            UpdateData("s3ORDERS", "LASTUPDATE", "'" & Format(Now(), "MM/dd/yyyy") & "'", "SYSID=" & myOrdNo)
            UpdateData("s3ORDERS", "LASTTIME", "'" & Format(Now(), "HH:mm:ss") & "'", "SYSID=" & myOrdNo)
            UpdateData("s3ORDERS", "LASTUSER", Str(myDad.UserId), "SYSID=" & myOrdNo)
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Updating the User Modified Details.", "Error", False, False)
        End Try
    End Sub


    ''' <summary>
    ''' Builds and runs "UPDATE table SET field=value WHERE condition" exactly from its arguments,
    ''' so string values must arrive already quoted; errors are not caught here and pass to the
    ''' caller.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)

        Dim myCmd As New OleDbCommand
        Dim myStr As String
        myStr = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere
        With myDad
            myCmd.CommandText = myStr
            myCmd.Connection = .myOleConnection
            myCmd.ExecuteScalar()
        End With

    End Sub

    ''' <summary>
    ''' This handler and the matching one for the route list enable the update button only while
    ''' both lists have a selection.
    ''' </summary>
    Private Sub lviewOrders_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewOrders.SelectedIndexChanged
        If lviewOrders.SelectedItems.Count > 0 Then
            If lviewScheduledRoutes.SelectedItems.Count > 0 Then
                btnUpdateOrd.Enabled = True
            Else
                btnUpdateOrd.Enabled = False
            End If
        Else
            btnUpdateOrd.Enabled = False
        End If
    End Sub

    Private Sub lviewScheduledRoutes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewScheduledRoutes.SelectedIndexChanged
        If lviewScheduledRoutes.SelectedItems.Count > 0 Then
            If lviewOrders.SelectedItems.Count > 0 Then
                btnUpdateOrd.Enabled = True
            Else
                btnUpdateOrd.Enabled = False
            End If
        Else
            btnUpdateOrd.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter with a whole number searches for that order alone, ignoring the date filter but still
    ''' requiring it to be unassigned and live or held; text that does not parse does nothing.
    ''' </summary>
    Private Sub txtFindOrder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindOrder.KeyDown
        Dim myFindOrderNo As Long
        If txtFindOrder.Text <> "" Then
            If e.KeyCode = Windows.Forms.Keys.Enter Then
                If Long.TryParse(txtFindOrder.Text, myFindOrderNo) Then
                    ' The order-number condition goes in the second argument with an empty first
                    ' one, so the WHERE clause starts with it.
                    PopUnAssignedOrders("", "s3ORDERS.SYSID=" & myFindOrderNo.ToString)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rejects every key that is not a digit except character code 8, so only digits and backspace
    ''' reach the box.
    ''' </summary>
    Private Sub txtFindOrder_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindOrder.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then
            If Asc(e.KeyChar).ToString <> 8 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' This handler and the KeyPress one swallow keys so the route filter can only change through
    ''' the drop-down, which triggers a refresh.
    ''' </summary>
    Private Sub cboxRoute_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxRoute.KeyDown
        e.Handled = True
    End Sub

    Private Sub cboxRoute_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxRoute.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Returns the summed type-'1' quantity of live orders linked to the given scheduled route id,
    ''' or 0 when there are no rows or the query fails.
    ''' </summary>
    Private Function GetAssignedCapacity(ByRef myOrderSchedId As Long) As Short

        Dim _SQLstr As String = ""
        Dim myRs As ADODB.Recordset
        myRs = New ADODB.Recordset
        GetAssignedCapacity = 0
        Try
            _SQLstr = "SELECT s3DISPSCHEDVANS.vVANID AS VANID, s3STOCKTYPES.sTYPECODE, SUM(s3ORDERDETAIL.sQTY) AS QTY, "
            _SQLstr = _SQLstr & "s3ORDERSTATUS.SYSID AS ORDSTATUSID, s3ORDERSTATUS.sCODE AS ORDSTATUSCODE "
            _SQLstr = _SQLstr & "FROM s3ORDERS LEFT OUTER JOIN "
            _SQLstr = _SQLstr & "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID RIGHT OUTER JOIN "
            _SQLstr = _SQLstr & "s3ORDERSCHEDROUTES ON s3ORDERS.SYSID = s3ORDERSCHEDROUTES.oORDERID LEFT OUTER JOIN "
            _SQLstr = _SQLstr & "s3STOCKDESCRIPTION LEFT OUTER JOIN "
            _SQLstr = _SQLstr & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID RIGHT OUTER JOIN "
            _SQLstr = _SQLstr & "s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM ON "
            _SQLstr = _SQLstr & "s3ORDERSCHEDROUTES.oORDERID = s3ORDERDETAIL.sORDERID LEFT OUTER JOIN "
            _SQLstr = _SQLstr & "s3DISPSCHEDVANS ON s3ORDERSCHEDROUTES.oSCHEDROUTEID = s3DISPSCHEDVANS.vSCHEDROUTEID "
            _SQLstr = _SQLstr & "GROUP BY s3DISPSCHEDVANS.vVANID, s3STOCKTYPES.sTYPECODE, s3ORDERSCHEDROUTES.oSCHEDROUTEID, "
            _SQLstr = _SQLstr & "s3ORDERSTATUS.SYSID, s3ORDERSTATUS.sCODE "
            ' The route and status tests sit in HAVING, so they are applied after grouping; only
            ' the QTY of the first resulting row is returned.
            _SQLstr = _SQLstr & "HAVING (s3STOCKTYPES.sTYPECODE = '1') AND (s3ORDERSCHEDROUTES.oSCHEDROUTEID =" & myOrderSchedId.ToString & ") "
            _SQLstr = _SQLstr & "AND (s3ORDERSTATUS.SYSID =" & cnstLIVEORDER & ")"
            myRs.Open(_SQLstr, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If myRs.RecordCount > 0 Then
                GetAssignedCapacity = myRs.Fields("QTY").Value
            End If
            myRs.Close()
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Returns the summed type-'1' quantity for one order, or 0 when it has no such lines or the
    ''' query fails.
    ''' </summary>
    Private Function GetNoOfUnits(ByRef MyOrderNo As Long) As Short

        Dim _SQLstr As String = ""
        Dim myRs As ADODB.Recordset
        myRs = New ADODB.Recordset

        GetNoOfUnits = 0
        Try
            _SQLstr = "SELECT SUM(s3ORDERDETAIL.sQTY) AS QTY "
            _SQLstr = _SQLstr & "FROM s3STOCKDESCRIPTION LEFT OUTER JOIN "
            _SQLstr = _SQLstr & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID RIGHT OUTER JOIN "
            _SQLstr = _SQLstr & "s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM "
            _SQLstr = _SQLstr & "GROUP BY s3STOCKTYPES.sTYPECODE, s3ORDERDETAIL.sORDERID "
            _SQLstr = _SQLstr & "HAVING (s3STOCKTYPES.sTYPECODE = '1') AND (s3ORDERDETAIL.sORDERID =" & MyOrderNo.ToString & ")"
            myRs.Open(_SQLstr, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            ' A Short result means the sum must fit in a Short; a larger sum fails in the
            ' conversion and the catch below leaves 0.
            If myRs.RecordCount > 0 Then
                GetNoOfUnits = myRs.Fields("QTY").Value
            End If
            myRs.Close()
        Catch ex As Exception
            'Just say 0 units
        End Try

    End Function

    ''' <summary>
    ''' Reloads both lists on each tick; it is disabled during btnUpdateOrd_Click so the selection
    ''' being assigned is not cleared mid-way.
    ''' </summary>
    Private Sub tRefresh_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tRefresh.Tick

        Try
            btnRefreshOrders.PerformClick()
            btnRefreshSchedRoutes.PerformClick()
            btnUpdateOrd.Enabled = False
        Catch ex As Exception
            'Just let it die gracefully - if it can't refresh itself next time it will.
        End Try

    End Sub

    ''' <summary>
    ''' Returns "" when the order has no address flagged DELIVERY='Y'. In that case the empty set is
    ''' closed without being read.
    ''' </summary>
    Private Function GetDelPostcode(ByVal cONO As String) As String
        ' Any error in the lookup also leaves the result as "".
        GetDelPostcode = ""
        Try
            Dim myRs As ADODB.Recordset
            myRs = GetData("s3CUSTOMERADDRESSES RIGHT OUTER JOIN s3ORDERS ON s3CUSTOMERADDRESSES.SYSID = s3ORDERS.DELADDID", "POSTCODE", "s3ORDERS.SYSID=" & cONO & " AND s3CUSTOMERADDRESSES.DELIVERY='Y'")
            If myRs.RecordCount > 0 Then
                myRs.MoveFirst()
                GetDelPostcode = myRs.Fields("POSTCODE").Value.ToString
            End If
            myRs.Close()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Returns 0,0 when the postcode isn't in s3UKPOST or either grid column is blank.
    ''' </summary>
    Private Function GetNorthEast(ByVal sPostCode As String) As s3GBCode.GRIDREF
        ' Single quotes in the postcode are doubled for the SQL literal; this function has no Try,
        ' so a failed query reaches btnUpdateOrd_Click.
        Dim myRs As New ADODB.Recordset
        GetNorthEast.E = 0
        GetNorthEast.N = 0
        Dim T As String = "SELECT * FROM s3UKPOST WHERE PCD='" & Replace(sPostCode, "'", "''") & "'"
        myRs.Open(T, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If myRs.RecordCount > 0 Then
            ' Both grid columns must be non-blank after FixNull and Trim before either is copied,
            ' so a half-filled row still yields 0,0.
            If Trim(FixNull(myRs.Fields("GRN").Value)) <> "" And (Trim(FixNull(myRs.Fields("GRE").Value)) <> "") Then
                GetNorthEast.N = myRs.Fields("GRN").Value
                GetNorthEast.E = myRs.Fields("GRE").Value
            End If
        End If
        myRs.Close()
    End Function

    ''' <summary>
    ''' Returns the rROUTEID of the nearest waypoint whose distance from the point is within that
    ''' waypoint's own rWAYDIST, or 0 when none qualifies.
    ''' </summary>
    Private Function WhichRoute(ByVal Eastings As Integer, ByVal Northings As Integer) As Long

        Dim myRs As New ADODB.Recordset
        Dim myThisDist As Double
        Dim myLeastDist As Double

        WhichRoute = 0
        ' The starting best distance of 9999 means a waypoint at 9999 or more is never chosen,
        ' even if its rWAYDIST allows it.
        myLeastDist = 9999
        myRs = GetData("s3DISPROUTESWAYPOINTS", "*", "SYSID>0")
        Try
            ' An empty waypoint table makes MoveFirst throw; the catch then leaves the result at
            ' 0.
            myRs.MoveFirst()
            Do While myRs.EOF = False
                myThisDist = HowFarIsKM(Eastings, Northings, myRs.Fields("rWAYREFE").Value, myRs.Fields("rWAYREFN").Value)
                ' Example: waypoint A at 3 with rWAYDIST 5 on route 7, and waypoint B at 2 with
                ' rWAYDIST 1 on route 9; B is outside its own limit, so route 7 is returned.
                If myThisDist <= myRs.Fields("rWAYDIST").Value Then
                    If myLeastDist > myThisDist Then
                        myLeastDist = myThisDist
                        WhichRoute = myRs.Fields("rROUTEID").Value
                    End If
                End If
                myRs.MoveNext()
            Loop
        Catch ex As Exception
        End Try
        myRs.Close()

    End Function

    ''' <summary>
    ''' Runs "SELECT field FROM table WHERE condition" and returns the open recordset, so the caller
    ''' must close it; every part is inserted as given.
    ''' </summary>
    Private Function GetData(ByVal sTable As String, ByVal sField As String, ByVal sWhere As String) As ADODB.Recordset

        Dim _strSQL As String
        GetData = New ADODB.Recordset
        _strSQL = "SELECT " & sField & " FROM " & sTable & " WHERE " & sWhere
        GetData.Open(_strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

    End Function

    ''' <summary>
    ''' Straight-line distance between two integer points divided by 100; from (0,0) to (300,400)
    ''' the differences square to 90000 and 160000, their sum's root is 500, and the result is 5.
    ''' </summary>
    Private Function HowFarIsKM(ByVal iStartX As Integer, ByVal iStartY As Integer, _
    ByVal iEndX As Integer, ByVal iEndY As Integer) As Double
        'needed to get the distance between 2 points
        Dim iDistX As Double
        Dim iDistY As Double
        Dim distance As Double

        ' Only absolute differences are needed, since each is squared next.
        If iStartX > iEndX Then
            iDistX = iStartX - iEndX
        Else
            iDistX = iEndX - iStartX
        End If
        If iStartY > iEndY Then
            iDistY = iStartY - iEndY
        Else
            iDistY = iEndY - iStartY
        End If

        'square the x/y
        iDistX = iDistX * iDistX
        iDistY = iDistY * iDistY

        'add it up
        distance = iDistX + iDistY

        'square root the added numbers
        distance = Math.Sqrt(distance)

        'convert to KM
        HowFarIsKM = distance / 100
    End Function

    ''' <summary>
    ''' Picking a route name refreshes the scheduled-route list straight away.
    ''' </summary>
    Private Sub cboxRoute_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxRoute.SelectedIndexChanged
        btnRefreshSchedRoutes.PerformClick()
    End Sub

    ''' <summary>
    ''' Shows the internal notes (sNOTES2) for the selected order in a panel centred over pLeft.
    ''' </summary>
    Private Sub ViewInternalNotesForOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewInternalNotesForOrderToolStripMenuItem.Click
        If lviewOrders.SelectedItems.Count <> 0 Then
            pIntNotes.Left = (pLeft.Width / 2) - (pIntNotes.Width / 2)
            pIntNotes.Top = (pLeft.Height / 2) - (pIntNotes.Height / 2)
            Dim myrs As ADODB.Recordset = GetData("s3ORDERINFO", "sNOTES2", "sORDERID=" & Mid(lviewOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewOrders.SelectedItems(0).SubItems(0).Text)))
            If myrs.RecordCount > 0 Then
                ' If the order has no s3ORDERINFO row, txtIntNote keeps whatever text it held
                ' before.
                txtIntNote.Text = FixNull(myrs.Fields("sNOTES2").Value)
            End If
            myrs.Close()
            pIntNotes.Visible = True
        End If

    End Sub

    Private Sub btnCloseNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseNotes.Click
        pIntNotes.Visible = False
    End Sub

    ''' <summary>
    ''' Disables the context menu entries when no order is selected, so the notes item cannot run
    ''' without a selection.
    ''' </summary>
    Private Sub cmsOrders_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsOrders.Opening
        If lviewOrders.SelectedItems.Count <> 0 Then
            cmsOrders.Enabled = True
        Else
            cmsOrders.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' MouseHover handler attached to every child control; it passes the form name, the control
    ''' name and a title to ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sHelp As String
        Try
            ' sender is an Object, so Text is read late-bound; a control without it falls back to
            ' "Help", as does one with empty text.
            sHelp = sender.text
        Catch
            sHelp = "Help"
        End Try
        If sHelp = "" Then sHelp = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, sHelp, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first and attaches DoHelp to MouseHover on every descendant;
    ''' the control passed in does not get the handler itself.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim childCont As Control
        For Each childCont In ParentCont.Controls
            If childCont.Controls.Count > 0 Then
                ItterateControls(childCont) ' get all controls in child container
            End If
            Try
                ' AddHandler runs once per call, so calling this again on the same controls would
                ' attach DoHelp a second time.
                AddHandler childCont.MouseHover, AddressOf DoHelp
            Catch eX As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Attaches the hover help handlers to every control on the form when it loads.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
End Class
