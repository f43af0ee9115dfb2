' Manages the downtime/uptime records, product and part types and machine groups for the machine
' selected in GVMachines, writing to the agMACHINEDOWNTIME, agMACHINEPRODUCTTYPES,
' agMACHINEPARTTYPES and agMACHINEGROUPS tables through the OleDb connection held by mydad. Moving
' focus in the machine grid loads that machine's settings and lists, and moving focus in the
' downtime grid copies the row into the date, time, reason and type editors. The new, edit and
' remove handlers then read those editors back. Handlers share form-level fields such as
' MachineID, MachDownTimeID, DTStart, DTEnd, Reason and mySQL. Each write is followed by a reload
' (PopDownTime, PopProds, PopParts or popGroups) so the grids show the database state.
Imports DevExpress.XtraGrid.Views.Grid
Partial Public Class frmMachineManagement
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub BtnNewDT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNewDT.Click
        ' The new record's key is taken from GetNewSeed before any validation, and the INSERT
        ' writes it into sSYSDOWNTIME.
        MachDownTimeID = s3GBCode.GetNewSeed(mydad).ToString

        DTStart = DTStartDate.DateTime
        DTEnd = DTEndDate.DateTime
        DTWdayStart = Date.FromOADate(1 / 1 / 1900)
        DTWdayEnd = Date.FromOADate(1 / 1 / 1900)

        ' "-select-" is the combo's placeholder, so nothing is saved until Uptime or Downtime is
        ' chosen.
        If UpDowntimeCombo.EditValue = "-select-" Then
            s3GBCode.cMsgBoxOK("Ok", "Please select a type", "Updown / Downtime", False, False)
            Exit Sub
        End If

        'Server side returns without the proper time so forcing it back in
        DTStart = DTStart.AddHours(-DTStart.Hour)
        DTStart = DTStart.AddMinutes(-DTStart.Minute)
        DTStart = DTStart.AddSeconds(-DTStart.Second)

        DTStart = DTStart.AddHours(DTStartTime.Time.Hour)
        DTStart = DTStart.AddMinutes(DTStartTime.Time.Minute)
        DTStart = DTStart.AddSeconds(DTStartTime.Time.Second)

        'Server side returns without the proper time so forcing it back in
        DTEnd = DTEnd.AddHours(-DTEnd.Hour)
        DTEnd = DTEnd.AddMinutes(-DTEnd.Minute)
        DTEnd = DTEnd.AddSeconds(-DTEnd.Second)

        DTEnd = DTEnd.AddHours(DTEndTime.Time.Hour)
        DTEnd = DTEnd.AddMinutes(DTEndTime.Time.Minute)
        DTEnd = DTEnd.AddSeconds(DTEndTime.Time.Second)

        'Server side returns without the proper time so forcing it back in
        DTWdayStart = DTWdayStart.AddHours(-DTWdayStart.Hour)
        DTWdayStart = DTWdayStart.AddMinutes(-DTWdayStart.Minute)
        DTWdayStart = DTWdayStart.AddSeconds(-DTWdayStart.Second)

        DTWdayStart = DTWdayStart.AddHours(DTStartTime.Time.Hour)
        DTWdayStart = DTWdayStart.AddMinutes(DTStartTime.Time.Minute)
        DTWdayStart = DTWdayStart.AddSeconds(DTStartTime.Time.Second)

        'Server side returns without the proper time so forcing it back in
        DTWdayEnd = DTWdayEnd.AddHours(-DTWdayEnd.Hour)
        DTWdayEnd = DTWdayEnd.AddMinutes(-DTWdayEnd.Minute)
        DTWdayEnd = DTWdayEnd.AddSeconds(-DTWdayEnd.Second)

        DTWdayEnd = DTWdayEnd.AddHours(DTEndTime.Time.Hour)
        DTWdayEnd = DTWdayEnd.AddMinutes(DTEndTime.Time.Minute)
        DTWdayEnd = DTWdayEnd.AddSeconds(DTEndTime.Time.Second)

        ' Only a start strictly later than the end is rejected, so equal start and end values are
        ' accepted.
        If DTStart > DTEnd Then
            s3GBCode.cMsgBoxOK("Ok", "The Start and End parameters do not comply" + Environment.NewLine + "Please alter either value", "Start and End Error", False, False)
            Exit Sub
        End If

        Reason = TxtDTReason.Text
        MachineID = (GVMachines.GetFocusedRowCellValue("sSYSMACHINES")).ToString

        mySQL = "INSERT INTO agMACHINEDOWNTIME ( sSTARTDATE, sENDDATE ,sREASON , sMACHINEID, sSYSDOWNTIME, sTYPE , sDAYSTART, sDAYEND )"
        ' Dates are written as MM/dd/yyyy HH:mm:ss text with the invariant culture, so the string
        ' does not depend on the PC's regional settings. For example, 5:45 pm is written as
        ' 17:45:00.
        mySQL = mySQL + "   VALUES ('" + DTStart.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
        mySQL = mySQL + "','" + DTEnd.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
        ' The reason is the only value passed as a parameter. OleDb binds "?" placeholders by
        ' position, so this single placeholder takes the one value added below.
        mySQL = mySQL + "',?"
        mySQL = mySQL + ",'" + CStr(MachineID)
        mySQL = mySQL + "','" + CStr(MachDownTimeID)

        ' The combo text is stored as a short code: Uptime becomes UP and Downtime becomes DOWN.
        ' GVDownTime_FocusedRowChanged maps these codes back.
        If UpDowntimeCombo.EditValue = "Uptime" Then
            mySQL = mySQL + "','UP"
        ElseIf UpDowntimeCombo.EditValue = "Downtime" Then
            mySQL = mySQL + "','DOWN"
        End If

        ' sDAYSTART and sDAYEND store only the time of day from DTDayStart and DTDayEnd, placed
        ' after a constant date prefix written by the format string.
        mySQL = mySQL + "','" + Format(DTDayStart.Time, "01/01/1990 HH:mm:ss")
        mySQL = mySQL + "','" + Format(DTDayEnd.Time, "01/01/1990 HH:mm:ss")
        mySQL = mySQL + "')"

        Dim myCMD As New OleDb.OleDbCommand
        myCMD.CommandText = mySQL
        myCMD.Connection = mydad.myOleConnection
        myCMD.Parameters.AddWithValue("?", Reason)
        Try
            ' If the insert fails, the user is shown a message and the grid is reloaded anyway.
            myCMD.ExecuteScalar()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "The downtime record could not be saved." + Environment.NewLine + ex.Message, "Updown / Downtime", False, False)
        End Try
        ' Runs whether or not the insert succeeded, so the grid always reflects what is actually
        ' stored.
        PopDownTime()

    End Sub

    Private Sub GVMachines_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GVMachines.FocusedRowChanged

        ' Negative row handles are not data rows, so settings are loaded only when a real machine
        ' row has focus.
        If GVMachines.FocusedRowHandle > -1 And GVMachines.RowCount > 0 Then
            TxtMachName.Text = s3GBCode.FixNull((GVMachines.GetFocusedRowCellValue("Machine Name")).ToString)
            ChkIncludeCap.Checked = s3GBCode.FixNullBool(GVMachines.GetFocusedRowCellValue("sCAPACITY"))
            ChkUseAlert.Checked = s3GBCode.FixNullBool(GVMachines.GetFocusedRowCellValue("sALERTFLAG"))

            ' Products and parts are reloaded for the machine's sSYSMACHINES key, converted to
            ' Long for the two loaders.
            PopProds(CLng((GVMachines.GetFocusedRowCellValue("sSYSMACHINES")).ToString))
            PopParts(CLng((GVMachines.GetFocusedRowCellValue("sSYSMACHINES")).ToString))
            ChkDefaultGroup.Checked = s3GBCode.FixNullBool(GVMachines.GetFocusedRowCellValue("sDEFAULTGROUP"))
            GroupControl2.Text = "Settings for: " + s3GBCode.FixNull((GVMachines.GetFocusedRowCellValue("Machine Name")).ToString)
            TxtCapacity.Text = s3GBCode.FixNull((GVMachines.GetFocusedRowCellValue("sWEEKCAPACITY")).ToString)
            TxtALert.Text = s3GBCode.FixNullInt((GVMachines.GetFocusedRowCellValue("sALERTLIMIT")).ToString)

            txtMon.Text = s3GBCode.FixNull((GVMachines.GetFocusedRowCellValue("CapMon")).ToString)
            TxtTue.Text = s3GBCode.FixNull((GVMachines.GetFocusedRowCellValue("CapTue")).ToString)
            txtWed.Text = s3GBCode.FixNull((GVMachines.GetFocusedRowCellValue("CapWed")).ToString)
            txtThur.Text = s3GBCode.FixNull((GVMachines.GetFocusedRowCellValue("CapThur")).ToString)
            TxtFri.Text = s3GBCode.FixNull((GVMachines.GetFocusedRowCellValue("CapFri")).ToString)

            ChkWeekend.Checked = s3GBCode.FixNullBool(GVMachines.GetFocusedRowCellValue("sUSEWEEKEND"))

            ' Machines without weekend use show "N/A" in locked Saturday and Sunday boxes, so
            ' those capacities cannot be entered. Otherwise the stored CapSat and CapSun values
            ' are shown and the boxes can be edited.
            If Not s3GBCode.FixNullBool(GVMachines.GetFocusedRowCellValue("sUSEWEEKEND")) Then
                TxtSat.Text = "N/A"
                TxtSun.Text = "N/A"
                TxtSat.Enabled = False
                TxtSun.Enabled = False
            Else
                TxtSat.Text = s3GBCode.FixNull((GVMachines.GetFocusedRowCellValue("CapSat")).ToString)
                TxtSun.Text = s3GBCode.FixNull((GVMachines.GetFocusedRowCellValue("CapSun")).ToString)
                TxtSat.Enabled = True
                TxtSun.Enabled = True

            End If

            XtraTabPage2.Text = "Downtime for " + Trim(s3GBCode.FixNull((GVMachines.GetFocusedRowCellValue("Machine Name")).ToString))
            XtraTabPage3.Text = "Daily Capacity for " + Trim(s3GBCode.FixNull((GVMachines.GetFocusedRowCellValue("Machine Name")).ToString))

            ' Any exception from popGroups is discarded, so WeekCap still runs for the newly
            ' focused machine.
            Try
                popGroups()
            Catch ex As Exception
            End Try
            WeekCap()

        End If

    End Sub

    Private Sub BtnEditDT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditDT.Click

        ' Stops when the downtime grid has no focused row, since there is no key to update.
        If GVDownTime.GetFocusedRowCellValue("sSYSDOWNTIME") Is Nothing Then
            Exit Sub
        End If
        MachDownTimeID = CInt((GVDownTime.GetFocusedRowCellValue("sSYSDOWNTIME")).ToString)
        DTStart = DTStartDate.DateTime
        DTEnd = DTEndDate.DateTime

        'Server side returns without the proper time so forcing it back in
        DTStart = DTStart.AddHours(-DTStart.Hour)
        DTStart = DTStart.AddMinutes(-DTStart.Minute)
        DTStart = DTStart.AddSeconds(-DTStart.Second)

        DTStart = DTStart.AddHours(DTStartTime.Time.Hour)
        DTStart = DTStart.AddMinutes(DTStartTime.Time.Minute)
        DTStart = DTStart.AddSeconds(DTStartTime.Time.Second)

        'Server side returns without the proper time so forcing it back in
        DTEnd = DTEnd.AddHours(-DTEnd.Hour)
        DTEnd = DTEnd.AddMinutes(-DTEnd.Minute)
        DTEnd = DTEnd.AddSeconds(-DTEnd.Second)

        DTEnd = DTEnd.AddHours(DTEndTime.Time.Hour)
        DTEnd = DTEnd.AddMinutes(DTEndTime.Time.Minute)
        DTEnd = DTEnd.AddSeconds(DTEndTime.Time.Second)

        If DTStart > DTEnd Then
            s3GBCode.cMsgBoxOK("Ok", "The Start and End parameters do not comply" + Environment.NewLine + "Please alter either value", "Start and End Error", False, False)
            Exit Sub
        End If


        Reason = TxtDTReason.Text
        MachineID = (GVMachines.GetFocusedRowCellValue("sSYSMACHINES")).ToString

        mySQL = "UPDATE agMACHINEDOWNTIME "
        ' The UPDATE uses the same invariant date format and the same single positional reason
        ' parameter as the INSERT in BtnNewDT_Click.
        mySQL = mySQL + "   SET sSTARTDATE = '" + DTStart.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
        mySQL = mySQL + "' , sENDDATE = '" + DTEnd.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
        mySQL = mySQL + "' , sREASON = ?"

        ' sTYPE is changed only when the combo holds Downtime or Uptime. Any other value leaves
        ' the stored type as it was.
        If UpDowntimeCombo.EditValue = "Downtime" Then
            mySQL = mySQL + " , sTYPE = 'DOWN'"
        ElseIf UpDowntimeCombo.EditValue = "Uptime" Then
            mySQL = mySQL + " , sTYPE = 'UP'"
        End If
        mySQL = mySQL + ", sDAYSTART = '" + Format(DTDayStart.Time, "01/01/1990 HH:mm:ss")
        mySQL = mySQL + "', sDAYEND ='" + Format(DTDayEnd.Time, "01/01/1990 HH:mm:ss")
        ' The row is matched on the key read from the focused downtime row, not on the machine.
        mySQL = mySQL + "' WHERE sSYSDOWNTIME = '"
        mySQL = mySQL + MachDownTimeID.ToString + "'"

        Dim myCMD As New OleDb.OleDbCommand

        myCMD.CommandText = mySQL
        myCMD.Connection = mydad.myOleConnection
        myCMD.Parameters.AddWithValue("?", Reason)

        myCMD.ExecuteScalar()
        PopDownTime()


    End Sub

    Private Sub BtnRemoveDT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveDT.Click

        ' An empty grid ends the handler without asking for confirmation.
        If GVDownTime.RowCount = 0 Then
            Exit Sub
        End If

        ' A return of 1 means the first button ("Ok") was pressed.
        If s3GBCode.cMsgBox("Ok", "Cancel", "Confirm Delete?", "Confirmation", False, False) = 1 Then

            MachDownTimeID = CInt((GVDownTime.GetFocusedRowCellValue("sSYSDOWNTIME")).ToString)

            mySQL = "DELETE FROM agMACHINEDOWNTIME "
            mySQL = mySQL + " WHERE sSYSDOWNTIME = '" + MachDownTimeID.ToString + "'"

            Dim myCMD As New OleDb.OleDbCommand
            myCMD.CommandText = mySQL
            myCMD.Connection = mydad.myOleConnection
            myCMD.ExecuteScalar()

        End If
        ' Reloads the grid even when the user cancels.
        PopDownTime()
    End Sub

    Private Sub GVDownTime_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GVDownTime.FocusedRowChanged

        ' Copies the focused downtime row into the editors that the new and edit handlers read
        ' back. The "Tag" column feeds the reason box. Any conversion error, for example from an
        ' empty cell, is discarded, which can leave the editors only partly updated.
        Try
            TxtDTReason.Text = (GVDownTime.GetFocusedRowCellValue("Tag")).ToString

            DTStartDate.DateTime = Convert.ToDateTime(GVDownTime.GetFocusedRowCellValue("Start".ToString))
            DTEndDate.DateTime = Convert.ToDateTime(GVDownTime.GetFocusedRowCellValue("End".ToString))

            ' The date and time editors are both loaded from the same Start and End values. The
            ' save handlers then join the date part of one editor with the time part of the other.
            DTStartTime.Time = Convert.ToDateTime(GVDownTime.GetFocusedRowCellValue("Start".ToString))
            DTEndTime.Time = Convert.ToDateTime(GVDownTime.GetFocusedRowCellValue("End".ToString))

            DTDayStart.Time = Convert.ToDateTime(GVDownTime.GetFocusedRowCellValue("sDAYSTART".ToString))
            DTDayEnd.Time = Convert.ToDateTime(GVDownTime.GetFocusedRowCellValue("sDAYEND".ToString))

            If (GVDownTime.GetFocusedRowCellValue("sTYPE")) = "DOWN" Then
                UpDowntimeCombo.SelectedItem = "Downtime"
            ElseIf (GVDownTime.GetFocusedRowCellValue("sTYPE")) = "UP" Then
                UpDowntimeCombo.SelectedItem = "Uptime"
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Product types belong to a machine, so a machine row must exist before the popup opens.
    ''' </summary>
    Private Sub BtnAddProd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddProd.Click
        If GVMachines.RowCount = 0 Then
            s3GBCode.cMsgBoxOK("OK", "Please add a Machine first", "Product types", False, False)
            Exit Sub
        End If

        MachineID = (GVMachines.GetFocusedRowCellValue("sSYSMACHINES")).ToString
        ' A new popup instance is created for each click. It gets the data holder (mydad) and this
        ' form (mymum), and formstart is called with "PRODUCT" and the machine key before the
        ' modal ShowDialog.
        Dim myPasser As New frmMachinesPopUp

        myPasser.ShowInTaskbar = False

        myPasser.mydad = mydad
        myPasser.mymum = Me
        myPasser.Owner = Me
        myPasser.Text = "Add Product Types"
        myPasser.formstart("PRODUCT", MachineID)
        myPasser.ShowDialog()

    End Sub

    Private Sub BtnAddPart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddPart.Click

        ' Part types require at least one product type row for the current machine.
        If GVProdType.RowCount = 0 Then
            s3GBCode.cMsgBoxOK("OK", "Please add a product type first", "Part types", False, False)
            Exit Sub
        End If

        Dim myPasser As New frmMachinesPopUp
        MachineID = (GVMachines.GetFocusedRowCellValue("sSYSMACHINES")).ToString
        myPasser.Text = "Add Part Types"
        myPasser.ShowInTaskbar = False
        myPasser.mydad = mydad
        myPasser.mymum = Me
        myPasser.Owner = Me
        ' Uses the same popup class as BtnAddProd_Click, started in "PART" mode for the focused
        ' machine.
        myPasser.formstart("PART", MachineID)
        myPasser.ShowDialog()

    End Sub

    Private Sub BtnRemoveProd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveProd.Click

        ' Confirmation is asked before the empty-grid check, so the prompt appears even when there
        ' is nothing to delete.
        If s3GBCode.cMsgBox("Ok", "Cancel", "Confirm Delete?", "Confirmation", False, False) = 1 Then

            If GVProdType.RowCount = 0 Then
                Exit Sub
            End If


            mySQL = "DELETE FROM agMACHINEPRODUCTTYPES "
            mySQL = mySQL + " WHERE sSYSPRODUCTTYPE = ?"
            Dim myCMD As New OleDb.OleDbCommand
            myCMD.CommandText = mySQL
            myCMD.Connection = mydad.myOleConnection
            ' The key is bound as a positional parameter from the focused product type row.
            myCMD.Parameters.AddWithValue("?", (GVProdType.GetFocusedRowCellValue("sSYSPRODUCTTYPE")).ToString)
            myCMD.ExecuteScalar()

            ' Reloads product types for the machine that still has focus in GVMachines.
            PopProds(CLng((GVMachines.GetFocusedRowCellValue("sSYSMACHINES")).ToString))
        End If

    End Sub

    Private Sub BtnRemovePart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemovePart.Click

        If s3GBCode.cMsgBox("Ok", "Cancel", "Confirm Delete?", "Confirmation", False, False) = 1 Then
            If GVPartType.RowCount = 0 Then
                Exit Sub
            End If

            mySQL = " DELETE FROM agMACHINEPARTTYPES "
            mySQL = mySQL + " WHERE sSYSPARTTYPE = ?"
            Dim myCMD As New OleDb.OleDbCommand
            myCMD.CommandText = mySQL
            myCMD.Connection = mydad.myOleConnection
            myCMD.Parameters.AddWithValue("?", (GVPartType.GetFocusedRowCellValue("sSYSPARTTYPE")).ToString)
            myCMD.ExecuteScalar()

            ' Reloads part types for the focused machine after the delete.
            PopParts(CLng((GVMachines.GetFocusedRowCellValue("sSYSMACHINES")).ToString))
        End If

    End Sub

    Private Sub BtnAddGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddGroup.Click

        ' Uses the default instance from My.Forms, so the same group popup object is reused on
        ' every click, unlike the new frmMachinesPopUp created by the product and part handlers.
        My.Forms.frmMachineGroupPopUp.mydad = mydad
        My.Forms.frmMachineGroupPopUp.mymum = Me
        My.Forms.frmMachineGroupPopUp.Owner = Me
        My.Forms.frmMachineGroupPopUp.ShowInTaskbar = False
        My.Forms.frmMachineGroupPopUp.frmstart("Groups")
        My.Forms.frmMachineGroupPopUp.ShowDialog()

    End Sub

    Private Sub BtnRemoveGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveGroup.Click

        ' A return of 2 means the second button ("Cancel") was pressed, which abandons the
        ' removal.
        If s3GBCode.cMsgBox("Continue", "Cancel", "Removing an active group has potential to cause errors." + Environment.NewLine + "Are you sure you want to continue?", "Groups", True, False) = 2 Then
            Exit Sub
        End If

        If GVGroup.RowCount <> 0 Then

            ' Counts the machines still assigned to the focused group. A non-zero count blocks the
            ' delete.
            mySQL = " select count(*) as cnt from  agMACHINEs "
            mySQL = mySQL + " WHERE sGROUPID  = ?"

            Dim myCMD As New OleDb.OleDbCommand
            myCMD.CommandText = mySQL
            myCMD.Connection = mydad.myOleConnection
            myCMD.Parameters.AddWithValue("?", (GVGroup.GetFocusedRowCellValue("sSYSMACHINEGROUPS")).ToString)
            ' ExecuteScalar returns the count as an Object, which is converted implicitly to Long
            ' here.
            Dim I As Long = myCMD.ExecuteScalar


            If I > 0 Then
                s3GBCode.cMsgBoxOK("OK", "The group cannot be deleted as it still contains machines." + Environment.NewLine + "Assign Machines to another group.", "Groups", False, False)
            ElseIf GVGroup.RowCount <= 1 Then
                s3GBCode.cMsgBoxOK("OK", "Deleting the last group will cause issues throughout the system." + Environment.NewLine + "Please contact support.", "Groups", False, False)
            Else
                mySQL = "DELETE FROM agMACHINEGROUPS "
                mySQL = mySQL + " WHERE sSYSMACHINEGROUPS = ?"
                Dim myCMD2 As New OleDb.OleDbCommand

                myCMD2.CommandText = mySQL
                myCMD2.Connection = mydad.myOleConnection
                myCMD2.Parameters.AddWithValue("?", (GVGroup.GetFocusedRowCellValue("sSYSMACHINEGROUPS")).ToString)
                myCMD2.ExecuteScalar()
            End If

        End If

        ' Reloads the group list on every path, including when the delete was refused.
        popGroups()
    End Sub

    Private Sub GVGroup_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GVGroup.FocusedRowChanged
        ' Each focus change in the group grid calls refreshgroup for the newly focused group.
        refreshgroup()
    End Sub

End Class
