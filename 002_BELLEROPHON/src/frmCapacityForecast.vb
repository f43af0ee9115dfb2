' Shows a month of capacity forecast figures in a DevExpress scheduler. The month buttons move the
' field activeMonth, which they always keep on day 1, scroll the scheduler to it and relabel the
' calculate button through updateSched. The calculate button reads the scheduler's first visible
' day. For 28 days from there it runs COUNT queries over order details on the connection held by
' myDad. It adds all-day appointments for the first five days of every week and a set of weekly
' totals on the seventh. The running totals live in class-level fields that the seventh day writes
' out and resets to zero, and on dispose the form clears a flag on myMum and calls
' s3GBCode.DelUserScreen.
Imports ADODB

Public Class frmCapacityForecast

    ''' <summary>
    ''' Owner form whose myConnection is used by every query in refreshSchedBtn_Click and which is
    ''' passed to s3GBCode.DelUserScreen on dispose; it must be set before the calculate button is
    ''' pressed.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Form whose bmyCap flag is set back to False when this form is disposed.
    ''' </summary>
    Public myMum As frmBellerophon
    '/// Current displayed month
    Dim activeMonth As Date = Today
    ''' <summary>
    ''' Weekly running totals, added to by the weekday queries, written into the seventh-day
    ''' appointments and then reset to 0; iUnitTot0 sums every stock type '1' or '12' detail.
    ''' </summary>
    Dim iUnitTot0 As Integer = 0
    ''' <summary>
    ''' Weekly sum of stock type '12' details, the first number of the weekly Flat Packs total.
    ''' </summary>
    Dim iUnitFPTot0 As Integer = 0
    ''' <summary>
    ''' Weekly sum of type '12' details not yet packed, the second number of the Flat Packs total.
    ''' </summary>
    Dim iunitFPnotTot0 As Integer = 0
    ''' <summary>
    ''' Weekly sum of type '1' details whose order has the fixed sLEVEL3 value, the first number of
    ''' the Service units total.
    ''' </summary>
    Dim iUnitSOTot0 As Integer = 0
    ''' <summary>
    ''' Not-packed part of iUnitSOTot0, the second number of the Service units total.
    ''' </summary>
    Dim iunitSOnotTot0 As Integer = 0
    Dim iUnitTagTot0 As Integer = 0
    ''' <summary>
    ''' Weekly sum of type '1' or '12' details not yet packed; it decides whether the weekly Not
    ''' packed total gets LabelId 1 or 3.
    ''' </summary>
    Dim iUnitsNotPacked0 As Integer = 0

    ''' <summary>
    ''' Moves activeMonth back to day 1 of its month (the 17th gives AddDays(-16)), so later
    ''' AddMonths calls step whole months, then sets the button caption; it neither queries nor
    ''' moves the scheduler.
    ''' </summary>
    Public Sub frmstart()
        ' Function          : Gets the schedule set up ready to show

        activeMonth = activeMonth.AddDays(-activeMonth.Day + 1)

        updateSched(activeMonth)

    End Sub

    Private Sub frmCapacityForecast_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
        ' Each step has its own empty Try, so if myMum was never set the NullReferenceException is
        ' swallowed, DelUserScreen still runs, and no failure escapes the dispose.
        Try
            myMum.bmyCap = False
        Catch exp As Exception
        End Try
        Try
            s3GBCode.DelUserScreen(Me.Tag, myDad, 0)
        Catch exp As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Snaps to day 1 before stepping back a month, so the result is always the first of the
    ''' previous month; e.g. the 31st becomes the 1st, then the 1st of the month before. Then it
    ''' scrolls the scheduler and recaptions the button, in that order.
    ''' </summary>
    Private Sub PrevMonthBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles prevMonthBtn.Click
        '/// Navigate to the previous month by decrementing currentMonth

        activeMonth = activeMonth.AddDays(-activeMonth.Day + 1)

        activeMonth = activeMonth.AddMonths(-1)
        ' GoToDate only changes what is shown; the appointments stay as last calculated until
        ' refreshSchedBtn is clicked.
        capForecastSched.GoToDate(activeMonth)
        updateSched(activeMonth)

    End Sub

    Private Sub currentMonthBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles currentMonthBtn.Click
        '/// Navigate to the current month
        activeMonth = Today()
        activeMonth = activeMonth.AddDays(-activeMonth.Day + 1)
        capForecastSched.GoToDate(activeMonth)
        updateSched(activeMonth)

    End Sub

    ''' <summary>
    ''' Mirror of PrevMonthBtn_Click with AddMonths(1); because the date is snapped to day 1 first,
    ''' a long month can never push the target past the next month.
    ''' </summary>
    Private Sub nextMonthBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nextMonthBtn.Click
        '/// Navigate to the next month by incrementing currentMonth

        activeMonth = activeMonth.AddDays(-activeMonth.Day + 1)

        activeMonth = activeMonth.AddMonths(1)
        capForecastSched.GoToDate(activeMonth)
        updateSched(activeMonth)

    End Sub

    ''' <summary>
    ''' The parameter shadows the field of the same name, so only the value passed in is read; month
    ''' 3 gives the caption 'Calculate forecast for March, ' followed by the year.
    ''' </summary>
    Public Sub updateSched(ByVal activeMonth As Date)
        '/// Update the capacity forecast interface according to the active date

        Dim SelectedMonth As String

        Select Case activeMonth.Month
            Case 1 : SelectedMonth = "January"
            Case 2 : SelectedMonth = "February"
            Case 3 : SelectedMonth = "March"
            Case 4 : SelectedMonth = "April"
            Case 5 : SelectedMonth = "May"
            Case 6 : SelectedMonth = "June"
            Case 7 : SelectedMonth = "July"
            Case 8 : SelectedMonth = "August"
            Case 9 : SelectedMonth = "September"
            Case 10 : SelectedMonth = "October"
            Case 11 : SelectedMonth = "November"
            Case 12 : SelectedMonth = "December"
            Case Else : SelectedMonth = " "
        End Select

        refreshSchedBtn.Text = "Calculate forecast for " & SelectedMonth & ", " & activeMonth.Year

    End Sub

    ''' <summary>
    ''' Rebuilds every appointment from the database for 28 consecutive days from the first visible
    ''' day of the month view, which need not be day 1 of activeMonth. In each 7-day week it runs
    ''' four query sections on the first five days, skips the sixth, and posts the week's totals on
    ''' the seventh.
    ''' </summary>
    Private Sub refreshSchedBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles refreshSchedBtn.Click

        '/// Refresh schedule to update with
        Dim i As Integer
        Dim weekStart As Date
        Dim weekEnd As Date
        Dim dayCount As Integer        '/// Number of days that have been shown in the current week

        ' Set back to Arrow only after both loops finish.
        Me.Cursor = Cursors.WaitCursor

        ' d counts appointments added since the Clear below; each increment is paired with exactly
        ' one Appointments.Add, so Items(d - 1) is always the appointment just added, e.g. after
        ' the first weekday d is 4 and after the first full week 24.
        Dim d As Integer = 0
        Dim strSQL As String
        Dim st As String
        Dim udeliveryCount As String
        Dim userviceCount As String
        Dim uTagCount As String
        Dim unotdeliveryCount As String
        Dim unotserviceCount As String
        Dim unotTagCount As String
        Dim strSQLNotDelivered As String
        Dim w As Integer

        ' Clearing first keeps d in step with the collection index.
        SchedulerStorage1.Appointments.Clear()

        ' Start of the month view's visible range, which can fall in the month before activeMonth.
        weekStart = capForecastSched.Views.MonthView.GetVisibleIntervals.Start
        weekEnd = capForecastSched.Views.MonthView.GetVisibleIntervals.End
        ' Stepped back one day because every branch of the loop adds a day before using it. With
        ' visible start S, dayCount 0 uses S, 4 uses S+4, 5 moves to S+5, 6 posts totals on S+6,
        ' and the next week begins at S+7.
        weekStart = weekStart.AddDays(-1)


        ' Both recordsets are reused for every query, so each is closed before it is opened again;
        ' ADO will not open a recordset that is already open.
        Dim recServices As New ADODB.Recordset
        Dim recFlatpack As New ADODB.Recordset

        udeliveryCount = ""
        userviceCount = ""
        unotdeliveryCount = ""
        uTagCount = ""
        st = ""
        unotserviceCount = ""
        unotTagCount = ""
        strSQLNotDelivered = ""
        w = 0
        dayCount = 0
        i = 0

        '/// 7 days worth for each of 4 weeks
        For w = 0 To 3
            ' Only four weeks are walked, so if the month view shows five or six rows, the later
            ' rows get no figures.
            For dayCount = 0 To 6
                ' dayCount 0 to 4 are queried, 5 is only stepped over and 6 carries the totals;
                ' which weekdays these are depends on the view's first visible day.
                If dayCount < 5 Then
                    weekStart = weekStart.AddDays(1)

                    '/// Create the appointment data
                    Dim uAppt As DevExpress.XtraScheduler.Appointment = Me.SchedulerStorage1.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                    Dim uServiceAppt As DevExpress.XtraScheduler.Appointment = Me.SchedulerStorage1.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                    Dim uFPAppt As DevExpress.XtraScheduler.Appointment = Me.SchedulerStorage1.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                    Dim uNotDeliveredAppt As DevExpress.XtraScheduler.Appointment = Me.SchedulerStorage1.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                    Dim uTagAppt As DevExpress.XtraScheduler.Appointment = Me.SchedulerStorage1.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)

                    '/// Data to display: How many units will be do we plan to dispatch on a particular day?
                    d = d + 1

                    ' Counts details with stock type code '1' or '12' whose order sACTDATE equals
                    ' the day, written as an MM/dd/yyyy literal; grouping by that single date
                    ' gives at most one row, and none when nothing passes the WHERE.
                    strSQL = "SELECT COUNT(o.SYSID) as cNT,i.sACTDATE " & _
                    " from s3ORDERDETAIL o INNER JOIN s3STOCKDESCRIPTION s on o.sITEM=s.sSTOCKID INNER JOIN s3STOCKTYPES t on s.sSTOCKTYPE=t.SYSID INNER JOIN s3ORDERINFO i on i.sORDERID=o.sORDERID " & _
                    "WHERE ((t.sTYPECODE='1') OR (t.sTYPECODE ='12' ))" & _
                    " and sACTDATE='" & Format(weekStart, "MM/dd/yyyy") & "' GROUP BY i.sACTDATE "

                    ' A keyset cursor is used because RecordCount is -1 on a forward-only cursor,
                    ' and the If below needs a real count.
                    recFlatpack.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

                    ' With at most one row the loop runs once: the string keeps cNT for display
                    ' and the weekly Integer total adds it.
                    If recFlatpack.RecordCount > 0 Then
                        recFlatpack.MoveFirst()
                        udeliveryCount = ""
                        For i = 1 To recFlatpack.RecordCount
                            udeliveryCount = recFlatpack.Fields("cNT").Value.ToString
                            iUnitTot0 = iUnitTot0 + recFlatpack.Fields("cNT").Value
                            recFlatpack.MoveNext()
                        Next

                        uAppt.AllDay = True
                        uAppt.Subject = "Units: " & udeliveryCount
                        uAppt.Start = weekStart
                        uAppt.End = weekStart

                        SchedulerStorage1.Appointments.Add(uAppt)
                    Else


                        ' No row means no matching details, so 0 is shown rather than leaving the
                        ' day without a Units entry.
                        udeliveryCount = "0"

                        uAppt.AllDay = True
                        uAppt.Subject = "Units: " & udeliveryCount
                        uAppt.Start = weekStart
                        uAppt.End = weekStart

                        SchedulerStorage1.Appointments.Add(uAppt)

                    End If

                    recFlatpack.Close()


                    d = d + 1

                    ' Service count: type '1' details whose order has the fixed sLEVEL3 value in
                    ' s3ORDERTYPE.
                    strSQL = "    SELECT COUNT(o.SYSID) as cNT,i.sACTDATE   from s3ORDERDETAIL o  INNER JOIN  s3STOCKDESCRIPTION s on o.sITEM=s.sSTOCKID INNER JOIN  s3STOCKTYPES t on s.sSTOCKTYPE=t.SYSID INNER JOIN  s3ORDERINFO i on i.sORDERID=o.sORDERID INNER JOIN  s3ORDERTYPE x on o.sORDERID=x.sORDID " & _
                    " WHERE (t.sTYPECODE='1') and (x.sLEVEL3='27377432') and sACTDATE='" & Format(weekStart, "MM/dd/yyyy") & "' GROUP BY i.sACTDATE "

                    ' Same filters plus a progress test. The LEFT JOIN keeps details with no
                    ' progress row, ISNULL treats them as 0, and a detail counts when that value
                    ' is below cnstPACKED or equals cnstMISSING.
                    strSQLNotDelivered = "SELECT COUNT(o.SYSID) AS cNT, i.sACTDATE "
                    strSQLNotDelivered &= " FROM s3ORDERDETAIL  o INNER JOIN "
                    strSQLNotDelivered &= " s3STOCKDESCRIPTION  s ON o.sITEM = s.sSTOCKID INNER JOIN "
                    strSQLNotDelivered &= " s3STOCKTYPES  t ON s.sSTOCKTYPE = t.SYSID INNER JOIN "
                    strSQLNotDelivered &= " s3ORDERTYPE x on o.sORDERID=x.sORDID INNER JOIN "
                    strSQLNotDelivered &= " s3ORDERINFO  i ON i.sORDERID = o.sORDERID LEFT OUTER JOIN "
                    strSQLNotDelivered &= " s3ORDERPROGRESS ON o.sDETPROG = s3ORDERPROGRESS.SYSID "
                    strSQLNotDelivered &= " WHERE ((t.sTYPECODE = '1') and (x.sLEVEL3='27377432')) AND (i.sACTDATE = '" & Format(weekStart, "MM/dd/yyyy") & "') AND (ISNULL(s3ORDERPROGRESS.SYSID,0) < " & s3GBCode.cnstPACKED & " OR ISNULL(s3ORDERPROGRESS.SYSID,0)=" & s3GBCode.cnstMISSING & ") "
                    strSQLNotDelivered &= " GROUP BY i.sACTDATE "

                    ' The total goes to recFlatpack and the not-packed count to recServices, so
                    ' both are read before the one service appointment is built.
                    recFlatpack.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

                    If recFlatpack.RecordCount > 0 Then
                        recFlatpack.MoveFirst()

                        For i = 1 To recFlatpack.RecordCount
                            userviceCount = recFlatpack.Fields("cNT").Value.ToString


                            iUnitSOTot0 = iUnitSOTot0 + recFlatpack.Fields("cNT").Value


                            recFlatpack.MoveNext()

                        Next
                    Else
                        userviceCount = "0"
                    End If

                    recServices.Open(strSQLNotDelivered, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

                    If recServices.RecordCount > 0 Then
                        recServices.MoveFirst()

                        For i = 1 To recServices.RecordCount
                            unotserviceCount = recServices.Fields("cNT").Value.ToString
                            iunitSOnotTot0 = iunitSOnotTot0 + recServices.Fields("cNT").Value
                            recServices.MoveNext()
                        Next
                    Else
                        unotserviceCount = "0"
                    End If

                    uServiceAppt.AllDay = True
                    ' Shows total/not packed; e.g. 12 matching type '1' details of which 5 are
                    ' unpacked read 'Service units: 12/5'.
                    uServiceAppt.Subject = "Service units: " & userviceCount & "/" & unotserviceCount
                    uServiceAppt.Start = weekStart
                    uServiceAppt.End = weekStart

                    SchedulerStorage1.Appointments.Add(uServiceAppt)

                    recFlatpack.Close()
                    recServices.Close()

                    d = d + 1

                    ' Flat pack count uses only stock type '12' and has no order type join;
                    ' uTagCount and iUnitFPTot0 carry this figure.
                    strSQL = "SELECT COUNT(o.SYSID) as cNT,i.sACTDATE  from s3ORDERDETAIL o INNER JOIN s3STOCKDESCRIPTION s on o.sITEM=s.sSTOCKID INNER JOIN s3STOCKTYPES t on s.sSTOCKTYPE=t.SYSID INNER JOIN s3ORDERINFO i on i.sORDERID=o.sORDERID " & _
                     "WHERE (t.sTYPECODE='12') and" & _
                     " sACTDATE='" & Format(weekStart, "MM/dd/yyyy") & "'GROUP BY i.sACTDATE "

                    ' Uses the same progress test as the service query, but without the
                    ' s3ORDERTYPE join, so every type '12' detail is eligible.
                    strSQLNotDelivered = "SELECT COUNT(o.SYSID) AS cNT, i.sACTDATE "
                    strSQLNotDelivered &= " FROM s3ORDERDETAIL AS o INNER JOIN "
                    strSQLNotDelivered &= " s3STOCKDESCRIPTION AS s ON o.sITEM = s.sSTOCKID INNER JOIN "
                    strSQLNotDelivered &= " s3STOCKTYPES AS t ON s.sSTOCKTYPE = t.SYSID INNER JOIN "
                    strSQLNotDelivered &= " s3ORDERINFO AS i ON i.sORDERID = o.sORDERID LEFT OUTER JOIN "
                    strSQLNotDelivered &= " s3ORDERPROGRESS ON o.sDETPROG = s3ORDERPROGRESS.SYSID "
                    strSQLNotDelivered &= " WHERE (t.sTYPECODE='12') AND (i.sACTDATE = '" & Format(weekStart, "MM/dd/yyyy") & "') AND (ISNULL(s3ORDERPROGRESS.SYSID,0) < " & s3GBCode.cnstPACKED & " OR ISNULL(s3ORDERPROGRESS.SYSID,0)=" & s3GBCode.cnstMISSING & ")"
                    strSQLNotDelivered &= " GROUP BY i.sACTDATE "

                    recFlatpack.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

                    If recFlatpack.RecordCount > 0 Then
                        recFlatpack.MoveFirst()
                        uTagCount = ""
                        For i = 1 To recFlatpack.RecordCount
                            uTagCount = recFlatpack.Fields("cNT").Value.ToString
                            iUnitFPTot0 = iUnitFPTot0 + recFlatpack.Fields("cNT").Value
                            recFlatpack.MoveNext()
                        Next

                    Else
                        uTagCount = "0"
                    End If
                    recServices.Open(strSQLNotDelivered, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

                    If recServices.RecordCount > 0 Then
                        recServices.MoveFirst()
                        unotTagCount = ""
                        For i = 1 To recServices.RecordCount
                            unotTagCount = recServices.Fields("cNT").Value.ToString
                            iunitFPnotTot0 = iunitFPnotTot0 + recServices.Fields("cNT").Value

                            ' A failing MoveNext is swallowed, so the loop still makes its
                            ' RecordCount passes and the count already read is kept.
                            Try
                                recServices.MoveNext()
                            Catch exp As Exception
                            End Try

                        Next
                    Else
                        unotTagCount = "0"
                    End If

                    uFPAppt.AllDay = True
                    ' Shows total/not packed for type '12', e.g. 'Flat packs: 8/0' when all eight
                    ' are packed.
                    uFPAppt.Subject = "Flat packs: " & uTagCount & "/" & unotTagCount
                    uFPAppt.Start = weekStart
                    uFPAppt.End = weekStart

                    SchedulerStorage1.Appointments.Add(uFPAppt)

                    recFlatpack.Close()
                    recServices.Close()

                    d = d + 1

                    ' Not-packed count over both stock types with no order type filter, so it
                    ' includes type '1' details of every order type, not only the sLEVEL3 ones
                    ' counted as service units.
                    strSQL = "SELECT COUNT(o.SYSID) AS cNT, i.sACTDATE "
                    strSQL &= "FROM s3ORDERDETAIL AS o INNER JOIN "
                    strSQL &= "s3STOCKDESCRIPTION AS s ON o.sITEM = s.sSTOCKID INNER JOIN "
                    strSQL &= "s3STOCKTYPES AS t ON s.sSTOCKTYPE = t.SYSID INNER JOIN "
                    strSQL &= "s3ORDERINFO AS i ON i.sORDERID = o.sORDERID LEFT OUTER JOIN "
                    strSQL &= "s3ORDERPROGRESS ON o.sDETPROG = s3ORDERPROGRESS.SYSID "
                    strSQL &= "WHERE ((t.sTYPECODE = '1')OR(t.sTYPECODE = '12')) AND (i.sACTDATE = '" & Format(weekStart, "MM/dd/yyyy") & "') AND (ISNULL(s3ORDERPROGRESS.SYSID,0) < " & s3GBCode.cnstPACKED & " OR ISNULL(s3ORDERPROGRESS.SYSID,0)=" & s3GBCode.cnstMISSING & ")"
                    strSQL &= "GROUP BY i.sACTDATE"
                    recFlatpack.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

                    If recFlatpack.RecordCount > 0 Then
                        recFlatpack.MoveFirst()
                        For i = 1 To recFlatpack.RecordCount
                            unotdeliveryCount = recFlatpack.Fields("cNT").Value.ToString


                            iUnitsNotPacked0 = iUnitsNotPacked0 + recFlatpack.Fields("cNT").Value

                            recFlatpack.MoveNext()

                        Next
                        uNotDeliveredAppt.AllDay = True
                        uNotDeliveredAppt.Subject = "Not packed: " & unotdeliveryCount
                        uNotDeliveredAppt.Start = weekStart
                        uNotDeliveredAppt.End = weekStart
                        SchedulerStorage1.Appointments.Add(uNotDeliveredAppt)
                        ' Items(d - 1) is the appointment just added; LabelId 1 marks a day with
                        ' unpacked details.
                        Me.SchedulerStorage1.Appointments.Items(d - 1).LabelId = 1
                    Else
                        unotdeliveryCount = "0"
                        uNotDeliveredAppt.AllDay = True
                        uNotDeliveredAppt.Subject = "Not packed: " & unotdeliveryCount
                        uNotDeliveredAppt.Start = weekStart
                        uNotDeliveredAppt.End = weekStart
                        SchedulerStorage1.Appointments.Add(uNotDeliveredAppt)
                        ' LabelId 3 marks a day where the not-packed query found no rows.
                        Me.SchedulerStorage1.Appointments.Items(d - 1).LabelId = 3
                    End If

                    recFlatpack.Close()

                ElseIf dayCount = 6 Then
                    ' Seventh day: posts the week's running totals as four appointments, each
                    ' paired with one d increment as in the weekday sections.
                    weekStart = weekStart.AddDays(1)
                    Dim uTotalApptAppt As DevExpress.XtraScheduler.Appointment = Me.SchedulerStorage1.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                    Dim uServTotalApptAppt As DevExpress.XtraScheduler.Appointment = Me.SchedulerStorage1.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                    Dim uTagTotalApptAppt As DevExpress.XtraScheduler.Appointment = Me.SchedulerStorage1.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                    Dim uNotPackedTotalApptAppt As DevExpress.XtraScheduler.Appointment = Me.SchedulerStorage1.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                    Dim uFPnotTagTotalApptAppt As DevExpress.XtraScheduler.Appointment = Me.SchedulerStorage1.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                    d = d + 1

                    uTotalApptAppt.AllDay = True
                    ' The totals cover only dayCount 0 to 4 of this week, because the fields are
                    ' reset below after each week.
                    uTotalApptAppt.Subject = "Units: " & iUnitTot0
                    uTotalApptAppt.Start = weekStart
                    uTotalApptAppt.End = weekStart
                    SchedulerStorage1.Appointments.Add(uTotalApptAppt)


                    d = d + 1

                    uServTotalApptAppt.AllDay = True
                    uServTotalApptAppt.Subject = "Service units: " & iUnitSOTot0 & "/" & iunitSOnotTot0

                    uServTotalApptAppt.Start = weekStart
                    uServTotalApptAppt.End = weekStart
                    SchedulerStorage1.Appointments.Add(uServTotalApptAppt)

                    d = d + 1

                    uTagTotalApptAppt.AllDay = True
                    uTagTotalApptAppt.Subject = "Flat Packs: " & iUnitFPTot0 & "/" & iunitFPnotTot0
                    uTagTotalApptAppt.Start = weekStart
                    uTagTotalApptAppt.End = weekStart
                    SchedulerStorage1.Appointments.Add(uTagTotalApptAppt)

                    d = d + 1

                    uNotPackedTotalApptAppt.AllDay = True
                    uNotPackedTotalApptAppt.Subject = "Not packed: " & iUnitsNotPacked0
                    uNotPackedTotalApptAppt.Start = weekStart
                    uNotPackedTotalApptAppt.End = weekStart
                    SchedulerStorage1.Appointments.Add(uNotPackedTotalApptAppt)

                    ' Same label rule as a weekday: 1 when any detail is unpacked, 3 when none.
                    If iUnitsNotPacked0 = 0 Then
                        Me.SchedulerStorage1.Appointments.Items(d - 1).LabelId = 3
                    Else
                        Me.SchedulerStorage1.Appointments.Items(d - 1).LabelId = 1
                    End If

                    ' Reset so the next week's sums start from 0.
                    iUnitTot0 = 0
                    iUnitFPTot0 = 0
                    iUnitSOTot0 = 0
                    iUnitsNotPacked0 = 0
                    iunitFPnotTot0 = 0
                    iunitSOnotTot0 = 0
                Else
                    ' dayCount 5 only advances the date, so the seventh day lands on its own cell.
                    weekStart = weekStart.AddDays(1)
                End If
            Next
        Next


        Me.Cursor = Cursors.Arrow


    End Sub

    ''' <summary>
    ''' Repositions the header controls on every resize. The / operator works in Double and the
    ''' result is rounded to whole pixels, e.g. a width of 1000 puts prevMonthBtn at x 356,
    ''' currentMonthBtn at 443, nextMonthBtn at 574, refreshSchedBtn at 758, printBtn at about 71
    ''' and capforecastLbl at 450.
    ''' </summary>
    Private Sub frmCapacityForecast_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        currentMonthBtn.Location = New Point((Me.Size.Width / 2) - 57, 21)
        nextMonthBtn.Location = New Point((Me.Size.Width / 2) + 108 - 34, 21)
        prevMonthBtn.Location = New Point((Me.Size.Width / 2) - 110 - 34, 21)
        refreshSchedBtn.Location = New Point((Me.Size.Width - 242), 21)
        printBtn.Location = New Point((Me.Size.Width / 7) - (Me.Size.Width / 14), 21)
        capforecastLbl.Location = New Point((Me.Size.Width / 2) - 50, 0)
    End Sub

    Private Sub printbtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles printBtn.Click
        ' Alignment and border changes are made on the control itself, so the on-screen look
        ' changes as well and stays that way after printing.
        Me.capForecastSched.Appearance.Appointment.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.capForecastSched.Appearance.Appointment.BorderColor = Color.Transparent
        ' Print style 2 is printed with zero margins on every side and colour switched on.
        Me.capForecastSched.PrintStyles.Item(2).PageSettings.Margins.Bottom = 0
        Me.capForecastSched.PrintStyles.Item(2).PageSettings.Margins.Top = 0
        Me.capForecastSched.PrintStyles.Item(2).PageSettings.Margins.Right = 0
        Me.capForecastSched.PrintStyles.Item(2).PageSettings.Margins.Left = 0
        Me.capForecastSched.PrintStyles.Item(2).PageSettings.Color = True
        Me.capForecastSched.Print(Me.capForecastSched.PrintStyles.Item(2))

    End Sub

    ''' <summary>
    ''' Same as printbtn_Click except that the page is printed without colour.
    ''' </summary>
    Private Sub printGreyBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles printGreyBtn.Click
        Me.capForecastSched.Appearance.Appointment.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.capForecastSched.Appearance.Appointment.BorderColor = Color.Transparent
        Me.capForecastSched.PrintStyles.Item(2).PageSettings.Margins.Bottom = 0
        Me.capForecastSched.PrintStyles.Item(2).PageSettings.Margins.Top = 0
        Me.capForecastSched.PrintStyles.Item(2).PageSettings.Margins.Right = 0
        Me.capForecastSched.PrintStyles.Item(2).PageSettings.Margins.Left = 0
        Me.capForecastSched.PrintStyles.Item(2).PageSettings.Color = False
        Me.capForecastSched.Print(Me.capForecastSched.PrintStyles.Item(2))
    End Sub

    Private Sub SplitContainerControl1_SplitterMoved(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplitContainerControl1.SplitterMoved
        ' Pushes the splitter back to 65 after every move, so the user cannot change the split.
        Me.SplitContainerControl1.SplitterPosition = 65
    End Sub
End Class
