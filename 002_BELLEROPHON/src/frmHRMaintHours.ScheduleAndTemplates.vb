' Loads saved working-hour templates and shows them in the staff-hours scheduler and the per-day
' time editors. Template rows are the agHRSTAFFHOURS rows whose sSTAFFID is '-1'; each distinct
' sDESC is one template and iWEEK picks its week. PopTemplateList fills the template list, and
' PopSchedAndTimes reads the chosen template and week into the checkboxes and time editors before
' handing off to PopSchedFromTimes. The day-header draw handler shows full weekday names on the
' scheduler. GetDataField and GetDataLong are single-value lookups that share the form's myExec
' command and myDad's OLE DB connection.
Imports System.Data.OleDb
Imports ADODB
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Drawing

Partial Public Class frmHRMaintHours
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Schedule Custom Draw Handles"

    ''' <summary>
    ''' Replaces each day header's short caption with the full weekday name. Setting e.Handled stops
    ''' the scheduler from drawing its own caption on top.
    ''' </summary>
    Private Sub schedStaffHours_CustomDrawDayHeader(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.CustomDrawObjectEventArgs) Handles schedStaffHours.CustomDrawDayHeader
        Dim dayHeader As DayHeader = CType(e.ObjectInfo, DayHeader)
        Dim strHeader As String = CType(dayHeader, SchedulerHeader).Caption.ToString
        ' The first three characters decide the name: a caption beginning "Wed" is drawn as
        ' "Wednesday". A caption that matches no case leaves e.Handled false, so the default
        ' header is drawn.
        Dim strDay As String = Mid(strHeader, 1, 3)
        ' Shrinks the text area by 2 pixels on every side so the text clears the header border.
        Dim bounds As Rectangle = Rectangle.Inflate(e.Bounds, -2, -2)
        Select Case strDay
            Case "Mon"
                e.Cache.DrawString("Monday", dayHeader.Appearance.HeaderCaption.Font, Brushes.Black, bounds, dayHeader.Appearance.HeaderCaption.GetStringFormat)
                e.Handled = True
            Case "Tue"
                e.Cache.DrawString("Tuesday", dayHeader.Appearance.HeaderCaption.Font, Brushes.Black, bounds, dayHeader.Appearance.HeaderCaption.GetStringFormat)
                e.Handled = True
            Case "Wed"
                e.Cache.DrawString("Wednesday", dayHeader.Appearance.HeaderCaption.Font, Brushes.Black, bounds, dayHeader.Appearance.HeaderCaption.GetStringFormat)
                e.Handled = True
            Case "Thu"
                e.Cache.DrawString("Thursday", dayHeader.Appearance.HeaderCaption.Font, Brushes.Black, bounds, dayHeader.Appearance.HeaderCaption.GetStringFormat)
                e.Handled = True
            Case "Fri"
                e.Cache.DrawString("Friday", dayHeader.Appearance.HeaderCaption.Font, Brushes.Black, bounds, dayHeader.Appearance.HeaderCaption.GetStringFormat)
                e.Handled = True
            Case "Sat"
                e.Cache.DrawString("Saturday", dayHeader.Appearance.HeaderCaption.Font, Brushes.Black, bounds, dayHeader.Appearance.HeaderCaption.GetStringFormat)
                e.Handled = True
            Case "Sun"
                e.Cache.DrawString("Sunday", dayHeader.Appearance.HeaderCaption.Font, Brushes.Black, bounds, dayHeader.Appearance.HeaderCaption.GetStringFormat)
                e.Handled = True
        End Select

    End Sub

#End Region

