' Manages machine settings on the form. It loads a machine group's default flag, routing choice
' and dispatch type, and writes default values back when those reads fail. It turns a weekly
' capacity into per-day figures, or loads stored per-day figures. It keeps per-date capacity rows
' in agCapDays in step with the dates selected in datenavtest. The shared fields MachineID and
' MachineName are taken from the focused machine row before any write. They are then reused by
' PopulateCapSched and CapColourCodes, so every add or remove ends with PopulateCapSched
' rebuilding CapSchedStore. Form load walks the whole control tree so that hovering over any
' control calls DoHelp.
Imports System.Data.OleDb

Imports DevExpress.XtraScheduler
Imports DevExpress.XtraEditors
Imports DevExpress.XtraScheduler.iCalendar

Partial Public Class frmMachineManagement
    Inherits DevExpress.XtraEditors.XtraForm

#Region " groups"
    ''' <summary>
    ''' Reads three columns of the focused group row, each with its own query on the shared OleDb
    ''' connection, and fills the default-group check box and the two combos. busyflag is raised
    ''' while the values load and lowered only once all three reads have run.
    ''' </summary>
    Private Sub refreshgroup()
        ' The queries run only when the group grid has rows, but PopDownTime below runs either
        ' way.
        If GVGroup.RowCount >= 1 Then
            Try
                Dim objComm As OleDbCommand
                Dim sSQl As String
                busyflag = True
                sSQl = ""
                sSQl = " SELECT sDEFAULTGROUP FROM agMACHINEGROUPS WHERE sSYSMACHINEGROUPS = ?"
                Dim objCmd As OleDbCommand
                objCmd = New OleDbCommand
                objCmd.CommandText = sSQl
                objCmd.Parameters.AddWithValue("@sSYSMACHINEGROUPS", GVGroup.GetFocusedRowCellValue("sSYSMACHINEGROUPS").ToString)
                objCmd.Connection = mydad.myOleConnection
                ' If no row comes back, or the stored text is not True or False, this throws into
                ' the outer handler. That shows the error box and skips the routing and dispatch
                ' reads.
                ChkDefaultGroup.Checked = Convert.ToBoolean(objCmd.ExecuteScalar.ToString())

                ' get the choice of routings for this machine
                objComm = New OleDbCommand
                sSQl = "SELECT sROUTINGCHOICE FROM agMACHINEGROUPS WHERE sSYSMACHINEGROUPS = ?"
                objComm.Connection = mydad.myOleConnection
                objComm.CommandText = sSQl
                objComm.Parameters.AddWithValue("@sSYSMACHINEGROUPS", GVGroup.GetFocusedRowCellValue("sSYSMACHINEGROUPS").ToString)
                Try
                    ' A failed read writes the default 'Fewest jobs' into the row, but the combo
                    ' is left as it was in this branch.
                    cbROUTINGCHOICE.EditValue = objComm.ExecuteScalar
                Catch ex As Exception
                    Dim updatecmd As OleDbCommand = New OleDbCommand
                    Dim updateCmdStr As String = "update agMACHINEGROUPS set sROUTINGCHOICE = 'Fewest jobs' " & _
                                                   " WHERE sSYSMACHINEGROUPS = ?"
                    updatecmd.Parameters.AddWithValue("@sSYSMACHINEGROUPS", GVGroup.GetFocusedRowCellValue("sSYSMACHINEGROUPS").ToString)
                    updatecmd.Connection = mydad.myOleConnection
                    updatecmd.CommandText = updateCmdStr
                    Try
                        ' ExecuteScalar only runs the update here; its result is not used, and a
                        ' failed update is silently ignored.
                        Dim rtn As Integer = updatecmd.ExecuteScalar
                    Catch ex2 As Exception
                    End Try
                End Try

                ' get the dispatch type for this machine
                objComm = New OleDbCommand
                sSQl = "SELECT sDISPTYPE FROM agMACHINEGROUPS WHERE sSYSMACHINEGROUPS = ?"
                objComm.Connection = mydad.myOleConnection
                objComm.CommandText = sSQl
                objComm.Parameters.AddWithValue("@sSYSMACHINEGROUPS", GVGroup.GetFocusedRowCellValue("sSYSMACHINEGROUPS").ToString)
                Try
                    cbDispType.EditValue = objComm.ExecuteScalar
                Catch ex As Exception
                    Dim updatecmd As OleDbCommand = New OleDbCommand
                    Dim updateCmdStr As String = "update agMACHINEGROUPS set sDISPTYPE = 'Colour' " & _
                                                   " WHERE sSYSMACHINEGROUPS = ?"
                    updatecmd.Parameters.AddWithValue("@sSYSMACHINEGROUPS", GVGroup.GetFocusedRowCellValue("sSYSMACHINEGROUPS").ToString)
                    updatecmd.Connection = mydad.myOleConnection
                    updatecmd.CommandText = updateCmdStr
                    Try
                        Dim rtn As Integer = updatecmd.ExecuteScalar
                        ' The combo shows 'Colour' only after the default has been stored without
                        ' error.
                        cbDispType.EditValue = "Colour"
                    Catch ex2 As Exception
                    End Try
                End Try

                busyflag = False
            Catch ex As Exception
                cMsgBoxOK("Ok", "Machine group error", "Error", False, False)
            End Try
        End If
        PopDownTime()
    End Sub
    Private Sub GridProdType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridProdType.Click

    End Sub
#End Region

#Region " help "
    ''' <summary>
    ''' Reads Text from whatever control raised the hover through late binding. A control without
    ''' Text, or with an empty one, falls back to the title "Help". The form and control names then
    ''' go to ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sName As String
        Try : sName = sender.text : Catch : sName = "Help" : End Try
        If sName = "" Then sName = "Help"
        ShowHelp(Me.Name, sender.Name, mydad, sName, Nothing)
    End Sub
    ''' <summary>
    ''' Recurses into each child's controls before wiring the child itself, so every control at
    ''' every depth gets the hover handler. Calling this twice would attach the handler twice.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)
        For Each c As System.Windows.Forms.Control In ParentCont.Controls
            If c.Controls.Count > 0 Then ItterateControls(c)
            Try
                AddHandler c.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub
