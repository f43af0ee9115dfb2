' Sets up accounting periods: the user picks a start date, either 12 monthly or 13 four-week
' periods per year, and a number of years, and the button handler generates the periods back to
' back. Each period is shown as an appointment in the scheduler storage and inserted as a row of
' agAccountPeriods. The period-count and interval combos keep each other paired, and changing the
' start date or the year count rebuilds the list of years offered for an extra fifth week. Each
' generated period starts one minute after the previous one ends, tracked in a local date that
' carries on across all years. getPeriods reads the stored periods back into the scheduler, and
' both paths need myDad set first, since they use its connections.
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Exchange
Public Class frmPeriodAdmin
    ''' <summary>
    ''' Parent form: its myOleConnection is used when generating and its myConnection (ADODB) when
    ''' loading, so it must be assigned before either runs.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Both are set only by the combo handlers. Until a combo selection changes, numPeriods is 0
    ''' and intPeriod is empty, so the generator loops over the years but adds no periods.
    ''' </summary>
    Dim numPeriods As Integer = 0
    Dim intPeriod As String = ""

    Private Sub DateEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtStartDate.EditValueChanged
        ' The end date is placed 365 days after the start, and its year is the first one offered
        ' in the extra-week list, so that list is rebuilt afterwards.
        dtEndDate.DateTime = dtStartDate.DateTime.AddDays(365)
        popchLBExtraWeekYears()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNumPeriods.SelectedIndexChanged
        numPeriods = cmbNumPeriods.Text
        If numPeriods < 12 And numPeriods > 13 Then
            cMsgBoxOK("OK", "You can only choose 12 or 13 periods.", "Period Error", True, True)
            cmbNumPeriods.Text = "12"
        ElseIf numPeriods = 13 Then
            cmbIntervals.Text = "4 Weeks"
            popchLBExtraWeekYears()
        ElseIf numPeriods = 12 Then
            cmbIntervals.Text = "Monthly"
        End If
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbIntervals.SelectedIndexChanged
        intPeriod = cmbIntervals.Text
        ' Any other text is reset to "4 Weeks"; each valid choice sets the matching period count
        ' in the other combo.
        If intPeriod <> "4 Weeks" And intPeriod <> "Monthly" Then
            cMsgBoxOK("OK", "You can only choose 4 week or monthly intervals.", "Intervals Error", True, True)
            cmbIntervals.Text = "4 Weeks"
        ElseIf intPeriod = "Monthly" Then
            cmbNumPeriods.Text = "12"
        ElseIf intPeriod = "4 Weeks" Then
            cmbNumPeriods.Text = "13"
        End If
    End Sub

    ''' <summary>
    ''' Lists one year per generated year, starting at the end date's year: with the end date in
    ''' year N and a year count of 3, the items are N, N+1 and N+2. The button handler compares the
    ''' checked items with each period's start and end years.
    ''' </summary>
    Sub popchLBExtraWeekYears()
        chLBExtraWeekYears.Items.Clear()
        Dim z As Integer = 0
        Dim ey As Integer = dtEndDate.DateTime.Year
        ' Val turns empty or non-numeric text into 0, which leaves the list empty.
        If Val(cmbNumYears.Text) > 0 Then
            For z = 0 To cmbNumYears.Text - 1
                chLBExtraWeekYears.Items.Add(ey)
                ey = ey + 1
            Next
        End If
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Cursor.Current = Cursors.WaitCursor
        Dim mycmd As New OleDb.OleDbCommand
        mycmd.Connection = Me.myDad.myOleConnection
        ' The storage is emptied first, so afterwards it shows only the periods from this run.
        SchedulerStorage1.Appointments.Clear()

        Dim tempapp As Appointment
        ' sSysDate holds the end of the last generated period. It starts as the start date at
        ' midnight, and each new period begins one minute after it.
        Dim sSysDate As DateTime = dtStartDate.DateTime.Date
        Dim sSysMonth As Integer = dtStartDate.DateTime.Month
        Dim sSysYearStart As Integer = dtStartDate.DateTime.Year
        Dim sSysYearEnd As Integer
        Dim ey As Integer
        Dim sSql As String = ""
        Dim x As Integer = 1
        Dim y As Integer = 1
        Dim numrows As Integer = 0
        Dim sSysYear As String = ey

        For y = 1 To FixNullInt(cmbNumYears.Text)
            If y = 1 Then
                ey = dtStartDate.DateTime.Year
            Else
                ey = ey + 1
            End If
            x = 1
            If intPeriod = "4 Weeks" Then
                If y = 1 Then
                    Dim tempStartD As DateTime = dtStartDate.DateTime.Date
                    ' In the first year, the end year is the year of start + 28 × numPeriods days,
                    ' and later years just add one. For example, 13 periods span 364 days, so a
                    ' start late in year N gives N+1.
                    Dim tempEndDate As DateTime = tempStartD.AddDays(28 * numPeriods)
                    sSysYearEnd = tempEndDate.Year
                Else
                    sSysYearEnd = sSysYearEnd + 1
                End If
            ElseIf intPeriod = "Monthly" Then
                If y = 1 Then
                    ' Walks numPeriods months from the start month, wrapping to January and
                    ' advancing the year after December, to find the calendar year of the last
                    ' month.
                    For x = 1 To numPeriods
                        If (sSysMonth = 12) Then
                            sSysMonth = 1
                            sSysYearStart = sSysYearStart + 1
                        End If
                        Dim tempStartD As DateTime = dtStartDate.DateTime.Date
                        Dim tempEndDate As DateTime = tempStartD.AddDays(Date.DaysInMonth(sSysYearStart, sSysMonth))
                        sSysMonth = sSysMonth + 1
                        sSysYearEnd = sSysYearStart
                    Next
                Else
                    sSysYearEnd = sSysYearEnd + 1
                End If
            End If


            ' A year that spans two calendar years is labelled "N/N+1", otherwise just by its end
            ' year. This label is stored in pYear and used in subjects.
            If sSysYearEnd <> ey Then
                sSysYear = ey & "/" & sSysYearEnd
            Else
                sSysYear = sSysYearEnd
            End If
            ' If rows already carry this label, the year is skipped with a message while later
            ' years still run.
            sSql = "Select Count(SysID) From agAccountPeriods where pYear = '" & sSysYear & "'"
            mycmd.CommandText = sSql
            numrows = mycmd.ExecuteScalar


            If numrows = 0 Then
                For x = 1 To numPeriods
                    ' This counts every row in the table, so numrows is 0 only while the table is
                    ' completely empty. In that case the very first period starts at the chosen
                    ' start date and time.
                    sSql = "Select Count(SysID) From agAccountPeriods"
                    mycmd.CommandText = sSql
                    numrows = mycmd.ExecuteScalar

                    tempapp = New Appointment
                    ' The first period gets label 2, then odd periods get 1 and even periods 0, so
                    ' neighbouring periods alternate in the scheduler.
                    If x = 1 Then
                        tempapp.LabelId = 2
                    ElseIf x Mod 2 > 0 Then
                        tempapp.LabelId = 1
                    Else
                        tempapp.LabelId = 0
                    End If
                    If intPeriod = "4 Weeks" Then
                        If numrows = 0 Then
                            tempapp.Start = dtStartDate.DateTime
                            tempapp.End = dtStartDate.DateTime.Date.AddDays(27)
                            ' Concatenating turns the midnight date into text with no time part, "
                            ' 23:59" is appended, and the text is converted back. The result is
                            ' 23:59 on day 27 after the start, 28 days in all.
                            tempapp.End = tempapp.End & " 23:59"
                        Else

                            ' AndAlso reads cmbExtraWeekPeriod only when the 5th week box is
                            ' checked, so it may be left empty otherwise. With no year ticked for
                            ' the extra week, the period is an ordinary four-week one.
                            If ch5thWeek.Checked AndAlso x = CInt(cmbExtraWeekPeriod.Text) AndAlso chLBExtraWeekYears.CheckedItems.Count > 0 Then
                                Dim y5 As Integer = 0
                                For y5 = 0 To chLBExtraWeekYears.CheckedItems.Count - 1
                                    ' The period gets the extra week if its first calendar year ey
                                    ' or its end year is checked, and the first match ends the
                                    ' loop. A non-matching item leaves an ordinary four-week
                                    ' period that a later match may replace.
                                    If ey = chLBExtraWeekYears.CheckedItems(y5) Or sSysYearEnd = chLBExtraWeekYears.CheckedItems(y5) Then
                                        ' tm is 23:59 on the sixth day after the extra-week date.
                                        ' Example: if the previous period ended on day D, this one
                                        ' runs from D+1 to D+28 at 23:59. With the extra-week date
                                        ' at D+29, tm is D+35 at 23:59, which is later, so the
                                        ' period stretches to 35 days and gets label 5.
                                        Dim tm As DateTime = dtExtraWeek.DateTime.Date.AddDays(6) & " 23:59"
                                        tempapp.Start = sSysDate.AddMinutes(1)
                                        tempapp.End = tempapp.Start.Date.AddDays(27) & " 23:59"
                                        Select Case DateTime.Compare(tempapp.End, tm)
                                            Case Is < 0
                                                tempapp.End = tm
                                                tempapp.LabelId = 5
                                            Case Is > 0
                                        End Select
                                        Exit For
                                    Else
                                        tempapp.Start = sSysDate.AddMinutes(1)
                                        tempapp.End = tempapp.Start.Date.AddDays(27)
                                        tempapp.End = tempapp.End & " 23:59"
                                    End If
                                Next
                            Else
                                ' Only the first period of the first generated year starts at the
                                ' start date's midnight. Every later one starts one minute after
                                ' the previous end, which is midnight of the next day.
                                If sSysDate.Date <> dtStartDate.DateTime.Date Then
                                    tempapp.Start = sSysDate.AddMinutes(1)
                                Else
                                    tempapp.Start = dtStartDate.DateTime.Date
                                End If
                                tempapp.End = tempapp.Start.AddDays(27)
                                tempapp.End = tempapp.End & " 23:59"
                            End If
                        End If

                    ElseIf intPeriod = "Monthly" Then
                        ' The length comes from the month the period starts in. A previous end at
                        ' 23:59 on a month's last day, plus a 30-day month, ends at 23:59 on that
                        ' month's last day. The first period's base is the start date at
                        ' midnight, so it starts there and ends one minute earlier, at 23:59.
                        tempapp.Start = sSysDate.AddMinutes(1)
                        tempapp.End = sSysDate.AddDays(DateTime.DaysInMonth(tempapp.Start.Year, tempapp.Start.Month))
                        If x = 1 And sSysDate = dtStartDate.DateTime.Date Then
                            tempapp.Start = dtStartDate.DateTime
                            tempapp.End = tempapp.End.AddMinutes(-1)
                        End If
                    End If
                    sSysMonth = sSysMonth + 1
                    If sSysMonth = 12 Then
                        sSysMonth = 1
                        sSysYearStart = sSysYearStart + 1
                    End If
                    ' Chains the periods: the next start is derived from this end, also across
                    ' year boundaries, so consecutive years follow each other without gaps.
                    sSysDate = tempapp.End
                    tempapp.Subject = "Period" & x & " Year " & sSysYear
                    Me.SchedulerStorage1.Appointments.Add(tempapp)
                    sSql = "INSERT INTO agACCOUNTPERIODS (sysID, PYEAR, PPERIODNO, PPERIODSTART, PPERIODEND) VALUES "
                    ' GetNewSeed supplies sysID from the parent form, and the dates are written as
                    ' month/day/year with 24-hour time.
                    sSql = sSql & "(" & GetNewSeed(myDad) & ", '" & sSysYear & "', " & x & ", "
                    sSql = sSql & "'" & Format(tempapp.Start, "MM/dd/yyyy H:mm") & "', '"
                    sSql = sSql & Format(tempapp.End, "MM/dd/yyyy H:mm") & "')"

                    mycmd.CommandText = sSql
                    ' A failed insert stops the handler: rows inserted before it stay in the table
                    ' and the completion message is not shown.
                    Try
                        mycmd.ExecuteScalar()
                    Catch myE As Exception
                        cMsgBoxOK("OK", "Error adding period " & x & " in year " & sSysYear & ".", "Error", True, True)
                        Exit Sub
                    End Try
                Next
            Else
                cMsgBoxOK("OK", "There are already periods setup in the system for the year " & sSysYear & ".", "Periods Already Setup", True, True)
            End If
        Next

        Cursor.Current = Cursors.Arrow
        ' Shown after the loop even when every year was skipped as already set up.
        MsgBox("Periods have now been setup.")
    End Sub

    ''' <summary>
    ''' Fills the year-count combo with 1 to 20, defaults to one year and then loads the stored
    ''' periods into the scheduler.
    ''' </summary>
    Public Sub popCombos()
        Dim i As Integer = 1
        cmbNumYears.Properties.Items.Clear()
        For i = 1 To 20
            cmbNumYears.Properties.Items.Add(i)
        Next
        cmbNumYears.Text = "1"
        getPeriods()
    End Sub

    ''' <summary>
    ''' Adds every stored period to the scheduler, ordered by start, without clearing the storage
    ''' first.
    ''' </summary>
    Public Sub getPeriods()
        Dim rsTemp As New ADODB.Recordset
        Dim tempapp As Appointment
        rsTemp.ActiveConnection = Me.myDad.myConnection
        rsTemp.Open("SELECT * FROM agAccountPeriods ORDER BY PPERIODSTART")
        If rsTemp.EOF = False Then
            rsTemp.MoveFirst()
            Dim tmpGrp As Object
            tmpGrp = rsTemp.Fields("pYear").Value
            Do While rsTemp.EOF = False

                tempapp = New Appointment
                tempapp.LabelId = 1
                ' tmpGrp holds the previous row's year. Rows get label 1, except the first row of
                ' each pYear after the first, which gets label 5 to mark where a new year begins.
                If tmpGrp <> rsTemp.Fields("pYear").Value Then
                    If tempapp.LabelId = 5 Then
                        tmpGrp = rsTemp.Fields("pYear").Value

                        tempapp.LabelId = 1
                    Else
                        tmpGrp = rsTemp.Fields("pYear").Value
                        tempapp.LabelId = 5
                    End If
                End If

                tempapp.Start = rsTemp.Fields("pPeriodStart").Value
                tempapp.End = rsTemp.Fields("pPeriodEnd").Value
                tempapp.Subject = "Financial Year: " & rsTemp.Fields("pYear").Value & " Period: " & rsTemp.Fields("pPeriodNo").Value

                Me.SchedulerStorage1.Appointments.Add(tempapp)
                rsTemp.MoveNext()
            Loop
        End If
        rsTemp.Close()


    End Sub

    ''' <summary>
    ''' The help text is the hovered control's Text, read late-bound. If reading it fails or it is
    ''' empty, "Help" is used, and ShowHelp receives the form and control names.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim myHelp As String

        Try
            myHelp = sender.text
        Catch exp As Exception
            myHelp = "Help"
        End Try
        If myHelp = "" Then myHelp = "Help"

        ShowHelp(Me.Name, sender.Name, Me.myDad, myHelp, Nothing)


    End Sub
    ''' <summary>
    ''' Recurses into children before attaching the handler to each control, so every nested control
    ''' gets DoHelp on hover.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)

        Dim cont As Control

        For Each cont In ParentCont.Controls

            If cont.Controls.Count > 0 Then
                ItterateControls(cont)
            End If

            Try
                AddHandler cont.MouseHover, AddressOf DoHelp
            Catch exp As Exception

            End Try

        Next

    End Sub
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Wires hover help to all controls once the form loads.
        ItterateControls(Me)
    End Sub

    Private Sub cmbNumYears_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNumYears.EditValueChanged
        ' The year count decides how many years the extra-week list offers.
        popchLBExtraWeekYears()
    End Sub


End Class
