' Drives the weekly working-hours part of the staff detail form. GetStaffTimes reads every
' agHRSTAFFHOURS row matching a filter into one WorkWeek per row, numbers the rows as rota weeks
' in the week combo, and stores the list as either the staff schedule or the template, depending
' on which panel is showing. PopStaffHourSchedAndTimes reads the rota start date first, then loads
' the times, then asks GetStaffWeek which rota week today falls in. That order matters because
' GetStaffWeek reads the week combo and start-date editor that the earlier steps fill. The
' remaining methods sync the time editors with the day check boxes, total the scheduled hours, and
' load other tabs' data when those tabs are opened.
Imports WK_Library.CommonLibrary
Imports System.Data.OleDb
Imports BELLEROPHON.ImportReader
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports Microsoft.DirectX.Direct3D.CubeMapFace


Partial Public Class frmHRStaffDetail
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Makes each day's start, finish and lunch editors usable only while that day is ticked, so
    ''' times cannot be typed for a day that is not worked.
    ''' </summary>
    Private Sub RefreshTimeEdits()

        ' Set The Timeedit To Correpsond With The Checkbox....

        Me.timeStartMonday.Enabled = chkMonday.Checked
        Me.timeFinMonday.Enabled = chkMonday.Checked
        Me.timeLunchStartMonday.Enabled = chkMonday.Checked
        Me.timeLunchFinMonday.Enabled = chkMonday.Checked
        ' Unlike the editors above, the flex editors follow whether the day check box is enabled
        ' rather than ticked; GetStaffTimes enables the check boxes only once at least one hours
        ' row has been read.
        Me.timeFlexStartMonday.Enabled = chkMonday.Enabled
        Me.timeFlexFinMonday.Enabled = chkMonday.Enabled

        Me.timeStartTuesday.Enabled = chkTuesday.Checked
        Me.timeFinTuesday.Enabled = chkTuesday.Checked
        Me.timeLunchStartTuesday.Enabled = chkTuesday.Checked
        Me.timeLunchFinTuesday.Enabled = chkTuesday.Checked
        Me.timeFlexStartTuesday.Enabled = chkTuesday.Enabled
        Me.timeFlexFinTuesday.Enabled = chkTuesday.Enabled


        Me.timeStartWednesday.Enabled = chkWednesday.Checked
        Me.timeFinWednesday.Enabled = chkWednesday.Checked
        Me.timeLunchStartWednesday.Enabled = chkWednesday.Checked
        Me.timeLunchFinWednesday.Enabled = chkWednesday.Checked
        Me.timeFlexStartWednesday.Enabled = chkWednesday.Enabled
        Me.timeFlexFinWednesday.Enabled = chkWednesday.Enabled

        Me.timeStartThursday.Enabled = chkThursday.Checked
        Me.timeFinThursday.Enabled = chkThursday.Checked
        Me.timeLunchStartThursday.Enabled = chkThursday.Checked
        Me.timeLunchFinThursday.Enabled = chkThursday.Checked
        Me.timeFlexStartThursday.Enabled = chkThursday.Enabled
        Me.timeFlexFinThursday.Enabled = chkThursday.Enabled

        Me.timeStartFriday.Enabled = chkFriday.Checked
        Me.timeFinFriday.Enabled = chkFriday.Checked
        Me.timeLunchStartFriday.Enabled = chkFriday.Checked
        Me.timeLunchFinFriday.Enabled = chkFriday.Checked
        Me.timeFlexStartFriday.Enabled = chkFriday.Enabled
        Me.timeFlexFinFriday.Enabled = chkFriday.Enabled

        Me.timeStartSaturday.Enabled = chkSaturday.Checked
        Me.timeFinSaturday.Enabled = chkSaturday.Checked
        Me.timeLunchStartSaturday.Enabled = chkSaturday.Checked
        Me.timeLunchFinSaturday.Enabled = chkSaturday.Checked
        Me.timeFlexStartSaturday.Enabled = chkSaturday.Enabled
        Me.timeFlexFinSaturday.Enabled = chkSaturday.Enabled

        Me.timeStartSunday.Enabled = chkSunday.Checked
        Me.timeFinSunday.Enabled = chkSunday.Checked
        Me.timeLunchStartSunday.Enabled = chkSunday.Checked
        Me.timeLunchFinSunday.Enabled = chkSunday.Checked
        Me.timeFlexStartSunday.Enabled = chkSunday.Enabled
        Me.timeFlexFinSunday.Enabled = chkSunday.Enabled

    End Sub

    ''' <summary>
    ''' Turns a database null into Nothing and passes any other value through unchanged, so a date
    ''' editor can be cleared instead of being handed DBNull.
    ''' </summary>
    Private Function FixNullDate(ByVal dDate As Object) As Object

        If dDate Is System.DBNull.Value Then
            Return Nothing
        Else
            Return dDate
        End If


    End Function

    ''' <summary>
    ''' Totals the scheduled hours for the ticked days, measured from each day's start to its finish
    ''' with any lunch break still included, and returns them to one decimal place.
    ''' </summary>
    Private Function CalcReqHours() As Double

        Dim dRtn As Double = 0

        ' Any exception stops the summing; days already added stay in the total and no message is
        ' shown.
        Try

            If chkMonday.Checked Then
                ' DateDiff counts whole minutes from start to finish; a finish earlier than the
                ' start gives a negative count that reduces the total.
                dRtn += DateDiff(DateInterval.Minute, timeStartMonday.Time, timeFinMonday.Time)
            End If

            If chkTuesday.Checked Then
                dRtn += DateDiff(DateInterval.Minute, timeStartTuesday.Time, timeFinTuesday.Time)
            End If

            If chkWednesday.Checked Then
                dRtn += DateDiff(DateInterval.Minute, timeStartWednesday.Time, timeFinWednesday.Time)
            End If

            If chkThursday.Checked Then
                dRtn += DateDiff(DateInterval.Minute, timeStartThursday.Time, timeFinThursday.Time)
            End If

            If chkFriday.Checked Then
                dRtn += DateDiff(DateInterval.Minute, timeStartFriday.Time, timeFinFriday.Time)
            End If

            If chkSaturday.Checked Then
                dRtn += DateDiff(DateInterval.Minute, timeStartSaturday.Time, timeFinSaturday.Time)
            End If

            If chkSunday.Checked Then
                dRtn += DateDiff(DateInterval.Minute, timeStartSunday.Time, timeFinSunday.Time)
            End If

        Catch ex As Exception

        End Try

        ' Worked example: Monday 09:00–17:30 is 510 minutes and Tuesday 09:00–17:00 is 480, so 990
        ' minutes become 16.5 hours; a total of zero is left as zero.
        If Not dRtn = 0 Then
            dRtn = dRtn / 60
        End If

        ' Math.Round with no mode rounds halves to the even digit, so 7.25 becomes 7.2.
        Return Math.Round(dRtn, 1)

    End Function

    ''' <summary>
    ''' myWhere is pasted into the SQL as it stands, so any quotes in its values must already be
    ''' doubled by the caller, as PopStaffHourSchedAndTimes does.
    ''' </summary>
    Private Sub GetStaffTimes(ByVal myWhere As String)
        Try
            Dim arrTimes As New ArrayList
            ' blnLoading stays true while the controls are repopulated and is reset in Finally,
            ' even when loading fails.
            blnLoading = True

            Me.comboWeek.Properties.Items.Clear()

            Dim intWeek As Integer = 1

            Me.schedStoreStaffHours.Appointments.Clear()

            ' Ordering by iWEEK makes the row order the rota order: the first row read becomes
            ' week 1 in the combo and index 0 in the list.
            mySQLString = "SELECT * FROM agHRSTAFFHOURS WHERE " & myWhere & " ORDER BY iWEEK"
            Dim myExec As New OleDb.OleDbCommand(mySQLString, myDad.myOleConnection)
            myExec.CommandType = CommandType.Text

            ' Starts from the no-data state: pattern panel hidden and day check boxes disabled, so
            ' a staff member with no rows ends up with nothing editable.
            pnlPattern.Visible = False
            chkMonday.Enabled = False
            chkTuesday.Enabled = False
            chkWednesday.Enabled = False
            chkThursday.Enabled = False
            chkFriday.Enabled = False
            chkSaturday.Enabled = False
            chkSunday.Enabled = False

            Dim myReader As OleDbDataReader

            myReader = myExec.ExecuteReader

            While myReader.Read

                Me.comboWeek.Properties.Items.Add(intWeek.ToString)

                ' Enabling happens on the first row only, because one row is enough for the day
                ' boxes to be usable.
                If intWeek = 1 Then
                    chkMonday.Enabled = True
                    chkTuesday.Enabled = True
                    chkWednesday.Enabled = True
                    chkThursday.Enabled = True
                    chkFriday.Enabled = True
                    chkSaturday.Enabled = True
                    chkSunday.Enabled = True
                End If

                ' Each row starts from an empty WorkWeek; a day whose start column is null keeps
                ' its default values and its flag stays false.
                Dim dWorkWeek As WorkWeek = Nothing

                If myReader("dMONSTART") IsNot System.DBNull.Value Then
                    dWorkWeek.bMon = True
                    dWorkWeek.MonStart = myReader("dMONSTART")
                    dWorkWeek.MonLunchStart = myReader("dMONLUNCHSTART")
                    dWorkWeek.MonLunchFin = myReader("dMONLUNCHFIN")
                    dWorkWeek.MonFin = myReader("dMONFIN")
                    ' Flex times are optional inside a worked day and are copied only when the
                    ' flex start is present.
                    If myReader("dMONFLEXSTART") IsNot System.DBNull.Value Then
                        dWorkWeek.MonFlexStart = myReader("dMONFLEXSTART")
                        dWorkWeek.MonFlexFin = myReader("dMONFLEXFIN")
                    End If
                End If


                If myReader("dTUESTART") IsNot System.DBNull.Value Then
                    dWorkWeek.bTue = True
                    dWorkWeek.TueStart = myReader("dTUESTART")
                    dWorkWeek.TueLunchStart = myReader("dTUELUNCHSTART")
                    dWorkWeek.TueLunchFin = myReader("dTUELUNCHFIN")
                    dWorkWeek.TueFin = myReader("dTUEFIN")
                    If myReader("dTUEFLEXSTART") IsNot System.DBNull.Value Then
                        dWorkWeek.TueFlexStart = myReader("dTUEFLEXSTART")
                        dWorkWeek.TueFlexFin = myReader("dTUEFLEXFIN")
                    End If
                End If

                If myReader("dWEDSTART") IsNot System.DBNull.Value Then
                    dWorkWeek.bWed = True
                    dWorkWeek.WedStart = myReader("dWEDSTART")
                    dWorkWeek.WedLunchStart = myReader("dWEDLUNCHSTART")
                    dWorkWeek.WedLunchFin = myReader("dWEDLUNCHFIN")
                    dWorkWeek.WedFin = myReader("dWEDFIN")
                    If myReader("dWEDFLEXSTART") IsNot System.DBNull.Value Then
                        dWorkWeek.WedFlexStart = myReader("dWEDFLEXSTART")
                        dWorkWeek.WedFlexFin = myReader("dWEDFLEXFIN")
                    End If
                End If

                If myReader("dTHUSTART") IsNot System.DBNull.Value Then
                    dWorkWeek.bThurs = True
                    dWorkWeek.ThursStart = myReader("dTHUSTART")
                    dWorkWeek.ThursLunchStart = myReader("dTHULUNCHSTART")
                    dWorkWeek.ThursLunchFin = myReader("dTHULUNCHFIN")
                    dWorkWeek.ThursFin = myReader("dTHUFIN")
                    If myReader("dTHUFLEXSTART") IsNot System.DBNull.Value Then
                        dWorkWeek.ThursFlexStart = myReader("dTHUFLEXSTART")
                        dWorkWeek.ThursFlexFin = myReader("dTHUFLEXFIN")
                    End If
                End If

                If myReader("dFRISTART") IsNot System.DBNull.Value Then
                    dWorkWeek.bFri = True
                    dWorkWeek.FriStart = myReader("dFRISTART")
                    dWorkWeek.FriLunchStart = myReader("dFRILUNCHSTART")
                    dWorkWeek.FriLunchFin = myReader("dFRILUNCHFIN")
                    dWorkWeek.FriFin = myReader("dFRIFIN")
                    If myReader("dFRIFLEXSTART") IsNot System.DBNull.Value Then
                        dWorkWeek.FriFlexStart = myReader("dFRIFLEXSTART")
                        dWorkWeek.FriFlexFin = myReader("dFRIFLEXFIN")
                    End If
                End If

                If myReader("dSATSTART") IsNot System.DBNull.Value Then
                    dWorkWeek.bSat = True
                    dWorkWeek.SatStart = myReader("dSATSTART")
                    dWorkWeek.SatLunchStart = myReader("dSATLUNCHSTART")
                    dWorkWeek.SatLunchFin = myReader("dSATLUNCHFIN")
                    dWorkWeek.SatFin = myReader("dSATFIN")
                    If myReader("dSATFLEXSTART") IsNot System.DBNull.Value Then
                        dWorkWeek.SatFlexStart = myReader("dSATFLEXSTART")
                        dWorkWeek.SatFlexFin = myReader("dSATFLEXFIN")
                    End If
                End If

                If myReader("dSUNSTART") IsNot System.DBNull.Value Then
                    dWorkWeek.bSun = True
                    dWorkWeek.SunStart = myReader("dSUNSTART")
                    dWorkWeek.SunLunchStart = myReader("dSUNLUNCHSTART")
                    dWorkWeek.SunLunchFin = myReader("dSUNLUNCHFIN")
                    dWorkWeek.SunFin = myReader("dSUNFIN")
                    If myReader("dSUNFLEXSTART") IsNot System.DBNull.Value Then
                        dWorkWeek.SunFlexStart = myReader("dSUNFLEXSTART")
                        dWorkWeek.SunFlexFin = myReader("dSUNFLEXFIN")
                    End If
                End If

                ' The list position matches the week number minus one, which GetTimesFromArray
                ' relies on when passed a week number.
                arrTimes.Add(dWorkWeek)


                intWeek += 1

            End While

            myReader.Close()


            ' The template panel's visibility decides whether the loaded rows replace the staff
            ' schedule or the template list; the other list keeps its previous contents.
            If (Me.pnlSchedTemplate.Visible = False) Then
                arrStaffSched = arrTimes
            Else
                arrTemplate = arrTimes
            End If

            If Me.comboWeek.Properties.Items.Count > 0 Then
                ' Setting SelectedIndex to the value it already holds changes nothing, so when
                ' week 1 is already selected its times are loaded directly instead.
                If comboWeek.SelectedIndex = 0 Then
                    GetTimesFromArray(arrTimes, comboWeek.SelectedIndex + 1)
                Else
                    comboWeek.SelectedIndex = 0
                End If
            End If

            ' The pattern panel appears only for a rota of two or more weeks.
            If Me.comboWeek.Properties.Items.Count > 1 Then
                pnlPattern.Visible = True
            End If

            RefreshTimeEdits()

        Catch
            ' Any failure while reading shows one generic message; the controls keep whatever
            ' state they had reached.
            cMsgBoxOK("OK", "There Was An Error Populating The Times", "Error", False, False)
        Finally
            blnLoading = False
        End Try


    End Sub


    Private Sub PopStaffHourSchedAndTimes()

        Try

            ' ExecuteScalar returns dWEEKSTART from the first row only, or Nothing when the staff
            ' member has no rows, in which case the date editor keeps its old value.
            myExecString = "SELECT dWEEKSTART FROM agHRSTAFFHOURS WHERE sSTAFFID=?"
            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            myExec.Parameters.Clear()
            myExec.Parameters.AddWithValue("@sSTAFFID", If(myStaffID, ""))
            Dim obj As Object = myExec.ExecuteScalar()
            myExec.Parameters.Clear()
            If Not obj Is Nothing Then
                Me.dateWeek.EditValue = obj
            End If

            ' Single quotes in the staff ID are doubled because GetStaffTimes builds its SQL by
            ' string concatenation.
            GetStaffTimes("sSTAFFID='" & Replace(myStaffID, "'", "''") & "'")

            ' Must follow GetStaffTimes, since GetStaffWeek reads the week count from the combo
            ' that call fills.
            Dim intWeek As Integer = GetStaffWeek(myStaffID, Now)
            Me.lblCurrWeek.Text = "Current Week: " & intWeek.ToString

            Me.lblReqHours.Text = "Req. Hours: " & dblReqHours.ToString


        Catch
            cMsgBoxOK("OK", "There Was An Error Populating Staff Hours", "Error", False, False)
        End Try

    End Sub


    ''' <summary>
    ''' Returns which rota week, from 1 to the number of loaded weeks, a date falls in by counting
    ''' weeks since the rota start date in dateWeek; with no weeks loaded it returns 1.
    ''' </summary>
    Public Function GetStaffWeek(ByVal StaffID As String, ByVal myDate As Date) As Integer

        Dim intDays As Long = 0
        Dim intRtn As Integer

        Dim nWeekCount As Integer = Me.comboWeek.Properties.Items.Count
        Dim dDateStart, dDateFinish As Date


        If nWeekCount = 0 Then
            intRtn = 1
        Else
            ' The start date comes from the form's editor, so PopStaffHourSchedAndTimes must have
            ' set it before this is called.
            dDateStart = dateWeek.DateTime

            ' Get The Monday If The Date Isn't...

            Select Case myDate.DayOfWeek
                ' Moving every day back to its Monday keeps Sunday with the Monday–Saturday before
                ' it; DateDiff's WeekOfYear count starts weeks on Sunday by default and would
                ' otherwise put Sunday in the next week.
                Case DayOfWeek.Monday
                    dDateFinish = myDate
                Case DayOfWeek.Tuesday
                    dDateFinish = myDate.AddDays(-1)
                Case DayOfWeek.Wednesday
                    dDateFinish = myDate.AddDays(-2)
                Case DayOfWeek.Thursday
                    dDateFinish = myDate.AddDays(-3)
                Case DayOfWeek.Friday
                    dDateFinish = myDate.AddDays(-4)
                Case DayOfWeek.Saturday
                    dDateFinish = myDate.AddDays(-5)
                Case DayOfWeek.Sunday
                    dDateFinish = myDate.AddDays(-6)
            End Select

            ' This is the week difference modulo the week count, plus one, with Math.Floor keeping
            ' the remainder non-negative for dates before the start. Example: two weeks and a
            ' difference of 5 give 5 - 2*2 + 1 = 2; a difference of -1 gives -1 - 2*(-1) + 1 = 2.
            intRtn = DateDiff(DateInterval.WeekOfYear, dDateStart, dDateFinish) - nWeekCount * Math.Floor(DateDiff(DateInterval.WeekOfYear, dDateStart, dDateFinish) / nWeekCount) + 1

            ' The remainder is raised by one, so a remainder of 0 is week 1 and the result always
            ' lies between 1 and nWeekCount.
            If intRtn = 0 Then
                intRtn = 1
            End If

        End If

        Return intRtn

    End Function

    ''' <summary>
    ''' Loads a tab's data each time that tab is selected, so its data is re-read on every visit
    ''' rather than when the form opens.
    ''' </summary>
    Private Sub tabStaffDetail_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabStaffDetail.SelectedPageChanged


        ' Matching is on the page's Name string, so renaming a page in the designer stops its data
        ' from loading without any error.
        Select Case e.Page.Name

            Case Is = "tabpageJobRole"

            Case Is = "tabpageSicknessAndHolidays"
                ' Entitlement is calculated before the attendance grid is built on this page.
                CalcEntitleMent(myStaffID)
                CreateAttendanceTableAndPopGrid()
            Case Is = "tabpageTrainingAndDevelopment"
                PopQualificationsTables()
            Case Is = "tabpageClockIn"
                PopPrintTable()
                PopPrints()

        End Select

    End Sub

End Class
