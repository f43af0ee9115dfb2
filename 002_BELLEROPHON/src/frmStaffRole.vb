''' <summary>
''' Maintains job roles (tasks) in agJobRoles, each paired with a default staff member and
''' escalation staff member held in agCUSTSTAFFDEFAULT under the role's id. On load, the edit list
''' box is filled from agJobRoles, and both staff combos and the parallel arrStaffinfo array are
''' filled from s3STAFF. Adding a role writes the role row and then a default row that points at it.
''' Updating renames the role and re-resolves both staff by full name, while deleting is refused
''' while agAssignRoleTask rows still reference the role. SQL runs over both of myDad's connections:
''' OleDb through myOleConnection and ADODB through myConnection.
''' </summary>
Public Class frmStaffRole
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Pairs a staff SYSID with the "Forename Surname" text shown in the staff combos.
    ''' </summary>
    Structure StaffInfo
        Friend StaffID As Long
        Friend Name As String
    End Structure

    ''' <summary>
    ''' Set True after each successful add, update or delete; nothing in this form sets it back to
    ''' False.
    ''' </summary>
    Public blnChanged As Boolean = False
    ''' <summary>
    ''' Supplies myConnection, myOleConnection and UserId, and is dereferenced during Load, so it
    ''' must be assigned before the form is shown.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Holds the same rows in the same order as the items of comboStaff and comboEscStaff, so a
    ''' combo's SelectedIndex is an index into this array.
    ''' </summary>
    Private arrStaffinfo() As StaffInfo

    Private Sub btnAddRole_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnAddRole.Click
        If txtCustRole.Text <> "" Then
            ' All three indexes must be 0 or more, because the two staff indexes are used directly
            ' as arrStaffinfo subscripts below.
            If comboStaff.SelectedIndex >= 0 And comboEscStaff.SelectedIndex >= 0 And comboType.SelectedIndex >= 0 Then
                Dim strSQL As String
                Dim Cmd As System.Data.OleDb.OleDbCommand
                Dim rsTest As System.Data.OleDb.OleDbDataReader
                Dim intNewSeed As Integer
                Dim blnExists As Boolean
                Dim intStaffID As Long
                Dim intEscStaffID As Long
                Dim StaffDefID As Long
                Dim Rs As ADODB.Recordset

                ' Works only because PopStaffCombo adds each staff row to both combos and to the
                ' array at the same position.
                intStaffID = arrStaffinfo(comboStaff.SelectedIndex).StaffID
                intEscStaffID = arrStaffinfo(comboEscStaff.SelectedIndex).StaffID

                Cmd = New System.Data.OleDb.OleDbCommand
                Cmd.Connection = myDad.myOleConnection

                strSQL = ""

                strSQL = "SELECT sJobRole FROM agJobRoles WHERE sJobRole = ?"
                Cmd.CommandText = strSQL
                ' OleDb binds ? placeholders by position, so the parameter name is ignored and
                ' only the order of AddWithValue calls matters.
                Cmd.Parameters.AddWithValue("@sJobRole", txtCustRole.Text)

                rsTest = Cmd.ExecuteReader

                blnExists = False
                ' The name must match exactly; a LIKE search is not used here.
                blnExists = rsTest.HasRows

                If blnExists = True Then
                    cMsgBoxOK("OK", "There is already a task with that name in the database.", "Error", False, False)
                    rsTest.Close()
                    Exit Sub
                End If

                ' The reader is closed before the command is reused for the insert, since the
                ' connection is still busy while a reader is open.
                rsTest.Close()

                'get a new seed id for this record
                intNewSeed = GetNewSeed(myDad)

                ' The seed goes straight into the SQL text, while the two ? values bind in order,
                ' role name first and then comboType.Text as sTaskType.
                Cmd.CommandText = "Insert Into AGJobRoles (sysJobRoles, sJobRole, sTaskType) VALUES (" & intNewSeed & ", ?, ?)"
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("@sJobRole", txtCustRole.Text)
                Cmd.Parameters.AddWithValue("@sTaskType", comboType.Text)
                Cmd.ExecuteScalar()
                ' Cleared because the next statement has no placeholders.
                Cmd.Parameters.Clear()

                ' insert a default rec for this task into the default staff database
                StaffDefID = GetNewSeed(myDad)
                ' The default row reuses intNewSeed as iROLEID, with customer 0, type 0 and an
                ' empty area. For example, if the two GetNewSeed calls return 41 and 42, the role
                ' gets 41 and the default row gets SYSID 42 with iROLEID 41.
                Cmd.CommandText = "INSERT INTO agCUSTSTAFFDEFAULT (SYSID, iCUSTID, iROLEID, STAFFID, ESCSTAFFID, iCUSTTYPE, sAREA) VALUES (" & _
                    StaffDefID.ToString & ",0," & intNewSeed.ToString & "," & intStaffID.ToString & "," & intEscStaffID.ToString & ",0,'')"
                Cmd.ExecuteNonQuery()

                audit(myDad.UserId, "AGJobRoles", "insert", intNewSeed, myDad)

                txtCustRole.Enabled = True
                lblCustRoleMess.Visible = True
                lblCustRoleMess.Text = "The task has now been added into the database."
                txtCustRole.Text = ""

                comboEscStaff.Text = ""
                comboStaff.Text = ""
                comboType.Text = ""

                lsbRoleEdit.Items.Clear()

                ' Refreshes using the edit search text with quotes doubled; an empty box gives
                ' LIKE '%%', which lists every role.
                Dim Sql As String = "Select * from agJobRoles where sJobRole like '%" & Replace(txtCustRoleEditSearch.Text, "'", "''") & "%'"
                Rs = New ADODB.Recordset
                Rs.Open(Sql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

                ' A keyset cursor is opened so that RecordCount holds the real row count; ADO's
                ' default forward-only cursor does not report one.
                If Rs.RecordCount > 0 Then
                    Rs.MoveFirst()
                    Do While Not Rs.EOF
                        lsbRoleEdit.Items.Add(Rs.Fields("sJobRole").Value)
                        Rs.MoveNext()
                    Loop
                End If
                Rs.Close()
                blnChanged = True
            Else
                cMsgBoxOK("OK", "Please Select A Default Staff Member, Default Escalation Staff Member and.", "Error", False, False)
            End If
        Else
            cMsgBoxOK("OK", "New Role Cannot Be Blank.", "Error", False, False)
        End If

    End Sub

    ''' <summary>
    ''' Fills both staff combos and arrStaffinfo from the enabled staff with a positive USERID,
    ''' ordered by surname. Any error shows one message and leaves whatever was added so far.
    ''' </summary>
    Private Sub PopStaffCombo()
        Try
            ' The NAME format "FORENAME SURNAME" is the same text that updateRole and
            ' viewDefaultInfo use to find staff again.
            Dim strSQL As String = "SELECT SYSID, FORENAME + ' ' + SURNAME AS NAME FROM s3STAFF WHERE ENABLED='True' AND USERID > 0 ORDER BY SURNAME"
            Dim rsStaff As ADODB.Recordset
            Dim iCount As Integer
            rsStaff = New ADODB.Recordset
            rsStaff.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            ' With zero rows this becomes ReDim (-1), which gives an empty array, and the loop is
            ' then skipped.
            ReDim arrStaffinfo(rsStaff.RecordCount - 1)

            If rsStaff.RecordCount > 0 Then
                For iCount = 0 To rsStaff.RecordCount - 1
                    arrStaffinfo(iCount).StaffID = rsStaff.Fields("SYSID").Value
                    arrStaffinfo(iCount).Name = rsStaff.Fields("NAME").Value

                    comboStaff.Properties.Items.Add(rsStaff.Fields("NAME").Value)
                    comboEscStaff.Properties.Items.Add(rsStaff.Fields("NAME").Value)

                    rsStaff.MoveNext()
                Next
            End If
            rsStaff.Close()
        Catch ex As Exception
            cMsgBoxOK("OK", "Error Getting Staff Names", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Lists roles whose name contains the search text and reports the count. It then clears the
    ''' search box, so later refreshes that reuse that box will list all roles.
    ''' </summary>
    Private Sub btnEditStaffRole_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnEditStaffRole.Click
        Dim Sql As String = "Select * from agJobRoles where sJobRole like '%" & Replace(txtCustRoleEditSearch.Text, "'", "''") & "%'"
        Dim numFound As Integer = Me.numFound("agJobRoles", "sJobRole", "sJobRole like '%" & Replace(txtCustRoleEditSearch.Text, "'", "''") & "%'")

        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset
        rs.ActiveConnection = myDad.myConnection
        ' This recordset uses the default forward-only cursor, so the count is taken from numFound
        ' with the same LIKE clause rather than from RecordCount.
        rs.Open(Sql)

        lblStaffRoleEdit.Visible = True
        lblStaffRoleEdit.Visible = True

        If numFound = 0 Then
            lblStaffRoleEdit.Text = "There was no task found matching that."
            lsbRoleEdit.Items.Clear()
            rs.Close()
            Exit Sub
        End If

        lsbRoleEdit.Items.Clear()
        rs.MoveFirst()

        btnDelRole.Visible = True
        lsbRoleEdit.Visible = True
        lblStaffRoleEdit.Text = "There were " & numFound & " matches found."

        Do While Not rs.EOF
            lsbRoleEdit.Items.Add(rs.Fields("sJobRole").Value)
            rs.MoveNext()
        Loop
        rs.Close()
        txtCustRoleEditSearch.Text = ""
    End Sub

    ''' <summary>
    ''' Renames the role selected in lsbRoleEdit to txtCustRole.Text, then points every
    ''' agCUSTSTAFFDEFAULT row for that role at the staff named in the two combos. Finally it
    ''' reloads the edit list.
    ''' </summary>
    Public Sub updateRole()
        Dim intSysID As Integer
        Dim Cmd As New System.Data.OleDb.OleDbCommand
        Dim strSql As String
        Dim intStaffID As Integer = 0
        Dim intEscStaffID As Integer = 0

        ' SelectedItem still holds the old name at this point; getID returns 0 if no role has that
        ' name.
        intSysID = getID("agJobRoles", "sJobRole", lsbRoleEdit.SelectedItem, "sysJobRoles")
        strSql = "Update agJobRoles Set sJobRole = ? Where sysJobRoles = " & intSysID

        Cmd.Connection = myDad.myOleConnection
        ' Staff are found by matching full-name text rather than through arrStaffinfo. When two
        ' staff share a full name, ExecuteScalar returns the first row's SYSID.
        Cmd.CommandText = "SELECT SYSID FROM S3STAFF WHERE FORENAME + ' ' + SURNAME = ?"
        Cmd.Parameters.AddWithValue("@Name", comboStaff.Text)
        intStaffID = FixNullInt(Cmd.ExecuteScalar)
        Cmd.CommandText = "SELECT SYSID FROM S3STAFF WHERE FORENAME + ' ' + SURNAME = ?"
        ' Cleared so that only the escalation name binds to the single ?.
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("@Name", comboEscStaff.Text)
        intEscStaffID = FixNullInt(Cmd.ExecuteScalar)

        Cmd.CommandText = strSql
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("@sJobRole", txtCustRole.Text)

        ' The staff update runs inside the same Try after the rename, so if the rename throws, the
        ' default rows are left unchanged.
        Try
            Cmd.ExecuteScalar()
            audit(myDad.UserId, "agJobRoles", "update", intSysID, myDad)
            lblStaffRoleEdit.Visible = True
            lblStaffRoleEdit.Text = ""
            lblStaffRoleEdit.Text = "The task " & lsbRoleEdit.SelectedItem & " has now been updated."
            lblStaffRoleEdit.Text = lblStaffRoleEdit.Text & "Any tasks assigned to this role will be unaffected."
            blnChanged = True

            ' Every default row with this iRoleID is updated, whatever its iCUSTID.
            strSql = "UPDATE agCUSTSTAFFDEFAULT SET STAFFID = " & intStaffID & ", ESCSTAFFID = " & intEscStaffID & " WHERE iRoleID = " & intSysID
            Cmd.CommandText = strSql
            Cmd.Parameters.Clear()
            Cmd.ExecuteScalar()

        Catch ex As Exception
            cMsgBoxOK("OK", "Error Updating Role.", "Error", False, False)
        End Try

        lsbRoleEdit.Items.Clear()

        Dim Sql As String = "Select * from agJobRoles where sJobRole like '%" & Replace(txtCustRoleEditSearch.Text, "'", "''") & "%'"
        Dim Rs As ADODB.Recordset
        Rs = New ADODB.Recordset
        Rs.Open(Sql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        If Rs.RecordCount > 0 Then
            Rs.MoveFirst()
            Do While Not Rs.EOF
                lsbRoleEdit.Items.Add(Rs.Fields("sJobRole").Value)
                Rs.MoveNext()
            Loop
        End If
        Rs.Close()
    End Sub

    Private Sub btnUpdateRole_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdateRole.Click
        ' Both update buttons go through btnUpdate_Click, so they share its checks.
        btnUpdate_Click(sender, e)
    End Sub

    Private Sub lsbRoleEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsbRoleEdit.Click
        ' Loads the clicked role's name, default staff, escalation staff and task type into the
        ' add/edit fields.
        viewDefaultInfo(lsbRoleEdit.SelectedValue)
    End Sub

    ''' <summary>
    ''' Copies the selection into txtCustRoleEdit and lblRoleDelName and enables the Update button.
    ''' btnDelRole reads lblRoleDelName, which lsbDelRole also writes, so Delete acts on whichever
    ''' list was selected last.
    ''' </summary>
    Private Sub lsbRoleEdit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsbRoleEdit.SelectedIndexChanged
        txtCustRoleEdit.Text = lsbRoleEdit.SelectedItem
        lblCustRoleMess.Visible = False
        lblStaffRoleDel.Text = ""
        lblStaffRoleDel.Text = "There were many matches found."
        lblRoleDelName.Text = lsbRoleEdit.Text
        btnUpdate.Enabled = True
        btnUpdate.Visible = True
        btnDelRole.Visible = True

    End Sub

    ''' <summary>
    ''' Resolves role name to role id, role id to staff ids through agCUSTSTAFFDEFAULT, and staff id
    ''' to names through S3STAFF. Each step uses the first matching row.
    ''' </summary>
    Public Sub viewDefaultInfo(ByVal role As String)
        Dim RoleID As Integer
        Dim strStaff As String
        Dim strEscStaff As String

        RoleID = getID("AGJOBROLES", "SJOBROLE", role, "SYSJOBROLES")

        txtCustRole.Text = role

        ' Forename and surname are fetched separately, each with its own getID lookup. The joined
        ' "Forename Surname" matches the combo item text. If the role has no default row, getID
        ' returns 0 and the lookup uses SYSID = 0.
        strStaff = GetText("FORENAME", "S3STAFF", "SYSID = " & getID("agCUSTSTAFFDEFAULT", "IROLEID", RoleID, "STAFFID"), myDad)
        strStaff = strStaff & " " & GetText("SURNAME", "S3STAFF", "SYSID = " & getID("agCUSTSTAFFDEFAULT", "IROLEID", RoleID, "STAFFID"), myDad)
        strEscStaff = GetText("FORENAME", "S3STAFF", "SYSID = " & getID("agCUSTSTAFFDEFAULT", "IROLEID", RoleID, "ESCSTAFFID"), myDad)
        strEscStaff = strEscStaff & " " & GetText("SURNAME", "S3STAFF", "SYSID = " & getID("agCUSTSTAFFDEFAULT", "IROLEID", RoleID, "ESCSTAFFID"), myDad)

        comboStaff.Text = strStaff
        comboEscStaff.Text = strEscStaff
        ' The role name is quoted with single quotes doubled before it is placed in the SQL.
        comboType.Text = GetText("sTaskType", "agJOBROLES", "SJOBROLE = '" & Replace(role, "'", "''") & "'", myDad)
    End Sub

    ''' <summary>
    ''' Works the same way as the edit search but fills lsbDelRole, and it leaves the search text in
    ''' place.
    ''' </summary>
    Private Sub btnCustRoleDelSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCustRoleDelSearch.Click
        Dim Sql As String = "Select * from agJobRoles where sJobRole like '%" & Replace(txtCustRoleDelSearch.Text, "'", "''") & "%'"
        Dim numFound As Integer = Me.numFound("agJobRoles", "sJobRole", "sJobRole like '%" & Replace(txtCustRoleDelSearch.Text, "'", "''") & "%'")

        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset
        rs.ActiveConnection = myDad.myConnection
        rs.Open(Sql)

        lblStaffRoleDel.Visible = True

        If numFound = 0 Then
            lblStaffRoleDel.Text = "There was no task found matching that."
            lsbDelRole.Items.Clear()
            rs.Close()
            Exit Sub
        End If

        lsbDelRole.Items.Clear()
        btnDelRole.Visible = True
        rs.MoveFirst()

        lsbDelRole.Visible = True
        lblStaffRoleDel.Text = "There were " & numFound & " matches found."

        Do While Not rs.EOF
            lsbDelRole.Items.Add(rs.Fields("sJobRole").Value)
            rs.MoveNext()
        Loop
        rs.Close()
    End Sub

    ''' <summary>
    ''' Deletes the role named in lblRoleDelName and its default-staff rows, but only if no
    ''' agAssignRoleTask row uses it and the user confirms.
    ''' </summary>
    Private Sub btnDelRole_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelRole.Click
        Dim Num As Integer
        Dim Cmd As New System.Data.OleDb.OleDbCommand
        Dim strRole As String = lblRoleDelName.Text
        If strRole = "" Then
            cMsgBoxOK("OK", "Please Select A Role.", "Error", False, False)
            Exit Sub
        End If
        Dim ID As Long = getID("agJobRoles", "sJobRole", strRole, "sysJobRoles")
        Dim Sql As String = "Delete From agJobRoles Where sysJobRoles = " & ID.ToString
        Cmd.CommandText = Sql
        Cmd.Connection = myDad.myOleConnection
        ' The usage count is checked before the confirmation prompt, so a role that is in use
        ' never reaches the prompt.
        Num = numFound("agAssignRoleTask", "iRoleID", "iRoleID=" & ID.ToString)

        If Num > 0 Then
            cMsgBoxOK("OK", "I'm afraid that role has got " & Num & " tasks assigned to it and cannot be removed.", "Error", False, False)
        Else

            Try
                ' The delete runs only when cMsgBox returns 1, which is the first (OK) button
                ' here.
                If cMsgBox("OK", "Cancel", "Please confirm you wish to remove role " & lblRoleDelName.Text, "Confirm", False, False) = 1 Then
                    ' The role row is deleted first; if the default-row delete then throws, the
                    ' role stays deleted and only the error message is shown.
                    Cmd.ExecuteScalar()
                    Sql = "DELETE FROM agCUSTSTAFFDEFAULT WHERE iROLEID= " & ID.ToString
                    Cmd.CommandText = Sql
                    Cmd.Connection = myDad.myOleConnection
                    Cmd.ExecuteNonQuery()

                    audit(myDad.UserId, "agJobRoles", "Delete", ID, myDad)

                    lblStaffRoleDel.Text = "The role " & lblRoleDelName.Text & " has now been removed."
                    ' The role is removed from the edit list by its text; lsbDelRole is not
                    ' refreshed.
                    If lsbRoleEdit.Visible = True Then
                        lsbRoleEdit.Items.Remove(strRole)
                    End If
                    blnChanged = True
                End If
            Catch ex As Exception
                cMsgBoxOK("OK", "Error Removing Role.", "Error", False, False)
            End Try

        End If

    End Sub
    Private Sub lsbDelRole_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsbDelRole.SelectedIndexChanged
        lblRoleDelName.Text = lsbDelRole.Text
    End Sub
    ''' <summary>
    ''' Returns COUNT(field) for tbl, filtered by clause when one is given. The clause is inserted
    ''' verbatim, so callers double any quotes first, as the LIKE searches do.
    ''' </summary>
    Public Function numFound(ByVal tbl As String, ByVal field As String, ByVal clause As String) As Integer
        Dim Cmd As New System.Data.OleDb.OleDbCommand
        Dim Sql As String

        If clause.Length = 0 Then
            Sql = "SELECT COUNT(" & field & ") as numFound FROM " & tbl
        Else
            Sql = "SELECT COUNT(" & field & ") as numFound FROM " & tbl & " WHERE " & clause
        End If

        Cmd.Connection = myDad.myOleConnection
        Cmd.CommandType = CommandType.Text
        Cmd.CommandText = Sql
        ' The count is implicitly converted to Integer, and assigning to the function name sets
        ' the return value.
        numFound = Cmd.ExecuteScalar


    End Function
    ''' <summary>
    ''' Returns idField from the first row where whereColumn equals value, or 0 when no row matches.
    ''' For example, value O'Neil becomes = 'O''Neil'.
    ''' </summary>
    Public Function getID(ByVal table As String, ByVal whereColumn As String, ByVal value As String, ByVal idField As String) As Integer
        Dim rs As New ADODB.Recordset
        Dim sql As String
        ' An empty value turns into LIKE '%%', which returns the id of the first row with a
        ' non-null whereColumn instead of 0.
        If value.Length = 0 Then
            sql = "Select " & idField & " from " & table & " where " & whereColumn & " like '%" & value & "%'"
        Else
            sql = "Select " & idField & " from " & table & " where " & whereColumn & " = '" & Replace(value, "'", "''") & "'"
        End If

        rs.ActiveConnection = myDad.myConnection
        rs.Open(sql)
        ' EOF straight after Open means the query returned no rows.
        If rs.EOF Then
            rs.Close()
            Return 0
        End If
        rs.MoveFirst()
        getID = rs.Fields(idField).Value
        rs.Close()

    End Function
    ''' <summary>
    ''' Lists the roles matching the current edit search text (all roles when it is empty), then
    ''' loads the staff combos that arrStaffinfo depends on.
    ''' </summary>
    Private Sub frmStaffRole_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rs As ADODB.Recordset
        Dim Sql As String = "Select * from agJobRoles where sJobRole like '%" & Replace(txtCustRoleEditSearch.Text, "'", "''") & "%'"
        rs = New ADODB.Recordset

        lsbRoleEdit.Items.Clear()

        rs.Open(Sql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        If rs.RecordCount > 0 Then
            rs.MoveFirst()
            Do While Not rs.EOF
                lsbRoleEdit.Items.Add(rs.Fields("sJobRole").Value)
                rs.MoveNext()
            Loop
        End If
        rs.Close()

        PopStaffCombo()
    End Sub

    ''' <summary>
    ''' Hover handler that opens help for the hovered control. It uses the control's text as the
    ''' title, or "Help" when that text is empty or cannot be read.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim strHelp As String
        Try
            ' Late-bound call; a sender without a text member throws and falls to the default.
            strHelp = sender.text()
        Catch exc As Exception
            strHelp = "Help"
        End Try
        If strHelp = "" Then strHelp = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, strHelp, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first and attaches DoHelp to the MouseHover event of every
    ''' nested control; any failure to attach is ignored.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim Cont As Control
        For Each Cont In ParentCont.Controls
            If Cont.Controls.Count > 0 Then
                ItterateControls(Cont)
            End If
            Try
                AddHandler Cont.MouseHover, AddressOf DoHelp
            Catch exc As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' A second Load handler; both it and frmStaffRole_Load run when the form loads.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

    ''' <summary>
    ''' Clears the inputs and disables Update until a new list selection enables it again. The list
    ''' selections themselves are not cleared.
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        txtCustRole.Text = ""
        comboEscStaff.Text = ""
        comboStaff.Text = ""
        comboType.Text = ""
        bttnAddRole.Text = "Add Role"
        lblStaffRoleEdit.Text = ""
        txtCustRoleEditSearch.Text = ""
        btnUpdate.Enabled = False
    End Sub

    ''' <summary>
    ''' Requires a selected role and a non-empty txtCustRole, which viewDefaultInfo pre-fills with
    ''' the current name when a role is clicked.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If lsbRoleEdit.SelectedItem Is Nothing Then
            cMsgBoxOK("OK", "Please Select A Role.", "Error", False, False)
        ElseIf txtCustRole.Text <> "" Then
            updateRole()
        Else
            cMsgBoxOK("OK", "New Role Cannot Be Blank.", "Error", False, False)
        End If
    End Sub
End Class