#End Region

    Private Sub frmMachineManagement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

    ''' <summary>
    ''' Spreads the weekly capacity evenly over the working days. Each day gets RoundUp(capacity ×
    ''' average parts ÷ days). For example, capacity 100 and average parts 3 give 300 ÷ 5 = 60 per
    ''' weekday, or 300 ÷ 7 ≈ 42.86 before RoundUp when weekends count.
    ''' </summary>
    Private Sub BtnCalculate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCalculate.Click
        If TxtCapacity.Text = "" OrElse CDbl(TxtCapacity.Text) = 0 Then
            cMsgBoxOK("Ok", "Please enter a value for weekly capacity for the " & Trim(TxtMachName.Text) & " machine.", "Capacity", False, False)
            Exit Sub
        End If
        ' defaultdays In case exceptions sat/su not present  ??? Assume worst case 5-day working as round to larger number
        Dim DefaultWorkingDays As Int16 = 5
        ' The weekend check box both changes the divisor and decides whether Saturday and Sunday
        ' are filled or shown as N/A.
        If ChkWeekend.Checked Then DefaultWorkingDays = 7

        Dim AvgParts As Long = 0
        Try
            Dim objCmd As OleDbCommand

            objCmd = New OleDbCommand
            objCmd.Connection = mydad.myOleConnection
            ' Runs the s3SPAVGPARTS procedure name as the command text. Any failure, including a
            ' null result, leaves AvgParts at 0, so every day's product becomes 0.
            objCmd.CommandText = "s3SPAVGPARTS"
            AvgParts = objCmd.ExecuteScalar.ToString

        Catch ex As Exception
            AvgParts = 0
        End Try
        TxtPPU.Text = AvgParts

        Try
            ' Convert.ToInt64 rejects text with a decimal part such as 12.5, so that day shows 0
            ' even though the check above accepted the value. Each day is computed in its own Try
            ' for the same reason.
            txtMon.Text = System.Convert.ToString(RoundUp(CDbl(System.Convert.ToInt64(TxtCapacity.Text) * AvgParts) / DefaultWorkingDays))
        Catch ex As Exception
            txtMon.Text = "0"
        End Try
        Try
            TxtTue.Text = System.Convert.ToString(RoundUp(CDbl(System.Convert.ToInt64(TxtCapacity.Text) * AvgParts) / DefaultWorkingDays))
        Catch ex As Exception
            TxtTue.Text = "0"
        End Try
        Try
            txtWed.Text = System.Convert.ToString(RoundUp(CDbl(System.Convert.ToInt64(TxtCapacity.Text) * AvgParts) / DefaultWorkingDays))
        Catch ex As Exception
            txtWed.Text = "0"
        End Try
        Try
            txtThur.Text = System.Convert.ToString(RoundUp(CDbl(System.Convert.ToInt64(TxtCapacity.Text) * AvgParts) / DefaultWorkingDays))
        Catch ex As Exception
            txtThur.Text = "0"
        End Try
        Try
            TxtFri.Text = System.Convert.ToString(RoundUp(CDbl(System.Convert.ToInt64(TxtCapacity.Text) * AvgParts) / DefaultWorkingDays))
        Catch ex As Exception
            TxtFri.Text = "0"
        End Try
        If ChkWeekend.Checked Then
            Try
                ' The extra string round-trip gives the same value as the weekday calculation.
                TxtSat.Text = (RoundUp(CDbl(System.Convert.ToString(CDbl(System.Convert.ToInt64(TxtCapacity.Text) * AvgParts) / DefaultWorkingDays))))
            Catch ex As Exception
                TxtSat.Text = "0"
            End Try
            Try
                TxtSun.Text = (RoundUp(CDbl(System.Convert.ToString(CDbl(System.Convert.ToInt64(TxtCapacity.Text) * AvgParts) / DefaultWorkingDays))))
            Catch ex As Exception
                TxtSun.Text = "0"
            End Try
            TxtSat.Enabled = True
            TxtSun.Enabled = True
        Else
            TxtSat.Text = "N/A" : TxtSun.Text = "N/A" : TxtSat.Enabled = False : TxtSun.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Shows the per-day capacities already stored in the focused machine row instead of computing
    ''' them. An empty or zero weekly capacity warns and zeroes only Monday to Friday, leaving
    ''' Saturday and Sunday as they were. Any exception, such as a null cell, is swallowed and
    ''' leaves the fields partly filled.
    ''' </summary>
    Private Sub WeekCap()


        Try

            If TxtCapacity.Text = "" OrElse CDbl(TxtCapacity.Text) = 0 Then
                cMsgBoxOK("Ok", "Please enter a value for weekly capacity for the " & Trim(TxtMachName.Text) & " machine.", "Capacity", False, False)
                txtMon.Text = "0"
                TxtTue.Text = "0"
                txtWed.Text = "0"
                txtThur.Text = "0"
                TxtFri.Text = "0"
            Else
                Dim DefaultWorkingDays As Int16 = 5
                If ChkWeekend.Checked Then DefaultWorkingDays = 7

                txtMon.Text = FixNull(GVMachines.GetFocusedRowCellValue("CapMon").ToString)
                TxtTue.Text = FixNull(GVMachines.GetFocusedRowCellValue("CapTue").ToString)
                txtWed.Text = FixNull(GVMachines.GetFocusedRowCellValue("CapWed").ToString)
                txtThur.Text = FixNull(GVMachines.GetFocusedRowCellValue("CapThur").ToString)
                TxtFri.Text = FixNull(GVMachines.GetFocusedRowCellValue("CapFri").ToString)
                If ChkWeekend.Checked Then
                    TxtSat.Text = FixNull(GVMachines.GetFocusedRowCellValue("CapSat").ToString)
                    TxtSun.Text = FixNull(GVMachines.GetFocusedRowCellValue("CapSun").ToString)
                    TxtSat.Enabled = True
                    TxtSun.Enabled = True
                Else
                    TxtSat.Text = "N/A" : TxtSun.Text = "N/A" : TxtSat.Enabled = False : TxtSun.Enabled = False
                End If

            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Turning weekends on resets Saturday and Sunday to 0, discarding any earlier figures. Turning
    ''' them off blanks both days as N/A.
    ''' </summary>
    Private Sub ChkWeekend_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkWeekend.CheckedChanged
        If ChkWeekend.Checked Then
            TxtSat.Text = "0"
            TxtSun.Text = "0"
            TxtSat.Enabled = True
            TxtSun.Enabled = True
        Else
            TxtSat.Text = "N/A" : TxtSun.Text = "N/A" : TxtSat.Enabled = False : TxtSun.Enabled = False
        End If
    End Sub

#Region " capacity for defined days"
    ''' <summary>
    ''' Inserts one agCapDays row under a new key from GetNewSeed. The machine ID and the MM/dd/yyyy
    ''' date are built into the SQL as quoted text. The capacity from TxtDayCapacity is the only
    ''' positional parameter. Errors are swallowed.
    ''' </summary>
    Private Sub AddCapacity(ByVal capMachineID As Long, ByVal CapDate As DateTime)
        Dim updatecmd As OleDbCommand = New OleDbCommand
        Dim updateCmdStr As String = "insert into agCapDays (SYSCapDays, machineID, CapDate, Capacity) " & _
                                       "Values ('" & GetNewSeed(mydad).ToString & "', " & _
                                       "'" & capMachineID.ToString & "' , '" & Format(CapDate, "MM/dd/yyyy") & "', ?)"
        updatecmd.Parameters.AddWithValue("@Capacity", TxtDayCapacity.Text)
        updatecmd.Connection = mydad.myOleConnection
        updatecmd.CommandText = updateCmdStr
        Try
            Dim rtn As Integer = updatecmd.ExecuteScalar
        Catch ex2 As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Finds the row by the same machine-ID text and MM/dd/yyyy date format that AddCapacity
    ''' writes. If the formats differ, no row matches and nothing is updated.
    ''' </summary>
    Private Sub AmendCapacity(ByVal capMachineID As Long, ByVal CapDate As DateTime)
        Dim updatecmd As OleDbCommand = New OleDbCommand
        Dim updateCmdStr As String = "update agCapDays set Capacity = ? " & _
                                        "where machineID = '" & capMachineID.ToString & "' and CapDate = '" & Format(CapDate, "MM/dd/yyyy") & "'"
        updatecmd.Parameters.AddWithValue("@Capacity", TxtDayCapacity.Text)
        updatecmd.Connection = mydad.myOleConnection
        updatecmd.CommandText = updateCmdStr
        Try
            Dim rtn As Integer = updatecmd.ExecuteScalar
        Catch ex2 As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row for that machine and date; a failed delete is ignored.
    ''' </summary>
    Private Sub RemoveCapacity(ByVal capMachineID As Long, ByVal CapDate As DateTime)
        Dim updatecmd As OleDbCommand = New OleDbCommand
        Dim updateCmdStr As String = "delete from agCapDays " & _
                                        "where machineID = '" & capMachineID.ToString & "' and CapDate = '" & Format(CapDate, "MM/dd/yyyy") & "'"
        updatecmd.Connection = mydad.myOleConnection
        updatecmd.CommandText = updateCmdStr
        Try
            Dim rtn As Integer = updatecmd.ExecuteScalar
        Catch ex2 As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Counts rows for the machine and date. If the query fails, nCnt stays 0 and the result is
    ''' False, so the caller inserts rather than updates.
    ''' </summary>
    Private Function checkCapacityExists(ByVal capMachineID As Long, ByVal CapDate As DateTime) As Boolean
        Dim nCnt As Long
        Dim objComm As New OleDbCommand
        Dim sSQl As String = "select count(*) from agCapDays where machineID = '" & capMachineID.ToString & "' and CapDate = '" & Format(CapDate, "MM/dd/yyyy") & "'"

        objComm.Connection = mydad.myOleConnection
        objComm.CommandText = sSQl
        Try
            nCnt = objComm.ExecuteScalar
        Catch
        End Try
        If nCnt = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Upserts the typed capacity for every date selected in datenavtest. For example, three
    ''' selected days where one already has a row give one update and two inserts. Only the literal
    ''' text 0 is rejected here.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim i As Long
        If TxtDayCapacity.Text = "0" Then
            cMsgBoxOK("Ok", "Please enter a number for the capacity", "Capacity", False, False)
            Exit Sub
        End If
        'loop through selections, check if its in table, if so amend else add
        MachineID = CType(FixNull(GVMachines.GetFocusedRowCellValue("sSYSMACHINES").ToString), Integer)
        MachineName = FixNull(GVMachines.GetFocusedRowCellValue("Machine Name").ToString)

        Dim nMax As Long = datenavtest.Selection.Count - 1
        For i = 0 To nMax
            If checkCapacityExists(MachineID, datenavtest.Selection(i)) Then
                AmendCapacity(MachineID, datenavtest.Selection(i))
            Else
                AddCapacity(MachineID, datenavtest.Selection(i))
            End If
        Next
        PopulateCapSched()
    End Sub
    ''' <summary>
    ''' Clears CapSchedStore and rebuilds it from agCapDays joined to agMACHINES, adding one all-day
    ''' appointment per row.
    ''' </summary>
    Private Sub PopulateCapSched()

        Try
            ' gets the current machine selected
            MachineID = CType(FixNull(GVMachines.GetFocusedRowCellValue("sSYSMACHINES").ToString), Integer)
            MachineName = FixNull(GVMachines.GetFocusedRowCellValue("Machine Name").ToString)
        Catch
        End Try

        ' Clearing happens before the query, so a failed query leaves the scheduler empty.
        CapSchedStore.Appointments.Clear()
        Dim nCnt As Long = 0

        Dim RS1 As New ADODB.Recordset
        Dim SQLText As String
        SQLText = "SELECT     agCAPDAYS.SYSCAPDAYS, agCAPDAYS.MachineID, agCAPDAYS.CapDate, agCAPDAYS.Capacity, agMACHINES.sMNAME"
        SQLText = SQLText & " FROM         agCAPDAYS INNER JOIN"
        SQLText = SQLText & "    agMACHINES ON agCAPDAYS.MachineID = agMACHINES.sSYSMACHINES where "


        ' Filters to the focused machine unless Show all is ticked. Both branches open the bracket
        ' that the date clause below closes.
        If Not ChkShowAllMach.Checked Then
            SQLText = SQLText & " agCAPDAYS.MachineID = '" & MachineID.ToString & "' And ("
        Else : SQLText = SQLText & "("
        End If


        ' The window starts at the earlier of ShcedStart and the selection start. Both comparisons
        ' are strict, so rows on the start day itself, or exactly one month after the end anchor,
        ' are left out.
        If ShcedStart.DateTime < datenavtest.SelectionStart Then

            SQLText = SQLText & "(capdate > '" & Format(ShcedStart.DateTime, "MM/dd/yyyy") & "' and capdate < '" & Format(ShcedStart.DateTime.AddMonths(1), "MM/dd/yyyy") & "'))"
        Else
            SQLText = SQLText & "(capdate > '" & Format(datenavtest.SelectionStart, "MM/dd/yyyy") & "' and capdate < '" & Format(datenavtest.DateTime.AddMonths(1), "MM/dd/yyyy") & "'))"
        End If


        Dim myAppointment As DevExpress.XtraScheduler.Appointment

        Try

            RS1.ActiveConnection = mydad.myConnection
            ' Uses the ADO connection rather than the OleDb one. On an empty result, MoveFirst
            ' throws into the silent handler and no appointments are added.
            RS1.Open(SQLText, mydad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, -1)
            RS1.MoveFirst()

            While RS1.EOF = False

                ' The appointment is created from DTSchedStore but added to CapSchedStore. Its
                ' subject reads "machine name : capacity" and it spans the single capacity date.
                myAppointment = DTSchedStore.CreateAppointment(AppointmentType.Normal)
                myAppointment.Subject = Trim(RS1.Fields("sMNAME").Value.ToString) & " : " & RS1.Fields("Capacity").Value.ToString
                myAppointment.AllDay = True
                myAppointment.Start = Convert.ToDateTime(RS1.Fields("CapDate").Value.ToString)
                myAppointment.End = Convert.ToDateTime(RS1.Fields("CapDate").Value.ToString)
                CapSchedStore.Appointments.Add(myAppointment)
                RS1.MoveNext()

                ' nCnt counts the appointments added so far, so CapColourCodes receives the
                ' position of the one just added and indexes it as nCnt − 1.
                nCnt = nCnt + 1
                CapColourCodes(nCnt)
            End While

            RS1.Close()

        Catch

        End Try


    End Sub
    ''' <summary>
    ''' Gives label 3 when the appointment subject contains the trimmed machine name, and label 2
    ''' otherwise. The substring test means a machine named "Press" also marks "Press 2" rows with
    ''' label 3, and an empty name marks every row with label 3. An index out of range is swallowed.
    ''' </summary>
    Public Sub CapColourCodes(ByVal AppCnt As Long)

        ' appointments that belong to the selected machine get their own label
        Try
            If CapSchedStore.Appointments.Items(AppCnt - 1).Subject.Contains(Trim(MachineName)) Then
                CapSchedStore.Appointments.Items(AppCnt - 1).LabelId = 3
            Else
                CapSchedStore.Appointments.Items(AppCnt - 1).LabelId = 2
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Ticking Show all does not reload by itself; the filter takes effect on the next
    ''' PopulateCapSched.
    ''' </summary>
    Private Sub ChkShowAllMach_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkShowAllMach.CheckedChanged

    End Sub
    ''' <summary>
    ''' Any change to the schedule start date rebuilds the appointments for the new window.
    ''' </summary>
    Private Sub ShcedStart_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShcedStart.EditValueChanged
        PopulateCapSched()
    End Sub

    ''' <summary>
    ''' A return of −1 from the confirmation box exits with nothing removed. Otherwise, rows are
    ''' deleted only for selected dates that already have capacity for the focused machine, and then
    ''' the schedule is rebuilt.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' delete capacity for day
        Dim i As Long
        If cMsgBox("Ok", "Cancel", "Press Ok to confirm removal of capacity", "Capacity", False, False) = -1 Then Exit Sub
        'loop through selections, check if its in table, if so remove else skip
        MachineID = CType(FixNull(GVMachines.GetFocusedRowCellValue("sSYSMACHINES").ToString), Integer)
        MachineName = FixNull(GVMachines.GetFocusedRowCellValue("Machine Name").ToString)

        Dim nMax As Long = datenavtest.Selection.Count - 1
        For i = 0 To nMax
            If checkCapacityExists(MachineID, datenavtest.Selection(i)) Then
                RemoveCapacity(MachineID, datenavtest.Selection(i))
            Else

            End If
        Next
        PopulateCapSched()
    End Sub
#End Region

End Class
