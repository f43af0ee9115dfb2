' Draws a four-week route calendar in the DispSched control and loads a chosen scheduled route
' into the edit controls. The navigation handlers set DispSched.dStartDate, refresh the
' week-number labels and call PopSched. PopSched moves that date back to Monday, queries the
' stored scheduled routes for each of the 28 days, and writes each day's entries as an RTF string
' into a numbered box. PopSchedOnFly instead works out each day's entries from the schedule rules,
' and uses the form-level myMonth and weekday flags, which the navigation handlers clear by
' setting myMonth to 0. Selecting a scheduled route fills the frequency, weekday and date
' controls, and the update button passes them to SaveSched.
Imports ADODB

Public Partial Class frmDispSched
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Fills the 28 calendar boxes from routes already written to s3DISPSCHEDULEDROUTES for each
    ''' date. It runs one query per day, so a full refresh makes 28 round trips over the shared
    ''' Recordset.
    ''' </summary>
    Private Sub PopSched()

        Dim str1, str2, str3, str4, str5, str6, str7, str8, str9, str10, str11, str12 As String
        Dim i, d As Short
        Dim c, e, f As Integer
        Dim daysched, dayentry As String
        Dim sSQLs As String
        Dim tmp5 As ADODB.Recordset
        Dim tmpdate As Date
        Dim statement As String

        tmp5 = New ADODB.Recordset
        sSQLs = ""
        statement = ""
        dayentry = ""

        ' Boxes are numbered 1 to 28, four weeks of seven days. Clearing them first means a day
        ' with no routes shows blank rather than keeping text from the previous view.
        For d = 1 To 28
            DispSched.SetBoxText(d, "")
        Next

        ' The RTF header declares Tahoma as font 0 and a colour table whose entries are referenced
        ' as \cf1 to \cf4. \fs16 sets 8 point, because RTF sizes are in half-points, and \qc
        ' centres each paragraph.
        str1 = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fswiss\fprq2\fcharset0 Tahoma;}}"
        str2 = "{\colortbl;\red0\green0\blue255;\red128\green0\blue0;\red0\green128\blue0;\red128\green128\blue0;}"
        str12 = "\fs16 "
        str3 = "\uc1\qc "
        str4 = "\cf0 "
        str5 = "\cf1 "
        str11 = "\cf4 "
        str6 = "\cf2 "
        str7 = "\cf3 "
        str8 = "\b "
        str9 = "\b0 "
        str10 = "\par "

        ' daysched is the common prefix of every cell. Each day starts again from it, so entries
        ' never carry over between boxes.
        daysched = str1 + str2 + str12 + str3

        ' Check start date here and push back to Monday
        tmpdate = DispSched.dStartDate
        ' DayOfWeek gives Sunday as 0, so it is mapped to 7 to make Monday 1 through Sunday 7. For
        ' a Thursday, i is 4 and the date moves back 3 days. For a Sunday, it moves back 6.
        i = DispSched.dStartDate.DayOfWeek
        If i = 0 Then i = 7
        If (Not (i = 1)) Then
            tmpdate = tmpdate.AddDays(-(i - 1))
        End If

        ' The Monday is stored back so that the offset e*7+f for each box counts from a Monday,
        ' for this pass and for later navigation.
        DispSched.dStartDate = tmpdate
        DispSched.UpdateSched()

        ' e is the week row (0 to 3) and f is the day column (0 to 6). With e=2 and f=3, the date
        ' is start+17 and the box is 18.
        For e = 0 To 3
            For f = 0 To 6

                sSQLs = "SELECT DISTINCT s3DISPSCHEDULEDROUTES.dROUTEID AS ROUTEID, s3DISPSCHEDULEDROUTES.dDATE AS DATE, "
                sSQLs += "s3DISPROUTES.rROUTENAME AS ROUTENAME, "
                sSQLs += "s3DISPROUTESCHED.sWEEK AS WEEK, s3DISPROUTESCHED.sBIWEEK AS BIWEEK, "
                sSQLs += "s3DISPROUTESCHED.sMONTH AS MONTH, s3DISPROUTESCHED.sONEOFF as ONEOFF "
                sSQLs += "FROM s3DISPROUTESCHEDID LEFT OUTER JOIN "
                sSQLs += "s3DISPROUTESCHED ON s3DISPROUTESCHEDID.SYSID = s3DISPROUTESCHED.sROUTEID LEFT OUTER JOIN "
                sSQLs += "s3DISPROUTES ON s3DISPROUTESCHEDID.sSCHEDID = s3DISPROUTES.SYSID RIGHT OUTER JOIN "
                sSQLs += "s3DISPSCHEDULEDROUTES ON s3DISPROUTESCHEDID.SYSID = s3DISPSCHEDULEDROUTES.dROUTEID "
                ' The date is written into the SQL text as yyyyMMdd, which the database reads
                ' the same way under any date order. The offset e*7+f gives row e and column f,
                ' with Monday as column 0.
                sSQLs += "WHERE (s3DISPSCHEDULEDROUTES.dDATE = '" & DispSched.dStartDate.AddDays(e * 7 + f).ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture) & "') "
                ' Only routes whose enabled column holds the text True are listed.
                sSQLs += "AND s3DISPROUTES.rENABLED='True'"
                ' A keyset cursor is opened because RecordCount must return the real row count for
                ' the check and the loop below.
                tmp5.Open(sSQLs, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                If (tmp5.RecordCount > 0) Then
                    tmp5.MoveFirst()

                    dayentry = daysched
                    For c = 1 To tmp5.RecordCount
                        statement = ""
                        ' If more than one frequency flag is true, the later test wins. With WEEK
                        ' and ONEOFF both true, the tag is (O).
                        If tmp5.Fields("WEEK").Value = True Then statement = "(W)"
                        If tmp5.Fields("BIWEEK").Value = True Then statement = "(B)"
                        If tmp5.Fields("MONTH").Value = True Then statement = "(M)"
                        If tmp5.Fields("ONEOFF").Value = True Then statement = "(O)"
                        ' Each route becomes its own paragraph in the default colour, such as a
                        ' route name followed by (W) and \par.
                        dayentry = dayentry + str4 + tmp5.Fields("ROUTENAME").Value + statement + str10
                        tmp5.MoveNext()

                    Next
                    DispSched.SetBoxText(e * 7 + f + 1, dayentry)
                End If
                ' The Recordset must be closed before the same object is opened again for the next
                ' day.
                tmp5.Close()
            Next
        Next
        ' UpdateSched runs once more after all boxes are set. The earlier call only followed the
        ' change of start date.
        DispSched.UpdateSched()

    End Sub

    ''' <summary>
    ''' Builds the 28 boxes from the schedule rules in s3DISPROUTESCHED rather than from stored
    ''' dated rows. For each day it queries the rules for that weekday and tests each rule's date
    ''' range and frequency against the calendar date.
    ''' </summary>
    Private Sub PopSchedOnFly()

        Dim str1, str2, str3, str4, str5, str6, str7, str8, str9, str10, str11, str12 As String
        Dim i, d As Short
        Dim c, e, f As Integer
        Dim daysched, expand As String
        Dim sSQLs As String
        Dim tmp5 As ADODB.Recordset
        Dim dayentry As String
        Dim tmpdate As Date

        tmp5 = New ADODB.Recordset
        sSQLs = ""
        dayentry = ""

        For d = 1 To 28
            DispSched.SetBoxText(d, "")
        Next

        expand = ""

        str1 = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fswiss\fprq2\fcharset0 Tahoma;}}"
        str2 = "{\colortbl;\red0\green0\blue255;\red128\green0\blue0;\red0\green128\blue0;\red128\green128\blue0;}"
        str12 = "\fs16 "
        str3 = "\uc1\qc "
        str4 = "\cf0 "
        str5 = "\cf1 "
        str11 = "\cf4 "
        str6 = "\cf2 "
        str7 = "\cf3 "
        str8 = "\b "
        str9 = "\b0 "
        str10 = "\par "

        daysched = str1 + str2 + str12 + str3

        ' Check start date here and push back to Monday
        tmpdate = DispSched.dStartDate
        i = DispSched.dStartDate.DayOfWeek
        ' Sunday is mapped from 0 to 7, the same Monday-based numbering as PopSched. The start
        ' date is then moved back to Monday.
        If i = 0 Then i = 7
        If (Not (i = 1)) Then
            tmpdate = tmpdate.AddDays(-(i - 1))
        End If

        DispSched.dStartDate = tmpdate
        DispSched.UpdateSched()

        For e = 0 To 3
            ' Here f runs from 1 to 7, matching the sDAYOFWEEK values with 1 as Monday. The date
            ' offset is therefore e*7+f-1 and the box number is e*7+f.
            For f = 1 To 7
                ' myMonth follows the month of the day being drawn. When the calendar crosses into
                ' a new month, the weekday flags are cleared. A navigation handler setting myMonth
                ' to 0 forces this on the first day.
                If Not (myMonth = DispSched.dStartDate.AddDays(e * 7 + f - 1).Month) Then
                    myMonth = DispSched.dStartDate.AddDays(e * 7 + f - 1).Month
                    myMonthMon = False
                    myMonthTue = False
                    myMonthWed = False
                    myMonthThu = False
                    myMonthFri = False
                    myMonthSat = False
                    myMonthSun = False
                End If
                sSQLs = "SELECT s3DISPROUTESCHED.SYSID, s3DISPROUTESCHED.sROUTEID, s3DISPROUTESCHED.sDAYOFWEEK as DAY,"
                sSQLs += "s3DISPROUTESCHED.sSTARTDATE as STARTDATE, s3DISPROUTESCHED.sENDDATE as ENDDATE, s3DISPROUTESCHED.sWEEK as WEEK, s3DISPROUTESCHED.sBIWEEK as BIWEEK,"
                sSQLs += "s3DISPROUTESCHED.sMONTH as MONTH, s3DISPROUTESCHED.sQUARTER as QUARTER, s3DISPROUTESCHED.sSIXMONTH as SIXMONTH, s3DISPROUTESCHED.sANNUAL as ANNUALLY,"
                sSQLs += "s3DISPROUTES.rROUTENAME as ROUTENAME,s3DISPROUTESCHEDID.sSCHEDID as SCHEDID "
                sSQLs += "FROM s3DISPROUTESCHED LEFT OUTER JOIN "
                sSQLs += "s3DISPROUTESCHEDID ON s3DISPROUTESCHED.sROUTEID = s3DISPROUTESCHEDID.SYSID LEFT OUTER JOIN "
                sSQLs += "s3DISPROUTES ON s3DISPROUTESCHEDID.sSCHEDID = s3DISPROUTES.SYSID "
                ' Only rules for the current weekday are fetched, so each day runs its own query.
                sSQLs += "WHERE s3DISPROUTESCHED.sDAYOFWEEK=" & f.ToString
                tmp5.Open(sSQLs, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                If tmp5.RecordCount > 0 Then
                    tmp5.MoveFirst()

                    dayentry = daysched
                    expand = ""

                    For c = 1 To tmp5.RecordCount
                        myMonthMon = False
                        myMonthTue = False
                        myMonthWed = False
                        myMonthThu = False
                        myMonthFri = False
                        myMonthSat = False
                        myMonthSun = False
                        If tmp5.Fields("DAY").Value = f Then
                            If tmp5.Fields("WEEK").Value = True Then
                                ' The range test includes both ends. A weekly rule with dates 1 to
                                ' 31 March appears on every matching weekday from the 1st to the
                                ' 31st.
                                If (Me.DispSched.dStartDate.AddDays((e * 7) + f - 1) >= tmp5.Fields("STARTDATE").Value And Me.DispSched.dStartDate.AddDays((e * 7) + f - 1) <= tmp5.Fields("ENDDATE").Value) Then
                                    dayentry = dayentry + str4 + tmp5.Fields("ROUTENAME").Value + "(W)" + str10
                                    expand = expand + tmp5.Fields("ROUTENAME").Value + "(W)" + "*"
                                End If
                            End If

                            If tmp5.Fields("BIWEEK").Value = True Then
                                ' As a worked case of the parity test below: for a start date of 1
                                ' Jan, 8 Jan gives 7 days, 7\7=1 and 1 Mod 2=1, so it is shown. 15
                                ' Jan gives 14 days, then 2 and 0, so it is not shown.
                                If (Me.DispSched.dStartDate.AddDays((e * 7) + f - 1) >= tmp5.Fields("STARTDATE").Value And Me.DispSched.dStartDate.AddDays((e * 7) + f - 1) <= tmp5.Fields("ENDDATE").Value) Then
                                    ' Bi-weekly routes are shown in alternate weeks, the second,
                                    ' fourth and so on counted from the route's own start date,
                                    ' the weeks SaveSched gives them.
                                    If (DateDiff(DateInterval.Day, CDate(tmp5.Fields("STARTDATE").Value), Me.DispSched.dStartDate.AddDays((e * 7) + f - 1)) \ 7) Mod 2 = 1 Then
                                        dayentry = dayentry + str4 + tmp5.Fields("ROUTENAME").Value + "(B)" + str10
                                        expand = expand + tmp5.Fields("ROUTENAME").Value + "(B)" + "*"
                                    End If
                                End If
                            End If

                            'this code handle if the option is monthly

                            If tmp5.Fields("MONTH").Value = True Then
                                ' A monthly route is shown only on a day within the first
                                ' seven days of its month. The weekday flags are cleared for
                                ' every schedule row, so each monthly route is tested alone.
                                ' With 3 March a Monday, it appears on 3 March and not on 10
                                ' March.
                                If (Me.DispSched.dStartDate.AddDays((e * 7) + f - 1) >= tmp5.Fields("STARTDATE").Value And Me.DispSched.dStartDate.AddDays((e * 7) + f - 1) <= tmp5.Fields("ENDDATE").Value) Then
                                    If Me.myMonth = Me.DispSched.dStartDate.AddDays((e * 7) + f - 1).Month Then
                                        ' Each column has its own flag. A monthly rule is added at
                                        ' most once per weekday column while that flag stays set,
                                        ' and the Day<=7 test picks the first occurrence of that
                                        ' weekday in the month.
                                        If f = 1 Then
                                            If Not myMonthMon Then
                                                If Me.DispSched.dStartDate.AddDays((e * 7) + f - 1).Day <= 7 Then
                                                    myMonthMon = True
                                                    dayentry = dayentry + str4 + tmp5.Fields("ROUTENAME").Value + "(M)" + str10
                                                    expand = expand + tmp5.Fields("ROUTENAME").Value + "(M)" + "*"
                                                End If
                                            End If
                                        End If

                                        If f = 2 Then
                                            If Not myMonthTue Then
                                                If Me.DispSched.dStartDate.AddDays((e * 7) + f - 1).Day <= 7 Then
                                                    myMonthTue = True
                                                    dayentry = dayentry + str4 + tmp5.Fields("ROUTENAME").Value + "(M)" + str10
                                                    expand = expand + tmp5.Fields("ROUTENAME").Value + "(M)" + "*"
                                                End If
                                            End If
                                        End If

                                        If f = 3 Then
                                            If Not myMonthWed Then
                                                If Me.DispSched.dStartDate.AddDays((e * 7) + f - 1).Day <= 7 Then
                                                    myMonthWed = True
                                                    dayentry = dayentry + str4 + tmp5.Fields("ROUTENAME").Value + "(M)" + str10
                                                    expand = expand + tmp5.Fields("ROUTENAME").Value + "(M)" + "*"
                                                End If
                                            End If
                                        End If

                                        If f = 4 Then
                                            If Not myMonthThu Then
                                                If Me.DispSched.dStartDate.AddDays((e * 7) + f - 1).Day <= 7 Then
                                                    myMonthThu = True
                                                    dayentry = dayentry + str4 + tmp5.Fields("ROUTENAME").Value + "(M)" + str10
                                                    expand = expand + tmp5.Fields("ROUTENAME").Value + "(M)" + "*"
                                                End If
                                            End If
                                        End If

                                        If f = 5 Then
                                            If Not myMonthFri Then
                                                If Me.DispSched.dStartDate.AddDays((e * 7) + f - 1).Day <= 7 Then
                                                    myMonthFri = True
                                                    dayentry = dayentry + str4 + tmp5.Fields("ROUTENAME").Value + "(M)" + str10
                                                    expand = expand + tmp5.Fields("ROUTENAME").Value + "(M)" + "*"
                                                End If
                                            End If
                                        End If
                                        If f = 6 Then
                                            If Not myMonthSat Then
                                                If Me.DispSched.dStartDate.AddDays((e * 7) + f - 1).Day <= 7 Then
                                                    myMonthSat = True
                                                    dayentry = dayentry + str4 + tmp5.Fields("ROUTENAME").Value + "(M)" + str10
                                                    expand = expand + tmp5.Fields("ROUTENAME").Value + "(M)" + "*"
                                                End If
                                            End If
                                        End If

                                        If f = 7 Then
                                            If Not myMonthSun Then
                                                If Me.DispSched.dStartDate.AddDays((e * 7) + f - 1).Day <= 7 Then
                                                    myMonthSun = True
                                                    dayentry = dayentry + str4 + tmp5.Fields("ROUTENAME").Value + "(M)" + str10
                                                    expand = expand + tmp5.Fields("ROUTENAME").Value + "(M)" + "*"
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If

                        End If

                        tmp5.MoveNext()

                    Next
                    ' The box is written whenever the weekday has rules, even if none matched the
                    ' date. In that case it receives only the RTF header.
                    DispSched.SetBoxText(e * 7 + f, dayentry)
                    If Not expand = "" Then
                    End If
                End If
                tmp5.Close()
            Next
        Next

        DispSched.UpdateSched()

    End Sub

    ''' <summary>
    ''' Places the four week labels beside the calendar rows and shows the week number for each
    ''' row's first day.
    ''' </summary>
    Private Sub ShowWeekNumbers()

        Dim no1, no2, no3, no4 As Short

        ' The labels sit at fixed fractions of the calendar height. For a height of 400, their
        ' tops are 70, 160, 260 and 350.
        lblWk1.Top = DispSched.Height / 4 * 0.7
        lblWk2.Top = DispSched.Height / 4 * 1.6
        lblWk3.Top = DispSched.Height / 4 * 2.6
        lblWk4.Top = DispSched.Height / 4 * 3.5

        ' The rows start 0, 7, 14 and 21 days after dStartDate. These numbers are read before
        ' PopSched moves the date back to Monday.
        no1 = s3GBCode.WeekNumber(Me.DispSched.dStartDate)
        no2 = s3GBCode.WeekNumber(Me.DispSched.dStartDate.AddDays(7))
        no3 = s3GBCode.WeekNumber(Me.DispSched.dStartDate.AddDays(14))
        no4 = s3GBCode.WeekNumber(Me.DispSched.dStartDate.AddDays(21))

        ' Each Short week number is converted to text by implicit conversion.
        lblWk1.Text = no1
        lblWk2.Text = no2
        lblWk3.Text = no3
        lblWk4.Text = no4

    End Sub

    Private Sub btnFMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFMonth.Click

        ' Clearing myMonth makes PopSchedOnFly treat the first drawn day as a new month. The date
        ' then moves forward by 28 days, the full span of the calendar.
        myMonth = 0
        Me.DispSched.ChangeDate(Me.DispSched.dStartDate.AddDays(28))
        ShowWeekNumbers()
        PopSched()
    End Sub

    Private Sub btnBMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBMonth.Click

        ' This is the same reset, but the date moves back by one 28-day span.
        myMonth = 0

        Me.DispSched.ChangeDate(Me.DispSched.dStartDate.AddDays(-28))
        ShowWeekNumbers()
        PopSched()

    End Sub

    ''' <summary>
    ''' Redraws the current span without changing the date or clearing myMonth.
    ''' </summary>
    Private Sub btnRefreshSched_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshSched.Click

        ShowWeekNumbers()
        PopSched()

    End Sub

    Private Sub btnThisWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThisWeek.Click

        ' Jumps to the span holding the current date. PopSched then moves it back to that week's
        ' Monday.
        myMonth = 0
        Me.DispSched.ChangeDate(Now)
        ShowWeekNumbers()
        PopSched()


    End Sub

    ''' <summary>
    ''' Uses the picked date as the new start. Unlike the buttons, this handler leaves myMonth
    ''' unchanged.
    ''' </summary>
    Private Sub dtpGoTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpGoTo.ValueChanged

        Me.DispSched.ChangeDate(Me.dtpGoTo.Value)
        ShowWeekNumbers()
        PopSched()

    End Sub

    ''' <summary>
    ''' Works only when a scheduled route is selected. If its route still exists, the edit controls
    ''' are filled and updating is allowed. Otherwise a message is shown and three refresh buttons
    ''' are clicked to reload both lists and the calendar.
    ''' </summary>
    Private Sub DisplayScheduleInfo()

        Dim Deleted As Boolean

        If Me.lviewScheduledRoutes.SelectedItems.Count > 0 Then

            Deleted = False
            Deleted = CheckRouteDeleted("s3DISPROUTESCHED", "sROUTEID", lviewScheduledRoutes)

            If Deleted = False Then

                Call GetSchedRouteDetails()
                Me.btnUpdateSched.Enabled = True

            Else

                cMsgBoxOK("Ok", "You cannot Update this Schedule as the Route information has been Deleted.", "Error", False, False)

                Me.btnRefreshRoutes.PerformClick()
                Me.btnRefreshSchedRoutes.PerformClick()
                Me.btnRefreshSched.PerformClick()

            End If

        End If

    End Sub
    ''' <summary>
    ''' ResetRoute runs first so that checks and options from an earlier selection are cleared. Only
    ''' values found in the selected row are then set.
    ''' </summary>
    Private Sub GetSchedRouteDetails()

        Call ResetRoute()

        Dim X As Short
        Dim RouteInfo As String = ""

        With Me.lviewScheduledRoutes

            ' Column 2 holds the frequency text, which must match one of these four labels
            ' exactly. Any other text leaves every option as ResetRoute left it.
            If .SelectedItems.Item(0).SubItems(2).Text = "Weekly" Then
                Me.rbWeekly.Checked = True
            End If

            If .SelectedItems.Item(0).SubItems(2).Text = "Bi Weekly" Then
                Me.rbBiWeekly.Checked = True
            End If

            If .SelectedItems.Item(0).SubItems(2).Text = "Monthly" Then
                Me.rbMonthly.Checked = True
            End If

            If .SelectedItems.Item(0).SubItems(2).Text = "One Off" Then
                Me.rbOneOff.Checked = True
            End If


            ' Column 3 is a comma-separated list of day names, read one character at a time. For
            ' "Mon,Wed", the comma at position 4 completes "Mon", and the last character at
            ' position 7 completes "Wed".
            For X = 1 To Len(.SelectedItems.Item(0).SubItems(3).Text)
                If Mid(.SelectedItems.Item(0).SubItems(3).Text, X, 1) <> "," And X <> Len(.SelectedItems.Item(0).SubItems(3).Text) Then
                    RouteInfo = RouteInfo & Mid(.SelectedItems.Item(0).SubItems(3).Text, X, 1)
                Else
                    ' At the last character, that character is appended before the test because
                    ' the Else branch skips the normal append. The tokens are compared exactly,
                    ' with no trimming.
                    If X = Len(.SelectedItems.Item(0).SubItems(3).Text) Then RouteInfo = RouteInfo & Mid(.SelectedItems.Item(0).SubItems(3).Text, X, 1)
                    If RouteInfo = "Mon" Then Me.chkboxMon.Checked = True
                    If RouteInfo = "Tue" Then Me.chkboxTue.Checked = True
                    If RouteInfo = "Wed" Then Me.chkboxWed.Checked = True
                    If RouteInfo = "Thu" Then Me.chkboxThu.Checked = True
                    If RouteInfo = "Fri" Then Me.chkboxFri.Checked = True
                    If RouteInfo = "Sat" Then Me.chkboxSat.Checked = True
                    If RouteInfo = "Sun" Then Me.chkboxSun.Checked = True
                    RouteInfo = ""
                End If
            Next X

            ' Columns 4 and 5 are parsed with CDate under the current culture, so the list text
            ' must follow that date format.
            Me.dtpStartDate.Value = CDate(.SelectedItems.Item(0).SubItems(4).Text)
            Me.dtpEndDate.Value = CDate(.SelectedItems.Item(0).SubItems(5).Text)


        End With

    End Sub


    Private Sub btnUpdateSched_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateSched.Click

        ' Passes the UPDATE mode together with three forms of the word Update to SaveSched, which
        ' takes its values from the edit controls that GetSchedRouteDetails filled.
        Call SaveSched("UPDATE", "Update", "Updated", "Updating")

    End Sub

End Class
