''' <summary>
''' A form for assigning vans to scheduled delivery routes, built from three list views that are
''' reloaded from the database: all vans, scheduled routes filtered by route name and date range,
''' and existing van assignments within a second date range. Selecting rows in these lists enables
''' the Assign, Change and Remove buttons, which insert, update or delete rows in s3DISPSCHEDVANS
''' and then reload the assignments list. Reads go through myDad.myConnection (ADODB) and writes
''' through myDad.myOleConnection (OleDb), so myDad must be set before FormStart or any list loads.
''' The tRefreshLists timer reloads all three lists and clears the button states, so each write
''' handler pauses it while its prompts and commands run. Each list keys its rows by the SYSID held
''' in SubItems(0), and the handlers read other values back from fixed subitem positions.
''' </summary>
Public Class frmDispAssignVan
    ''' <summary>
    ''' Its bAssignVan flag is set to False when this form is disposed.
    ''' </summary>
    Public mymum As frmDispManageRoutes
    Public MainForm As System.Windows.Forms.Form
    ''' <summary>
    ''' Supplies both database connections and is passed to the shared helpers (GetID, GetNewSeed,
    ''' DelUserScreen, ShowHelp).
    ''' </summary>
    Public myDad As frmBellerophon

    'Drawing in Paint Section
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' The base background is painted first, so the gradient below is drawn on top of it.
        MyBase.OnPaintBackground(e)
        ' If creating or filling the brush fails, the error is skipped and only the base
        ' background remains.
        On Error Resume Next
        ' The gradient runs from white to the colour built from stdCRed, stdCGreen and stdCBlue,
        ' across the whole client area on the backward diagonal.
        Dim br As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        ' When bRemote is True the gradient is not drawn, though the brush is still created and
        ' disposed.
        If Not bRemote Then
            e.Graphics.FillRectangle(br, Me.ClientRectangle)
        End If
        ' The brush is disposed on both branches, because it is created before the bRemote test.
        br.Dispose()
    End Sub

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Form SUBS "
    ''' <summary>
    ''' Each cleanup step has its own Try, so a failure in the first one (for example, mymum never
    ''' set) still lets DelUserScreen run.
    ''' </summary>
    Private Sub frmDispAssignVan_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        'set lists not active
        Try
            mymum.bAssignVan = False
        Catch ex As Exception

        End Try
        Try
            ' Me.Tag and myDad are passed to DelUserScreen, so Tag must still hold whatever value
            ' the opener gave it.
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs on Load and applies Skin to the form; frmGen_Load handles the same event to attach the
    ''' help handlers.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub
    ''' <summary>
    ''' Called by the opener after myDad is set; it sets the default filters and loads all three
    ''' lists.
    ''' </summary>
    Public Sub FormStart()

        ' "ALL" makes the scheduled-routes filter match every route name.
        cboxRouteNames.Text = "ALL"
        dtpFrom.Value = Now
        ' The end date is taken from dtpFrom.Value, as it stands after dtpFrom's ValueChanged
        ' handler has run, so both windows span 14 days from that start.
        dtpTo.Value = dtpFrom.Value.AddDays(14)

        dtpAVFrom.Value = Now
        dtpAVTo.Value = dtpAVFrom.Value.AddDays(14)

        PopVansLIST()
        PopVanAssignments()
        ' Uses the same filter-building path as a user click, so the first load of scheduled
        ' routes matches a manual refresh.
        btnRefreshSchedRoutes.PerformClick()
    End Sub
    ''' <summary>
    ''' Loads every van into lviewVans with columns SYSID, name, size, distance, capacity and
    ''' driver; other handlers read SubItems(0) as the van id, SubItems(1) as its name and
    ''' SubItems(4) as its capacity.
    ''' </summary>
    Private Sub PopVansLIST()
        Try
            With lviewVans
                Dim lItem As ListViewItem
                Dim rsTemp As ADODB.Recordset
                Dim strSQL As String

                rsTemp = New ADODB.Recordset
                strSQL = "SELECT s3DISPVANS.SYSID, s3DISPVANS.vNAME AS NAME, s3DISPVANSIZES.vVANSIZE AS SIZE, "
                strSQL = strSQL & "s3DISPVANS.vDISTANCE AS DIST, s3DISPVANS.vCAPACITY AS CAPACITY, "
                strSQL = strSQL & "s3DISPVANS.vDRIVER AS DRIVER "
                strSQL = strSQL & "FROM s3DISPVANS LEFT OUTER JOIN "
                ' The LEFT OUTER JOIN keeps vans whose vSIZE has no matching size row; their SIZE
                ' comes back null.
                strSQL = strSQL & "s3DISPVANSIZES ON s3DISPVANS.vSIZE = s3DISPVANSIZES.SYSID "
                strSQL = strSQL & "ORDER BY s3DISPVANS.vNAME"
                ' A static cursor is needed so that RecordCount gives the row count used by the
                ' loop below.
                rsTemp.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenStatic)

                lviewVans.Items.Clear()
                Dim i As Short
                If rsTemp.RecordCount > 0 Then
                    lblVansLIST.Text = "Available Vans (" & rsTemp.RecordCount.ToString & ")"
                    'loops through the recordsets
                    rsTemp.MoveFirst()
                    For i = 1 To rsTemp.RecordCount
                        Dim myTY As Long = rsTemp.Fields("SYSID").Value
                        ' The Long id is converted to its text, which becomes the item's Text and
                        ' SubItems(0).
                        lItem = New ListViewItem(myTY)
                        lItem.SubItems.Add(rsTemp.Fields("NAME").Value)
                        ' SIZE can be null because of the outer join, so it goes through FixNull,
                        ' as does DRIVER.
                        lItem.SubItems.Add(FixNull(rsTemp.Fields("SIZE").Value))
                        lItem.SubItems.Add(rsTemp.Fields("DIST").Value)
                        lItem.SubItems.Add(rsTemp.Fields("CAPACITY").Value)
                        lItem.SubItems.Add(FixNull(rsTemp.Fields("DRIVER").Value))
                        .Items.AddRange(New ListViewItem() {lItem})
                        rsTemp.MoveNext()
                    Next i
                Else
                    lblVansLIST.Text = "Available Vans (0)"
                End If
                rsTemp.Close()
            End With
        Catch ex As Exception
            ' On any error the list may be partly filled; the message is the only signal.
            cMsgBoxOK("Ok", "There was an Error Populating the Available Vans List.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' myFilter is a WHERE clause without the WHERE keyword, built by btnRefreshSchedRoutes_Click.
    ''' Rows fill lviewScheduledRoutes as SYSID, route name, formatted date, schedule type and
    ''' ROUTEID; btnAssignVan_Click reads SubItems(0), (2) and (4).
    ''' </summary>
    Private Sub PopSchedRoutes(ByVal myFilter As String)
        Try
            With lviewScheduledRoutes
                Dim lItem As ListViewItem
                Dim rsTemp As ADODB.Recordset
                Dim strSQL As String
                Dim strType As String

                rsTemp = New ADODB.Recordset
                strSQL = "SELECT DISTINCT s3DISPSCHEDULEDROUTES.SYSID, s3DISPROUTES.rROUTENAME AS ROUTENAME, "
                strSQL = strSQL & "s3DISPSCHEDULEDROUTES.dDATE AS DATE, s3DISPROUTES.rROUTEDESC AS ROUTEDESC, "
                strSQL = strSQL & "s3DISPROUTES.rROUTECAPACITY AS CAPACITY, s3DISPSCHEDULEDROUTES.dROUTEID AS ROUTEID, "
                strSQL = strSQL & "s3DISPROUTESCHEDID.sSCHEDID AS SCHEDID, s3DISPROUTESCHED.sWEEK, "
                strSQL = strSQL & "s3DISPROUTESCHED.sBIWEEK, s3DISPROUTESCHED.sMONTH, s3DISPROUTESCHED.sONEOFF "
                strSQL = strSQL & "FROM s3DISPROUTESCHED RIGHT OUTER JOIN "
                strSQL = strSQL & "s3DISPROUTESCHEDID ON s3DISPROUTESCHED.sROUTEID = s3DISPROUTESCHEDID.SYSID LEFT OUTER JOIN "
                strSQL = strSQL & "s3DISPROUTES ON s3DISPROUTESCHEDID.sSCHEDID = s3DISPROUTES.SYSID RIGHT OUTER JOIN "
                strSQL = strSQL & "s3DISPSCHEDULEDROUTES ON s3DISPROUTESCHEDID.SYSID = s3DISPSCHEDULEDROUTES.dROUTEID "
                ' The rENABLED test also drops rows whose outer join found no s3DISPROUTES row,
                ' because a null rENABLED never equals 'True'.
                strSQL = strSQL & "WHERE " & myFilter & " AND s3DISPROUTES.rENABLED='True' "
                strSQL = strSQL & "ORDER BY DATE"
                rsTemp.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenStatic)

                lviewScheduledRoutes.Items.Clear()
                If rsTemp.RecordCount > 0 Then
                    Dim i As Short
                    rsTemp.MoveFirst()
                    lblSchedRoute.Text = "Scheduled Routes (" & rsTemp.RecordCount.ToString & ")"
                    For i = 1 To rsTemp.RecordCount
                        ' The flags are tested in a fixed order and each match overwrites strType,
                        ' so if several are True the last one wins (Monthly over BI Weekly over
                        ' Weekly over One Off); with none set the type stays blank.
                        strType = ""
                        If rsTemp.Fields("sONEOFF").Value = True Then
                            strType = "One Off"
                        End If
                        If rsTemp.Fields("sWEEK").Value = True Then
                            strType = "Weekly"
                        End If
                        If rsTemp.Fields("sBIWEEK").Value = True Then
                            strType = "BI Weekly"
                        End If
                        If rsTemp.Fields("sMONTH").Value = True Then
                            strType = "Monthly"
                        End If
                        Dim myTY As Long = rsTemp.Fields("SYSID").Value
                        lItem = New ListViewItem(myTY)
                        lItem.SubItems.Add(rsTemp.Fields("ROUTENAME").Value)
                        ' The date is shown as day name then dd/MM/yyyy; btnAssignVan_Click parses
                        ' this text back with CDate.
                        lItem.SubItems.Add(Format(rsTemp.Fields("DATE").Value, "ddd, dd/MM/yyyy"))
                        lItem.SubItems.Add(strType)
                        ' ROUTEID holds dROUTEID, which btnAssignVan_Click writes into vROUTEID of
                        ' the new assignment.
                        lItem.SubItems.Add(rsTemp.Fields("ROUTEID").Value)
                        .Items.AddRange(New ListViewItem() {lItem})
                        rsTemp.MoveNext()
                    Next i
                Else
                    lblSchedRoute.Text = "Scheduled Routes (0)"
                End If
                rsTemp.Close()
            End With
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Populating the Scheduled Routes List.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Loads assignments whose scheduled-route date falls in the dtpAVFrom–dtpAVTo window. Rows
    ''' hold assignment SYSID, van name, route name, date, SCHEDROUTEID, van capacity and assigned
    ''' quantity; other handlers read SubItems(0), (4) and (6).
    ''' </summary>
    Private Sub PopVanAssignments()
        Try
            With lviewVanAssignments
                Dim lItem As ListViewItem
                Dim rsTemp As ADODB.Recordset
                Dim strSQL As String

                rsTemp = New ADODB.Recordset
                strSQL = "SELECT s3DISPSCHEDVANS.SYSID, s3DISPVANS.vNAME AS VANNAME, s3DISPSCHEDULEDROUTES.dDATE AS DATE, "
                strSQL = strSQL & "s3DISPROUTES.rROUTENAME AS ROUTENAME, s3DISPSCHEDVANS.vSCHEDROUTEID AS SCHEDROUTEID, "
                strSQL = strSQL & "s3DISPVANS.vCAPACITY AS CAPACITY "
                strSQL = strSQL & "FROM s3DISPVANS RIGHT OUTER JOIN "
                strSQL = strSQL & "s3DISPSCHEDULEDROUTES RIGHT OUTER JOIN "
                strSQL = strSQL & "s3DISPROUTES RIGHT OUTER JOIN "
                strSQL = strSQL & "s3DISPSCHEDVANS LEFT OUTER JOIN "
                strSQL = strSQL & "s3DISPROUTESCHEDID ON s3DISPSCHEDVANS.vROUTEID = s3DISPROUTESCHEDID.SYSID ON "
                strSQL = strSQL & "s3DISPROUTES.SYSID = s3DISPROUTESCHEDID.sSCHEDID ON s3DISPSCHEDULEDROUTES.SYSID = s3DISPSCHEDVANS.vSCHEDROUTEID ON "
                strSQL = strSQL & "s3DISPVANS.SYSID = s3DISPSCHEDVANS.vVANID "
                ' Dates are written as MM/dd/yyyy literals, whatever format the pickers show.
                ' Because the WHERE tests dDATE, rows whose scheduled route is missing (null date)
                ' are left out despite the outer joins.
                strSQL = strSQL & "WHERE s3DISPSCHEDULEDROUTES.dDATE>='" & Format(dtpAVFrom.Value, "MM/dd/yyyy") & "' AND "
                strSQL = strSQL & "s3DISPSCHEDULEDROUTES.dDATE<='" & Format(dtpAVTo.Value, "MM/dd/yyyy") & "' "
                strSQL = strSQL & "ORDER BY DATE"
                rsTemp.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenStatic)

                lviewVanAssignments.Items.Clear()
                Dim i As Short
                If rsTemp.RecordCount > 0 Then
                    lblAssignedVans.Text = "Assigned Vans (" & rsTemp.RecordCount.ToString & ")"
                    'loops through the recordsets
                    rsTemp.MoveFirst()
                    For i = 1 To rsTemp.RecordCount
                        Dim intAssignedCap As Short = 0
                        Dim myRT As Long = rsTemp.Fields("SCHEDROUTEID").Value
                        ' Runs one extra query per assignment row to total the live quantity
                        ' already booked on that scheduled route.
                        intAssignedCap = GetAssignedCapacity(myRT)
                        Dim myTY As Long = rsTemp.Fields("SYSID").Value
                        lItem = New ListViewItem(myTY)
                        lItem.SubItems.Add(FixNull(rsTemp.Fields("VANNAME").Value))
                        lItem.SubItems.Add(FixNull(rsTemp.Fields("ROUTENAME").Value))
                        lItem.SubItems.Add(Format(rsTemp.Fields("DATE").Value, "ddd, dd/MM/yyyy"))
                        lItem.SubItems.Add(FixNull(rsTemp.Fields("SCHEDROUTEID").Value))
                        lItem.SubItems.Add(rsTemp.Fields("CAPACITY").Value)
                        ' This total becomes SubItems(6), which btnChangeVan_Click compares with a
                        ' candidate van's capacity.
                        lItem.SubItems.Add(intAssignedCap)
                        .Items.AddRange(New ListViewItem() {lItem})
                        rsTemp.MoveNext()
                    Next i
                Else
                    lblAssignedVans.Text = "Assigned Vans (0)"
                End If
                rsTemp.Close()
            End With
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Populating the Assigned Vans List.", "Error", False, False)
        End Try
    End Sub

#End Region

#Region " Form FORMATTING SUBS "
    Private Sub btnRefreshVans_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefreshVans.Click
        ' Reloading clears the van selection, so Assign is disabled until a new van is selected.
        btnAssignVan.Enabled = False
        PopVansLIST()
    End Sub

    ''' <summary>
    ''' Builds the WHERE fragment for PopSchedRoutes from the route-name box and, if chkboxIncDate
    ''' is ticked, from the dtpFrom–dtpTo range.
    ''' </summary>
    Private Sub btnRefreshSchedRoutes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefreshSchedRoutes.Click
        btnAssignVan.Enabled = False
        Dim strSql As String = ""
        Dim strRoute As String = ""
        Dim strDates As String = ""
        If cboxRouteNames.Text = "" Or cboxRouteNames.Text = "ALL" Then
            ' For "ALL" or an empty box, a name condition is still added so the fragment keeps a
            ' leading AND clause. It also drops routes with an empty name.
            strRoute = " AND s3DISPROUTES.rROUTENAME <> '' "
        Else
            ' Single quotes are doubled so the name stays inside the SQL literal; for example
            ' North's Loop becomes 'North''s Loop'.
            strRoute = strRoute & " AND s3DISPROUTES.rROUTENAME = '" & Replace(cboxRouteNames.Text, "'", "''") & "' "
        End If
        If chkboxIncDate.Checked = True Then
            strDates = " s3DISPSCHEDULEDROUTES.dDATE>='" & Format(dtpFrom.Value, "MM/dd/yyyy") & "' AND s3DISPSCHEDULEDROUTES.dDATE<='" & Format(dtpTo.Value, "MM/dd/yyyy") & "'" & strRoute
            strSql = strDates
        Else
            ' With no date range, a dDATE<>'' condition stands at the start so strRoute's leading
            ' AND has something to join to; for example, unticked with ALL gives " dDATE<>'' AND
            ' dDATE<>'' AND rROUTENAME <> '' ".
            strDates = " s3DISPSCHEDULEDROUTES.dDATE<>'' AND s3DISPSCHEDULEDROUTES.dDATE<>''" & strRoute
            strSql = strDates
        End If
        PopSchedRoutes(strSql)
    End Sub

    ''' <summary>
    ''' Assign needs a van plus at least one scheduled route; Change needs a van plus an assignment.
    ''' Remove depends only on the assignment list and is not touched here.
    ''' </summary>
    Private Sub lviewVans_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewVans.SelectedIndexChanged
        If lviewVans.SelectedItems.Count > 0 Then
            If lviewScheduledRoutes.SelectedItems.Count > 0 Then
                btnAssignVan.Enabled = True
            Else
                btnAssignVan.Enabled = False
            End If
            If lviewVanAssignments.SelectedItems.Count > 0 Then
                btnChangeVan.Enabled = True
            Else
                btnChangeVan.Enabled = False
            End If
        Else
            btnAssignVan.Enabled = False
            btnChangeVan.Enabled = False
        End If
    End Sub

    Private Sub lviewScheduledRoutes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewScheduledRoutes.SelectedIndexChanged
        If lviewScheduledRoutes.SelectedItems.Count > 0 Then
            If lviewVans.SelectedItems.Count > 0 Then
                btnAssignVan.Enabled = True
            Else
                btnAssignVan.Enabled = False
            End If
        Else
            btnAssignVan.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The timer is paused so a periodic reload cannot clear the selections while the loop below
    ''' reads them.
    ''' </summary>
    Private Sub btnAssignVan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAssignVan.Click
        tRefreshLists.Enabled = False
        Dim bAssigned As Boolean = False
        ' The prompt names only the first selected van, and the code continues only when cMsgBox
        ' returns 1.
        If cMsgBox("Yes", "No", "Assign Van '" & lviewVans.SelectedItems(0).SubItems(1).Text & "' to the " & lviewScheduledRoutes.SelectedItems.Count.ToString & " Selected Scheduled Routes?", "Confirm Assignment", False, False) = 1 Then
            For Each rItem As ListViewItem In lviewScheduledRoutes.Items()
                If rItem.Selected() = True Then
                    Dim bError As Boolean = False
                    ' CDate gives midnight of the route's date while Now includes the time, so a
                    ' route dated today also counts as past and is rejected.
                    If CDate(lviewScheduledRoutes.Items.Item(rItem.Index).SubItems(2).Text) < Now() Then
                        bError = True
                        cMsgBoxOK("Ok", "You cannot Assign this Van to the Scheduled Route as the Date is in the Past. Please Select another Scheduled Route.", "Date Error", False, False)
                    End If
                    If bError = False Then
                        ' A non-zero GetID result for this scheduled route in s3DISPSCHEDVANS is
                        ' treated as an existing assignment, so each scheduled route gets at most
                        ' one van.
                        If GetID("SYSID", "s3DISPSCHEDVANS", "vSCHEDROUTEID=" & lviewScheduledRoutes.Items.Item(rItem.Index).SubItems(0).Text, myDad) <> 0 Then
                            bError = True
                            cMsgBoxOK("Ok", "You cannot Assign this Van to the Scheduled Route (" & lviewScheduledRoutes.Items.Item(rItem.Index).SubItems(2).Text & ") as another Van is already assigned to it.", "Duplicate Route", False, False)
                        End If
                    End If
                    If bError = False Then
                        Dim cmd As New System.Data.OleDb.OleDbCommand
                        With myDad
                            Try
                                Dim strSQL As String
                                strSQL = "INSERT INTO s3DISPSCHEDVANS (SYSID,vVANID,vSCHEDROUTEID,vROUTEID) "
                                strSQL = strSQL & "VALUES ("
                                ' The new SYSID comes from GetNewSeed; the other three values are
                                ' the van id, the scheduled-route id and the route's ROUTEID,
                                ' inserted as unquoted numbers.
                                strSQL = strSQL & GetNewSeed(myDad).ToString & ","
                                strSQL = strSQL & lviewVans.SelectedItems(0).SubItems(0).Text & ","
                                strSQL = strSQL & lviewScheduledRoutes.Items.Item(rItem.Index).SubItems(0).Text & ","
                                strSQL = strSQL & lviewScheduledRoutes.Items.Item(rItem.Index).SubItems(4).Text & ")"

                                cmd.CommandText = strSQL
                                cmd.Connection = .myOleConnection
                                ' ExecuteScalar runs the INSERT; any result it returns is ignored.
                                cmd.ExecuteScalar()

                                bAssigned = True
                            Catch ex As Exception
                                cMsgBoxOK("Ok", "There was an Error Assigning the Van.", "Error", False, False)
                            End Try
                        End With
                    End If

                End If
            Next
            ' bAssigned is set by the first successful insert, so the list refresh and confirmation
            ' appear if at least one route was assigned, even when others failed.
            If bAssigned = True Then 'if true then there was a successful assignement
                ' Only the assignments list is reloaded; the scheduled-routes list is left as it
                ' was.
                PopVanAssignments()
                cMsgBoxOK("Ok", "The Van was Assigned to the Selected Routes.", "Assignment Confirmed", False, False)
            End If
        End If
        ' The timer is resumed whether the user confirmed or not.
        tRefreshLists.Enabled = True
    End Sub

    Private Sub btnRefreshVanAssignments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefreshVanAssignments.Click
        btnChangeVan.Enabled = False
        btnRemoveVan.Enabled = False
        PopVanAssignments()
    End Sub

    ''' <summary>
    ''' Deletes the selected assignment only when no orders are linked to its scheduled route;
    ''' otherwise the van can only be changed.
    ''' </summary>
    Private Sub btnRemoveVan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemoveVan.Click
        tRefreshLists.Enabled = False
        Dim strSQLB As String = ""
        Dim rsTempB As New ADODB.Recordset
        Dim strAssigned As String = "NONE ASSIGNED"
        Dim intOrders As Short = 0

        ' Orders are looked up by the scheduled-route id in SubItems(4), not by the assignment id;
        ' any matching row blocks the delete.
        strSQLB = "SELECT * FROM s3ORDERSCHEDROUTES WHERE oSCHEDROUTEID=" & lviewVanAssignments.SelectedItems(0).SubItems(4).Text
        rsTempB.Open(strSQLB, myDad.myConnection, ADODB.CursorTypeEnum.adOpenStatic)
        If rsTempB.RecordCount > 0 Then
            strAssigned = "ORDERS ASSIGNED"
            intOrders = rsTempB.RecordCount
        End If
        rsTempB.Close()
        If strAssigned = "NONE ASSIGNED" Then
            If cMsgBox("Yes", "No", "Delete this Van Assignment?", "Confirm Delete", False, False) = 1 Then
                'Delete the Assigned Van
                Dim cmd As New System.Data.OleDb.OleDbCommand
                With myDad
                    Try
                        Dim strSQL As String
                        ' The delete is keyed on the assignment's own SYSID from SubItems(0).
                        strSQL = "DELETE FROM s3DISPSCHEDVANS WHERE SYSID=" & lviewVanAssignments.SelectedItems(0).SubItems(0).Text

                        cmd.CommandText = strSQL
                        cmd.Connection = .myOleConnection
                        cmd.ExecuteScalar()
                        cMsgBoxOK("Ok", "The Van Assignment was Deleted.", "Delete Confirmed", False, False)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "There was an Error Deleting the Van Assignment.", "Error", False, False)
                    End Try
                End With
                ' The list is reloaded even when the delete failed, so it shows what the database
                ' now holds.
                PopVanAssignments()
                btnRemoveVan.Enabled = False
            End If
        Else
            cMsgBoxOK("Ok", "You cannot Delete this Assigned Van as Orders are Assigned to it. You can only change the Van Assignment.", "Delete Error", False, False)
        End If
        tRefreshLists.Enabled = True
    End Sub

    ''' <summary>
    ''' Remove needs only a selected assignment; Change also needs a selected van.
    ''' </summary>
    Private Sub lviewVanAssignments_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewVanAssignments.SelectedIndexChanged
        If lviewVanAssignments.SelectedItems.Count > 0 Then
            btnRemoveVan.Enabled = True
            If lviewVans.SelectedItems.Count > 0 Then
                btnChangeVan.Enabled = True
            Else
                btnChangeVan.Enabled = False
            End If
        Else
            btnRemoveVan.Enabled = False
            btnChangeVan.Enabled = False
        End If
    End Sub

    Private Sub dtpTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo.KeyDown
        ' Enter in either scheduled-route date picker reloads that list without clicking the
        ' refresh button.
        If e.KeyValue = Keys.Return Then
            btnRefreshSchedRoutes.PerformClick()
        End If
    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        ' Keeps To no earlier than From; setting Value raises ValueChanged again, but the test is
        ' then false, so it stops there.
        If dtpTo.Value < dtpFrom.Value Then
            dtpTo.Value = dtpFrom.Value
        End If
    End Sub

    Private Sub dtpFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom.KeyDown
        If e.KeyValue = Keys.Return Then
            btnRefreshSchedRoutes.PerformClick()
        End If
    End Sub

    Private Sub dtpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        ' Mirror of dtpTo_ValueChanged: From is pulled back to To if moved past it, so the query
        ' range is never inverted.
        If dtpFrom.Value > dtpTo.Value Then
            dtpFrom.Value = dtpTo.Value
        End If
    End Sub

    ''' <summary>
    ''' The route names are reloaded every time the list opens, with "ALL" first; if the query
    ''' returns no rows, the old items are kept.
    ''' </summary>
    Private Sub cboxRouteNames_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxRouteNames.DropDown
        Dim strSQL As String = ""
        Dim rsTemp As New ADODB.Recordset

        strSQL = "SELECT rROUTENAME FROM s3DISPROUTES ORDER BY rROUTENAME"
        rsTemp.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenStatic)
        If rsTemp.RecordCount > 0 Then
            cboxRouteNames.Items.Clear()
            cboxRouteNames.Items.Add("ALL")
            Dim i As Short
            For i = 1 To rsTemp.RecordCount
                cboxRouteNames.Items.Add(rsTemp.Fields("rROUTENAME").Value)
                rsTemp.MoveNext()
            Next
        End If
        rsTemp.Close()
    End Sub

    Private Sub cboxRouteNames_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxRouteNames.KeyDown
        ' Marking keys as handled stops typed text from editing the box, so route names come from
        ' the list (or FormStart's "ALL").
        e.Handled = True
    End Sub
    Private Sub cboxRouteNames_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxRouteNames.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Reloads all three lists through their refresh buttons. Reloading drops the selections, so
    ''' all action buttons are disabled; any error is ignored so the timer keeps running.
    ''' </summary>
    Private Sub tRefreshLists_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tRefreshLists.Tick
        Try
            btnRefreshSchedRoutes.PerformClick()
            btnRefreshVans.PerformClick()
            btnRefreshVanAssignments.PerformClick()
            btnAssignVan.Enabled = False
            btnChangeVan.Enabled = False
            btnRemoveVan.Enabled = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Swaps the van on the selected assignment for the selected van, but only if that van's
    ''' capacity covers the quantity already booked.
    ''' </summary>
    Private Sub btnChangeVan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChangeVan.Click
        'Checks to see you can do this
        tRefreshLists.Enabled = False
        Dim bError As Boolean = False
        ' Capacity is read from van SubItems(4) and booked quantity from assignment SubItems(6),
        ' both converted from list text to Short.
        Dim myVanCapacity As Short = lviewVans.SelectedItems(0).SubItems(4).Text
        Dim myAssignedCapacity As Short = lviewVanAssignments.SelectedItems(0).SubItems(6).Text
        ' For example, a capacity of 20 against 25 booked is refused, while 25 against 25 is
        ' allowed.
        If myVanCapacity < myAssignedCapacity Then
            bError = True
        End If
        If bError = False Then
            If cMsgBox("Yes", "No", "Are you sure you want to Change this Assigned Van with the one Selected Above?", "Confirm Van Change", False, False) = 1 Then
                Dim cmd As New System.Data.OleDb.OleDbCommand
                With myDad
                    Try
                        Dim strSQL As String
                        ' Only vVANID changes, so the assignment keeps its SYSID, scheduled route
                        ' and route.
                        strSQL = "UPDATE s3DISPSCHEDVANS SET vVANID=" & lviewVans.SelectedItems(0).SubItems(0).Text
                        strSQL = strSQL & " WHERE SYSID=" & lviewVanAssignments.SelectedItems(0).SubItems(0).Text
                        cmd.CommandText = strSQL
                        cmd.Connection = .myOleConnection
                        cmd.ExecuteScalar()
                        ' The refresh click also disables Change and Remove, as the reloaded list
                        ' has no selection.
                        btnRefreshVanAssignments.PerformClick()
                        btnChangeVan.Enabled = False

                        cMsgBoxOK("Ok", "The Van has been Changed.", "Change Confirmed", False, False)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "There was an Error Changing the Assigned Van.", "Error", False, False)
                    End Try
                End With
            End If
        Else
            cMsgBoxOK("Ok", "Cannot change the Van to the one Selected as it's Capacity needs to at least carry the " & lviewVanAssignments.SelectedItems(0).SubItems(6).Text & " units already Assigned.", "Change Aborted", False, False)
        End If
        tRefreshLists.Enabled = True
    End Sub
    ''' <summary>
    ''' Totals sQTY of order-detail lines linked to the given scheduled route, counting only stock
    ''' type code '1' and orders whose status is cnstLIVEORDER. Returns 0 when no rows match or the
    ''' query fails; the ByRef argument is never changed.
    ''' </summary>
    Private Function GetAssignedCapacity(ByRef myOrderSchedId As Long) As Short
        Dim rsTemp As ADODB.Recordset
        Dim strSQL As String = ""

        rsTemp = New ADODB.Recordset
        Dim retVal As Short = 0
        Try
            strSQL = "SELECT s3DISPSCHEDVANS.vVANID AS VANID, s3STOCKTYPES.sTYPECODE, SUM(s3ORDERDETAIL.sQTY) AS QTY, "
            strSQL = strSQL & "s3ORDERSTATUS.SYSID AS ORDSTATUSID, s3ORDERSTATUS.sCODE AS ORDSTATUSCODE "
            strSQL = strSQL & "FROM s3ORDERS LEFT OUTER JOIN "
            strSQL = strSQL & "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID RIGHT OUTER JOIN "
            strSQL = strSQL & "s3ORDERSCHEDROUTES ON s3ORDERS.SYSID = s3ORDERSCHEDROUTES.oORDERID LEFT OUTER JOIN "
            strSQL = strSQL & "s3STOCKDESCRIPTION LEFT OUTER JOIN "
            strSQL = strSQL & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID RIGHT OUTER JOIN "
            strSQL = strSQL & "s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM ON "
            strSQL = strSQL & "s3ORDERSCHEDROUTES.oORDERID = s3ORDERDETAIL.sORDERID LEFT OUTER JOIN "
            strSQL = strSQL & "s3DISPSCHEDVANS ON s3ORDERSCHEDROUTES.oSCHEDROUTEID = s3DISPSCHEDVANS.vSCHEDROUTEID "
            ' Grouping includes vVANID, order status and type code, so the HAVING clause can
            ' filter on those grouped columns.
            strSQL = strSQL & "GROUP BY s3DISPSCHEDVANS.vVANID, s3STOCKTYPES.sTYPECODE, s3ORDERSCHEDROUTES.oSCHEDROUTEID, "
            strSQL = strSQL & "s3ORDERSTATUS.SYSID, s3ORDERSTATUS.sCODE "
            strSQL = strSQL & "HAVING (s3STOCKTYPES.sTYPECODE = '1') AND (s3ORDERSCHEDROUTES.oSCHEDROUTEID =" & myOrderSchedId.ToString & ") "
            strSQL = strSQL & "AND (s3ORDERSTATUS.SYSID =" & cnstLIVEORDER & ")"

            rsTemp.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenStatic)
            If rsTemp.RecordCount > 0 Then
                ' Only the first row's QTY is read; if the grouping yields more than one row, the
                ' others are ignored.
                retVal = rsTemp.Fields("QTY").Value
            End If
            rsTemp.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error getting the Assigned Capacity.", "Error", False, False)
        End Try
        Return retVal
    End Function

    Private Sub dtpAVFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpAVFrom.KeyDown
        ' Enter in either assignment date picker reloads the assignments list.
        If e.KeyValue = Keys.Return Then
            btnRefreshVanAssignments.PerformClick()
        End If
    End Sub

    Private Sub dtpAVFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpAVFrom.ValueChanged
        ' Same clamping as the scheduled-route pickers, so the dtpAVFrom–dtpAVTo window is never
        ' inverted.
        If dtpAVFrom.Value > dtpAVTo.Value Then
            dtpAVFrom.Value = dtpAVTo.Value
        End If
    End Sub

    Private Sub dtpAVTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpAVTo.KeyDown
        If e.KeyValue = Keys.Return Then
            btnRefreshVanAssignments.PerformClick()
        End If

    End Sub

    Private Sub dtpAVTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpAVTo.ValueChanged
        If dtpAVTo.Value < dtpAVFrom.Value Then
            dtpAVTo.Value = dtpAVFrom.Value
        End If
    End Sub

    Private Sub cboxRouteNames_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxRouteNames.SelectedIndexChanged
        ' Picking a route name applies the filter at once.
        btnRefreshSchedRoutes.PerformClick()
    End Sub
    ''' <summary>
    ''' Shows help for the control under the mouse, using its text as the caption.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        Dim cName As String
        Try
            ' sender is late-bound, so this works for any control; if reading its text fails, or
            ' the text is empty, "Help" is used instead.
            cName = sender.text
        Catch ex As Exception
            cName = "Help"
        End Try
        If cName = "" Then cName = "Help"
        ' The form name and control name are passed to ShowHelp to select the help topic.
        ShowHelp(Me.Name, sender.Name, myDad, cName, Nothing)

    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first, handling children before the parent, and attaches DoHelp
    ''' to MouseHover at every level. Each call adds handlers again, so it is meant to run once.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        'In this Sub all the controls on the form will 
        'The Addhandler are asigned the routine they call when activated.
        For Each ctlItem As Control In ParentCont.Controls
            If ctlItem.Controls.Count > 0 Then ItterateControls(ctlItem)
            Try
                AddHandler ctlItem.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try

        Next ctlItem   'next object
    End Sub
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs once on Load so every control on the form shows help on hover.
        ItterateControls(Me)
    End Sub


#End Region
End Class
