' Ribbon handlers and task-assignment helpers for the task admin form. Most ribbon buttons create
' a child form, give it the shared myDad object for database access, and dock it to fill a tab
' page after that page is cleared. Data helpers query through two connections: ADODB recordsets on
' myDad.myConnection and OleDb commands on myDad.myOleConnection. numFound runs a COUNT first, and
' its result decides whether a recordset is walked. Form-level values such as taskCustID,
' assignTaskName, role, taskID, assignStaffID and taskCompletionDate are set by earlier steps and
' read by later handlers like assignChildTasks and btnAlert_Click.
Imports System.Data.Oledb
Imports system.object
Imports excel = Microsoft.Office.Interop.Excel
Imports ADODB
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports Microsoft.VisualBasic
Imports System
Imports system.convert
Partial Public Class frmTaskAdmin
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Fills two parallel lists: lsbStaff gets each display name and ListBoxControl1 gets the sysid
    ''' at the same index, so a selection in one can be used as an index into the other. Doubling
    ''' single quotes keeps the search text inside the SQL string literal, so O'Brien becomes
    ''' O''Brien.
    ''' </summary>
    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        lsbStaff.Visible = True
        lsbStaff.Items.Clear()
        ListBoxControl1.Items.Clear()
        Dim SQL As String = "Select sysid, forename + ' ' + surname as name from s3staff where surname like '%" & txtStaffSearch.Text.Replace("'", "''") & "%' order by surname"
        ' The count guards MoveFirst, because calling MoveFirst on an empty ADODB recordset raises
        ' an error. The count uses the same LIKE filter as the list query, so a count of zero
        ' means there is nothing to list.
        If (numFound("S3STAFF", "SURNAME", "surname like '%" & txtStaffSearch.Text.Replace("'", "''") & "%'")) > 0 Then
            Dim rsStaff As New ADODB.Recordset
            rsStaff.ActiveConnection = myDad.myConnection
            rsStaff.Open(SQL)
            rsStaff.MoveFirst()
            Do While Not rsStaff.EOF
                lsbStaff.Items.Add(rsStaff.Fields("name").Value.ToString)
                ListBoxControl1.Items.Add(rsStaff.Fields("sysid").Value.ToString)
                rsStaff.MoveNext()
            Loop
            rsStaff.Close()
        End If
    End Sub
    ''' <summary>
    ''' Opens frmNewTask in add mode inside XtraTabPage2. It hides and clears the task find controls
    ''' and fills the form's roles list from agJobRoles, sorted by sJobRole.
    ''' </summary>
    Private Sub BarButtonItem7_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        Dim f As New frmNewTask
        f.myDad = myDad
        f.action = "add"
        taskAdminPage.SelectedTabPage = XtraTabPage2
        XtraTabPage2.Controls.Clear()
        ' A Form must stop being top-level before it can be added to another control's Controls
        ' collection; WinForms rejects top-level forms as children. Every embedding handler below
        ' follows the same order for this reason.
        f.TopLevel = False
        f.Visible = True
        f.Dock = DockStyle.Fill
        f.BringToFront()
        XtraTabPage2.Controls.Add(f)
        f.action = "add"
        f.btnTaskFind.Visible = False
        f.txtTaskEdit.Visible = False
        f.txtTaskEdit.Text = ""
        'populate the roles list
        Dim rsJobRoles As New ADODB.Recordset
        rsJobRoles.ActiveConnection = myDad.myConnection
        rsJobRoles.Open("Select * from agJobRoles Order by sJobRole")
        f.lsbRoles.Items.Clear()
        ' The EOF test plays the same role here as numFound does elsewhere: it stops MoveFirst
        ' from running on an empty result.
        If Not rsJobRoles.EOF Then
            rsJobRoles.MoveFirst()
            Do While Not rsJobRoles.EOF
                f.lsbRoles.Items.Add(rsJobRoles.Fields("sJobRole").Value)
                rsJobRoles.MoveNext()
            Loop
        End If
        rsJobRoles.Close()
    End Sub
    ''' <summary>
    ''' Edit mode embeds the same form with action "edit". Unlike add mode, it does not fill the
    ''' roles list here, and it hides this form's own lsbEditTask.
    ''' </summary>
    Private Sub BarButtonItem8_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem8.ItemClick
        'edit task
        Dim f As New frmNewTask
        f.myDad = myDad
        f.action = "edit"
        taskAdminPage.SelectedTabPage = XtraTabPage2
        XtraTabPage2.Controls.Clear()
        f.TopLevel = False
        f.Visible = True
        f.Dock = DockStyle.Fill
        f.BringToFront()
        XtraTabPage2.Controls.Add(f)
        lsbEditTask.Visible = False
    End Sub
    ''' <summary>
    ''' Delete mode follows the same embedding steps with action "del".
    ''' </summary>
    Private Sub BarButtonItem9_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem9.ItemClick
        Dim f As New frmNewTask
        f.myDad = myDad
        f.action = "del"
        taskAdminPage.SelectedTabPage = XtraTabPage2
        XtraTabPage2.Controls.Clear()
        f.TopLevel = False
        f.Visible = True
        f.Dock = DockStyle.Fill
        f.BringToFront()
        XtraTabPage2.Controls.Add(f)
        lsbEditTask.Visible = False
    End Sub
    ''' <summary>
    ''' The page is cleared before the view form is created. The form is opened with view "all".
    ''' </summary>
    Private Sub BarButtonItem20_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem20.ItemClick
        taskAdminPage.SelectedTabPage = XtraTabPage2
        XtraTabPage2.Controls.Clear()
        Dim f As New frmViewTasks

        f.myDad = myDad
        f.view = "all"
        f.TopLevel = False
        f.Visible = True
        f.Dock = DockStyle.Fill
        f.BringToFront()
        XtraTabPage2.Controls.Add(f)
    End Sub
    ''' <summary>
    ''' Returns the staffID of the first agCUSTSTAFFASSIGN row for this customer and role, as a
    ''' string, or the text "Nothing Found" when there is none. For example, custID 12 and roleID 3
    ''' give the filter "iCustID = 12 and iRoleID = 3". Both arguments are Integers, so the
    ''' concatenated filter holds only digits.
    ''' </summary>
    Function roleHasStaff(ByVal custID As Integer, ByVal roleID As Integer) As String
        Dim rsRoleStaff As New ADODB.Recordset
        rsRoleStaff.ActiveConnection = myDad.myConnection
        Dim SQL As String = "Select * from agCUSTSTAFFASSIGN where iCustID = " & custID & " and iRoleID = " & roleID
        rsRoleStaff.Open(SQL)
        ' The separate count decides whether the already-open recordset holds a row to read.
        If numFound("agCUSTSTAFFASSIGN", "staffID", "iCustID = " & custID & " and iRoleID = " & roleID) > 0 Then
            rsRoleStaff.MoveFirst()
            roleHasStaff = rsRoleStaff.Fields("staffID").Value.ToString
        Else
            roleHasStaff = "Nothing Found"
        End If
        rsRoleStaff.Close()
    End Function
    ''' <summary>
    ''' Returns the escalation staff id of the first assignment for this customer and role, or 0
    ''' when there is no assignment. Unlike roleHasStaff, it tests EOF directly instead of counting
    ''' first.
    ''' </summary>
    Function getEscID(ByVal custID As Integer, ByVal roleID As Integer) As Integer
        Dim rsEscalation As New ADODB.Recordset
        rsEscalation.ActiveConnection = myDad.myConnection
        Dim SQL As String = "Select * from agCUSTSTAFFASSIGN where iCustID = " & custID & " and iRoleID = " & roleID
        rsEscalation.Open(SQL)
        If rsEscalation.EOF Then
            getEscID = 0
        Else
            rsEscalation.MoveFirst()
            getEscID = rsEscalation.Fields("escStaffID").Value
        End If
        rsEscalation.Close()
    End Function
    ''' <summary>
    ''' lbCustID runs parallel to lbCustomer, so copying the selected index selects the matching ID.
    ''' The prompt is then built from the selected role and customer. taskCustID and taskCustName
    ''' are kept for later assignment steps.
    ''' </summary>
    Private Sub lbCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbCustomer.Click
        lbCustID.SelectedIndex = lbCustomer.SelectedIndex
        lblStaffRole.Text = "Assign role " + lbStaffCustRole.SelectedValue.ToString.ToUpper + System.Environment.NewLine
        lblStaffRole.Text = lblStaffRole.Text + "For customer " + lbCustomer.SelectedValue.ToString.ToUpper + System.Environment.NewLine & " a task."
        lblStaffRole.Text = lblStaffRole.Text + System.Environment.NewLine + "If this is correct then please press the button to assign the role."
        taskCustID = lbCustID.SelectedItem
        taskCustName = lbCustomer.SelectedValue
    End Sub
    Private Sub lbStaffCustRole_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbStaffCustRole.SelectedIndexChanged, lbStaffCustRole.Click

    End Sub
    ''' <summary>
    ''' LabelControl22 takes lblTask's current text before lblTask is overwritten with the new
    ''' prompt, so the order of these two steps matters. The staff search controls are shown, the
    ''' customer search controls are hidden, and both staff lists are cleared.
    ''' </summary>
    Sub viewAssignMenu()
        LabelControl22.Text = lblTask.Text
        LabelControl22.Visible = True
        lblAssignTo.Visible = True
        txtStaffSearch.Visible = True
        btnStaffSearch.Visible = True
        txtCustNameSearch.Visible = False
        btnCustSearch.Visible = False
        lbStaffCustRole.Visible = False
        lsbStaff.Visible = False
        lsbStaff.Items.Clear()
        ListBoxControl1.Items.Clear()
        lblTask.Visible = True
        lblTask.Text = "Assign task: " + assignTaskName
        lblAssignTo.Visible = True
        txtStaffSearch.Visible = True
        btnStaffSearch.Visible = True
        lblAssignTo.Text = "Surname: "
    End Sub
    Private Sub btnStaffSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStaffSearch.Click

    End Sub
    ''' <summary>
    ''' role is passed as myRole to taskChildren and lookupID when child tasks are listed.
    ''' </summary>
    Private Sub lsbStaff_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsbStaff.SelectedIndexChanged
        role = "staff"
    End Sub
    ''' <summary>
    ''' Switches to tbAssignRoleTask, resets the edit-task lists, and fills lsbAssignChildTasks with
    ''' the names of the task's children. When assignTaskName is empty, the parent name is looked up
    ''' by ID instead.
    ''' </summary>
    Sub assignChildTasks(ByVal taskID As Integer)
        'get the child tasks of a given parent task
        taskAdminPage.SelectedTabPage = tbAssignRoleTask
        parentTaskName = assignTaskName
        lsbEditTask.Items.Clear()
        lsbEditTaskID.Items.Clear()
        lsbEditTask.Visible = False
        lsbEditTaskID.SelectedIndex = -1
        lsbAssignChildTasks.Visible = True
        lsbAssignChildTasks.Items.Clear()
        Dim drChildID As OleDb.OleDbDataReader = taskChildren(taskID, role)
        If parentTaskName.length = 0 Then
            parentTaskName = lookupID("agtaskadmin", "systaskadmin", taskID, "staskname", role)
        End If
        Do While drChildID.Read
            ' Each child ID is passed as a non-empty string, so lookupID takes its exact-match
            ' branch. A child with no matching row adds an empty entry.
            lsbAssignChildTasks.Items.Add(lookupID("agtaskadmin", "systaskadmin", drChildID("sysChildTask"), "staskname", role))
        Loop
        ' The reader is closed here, after all children are read, as the taskChildren contract
        ' requires.
        drChildID.Close()
        lsbAssignChildTasks.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Returns an open reader of the child task IDs (sysChildTask) of a task; the caller closes it.
    ''' </summary>
    Private Function taskChildren(ByVal taskID As Integer, ByVal myRole As String) As OleDb.OleDbDataReader
        ' OleDb binds parameters by position, not by name, so "sysTaskAdmin" is only a label for
        ' the single ? placeholder.
        Dim cmd As New OleDb.OleDbCommand
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = "SELECT sysChildTask FROM AGTASKCHILD WHERE sysTaskAdmin = ?"
        cmd.Parameters.AddWithValue("sysTaskAdmin", taskID)
        Return cmd.ExecuteReader
    End Function
    ''' <summary>
    ''' Returns idField of the row whose column equals value (or contains it when value is empty),
    ''' or "" when there is none.
    ''' </summary>
    Function lookupID(ByVal table As String, ByVal column As String, ByVal value As String, ByVal idField As String, ByVal myRole As String) As String
        ' Only value is passed as a parameter. table, column and idField are placed straight into
        ' the SQL text, so they must be real identifiers. For example, ("agtaskadmin",
        ' "systaskadmin", "42", "staskname") runs "Select staskname from agtaskadmin where
        ' systaskadmin = ?" with 42.
        Dim myTempCommand As New OleDbCommand
        myTempCommand.Connection = myDad.myOleConnection
        If value.Length = 0 Then
            myTempCommand.CommandText = "Select " & idField & " from " & table & " where " & column & " like ?"
            myTempCommand.Parameters.AddWithValue("?", "%" & value & "%")
        Else
            myTempCommand.CommandText = "Select " & idField & " from " & table & " where " & column & " = ?"
            myTempCommand.Parameters.AddWithValue("?", value)
        End If
        ' ExecuteScalar reads only the first column of the first row. When no row matches, it
        ' returns Nothing, and that maps to "".
        Dim result As Object = myTempCommand.ExecuteScalar()
        If result IsNot Nothing Then Return result
        Return ""
    End Function
    Private Sub btnStaffAssignTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStaffAssignTask.Click

    End Sub
    ''' <summary>
    ''' Counts rows through COUNT(field), which skips rows where that column is NULL. clause is raw
    ''' SQL, so callers must escape any quotes themselves. An empty clause counts the whole table.
    ''' tbl may list several tables separated by commas, with the join written inside clause, as
    ''' Button2_Click_2 does. For example, ("S3STAFF", "SURNAME", "surname like '%smi%'") becomes
    ''' SELECT COUNT(SURNAME) as numFound FROM S3STAFF WHERE surname like '%smi%'.
    ''' </summary>
    Function numFound(ByVal tbl As String, ByVal field As String, ByVal clause As String) As Integer
        Dim SQL2 As String
        Dim Cmd2 As New System.Data.OleDb.OleDbCommand
        If clause.Length = 0 Then
            SQL2 = "SELECT COUNT(" & field & ") as numFound FROM " & tbl
        Else
            SQL2 = "SELECT COUNT(" & field & ") as numFound FROM " & tbl & " WHERE " & clause
        End If
        Cmd2.Connection = myDad.myOleConnection
        Cmd2.CommandType = CommandType.Text
        Cmd2.CommandText = SQL2
        numFound = Cmd2.ExecuteScalar
    End Function
    ''' <summary>
    ''' Opens frmAlertAdmin on its first tab and fills its staff drop-down. The fill is called after
    ''' the form is embedded and its tab is chosen.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        AlertAdminPage.SelectedTabPage = XtraTabPage4
        XtraTabPage4.Controls.Clear()
        Dim f As New frmAlertAdmin
        f.myDad = myDad
        f.TopLevel = False
        f.Visible = True
        f.Dock = DockStyle.Fill
        f.BringToFront()
        XtraTabPage4.Controls.Add(f)
        f.XtraTabControl1.SelectedTabPageIndex = 0
        f.displayAssignAlertStaffDropDown()
    End Sub

    ''' <summary>
    ''' Same embedding as the previous handler, but opens the second tab (index 1) and loads the
    ''' assigned alerts.
    ''' </summary>
    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        AlertAdminPage.SelectedTabPage = XtraTabPage4
        XtraTabPage4.Controls.Clear()
        Dim f As New frmAlertAdmin
        f.myDad = myDad
        f.TopLevel = False
        f.Visible = True
        f.Dock = DockStyle.Fill
        f.BringToFront()
        XtraTabPage4.Controls.Add(f)
        f.XtraTabControl1.SelectedTabPageIndex = 1
        f.getAssignedAlerts()

    End Sub
    ''' <summary>
    ''' Returns the staff member's email, or "No email address found" both when no row matches and
    ''' when the column is NULL. The recordset is closed before each return.
    ''' </summary>
    Function getEmailAddress(ByVal userID As Integer) As String
        Dim rsEmail As New ADODB.Recordset
        rsEmail.ActiveConnection = myDad.myConnection
        rsEmail.Open("Select email from s3Staff where sysid = " & userID)
        If rsEmail.EOF Then
            rsEmail.Close()
            Return ("No email address found")
        End If
        rsEmail.MoveFirst()
        Dim email As Object = rsEmail.Fields("email").Value
        rsEmail.Close()
        If IsDBNull(email) Then Return ("No email address found")
        Return email

    End Function
    ''' <summary>
    ''' Builds the alert row from shared form state: taskID, assignStaffID and taskCompletionDate
    ''' are set earlier in the workflow. Both StartDate and dRemindDate get the completion date.
    ''' </summary>
    Private Sub btnAlert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlert.Click
        'add the alert to the agalerts table in BELLEROPHON
        lblAlert1.Text = lblAlert1.Text + System.Environment.NewLine & taskCompletionDate
        Dim str As String
        Dim cmd As OleDb.OleDbCommand
        Dim seed As Integer
        ' GetNewSeed supplies the new SYSALERTID. The same value is passed to audit, so the audit
        ' entry refers to the inserted row.
        seed = GetNewSeed(myDad)
        str = "INSERT INTO agALERTS (SYSALERTID, sysTaskAssign, SYSSTAFFID, subject, StartDate, dRemindDate, SNOTES) VALUES (" _
        & seed & "," _
        & taskID & "," _
        & assignStaffID & ", ?, '" _
        & Format(taskCompletionDate, "MM/dd/yyyy H:mm") & "','" _
        & Format(taskCompletionDate, "MM/dd/yyyy H:mm") & "', ?)"
        cmd = New OleDb.OleDbCommand
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = str
        ' Subject and notes fill the two ? placeholders in the order they are added. Swapping
        ' these two lines would swap the stored columns, because OleDb ignores the parameter
        ' names.
        cmd.Parameters.AddWithValue("@subject", txtAlertName.Text)
        cmd.Parameters.AddWithValue("@notes", memAlert.Text)
        Try
            cmd.ExecuteScalar()
            ' audit runs only after the insert succeeds. An exception from either call shows
            ' "Alert not added."
            audit(myDad.UserID, "agALERTS", "insert", seed, myDad)
            lblAlert4.Visible = True
            lblAlert4.Text = "Alert added. "
            Dim string1 As String = "A new alert has been added to your calender entitled " & _
                        txtAlertName.Text & " for further details please look in your calender " & _
                        "at date " & taskCompletionDate
        Catch ex As Exception
            lblAlert4.Visible = True
            lblAlert4.Text = "Alert not added."
        End Try
    End Sub
    ''' <summary>
    ''' BarButtonItem12, 13 and 14 each embed a new frmStaffRole in XtraTabPage1 in the same way.
    ''' </summary>
    Private Sub BarButtonItem12_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem12.ItemClick
        CustAdminPage.SelectedTabPage = XtraTabPage1
        XtraTabPage1.Controls.Clear()
        Dim f As New frmStaffRole
        f.myDad = myDad
        f.TopLevel = False
        f.Visible = True
        f.Dock = DockStyle.Fill
        f.BringToFront()
        XtraTabPage1.Controls.Add(f)
    End Sub
    Private Sub BarButtonItem13_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem13.ItemClick
        'assign a customer to a staff role
        CustAdminPage.SelectedTabPage = XtraTabPage1
        XtraTabPage1.Controls.Clear()
        Dim f As New frmStaffRole
        f.myDad = myDad
        f.TopLevel = False
        f.Visible = True
        f.Dock = DockStyle.Fill
        f.BringToFront()
        XtraTabPage1.Controls.Add(f)
    End Sub
    Private Sub BarButtonItem14_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem14.ItemClick
        'view all staff/role assignments
        CustAdminPage.SelectedTabPage = XtraTabPage1
        XtraTabPage1.Controls.Clear()
        Dim f As New frmStaffRole
        f.myDad = myDad
        f.TopLevel = False
        f.Visible = True
        f.Dock = DockStyle.Fill
        f.BringToFront()
        XtraTabPage1.Controls.Add(f)
    End Sub
    ''' <summary>
    ''' The form's inner tab is set before the form is embedded, and the old page content is cleared
    ''' only after the new form exists. The page title is then set to "Assign Customer Role".
    ''' </summary>
    Private Sub BarButtonItem15_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem15.ItemClick
        Dim f As New frmCustRole
        f.myDad = myDad
        CustAdminPage.SelectedTabPage = XtraTabPage1
        f.XtraTabControl1.SelectedTabPageIndex = 0
        f.TopLevel = False
        f.Visible = True
        f.Dock = DockStyle.Fill
        f.BringToFront()
        XtraTabPage1.Controls.Clear()
        XtraTabPage1.Controls.Add(f)
        XtraTabPage1.Text = "Assign Customer Role"
    End Sub
    ''' <summary>
    ''' Same steps as BarButtonItem15: a frmCustRole on its first inner tab, with the same page
    ''' title.
    ''' </summary>
    Private Sub BarButtonItem16_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem16.ItemClick
        'view all customer/staff role assignments
        CustAdminPage.SelectedTabPage = XtraTabPage1
        Dim f As New frmCustRole
        f.myDad = myDad
        CustAdminPage.SelectedTabPage = XtraTabPage1
        f.XtraTabControl1.SelectedTabPageIndex = 0
        f.TopLevel = False
        f.Visible = True
        f.Dock = DockStyle.Fill
        f.BringToFront()
        XtraTabPage1.Controls.Clear()
        XtraTabPage1.Controls.Add(f)
        XtraTabPage1.Text = "Assign Customer Role"
    End Sub
    ''' <summary>
    ''' Searches customer delivery addresses by name. The count joins through a comma table list
    ''' with the join in the WHERE clause, while the list query uses INNER JOIN; both apply the same
    ''' name and Delivery = 'Y' filter. A customer with several delivery addresses appears once per
    ''' address.
    ''' </summary>
    Private Sub Button2_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim jSql As String
        Dim n As Integer
        'search for customers from the search criteria entered
        n = numFound("s3Customer, s3CustomerAddresses", "Name", _
        "Name Like '%" & txtCustTaskSearch.Text.Replace("'", "''") & "%' AND Delivery = 'Y'" & _
        " and s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID")
        lsbCustFound.Items.Clear()
        lsbCustFoundID.Items.Clear()
        lsbCustFound.Visible = True
        Dim Cmd1 As New ADODB.Recordset
        jSql = "SELECT AccountNo, Name, s3CUSTOMER.SysID, " & _
        "Address1, Address2, Address3, PostCode FROM s3CUSTOMER "
        jSql = jSql + "INNER JOIN s3CUSTOMERADDRESSES ON s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID"
        jSql = jSql & " Where Name Like '%" & txtCustTaskSearch.Text.Replace("'", "''") & "%' AND Delivery = 'Y' Order by Name"
        Cmd1.ActiveConnection = myDad.myConnection
        Cmd1.Open(jSql)
        If (n > 0) Then
            Cmd1.MoveFirst()
            Do While Not Cmd1.EOF
                ' Each entry reads "AccountNo : Name - Address1 Address2 Address3, PostCode". The
                ' matching SysID goes into lsbCustFoundID at the same index.
                lsbCustFound.Items.Add(Cmd1.Fields("AccountNo").Value.ToString & " : " & Cmd1.Fields("Name").Value.ToString & " - " & Cmd1.Fields("Address1").Value.ToString & " " & Cmd1.Fields("Address2").Value.ToString _
                & " " & Cmd1.Fields("Address3").Value.ToString & ", " & Cmd1.Fields("PostCode").Value.ToString)
                lsbCustFoundID.Items.Add(Cmd1.Fields("sysid").Value)
                Cmd1.MoveNext()
            Loop
        Else
            ' The placeholder entry has no matching ID entry in lsbCustFoundID.
            lsbCustFound.Items.Add("No matches found.")
        End If
        Cmd1.Close()
    End Sub
    ''' <summary>
    ''' Handles both SelectedIndexChanged and Click, so one click can run it twice. The placeholder
    ''' text and an unset ID index are excluded before the selected ID is used in SQL.
    ''' </summary>
    Private Sub lsbCustFound_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsbCustFound.SelectedIndexChanged, lsbCustFound.Click
        lsbCustFoundID.SelectedIndex = lsbCustFound.SelectedIndex
        Dim found As Integer
        Dim custText As String
        If lsbCustFound.SelectedItem <> "No matches found." And (lsbCustFoundID.SelectedIndex <> -1) Then
            found = numFound("agtaskassign", "sysTaskAssign", "iCustID = " & lsbCustFoundID.SelectedItem)
            custText = "Customer " & lsbCustFound.SelectedItem & System.Environment.NewLine
            LabelControl27.Visible = True
            ' The view-tasks button appears only when the customer has at least one agtaskassign
            ' row.
            If found > 0 Then
                LabelControl27.Text = custText & found & " tasks found."
                btnViewCustTasks.Visible = True
            Else
                LabelControl27.Text = custText & "This customer has no tasks assigned to it."
                btnViewCustTasks.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the customers form inside the customer admin page, with bCRMMod set to True and given
    ''' the shared myDad.
    ''' </summary>
    Private Sub BarButtonItem22_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem22.ItemClick
        'open customers screen when in customer admin menu selected.
        XtraTabPage1.Controls.Clear()
        CustAdminPage.SelectedTabPage = XtraTabPage1
        Dim f As New frmCusts

        f.TopLevel = False
        f.Visible = True
        f.Dock = DockStyle.Fill
        f.BringToFront()
        f.bCRMMod = True
        f.myDad = myDad
        XtraTabPage1.Controls.Add(f)
    End Sub
    ''' <summary>
    ''' Adds an frmEvents in "add" mode to tbAddEvent. Unlike the other handlers, it does not switch
    ''' the selected tab page.
    ''' </summary>
    Private Sub BarButtonItem24_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        tbAddEvent.Controls.Clear()
        Dim f As New frmEvents
        f.myDad = myDad
        f.operation = "add"
        f.TopLevel = False
        f.Visible = True
        f.Dock = DockStyle.Fill
        f.BringToFront()
        tbAddEvent.Controls.Add(f)
    End Sub
    ''' <summary>
    ''' Same as the add handler, with operation "delete".
    ''' </summary>
    Private Sub BarButtonItem25_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        tbAddEvent.Controls.Clear()
        Dim f As New frmEvents
        f.myDad = myDad
        f.operation = "delete"
        f.TopLevel = False
        f.Visible = True
        f.Dock = DockStyle.Fill
        f.BringToFront()
        tbAddEvent.Controls.Add(f)
    End Sub
    ''' <summary>
    ''' Shows alerts with view "dept" in XtraTabPage4. These alert-view handlers do not call
    ''' BringToFront.
    ''' </summary>
    Private Sub BarButtonItem26_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        AlertAdminPage.SelectedTabPage = XtraTabPage4
        XtraTabPage4.Controls.Clear()
        Dim f As New frmViewAlerts
        f.view = "dept"
        f.myDad = myDad
        f.TopLevel = False
        f.Visible = True
        f.Dock = DockStyle.Fill
        XtraTabPage4.Controls.Add(f)
    End Sub
    ''' <summary>
    ''' Same embedding, with view "own".
    ''' </summary>
    Private Sub BarButtonItem27_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        'view own alerts
        AlertAdminPage.SelectedTabPage = XtraTabPage4
        XtraTabPage4.Controls.Clear()
        Dim f As New frmViewAlerts
        f.view = "own"
        f.myDad = myDad
        f.TopLevel = False
        f.Visible = True
        f.Dock = DockStyle.Fill
        XtraTabPage4.Controls.Add(f)
    End Sub
    ''' <summary>
    ''' Same embedding, with view "all".
    ''' </summary>
    Private Sub BarButtonItem23_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        ' view all alerts
        AlertAdminPage.SelectedTabPage = XtraTabPage4
        XtraTabPage4.Controls.Clear()
        Dim f As New frmViewAlerts
        f.view = "all"
        f.myDad = myDad
        f.TopLevel = False
        f.Visible = True
        f.Dock = DockStyle.Fill
        XtraTabPage4.Controls.Add(f)
    End Sub
End Class
