' Loads a month of machine capacity into a scheduler, links downtime appointments to their grid
' rows, and saves machine-group settings. Capacity rows joined to machine names become all-day
' appointments. Opening a downtime appointment focuses its grid row instead of opening an editor.
' Group save totals the focused group's weekly capacity, writes it with the group options, and can
' make that group the only default.
Imports ADODB
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views

Imports DevExpress.XtraGrid.Views.Grid
Imports IDAutomation.Windows.Forms.LinearBarCode


Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGauges
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Native
Imports DevExpress.XtraPrinting.BarCode
Imports System.Math
Imports DevExpress.XtraCharts.Designer



Partial Public Class frmMachineManagement
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click

        ' The store is emptied first so each click shows only the current query's rows.
        CapSchedStore.Appointments.Clear()

        Dim Colourindex As Long = 0

        Dim myitem As DevExpress.XtraScheduler.Appointment
        Dim MyRecordset As New ADODB.Recordset
        Dim strSQL As String

        strSQL = "SELECT     agCAPDAYS.SYSCAPDAYS, agCAPDAYS.MachineID, agCAPDAYS.CapDate, agCAPDAYS.Capacity, agMACHINES.sMNAME"

        strSQL = strSQL & " FROM         agCAPDAYS INNER JOIN"
        strSQL = strSQL & "    agMACHINES ON agCAPDAYS.MachineID = agMACHINES.sSYSMACHINES where "
        ' Unless all machines are shown, rows are limited to MachineID; the parenthesis opened
        ' here closes after the date range.
        If Me.ChkShowAllMach.Checked = False Then
            strSQL = strSQL & " agCAPDAYS.MachineID = '" & MachineID.ToString & "' And ("
        Else
            strSQL = strSQL & "("
        End If

        ' Both bounds are exclusive: a start of 03/15 keeps dates after 03/15 and before 04/15.
        strSQL = strSQL & "(capdate > '" & Format$(Me.ShcedStart.DateTime, "MM/dd/yyyy") & "' and capdate < '" & Format$(Me.ShcedStart.DateTime.AddMonths(1), "MM/dd/yyyy") & "'))"


        Try
            With MyRecordset
                .ActiveConnection = mydad.myConnection
                .Open(strSQL, mydad.myConnection, 1, -1)
                ' On an empty result MoveFirst raises an error, which the empty Catch absorbs,
                ' leaving the store cleared.
                .MoveFirst()

                Do Until .EOF

                    myitem = DTSchedStore.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                    ' Start and End share one date, so each row becomes a single all-day entry
                    ' titled name : capacity.
                    myitem.Subject = Trim(.Fields("sMNAME").Value.ToString) & " : " & .Fields("Capacity").Value.ToString
                    myitem.AllDay = True
                    myitem.Start = System.Convert.ToDateTime(.Fields("CapDate").Value.ToString)
                    myitem.End = System.Convert.ToDateTime(.Fields("CapDate").Value.ToString)
                    CapSchedStore.Appointments.Add(myitem)
                    .MoveNext()
                    ' The counter is raised before CapColourCodes is called, so the first
                    ' appointment passes 1.
                    Colourindex = Colourindex + 1

                    CapColourCodes(Colourindex)
                Loop

                .Close()
            End With
        Catch ex As Exception

        Finally
            ' Closes the recordset when an error skipped the Close inside the Try.
            If MyRecordset.State = ADODB.ObjectStateEnum.adStateOpen Then MyRecordset.Close()
        End Try
    End Sub

    Private Sub PanelControl2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelControl2.Paint

    End Sub

    Private Sub chkSingleMachineDT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSingleMachineDT.CheckedChanged
        ' Reloads the downtime data when single-machine mode changes.
        PopDownTime()
    End Sub

    Private Sub OnEditAppointmentFormShowing(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.AppointmentFormEventArgs) Handles DTSched.EditAppointmentFormShowing
        Dim counter As Long = 0

        For i = counter To Me.GVDownTime.RowCount - 1

            ' Matches by rebuilding the subject as the trimmed machine name, colon-space, then the
            ' tag; if several rows match, the last one keeps the focus.
            If (Trim(Me.GVDownTime.GetRowCellValue(i, "Machine Name").ToString) + ": " + Me.GVDownTime.GetRowCellValue(i, "Tag").ToString) = e.Appointment.Subject Then
                Me.GVDownTime.FocusedRowHandle = i
            Else

            End If

        Next

        ' Stops the scheduler from opening its own appointment editor.
        e.Handled = True

    End Sub

    Private Sub BtnGroupSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGroupSave.Click
        ' Proceeds only when the Yes button, which returns 1, is chosen.
        If s3GBCode.cMsgBox("Yes", "Cancel", "Save Changes to group?", "Confirm", False, False) = 1 Then

            Dim capcom As New OleDb.OleDbCommand
            Dim capstr As String
            Dim Capexcute As Integer

            ' Only machines flagged for capacity count toward the total.
            capstr = "select sum (sweekcapacity) from agMachines where sgroupid = ? "
            capstr = capstr & "and sCapacity = 'true'"

            capcom.Connection = mydad.myOleConnection
            capcom.CommandText = capstr
            capcom.Parameters.AddWithValue("?", Me.GVGroup.GetRowCellValue(Me.GVGroup.FocusedRowHandle, "sSYSMACHINEGROUPS").ToString)
            Try
                ' A failed query, or a DBNull sum when no capacity machines exist, makes CInt
                ' throw, so the total becomes 0.
                Capexcute = CInt(capcom.ExecuteScalar())
            Catch ex As Exception
                Capexcute = 0
            End Try

            Dim newcom As New OleDb.OleDbCommand
            Dim str As String
            Dim iChkUpdateCap As Integer

            str = "update agmachinegroups set sdefaultgroup  = ?, scapacitytotal = ?, sRoutingchoice = ?, sdisptype = ?  where ssysmachinegroups = ?"
            newcom.Connection = mydad.myOleConnection
            newcom.CommandText = str
            ' OleDb binds ? by position, so the values must follow the statement's column order;
            ' Booleans are stored as the text True or False.
            newcom.Parameters.AddWithValue("?", ChkDefaultGroup.Checked.ToString)
            newcom.Parameters.AddWithValue("?", Capexcute.ToString)
            newcom.Parameters.AddWithValue("?", Convert.ToString(cbROUTINGCHOICE.EditValue))
            newcom.Parameters.AddWithValue("?", Convert.ToString(cbDispType.EditValue))
            newcom.Parameters.AddWithValue("?", Me.GVGroup.GetRowCellValue(Me.GVGroup.FocusedRowHandle, "sSYSMACHINEGROUPS").ToString)
            Try
                iChkUpdateCap = CInt(newcom.ExecuteScalar())
            Catch ex As Exception
                ' On failure the default-group step below is skipped.
                cMsgBoxOK("OK", ex.Message, "Error", False, False)
                Exit Sub

            End Try


            If Me.ChkDefaultGroup.Checked = True Then
                Dim SQL As String = ""
                Dim SQL2 As String = ""
                SQL2 = " UPDATE agMACHINEGROUPS "
                SQL2 = SQL2 & "   SET sDEFAULTGROUP = 'FALSE' "
                SQL = " UPDATE agMACHINEGROUPS "
                SQL = SQL & "   SET sDEFAULTGROUP = 'TRUE' "

                SQL = SQL & _
                  "   WHERE sSYSMACHINEGROUPS = ?"

                Dim updschedule As New OleDb.OleDbCommand
                updschedule.CommandText = SQL2
                updschedule.Connection = mydad.myOleConnection
                ' Clearing every group's flag before setting the focused one leaves only that
                ' group as default; in the reverse order the new default would be cleared too.
                updschedule.ExecuteScalar()

                Dim updschedule2 As New OleDb.OleDbCommand
                updschedule2.CommandText = SQL
                updschedule2.Connection = mydad.myOleConnection
                updschedule2.Parameters.AddWithValue("?", Me.GVGroup.GetFocusedRowCellValue("sSYSMACHINEGROUPS").ToString)
                updschedule2.ExecuteScalar()
            Else

            End If

        Else

        End If
    End Sub

    Private Sub BtnCancelGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelGroup.Click
        ' Discards unsaved edits by reloading the group data.
        Me.refreshgroup()

    End Sub
End Class