#Region "Populate Lists and Times"

    ''' <summary>
    ''' Rebinds listTemplate to one row per distinct template description, taken from the rows with
    ''' staff id '-1'.
    ''' </summary>
    Private Sub PopTemplateList()
        ' Clearing the shared table first stops Fill from adding descriptions next to those from
        ' an earlier load.
        myTempTable.Clear()
        mySQLString = "SELECT DISTINCT sDESC FROM agHRSTAFFHOURS WHERE sSTAFFID='-1'"
        Dim daTemp As New OleDbDataAdapter(mySQLString, myDad.myOleConnection)
        daTemp.Fill(myTempTable)

        listTemplate.DataSource = myTempTable
        listTemplate.DisplayMember = "sDESC"

    End Sub

    ''' <summary>
    ''' Returns the first value of myField from myTable that matches myWhere. The table, field and
    ''' condition are concatenated as written, so any quoting inside myWhere is the caller's job.
    ''' The result goes through FixNull before it is returned as a string.
    ''' </summary>
    Function GetDataField(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As String
        mySQLString = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere
        myExec.CommandText = mySQLString
        myExec.Connection = myDad.myOleConnection
        Return s3GBCode.FixNull(myExec.ExecuteScalar)
    End Function

    ''' <summary>
    ''' Looks up a Long, ignoring rows where the field is NULL. When no row matches, ExecuteScalar
    ''' returns Nothing, and CType of Nothing to Long gives 0.
    ''' </summary>
    Function GetDataLong(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As Long
        mySQLString = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere & " AND " & myField & " IS NOT NULL"
        myExec.CommandText = mySQLString
        myExec.Connection = myDad.myOleConnection
        Return CType(myExec.ExecuteScalar, Long)
    End Function

    ''' <summary>
    ''' Fills the day checkboxes and time editors from the template and week currently selected,
    ''' then redraws the schedule.
    ''' </summary>
    Private Sub PopSchedAndTimes()
        ' blnLoading stays True while the controls are set. It is cleared before PopSchedFromTimes
        ' runs.
        blnLoading = True
        Dim myRecordSet As ADODB.Recordset

        ' Nothing is loaded unless both a week and a template are selected. PopSchedFromTimes
        ' still runs at the end either way.
        If listWeek.SelectedIndex >= 0 And listTemplate.SelectedIndex >= 0 Then
            ' First finds the key of the template row, then selects that row. Apostrophes in the
            ' description are doubled for the SQL literal, so A'B becomes A''B. The list index is
            ' zero-based and iWEEK is one-based, so index 0 looks up iWEEK=1. If no template row
            ' matches, the key is 0.
            mySQLString = "SELECT * FROM agHRSTAFFHOURS WHERE SYSHRSTAFFHOURS=" & GetDataLong("agHRSTAFFHOURS", "SYSHRSTAFFHOURS", "sSTAFFID='-1' AND sDESC='" & CType(listTemplate.SelectedValue, DataRowView).Item("sDESC").ToString.Replace("'", "''") & "' AND iWEEK=" & CType(listWeek.SelectedIndex + 1, Integer).ToString).ToString
            myRecordSet = New ADODB.Recordset
            ' The keyset cursor is what lets RecordCount give a row count, which the next check
            ' uses.
            myRecordSet.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            ' Clears the existing appointments so the schedule is rebuilt only from the times
            ' loaded here.
            schedStoreStaffHours.Appointments.Clear()

            ' Only the first row of the recordset is read. Each day counts as worked when its
            ' start time is not NULL.
            If Not myRecordSet.RecordCount <= 0 Then
                If Not myRecordSet.Fields("dMONSTART").Value Is DBNull.Value Then
                    chkMonday.Checked = True
                    timeStartMonday.EditValue = myRecordSet.Fields("dMONSTART").Value
                    timeFinMonday.EditValue = myRecordSet.Fields("dMONFIN").Value
                    timeLunchStartMonday.EditValue = myRecordSet.Fields("dMONLUNCHSTART").Value
                    timeLunchFinMonday.EditValue = myRecordSet.Fields("dMONLUNCHFIN").Value
                Else
                    ' When a day is unchecked, its time editors keep whatever values they had
                    ' before.
                    chkMonday.Checked = False
                End If

                If Not myRecordSet.Fields("dTUESTART").Value Is DBNull.Value Then
                    chkTuesday.Checked = True
                    timeStartTuesday.EditValue = myRecordSet.Fields("dTUESTART").Value
                    timeFinTuesday.EditValue = myRecordSet.Fields("dTUEFIN").Value
                    timeLunchStartTuesday.EditValue = myRecordSet.Fields("dTUELUNCHSTART").Value
                    timeLunchFinTuesday.EditValue = myRecordSet.Fields("dTUELUNCHFIN").Value
                Else
                    chkTuesday.Checked = False
                End If

                If Not myRecordSet.Fields("dWEDSTART").Value Is DBNull.Value Then
                    chkWednesday.Checked = True
                    timeStartWednesday.EditValue = myRecordSet.Fields("dWEDSTART").Value
                    timeFinWednesday.EditValue = myRecordSet.Fields("dWEDFIN").Value
                    timeLunchStartWednesday.EditValue = myRecordSet.Fields("dWEDLUNCHSTART").Value
                    timeLunchFinWednesday.EditValue = myRecordSet.Fields("dWEDLUNCHFIN").Value
                Else
                    chkWednesday.Checked = False
                End If

                If Not myRecordSet.Fields("dTHUSTART").Value Is DBNull.Value Then
                    chkThursday.Checked = True
                    timeStartThursday.EditValue = myRecordSet.Fields("dTHUSTART").Value
                    timeFinThursday.EditValue = myRecordSet.Fields("dTHUFIN").Value
                    timeLunchStartThursday.EditValue = myRecordSet.Fields("dTHULUNCHSTART").Value
                    timeLunchFinThursday.EditValue = myRecordSet.Fields("dTHULUNCHFIN").Value
                Else
                    chkThursday.Checked = False
                End If

                If Not myRecordSet.Fields("dFRISTART").Value Is DBNull.Value Then
                    chkFriday.Checked = True
                    timeStartFriday.EditValue = myRecordSet.Fields("dFRISTART").Value
                    timeFinFriday.EditValue = myRecordSet.Fields("dFRIFIN").Value
                    timeLunchStartFriday.EditValue = myRecordSet.Fields("dFRILUNCHSTART").Value
                    timeLunchFinFriday.EditValue = myRecordSet.Fields("dFRILUNCHFIN").Value
                Else
                    chkFriday.Checked = False
                End If

                If Not myRecordSet.Fields("dSATSTART").Value Is DBNull.Value Then
                    chkSaturday.Checked = True
                    timeStartSaturday.EditValue = myRecordSet.Fields("dSATSTART").Value
                    timeFinSaturday.EditValue = myRecordSet.Fields("dSATFIN").Value
                    timeLunchStartSaturday.EditValue = myRecordSet.Fields("dSATLUNCHSTART").Value
                    timeLunchFinSaturday.EditValue = myRecordSet.Fields("dSATLUNCHFIN").Value
                Else
                    chkSaturday.Checked = False
                End If

                If Not myRecordSet.Fields("dSUNSTART").Value Is DBNull.Value Then
                    chkSunday.Checked = True
                    timeStartSunday.EditValue = myRecordSet.Fields("dSUNSTART").Value
                    timeFinSunday.EditValue = myRecordSet.Fields("dSUNFIN").Value
                    timeLunchStartSunday.EditValue = myRecordSet.Fields("dSUNLUNCHSTART").Value
                    timeLunchFinSunday.EditValue = myRecordSet.Fields("dSUNLUNCHFIN").Value
                Else
                    chkSunday.Checked = False
                End If

            Else
                chkMonday.Checked = False
                chkTuesday.Checked = False
                chkWednesday.Checked = False
                chkThursday.Checked = False
                chkFriday.Checked = False
                chkSaturday.Checked = False
                chkSunday.Checked = False

            End If

            myRecordSet.Close()

            ' The editors now match the stored template, so the apply and cancel buttons are
            ' hidden.
            bttnApplyChanges.Visible = False
            bttnCancel.Visible = False

        End If

        blnLoading = False
        ' Builds the scheduler appointments from the checkbox and time values just set.
        PopSchedFromTimes()

    End Sub

#End Region

End Class
