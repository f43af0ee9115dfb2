' Saves edits to a selected task assignment, creates alerts, searches tasks and filters the main
' task grid. Saving can first move the assignment and its alert to another staff member and notify
' them. It then rewrites escalation, notes and status on agTaskAssign and, when the completion
' date changed on an open task, the matching agAlerts row. All SQL runs through the OLE DB or
' ADODB connections held by myDad, and each successful write is followed by an audit call. Timer1
' reloads the grid on every tick, so the update handler pauses it while it works.
Imports adodb
Partial Public Class frmViewTasks
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnUpdateTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateTask.Click
        ' Stops the periodic grid reload so reLoadGrid cannot run partway through this handler's
        ' writes; it is switched back on at the end whatever happened in between.
        Timer1.Enabled = False
        Dim parentTask As Integer = 0
        Dim strTaskSQL As String, strAlertSQL As String

        ' Reassignment is only offered when the assignee combo no longer matches the stored
        ' assignee name.
        If assignedTo <> cbTaskAss.Text Then
            ' Goes ahead only when cMsgBox returns 1, the result compared for the first ("Yes")
            ' button.
            If s3GBcode.cMsgBox("Yes", "No", "Reassign task " & txtTaskName.Text.ToUpper & " to " & cbTaskAss.Text.ToUpper, "Reassign Task?", False, False) = 1 Then
                Dim updateTaskAssignTableSQL As String, updateAlertTableSQL As String, cmdInsertAssignTask As New System.Data.OleDb.OleDbCommand
                cmdInsertAssignTask.Connection = myDad.myOleConnection
                ' The new assignee's sysID is found by matching the combo text against forename +
                ' ' ' + surname in s3Staff. The same lookup is repeated for the alert statement
                ' below.
                updateTaskAssignTableSQL = "Update agTaskAssign set sysstaffid = " & getID("s3Staff", "forename + ' ' + surname", cbTaskAss.Text, "sysID") & " where sysTaskAssign = " & taskID
                ' Moving the alert to the new staff member also resets its Priority to 0.
                updateAlertTableSQL = "Update agAlerts set sysstaffid = " & getID("s3Staff", "forename + ' ' + surname", cbTaskAss.Text, "sysID") & ", Priority = 0 where sysTaskAssign = " & taskID
                Try
                    cmdInsertAssignTask.CommandText = updateTaskAssignTableSQL
                    cmdInsertAssignTask.ExecuteScalar()
                    audit(myDad.UserId, "agtaskassign", "update", taskID, myDad)
                    ' The nested Try means the alert is only reassigned once the task row update
                    ' has succeeded. A failure in either step shows its own message and does not
                    ' stop the rest of the handler.
                    Try
                        cmdInsertAssignTask.CommandText = updateAlertTableSQL
                        cmdInsertAssignTask.ExecuteScalar()
                        audit(myDad.UserId, "agAlerts", "update", taskID, myDad)
                    Catch ex As Exception
                        MsgBox("Error reassigning alert.", MsgBoxStyle.Critical, "Error")
                    End Try
                Catch myException As Exception
                    MsgBox("Error reassigning task.", MsgBoxStyle.Critical, "Error")
                End Try
                ' Runs even when the updates above failed, so the notice goes to whoever the task
                ' row now points at. The query joins the assignment to its staff member
                ' (sysStaffID = sysID) and to its task definition, and only the first row is used.
                Dim insertedTaskRST As New ADODB.Recordset
                insertedTaskRST.ActiveConnection = myDad.myConnection
                insertedTaskRST.Open("select userID, staskname, email, assigndate from agtaskassign tas, s3staff, agtaskadmin tad where tas.systaskadmin = tad.systaskadmin and sysStaffID = sysID and systaskassign = " & taskID)
                If Not insertedTaskRST.EOF Then
                    insertedTaskRST.MoveFirst()
                    SystemALERT(myDad, insertedTaskRST.Fields("userID").Value, "The task " & (insertedTaskRST.Fields("staskname").Value).ToString.ToUpper & " that has been assigned to you has been opened. Details should be in your alert calendar on date " & (insertedTaskRST.Fields("assigndate").Value).ToString.ToUpper)
                    ' An email is sent only when emailEnabled allows it for this task; the subject
                    ' and body reuse the upper-cased task name and assign date from the same row.
                    If emailEnabled(taskID, myDad) Then SendEmail("CRM@company.example", insertedTaskRST.Fields("email").Value, (insertedTaskRST.Fields("staskname").Value).ToString.ToUpper & " task activated", "The task " & (insertedTaskRST.Fields("staskname").Value).ToString.ToUpper & " has been assigned to you. Details should be in your alert calendar on date " & (insertedTaskRST.Fields("assigndate").Value).ToString.ToUpper, False, Nothing, "")
                End If
                insertedTaskRST.Close()
            End If
        End If

        ' When the completion date picker is hidden, the task's status is left alone and only
        ' escalation and notes are written. The alert statement then changes only the alert
        ' status. When the picker is shown, the status is saved too and the alert's remind date is
        ' set from the picker.
        If Not dtCompDate.Visible Then
            strTaskSQL = "Update agTaskAssign Set iEscalationID = " & getID("s3Staff", "forename + ' ' + surname", cbTaskEsc.Text, "sysID") & ", sNotes = '" & CheckString(txtTaskNotes.Text) & "' where sysTaskAssign = " & taskID
            strAlertSQL = "Update agAlerts set status = '" & CheckString(lsbStatus.SelectedItem) & "' where sysTaskAssign = " & taskID
        Else
            strTaskSQL = "Update agTaskAssign Set iEscalationID = " & getID("s3Staff", "forename + ' ' + surname", cbTaskEsc.Text, "sysID") & ", sStatus = '" & CheckString(lsbStatus.SelectedItem) & "', sNotes = '" & CheckString(txtTaskNotes.Text) & "' where sysTaskAssign = " & taskID
            ' The date is written as text using cnstDTBINFORMAT followed by a 24-hour time without
            ' a leading zero, e.g. 2:05 pm becomes "14:05".
            strAlertSQL = "Update agAlerts set dRemindDate = '" & Format(dtCompDate.DateTime, cnstDTBINFORMAT & " H:mm") & "', status = '" & CheckString(lsbStatus.SelectedItem) & "' where sysTaskAssign = " & taskID
        End If
        Dim myUpdateTaskCMD As New System.Data.OleDb.OleDbCommand
        myUpdateTaskCMD.Connection = myDad.myOleConnection
        myUpdateTaskCMD.CommandText = strTaskSQL
        ' One Try covers the task update and everything after it, so a failed task update skips
        ' the alert and child-task steps but still reaches reLoadGrid.
        Try
            myUpdateTaskCMD.ExecuteScalar()
            audit(myDad.UserId, "agTaskAssign", "update", taskID, myDad)
            TextEdit1.Text = "You have now updated the task " & txtTaskName.Text.ToUpper() & " that is assigned to " & assignedTo.ToUpper()
            TextEdit1.Enabled = True
            ' The alert row is rewritten only for an open task whose completion date in the picker
            ' differs from the stored compDate. An unchanged date leaves agAlerts untouched even
            ' if the status or notes changed.
            If status = "Open" Then
                If compDate <> dtCompDate.DateTime Then
                    myUpdateTaskCMD.CommandText = strAlertSQL
                    Try
                        myUpdateTaskCMD.ExecuteScalar()
                        audit(myDad.UserId, "agAlerts", "update", taskID, myDad)
                    Catch myException As Exception
                        MsgBox("Error updating Alerts table", MsgBoxStyle.Critical, "Error")
                    End Try
                End If


            End If
            If parentTask > 0 And lsbStatus.SelectedItem = "Complete" And RTrim(taskStatus) = "Open" Then
                If MsgBox("The task you've just closed has a child task. Do you wish to set this task to open?", MsgBoxStyle.YesNo, "Child Task Activation?") = MsgBoxResult.Yes Then
                    Dim myUpdateTaskAssignTableSQL As String = "Update agTaskAssign Set sStatus = 'Open' Where sysTaskAssign = " & parentTask
                    Dim updatealertSQL As String = "Update agAlerts Set Status = 'Closed', Priority = 1 Where sysTaskAssign = " & taskID
                    Dim updateparentSQL As String = "Update agAlerts Set Status = 'Open' Where sysTaskAssign = " & parentTask
                    TextEdit1.Text = "I shall activate the task " & parentTask
                    myUpdateTaskCMD.CommandText = myUpdateTaskAssignTableSQL
                    Try
                        myUpdateTaskCMD.ExecuteScalar()
                        audit(myDad.UserId, "agTaskAssign", "update", parentTask, myDad)
                        myUpdateTaskCMD.CommandText = updateparentSQL
                        myUpdateTaskCMD.ExecuteScalar()
                        audit(myDad.UserId, "agAlerts", "update", taskID, myDad)
                        myUpdateTaskCMD.CommandText = updatealertSQL
                        myUpdateTaskCMD.ExecuteScalar()
                        audit(myDad.UserId, "agAlerts", "update", parentTask, myDad)
                        TextEdit1.Text = "The above child task has now been activated."
                        Dim insertedTaskRST As New ADODB.Recordset
                        insertedTaskRST.ActiveConnection = myDad.myConnection
                        insertedTaskRST.Open("select userID, staskname, email, forename, surname, assigndate from agtaskassign tas, s3staff, agtaskadmin tad where tas.systaskadmin = tad.systaskadmin and sysStaffID = sysID and systaskassign = " & parentTask)
                        If Not insertedTaskRST.EOF Then
                            insertedTaskRST.MoveFirst()
                            SystemALERT(myDad, insertedTaskRST.Fields("userID").Value, "The task " & (insertedTaskRST.Fields("staskname").Value).ToString.ToUpper & " that has been assigned to you has been opened. Details should be in your alert calendar on date " & dtCompDate.DateTime.ToString.ToUpper)
                            If emailEnabled(parentTask, myDad) Then SendEmail("CRM@company.example", insertedTaskRST.Fields("email").Value, (insertedTaskRST.Fields("staskname").Value).ToString.ToUpper & " task activated", "The task " & (insertedTaskRST.Fields("staskname").Value).ToString.ToUpper & " has been assigned to you. Details should be in your alert calendar on date " & (insertedTaskRST.Fields("assigndate").Value).ToString.ToUpper, False, Nothing, "")
                            cMsgBoxOK("OK", "The task " & (insertedTaskRST.Fields("staskname").Value).ToString.ToUpper & " that is assigned to " & (insertedTaskRST.Fields("forename").Value).ToString.ToUpper & " " & (insertedTaskRST.Fields("surname").Value).ToString.ToUpper & " has been activated. They have been notified", "Linked task activated", False, True)
                        End If
                        insertedTaskRST.Close()
                    Catch myException As Exception
                        MsgBox("Error updating TaskAssign & Alert table for child status", MsgBoxStyle.Critical, "Error")
                    End Try
                Else
                    TextEdit1.Text = TextEdit1.Text & " The child task " & parentTask & " shall remain queued."
                End If
            End If
        Catch myException As Exception
            MsgBox("Error updating TaskAssign table", MsgBoxStyle.Critical, "Error")
        End Try
        ' Reached on every path, because all database errors above are caught, so the grid always
        ' refreshes and the timer always restarts.
        reLoadGrid()
        Timer1.Enabled = True
    End Sub


    ''' <summary>
    ''' Inserts one agAlerts row for an assignment, audits it, then notifies the assigned staff
    ''' member in-app and, if allowed, by email. Start, end and remind dates are stored as formatted
    ''' text. The end date is simply the remind date.
    ''' </summary>
    Sub createAlert(ByVal taskID As Integer, ByVal staffID As Integer, ByVal startDate As DateTime, ByVal remindDate As DateTime, ByVal subject As String, ByVal priority As Integer, ByVal status As String, ByVal parent As Integer, ByVal child As Integer, ByVal timeConstraint As Integer)
        Dim insertalertSQL As String, cmdInsertAlert As New System.Data.OleDb.OleDbCommand
        cmdInsertAlert.Connection = myDad.myOleConnection
        Dim customerName As String, endDate As DateTime, dayNo As String
        endDate = remindDate
        Dim maxAlertNo As Integer, taskName As String = txtTaskName.Text
        ' The customer name comes back as "0" when no s3Customer row matches, because lookupID
        ' returns 0 on no result.
        customerName = FixNull(lookupID("s3Customer", "sysID", customerID, "name", ""))
        dayNo = endDate.DayOfWeek
        ' The new sysAlertID comes from GetNewSeed rather than the database, and the same number
        ' is passed to audit.
        maxAlertNo = GetNewSeed(myDad)
        insertalertSQL = "Insert into agAlerts(sysAlertID, sysTaskAssign, sysStaffID, StartDate, dRemindDate, EndDate, Subject, Status, Priority, sNotes, iparenttask, ichildtask, bRemindSent, bEscSent) "
        insertalertSQL = insertalertSQL & " Values ("
        ' Only Subject and Status go in as parameters (the two ?). Notes pass through CheckString,
        ' and the remind/escalation-sent flags always start as 'False'.
        insertalertSQL = insertalertSQL & maxAlertNo & "," & taskID & "," & staffID & ",'" & Format(startDate, cnstDTBINFORMAT & " H:mm") & "', '" & Format(endDate, cnstDTBINFORMAT & " H:mm") & "','" & Format(remindDate, cnstDTBINFORMAT & " H:mm") & "', ?, ?, " & priority & ", '" & CheckString(MemoEdit2.Text) & "', " & parent & "," & child & ", 'False','False')"
        cmdInsertAlert.CommandText = insertalertSQL
        ' OLE DB parameters bind by position, not name, so these two calls must stay in the same
        ' order as the ? marks: subject first, then status. A Nothing argument is stored as an
        ' empty string.
        cmdInsertAlert.Parameters.AddWithValue("?", If(subject, ""))
        cmdInsertAlert.Parameters.AddWithValue("?", If(status, ""))
        Try
            cmdInsertAlert.ExecuteScalar()
            audit(myDad.UserId, "agAlerts", "insert", maxAlertNo, myDad)
            ' Maps the staff sysID to its userID. Notification is skipped entirely when that
            ' yields 0 or less.
            Dim myUserID As Integer = getID("s3Staff", "sysID", staffID, "userID")
            Dim myEmail As String = lookupID("s3Staff", "userID", myUserID, "email", "")
            If myUserID > 0 Then
                Try
                    Dim systemText As String = "A new task has been assigned to you. Details should be in your alert calendar on date " & remindDate
                    SystemALERT(myDad, myUserID, systemText)
                    ' Email needs both a non-empty address and emailEnabled to be true for the
                    ' task. The message reuses the in-app alert text.
                    If myEmail.Length > 0 Then If emailEnabled(taskID, myDad) Then SendEmail("CRM@company.example", myEmail, "New Task Assigned", systemText, False, Nothing, "")
                Catch ex As Exception
                    MsgBox("Error with systemAlert", MsgBoxStyle.Critical, "Error")
                End Try
            End If
        Catch myException As Exception
            MsgBox("There has been an error in adding the alert.", MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the idField column of the first row where column matches value, as a string. Table
    ''' and column names are concatenated into the SQL and only the value is a parameter.
    ''' </summary>
    Function lookupID(ByVal table As String, ByVal column As String, ByVal value As String, ByVal idField As String, ByVal myRole As String) As String
        Dim myCMD As System.Data.OleDb.OleDbCommand
        myCMD = New System.Data.OleDb.OleDbCommand
        myCMD.Connection = myDad.myOleConnection
        Dim sqlST As String, myValue As String, myRST As ADODB.Recordset

        myValue = value
        myRST = New ADODB.Recordset
        myValue = value
        ' An empty value is turned into a LIKE '%%' search, which matches any non-null value in
        ' the column, so the first such row is returned.
        If value.Length = 0 Then
            sqlST = "Select " & idField & " as idField from " & table & " where " & column & " like ?"
            myCMD.Parameters.AddWithValue("?", "%" & myValue & "%")
        Else
            sqlST = "Select " & idField & " as idField from " & table & " where " & column & " = ?"
            myCMD.Parameters.AddWithValue("?", myValue)
        End If
        myCMD.CommandText = sqlST
        ' ExecuteScalar yields Nothing when no row matches, which becomes "0". A DB null in the
        ' found row is passed to FixNull instead.
        Dim result As Object = myCMD.ExecuteScalar()
        If result IsNot Nothing Then
            Return FixNull(result)
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Opens the alert calendar as a child form inside a new tab. The tab goes on myMum's tab
    ''' control when the form was opened from the user menu, otherwise on this form's own tab
    ''' control.
    ''' </summary>
    Private Sub btncalendar_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim frmViewCustAlerts As New frmViewAlerts, myTab2 As New DevExpress.XtraTab.XtraTabPage
        If bFromUserMenu Then
            myMum.XtraTabControl1.TabPages.Add(myTab2)
            myMum.XtraTabControl1.SelectedTabPage = myTab2
        Else
            XtraTabControl1.TabPages.Add(myTab2)
            XtraTabControl1.SelectedTabPage = myTab2
        End If
        myTab2.Controls.Clear()
        frmViewCustAlerts.myDad = myDad
        frmViewCustAlerts.custID = userID
        frmViewCustAlerts.view = "viewTasks"
        frmViewCustAlerts.taskID = taskID
        frmViewCustAlerts.myAlertSQL = findAlertSQL
        ' A form must be made non-top-level before WinForms allows it to be added to another
        ' control's Controls collection below.
        frmViewCustAlerts.TopLevel = False
        frmViewCustAlerts.Visible = True
        frmViewCustAlerts.Dock = DockStyle.Fill
        frmViewCustAlerts.BringToFront()
        myTab2.Controls.Add(frmViewCustAlerts)
        myTab2.Text = "View Customer Alerts"
    End Sub
    ''' <summary>
    ''' Builds and runs the task search from the search panel and shows the results in
    ''' grdTaskSearch.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaskFind2.Click
        Dim taskDA As System.Data.OleDb.OleDbDataAdapter, taskDS As DataSet
        taskDS = New DataSet
        Dim globalCampaign As Boolean = False, assigned As Integer = 0, department As Integer = 0
        ' Only the first non-empty filter in the order assignee, department, status is turned into
        ' an ID. For example, with both an assignee and a department chosen, only the assignee
        ' restricts the results.
        If cmbAssSearch.Text <> "" Then
            globalCampaign = True
            assigned = getID("s3staff", "forename + ' ' + surname", cmbAssSearch.Text, "sysid")
        ElseIf cmdDeptSearch.Text <> "" Then
            globalCampaign = True
            department = getID("s3STAFFDEPARTMENTS", "DEPARTMENT", cmdDeptSearch.Text, "SYSID")
        ElseIf cmdStatusSearch.Text <> "" Then
            globalCampaign = True
        End If
        findTaskSQL = "SELECT sysTaskAssign, iChildTask, iParentTask, s.ForeName + ' ' + s.Surname as [Assigned To], sTaskName as [Task Name], sDesc as Description, sStatus as Status, s2.ForeName + ' ' + s2.SurName as Escalation "
        findTaskSQL = findTaskSQL & "FROM AGTASKADMIN, AGTASKASSIGN, S3STAFF s,  S3STAFF s2 WHERE "
        ' Single quotes in the typed name are doubled, so O'Neil becomes LIKE '%O''Neil%'. An
        ' empty box matches every task name.
        findTaskSQL = findTaskSQL & "STASKNAME LIKE '%" & TextEdit5.Text.Replace("'", "''") & "%'"
        If assigned > 0 Then findTaskSQL = findTaskSQL & " AND AGTASKASSIGN.SYSSTAFFID = " & assigned
        If department > 0 Then findTaskSQL = findTaskSQL & " AND s.DEPARTMENT = " & department
        ' The status filter is always added; an empty status gives LIKE '%%', which keeps every
        ' row with a non-null status.
        findTaskSQL = findTaskSQL & " AND sSTATUS LIKE '%" & cmdStatusSearch.Text.Replace("'", "''") & "%'"
        ' The joins are written as WHERE conditions. s is the assignee and s2 the escalation
        ' contact, so a task whose iEscalationID matches no staff row is left out of the results.
        findTaskSQL = findTaskSQL & " AND S.SYSID = agTASKASSIGN.sysStaffID AND AGTASKADMIN.SYSTASKADMIN = AGTASKASSIGN.SYSTASKADMIN AND iESCALATIONID = s2.SYSID"
        taskDA = New System.Data.OleDb.OleDbDataAdapter(findTaskSQL, myDad.myOleConnection)
        taskDA.Fill(taskDS, "Tasks")
        grdTaskSearch.DataSource = taskDS.Tables("Tasks")
        If taskDS.Tables("Tasks").Rows.Count > 0 Then
            btnTaskFind2.Text = "Search"
            btnTaskFind2.BringToFront()
            grdTaskSearch.Visible = True
            ' Hides the three leading ID columns (sysTaskAssign, iChildTask, iParentTask), which
            ' stay in the data source for later use.
            GridView5.Columns(0).Visible = False
            GridView5.Columns(1).Visible = False
            GridView5.Columns(2).Visible = False
        Else
            grdTaskSearch.Visible = False
            cMsgBoxOK("OK", "No tasks were found.", "Nothing Found", True, True)
        End If
    End Sub
    ''' <summary>
    ''' Any error during the periodic reload is swallowed so the timer keeps ticking. Focus is put
    ''' back on selectedRow after each reload.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            reLoadGrid()
            GridView1.FocusedRowHandle = selectedRow
        Catch myex As Exception
        End Try
    End Sub
    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        reLoadGrid()
    End Sub

    Private Sub cbMonthFilter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMonthFilter.SelectedIndexChanged
        ' viewMonth is set before reLoadGrid runs, so the reload sees the newly chosen month
        ' index.
        viewMonth = cbMonthFilter.SelectedIndex
        reLoadGrid()
    End Sub

    ''' <summary>
    ''' Builds a DevExpress grid filter from the status and task-type combos and applies it to
    ''' GridView1. An empty or "All" status adds no status condition. Status "Open" with type "Call"
    ''' gives Status = 'Open' AND [Task Type] = 'Call', and with both combos empty the filter is
    ''' cleared.
    ''' </summary>
    Public Sub getFilters()
        Dim filterString As String = ""
        If ComboBoxEdit3.Text <> "" And ComboBoxEdit3.Text <> "All" Then
            filterString = "Status = '" & ComboBoxEdit3.Text & "'"
        End If
        If cbTaskType.Text <> "" Then
            If filterString <> "" Then
                filterString = filterString & " AND [Task Type] = '" & cbTaskType.Text & "'"
            Else
                filterString = "[Task Type] = '" & cbTaskType.Text & "'"
            End If
        End If
        GridView1.ActiveFilterString = filterString
    End Sub

    Public Sub assignCampaignTask(ByVal taskID As Integer)

        Dim ContactID As Integer = 0
        Dim CampSearchCMD As System.Data.OleDb.OleDbCommand
        CampSearchCMD = New System.Data.OleDb.OleDbCommand
        CampSearchCMD.Connection = myDad.myOleConnection

    End Sub
End Class
