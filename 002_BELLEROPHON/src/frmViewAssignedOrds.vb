''' <summary>
''' Shows two lists side by side: live orders that are already linked to a scheduled route, and
''' scheduled routes that have a van. Each list is filtered by route name and an optional date
''' range. From these lists the user can unassign an order or move it to the selected scheduled
''' route. The refresh buttons build WHERE fragments and pass them to PopAssignedOrders and
''' PopSchedRoutes, which read through myDad.myConnection and fill the list views. The delete and
''' reassign paths read keys back out of fixed sub-item positions in those lists and write through
''' myDad.myOleConnection. myDad must be set before FormStart or any refresh runs, and tRefresh
''' reloads both lists on each tick except while an unassign or reassign is in progress.
''' </summary>
Public Class frmViewAssignedOrds
    ''' <summary>
    ''' Supplies the ADO connection used for every read, the OleDb connection used for every write,
    ''' the current UserId and the lbluser caption quoted in order notes.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Only its bAssigned flag is touched here, and that flag is cleared when this form is
    ''' disposed.
    ''' </summary>
    Public mymum As frmDispAssignOrders
    Public MainForm As Form

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)

        ' Any failure while building the brush or painting is skipped, so the form keeps the
        ' default background painted by the base call.
        On Error Resume Next
        ' The gradient spans the whole client rectangle from white to the colour built from
        ' stdCRed, stdCGreen and stdCBlue, running along the backward diagonal.
        Dim myBrush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, _
         Color.White, Color.FromArgb(stdCRed, stdCGreen, _
           stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        ' When bRemote is set the gradient is not drawn, but the brush is still created and
        ' disposed.
        If Not bRemote Then Call e.Graphics.FillRectangle(myBrush, Me.ClientRectangle)
        myBrush.Dispose()

    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Each step has its own Try, so a missing mymum reference does not stop DelUserScreen from
    ''' being called with this form's Tag.
    ''' </summary>
    Private Sub frmViewAssignedOrds_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bAssigned = False
        Catch ex As Exception

        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to Load, so Skin is applied once when the form loads
    ''' rather than on every activation.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub

    ''' <summary>
    ''' Puts both panels into their default state and then loads them. The route filters are set to
    ''' ALL, and both date ranges run from now to 14 days ahead.
    ''' </summary>
    Public Sub FormStart()

        cboxRouteNames.Text = "ALL"
        cboxRoute.Text = "ALL"

        ' The ValueChanged handlers clamp as these lines run. If dtpTo still holds 09:00 when Now
        ' is 09:05, dtpFrom is pulled back to 09:00 and dtpTo then becomes 14 days after 09:00.
        dtpFrom.Value = Now()
        dtpTo.Value = dtpFrom.Value.AddDays(14)
        dtpFrom1.Value = Now()
        dtpTo1.Value = dtpFrom1.Value.AddDays(14)

        ' The list loads happen through the refresh buttons, so the filter values set above are
        ' what the first queries use.
        btnRefreshOrders.PerformClick()
        btnRefreshSchedRoutes.PerformClick()

    End Sub

    ''' <summary>
    ''' myFilter and myOrderNoFilter are joined directly after WHERE with no separator. Exactly one
    ''' of them is expected to carry a complete condition, because the live-order status test is
    ''' always appended with a leading AND.
    ''' </summary>
    Private Sub PopAssignedOrders(ByVal myFilter As String, ByVal myOrderNoFilter As String)

        Dim i As Integer
        Dim rsLoad As New ADODB.Recordset
        ' UNITS is read into an Int16, so a total above 32767 fails the conversion and ends the
        ' load in the error message.
        Dim iUnits As Int16 = 0
        Dim lOrdNo As Int64 = 0
        Dim sSQL As String

        Try
            sSQL = "SELECT s3ORDERSCHEDROUTES.SYSID, s3ORDERSCHEDROUTES.oORDERID AS ORDERNO, s3SALESOUTLETS.NAME AS OUTLET, "
            sSQL = sSQL & "s3CUSTOMER.NAME AS CUSTNAME, s3DISPROUTES.rROUTENAME AS ROUTENAME, "
            sSQL = sSQL & "s3DISPSCHEDULEDROUTES.dDATE AS ROUTEDATE,s3DISPVANS.vNAME AS VANNAME, "
            sSQL = sSQL & "s3ORDERINFO.sREQDELDATE AS REQDELDATE, s3ORDERINFO.sACTDATE AS ACTDELDATE, "
            sSQL = sSQL & "s3ORDERSTATUS.SYSID AS ORDSTATUSID, s3ORDERSTATUS.sCODE AS STATUSCODE, "
            ' UNITS sums the detail quantities of the order whose stock type code is '1', and
            ' ISNULL turns an order with no such lines into 0.
            sSQL = sSQL & "ISNULL((SELECT SUM(s3ORDERDETAIL.sQTY) AS QTY "
            sSQL = sSQL & "FROM s3STOCKDESCRIPTION LEFT OUTER JOIN "
            sSQL = sSQL & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID RIGHT OUTER JOIN "
            sSQL = sSQL & "s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM "
            sSQL = sSQL & "WHERE (s3STOCKTYPES.sTYPECODE = '1') AND (s3ORDERDETAIL.sORDERID = s3ORDERSCHEDROUTES.oORDERID)),0) AS UNITS "
            ' The join chain is anchored on the s3ORDERSCHEDROUTES link rows. Outlet, customer,
            ' route and van columns can come back NULL, which is why they pass through FixNull
            ' below.
            sSQL = sSQL & "FROM s3SALESOUTLETS RIGHT OUTER JOIN "
            sSQL = sSQL & "s3ORDERSTATUS RIGHT OUTER JOIN "
            sSQL = sSQL & "s3ORDERS ON s3ORDERSTATUS.SYSID = s3ORDERS.ORDSTATUS LEFT OUTER JOIN "
            sSQL = sSQL & "s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID ON s3SALESOUTLETS.SYSID = s3ORDERS.SALESOUTLET LEFT OUTER JOIN "
            sSQL = sSQL & "s3CUSTOMER ON s3ORDERS.CUSTID = s3CUSTOMER.SYSID RIGHT OUTER JOIN "
            sSQL = sSQL & "s3ORDERSCHEDROUTES LEFT OUTER JOIN "
            sSQL = sSQL & "s3DISPVANS RIGHT OUTER JOIN "
            sSQL = sSQL & "s3DISPSCHEDVANS ON s3DISPVANS.SYSID = s3DISPSCHEDVANS.vVANID RIGHT OUTER JOIN "
            sSQL = sSQL & "s3DISPSCHEDULEDROUTES ON s3DISPSCHEDVANS.vSCHEDROUTEID = s3DISPSCHEDULEDROUTES.SYSID ON "
            sSQL = sSQL & "s3ORDERSCHEDROUTES.oSCHEDROUTEID = s3DISPSCHEDULEDROUTES.SYSID ON "
            sSQL = sSQL & "s3ORDERS.SYSID = s3ORDERSCHEDROUTES.oORDERID LEFT OUTER JOIN "
            sSQL = sSQL & "s3DISPROUTES RIGHT OUTER JOIN "
            sSQL = sSQL & "s3DISPROUTESCHEDID ON s3DISPROUTES.SYSID = s3DISPROUTESCHEDID.sSCHEDID ON "
            sSQL = sSQL & "s3DISPSCHEDULEDROUTES.dROUTEID = s3DISPROUTESCHEDID.SYSID "
            ' Only orders whose status SYSID equals cnstLIVEORDER are kept, whatever filter the
            ' caller passes.
            sSQL = sSQL & "WHERE " & myFilter & myOrderNoFilter & " AND s3ORDERSTATUS.SYSID=" & cnstLIVEORDER
            sSQL = sSQL & " ORDER BY ACTDELDATE"
            ' RecordCount drives both the caption and the loop, so the cursor must report a real
            ' count. A count of -1 falls into the "(0)" branch and leaves the list empty.
            rsLoad.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            ' The list is cleared only after the query opens. If Open throws, the previous rows
            ' stay on screen beside the error message.
            lviewOrders.Items.Clear()

            If rsLoad.RecordCount > 0 Then

                lblAssignedOrders.Text = "Assigned Orders (" & rsLoad.RecordCount.ToString & ")"

                rsLoad.MoveFirst()

                For i = 1 To rsLoad.RecordCount
                    lOrdNo = rsLoad.Fields("ORDERNO").Value
                    iUnits = rsLoad.Fields("UNITS").Value
                    Dim lvi As ListViewItem
                    Dim lItemId As Long
                    ' Column 0 holds the s3ORDERSCHEDROUTES SYSID. btnDeleteRoute_Click and
                    ' ReAssignOrder use it as the key of the link row they change.
                    lItemId = rsLoad.Fields("SYSID").Value
                    lvi = New ListViewItem(lItemId)
                    ' Column 1 is "SO" plus the order number. The action methods strip the first
                    ' two characters to get the number back, for example "SO1234" becomes 1234.
                    lvi.SubItems.Add("SO" & rsLoad.Fields("ORDERNO").Value.ToString)
                    lvi.SubItems.Add(FixNull(rsLoad.Fields("OUTLET").Value))
                    lvi.SubItems.Add(FixNull(rsLoad.Fields("CUSTNAME").Value))
                    lvi.SubItems.Add(FixNull(rsLoad.Fields("ROUTENAME").Value))
                    ' A NULL route date shows as an empty cell instead of being formatted.
                    If rsLoad.Fields("ROUTEDATE").Value Is System.DBNull.Value Then
                        lvi.SubItems.Add("")
                    Else
                        lvi.SubItems.Add(Format(rsLoad.Fields("ROUTEDATE").Value, "ddd, dd/MM/yyyy"))
                    End If

                    lvi.SubItems.Add(FixNull(rsLoad.Fields("VANNAME").Value))
                    ' Remaining columns are 6 van name, 7 units and 8 actual delivery date;
                    ' columns 2 to 5 above are outlet, customer, route name and route date.
                    lvi.SubItems.Add(iUnits)
                    ' A failed format for one row's actual delivery date gives a blank cell for
                    ' that row only, instead of aborting the whole load through the outer Try.
                    Try
                        lvi.SubItems.Add(Format(rsLoad.Fields("ACTDELDATE").Value, "dd/MM/yyyy"))
                    Catch ex As Exception
                        lvi.SubItems.Add("")

                    End Try
                    lviewOrders.Items.Add(lvi)
                    rsLoad.MoveNext()
                Next

            Else

                lblAssignedOrders.Text = "Assigned Orders (0)"

            End If

            rsLoad.Close()

        Catch myex As Exception
            cMsgBoxOK("Ok", "There was an Error Populating the Assigned Orders List.", "Error", False, False)

        End Try

    End Sub

    ''' <summary>
    ''' myFilter must be a complete condition, because a non-empty van name test and an
    ''' enabled-route test are appended after it with AND.
    ''' </summary>
    Private Sub PopSchedRoutes(ByVal myFilter As String)

        Dim i As Integer
        Dim rsLoad As New ADODB.Recordset
        Dim sSQL As String
        Dim iAssigned, iCapacity, iFree As Int16
        Dim myBackColour As Color
        Dim myForeColour As Color
        iAssigned = 0
        iCapacity = 0
        iFree = 0
        Dim lOrdSchedId As Int64 = 0

        Try

            ' ASSIGNED sums stock-type '1' quantities of live orders linked to the same scheduled
            ' route as the outer row, matched through its ORDSCHEDID, and is 0 when none match.
            ' DISTINCT collapses the repeated rows that the order-link join produces. ORDSCHEDID
            ' equals the scheduled route's SYSID when orders are linked and '0' otherwise.
            sSQL = "SELECT DISTINCT s3DISPSCHEDULEDROUTES.SYSID, s3DISPROUTES.rROUTENAME AS ROUTENAME, s3DISPSCHEDULEDROUTES.dDATE AS DATE, s3DISPROUTES.rROUTEDESC AS ROUTEDESC, s3DISPROUTES.rROUTECAPACITY AS ROUTECAPACITY, s3DISPSCHEDULEDROUTES.dROUTEID AS ROUTEID, s3DISPROUTESCHEDID.sSCHEDID AS SCHEDID, s3DISPROUTESCHED.sWEEK, s3DISPROUTESCHED.sBIWEEK, s3DISPROUTESCHED.sMONTH, s3DISPROUTESCHED.sONEOFF, s3DISPVANS.vNAME AS VANNAME, s3DISPVANS.vCAPACITY AS VANCAPACITY, s3DISPSCHEDVANS_1.vVANID AS VANID, ISNULL(s3ORDERSCHEDROUTES_1.oSCHEDROUTEID, '0') AS ORDSCHEDID, s3DISPROUTES.SYSID AS MAINROUTEID, ISNULL((SELECT SUM(s3ORDERDETAIL.sQTY) AS QTY FROM s3ORDERS LEFT OUTER JOIN s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID RIGHT OUTER JOIN s3ORDERSCHEDROUTES ON s3ORDERS.SYSID = s3ORDERSCHEDROUTES.oORDERID LEFT OUTER JOIN s3STOCKDESCRIPTION LEFT OUTER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID RIGHT OUTER JOIN s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM ON s3ORDERSCHEDROUTES.oORDERID = s3ORDERDETAIL.sORDERID LEFT OUTER JOIN s3DISPSCHEDVANS ON s3ORDERSCHEDROUTES.oSCHEDROUTEID = s3DISPSCHEDVANS.vSCHEDROUTEID AND s3DISPSCHEDVANS.vVANID = s3DISPSCHEDVANS_1.vVANID WHERE (s3STOCKTYPES.sTYPECODE = '1') AND (s3ORDERSTATUS.SYSID = " & cnstLIVEORDER & ") AND (s3ORDERSCHEDROUTES.oSCHEDROUTEID = s3ORDERSCHEDROUTES_1.oSCHEDROUTEID) GROUP BY s3ORDERSCHEDROUTES.oSCHEDROUTEID), 0) AS ASSIGNED FROM s3DISPROUTESCHED RIGHT OUTER JOIN s3DISPROUTESCHEDID ON s3DISPROUTESCHED.sROUTEID = s3DISPROUTESCHEDID.SYSID LEFT OUTER JOIN s3DISPROUTES ON s3DISPROUTESCHEDID.sSCHEDID = s3DISPROUTES.SYSID RIGHT OUTER JOIN s3DISPSCHEDVANS AS s3DISPSCHEDVANS_1 RIGHT OUTER JOIN s3ORDERSCHEDROUTES AS s3ORDERSCHEDROUTES_1 RIGHT OUTER JOIN s3DISPSCHEDULEDROUTES ON s3ORDERSCHEDROUTES_1.oSCHEDROUTEID = s3DISPSCHEDULEDROUTES.SYSID ON s3DISPSCHEDVANS_1.vSCHEDROUTEID = s3DISPSCHEDULEDROUTES.SYSID ON s3DISPROUTESCHEDID.SYSID = s3DISPSCHEDULEDROUTES.dROUTEID LEFT OUTER JOIN s3DISPVANS ON s3DISPSCHEDVANS_1.vVANID = s3DISPVANS.SYSID WHERE "
            sSQL = sSQL & myFilter & " AND (s3DISPVANS.vNAME <> '') AND s3DISPROUTES.rENABLED='True' ORDER BY DATE"

            rsLoad.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            lviewScheduledRoutes.Items.Clear()

            If rsLoad.RecordCount > 0 Then

                rsLoad.MoveFirst()
                lblSchedRoute.Text = "Scheduled Routes with Vans Assigned (" & rsLoad.RecordCount.ToString & ")"

                For i = 1 To rsLoad.RecordCount

                    lOrdSchedId = rsLoad.Fields("ORDSCHEDID").Value
                    iAssigned = rsLoad.Fields("ASSIGNED").Value
                    iCapacity = rsLoad.Fields("VANCAPACITY").Value
                    ' Free space can go negative. With a van capacity of 20 and 23 units assigned,
                    ' iFree is -3.
                    iFree = iCapacity - iAssigned
                    ' A row is green only while assigned is strictly below capacity. At 20 of 20
                    ' the row turns red, even though iFree is 0.
                    If iAssigned < iCapacity Then
                        myBackColour = Color.LimeGreen
                        myForeColour = Color.White
                    Else
                        myBackColour = Color.Red
                        myForeColour = Color.White
                    End If

                    ' The checks run in order and later ones overwrite earlier ones, so Monthly
                    ' wins over BI Weekly, Weekly and One Off when several flags are set. With no
                    ' flag set the type stays blank.
                    Dim sType As String = ""
                    If rsLoad.Fields("sONEOFF").Value = True Then sType = "One Off"
                    If rsLoad.Fields("sWEEK").Value = True Then sType = "Weekly"
                    If rsLoad.Fields("sBIWEEK").Value = True Then sType = "BI Weekly"
                    If rsLoad.Fields("sMONTH").Value = True Then sType = "Monthly"

                    Dim lServSchedRoutesID As Long = rsLoad.Fields("SYSID").Value
                    ' Column layout read elsewhere: 0 scheduled route SYSID, 1 route name, 2 date,
                    ' 3 type, 4 van name, 5 van capacity, 6 ORDSCHEDID, 7 assigned, 8 free, 9 main
                    ' route SYSID.
                    Dim lvi As New ListViewItem(lServSchedRoutesID)
                    lvi.SubItems.Add(rsLoad.Fields("ROUTENAME").Value)
                    ' ReAssignOrder converts this formatted text back to a Date and compares it
                    ' with dates, so that conversion depends on this format.
                    lvi.SubItems.Add(Format(rsLoad.Fields("DATE").Value, "ddd, dd/MM/yyyy"))
                    lvi.SubItems.Add(sType)
                    lvi.SubItems.Add(rsLoad.Fields("VANNAME").Value)
                    lvi.SubItems.Add(rsLoad.Fields("VANCAPACITY").Value)
                    lvi.SubItems.Add(rsLoad.Fields("ORDSCHEDID").Value)
                    lvi.SubItems.Add(iAssigned)
                    lvi.SubItems.Add(iFree)
                    lvi.SubItems.Add(rsLoad.Fields("MAINROUTEID").Value)
                    lvi.ForeColor = myForeColour
                    lvi.BackColor = myBackColour
                    lviewScheduledRoutes.Items.AddRange(New ListViewItem() {lvi})

                    rsLoad.MoveNext()

                Next

            Else
                lblSchedRoute.Text = "Scheduled Routes with Vans Assigned (0)"
            End If

            rsLoad.Close()

        Catch myex As Exception
            cMsgBoxOK("Ok", "There was an Error Populating the Scheduled Routes List.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Lists every route in s3DISPROUTES, enabled or not, with ALL first. When the table has no
    ''' routes, the combo is left empty and ALL is not added either.
    ''' </summary>
    Private Sub PopRouteNames(ByVal myComboBox As ComboBox)

        Dim sSQL As String = ""
        Dim rsRoute As New ADODB.Recordset
        Dim i As Int16

        Try

            sSQL = "SELECT rROUTENAME FROM s3DISPROUTES ORDER BY rROUTENAME"
            rsRoute.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            myComboBox.Items.Clear()

            If rsRoute.RecordCount > 0 Then
                myComboBox.Items.Add("ALL")
                ' The loop counts rows instead of testing EOF and relies on the cursor starting at
                ' the first row after Open.
                For i = 1 To rsRoute.RecordCount
                    myComboBox.Items.Add(rsRoute.Fields("rROUTENAME").Value)
                    rsRoute.MoveNext()
                Next
            End If

            rsRoute.Close()

        Catch myex As Exception
            cMsgBoxOK("Ok", "There was an Error Populating the Route Names.", "Error", False, False)
        End Try

    End Sub

    Private Sub dtpFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom.KeyDown
        ' Pressing Enter in either orders date picker reloads the orders list with the current
        ' filters.
        If e.KeyValue = Keys.Enter Then btnRefreshOrders.PerformClick()
    End Sub

    Private Sub dtpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        ' Keeps From no later than To by pulling From back to To. Together with
        ' dtpTo_ValueChanged, the range can never be inverted from either side.
        If dtpFrom.Value > dtpTo.Value Then dtpFrom.Value = dtpTo.Value
    End Sub

    Private Sub dtpTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo.KeyDown
        If e.KeyValue = Keys.Enter Then btnRefreshOrders.PerformClick()
    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        If dtpTo.Value < dtpFrom.Value Then dtpTo.Value = dtpFrom.Value
    End Sub

    ''' <summary>
    ''' The orders list is about to be rebuilt and its selection lost, so the unassign button is
    ''' disabled first.
    ''' </summary>
    Private Sub btnRefreshOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshOrders.Click

        btnDeleteRoute.Enabled = False

        Dim myFilter As String = ""
        Dim myRtNmeFilter As String = ""
        Dim myDateFilter As String = ""


        ' An empty name or ALL still adds a condition that the route name is not empty, so rows
        ' whose route name is NULL are dropped either way.
        If cboxRouteNames.Text = "" Or cboxRouteNames.Text = "ALL" Then
            myRtNmeFilter = " AND s3DISPROUTES.rROUTENAME <> '' "
        Else
            ' Apostrophes are doubled so that a route name such as O'Brien Rd stays inside the SQL
            ' string literal.
            myRtNmeFilter = myRtNmeFilter & " AND s3DISPROUTES.rROUTENAME = '" & Replace(cboxRouteNames.Text, "'", "''") & "' "
        End If

        If chkboxIncDate.Checked Then
            ' Only the date part of each picker is sent, in MM/dd/yyyy, and the route condition is
            ' appended after it.
            myDateFilter = " s3ORDERINFO.sACTDATE>='" & Format(dtpFrom.Value, "MM/dd/yyyy") & "' AND s3ORDERINFO.sACTDATE<='" & Format(dtpTo.Value, "MM/dd/yyyy") & "' " & myRtNmeFilter
            myFilter = myFilter & myDateFilter
        Else
            ' When the date range is off, a non-empty sACTDATE test takes its place, so that the
            ' route condition's leading AND still has a condition to follow.
            myFilter = myFilter & " s3ORDERINFO.sACTDATE<>'' AND s3ORDERINFO.sACTDATE<>''" & myRtNmeFilter
        End If

        PopAssignedOrders(myFilter, "")


    End Sub

    ''' <summary>
    ''' The combo is refilled each time it opens, so newly added routes appear without reopening the
    ''' form.
    ''' </summary>
    Private Sub cboxRouteNames_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxRouteNames.DropDown
        PopRouteNames(sender)
    End Sub

    Private Sub cboxRouteNames_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxRouteNames.KeyDown
        ' Swallowing keystrokes here and in KeyPress leaves picking from the drop-down as the only
        ' way to change the route filter.
        e.Handled = True
    End Sub

    Private Sub cboxRouteNames_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxRouteNames.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' The scheduled routes list is about to be rebuilt, so reassignment is disabled until both
    ''' lists have a selection again.
    ''' </summary>
    Private Sub btnRefreshSchedRoutes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshSchedRoutes.Click

        btnUpdateOrd.Enabled = False

        Dim myFilter As String = ""
        Dim myRtNmeFilter As String = ""
        Dim myDateFilter As String = ""

        If cboxRoute.Text = "" Or cboxRoute.Text = "ALL" Then
            myRtNmeFilter = " AND s3DISPROUTES.rROUTENAME <> '' "
        Else
            myRtNmeFilter = myRtNmeFilter & " AND s3DISPROUTES.rROUTENAME = '" & Replace(cboxRoute.Text, "'", "''") & "' "
        End If

        If chkboxDate.Checked Then
            ' The date range applies to the scheduled route's date, not the order's delivery date.
            myDateFilter = " s3DISPSCHEDULEDROUTES.dDATE>='" & Format(dtpFrom1.Value, "MM/dd/yyyy") & "' AND s3DISPSCHEDULEDROUTES.dDATE<='" & Format(dtpTo1.Value, "MM/dd/yyyy") & "'" & myRtNmeFilter
            myFilter = myFilter & myDateFilter
        Else
            myFilter = myFilter & " s3DISPSCHEDULEDROUTES.dDATE<>'' AND s3DISPSCHEDULEDROUTES.dDATE<>''" & myRtNmeFilter
        End If

        PopSchedRoutes(myFilter)

    End Sub

    Private Sub dtpFrom1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom1.KeyDown
        If e.KeyValue = Keys.Enter Then btnRefreshSchedRoutes.PerformClick()
    End Sub

    Private Sub dtpFrom1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFrom1.ValueChanged
        If dtpFrom1.Value > dtpTo1.Value Then dtpFrom1.Value = dtpTo1.Value
    End Sub

    Private Sub dtpTo1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo1.KeyDown
        If e.KeyValue = Keys.Enter Then btnRefreshSchedRoutes.PerformClick()
    End Sub

    Private Sub dtpTo1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo1.ValueChanged
        If dtpTo1.Value < dtpFrom1.Value Then dtpTo1.Value = dtpFrom1.Value
    End Sub

    Private Sub cboxRoute_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxRoute.DropDown
        PopRouteNames(sender)
    End Sub

    ''' <summary>
    ''' Removes the order's link to its scheduled route and clears its actual delivery date after
    ''' confirmation. The refresh timer is stopped first so that a tick during the modal prompt
    ''' cannot rebuild lviewOrders and drop the selection read below.
    ''' </summary>
    Private Sub btnDeleteRoute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteRoute.Click

        tRefresh.Enabled = False

        ' The work continues only when cMsgBox returns 1.
        If cMsgBox("Yes", "No", "This will make the Order UnAssigned." & vbCrLf & "Are you Sure you want to Delete the Scheduled Route Assigned to this Order?", "Confirm Delete", False, False) = 1 Then

            Dim myOleCmd As New OleDb.OleDbCommand()
            Dim myString As String
            Dim bDone As Boolean = False

            With myDad

                Try

                    ' The key is column 0 of the selected order, the SYSID of its
                    ' s3ORDERSCHEDROUTES row.
                    myString = "DELETE FROM s3ORDERSCHEDROUTES WHERE SYSID=" & lviewOrders.SelectedItems.Item(0).SubItems(0).Text
                    myOleCmd.CommandText = myString
                    myOleCmd.Connection = .myOleConnection
                    myOleCmd.ExecuteScalar()

                    Dim myOrdNo As String = Mid(lviewOrders.SelectedItems.Item(0).SubItems(1).Text, 3, Len(lviewOrders.SelectedItems.Item(0).SubItems(1).Text))
                    ' Setting sACTDATE to NULL makes the order fail the non-empty and range date
                    ' tests, so it leaves the assigned list on the refresh below.
                    myString = "UPDATE s3ORDERINFO SET sACTDATE=NULL WHERE sORDERID=" & myOrdNo
                    myOleCmd.CommandText = myString
                    myOleCmd.Connection = .myOleConnection
                    myOleCmd.ExecuteScalar()

                    UpdateUserModified(myOrdNo)
                    bDone = True

                Catch ex As Exception
                    cMsgBoxOK("Ok", "There was an Error UnAssigning the Order.", "Error", False, False)

                End Try

                ' Both lists are reloaded whether or not the writes succeeded, and the
                ' confirmation is shown only when every step finished.
                btnRefreshOrders.PerformClick()
                btnRefreshSchedRoutes.PerformClick()
                btnDeleteRoute.Enabled = False
                btnUpdateOrd.Enabled = False
                If bDone Then cMsgBoxOK("Ok", "The Scheduled Route was Removed from the Order." & vbCrLf & "The Order is now UnAssigned.", "Delete Confirmed", False, False)

            End With

        End If

        ' The timer is restarted on both the Yes and No paths.
        tRefresh.Enabled = True

    End Sub

    ''' <summary>
    ''' Stamps s3ORDERS with today's date as MM/dd/yyyy, the time as HH:mm:ss and the current
    ''' UserId. These are three separate updates, so an error stops the ones after it and shows a
    ''' single message.
    ''' </summary>
    Private Sub UpdateUserModified(ByVal myOrdNo As String)
        Try
            UpdateData("s3ORDERS", "LASTUPDATE", "'" & Format(Now(), "MM/dd/yyyy") & "'", "SYSID=" & myOrdNo)
            UpdateData("s3ORDERS", "LASTTIME", "'" & Format(Now(), "HH:mm:ss") & "'", "SYSID=" & myOrdNo)
            ' Str puts a leading space before a non-negative number, for example " 5", which SQL
            ' accepts as a numeric literal.
            UpdateData("s3ORDERS", "LASTUSER", Str(myDad.UserId), "SYSID=" & myOrdNo)
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Updating the User Modified Details.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Builds UPDATE table SET field=value WHERE condition. mySetVal must already be a SQL literal,
    ''' so callers wrap text values in quotes. Exceptions are not caught here and reach the caller's
    ''' Try.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)

        With myDad
            Dim sSQL As String = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere
            Dim myOleCmd1 As New OleDb.OleDbCommand()
            myOleCmd1.CommandText = sSQL
            myOleCmd1.Connection = .myOleConnection
            myOleCmd1.ExecuteScalar()
        End With

    End Sub

    ''' <summary>
    ''' Checks whether the order's delivery postcode lies near the selected scheduled route before
    ''' asking for confirmation. The postcode is converted to a grid reference, and WhichRoute finds
    ''' the route with the nearest waypoint in range. That route is compared with column 9, the
    ''' selected route's main SYSID. Either result still allows reassignment; only the confirmation
    ''' text differs.
    ''' </summary>
    Private Sub btnUpdateOrd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateOrd.Click

        tRefresh.Enabled = False
        Dim sngNewRouteID As Int64
        ' The "SO" prefix is stripped by taking the text from its third character on.
        Dim lOrdNo As Int64 = CLng(Mid(lviewOrders.SelectedItems.Item(0).SubItems(1).Text, 3, Len(lviewOrders.SelectedItems.Item(0).SubItems(1).Text)))
        ' An order with no delivery postcode, or a postcode missing from s3UKPOST, yields easting
        ' and northing 0.
        Dim myNE As GRIDREF = GetNorthEast(GetDelPostcode(CStr(lOrdNo)))

        ' WhichRoute returns 0 when no waypoint covers the point, which leads to the warning text
        ' unless the selected route's id is also 0.
        sngNewRouteID = WhichRoute(myNE.E, myNE.N)

        Dim blnNewRouteIsClose As Boolean
        Dim sConfirm As String = ""
        If sngNewRouteID = CDbl(lviewScheduledRoutes.SelectedItems.Item(0).SubItems(9).Text) Then
            blnNewRouteIsClose = True
            sConfirm = "ReAssign this Order with the Selected Scheduled Route?"
        Else
            blnNewRouteIsClose = False
            sConfirm = "This Order doesn't appear to fit on the Scheduled Route as none of it's Waypoints are close enough." & vbCrLf & "Are you sure you want to ReAssign it?"
        End If
        If cMsgBox("Yes", "No", sConfirm, "Confirm ReAssignment", False, False) = 1 Then
            ReAssignOrder()
        End If

        tRefresh.Enabled = True

    End Sub

    ''' <summary>
    ''' Moves the selected order to the selected scheduled route after a date check chosen by the
    ''' order's progress level and a van capacity check. It updates the link row, the actual date
    ''' and the notes, then reloads both lists. Levels below 2, including 0 when no order row is
    ''' found, set neither flag, so nothing is written and no message is shown.
    ''' </summary>
    Private Sub ReAssignOrder()

        Dim iNewCapacity As Short = CShort(lviewScheduledRoutes.SelectedItems.Item(0).SubItems(5).Text)
        Dim iTakenCapacity As Integer = 0
        Dim iOrderUnits As Short = 0
        Dim iAvailCapacity As Integer = 0
        Dim sSQL As String = ""
        Dim rsData As New ADODB.Recordset
        Dim newDate As Date
        Dim myOrdNo As String = Mid(lviewOrders.SelectedItems.Item(0).SubItems(1).Text, 3, Len(lviewOrders.SelectedItems.Item(0).SubItems(1).Text))
        Dim iOrdLevel As Int16 = 0
        ' Two weeks is the fallback period used when the settings row with iROW 2 is missing.
        Dim iOrdPeriod As Int16 = 2
        Dim bWithinRange As Boolean = False
        Dim iDatesProb As Int16 = 0

        sSQL = "SELECT * FROM s3ORDERS LEFT OUTER JOIN "
        sSQL = sSQL & "s3ORDERPROGRESS ON s3ORDERS.ORDPROGRESS = s3ORDERPROGRESS.SYSID "
        sSQL = sSQL & "WHERE s3ORDERS.SYSID=" & myOrdNo
        rsData.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rsData.RecordCount > 0 Then
            iOrdLevel = rsData.Fields("oORDER").Value
            newDate = rsData.Fields("ORDDATE").Value
        End If
        rsData.Close()

        ' For levels 2 to 4, non-service orders need a scheduled date on or after the order date
        ' plus WEEKSTOPULL weeks, and service orders pass straight through.
        If iOrdLevel >= 2 And iOrdLevel <= 4 Then
            Dim Serv As String = GetID("sLEVEL3", "s3ORDERTYPE", "sORDID=" & myOrdNo, myDad).ToString
            If Serv <> cnstSERVICE Then
                Dim myReturnDate As Date
                sSQL = "SELECT * FROM s3GBDBVARS WHERE iROW=2"
                rsData.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If rsData.RecordCount > 0 Then
                    iOrdPeriod = rsData.Fields("WEEKSTOPULL").Value
                End If
                rsData.Close()
                ' For example, with WEEKSTOPULL at 3 the earliest allowed date is the order date
                ' plus 21 days. A date one day earlier sets iDatesProb to 1, and the message
                ' quotes 21 days.
                myReturnDate = newDate.AddDays(iOrdPeriod * 7)
                If lviewScheduledRoutes.SelectedItems.Item(0).SubItems(2).Text >= myReturnDate Then
                    bWithinRange = True
                Else
                    iDatesProb = 1
                End If
            Else 'Service order
                bWithinRange = True
            End If
        End If

        If iOrdLevel > 4 Then
            ' For levels above 4, the scheduled date must be later than the current date and time.
            If lviewScheduledRoutes.SelectedItems.Item(0).SubItems(2).Text > Now() Then
                bWithinRange = True
            Else
                iDatesProb = 2
            End If
        End If

        If bWithinRange = True Then

            ' Column 6 is ORDSCHEDID, the scheduled route's id when it already has linked orders,
            ' so the taken figure counts live units already on that route.
            iTakenCapacity = GetAssignedCapacity(CLng(lviewScheduledRoutes.SelectedItems.Item(0).SubItems(6).Text))

            iOrderUnits = GetNoOfUnits(CLng(Microsoft.VisualBasic.Right(lviewOrders.SelectedItems.Item(0).SubItems(1).Text, Len(lviewOrders.SelectedItems.Item(0).SubItems(1).Text) - 2)))

            ' For example, a van capacity of 30 with 24 units taken leaves 6. An order of 8 units
            ' is then refused with a message quoting 8 and 6.
            iAvailCapacity = iNewCapacity - iTakenCapacity

            If iAvailCapacity >= iOrderUnits Then


                Dim myOleCmd As New OleDb.OleDbCommand()
                Dim myString, myStrNotes As String
                Dim bDone As Boolean = False

                With myDad

                    Try

                        ' Repoints the existing link row at the new scheduled route and records
                        ' who made the change and when, to the minute.
                        myString = "UPDATE s3ORDERSCHEDROUTES SET oSCHEDROUTEID=" & lviewScheduledRoutes.SelectedItems.Item(0).SubItems(0).Text & ","
                        myString = myString & "iUSERID=" & myDad.UserId.ToString & ","
                        myString = myString & "dDATETIME='" & Format(Now(), "MM/dd/yyyy HH:mm") & "'"

                        myString = myString & " WHERE SYSID=" & lviewOrders.SelectedItems.Item(0).SubItems(0).Text
                        myOleCmd.CommandText = myString
                        myOleCmd.Connection = .myOleConnection
                        myOleCmd.ExecuteScalar()

                        ' The scheduled date is parsed back from the list text and becomes the
                        ' order's actual delivery date.
                        Dim sDate As Date = lviewScheduledRoutes.SelectedItems.Item(0).SubItems(2).Text

                        myString = "UPDATE s3ORDERINFO SET sACTDATE='" & Format(sDate, "MM/dd/yyyy") & "'"
                        myString = myString & " WHERE sORDERID=" & myOrdNo
                        myOleCmd.CommandText = myString
                        myOleCmd.Connection = .myOleConnection
                        myOleCmd.ExecuteScalar()

                        ' The new note is put in front of the existing sNOTES2 text, so the latest
                        ' request appears first.
                        Dim myStr As String = myDad.lbluser.Text & " : " & Format(Now(), "dd/MM/yyyy HH:mm:ss") & " - Has requested the following New Delivery Date (" & Format(sDate, "dd/MM/yyyy") & ") for this for Order." & vbCrLf & vbCrLf
                        myStrNotes = GetText("sNOTES2", "S3ORDERINFO", "sORDERID=" & myOrdNo, myDad)
                        myStr = myStr & myStrNotes

                        ' The notes text goes in as a parameter. OleDb binds ? placeholders by
                        ' position, so the name given below is not used for matching. Only this
                        ' third command on the shared command object carries a parameter.
                        myString = "UPDATE s3ORDERINFO SET sNOTES2=?"
                        myString = myString & " WHERE sORDERID=" & myOrdNo
                        myOleCmd.CommandText = myString
                        myOleCmd.Parameters.AddWithValue("@NOTES2", myStr)
                        myOleCmd.Connection = .myOleConnection
                        myOleCmd.ExecuteScalar()

                        UpdateUserModified(myOrdNo)
                        bDone = True

                    Catch ex As Exception
                        cMsgBoxOK("Ok", "There was an Error ReAssigning the Order with the Selected Scheduled Route.", "Error", False, False)

                    End Try

                    btnRefreshOrders.PerformClick()
                    btnRefreshSchedRoutes.PerformClick()
                    btnDeleteRoute.Enabled = False
                    btnUpdateOrd.Enabled = False
                    If bDone Then
                        ' Linked internal orders are changed only after every update above has
                        ' succeeded.
                        ChangeLinkedInternalOrds(myOrdNo, False, myDad)
                        cMsgBoxOK("Ok", "The Order was ReAssigned with the Selected Scheduled Route.", "ReAssignment Confirmed", False, False)
                    End If

                End With
            Else
                cMsgBoxOK("Ok", "You are trying to add " & iOrderUnits.ToString & " units when there are only " & iAvailCapacity.ToString & " units left to add. Either increase Van Capacity or Assign the Order to another Scheduled Route.", "Capacity of Van Reached", False, False)
            End If
        End If

        ' Date problems are reported after the capacity branch, and only one of the two can be set
        ' for a given order level.
        If iDatesProb = 1 Then
            cMsgBoxOK("Ok", "You cannot ReAssign this Order as the Schedule Date is not greater than the " & (iOrdPeriod * 7).ToString & " days allowed from the Order Date.", "Schedule Date Problem", False, False)
        End If

        If iDatesProb = 2 Then
            cMsgBoxOK("Ok", "You cannot ReAssign this Order as the Schedule Date is not greater than Todays Date.", "Schedule Date Problem", False, False)
        End If

    End Sub

    ''' <summary>
    ''' Builds an email body that names the user and the old and new dates, then lists each purchase
    ''' order linked to the order's detail lines with its supplier and creator. The body is sent
    ''' from cnstOrdersEmail to every non-empty address stored under eCODE 6.
    ''' </summary>
    Private Sub SendBroughForwardEmails(ByVal myOrd As String, ByVal myOrdDate As Date, ByVal myRouteDate As Date)

        Dim strSQL As String = ""
        Dim rsData As New ADODB.Recordset
        Dim strEmail As String = ""
        Dim strMessage As String = ""
        Dim EmailToRecep As String = ""
        strMessage = "SO" & myOrd & " has been brought forward by " & myDad.lbluser.Text & " from " & myOrdDate & " to " & myRouteDate & "." & vbCrLf & vbCrLf
        'Compile the message
        strMessage = strMessage & "Please check that the following Purchase Orders will arrive on time and that all relevant "
        strMessage = strMessage & "personnel are informed." & vbCrLf & vbCrLf
        ' DISTINCT lists each purchase order, supplier and creator combination once, even when
        ' several detail lines share a PO number.
        strSQL = "SELECT DISTINCT s3ORDERDETAIL.sPONO, s3SUPPLIERS.sCOMPANYNAME, s3STAFF.FORENAME, s3STAFF.SURNAME "
        strSQL = strSQL & "FROM s3STAFF RIGHT OUTER JOIN "
        strSQL = strSQL & "s3POMAIN ON s3STAFF.USERid = s3POMAIN.pORDEREDBY LEFT OUTER JOIN "
        strSQL = strSQL & "s3SUPPLIERS ON s3POMAIN.pSUPPNAME = s3SUPPLIERS.SYSID RIGHT OUTER JOIN "
        strSQL = strSQL & "s3ORDERDETAIL ON s3POMAIN.pPONO = s3ORDERDETAIL.sPONO "
        strSQL = strSQL & "WHERE (sORDERID = " & myOrd & ") AND (sPONO IS NOT NULL) ORDER BY sPONO"
        rsData.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rsData.RecordCount > 0 Then
            rsData.MoveFirst()
            EmailToRecep = "The Following Purchase Order Numbers are associated with this order." & vbCrLf & vbCrLf
            While Not rsData.EOF
                'Compile the message
                EmailToRecep = EmailToRecep & rsData.Fields("sPONO").Value & " for supplier '" & rsData.Fields("sCOMPANYNAME").Value & "' created by '" & rsData.Fields("FORENAME").Value & " " & rsData.Fields("SURNAME").Value & "'" & vbCrLf
                rsData.MoveNext()
            End While
        Else
            ' With no linked purchase orders, the body says so instead of listing any.
            EmailToRecep = "There are no Purchase Order Numbers associated with this order."
        End If
        rsData.Close()
        strMessage = strMessage & EmailToRecep

        strSQL = "SELECT * FROM s3EMAILVALUES WHERE eCODE=6"
        rsData.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rsData.RecordCount > 0 Then
            rsData.MoveFirst()
            While Not rsData.EOF
                strEmail = FixNull(rsData.Fields("eVALUE").Value)
                ' Blank or NULL address rows are skipped, so each remaining row gets its own
                ' email.
                If strEmail <> "" Then
                    SendEmail(cnstOrdersEmail, strEmail, "Order Brought Forward (SO" & myOrd & ")", strMessage, False, Nothing, "")
                End If
                rsData.MoveNext()
            End While
        End If

    End Sub

    ''' <summary>
    ''' Unassign needs only an order selection, while reassign needs a selection in both lists.
    ''' </summary>
    Private Sub lviewOrders_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewOrders.SelectedIndexChanged
        If lviewOrders.SelectedItems.Count > 0 Then
            btnDeleteRoute.Enabled = True
            If lviewScheduledRoutes.SelectedItems.Count > 0 Then
                btnUpdateOrd.Enabled = True
            Else
                btnUpdateOrd.Enabled = False
            End If
        Else
            btnUpdateOrd.Enabled = False
            btnDeleteRoute.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the orders handler so that reassign is enabled whichever list is clicked last.
    ''' </summary>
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

    Private Sub txtFindOrder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindOrder.KeyDown

        ' Enter with a number searches by order id alone, ignoring route and date filters.
        ' IsNumeric is checked here because KeyPress filtering only covers typed characters.
        If txtFindOrder.Text <> "" Then
            If e.KeyCode = Windows.Forms.Keys.Enter AndAlso IsNumeric(txtFindOrder.Text) Then
                ' The first fragment is empty, so the order condition follows WHERE directly and
                ' the live-status AND follows it.
                PopAssignedOrders("", "s3ORDERSCHEDROUTES.oORDERID=" & txtFindOrder.Text)
            End If
        End If

    End Sub

    Private Sub txtFindOrder_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindOrder.KeyPress
        ' Only digits and backspace (character code 8) get through. Every other key is marked
        ' handled and dropped.
        If Not Char.IsNumber(e.KeyChar) Then
            If Asc(e.KeyChar).ToString <> 8 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub cboxRoute_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxRoute.KeyDown
        ' As with cboxRouteNames, typing is blocked so the route filter can only be set from the
        ' list.
        e.Handled = True
    End Sub

    Private Sub cboxRoute_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxRoute.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Sums stock-type '1' quantities of live orders linked to the given scheduled route id. The
    ''' result is grouped by van, type, route and status, and only the first row's QTY is read. Both
    ''' no rows and any error return 0, because the Catch is empty.
    ''' </summary>
    Private Function GetAssignedCapacity(ByRef myOrderSchedId As Int64) As Int16

        Dim sSQL As String = ""
        Dim rsInfo As New ADODB.Recordset
        Dim iQty As Int16 = 0

        Try
            sSQL = "SELECT s3DISPSCHEDVANS.vVANID AS VANID, s3STOCKTYPES.sTYPECODE, SUM(s3ORDERDETAIL.sQTY) AS QTY, "
            sSQL = sSQL & "s3ORDERSTATUS.SYSID AS ORDSTATUSID, s3ORDERSTATUS.sCODE AS ORDSTATUSCODE "
            sSQL = sSQL & "FROM s3ORDERS LEFT OUTER JOIN "
            sSQL = sSQL & "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID RIGHT OUTER JOIN "
            sSQL = sSQL & "s3ORDERSCHEDROUTES ON s3ORDERS.SYSID = s3ORDERSCHEDROUTES.oORDERID LEFT OUTER JOIN "
            sSQL = sSQL & "s3STOCKDESCRIPTION LEFT OUTER JOIN "
            sSQL = sSQL & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID RIGHT OUTER JOIN "
            sSQL = sSQL & "s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM ON "
            sSQL = sSQL & "s3ORDERSCHEDROUTES.oORDERID = s3ORDERDETAIL.sORDERID LEFT OUTER JOIN "
            sSQL = sSQL & "s3DISPSCHEDVANS ON s3ORDERSCHEDROUTES.oSCHEDROUTEID = s3DISPSCHEDVANS.vSCHEDROUTEID "
            sSQL = sSQL & "GROUP BY s3DISPSCHEDVANS.vVANID, s3STOCKTYPES.sTYPECODE, s3ORDERSCHEDROUTES.oSCHEDROUTEID, "
            sSQL = sSQL & "s3ORDERSTATUS.SYSID, s3ORDERSTATUS.sCODE "
            sSQL = sSQL & "HAVING (s3STOCKTYPES.sTYPECODE = '1') AND (s3ORDERSCHEDROUTES.oSCHEDROUTEID =" & myOrderSchedId.ToString & ") "
            sSQL = sSQL & "AND (s3ORDERSTATUS.SYSID =" & cnstLIVEORDER & ")"

            rsInfo.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            If rsInfo.RecordCount > 0 Then
                iQty = rsInfo.Fields("QTY").Value
            End If

            rsInfo.Close()

        Catch ex As Exception

        End Try

        Return iQty

    End Function

    ''' <summary>
    ''' Sums one order's detail quantities whose stock type code is '1'. For example, lines of 3 and
    ''' 5 of that type plus 2 of another type give 8. It returns 0 when there are no such lines or
    ''' the query fails.
    ''' </summary>
    Private Function GetNoOfUnits(ByRef MyOrderNo As Int64) As Int16

        Dim sSQL As String = ""
        Dim rsInfo As New ADODB.Recordset
        Dim iQty As Int16 = 0

        Try
            sSQL = "SELECT SUM(s3ORDERDETAIL.sQTY) AS QTY "
            sSQL = sSQL & "FROM s3STOCKDESCRIPTION LEFT OUTER JOIN "
            sSQL = sSQL & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID RIGHT OUTER JOIN "
            sSQL = sSQL & "s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM "
            sSQL = sSQL & "GROUP BY s3STOCKTYPES.sTYPECODE, s3ORDERDETAIL.sORDERID "
            sSQL = sSQL & "HAVING (s3STOCKTYPES.sTYPECODE = '1') AND (s3ORDERDETAIL.sORDERID =" & MyOrderNo.ToString & ")"

            rsInfo.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            If rsInfo.RecordCount > 0 Then
                iQty = rsInfo.Fields("QTY").Value
            End If

            rsInfo.Close()

        Catch ex As Exception

        End Try

        Return iQty

    End Function

    ''' <summary>
    ''' Reloads both lists on each tick. The selections are lost with the reload, so both action
    ''' buttons are disabled, and any error is ignored.
    ''' </summary>
    Private Sub tRefresh_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tRefresh.Tick
        Try
            btnRefreshOrders.PerformClick()
            btnRefreshSchedRoutes.PerformClick()
            btnDeleteRoute.Enabled = False
            btnUpdateOrd.Enabled = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns the postcode of the order's delivery address flagged DELIVERY 'Y'. When there is
    ''' none, MoveFirst on the empty set throws, the recordset is closed, and an empty string is
    ''' returned.
    ''' </summary>
    Private Function GetDelPostcode(ByVal cONO As String) As String

        Dim rsInfo As ADODB.Recordset = Nothing
        Dim strDelPost As String = ""

        Try
            rsInfo = GetData("s3CUSTOMERADDRESSES RIGHT OUTER JOIN s3ORDERS ON s3CUSTOMERADDRESSES.SYSID = s3ORDERS.DELADDID", "POSTCODE", "s3ORDERS.SYSID=" & cONO & " AND s3CUSTOMERADDRESSES.DELIVERY='Y'")
            rsInfo.MoveFirst()
            strDelPost = rsInfo.Fields("POSTCODE").Value.ToString
            rsInfo.Close()
        Catch ex As Exception
            If rsInfo IsNot Nothing AndAlso rsInfo.State = ADODB.ObjectStateEnum.adStateOpen Then rsInfo.Close()
        End Try
        Return strDelPost

    End Function

    ''' <summary>
    ''' Looks up the exact PCD match, so the postcode must be stored in the same form. It returns 0
    ''' and 0 when no row is found. There is no Try here, so a query error reaches the caller.
    ''' </summary>
    Private Function GetNorthEast(ByVal sPostCode As String) As GRIDREF

        Dim rsData As New ADODB.Recordset
        Dim myNE As GRIDREF
        myNE.E = 0 : myNE.N = 0

        Dim sSQL As String = "SELECT * FROM s3UKPOST WHERE PCD='" & Replace(sPostCode, "'", "''") & "'"

        rsData.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If rsData.RecordCount > 0 Then
            myNE.N = rsData.Fields("GRN").Value
            myNE.E = rsData.Fields("GRE").Value
        End If
        rsData.Close()

        Return myNE

    End Function

    ''' <summary>
    ''' Scans every waypoint and keeps the route of the nearest one whose distance is within its own
    ''' rWAYDIST. For example, waypoint A on route 4 at 3.0 with limit 5 and waypoint B on route 7
    ''' at 2.5 with limit 2 give 4. Ties keep the earlier row, and the result is 0 when none
    ''' qualify.
    ''' </summary>
    Private Function WhichRoute(ByVal Eastings As Integer, ByVal Northings As Integer) As Int64
        Dim wayPointDistance, Previous As Double
        Dim iReturnVal As Long = 0
        Dim myWAYS As New ADODB.Recordset
        ' Starting at 9999 means a waypoint at that distance or more is never chosen, even when
        ' its limit allows it.
        Previous = 9999
        myWAYS = GetData("s3DISPROUTESWAYPOINTS", "*", "SYSID>0")
        Try
            ' An empty waypoint table makes MoveFirst throw, which the Catch turns into a result
            ' of 0.
            myWAYS.MoveFirst()
            Do While Not myWAYS.EOF
                wayPointDistance = HowFarIsKM(Eastings, Northings, myWAYS.Fields("rWAYREFE").Value, myWAYS.Fields("rWAYREFN").Value)
                If wayPointDistance <= myWAYS.Fields("rWAYDIST").Value Then
                    If Previous > wayPointDistance Then
                        Previous = wayPointDistance
                        iReturnVal = myWAYS.Fields("rROUTEID").Value
                    End If
                End If
                myWAYS.MoveNext()
            Loop
        Catch myError As Exception

        End Try
        myWAYS.Close()
        Return iReturnVal
    End Function

    ''' <summary>
    ''' Returns the recordset still open, and the caller must close it.
    ''' </summary>
    Private Function GetData(ByVal sTable As String, ByVal sField As String, ByVal sWhere As String) As ADODB.Recordset
        Dim myData As New ADODB.Recordset
        Dim mySQL As String = "SELECT " & sField & " FROM " & sTable & " WHERE " & sWhere
        myData.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Return myData
    End Function

    ''' <summary>
    ''' Takes the straight-line distance between two grid points and divides it by 100. For example,
    ''' (0,0) to (300,400) gives a distance of 500, which becomes 5.
    ''' </summary>
    Private Function HowFarIsKM(ByVal iStartX As Integer, ByVal iStartY As Integer, ByVal iEndX As Integer, ByVal iEndY As Integer) As Double
        Dim distance As Double
        Dim A, B As Double
        If (iStartX > iEndX) Then
            A = iStartX - iEndX
        Else
            A = iEndX - iStartX
        End If
        If (iStartY > iEndY) Then
            B = iStartY - iEndY
        Else
            B = iEndY - iStartY
        End If
        A *= A
        B *= B

        distance = Math.Sqrt(A + B)
        distance /= 100

        Return distance

    End Function

    ''' <summary>
    ''' Picking a route reloads the orders list straight away, without a separate refresh click.
    ''' </summary>
    Private Sub cboxRouteNames_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxRouteNames.SelectedIndexChanged
        btnRefreshOrders.PerformClick()
    End Sub

    Private Sub cboxRoute_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxRoute.SelectedIndexChanged
        btnRefreshSchedRoutes.PerformClick()
    End Sub

    Private Sub txtFindOrder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFindOrder.TextChanged

    End Sub

#Region "Help"

    ''' <summary>
    ''' Uses the hovered control's Text as the help title, falling back to "Help" when the control
    ''' has no Text or it is empty. The form name and control name are passed on to ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myStr As String
        Try
            myStr = sender.text
        Catch myEx As Exception
            myStr = "Help"
        End Try
        If myStr = "" Then myStr = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, myStr, Nothing)

    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first so nested controls also show help on hover. The form
    ''' itself gets no handler, only the controls inside it.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim CurrentControl As Control
        For Each CurrentControl In ParentCont.Controls
            If CurrentControl.Controls.Count > 0 Then ItterateControls(CurrentControl)
            Try
                AddHandler CurrentControl.MouseHover, AddressOf DoHelp
            Catch myEx As Exception
            End Try
        Next CurrentControl
    End Sub
#End Region


    ''' <summary>
    ''' Help handlers are attached once at load, after InitializeComponent has created every
    ''' control.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

End Class
