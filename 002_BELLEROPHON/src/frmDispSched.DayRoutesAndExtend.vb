' Handles the route-schedule side of the dispatch calendar: deleting a whole route schedule,
' listing and deleting the routes booked on one calendar day, and extending a repeating route by
' whole weeks. A click on a DispSched box fills the lviewDayRoutes popup and records
' dDateSelected, which btnDelRoutes reads later; confirming a route in the popup selects it in
' lviewScheduledRoutes. Extending runs in order: the context menu copies the route ID into
' lblRouteID and shows pExtend, then btnOkExtend moves sENDDATE and calls AddDaysToRoute.
' AddDaysToRoute asks GetSchedRouteDateExtend for each day offset, and that function reads the
' route's weekdays from s3DISPROUTESCHED using lblRouteID. Both delete paths first look for rows
' in s3ORDERSCHEDROUTES and refuse while any exist, and form load hooks every control's MouseHover
' to the help display.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports ADODB

Partial Public Class frmDispSched
    Inherits System.Windows.Forms.Form

    Private Structure TICKEDDAYS
        Friend DAYTICKED As Boolean
    End Structure


    ''' <summary>
    ''' The route ID comes from the first subitem of the first selected row, so a row must be
    ''' selected; lviewScheduledRoutes_SelectedIndexChanged enables this button only then.
    ''' </summary>
    Private Sub btnDeleteSched_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteSched.Click

        ' THIS WILL DELETE THE ROUTE SCHEDULE

        Dim bBreak As Boolean
        Dim mySQl As String = ""
        Dim myRS As New ADODB.Recordset
        Dim myCmd As OleDbCommand
        Dim sSQL As String

        'CHECK TO SEE IF THERE ARE ORDERS ASSIGNED TO THE ROUTE
        'ONLY DELETE IF THERE ARE NOT

        bBreak = False

        ' The right outer join to s3ORDERSCHEDROUTES, filtered on this route's SYSID, returns rows
        ' only when at least one order points at one of the route's scheduled days, so any row at
        ' all blocks the delete.
        mySQl = "SELECT * FROM s3DISPROUTESCHEDID" & _
        " LEFT OUTER JOIN s3DISPSCHEDULEDROUTES" & _
        " ON s3DISPROUTESCHEDID.SYSID = s3DISPSCHEDULEDROUTES.dROUTEID" & _
        " RIGHT OUTER JOIN s3ORDERSCHEDROUTES" & _
        " ON s3DISPSCHEDULEDROUTES.SYSID = s3ORDERSCHEDROUTES.oSCHEDROUTEID" & _
        " WHERE (s3DISPROUTESCHEDID.SYSID =" & lviewScheduledRoutes.SelectedItems(0).SubItems(0).Text & ")"

        ' A keyset cursor is opened so RecordCount holds the real row count; a forward-only ADO
        ' cursor reports -1, which would never pass the > 0 test.
        myRS.Open(mySQl, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If myRS.RecordCount > 0 Then
            bBreak = True
        End If
        myRS.Close()

        If bBreak = False Then
            ' A return value of 1 is treated as the Yes answer; any other value leaves every table
            ' untouched.
            If s3GBCode.cMsgBox("Yes", "No", "Deleting this Route Schedule will also Delete Vans Assigned to it." & vbNewLine & "Are you sure you want to Delete?", "Confirm Delete", False, False) = 1 Then
                'DELETE THE Route ID's
                myCmd = New OleDbCommand
                ' One parameter is bound once and reused, because each of the four DELETE
                ' statements below has a single ? placeholder that takes the same route ID.
                myCmd.Parameters.AddWithValue("?", lviewScheduledRoutes.SelectedItems(0).SubItems(0).Text)

                ' delete the routeid's from s3DISPROUTESCHEDID
                sSQL = "DELETE FROM s3DISPROUTESCHEDID WHERE SYSID=?"
                myCmd.CommandText = sSQL
                myCmd.Connection = myDad.myOleConnection
                myCmd.ExecuteScalar()

                ' delete the route schedule from s3DISPROUTESCHED
                sSQL = "DELETE FROM s3DISPROUTESCHED WHERE sROUTEID=?"
                myCmd.CommandText = sSQL
                myCmd.Connection = myDad.myOleConnection
                myCmd.ExecuteScalar()

                sSQL = "DELETE FROM s3DISPSCHEDULEDROUTES WHERE dROUTEID=?"
                myCmd.CommandText = sSQL
                myCmd.Connection = myDad.myOleConnection
                myCmd.ExecuteScalar()

                sSQL = "DELETE FROM s3DISPSCHEDVANS WHERE vROUTEID=?"
                myCmd.CommandText = sSQL
                myCmd.Connection = myDad.myOleConnection
                myCmd.ExecuteScalar()

                ' The lists are reloaded only after all four deletes have run, so the redrawn
                ' views no longer show the removed schedule.
                PopSched()
                PopScheduledRoutesLIST()
                ResetRoute()
                s3GBCode.cMsgBoxOK("Ok", "The Route Schedule has been Deleted.", "Deleted", False, False)
            End If
        Else
            s3GBCode.cMsgBoxOK("Ok", "You cannot Delete this Route Schedule as Orders have been Assigned to it.", "Delete Aborted", False, False)
        End If

    End Sub

    ''' <summary>
    ''' Returns True when no row of myTable has myField equal to the selected item's ID, and False
    ''' when one or more rows exist. The ID is pasted in unquoted, so it must be numeric text, and a
    ''' row must be selected in myListView or SelectedItems(0) throws.
    ''' </summary>
    Private Function CheckRouteDeleted(ByVal myTable As String, ByVal myField As String, ByVal myListView As ListView) As Boolean

        CheckRouteDeleted = False

        Dim mySQl As String = ""
        Dim myRS As New ADODB.Recordset

        mySQl = "SELECT * FROM " & myTable & _
        " WHERE " & myField & "=" & myListView.SelectedItems(0).SubItems(0).Text

        myRS.Open(mySQl, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If myRS.RecordCount > 0 Then
            CheckRouteDeleted = False
        Else
            CheckRouteDeleted = True
        End If

        myRS.Close()

    End Function

    ''' <summary>
    ''' The calendar boxes are numbered with gaps, and these four ranges fold them onto day numbers
    ''' 1 to 28 counted from dStartDate. For example, box 23 falls in 21 to 27 and becomes 23 - 13 =
    ''' 10, so the date shown is dStartDate plus 9 days. Box numbers outside the four ranges pass
    ''' through unchanged.
    ''' </summary>
    Private Sub DispSched_boxClick(ByVal iBox As Integer) Handles DispSched.boxClick

        Dim rs As ADODB.Recordset
        Dim S As String
        Dim i As Short
        Dim lvItem As ListViewItem
        Dim lNewID As Long
        Dim sONEFF As String

        If iBox >= 7 And iBox <= 13 Then iBox = iBox - 6
        If iBox >= 21 And iBox <= 27 Then iBox = iBox - 13
        If iBox >= 35 And iBox <= 41 Then iBox = iBox - 20
        If iBox >= 49 And iBox <= 55 Then iBox = iBox - 27

        'GET THE ROUTES FOR THE SELECTED DAY AND DISPLAY THEM IN FROM OF A POPUP LISTVIEW BOX
        S = ""
        rs = New ADODB.Recordset

        ' The joins start from s3DISPSCHEDULEDROUTES, so every route booked on the date is
        ' returned even when its schedule or route-name row is missing; DISTINCT removes
        ' duplicates created by several s3DISPROUTESCHED rows for one route.
        S = "SELECT DISTINCT" & _
        " s3DISPSCHEDULEDROUTES.dROUTEID AS ROUTEID, s3DISPSCHEDULEDROUTES.dDATE AS DATE, " & _
        "s3DISPROUTESCHEDID.sSCHEDID AS SCHEDID, s3DISPROUTES.rROUTENAME AS ROUTENAME, " & _
        "s3DISPROUTESCHED.sWEEK as WEEK, s3DISPROUTESCHED.sBIWEEK as BIWEEK, " & _
        "s3DISPROUTESCHED.sMONTH as MONTH, s3DISPROUTESCHED.sONEOFF as ONEOFF " & _
        "FROM s3DISPROUTES RIGHT OUTER JOIN " & _
        "s3DISPROUTESCHEDID ON s3DISPROUTES.SYSID = s3DISPROUTESCHEDID.sSCHEDID RIGHT OUTER JOIN " & _
        "s3DISPSCHEDULEDROUTES ON s3DISPROUTESCHEDID.SYSID = s3DISPSCHEDULEDROUTES.dROUTEID LEFT OUTER JOIN " & _
        "s3DISPROUTESCHED ON s3DISPROUTESCHEDID.SYSID = s3DISPROUTESCHED.sROUTEID "

        ' dDATE is compared as yyyyMMdd text built with the invariant culture, so the result does
        ' not depend on the PC's regional date settings.
        S = S & "WHERE (s3DISPSCHEDULEDROUTES.dDATE='" & Me.DispSched.dStartDate.AddDays(iBox - 1).ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture) & "')"

        rs.Open(S, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If rs.RecordCount > 0 Then
            'DISPLAY THE ROUTES SET UP IN THE SCHEDULES

            lviewDayRoutes.Columns(1).Text = "Route Schedules for " & Format(Me.DispSched.dStartDate.AddDays(iBox - 1), "dddd, dd MMMM yyyy")
            lviewDayRoutes.Items.Clear()

            ' dDateSelected is kept only when the day has routes; otherwise it is reset to
            ' Nothing, and btnDelRoutes then does nothing.
            dDateSelected = Me.DispSched.dStartDate.AddDays(iBox - 1).Date

            ' Exactly RecordCount rows are read, and MoveNext steps the cursor once per pass.
            For i = 1 To rs.RecordCount

                ' The flags are tested in a fixed order and a later true flag overwrites an
                ' earlier one, so a route flagged both weekly and monthly shows (M); a route with
                ' no flag set gets no suffix.
                sONEFF = ""
                If rs.Fields("ONEOFF").Value = True Then
                    sONEFF = "(O)"
                End If
                If rs.Fields("WEEK").Value = True Then
                    sONEFF = "(W)"
                End If
                If rs.Fields("BIWEEK").Value = True Then
                    sONEFF = "(B)"
                End If
                If rs.Fields("MONTH").Value = True Then
                    sONEFF = "(M)"
                End If

                ' The route ID becomes the item's first column, which btnOk_Click later matches
                ' against lviewScheduledRoutes.
                lNewID = (rs.Fields("ROUTEID").Value)
                lvItem = New ListViewItem(lNewID)
                lvItem.SubItems.Add(rs.Fields("ROUTENAME").Value + sONEFF)
                lviewDayRoutes.Items.AddRange(New ListViewItem() {lvItem})
                rs.MoveNext()
            Next
            pDayRoutes.Visible = True


        Else
            dDateSelected = Nothing
            pDayRoutes.Visible = False
        End If
        rs.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        pDayRoutes.Visible = False
    End Sub

    ''' <summary>
    ''' Every row of lviewScheduledRoutes whose ID text equals the chosen popup row is selected and
    ''' scrolled into view, then DisplayScheduleInfo runs for that selection.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim i As Short

        If lviewDayRoutes.SelectedItems.Count > 0 Then
            For i = 0 To lviewScheduledRoutes.Items.Count - 1
                If lviewScheduledRoutes.Items(i).SubItems(0).Text = lviewDayRoutes.SelectedItems(0).SubItems(0).Text Then
                    lviewScheduledRoutes.Items(i).Selected = True
                    lviewScheduledRoutes.EnsureVisible(i)
                End If
            Next i
            btnOk.Enabled = False
            pDayRoutes.Visible = False
            lviewScheduledRoutes.Focus()
            DisplayScheduleInfo()
        End If

    End Sub

    ''' <summary>
    ''' A double-click goes through the OK button, so both ways of choosing a route share the same
    ''' steps.
    ''' </summary>
    Private Sub lviewDayRoutes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewDayRoutes.DoubleClick
        If lviewDayRoutes.SelectedItems.Count > 0 Then
            btnOk.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' OK is enabled only while a popup row is selected, which btnOk_Click relies on.
    ''' </summary>
    Private Sub lviewDayRoutes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewDayRoutes.SelectedIndexChanged
        If lviewDayRoutes.SelectedItems.Count > 0 Then
            btnOk.Enabled = True
        Else
            btnOk.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Returns dtpStartDate plus myLoop days when that date's weekday is ticked, and the sentinel
    ''' 01/01/9999 otherwise. A date has only one weekday, so at most one branch can match. For
    ''' example, with a Monday start and myLoop = 2 the date is a Wednesday and is returned only if
    ''' chkboxWed is ticked. Day and month in the sentinel are both 01, so its text converts to the
    ''' same date under either day-month order.
    ''' </summary>
    Private Function GetSchedRouteDate(ByVal myLoop As Integer) As Date

        GetSchedRouteDate = "01/01/9999"

        If chkboxMon.Checked = True Then
            If Me.dtpStartDate.Value.AddDays(myLoop).DayOfWeek = DayOfWeek.Monday Then
                GetSchedRouteDate = Me.dtpStartDate.Value.AddDays(myLoop)
            End If
        End If
        If chkboxTue.Checked = True Then
            If Me.dtpStartDate.Value.AddDays(myLoop).DayOfWeek = DayOfWeek.Tuesday Then
                GetSchedRouteDate = Me.dtpStartDate.Value.AddDays(myLoop)
            End If
        End If
        If chkboxWed.Checked = True Then
            If Me.dtpStartDate.Value.AddDays(myLoop).DayOfWeek = DayOfWeek.Wednesday Then
                GetSchedRouteDate = Me.dtpStartDate.Value.AddDays(myLoop)
            End If
        End If
        If chkboxThu.Checked = True Then
            If Me.dtpStartDate.Value.AddDays(myLoop).DayOfWeek = DayOfWeek.Thursday Then
                GetSchedRouteDate = Me.dtpStartDate.Value.AddDays(myLoop)
            End If
        End If
        If chkboxFri.Checked = True Then
            If Me.dtpStartDate.Value.AddDays(myLoop).DayOfWeek = DayOfWeek.Friday Then
                GetSchedRouteDate = Me.dtpStartDate.Value.AddDays(myLoop)
            End If
        End If
        If chkboxSat.Checked = True Then
            If Me.dtpStartDate.Value.AddDays(myLoop).DayOfWeek = DayOfWeek.Saturday Then
                GetSchedRouteDate = Me.dtpStartDate.Value.AddDays(myLoop)
            End If
        End If
        If chkboxSun.Checked = True Then
            If Me.dtpStartDate.Value.AddDays(myLoop).DayOfWeek = DayOfWeek.Sunday Then
                GetSchedRouteDate = Me.dtpStartDate.Value.AddDays(myLoop)
            End If
        End If

    End Function

    ''' <summary>
    ''' Works like GetSchedRouteDate, but the ticked weekdays come from the route's s3DISPROUTESCHED
    ''' rows instead of the check boxes, and offsets count from myNewStartDate. The table is queried
    ''' on every call, so AddDaysToRoute runs one query per day offset.
    ''' </summary>
    Private Function GetSchedRouteDateExtend(ByVal myLoop As Integer, ByVal myNewStartDate As Date) As Date
        GetSchedRouteDateExtend = "01/01/9999"

        Dim bMon, bTue, bWed, bThu, bFri, bSat, bSun As Boolean
        bMon = False
        bTue = False
        bWed = False
        bThu = False
        bFri = False
        bSat = False
        bSun = False

        Dim sSQL As String
        Dim rs As New ADODB.Recordset
        Dim i As Short
        i = 0

        ' lblRouteID must already hold the route being extended; ExtendToolStripMenuItem_Click
        ' sets it.
        sSQL = "SELECT * FROM s3DISPROUTESCHED WHERE sROUTEID=" & Me.lblRouteID.Text
        rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If rs.RecordCount > 0 Then
            rs.MoveFirst()
            Do While Not rs.EOF
                i = rs.Fields("sDAYOFWEEK").Value

                ' sDAYOFWEEK counts from Monday = 1 to Sunday = 7, unlike .NET DayOfWeek where
                ' Sunday is 0; values outside 1 to 7 set no flag.
                Select Case i
                    Case 1
                        bMon = True
                    Case 2
                        bTue = True
                    Case 3
                        bWed = True
                    Case 4
                        bThu = True
                    Case 5
                        bFri = True
                    Case 6
                        bSat = True
                    Case 7
                        bSun = True
                End Select

                rs.MoveNext()
            Loop
        End If
        rs.Close()

        If bMon = True Then
            If myNewStartDate.AddDays(myLoop).DayOfWeek = DayOfWeek.Monday Then
                GetSchedRouteDateExtend = myNewStartDate.AddDays(myLoop)
            End If
        End If
        If bTue = True Then
            If myNewStartDate.AddDays(myLoop).DayOfWeek = DayOfWeek.Tuesday Then
                GetSchedRouteDateExtend = myNewStartDate.AddDays(myLoop)
            End If
        End If
        If bWed = True Then
            If myNewStartDate.AddDays(myLoop).DayOfWeek = DayOfWeek.Wednesday Then
                GetSchedRouteDateExtend = myNewStartDate.AddDays(myLoop)
            End If
        End If
        If bThu = True Then
            If myNewStartDate.AddDays(myLoop).DayOfWeek = DayOfWeek.Thursday Then
                GetSchedRouteDateExtend = myNewStartDate.AddDays(myLoop)
            End If
        End If
        If bFri = True Then
            If myNewStartDate.AddDays(myLoop).DayOfWeek = DayOfWeek.Friday Then
                GetSchedRouteDateExtend = myNewStartDate.AddDays(myLoop)
            End If
        End If
        If bSat = True Then
            If myNewStartDate.AddDays(myLoop).DayOfWeek = DayOfWeek.Saturday Then
                GetSchedRouteDateExtend = myNewStartDate.AddDays(myLoop)
            End If
        End If
        If bSun = True Then
            If myNewStartDate.AddDays(myLoop).DayOfWeek = DayOfWeek.Sunday Then
                GetSchedRouteDateExtend = myNewStartDate.AddDays(myLoop)
            End If
        End If
    End Function

    Private Sub lviewScheduledRoutes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewScheduledRoutes.DoubleClick
        DisplayScheduleInfo()
    End Sub

    ''' <summary>
    ''' Any change of selection disables the update button, and delete stays enabled only while a
    ''' route is selected.
    ''' </summary>
    Private Sub lviewScheduledRoutes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewScheduledRoutes.SelectedIndexChanged
        btnUpdateSched.Enabled = False
        If lviewScheduledRoutes.SelectedItems.Count > 0 Then
            btnDeleteSched.Enabled = True
        Else
            btnDeleteSched.Enabled = False
        End If
    End Sub

    Private Sub btnRefreshSchedRoutes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshSchedRoutes.Click
        PopScheduledRoutesLIST()
    End Sub

    ''' <summary>
    ''' A one-off schedule needs only its start date, so the end date and the weekday panel are
    ''' hidden or disabled while it is chosen.
    ''' </summary>
    Private Sub rbOneOff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbOneOff.CheckedChanged
        'THIS IF FOR THE NEW STYLE SCHEDULING THAT IS STYLE OPTIONS
        'when that button clicked, all opyions but start date disabled.

        If rbOneOff.Checked = True Then
            dtpEndDate.Visible = False
            Label2.Visible = False
            pDays.Enabled = False
        Else
            dtpEndDate.Visible = True
            Label2.Visible = True
            pDays.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Acts on the day chosen by the last calendar box click; when that day had no routes,
    ''' dDateSelected is Nothing and the click is ignored.
    ''' </summary>
    Private Sub btnDelRoutes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelRoutes.Click
        If dDateSelected <> Nothing Then

            Dim sSQL As String
            Dim rs As ADODB.Recordset
            Dim rsODL As New ADODB.Recordset
            Dim bCanDelete As Boolean
            Dim iNOOR As Integer
            bCanDelete = False
            iNOOR = 0

            sSQL = ""
            rs = New ADODB.Recordset

            'NEED TO CHECK FOR ORDERS AS THE FIRST THING
            sSQL = "SELECT * FROM " & _
                   " s3ORDERSCHEDROUTES LEFT OUTER JOIN s3DISPSCHEDULEDROUTES" & _
                   " ON s3ORDERSCHEDROUTES.oSCHEDROUTEID = s3DISPSCHEDULEDROUTES.SYSID" & _
                   " WHERE dDATE='" & dDateSelected.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture) & "'"

            rsODL.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            If rsODL.RecordCount > 0 Then
                bCanDelete = True
                iNOOR = rsODL.RecordCount
            End If
            rsODL.Close()

            If bCanDelete = False Then

                'DELETE THE ROUTES FOR THAT DAY
                If s3GBCode.cMsgBox("Yes", "No", "WARNINIG! This Action CANNOT BE UNDONE. Are you Sure you want to Delete the Routes for " & dDateSelected & "?", "Please Confirm", True, False) = 1 Then
                    'yes delete
                    Dim myCmd As New OleDbCommand
                    Dim sDelStr As String
                    sDelStr = "DELETE FROM s3DISPSCHEDULEDROUTES WHERE dDATE=?"
                    ' The date is bound as a Date value here, while the check above compared
                    ' yyyyMMdd text. Every scheduled route on that date is removed, whichever
                    ' schedule it belongs to.
                    myCmd.Parameters.AddWithValue("?", dDateSelected)
                    myCmd.CommandText = sDelStr
                    myCmd.Connection = myDad.myOleConnection
                    myCmd.ExecuteScalar()

                    ' The week numbers and calendar are redrawn so the emptied day shows at once.
                    ShowWeekNumbers()
                    PopSched()
                    s3GBCode.cMsgBoxOK("Ok", "The Routes for " & dDateSelected & " were Deleted.", "Success", False, False)
                End If
            Else
                s3GBCode.cMsgBoxOK("Ok", "There are " & iNOOR.ToString & " Orders Assigned to the Routes for this Day. Please Re-assign them first before you Delete.", "Orders Assigned", False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A route is one-off when its sONEOFF flag is true, and such routes are refused. Otherwise the
    ''' ID goes into lblRouteID, which btnOkExtend_Click and GetSchedRouteDateExtend both read.
    ''' </summary>
    Private Sub ExtendToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtendToolStripMenuItem.Click
        'THIS IS WHERE THE EXTEND ROUTE MENU ITEM IS PRESSED

        'CHECK TO SEE IF THE ROUTE IS A ONE-OFF - IF IT IS, THEN IT CANNOT BE EXTENDED
        If s3GBCode.GetBool("sONEOFF", "s3DISPROUTESCHED", "sROUTEID=" & Me.lviewScheduledRoutes.SelectedItems(0).SubItems(0).Text, myDad) = False Then

            Me.lblRouteID.Text = Me.lviewScheduledRoutes.SelectedItems(0).SubItems(0).Text

            'Now show the extend panel
            Me.pExtend.Visible = True
        Else
            s3GBCode.cMsgBoxOK("Ok", "I'm sorry but you can't Extend a 'One Off' Route. Please select another Route.", "Route Problem", False, False)
        End If

    End Sub

    ''' <summary>
    ''' Runs before the menu opens, so Extend cannot be chosen with nothing selected; the menu text
    ''' uses the route name from the second column.
    ''' </summary>
    Private Sub cmsRoutes_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsRoutes.Opening

        If lviewScheduledRoutes.SelectedItems.Count = 0 Then
            Me.ExtendToolStripMenuItem.Enabled = False
            Me.ExtendToolStripMenuItem.Text = "No Route Selected"
        Else
            Me.ExtendToolStripMenuItem.Enabled = True
            Me.ExtendToolStripMenuItem.Text = "Extend the '" & lviewScheduledRoutes.SelectedItems(0).SubItems(1).Text & "' Route..."
        End If
    End Sub

    Private Sub btnCancelExtend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelExtend.Click
        Me.pExtend.Visible = False
    End Sub

    ''' <summary>
    ''' Each week on nUpExtend adds 7 days, so a value of 3 moves the end date 21 days past the old
    ''' one. sENDDATE is updated before the new days are inserted, so a failure part-way leaves the
    ''' new end date with only some days added, which the error message asks the user to check. The
    ''' lists are refreshed, the cursor restored and the panel hidden on both the success and the
    ''' error path.
    ''' </summary>
    Private Sub btnOkExtend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOkExtend.Click

        If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Extend the Route by " & Me.nUpExtend.Value.ToString & " week(s)?", "Please Confirm", False, False) = 1 Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Try
                Dim dOldEndDate As Date
                ' The stored end date is read as text and converted with CDate, so that text must
                ' be a form the current culture can parse.
                dOldEndDate = CDate(s3GBCode.GetText("sENDDATE", "s3DISPROUTESCHED", "sROUTEID=" & Me.lblRouteID.Text, myDad))

                Dim dNewEndDate As Date
                dNewEndDate = Nothing

                'Add the weeks to the OLD END DATE
                dNewEndDate = dOldEndDate.AddDays(CDbl(Me.nUpExtend.Value * 7))

                'NOW UPDATE THE DATES IN THE s3DISPROUTEDCHED table for the route
                UpdateData("s3DISPROUTESCHED", "sENDDATE", "'" & dNewEndDate.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture) & "'", "sROUTEID=" & Me.lblRouteID.Text)
                'NOW ADD THE ROUTE DATES TO THE CALENDAR FROM THE LAST END DATE UNTIL THE NEW END DATE
                AddDaysToRoute(ReturnRouteType(Me.lblRouteID.Text), dOldEndDate, dNewEndDate)
                PopScheduledRoutesLIST()
                btnRefreshSched.PerformClick()
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                s3GBCode.cMsgBoxOK("Ok", "The route has been Extended. Please check.", "Success", False, False)

            Catch ex As Exception
                PopScheduledRoutesLIST()
                btnRefreshSched.PerformClick()
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                s3GBCode.cMsgBoxOK("Ok", "An Error has occurred in trying to Extend the Route. Not all of the Dates may have been added. Please Check.", "Extend Error", False, False)
            End Try

        End If

        Me.pExtend.Visible = False
    End Sub

    ''' <summary>
    ''' Reads the four schedule flags with separate lookups, and a later true flag overrides an
    ''' earlier one, giving MONTHLY over BIWEEKLY over WEEKLY over ONEOFF. An empty string is
    ''' returned when none is set.
    ''' </summary>
    Private Function ReturnRouteType(ByVal myRouteID As String) As String

        ReturnRouteType = ""

        Dim bONEOFF, bWEEKLY, bBIWEEKLY, bMONTHLY As Boolean

        bONEOFF = False
        bWEEKLY = False
        bBIWEEKLY = False
        bMONTHLY = False

        bONEOFF = s3GBCode.GetBool("sONEOFF", "s3DISPROUTESCHED", "sROUTEID=" & myRouteID, myDad)
        bWEEKLY = s3GBCode.GetBool("sWEEK", "s3DISPROUTESCHED", "sROUTEID=" & myRouteID, myDad)
        bBIWEEKLY = s3GBCode.GetBool("sBIWEEK", "s3DISPROUTESCHED", "sROUTEID=" & myRouteID, myDad)
        bMONTHLY = s3GBCode.GetBool("sMONTH", "s3DISPROUTESCHED", "sROUTEID=" & myRouteID, myDad)

        If bONEOFF = True Then
            ReturnRouteType = "ONEOFF"
        End If
        If bWEEKLY = True Then
            ReturnRouteType = "WEEKLY"
        End If
        If bBIWEEKLY = True Then
            ReturnRouteType = "BIWEEKLY"
        End If
        If bMONTHLY = True Then
            ReturnRouteType = "MONTHLY"
        End If

    End Function

    ''' <summary>
    ''' Walks day offsets from the old end date to the new one and inserts a s3DISPSCHEDULEDROUTES
    ''' row for each offset whose date is kept for the route type. ONEOFF and WEEKLY keep every date
    ''' whose weekday the route uses, BIWEEKLY keeps them only in alternate weeks, and MONTHLY keeps
    ''' them only in the first seven days of a month.
    ''' </summary>
    Private Sub AddDaysToRoute(ByVal sRouteType As String, ByVal myOrigEndDate As Date, ByVal myNewEndDate As Date)

        'THIS SUB IS USED TO ADD DAYS TO A ROUTE. SO IT IS ONLY ADDING DAYS THAT DON'T ALREADY EXIST

        Dim dNewDate As Date

        Dim iCnt As Short = 1

        ' DateDiff counts whole days between the two end dates, so iDays is the number of new days
        ' to cover.
        Dim iDays As Integer = VB.DateAndTime.DateDiff(VB.DateInterval.Day, myOrigEndDate, myNewEndDate)
        Dim iLoop As Short
        iLoop = 0

        Dim myCommand As New System.Data.OleDb.OleDbCommand

        Dim sSQL As String

        Dim lUID As Long

        ' Offsets are counted from the old end date and run from 0 to iDays. Extending by 2
        ' weeks gives iDays = 14, so offsets 0 through 14 are checked; offset 0 is the old end
        ' date, which already exists, so nothing is inserted for it. iLoop is a Short, so the
        ' span must stay below 32767 days.
        For iLoop = 0 To iDays

            If sRouteType = "ONEOFF" Then
                dNewDate = GetSchedRouteDateExtend(iLoop, myOrigEndDate)
            End If
            If sRouteType = "WEEKLY" Then
                dNewDate = GetSchedRouteDateExtend(iLoop, myOrigEndDate)
            End If

            If sRouteType = "BIWEEKLY" Then
                ' iCnt advances once per seven day offsets and cycles 1, 2, 3, 4, so only the
                ' offsets in the second and fourth week of each four are candidates. Whether a
                ' candidate is kept still depends on its weekday.
                If iCnt = 2 Or iCnt = 4 Then
                    dNewDate = GetSchedRouteDateExtend(iLoop, myOrigEndDate)
                Else
                    dNewDate = "01/01/9999"

                End If
                ' (iLoop + 1) Mod 7 is 0 at offsets 6, 13, 20 and 27, so offsets 0 to 6 use iCnt
                ' 1, 7 to 13 use 2, 14 to 20 use 3, 21 to 27 use 4, and offset 28 starts again at
                ' 1.
                If (iLoop + 1) Mod 7 = 0 Then iCnt = iCnt + 1
                If iCnt > 4 Then
                    iCnt = 1
                End If
            End If
            If sRouteType = "MONTHLY" Then
                dNewDate = GetSchedRouteDateExtend(iLoop, myOrigEndDate)
                ' Only days 1 to 7 of a month are kept, which gives the first occurrence of each
                ' route weekday in that month; a matching Tuesday on the 5th is kept, and one on
                ' the 12th becomes the sentinel.
                If dNewDate.Day > 7 Then
                    dNewDate = "01/01/9999"
                End If
            End If
            'ANY INVALID DATES WILL BE 01/01/9999
            If iLoop > 0 And dNewDate <> "01/01/9999" Then
                sSQL = "INSERT INTO s3DISPSCHEDULEDROUTES (SYSID,dROUTEID,dDATE) "
                sSQL = sSQL & "VALUES (?,?,?)"
                ' Each inserted row gets a new SYSID from GetNewSeed. The parameters are cleared
                ' because the command object is reused for every row, and OleDb fills the ?
                ' placeholders in the order the parameters are added.
                lUID = s3GBCode.GetNewSeed(myDad)
                myCommand.Parameters.Clear()
                myCommand.Parameters.AddWithValue("?", lUID)
                myCommand.Parameters.AddWithValue("?", Me.lblRouteID.Text)
                ' The date is passed as a Date, so no text form has to match the server's date order.
                myCommand.Parameters.AddWithValue("?", dNewDate.Date)
                myCommand.CommandText = sSQL
                myCommand.Connection = myDad.myOleConnection
                myCommand.ExecuteScalar()
            End If

        Next

    End Sub

    ''' <summary>
    ''' Builds the statement by plain concatenation, so mySetVal must carry its own quotes when it
    ''' is text, as btnOkExtend_Click does with the date, and myWhere must be a complete condition.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)

        Dim sSQL As String
        sSQL = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere

        Dim myCommand As New System.Data.OleDb.OleDbCommand
        myCommand.CommandText = sSQL
        myCommand.Connection = myDad.myOleConnection
        myCommand.ExecuteScalar()

    End Sub

#Region "ANY NEW CTRLS AND FORM GOES BELOW HERE"


    'THIS SECTION FOR OPENING THE HELP SECTION
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Option Strict Off lets sender.text and sender.Name bind late; a sender without a Text
        ' member falls into the Catch and uses Help as the title.
        Dim s As String
        Try
            s = CStr(sender.text)
        Catch
            s = "Help"
        End Try

        ' Controls with an empty caption are shown under the Help title as well.
        If s = "" Then s = "Help"

        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, s, Nothing)

    End Sub

    ''' <summary>
    ''' Walks the control tree depth first, attaching help to the children of a container before the
    ''' container itself. Each call adds one more MouseHover handler to each control, so calling it
    ''' twice would attach two.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)

        Dim Cont As Control

        For Each Cont In ParentCont.Controls

            If Cont.Controls.Count > 0 Then
                'The current control has child controls.  Call this sub again, to get those.
                ItterateControls(Cont)
            End If

            Try
                AddHandler Cont.MouseHover, AddressOf DoHelp

            Catch ex As Exception
            End Try

        Next Cont

    End Sub

#End Region

    ''' <summary>
    ''' Runs once on load over the whole form, so controls added after load get no hover help.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

End Class
