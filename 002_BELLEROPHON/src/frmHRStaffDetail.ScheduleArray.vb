' Moves schedule data between the form's day editors and either the staff member's weeks or the
' template weeks, and keeps each day's time editors in order as they change. UpdateSchedArray
' copies the day check boxes and their six times into the week chosen in comboWeek. It writes to
' whichever list the visibility of pnlSchedTemplate selects. The EditValueChanging handler reads
' the changed editor's role and day from its name, finds the partner editors by name in pnlTimes
' or pnlFlex, and moves them so a start never passes its finish. FixTime puts every time on one
' fixed date so only the time of day is compared, while blnLoading switches the handler off and
' dblLunch decides when the lunch editors are enabled. Saving needs a pattern start date whenever
' more than one week is held.
Partial Public Class frmHRStaffDetail
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Writes the current editor state into one week. It does nothing when comboWeek has no
    ''' selection, since SelectedIndex is then -1.
    ''' </summary>
    Private Sub UpdateSchedArray()
        Dim arrWeeks As ArrayList
        Dim wkUpdate As WorkWeek
        Try
            If comboWeek.SelectedIndex >= 0 Then
                ' A visible template panel means the editors are showing a template week, so
                ' arrTemplate is written. Otherwise the staff member's own schedule in
                ' arrStaffSched is written.
                If pnlSchedTemplate.Visible = False Then
                    arrWeeks = arrStaffSched
                Else
                    arrWeeks = arrTemplate
                End If

                ' The combo index is used directly as the list position, so comboWeek's items must
                ' stay in the same order as the weeks in the chosen list.
                wkUpdate = arrWeeks(comboWeek.SelectedIndex)
                'Monday
                wkUpdate.bMon = chkMonday.Checked
                ' A checked day takes all six times from its editors. An unchecked day has all six
                ' reset to Nothing, so a day that is off keeps no stale times. The other six days
                ' repeat this pattern.
                If chkMonday.Checked Then
                    wkUpdate.MonStart = timeStartMonday.Time
                    wkUpdate.MonLunchStart = timeLunchStartMonday.Time
                    wkUpdate.MonLunchFin = timeLunchFinMonday.Time
                    wkUpdate.MonFin = timeFinMonday.Time
                    wkUpdate.MonFlexStart = timeFlexStartMonday.Time
                    wkUpdate.MonFlexFin = timeFlexFinMonday.Time
                Else
                    wkUpdate.MonStart = Nothing
                    wkUpdate.MonLunchStart = Nothing
                    wkUpdate.MonLunchFin = Nothing
                    wkUpdate.MonFin = Nothing
                    wkUpdate.MonFlexStart = Nothing
                    wkUpdate.MonFlexFin = Nothing
                End If

                'Tuesday
                wkUpdate.bTue = chkTuesday.Checked
                If chkTuesday.Checked Then
                    wkUpdate.TueStart = timeStartTuesday.Time
                    wkUpdate.TueLunchStart = timeLunchStartTuesday.Time
                    wkUpdate.TueLunchFin = timeLunchFinTuesday.Time
                    wkUpdate.TueFin = timeFinTuesday.Time
                    wkUpdate.TueFlexStart = timeFlexStartTuesday.Time
                    wkUpdate.TueFlexFin = timeFlexFinTuesday.Time
                Else
                    wkUpdate.TueStart = Nothing
                    wkUpdate.TueLunchStart = Nothing
                    wkUpdate.TueLunchFin = Nothing
                    wkUpdate.TueFin = Nothing
                    wkUpdate.TueFlexStart = Nothing
                    wkUpdate.TueFlexFin = Nothing
                End If

                'Wednesday
                wkUpdate.bWed = chkWednesday.Checked
                If chkWednesday.Checked Then
                    wkUpdate.WedStart = timeStartWednesday.Time
                    wkUpdate.WedLunchStart = timeLunchStartWednesday.Time
                    wkUpdate.WedLunchFin = timeLunchFinWednesday.Time
                    wkUpdate.WedFin = timeFinWednesday.Time
                    wkUpdate.WedFlexStart = timeFlexStartWednesday.Time
                    wkUpdate.WedFlexFin = timeFlexFinWednesday.Time
                Else
                    wkUpdate.WedStart = Nothing
                    wkUpdate.WedLunchStart = Nothing
                    wkUpdate.WedLunchFin = Nothing
                    wkUpdate.WedFin = Nothing
                    wkUpdate.WedFlexStart = Nothing
                    wkUpdate.WedFlexFin = Nothing
                End If

                'Thursday
                wkUpdate.bThurs = chkThursday.Checked
                If chkThursday.Checked Then
                    wkUpdate.ThursStart = timeStartThursday.Time
                    wkUpdate.ThursLunchStart = timeLunchStartThursday.Time
                    wkUpdate.ThursLunchFin = timeLunchFinThursday.Time
                    wkUpdate.ThursFin = timeFinThursday.Time
                    wkUpdate.ThursFlexStart = timeFlexStartThursday.Time
                    wkUpdate.ThursFlexFin = timeFlexFinThursday.Time
                Else
                    wkUpdate.ThursStart = Nothing
                    wkUpdate.ThursLunchStart = Nothing
                    wkUpdate.ThursLunchFin = Nothing
                    wkUpdate.ThursFin = Nothing
                    wkUpdate.ThursFlexStart = Nothing
                    wkUpdate.ThursFlexFin = Nothing
                End If

                'Friday
                wkUpdate.bFri = chkFriday.Checked
                If chkFriday.Checked Then
                    wkUpdate.FriStart = timeStartFriday.Time
                    wkUpdate.FriLunchStart = timeLunchStartFriday.Time
                    wkUpdate.FriLunchFin = timeLunchFinFriday.Time
                    wkUpdate.FriFin = timeFinFriday.Time
                    wkUpdate.FriFlexStart = timeFlexStartFriday.Time
                    wkUpdate.FriFlexFin = timeFlexFinFriday.Time
                Else
                    wkUpdate.FriStart = Nothing
                    wkUpdate.FriLunchStart = Nothing
                    wkUpdate.FriLunchFin = Nothing
                    wkUpdate.FriFin = Nothing
                    wkUpdate.FriFlexStart = Nothing
                    wkUpdate.FriFlexFin = Nothing
                End If

                'Saturday
                wkUpdate.bSat = chkSaturday.Checked
                If chkSaturday.Checked Then
                    wkUpdate.SatStart = timeStartSaturday.Time
                    wkUpdate.SatLunchStart = timeLunchStartSaturday.Time
                    wkUpdate.SatLunchFin = timeLunchFinSaturday.Time
                    wkUpdate.SatFin = timeFinSaturday.Time
                    wkUpdate.SatFlexStart = timeFlexStartSaturday.Time
                    wkUpdate.SatFlexFin = timeFlexFinSaturday.Time
                Else
                    wkUpdate.SatStart = Nothing
                    wkUpdate.SatLunchStart = Nothing
                    wkUpdate.SatLunchFin = Nothing
                    wkUpdate.SatFin = Nothing
                    wkUpdate.SatFlexStart = Nothing
                    wkUpdate.SatFlexFin = Nothing
                End If

                'Sunday
                wkUpdate.bSun = chkSunday.Checked
                If chkSunday.Checked Then
                    wkUpdate.SunStart = timeStartSunday.Time
                    wkUpdate.SunLunchStart = timeLunchStartSunday.Time
                    wkUpdate.SunLunchFin = timeLunchFinSunday.Time
                    wkUpdate.SunFin = timeFinSunday.Time
                    wkUpdate.SunFlexStart = timeFlexStartSunday.Time
                    wkUpdate.SunFlexFin = timeFlexFinSunday.Time
                Else
                    wkUpdate.SunStart = Nothing
                    wkUpdate.SunLunchStart = Nothing
                    wkUpdate.SunLunchFin = Nothing
                    wkUpdate.SunFin = Nothing
                    wkUpdate.SunFlexStart = Nothing
                    wkUpdate.SunFlexFin = Nothing
                End If
                ' The week is stored back at the same index. If WorkWeek is a structure, wkUpdate
                ' is a copy and this line is what keeps the edits.
                arrWeeks(comboWeek.SelectedIndex) = wkUpdate
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Puts a time on the fixed date 01/01/1900, so that times taken from different days compare by
    ''' time of day only. The parameter is text, so a Date or editor value passed in is first turned
    ''' into a string using the current culture. Mid from character 12 is the time part when the
    ''' text is a ten-character date followed by a space: for example, dd/MM/yyyy HH:mm:ss gives
    ''' HH:mm:ss. The returned string is then converted back to a Date.
    ''' </summary>
    Private Function FixTime(ByVal myDate As String) As Date
        ' Text of eleven characters or fewer has no time part, so it becomes midnight on the fixed
        ' date.
        If Mid(myDate, 12) = "" Then
            Return "01/01/1900"
        Else

            Return "01/01/1900 " & Mid(myDate, 12)
        End If
    End Function


    ''' <summary>
    ''' Keeps each day's times in order while a value is being entered or set. e.NewValue is the
    ''' proposed value, and the sender still holds the old one. e.Cancel is never set, so the change
    ''' always goes through. A lunch time outside the working day is replaced in e.NewValue;
    ''' otherwise only the other editors are moved.
    ''' </summary>
    Private Sub timeFinFriday_EditValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles _
        timeStartFriday.EditValueChanging, timeStartThursday.EditValueChanging, timeStartMonday.EditValueChanging, timeStartTuesday.EditValueChanging, _
        timeStartSaturday.EditValueChanging, timeStartSunday.EditValueChanging, timeStartWednesday.EditValueChanging, _
        timeLunchStartThursday.EditValueChanging, timeLunchStartMonday.EditValueChanging, timeLunchStartTuesday.EditValueChanging, timeLunchStartSaturday.EditValueChanging, _
        timeLunchStartSunday.EditValueChanging, timeLunchStartWednesday.EditValueChanging, timeLunchStartFriday.EditValueChanging, _
        timeFinThursday.EditValueChanging, timeFinMonday.EditValueChanging, timeFinTuesday.EditValueChanging, timeFinSaturday.EditValueChanging, _
        timeFinSunday.EditValueChanging, timeFinWednesday.EditValueChanging, timeFinFriday.EditValueChanging, _
        timeLunchFinThursday.EditValueChanging, timeLunchFinMonday.EditValueChanging, timeLunchFinTuesday.EditValueChanging, timeLunchFinSaturday.EditValueChanging, _
        timeLunchFinSunday.EditValueChanging, timeLunchFinWednesday.EditValueChanging, timeLunchFinFriday.EditValueChanging, _
        timeFlexStartThursday.EditValueChanging, timeFlexStartMonday.EditValueChanging, timeFlexStartTuesday.EditValueChanging, timeFlexStartSaturday.EditValueChanging, _
        timeFlexStartSunday.EditValueChanging, timeFlexStartWednesday.EditValueChanging, timeFlexStartFriday.EditValueChanging, _
        timeFlexFinThursday.EditValueChanging, timeFlexFinMonday.EditValueChanging, timeFlexFinTuesday.EditValueChanging, timeFlexFinSaturday.EditValueChanging, _
        timeFlexFinSunday.EditValueChanging, timeFlexFinWednesday.EditValueChanging, timeFlexFinFriday.EditValueChanging


        ' While blnLoading is True, editors are being filled from stored data and none is
        ' adjusted. Any failure ends the adjustment and is reported by a single message. This
        ' includes a partner editor that Controls cannot find by name and so returns as Nothing.
        Try
            ' this code should ensure logically correct start and end time entries
            ' e.g. start time in an earlier time than its associated finish time
            If blnLoading = False Then
                ' Names are parsed by fixed character positions, so every editor must follow the
                ' pattern time plus Start, Fin, LunchStart, LunchFin, FlexStart or FlexFin plus
                ' the day name. Characters 5 to 7 give the group; for example, timeLunchFinMonday
                ' gives Lun.
                Dim strStaOrFin = Mid(sender.Name, 5, 3)
                If strStaOrFin = "Sta" Then
                    'in this instance, check to ensure start time is not later than end time
                    Dim timeFinSelected As DevExpress.XtraEditors.TimeEdit
                    Dim timeFinLunchSelected As DevExpress.XtraEditors.TimeEdit
                    Dim timeStartLunchSelected As DevExpress.XtraEditors.TimeEdit
                    ' timeStart is nine characters long, so Mid from 10 is the day. For example,
                    ' timeStartFriday gives Friday, which leads to timeFinFriday.
                    timeFinSelected = pnlTimes.Controls("timeFin" & Mid(sender.name, 10))
                    ' A finish earlier than the new start is pulled up to it. For example, with a
                    ' finish of 09:00 and a new start of 10:00, the finish becomes 10:00.
                    If FixTime(timeFinSelected.Time).CompareTo(FixTime(e.NewValue)) < 0 Then
                        timeFinSelected.EditValue = FixTime(e.NewValue)
                    Else
                    End If
                    'start time can't be later  than lunch start or lunch end
                    timeStartLunchSelected = pnlTimes.Controls("timeLunchStart" & Mid(sender.name, 10))
                    timeFinLunchSelected = pnlTimes.Controls("timeLunchFin" & Mid(sender.name, 10))
                    ' Only the lunch start is pushed forward here. The lunch finish is not
                    ' compared with the new start.
                    If FixTime(timeStartLunchSelected.Time).CompareTo(FixTime(e.NewValue)) < 0 Then
                        timeStartLunchSelected.EditValue = FixTime(e.NewValue)
                    End If


                    'if start to end time less that lunch then disallow lunchtime
                    If DateDiff(DateInterval.Minute, FixTime(e.NewValue), FixTime(CDate(timeFinSelected.Time))) < (dblLunch * 60) Then
                        ' timeFinSelected.Time is read after any change above, so the span runs
                        ' from the new start to the current finish. dblLunch times 60 gives
                        ' minutes: with dblLunch at 0.5, a 12:00 start and a 12:20 finish span 20
                        ' minutes, which is under 30, so both lunch editors are disabled. A longer
                        ' span enables them again.
                        timeFinLunchSelected.Enabled = False
                        timeStartLunchSelected.Enabled = False
                    Else
                        timeFinLunchSelected.Enabled = True
                        timeStartLunchSelected.Enabled = True
                    End If

                ElseIf strStaOrFin = "Fin" Then
                    'in this instance, check to ensure start time is not later than end time
                    Dim timeStartSelected As DevExpress.XtraEditors.TimeEdit

                    Dim timeLunchFinSelected As DevExpress.XtraEditors.TimeEdit
                    Dim timeLunchStartSelected As DevExpress.XtraEditors.TimeEdit
                    ' timeFin is seven characters long, so Mid from 8 is the day. A start later
                    ' than the new finish is pulled down to it.
                    timeStartSelected = pnlTimes.Controls("timeStart" & Mid(sender.name, 8))
                    If FixTime(timeStartSelected.Time).CompareTo(FixTime(e.NewValue)) > 0 Then
                        timeStartSelected.EditValue = FixTime(e.NewValue)
                    Else
                    End If

                    'finish time can't be earlier  than lunch start or lunch end
                    timeLunchFinSelected = pnlTimes.Controls("timeLunchFin" & Mid(sender.name, 8))
                    timeLunchStartSelected = pnlTimes.Controls("timeLunchStart" & Mid(sender.name, 8))
                    ' Only the lunch finish is pulled back here; the lunch start is left as it is.
                    ' The lunch editors are then enabled by the same minute rule as the start
                    ' branch, using the new finish as the end.
                    If FixTime(timeLunchFinSelected.Time).CompareTo(FixTime(e.NewValue)) > 0 Then
                        timeLunchFinSelected.EditValue = FixTime(e.NewValue)
                    End If
                    If DateDiff(DateInterval.Minute, FixTime(CDate(timeStartSelected.Time)), FixTime(e.NewValue)) < (dblLunch * 60) Then
                        timeLunchFinSelected.Enabled = False
                        timeLunchStartSelected.Enabled = False
                    Else
                        timeLunchFinSelected.Enabled = True
                        timeLunchStartSelected.Enabled = True
                    End If

                ElseIf strStaOrFin = "Lun" Then
                    'lunch times: start must be less than fin
                    'what workday are we dealing with
                    If Mid(sender.name, 10, 3) = "Sta" Then
                        Dim timeLunchFinSelected As DevExpress.XtraEditors.TimeEdit
                        ' Characters 10 to 12 say Sta or Fin, and timeLunchStart is fourteen
                        ' characters long, so the day begins at 15. A lunch finish earlier than
                        ' the new lunch start is moved up to it, and in that case the start-of-day
                        ' check is skipped.
                        timeLunchFinSelected = pnlTimes.Controls("timeLunchFin" & Mid(sender.name, 15))
                        If FixTime(timeLunchFinSelected.Time).CompareTo(FixTime(e.NewValue)) < 0 Then
                            timeLunchFinSelected.EditValue = FixTime(e.NewValue)
                        Else
                            'lunch start must be after timeStart
                            Dim timeStartSelected As DevExpress.XtraEditors.TimeEdit
                            timeStartSelected = pnlTimes.Controls("timeStart" & Mid(sender.name, 15))
                            If FixTime(timeStartSelected.Time).CompareTo(FixTime(e.NewValue)) > 0 Then
                                ' Here the proposed value itself is replaced, so a lunch start
                                ' before the working start becomes the working start. For example,
                                ' a start of 09:00 and a typed lunch start of 08:30 store 09:00 on
                                ' the fixed date.
                                e.NewValue = FixTime(timeStartSelected.EditValue)
                            End If
                        End If
                    Else
                        'must be 'Fin'
                        Dim timeLunchStartSelected As DevExpress.XtraEditors.TimeEdit
                        ' timeLunchFin is twelve characters long, so the day begins at 13. A lunch
                        ' start later than the new lunch finish is pulled back to it, and the
                        ' end-of-day check is then skipped.
                        timeLunchStartSelected = pnlTimes.Controls("timeLunchStart" & Mid(sender.name, 13))
                        If FixTime(timeLunchStartSelected.Time).CompareTo(FixTime(e.NewValue)) > 0 Then
                            timeLunchStartSelected.EditValue = FixTime(e.NewValue)
                        Else
                            'lunch finish must be before timeFin
                            Dim timeFinSelected As DevExpress.XtraEditors.TimeEdit
                            timeFinSelected = pnlTimes.Controls("timeFin" & Mid(sender.name, 13))
                            If FixTime(timeFinSelected.Time).CompareTo(FixTime(e.NewValue)) < 0 Then
                                ' A lunch finish after the working finish is clamped to that
                                ' finish in the proposed value.
                                e.NewValue = FixTime(timeFinSelected.EditValue)
                            End If
                        End If
                    End If
                ElseIf strStaOrFin = "Fle" Then
                    'flexitime: start must be less than fin
                    If Mid(sender.name, 9, 3) = "Sta" Then
                        'making changes to flex start time:
                        Dim timeFlexFinSelected As DevExpress.XtraEditors.TimeEdit
                        ' Flex editors are found in pnlFlex, not pnlTimes. timeFlex is eight
                        ' characters long, so characters 9 to 11 give Sta or Fin, and for
                        ' timeFlexStart the day begins at 14.
                        timeFlexFinSelected = pnlFlex.Controls("timeFlexFin" & Mid(sender.name, 14))
                        If FixTime(timeFlexFinSelected.Time).CompareTo(FixTime(e.NewValue)) < 0 Then
                            timeFlexFinSelected.EditValue = FixTime(e.NewValue)
                        Else
                        End If
                    Else
                        'must be 'Fin'
                        Dim timeFlexStartSelected As DevExpress.XtraEditors.TimeEdit
                        ' timeFlexFin is eleven characters long, so the day begins at 12. Flex
                        ' times are ordered only against each other, not against the working or
                        ' lunch times.
                        timeFlexStartSelected = pnlFlex.Controls("timeFlexStart" & Mid(sender.name, 12))
                        If FixTime(timeFlexStartSelected.Time).CompareTo(FixTime(e.NewValue)) > 0 Then
                            timeFlexStartSelected.EditValue = FixTime(e.NewValue)
                        Else

                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Updating Staff Hours", "Error", False, False)
        End Try
    End Sub


    ''' <summary>
    ''' CalcRateOfPay runs on every switch to tabPageJobDetail; no other page triggers any work. A
    ''' page with no name is skipped before the Select.
    ''' </summary>
    Private Sub XtraTabControl2_SelectedPageChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControl2.SelectedPageChanged
        If Not e.Page.Name Is Nothing Then
            Select Case e.Page.Name
                Case "tabPageJobDetail"

                    CalcRateOfPay()

            End Select
        End If
    End Sub

    Private Sub bttnSchedSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnSchedSave.Click
        Try

            ' A schedule of more than one week needs dateWeek set as the start of the pattern,
            ' while a single week is saved without it. The success message appears only after
            ' SaveSched returns without throwing. Otherwise the error message is shown instead.
            If arrStaffSched.Count > 1 And dateWeek.EditValue Is Nothing Then
                s3GBCode.cMsgBoxOK("OK", "Please select a pattern start date.", "Start Date", False, False)
            Else
                SaveSched()
                s3GBCode.cMsgBoxOK("OK", "Save Successful", "Job Schedule", False, False)
            End If
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There was ana error updating the staff schedule.", "Error", False, False)
        End Try
    End Sub


End Class
