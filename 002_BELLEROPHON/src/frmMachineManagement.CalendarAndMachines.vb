' Turns the downtime rows in GVDownTime into scheduler appointments and loads the selected
' machine's product types, part types and machine groups into their grids. A downtime row lasting
' a full day or more is split into one appointment per calendar day, and each appointment is
' coloured by its up or down type. The machine amend and remove buttons write to agMACHINES
' through mydad's OLE DB connection and then call PopMachines. Amending also recomputes the
' capacity total of the group focused in GVGroup. The methods share the form-level mySQL string,
' so each one overwrites it. popGroups reads the focused GVMachines row for its group and default
' flag, so that row must be focused first, and popGroups ends by calling groupDefault.
Partial Public Class frmMachineManagement
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds the whole appointment store from the rows GVDownTime shows. A row's first and last
    ''' days keep its real start and end times, and the days in between run from the row's sDAYSTART
    ''' time of day to its sDAYEND time of day.
    ''' </summary>
    Sub PopCalender()
        ' Running count of appointments added. The store is cleared first, so AppCnt - 1 is always
        ' the index of the newest appointment, which is the index ColourCodes needs.
        Dim AppCnt As Long = 0
        Dim cnt As Short = 0

        ' A bad date or a missing column in any row jumps to the empty Catch, so rows after it get
        ' no appointments while those already added stay in the store.
        Try
            DTSchedStore.Appointments.Clear()
            For cnt = 0 To GVDownTime.RowCount - 1 'cycle thru the downtime rows
                Dim k As Long = 0
                Dim days As Integer
                Dim dtnew As DateTime
                Dim dtStart As DateTime = Convert.ToDateTime(GVDownTime.GetRowCellValue(cnt, "Start").ToString)
                Dim dtEnd As DateTime = Convert.ToDateTime(GVDownTime.GetRowCellValue(cnt, "End").ToString)
                Dim holidayName As String = ""

                Dim nTimeSpan As TimeSpan
                nTimeSpan = dtEnd.Subtract(dtStart)
                ' TimeSpan.Days counts only whole 24-hour periods. Start at 22:00 and End at 06:00
                ' the next day gives 0, so that row stays one appointment crossing midnight.
                days = nTimeSpan.Days
                ' Once a row lasts at least 24 hours, days becomes the count of calendar dates
                ' crossed instead. Start on day D at 08:00 and End on D+2 at 07:00 is 1 whole day
                ' but 2 dates apart, so the loop below runs k = 0, 1, 2 and makes three
                ' appointments.
                If days > 0 Then days = dtEnd.Date.Subtract(dtStart.Date).Days
                ' Shorter than 24 hours, so one appointment with the row's exact Start and End.
                If days = 0 Then 'date range equal to 1 day
                    Dim apt1 As DevExpress.XtraScheduler.Appointment
                    apt1 = DTSchedStore.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)

                    apt1.Subject = Trim(GVDownTime.GetRowCellValue(cnt, "Machine Name").ToString) + ": " + GVDownTime.GetRowCellValue(cnt, "Tag").ToString

                    apt1.Start = Convert.ToDateTime(GVDownTime.GetRowCellValue(cnt, "Start").ToString)
                    apt1.End = Convert.ToDateTime(GVDownTime.GetRowCellValue(cnt, "End").ToString)

                    DTSchedStore.Appointments.Add(apt1)
                    AppCnt = AppCnt + 1
                    ColourCodes(cnt, AppCnt)

                Else 'date range more than one day
                    ' Each k makes one appointment for date Start + k. The first and last keep the
                    ' real start and end times, and every other day spans the row's working-day
                    ' window.
                    For k = 0 To days
                        Dim apt1 As DevExpress.XtraScheduler.Appointment
                        apt1 = DTSchedStore.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                        If k = 0 Then 'first day
                            apt1.Subject = Trim(GVDownTime.GetRowCellValue(cnt, "Machine Name").ToString) + ": " + GVDownTime.GetRowCellValue(cnt, "Tag").ToString
                            apt1.Start = Convert.ToDateTime(GVDownTime.GetRowCellValue(cnt, "Start").ToString)
                            dtStart = Convert.ToDateTime(GVDownTime.GetRowCellValue(cnt, "Start").ToString)
                            ' First day: the appointment ends on the Start date at the time of day
                            ' held in sDAYEND. In the D 08:00 example, with sDAYEND at 17:00, the
                            ' first piece runs from D 08:00 to D 17:00.
                            dtEnd = Convert.ToDateTime(GVDownTime.GetRowCellValue(cnt, "sDAYEND").ToString)
                            holidayName = dtStart.Date.ToString("dd/MM/yyyy", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                            ' The first 10 characters read as dd/MM/yyyy, whatever the culture, for
                            ' the ParseExact below.
                            holidayName = holidayName.Substring(0, 10)

                            holidayName = holidayName & " " & Format(dtEnd.Hour, "00").ToString & ":" & _
                                                    Format(dtEnd.Minute, "00").ToString & ":" & Format(dtEnd.Second, "00").ToString
                            ' The string round trip joins Start's date with sDAYEND's hours,
                            ' minutes and seconds. Fractions of a second are dropped.
                            dtnew = DateTime.ParseExact(holidayName, "dd/MM/yyyy HH:mm:ss", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                            apt1.End = dtnew

                            DTSchedStore.Appointments.Add(apt1)
                            AppCnt = AppCnt + 1
                            ColourCodes(cnt, AppCnt)

                        ElseIf k = days Then 'last day
                            apt1.Subject = Trim(GVDownTime.GetRowCellValue(cnt, "Machine Name").ToString) + ": " + GVDownTime.GetRowCellValue(cnt, "Tag").ToString
                            ' Last day: the appointment starts on End's date at sDAYSTART's time
                            ' of day and ends at the row's real End. In the example, with
                            ' sDAYSTART at 06:00, it runs from D+2 06:00 to D+2 07:00.
                            dtStart = Convert.ToDateTime(GVDownTime.GetRowCellValue(cnt, "sDAYSTART").ToString)
                            dtEnd = Convert.ToDateTime(GVDownTime.GetRowCellValue(cnt, "End").ToString)
                            holidayName = dtEnd.Date.ToString("dd/MM/yyyy", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                            holidayName = holidayName.Substring(0, 10)

                            holidayName = holidayName & " " & Format(dtStart.Hour, "00").ToString & ":" & _
                                                    Format(dtStart.Minute, "00").ToString & ":" & Format(dtStart.Second, "00").ToString

                            dtnew = DateTime.ParseExact(holidayName, "dd/MM/yyyy HH:mm:ss", System.Globalization.DateTimeFormatInfo.InvariantInfo)

                            apt1.Start = dtnew
                            apt1.End = Convert.ToDateTime(GVDownTime.GetRowCellValue(cnt, "End").ToString)
                            DTSchedStore.Appointments.Add(apt1)
                            AppCnt = AppCnt + 1
                            ColourCodes(cnt, AppCnt)
                        Else
                            apt1.Subject = Trim(GVDownTime.GetRowCellValue(cnt, "Machine Name").ToString) + ": " + GVDownTime.GetRowCellValue(cnt, "Tag").ToString
                            dtStart = Convert.ToDateTime(GVDownTime.GetRowCellValue(cnt, "sDAYSTART").ToString)
                            dtEnd = Convert.ToDateTime(GVDownTime.GetRowCellValue(cnt, "End").ToString)

                            ' Middle day start: step back from End by the days left. With days = 2
                            ' and k = 1 this gives D+1, which the next lines join with sDAYSTART's
                            ' time.
                            dtEnd = dtEnd.AddDays(-(days - k))
                            holidayName = dtEnd.Date.ToString("dd/MM/yyyy", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                            holidayName = holidayName.Substring(0, 10)

                            holidayName = holidayName & " " & Format(dtStart.Hour, "00").ToString & ":" & _
                                                    Format(dtStart.Minute, "00").ToString & ":" & Format(dtStart.Second, "00").ToString
                            dtnew = DateTime.ParseExact(holidayName, "dd/MM/yyyy HH:mm:ss", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                            apt1.Start = dtnew

                            dtStart = Convert.ToDateTime(GVDownTime.GetRowCellValue(cnt, "Start").ToString)

                            ' Middle day end: step forward from Start by k, giving the same date
                            ' D+1 by the other route. It then gets sDAYEND's time, so the
                            ' example's middle piece is D+1 06:00 to D+1 17:00.
                            dtStart = dtStart.AddDays(k)

                            dtEnd = Convert.ToDateTime(GVDownTime.GetRowCellValue(cnt, "sDAYEND").ToString)
                            ' Formatted with an explicit pattern and the invariant culture, so
                            ' this part does not depend on the culture's date string.
                            holidayName = dtStart.Date.ToString("dd/MM/yyyy HH:mm:ss", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                            ' The invariant pattern puts dd/MM/yyyy in the first 10 characters, so
                            ' only the date part is kept here.
                            holidayName = holidayName.Substring(0, 10)

                            holidayName = holidayName & " " & Format(dtEnd.Hour, "00").ToString & ":" & _
                                                    Format(dtEnd.Minute, "00").ToString & ":" & Format(dtEnd.Second, "00").ToString
                            dtnew = DateTime.ParseExact(holidayName, "dd/MM/yyyy HH:mm:ss", System.Globalization.DateTimeFormatInfo.InvariantInfo)

                            apt1.End = dtnew

                            DTSchedStore.Appointments.Add(apt1)
                            AppCnt = AppCnt + 1
                            ColourCodes(cnt, AppCnt)
                        End If
                    Next
                End If
            Next
        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' Labels the appointment at index AppCnt - 1, the one just added, from the sTYPE of downtime
    ''' row x. DOWN gets label 1 and UP gets label 3, and any other value leaves the store's default
    ''' label.
    ''' </summary>
    Sub ColourCodes(ByVal x As Long, ByVal AppCnt As Long)
        If GVDownTime.GetRowCellValue(x, "sTYPE".ToString) = "DOWN" Then
            DTSchedStore.Appointments.Items.Item(AppCnt - 1).LabelId = 1
        ElseIf GVDownTime.GetRowCellValue(x, "sTYPE".ToString) = "UP" Then
            DTSchedStore.Appointments.Items.Item(AppCnt - 1).LabelId = 3
        End If

    End Sub

    ''' <summary>
    ''' Shows the product types linked to one machine. agMACHINEPRODUCTTYPES is joined to agMACHINES
    ''' for the name and to s3STOCKTYPES for the description, which is aliased as the visible
    ''' Product Type column.
    ''' </summary>
    Sub PopProds(ByVal machine As Long)
        'product types
        mySQL = ""
        Dim ADODBset As ADODB.Recordset = New ADODB.Recordset
        mySQL = "SELECT sMACHINEID, sMNAME, sTYPEDESC as 'Product Type', sSYSPRODUCTTYPE , sPRODUCTID "
        mySQL += "  FROM agMACHINEPRODUCTTYPES  Inner join agMACHINES on agMACHINEPRODUCTTYPES.sMACHINEID = sSYSMACHINES  "
        mySQL += "  inner join s3STOCKTYPES on  agMACHINEPRODUCTTYPES.sPRODUCTID = sTYPECODE  "
        ' The numeric id is put in quotes and compared as text with sMACHINEID.
        mySQL += "  WHERE sMACHINEID =  " & " '" & machine.ToString & "'"

        ADODBset.Open(mySQL, mydad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        Dim adapterPT As OleDb.OleDbDataAdapter
        adapterPT = New OleDb.OleDbDataAdapter(mySQL, mydad.myOleConnection)

        Dim dTable As New DataTable("Prod types")
        ' The OLE DB adapter opens the connection itself if it is closed, runs mySQL and builds
        ' the table's columns from the result.
        adapterPT.Fill(dTable)
        GridProdType.DataSource = dTable

        ' Hides the key and name columns so only Product Type shows. A column the grid has not
        ' created throws and is skipped by the empty Catch.
        Try
            Me.GVProdType.Columns("sMACHINEID").Visible = False
            Me.GVProdType.Columns("sMNAME").Visible = False
            Me.GVProdType.Columns("sSYSPRODUCTTYPE").Visible = False
            Me.GVProdType.Columns("sPRODUCTID").Visible = False
        Catch ex As Exception

        End Try

        ADODBset.Close()

    End Sub

    ''' <summary>
    ''' Same as PopProds but for part types, joined through agMACHINEPARTTYPES on sPARTID and bound
    ''' to GridPartType.
    ''' </summary>
    Sub PopParts(ByVal machine As Long)
        'part types
        mySQL = ""
        Dim ADODBset As ADODB.Recordset = New ADODB.Recordset
        mySQL = "SELECT sMACHINEID, sMNAME, sTYPEDESC as 'Part Type', sSYSPARTTYPE , sPARTID "
        mySQL += "  FROM agMACHINEPARTTYPES  Inner join agMACHINES on agMACHINEPARTTYPES.sMACHINEID = sSYSMACHINES  "
        mySQL += "  inner join s3STOCKTYPES on  agMACHINEPARTTYPES.sPARTID = sTYPECODE  "
        mySQL += "  WHERE sMACHINEID =  " & " '" & machine.ToString & "'"

        ADODBset.Open(mySQL, mydad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        Dim adapterPT As OleDb.OleDbDataAdapter
        adapterPT = New OleDb.OleDbDataAdapter(mySQL, mydad.myOleConnection)

        Dim dTable As New DataTable("Part types")
        adapterPT.Fill(dTable)
        GridPartType.DataSource = dTable

        Try
            Me.GVPartType.Columns("sMACHINEID").Visible = False
            Me.GVPartType.Columns("sMNAME").Visible = False
            Me.GVPartType.Columns("sSYSPARTTYPE").Visible = False
            Me.GVPartType.Columns("sPARTID").Visible = False
        Catch ex As Exception

        End Try

        ADODBset.Close()

    End Sub

    ''' <summary>
    ''' Loads every machine group ordered by name into GridGroup. It then focuses the group of the
    ''' focused machine and sets the default-group check box from that machine's row.
    ''' </summary>
    Sub popGroups()
        'groups
        mySQL = ""
        Dim ADODBset As ADODB.Recordset = New ADODB.Recordset
        mySQL = "SELECT sSYSMACHINEGROUPS, sGROUPNAME as 'Machine Group', sDEFAULTGROUP "
        mySQL += "  FROM agMACHINEGROUPS   ORDER BY sGROUPNAME ASC "

        ADODBset.Open(mySQL, mydad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        Dim adapterG As OleDb.OleDbDataAdapter
        adapterG = New OleDb.OleDbDataAdapter(mySQL, mydad.myOleConnection)

        Dim dTable As New DataTable("Groups")
        adapterG.Fill(dTable)
        GridGroup.DataSource = dTable

        Try
            Me.GVGroup.Columns("sSYSMACHINEGROUPS").Visible = False
            Me.GVGroup.Columns("sDEFAULTGROUP").Visible = False
            ' Focuses and selects the group whose sSYSMACHINEGROUPS equals the focused machine's
            ' sGROUPID. With no focused machine the ToString throws, and the rest of this block is
            ' skipped.
            For cnt As Short = 0 To Me.GVGroup.RowCount - 1
                If Me.GVGroup.GetRowCellValue(cnt, "sSYSMACHINEGROUPS").ToString = Me.GVMachines.GetFocusedRowCellValue("sGROUPID").ToString Then
                    Me.GVGroup.FocusedRowHandle = cnt
                    Me.GVGroup.SelectRow(cnt)
                Else
                End If
            Next
        Catch ex As Exception

        End Try

        ADODBset.Close()

        ChkDefaultGroup.Checked = FixNullBool(Me.GVMachines.GetFocusedRowCellValue("sDEFAULTGROUP"))
        ' groupDefault may flag a group as default in the grid, so it runs after the grid is
        ' bound.
        groupDefault()

        ' With only one group, groupDefault has already made it the default, so the check box
        ' cannot be changed.
        If GVGroup.RowCount = 1 Then
            ChkDefaultGroup.Enabled = False
        Else
            ChkDefaultGroup.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Makes sure at least one row of GVGroup is flagged as default. The flag goes to row 0 when
    ''' there is just one group, or when there are several and none is flagged. With no groups
    ''' nothing changes.
    ''' </summary>
    Sub groupDefault()
        'when a group is created, need to check one has been made default
        Dim adapter As OleDb.OleDbDataAdapter
        Dim DefaultSet As Boolean = False
        'groups
        mySQL = ""
        Dim ADODBset As ADODB.Recordset = New ADODB.Recordset
        mySQL = "SELECT sSYSMACHINEGROUPS, sGROUPNAME as 'Machine Group', sDEFAULTGROUP "
        mySQL += "  FROM agMACHINEGROUPS   ORDER BY sGROUPNAME ASC "

        ADODBset.Open(mySQL, mydad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        adapter = New OleDb.OleDbDataAdapter(mySQL, mydad.myOleConnection)
        Dim dTable As New DataTable("Groups")
        adapter.Fill(dTable)

        Try
            If GVGroup.RowCount = 1 Then
                ' SetRowCellValue writes into the grid's bound DataTable. No database command is
                ' run in this method.
                GVGroup.SetRowCellValue(0, "sDEFAULTGROUP", True)
            ElseIf GVGroup.RowCount > 1 Then
                For cnt As Short = 0 To GVGroup.RowCount - 1
                    ' A null cell counts as not default.
                    If FixNullBool(GVGroup.GetRowCellValue(cnt, "sDEFAULTGROUP")) Then
                        DefaultSet = True
                    Else

                    End If
                Next
                If Not DefaultSet Then
                    ' Row 0 is whichever group the grid shows first, which is the first by name
                    ' unless the user has re-sorted it.
                    GVGroup.SetRowCellValue(0, "sDEFAULTGROUP", True)
                End If
            Else

            End If
        Catch ex As Exception

        End Try

        ADODBset.Close()

        ' Refreshed after any change above so the check box shows the focused machine's value.
        ChkDefaultGroup.Checked = FixNullBool(Me.GVMachines.GetFocusedRowCellValue("sDEFAULTGROUP"))
    End Sub


    ''' <summary>
    ''' Needs at least one group, then opens frmMachineGroupPopUp as a modal dialog in Machines
    ''' mode.
    ''' </summary>
    Private Sub BtnAddMac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddMac.Click
        If GVGroup.RowCount = 0 Then
            cMsgBoxOK("OK", "Please add a group first", "Machines", False, False)
            Exit Sub
        End If
        ' The popup gets this form's connection holder and a reference back to this form, so it
        ' can use the same connection and refer to this form.
        frmMachineGroupPopUp.mydad = Me.mydad
        frmMachineGroupPopUp.mymum = Me
        frmMachineGroupPopUp.ShowInTaskbar = False
        frmMachineGroupPopUp.Owner = Me

        ' frmstart runs before ShowDialog so the popup is set up before it appears.
        frmMachineGroupPopUp.frmstart("Machines")
        frmMachineGroupPopUp.ShowDialog()
    End Sub


    ''' <summary>
    ''' Saves the edited fields to the focused machine row. It then reloads the machine grid and
    ''' recomputes the group capacity total, even when the user cancels or the alert check fails.
    ''' </summary>
    Private Sub BtnAmendMac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAmendMac.Click
        Dim myOleDbCommand As OleDb.OleDbCommand
        ' A handle of -1 means no machine is focused, so there is nothing to update.
        If GVMachines.FocusedRowHandle = -1 Then
            Exit Sub
        End If
        'amend machine
        If cMsgBox("Ok", "Cancel", "Confirm Amendment?", "Confirmation", False, False) = 1 Then
            ' With alerts on, the alert limit must not be above the Monday capacity. Alert 120
            ' with Monday 100 is refused, and 100 with 100 is allowed. Both text boxes must hold
            ' whole numbers for this check.
            If CBool(Me.ChkUseAlert.EditValue) AndAlso System.Convert.ToInt64(Me.TxtALert.Text) > System.Convert.ToInt64(Me.txtMon.Text) Then
                cMsgBoxOK("Ok", "Please ensure that the alert level is set below the capacity.", "Capacity", False, False)
            Else
                MachineName = Me.TxtMachName.Text
                MachineID = Me.GVMachines.GetFocusedRowCellValue("sSYSMACHINES").ToString
                capCheck = CBool(Me.ChkIncludeCap.EditValue)
                alertCheck = CBool(Me.ChkUseAlert.EditValue)

                mySQL = "UPDATE agMACHINES "
                mySQL += "   SET sMNAME = ?"
                mySQL += ", sCAPACITY = ?"
                mySQL += ", sGROUPID = ?"
                mySQL += ", sWEEKCAPACITY = ?"
                mySQL += ", sALERTFLAG = ?"
                mySQL += ", sALERTLIMIT = ?"
                mySQL += ", CapMon = ?"
                mySQL += ", CapTue = ?"
                mySQL += ", CapWed = ?"
                mySQL += ", CapThur = ?"
                mySQL += ", CapFri = ?"

                ' Without weekend working, Saturday and Sunday are set to NULL in the SQL text
                ' itself and get no parameters.
                If Not Me.ChkWeekend.Checked Then
                    mySQL += ", CapSat = NULL "
                    mySQL += " , CapSun = NULL "
                Else
                    mySQL += ", CapSat = ?"
                    mySQL += ", CapSun = ?"
                End If
                mySQL += " , sUSEWEEKEND = ?"

                mySQL += " WHERE sSYSMACHINES = ?"
                ' OLE DB fills ? placeholders by position, not by name, so the parameters must be
                ' added in the same order as the ? marks in mySQL. That gives 13 parameters
                ' without the weekend and 15 with it.
                myOleDbCommand = New OleDb.OleDbCommand
                myOleDbCommand.CommandText = mySQL
                myOleDbCommand.Connection = mydad.myOleConnection
                myOleDbCommand.Parameters.AddWithValue("@sMNAME", MachineName & " ")
                myOleDbCommand.Parameters.AddWithValue("@sCAPACITY", CStr(capCheck) & " ")
                myOleDbCommand.Parameters.AddWithValue("@sGROUPID", Me.GVGroup.GetFocusedRowCellValue("sSYSMACHINEGROUPS").ToString & " ")
                myOleDbCommand.Parameters.AddWithValue("@sWEEKCAPACITY", Me.TxtCapacity.Text & " ")
                myOleDbCommand.Parameters.AddWithValue("@sALERTFLAG", CStr(alertCheck) & " ")
                myOleDbCommand.Parameters.AddWithValue("@sALERTLIMIT", Me.TxtALert.Text & " ")
                myOleDbCommand.Parameters.AddWithValue("@CapMon", txtMon.Text & " ")
                myOleDbCommand.Parameters.AddWithValue("@CapTue", TxtTue.Text & " ")
                myOleDbCommand.Parameters.AddWithValue("@CapWed", txtWed.Text & " ")
                myOleDbCommand.Parameters.AddWithValue("@CapThur", txtThur.Text & " ")
                myOleDbCommand.Parameters.AddWithValue("@CapFri", TxtFri.Text & " ")
                If Me.ChkWeekend.Checked Then
                    myOleDbCommand.Parameters.AddWithValue("@CapSat", TxtSat.Text & " ")
                    myOleDbCommand.Parameters.AddWithValue("@CapSun", TxtSun.Text)
                End If
                ' Booleans are stored as their string form, True or False.
                myOleDbCommand.Parameters.AddWithValue("@sUSEWEEKEND", CStr(Me.ChkWeekend.Checked))
                myOleDbCommand.Parameters.AddWithValue("@sSYSMACHINES", MachineID.ToString)
                myOleDbCommand.ExecuteScalar()
            End If
        End If

        Call PopMachines()
        Call updateGroupCapacity()

    End Sub

    ''' <summary>
    ''' Writes the display-type combo text to the focused group's sDISPLAYTYPE. Parameters are added
    ''' in the order of the two ? marks, and any failure is ignored.
    ''' </summary>
    Private Sub updateGroupDispType()
        Dim myOleDbCommand1 As OleDb.OleDbCommand
        myOleDbCommand1 = New OleDb.OleDbCommand
        Dim sSQL3 As String = "UPDATE agMACHINEGROUPS "
        sSQL3 = sSQL3 & "   SET sDISPLAYTYPE = ? where sSYSMACHINEGROUPS = ?"
        myOleDbCommand1.Parameters.AddWithValue("@sDISPLAYTYPE", Me.cbDispType.Text)
        myOleDbCommand1.Parameters.AddWithValue("@sSYSMACHINEGROUPS", Me.GVGroup.GetRowCellValue(Me.GVGroup.FocusedRowHandle, "sSYSMACHINEGROUPS").ToString)
        myOleDbCommand1.Connection = mydad.myOleConnection
        myOleDbCommand1.CommandText = sSQL3
        Try
            myOleDbCommand1.ExecuteScalar()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Recomputes the focused group's sCAPACITYTOTAL. It sums sweekcapacity over the group's
    ''' machines whose sCapacity is the text true, so machines of 100 and 250 give 350.
    ''' </summary>
    Private Sub updateGroupCapacity()
        Dim myOleDbCommand1 As OleDb.OleDbCommand
        myOleDbCommand1 = New OleDb.OleDbCommand
        Dim groupTotal As Integer
        Dim sSQL2 As String = "select sum (sweekcapacity) from agMachines where sgroupid = ? "
        myOleDbCommand1.Parameters.AddWithValue("@sgroupid", Me.GVGroup.GetRowCellValue(Me.GVGroup.FocusedRowHandle, "sSYSMACHINEGROUPS").ToString)
        sSQL2 = sSQL2 + "and sCapacity = 'true'"
        myOleDbCommand1.Connection = mydad.myOleConnection
        myOleDbCommand1.CommandText = sSQL2
        Try
            ' When no machine matches, SUM returns NULL, the conversion to Integer throws, and
            ' groupTotal stays 0, so 0 is written.
            groupTotal = myOleDbCommand1.ExecuteScalar
        Catch ex As Exception

        End Try

        Dim myOleDbCommand2 As OleDb.OleDbCommand
        myOleDbCommand2 = New OleDb.OleDbCommand
        Dim sSQL3 As String = "UPDATE agMACHINEGROUPS "
        ' The total goes into the SQL as a quoted literal, and only the group id is a ? parameter.
        sSQL3 = sSQL3 & "   SET sCAPACITYTOTAL = '" & groupTotal.ToString & "' where sSYSMACHINEGROUPS = ?"
        myOleDbCommand2.Parameters.AddWithValue("@sSYSMACHINEGROUPS", Me.GVGroup.GetRowCellValue(Me.GVGroup.FocusedRowHandle, "sSYSMACHINEGROUPS").ToString)
        myOleDbCommand2.Connection = mydad.myOleConnection
        myOleDbCommand2.CommandText = sSQL3
        Try
            myOleDbCommand2.ExecuteScalar()
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' After a Yes, deletes the focused machine row and its product and part type links, then
    ''' reloads the machine grid.
    ''' </summary>
    Private Sub BtnRemoveMac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveMac.Click
        'delete this machine and all product/part types associated with it
        Dim myOleDbCommand As OleDb.OleDbCommand

        Dim answer As Long = cMsgBox("Yes", "No", "Delete this machine and all product/part types associated with it?", "Please Confirm", False, False)
        'If response yes
        If answer = 1 Then
            If GVMachines.RowCount = 0 Then
            Else
                MachineID = Me.GVMachines.GetFocusedRowCellValue("sSYSMACHINES").ToString
                ' Machines with ids below 10 cannot be removed.
                If MachineID < 10 Then
                    cMsgBoxOK("Ok", " Unable to remove machine. Restrictions Apply", "Schelling 1, 2, 3", False, False)
                Else
                    mySQL = "DELETE FROM agMACHINES "
                    mySQL += " WHERE sSYSMACHINES = " & "'" & MachineID.ToString + "'"
                    myOleDbCommand = New OleDb.OleDbCommand
                    myOleDbCommand.CommandText = mySQL
                    myOleDbCommand.Connection = mydad.myOleConnection
                    myOleDbCommand.ExecuteScalar()
                    ' One command object is reused, and only its text changes for the two
                    ' link-table deletes.
                    mySQL = "DELETE FROM agMACHINEPRODUCTTYPES WHERE sMACHINEID=" & MachineID.ToString
                    myOleDbCommand.CommandText = mySQL
                    myOleDbCommand.ExecuteScalar()
                    mySQL = "DELETE FROM agMACHINEPARTTYPES WHERE sMACHINEID=" & MachineID.ToString
                    myOleDbCommand.CommandText = mySQL
                    myOleDbCommand.ExecuteScalar()
                End If
            End If

            ' Runs after any Yes answer, including when nothing was deleted.
            Call PopMachines()
        End If

    End Sub

End Class
