' Maintains the time and attendance settings of the HR maintenance form and wires hover help onto
' every control. Single-value settings are stored as rows of agHRMAINT keyed by sTYPE, each passed
' to CheckMaintenanceType before being updated. The years-of-service and retirement alerts are
' kept only in a list and a grid until Save deletes their rows and inserts one per entry. The
' staff grid reloads through PopTandDSignStaff, which appends the shared sTandDWhere string that
' bttnFilter_Click builds and then clears. Handlers share the form-level myExec command,
' mySQLString, the iAloop counter and the blnLookupChanging flag.
Partial Public Class frmHRMaintenance
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Time And Attendance"

    Private Sub bttnSaveTandD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnSaveTandD.Click
        Try
            Dim ADORecordSet As New ADODB.Recordset

            ' Every setting name goes through CheckMaintenanceType before any UPDATE for it runs,
            ' because an UPDATE on its own only changes rows that already exist with that sTYPE.
            CheckMaintenanceType("Bradford Limit")
            CheckMaintenanceType("Time Scale")
            CheckMaintenanceType("Days Absent Limit")
            CheckMaintenanceType("Update Time")
            CheckMaintenanceType("Sign Period")
            CheckMaintenanceType("Auto Sign Out")
            CheckMaintenanceType("Probation Alert")
            CheckMaintenanceType("Max Away Time")


            ' Time Scale is the only setting written as a quoted string, with single quotes
            ' doubled; a blank combo leaves the stored value unchanged.
            If comboScale.EditValue <> "" Then
                mySQLString = "UPDATE agHRMAINT SET vVALUE='" & Replace(CStr(comboScale.EditValue), "'", "''") & "' WHERE sTYPE='Time Scale'"
                myExec.CommandText = mySQLString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
            End If

            ' Numeric settings are written unquoted and only when the text is non-blank and passes
            ' IsNumeric; for example "12" gives vVALUE=12, while "" or "abc" skips the UPDATE and
            ' keeps the old value.
            If s3GBCode.FixNull(txtBradford.Text) <> "" AndAlso IsNumeric(txtBradford.Text) Then
                mySQLString = "UPDATE agHRMAINT SET vVALUE=" & txtBradford.Text & " WHERE sTYPE='Bradford Limit'"
                myExec.CommandText = mySQLString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
            End If

            If s3GBCode.FixNull(txtAbsent.Text) <> "" AndAlso IsNumeric(txtAbsent.Text) Then
                mySQLString = "UPDATE agHRMAINT SET  vVALUE=" & txtAbsent.Text & " WHERE sTYPE='Days Absent Limit'"
                myExec.CommandText = mySQLString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
            End If

            ' txtSignIn is written to the 'Auto Sign Out' row and txtSignInPeriod to 'Sign
            ' Period', under the same blank and numeric check as above.
            If txtSignIn.Text <> "" AndAlso IsNumeric(txtSignIn.Text) Then
                mySQLString = "UPDATE agHRMAINT SET vVALUE=" & txtSignIn.Text & " WHERE sTYPE='Auto Sign Out'"
                myExec.CommandText = mySQLString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
            End If

            If txtSignInPeriod.Text <> "" AndAlso IsNumeric(txtSignInPeriod.Text) Then
                mySQLString = "UPDATE agHRMAINT SET vVALUE=" & txtSignInPeriod.Text.ToString & " WHERE sTYPE='Sign Period'"
                myExec.CommandText = mySQLString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
            End If

            If txtAwayMax.Text <> "" AndAlso IsNumeric(txtAwayMax.Text) Then
                mySQLString = "UPDATE agHRMAINT SET vVALUE=" & txtAwayMax.Text.ToString & " WHERE sTYPE='Max Away Time'"
                myExec.CommandText = mySQLString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
            End If

            If txtProbation.Text <> "" AndAlso IsNumeric(txtProbation.Text) Then
                mySQLString = "UPDATE agHRMAINT SET vVALUE=" & txtProbation.Text.ToString & " WHERE sTYPE='Probation Alert'"
                myExec.CommandText = mySQLString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
            End If

            ' An unchecked birthday box removes the setting entirely, while a checked box makes
            ' sure the row exists and then updates it.
            If chkBirthday.Checked = True Then
                ' When the box is checked but the days text is blank or non-numeric, nothing runs,
                ' so any existing Birthday Alert row keeps its old value.
                If txtBirthdayDays.Text <> "" AndAlso IsNumeric(txtBirthdayDays.Text) Then
                    CheckMaintenanceType("Birthday Alert")
                    mySQLString = "UPDATE agHRMAINT SET vVALUE = " & txtBirthdayDays.Text.ToString & " WHERE sTYPE='Birthday Alert'"
                    myExec.CommandText = mySQLString
                    myExec.Connection = myDad.myOleConnection
                    myExec.ExecuteNonQuery()
                End If
            Else
                mySQLString = "DELETE FROM agHRMAINT WHERE sTYPE='Birthday Alert'"
                myExec.CommandText = mySQLString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
            End If


            ' Update Time is always written as a 24-hour text value, so 2:05 PM is stored as
            ' '14:05:00'; if EditValue cannot convert, CDate throws and the Catch reports the
            ' error after the earlier statements have already run.
            mySQLString = "UPDATE agHRMAINT SET vVALUE ='" & Format(CDate(timeeditUpdate.EditValue), "HH:mm:ss") & "' WHERE sTYPE='Update Time'"
            myExec.CommandText = mySQLString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()

            ' Years Service Alert is a multi-row setting: all its rows are deleted, then one row
            ' per list item is inserted, so the list fully replaces the stored set and an empty
            ' list leaves no rows.
            mySQLString = "DELETE FROM agHRMAINT WHERE sTYPE='Years Service Alert'"
            myExec.CommandText = mySQLString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()

            For iAloop = 0 To listYears.Items.Count - 1
                ' Each inserted row takes a fresh key from GetNewSeed, and the list item goes into
                ' vVALUE unquoted.
                mySQLString = "INSERT INTO agHRMAINT (SYSHRMAINT, sTYPE, vVALUE) VALUES (" & GetNewSeed(myDad).ToString & ",'Years Service Alert'," & listYears.Items.Item(iAloop).ToString & ")"
                myExec.CommandText = mySQLString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
            Next

            mySQLString = "DELETE FROM agHRMAINT WHERE sTYPE='Retirement Alert'"
            myExec.CommandText = mySQLString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()

            ' Retirement alerts are stored as total months, Years * 12 + Months, so a row of 2
            ' years and 3 months inserts 27.
            For iAloop = 0 To gridviewRetire.RowCount - 1
                mySQLString = "INSERT INTO agHRMAINT (SYSHRMAINT, sTYPE, vVALUE) VALUES (" & GetNewSeed(myDad).ToString & ",'Retirement Alert'," & _
                (CInt(gridviewRetire.GetDataRow(iAloop)("Years")) * 12 + gridviewRetire.GetDataRow(iAloop)("Months")).ToString & ")"
                myExec.CommandText = mySQLString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
            Next

            ' Reached only if every statement succeeded; no transaction is opened here, so a
            ' failure midway leaves earlier statements applied.
            cMsgBoxOK("OK", "Details Saved Successfully", "Time And Attendance", False, False)

        Catch ex As Exception
            cMsgBoxOK("OK", "There Was An Error Saving The Time And Attendance Info", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Clears and refills myStaffSignTable, which both feeds the staff grid and is searched by the
    ''' name/ID lookup handlers. sTandDWhere is appended directly after the ENABLED test, so it must
    ''' be empty or start with " AND". The inner join to departments drops staff without a matching
    ''' department, while the left join to groups keeps staff with no group, whose Group is blank.
    ''' </summary>
    Private Sub PopTandDSignStaff()
        Try
            Dim myStaffAdapter As OleDb.OleDbDataAdapter

            myStaffSignTable.Clear()

            mySQLString = "SELECT s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS Name, s3STAFF.STAFFID AS [Staff ID], agHRSIGNGROUPS.sNAME AS [Group], " & _
                        "s3STAFF.DIVISION AS Division, s3STAFFDEPARTMENTS.DEPARTMENT AS Department, agHRSTAFFDETAIL.sUNIQUEID AS [Unique ID] " & _
                        "FROM agHRSTAFFDETAIL INNER JOIN s3STAFF ON agHRSTAFFDETAIL.sSTAFFID = s3STAFF.STAFFID INNER JOIN " & _
                        "s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID LEFT OUTER JOIN agHRSIGNGROUPS ON " & _
                        "agHRSTAFFDETAIL.iSIGNGROUP = agHRSIGNGROUPS.SYSHRSIGNGROUPS " & _
                        "WHERE s3STAFF.ENABLED = 'True' " & sTandDWhere & " ORDER BY Division, s3STAFF.SURNAME, s3STAFF.FORENAME"
            myStaffAdapter = New OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            myStaffAdapter.Fill(myStaffSignTable)

            gridStaffAssign.DataSource = myStaffSignTable

            ' Column names exist only once the grid has generated columns; Staff ID is hidden but
            ' still read from the data row by the assign handler.
            If gridviewStaffAssign.Columns.Count > 0 Then
                gridviewStaffAssign.Columns("Staff ID").Visible = False
            End If

            ' Refocuses the row held in myFocus, only when the reloaded grid has rows.
            If gridviewStaffAssign.RowCount > 0 Then
                gridviewStaffAssign.FocusedRowHandle = myFocus
            End If

        Catch ex As Exception
            cMsgBoxOK("OK", "There Was An Error Populating The Staff", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads every signing-in group; the hidden SYSHRSIGNGROUPS key is what the assign handler
    ''' writes to staff records.
    ''' </summary>
    Private Sub PopTandDSignGroups()
        Try
            Dim myGroupAdapter As OleDb.OleDbDataAdapter

            myGroupTable.Clear()
            mySQLString = "SELECT * FROM agHRSIGNGROUPS"
            myGroupAdapter = New OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            myGroupAdapter.Fill(myGroupTable)

            gridGroups.DataSource = myGroupTable

            If gridviewGroups.Columns.Count > 0 Then
                gridviewGroups.Columns("sNAME").Caption = "Group Name"
                gridviewGroups.Columns("SYSHRSIGNGROUPS").Visible = False
            End If

        Catch ex As Exception
            cMsgBoxOK("OK", "There Was An Error Populating The Signing In Groups", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' A new group is rejected when blank or when its name equals an sNAME already loaded in the
    ''' groups grid; otherwise it is inserted with a key from GetNewSeed and quotes doubled.
    ''' </summary>
    Private Sub bttnNewGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnNewGroup.Click
        If txtNewGroup.Text <> "" Then
            Dim blnAdd As Boolean
            blnAdd = False
            For iAloop = 0 To gridviewGroups.RowCount - 1
                If gridviewGroups.GetDataRow(iAloop)("sNAME") = txtNewGroup.Text Then blnAdd = True
            Next
            If blnAdd = False Then
                Try
                    Dim iSeed As Long
                    iSeed = GetNewSeed(myDad)
                    myExecString = "INSERT INTO agHRSIGNGROUPS (SYSHRSIGNGROUPS, sNAME) VALUES (" & iSeed.ToString & ",'" & Replace(txtNewGroup.Text, "'", "''") & "')"
                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection
                    myExec.ExecuteNonQuery()
                    txtNewGroup.Text = ""
                Catch ex As Exception
                    cMsgBoxOK("OK", "There Was An Error Adding The New Group", "Error", False, False)
                End Try
                ' The grid reloads whether or not the insert succeeded.
                PopTandDSignGroups()
            Else
                cMsgBoxOK("OK", "Group Already Exists", "Error", False, False)
            End If
        Else
            cMsgBoxOK("OK", "Group Name Cannot Be Blank", "Error", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Requires a focused row in both grids, but assigns every selected staff row, not only the
    ''' focused one, to the focused group by updating iSIGNGROUP for each staff ID. The staff grid
    ''' then reloads to show the new group names.
    ''' </summary>
    Private Sub bttnAssignStaff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnAssignStaff.Click
        If gridviewStaffAssign.FocusedRowHandle >= 0 And gridviewGroups.FocusedRowHandle >= 0 Then
            Dim myStaffRows() As Integer
            myStaffRows = gridviewStaffAssign.GetSelectedRows
            For iAloop = 0 To myStaffRows.Length - 1
                myExecString = "UPDATE agHRSTAFFDETAIL SET iSIGNGROUP=" & gridviewGroups.GetDataRow(gridviewGroups.FocusedRowHandle)("SYSHRSIGNGROUPS").ToString & _
                    " WHERE sSTAFFID='" & Replace(gridviewStaffAssign.GetDataRow(myStaffRows(iAloop))("Staff ID").ToString, "'", "''") & "'"
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
            Next

            PopTandDSignStaff()
        End If
    End Sub

    ''' <summary>
    ''' Adds the typed number of years to the list when it is non-blank, numeric, not zero and not
    ''' already listed; the comparison with 0 converts the text to a number. Nothing reaches the
    ''' database until Save.
    ''' </summary>
    Private Sub bttnEditYears_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles bttnEditYears.ButtonClick
        If bttnEditYears.Text <> "" AndAlso IsNumeric(bttnEditYears.Text) AndAlso bttnEditYears.Text <> 0 Then
            Dim blnAdd As Boolean
            blnAdd = False
            ' Uses the form-level iAloop field, the same counter the other handlers use.
            For Me.iAloop = 0 To listYears.Items.Count - 1
                If listYears.Items.Item(iAloop) = bttnEditYears.Text Then blnAdd = True
            Next
            If blnAdd = False Then
                listYears.Items.Add(bttnEditYears.Text)
                bttnEditYears.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Pressing Enter in the editor applies the same checks and add as the button click.
    ''' </summary>
    Private Sub bttnEditYears_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bttnEditYears.KeyUp
        If e.KeyCode = Keys.Enter Then
            If bttnEditYears.Text <> "" AndAlso IsNumeric(bttnEditYears.Text) AndAlso bttnEditYears.Text <> 0 Then
                Dim blnAdd As Boolean
                blnAdd = False
                For iAloop = 0 To listYears.Items.Count - 1
                    If listYears.Items.Item(iAloop) = bttnEditYears.Text Then blnAdd = True
                Next
                If blnAdd = False Then
                    listYears.Items.Add(bttnEditYears.Text)
                    bttnEditYears.Text = ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes only the selected list entry; the stored rows change on the next Save.
    ''' </summary>
    Private Sub bttnRemoveYears_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnRemoveYears.Click
        If listYears.SelectedIndex >= 0 Then
            listYears.Items.RemoveAt(listYears.SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' A retirement alert is a duplicate when both the Years and Months strings of an existing grid
    ''' row equal the two text boxes. Non-duplicates are added to myRetireTable only, and both boxes
    ''' reset to "0" either way.
    ''' </summary>
    Private Sub bttnAddRetire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnAddRetire.Click
        Try
            Dim blnAdd As Boolean
            blnAdd = False
            For iAloop = 0 To gridviewRetire.RowCount - 1
                If gridviewRetire.GetDataRow(iAloop)("Years").ToString = txtRetireYears.Text And _
                    gridviewRetire.GetDataRow(iAloop)("Months").ToString = txtRetireMonths.Text Then
                    blnAdd = True
                End If
            Next

            If blnAdd = False Then
                Dim newRow As DataRow
                newRow = myRetireTable.NewRow
                newRow("Years") = txtRetireYears.Text
                newRow("Months") = txtRetireMonths.Text
                myRetireTable.Rows.Add(newRow)
            End If

            txtRetireYears.Text = "0"
            txtRetireMonths.Text = "0"

        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error adding the retirement alert", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the focused row from myRetireTable; the database is rewritten from this table on
    ''' Save.
    ''' </summary>
    Private Sub bttnRemoveRetire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnRemoveRetire.Click
        Try
            If gridviewRetire.FocusedRowHandle >= 0 Then
                myRetireTable.Rows.Remove(gridviewRetire.GetDataRow(gridviewRetire.FocusedRowHandle))
            End If
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error removing the retirement alert", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' The days box is editable only while the birthday alert is checked.
    ''' </summary>
    Private Sub chkBirthday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBirthday.CheckedChanged
        txtBirthdayDays.Enabled = chkBirthday.Checked
    End Sub

    ''' <summary>
    ''' blnLookupChanging stops the two lookups from feeding each other: setting lookupID raises its
    ''' own EditValueChanged, which sees the flag set and skips its search. If several staff share a
    ''' name, the last matching row decides the ID.
    ''' </summary>
    Private Sub lookupName_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lookupName.EditValueChanged
        If blnLookupChanging = False Then
            blnLookupChanging = True
            For iRow As Integer = 0 To myStaffSignTable.Rows.Count - 1
                If lookupName.EditValue = myStaffSignTable.Rows(iRow)("Name") Then
                    lookupID.EditValue = myStaffSignTable.Rows(iRow)("Unique ID")
                End If
            Next
        End If
        ' Cleared outside the If, so the nested handler also clears it, and any later match in
        ' this loop reruns the other handler's search.
        blnLookupChanging = False
    End Sub

    ''' <summary>
    ''' Mirror of the name handler: finds the staff row with this unique ID and shows its name.
    ''' </summary>
    Private Sub lookupID_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lookupID.EditValueChanged
        If blnLookupChanging = False Then
            blnLookupChanging = True
            For iRow As Integer = 0 To myStaffSignTable.Rows.Count - 1
                If lookupID.EditValue = myStaffSignTable.Rows(iRow)("Unique ID") Then
                    lookupName.EditValue = myStaffSignTable.Rows(iRow)("Name")
                End If
            Next
        End If
        blnLookupChanging = False
    End Sub

    ''' <summary>
    ''' Appends one AND clause per non-blank criterion, with quotes doubled. For example, department
    ''' Sales and division North give " AND s3STAFFDEPARTMENTS.DEPARTMENT= 'Sales' AND
    ''' s3STAFF.DIVISION='North'".
    ''' </summary>
    Private Sub bttnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnFilter.Click
        If lookupID.EditValue <> "" Then sTandDWhere = sTandDWhere & " AND agHRSTAFFDETAIL.sUNIQUEID='" & Replace(CStr(lookupID.EditValue), "'", "''") & "' "
        If lookupName.EditValue <> "" Then sTandDWhere = sTandDWhere & " AND s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME = '" & Replace(CStr(lookupName.EditValue), "'", "''") & "'"
        If comboDept.EditValue <> "" Then sTandDWhere = sTandDWhere & " AND s3STAFFDEPARTMENTS.DEPARTMENT= '" & Replace(CStr(comboDept.EditValue), "'", "''") & "'"
        If comboDivs.EditValue <> "" Then sTandDWhere = sTandDWhere & " AND s3STAFF.DIVISION='" & Replace(CStr(comboDivs.EditValue), "'", "''") & "'"

        PopTandDSignStaff()
        ' Cleared after the reload so the next filter or reload starts from all enabled staff.
        sTandDWhere = ""
    End Sub

    ''' <summary>
    ''' Empties the filter and reloads every enabled staff member.
    ''' </summary>
    Private Sub bttnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnClear.Click
        sTandDWhere = ""
        PopTandDSignStaff()
    End Sub

    Private Sub bttnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnSelectAll.Click
        gridviewStaffAssign.SelectAll()
    End Sub

#End Region


#Region "Help"
    ''' <summary>
    ''' Hover handler attached to every control; sender is late-bound, so Text and Name are read at
    ''' run time, and a missing or blank Text falls back to "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        'When we get a mouse over - get the text of the caller
        Dim myTag As String
        Try
            myTag = sender.text
        Catch ex As Exception
            myTag = "Help"
        End Try
        If myTag = "" Then myTag = "Help"
        'Now call the show help. We pass the name of the form and of the caller. This is the Help File ID
        'We Pass The Main Form
        'We Pass The Text
        'We Pass Nothing as we have no override text
        ShowHelp(Me.Name, sender.Name, myDad, myTag, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first, handling a control's children before the control itself,
    ''' so every nested control gets the MouseHover handler.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each cont As Control In ParentCont.Controls
            If cont.Controls.Count > 0 Then
                ItterateControls(cont)
            End If
            Try
                AddHandler cont.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub
#End Region

    ''' <summary>
    ''' Wires the hover help once, when the form loads.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

End Class
