' Rebuilds the staff-hours scheduler display from the form's per-weekday check boxes and time
' editors. For each checked day, two appointments are drawn on a fixed date that stands for that
' weekday: one from the start time to the lunch start, and one from the lunch finish to the finish
' time, so the lunch break shows as a gap. Each editor's value is reduced to its time-of-day text
' and appended to the day's date string, and the appointment subject repeats the resulting start
' and finish times. The rebuild is skipped entirely while the form's blnLoading flag is set.
Partial Public Class frmHRMaintHours
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Windows Form Designer generated code "

#End Region

#Region " Methods "
    ''' <summary>
    ''' Recomputes the whole scheduler content from the current editor values, so it can be called
    ''' after any change to a day's check box or times without tracking what was there before.
    ''' </summary>
    Private Sub PopSchedFromTimes()

        ' While blnLoading is True the method does nothing, so the appointments already in the
        ' scheduler are neither cleared nor rebuilt until loading ends.
        If Not Me.blnLoading Then
            ' Clearing first makes repeated calls idempotent; without it each call would add
            ' another two appointments per checked day on top of the previous ones.
            Me.schedStoreStaffHours.Appointments.Clear()

            ' An unchecked day produces no appointments at all, leaving that day's column empty.
            If Me.chkMonday.Checked = True Then
                Dim newapt As DevExpress.XtraScheduler.Appointment = Me.schedStoreStaffHours.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                ' Mid$ is 1-based, so starting at 11 drops the first ten characters of the
                ' editor's text, which is expected to be a ten-character date. If the text were a
                ' ten-character date followed by " 09:00:00", Mid$ returns " 09:00:00" with its
                ' leading space, which separates it from the fixed date before CDate parses the
                ' pair. Text of ten characters or fewer yields an empty string, leaving only the
                ' date.
                newapt.Start = CDate("01/10/2007" & Mid$(Me.timeStartMonday.EditValue, 11))
                newapt.End = CDate("01/10/2007" & Mid$(Me.timeLunchStartMonday.EditValue, 11))
                ' Start.ToString formats with the current culture; skipping eleven characters
                ' assumes a ten-character date plus a space, so the subject shows just the times,
                ' split by a blank line.
                newapt.Subject = "Start Time: " & Mid$(newapt.Start.ToString, 12) & vbCrLf & vbCrLf & "Finish Time: " & Mid$(newapt.End.ToString, 12)
                Me.schedStoreStaffHours.Appointments.Add(newapt)

                ' The second block of each day runs from lunch finish to finish; together with the
                ' first block it covers the working day except the lunch interval.
                Dim newapt2 As DevExpress.XtraScheduler.Appointment = Me.schedStoreStaffHours.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                newapt2.Start = CDate("01/10/2007" & Mid$(Me.timeLunchFinMonday.EditValue, 11))
                newapt2.End = CDate("01/10/2007" & Mid$(Me.timeFinMonday.EditValue, 11))
                newapt2.Subject = "Start Time: " & Mid$(newapt2.Start.ToString, 12) & vbCrLf & vbCrLf & "Finish Time: " & Mid$(newapt2.End.ToString, 12)
                Me.schedStoreStaffHours.Appointments.Add(newapt2)

            End If

            ' Each day repeats the Monday pattern with its own editors and a date string whose
            ' leading two digits step from 01 for Monday to 07 for Sunday, placing the days in
            ' consecutive scheduler columns.
            If Me.chkTuesday.Checked = True Then
                Dim newapt3 As DevExpress.XtraScheduler.Appointment = Me.schedStoreStaffHours.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                ' CDate parses "02/10/2007" by the current culture's date order, so the weekday
                ' this lands on depends on that setting as much as on the string.
                newapt3.Start = CDate("02/10/2007" & Mid$(Me.timeStartTuesday.EditValue, 11))
                newapt3.End = CDate("02/10/2007" & Mid$(Me.timeLunchStartTuesday.EditValue, 11))
                newapt3.Subject = "Start Time: " & Mid$(newapt3.Start.ToString, 12) & vbCrLf & vbCrLf & "Finish Time: " & Mid$(newapt3.End.ToString, 12)
                Me.schedStoreStaffHours.Appointments.Add(newapt3)

                Dim newapt4 As DevExpress.XtraScheduler.Appointment = Me.schedStoreStaffHours.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                newapt4.Start = CDate("02/10/2007" & Mid$(Me.timeLunchFinTuesday.EditValue, 11))
                newapt4.End = CDate("02/10/2007" & Mid$(Me.timeFinTuesday.EditValue, 11))
                newapt4.Subject = "Start Time: " & Mid$(newapt4.Start.ToString, 12) & vbCrLf & vbCrLf & "Finish Time: " & Mid$(newapt4.End.ToString, 12)
                Me.schedStoreStaffHours.Appointments.Add(newapt4)
            End If


            ' Wednesday uses the date string with leading digits 03 and the Wednesday editors.
            If Me.chkWednesday.Checked = True Then
                Dim newapt5 As DevExpress.XtraScheduler.Appointment = Me.schedStoreStaffHours.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                newapt5.Start = CDate("03/10/2007" & Mid$(Me.timeStartWednesday.EditValue, 11))
                newapt5.End = CDate("03/10/2007" & Mid$(Me.timeLunchStartWednesday.EditValue, 11))
                newapt5.Subject = "Start Time: " & Mid$(newapt5.Start.ToString, 12) & vbCrLf & vbCrLf & "Finish Time: " & Mid$(newapt5.End.ToString, 12)
                Me.schedStoreStaffHours.Appointments.Add(newapt5)

                Dim newapt6 As DevExpress.XtraScheduler.Appointment = Me.schedStoreStaffHours.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                newapt6.Start = CDate("03/10/2007" & Mid$(Me.timeLunchFinWednesday.EditValue, 11))
                newapt6.End = CDate("03/10/2007" & Mid$(Me.timeFinWednesday.EditValue, 11))
                newapt6.Subject = "Start Time: " & Mid$(newapt6.Start.ToString, 12) & vbCrLf & vbCrLf & "Finish Time: " & Mid$(newapt6.End.ToString, 12)
                Me.schedStoreStaffHours.Appointments.Add(newapt6)
            End If

            ' Thursday uses leading digits 04 and the Thursday editors.
            If Me.chkThursday.Checked = True Then
                Dim newapt7 As DevExpress.XtraScheduler.Appointment = Me.schedStoreStaffHours.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                newapt7.Start = CDate("04/10/2007" & Mid$(Me.timeStartThursday.EditValue, 11))
                newapt7.End = CDate("04/10/2007" & Mid$(Me.timeLunchStartThursday.EditValue, 11))
                newapt7.Subject = "Start Time: " & Mid$(newapt7.Start.ToString, 12) & vbCrLf & vbCrLf & "Finish Time: " & Mid$(newapt7.End.ToString, 12)
                Me.schedStoreStaffHours.Appointments.Add(newapt7)

                Dim newapt8 As DevExpress.XtraScheduler.Appointment = Me.schedStoreStaffHours.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                newapt8.Start = CDate("04/10/2007" & Mid$(Me.timeLunchFinThursday.EditValue, 11))
                newapt8.End = CDate("04/10/2007" & Mid$(Me.timeFinThursday.EditValue, 11))
                newapt8.Subject = "Start Time: " & Mid$(newapt8.Start.ToString, 12) & vbCrLf & vbCrLf & "Finish Time: " & Mid$(newapt8.End.ToString, 12)
                Me.schedStoreStaffHours.Appointments.Add(newapt8)
            End If

            ' Friday uses leading digits 05 and the Friday editors.
            If Me.chkFriday.Checked = True Then
                Dim newapt9 As DevExpress.XtraScheduler.Appointment = Me.schedStoreStaffHours.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                newapt9.Start = CDate("05/10/2007" & Mid$(Me.timeStartFriday.EditValue, 11))
                newapt9.End = CDate("05/10/2007" & Mid$(Me.timeLunchStartFriday.EditValue, 11))
                newapt9.Subject = "Start Time: " & Mid$(newapt9.Start.ToString, 12) & vbCrLf & vbCrLf & "Finish Time: " & Mid$(newapt9.End.ToString, 12)
                Me.schedStoreStaffHours.Appointments.Add(newapt9)

                Dim newapt10 As DevExpress.XtraScheduler.Appointment = Me.schedStoreStaffHours.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                newapt10.Start = CDate("05/10/2007" & Mid$(Me.timeLunchFinFriday.EditValue, 11))
                newapt10.End = CDate("05/10/2007" & Mid$(Me.timeFinFriday.EditValue, 11))
                newapt10.Subject = "Start Time: " & Mid$(newapt10.Start.ToString, 12) & vbCrLf & vbCrLf & "Finish Time: " & Mid$(newapt10.End.ToString, 12)
                Me.schedStoreStaffHours.Appointments.Add(newapt10)
            End If

            ' Saturday uses leading digits 06 and the Saturday editors.
            If Me.chkSaturday.Checked = True Then
                Dim newapt11 As DevExpress.XtraScheduler.Appointment = Me.schedStoreStaffHours.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                newapt11.Start = CDate("06/10/2007" & Mid$(Me.timeStartSaturday.EditValue, 11))
                newapt11.End = CDate("06/10/2007" & Mid$(Me.timeLunchStartSaturday.EditValue, 11))
                newapt11.Subject = "Start Time: " & Mid$(newapt11.Start.ToString, 12) & vbCrLf & vbCrLf & "Finish Time: " & Mid$(newapt11.End.ToString, 12)
                Me.schedStoreStaffHours.Appointments.Add(newapt11)

                Dim newapt12 As DevExpress.XtraScheduler.Appointment = Me.schedStoreStaffHours.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                newapt12.Start = CDate("06/10/2007" & Mid$(Me.timeLunchFinSaturday.EditValue, 11))
                newapt12.End = CDate("06/10/2007" & Mid$(Me.timeFinSaturday.EditValue, 11))
                newapt12.Subject = "Start Time: " & Mid$(newapt12.Start.ToString, 12) & vbCrLf & vbCrLf & "Finish Time: " & Mid$(newapt12.End.ToString, 12)
                Me.schedStoreStaffHours.Appointments.Add(newapt12)

            End If

            ' Sunday is the last day built, using leading digits 07, so it sits after Saturday on
            ' the same run of consecutive dates.
            If Me.chkSunday.Checked = True Then
                Dim newapt13 As DevExpress.XtraScheduler.Appointment = Me.schedStoreStaffHours.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                ' As with every other day, an end earlier than the start is passed to the
                ' scheduler unchanged; this method does not compare the two times.
                newapt13.Start = CDate("07/10/2007" & Mid$(Me.timeStartSunday.EditValue, 11))
                newapt13.End = CDate("07/10/2007" & Mid$(Me.timeLunchStartSunday.EditValue, 11))
                newapt13.Subject = "Start Time: " & Mid$(newapt13.Start.ToString, 12) & vbCrLf & vbCrLf & "Finish Time: " & Mid$(newapt13.End.ToString, 12)
                Me.schedStoreStaffHours.Appointments.Add(newapt13)

                Dim newapt14 As DevExpress.XtraScheduler.Appointment = Me.schedStoreStaffHours.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                newapt14.Start = CDate("07/10/2007" & Mid$(Me.timeLunchFinSunday.EditValue, 11))
                newapt14.End = CDate("07/10/2007" & Mid$(Me.timeFinSunday.EditValue, 11))
                newapt14.Subject = "Start Time: " & Mid$(newapt14.Start.ToString, 12) & vbCrLf & vbCrLf & "Finish Time: " & Mid$(newapt14.End.ToString, 12)
                ' After this add, the collection holds two appointments for each checked day, from
                ' zero when no day is checked up to fourteen when all seven are.
                Me.schedStoreStaffHours.Appointments.Add(newapt14)

            End If

        End If
    End Sub


#End Region

End Class
