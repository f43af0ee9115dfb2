' Lets a user assign a task to a staff member, optionally for a customer. The user picks a task
' type, a task, a status, start and completion dates and an optional linked product, order,
' purchase order or campaign, and the form inserts an agTASKASSIGN row and then alerts the
' assignee. The caller must set myDad, myCustFrm, custID, assignType and the role or staff fields
' before Load, because assignTaskScreen reads them at once. For customer work the assignee and
' escalation person are resolved in three tiers: exclusive customer staffing, then default
' staffing for the customer type, then default staffing for the role alone. The shared fields
' staffAssignee, escalationID, taskID, taskStatus, the two dates and insertField are filled by the
' event handlers and read together by the save button.
Imports System.Data.OleDb, ADODB
Public Class frmAssignTasks

    ''' <summary>
    ''' Parent form supplying both connections used here: myConnection for ADODB recordsets and
    ''' myOleConnection for OleDb commands. It also supplies UserId for auditing, so it must be set
    ''' before the form loads.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Customer form whose task tab caption is refreshed after a save and whose "AssignTask" tab
    ''' page is removed on cancel.
    ''' </summary>
    Public myCustFrm As frmCusts
    ''' <summary>
    ''' Zero means no customer. A positive value, together with assignType "customer", selects the
    ''' customer path in assignTaskScreen. On save it decides whether createAlert or a plain
    ''' SystemALERT is used.
    ''' </summary>
    Public custID As Integer = 0
    ''' <summary>
    ''' Used only in the exclusive-staffing query of assignTaskScreen. Every other role lookup
    ''' resolves roleName through getID against agjobroles.
    ''' </summary>
    Public roleID As Integer = 0
    Public roleName As String = ""
    Public staffID As Integer = 0
    ''' <summary>
    ''' The assignee's staff sysID. It must be above zero, together with escalationID, or the save
    ''' inserts nothing.
    ''' </summary>
    Public staffAssignee As Integer = 0
    Public staffname As String = ""
    Public escalationName As String = ""
    Public escalationID As Integer = 0
    ''' <summary>
    ''' Compared against the exact lowercase text "customer", so any other casing takes the
    ''' staff-member path.
    ''' </summary>
    Public assignType As String = ""
    Private parentTaskID As Integer
    Private custName As String = ""
    Private taskName As String = ""
    Private taskStatus As String = ""
    ''' <summary>
    ''' Completion date, always derived as taskStartDate plus iTimeConstraint days. It is
    ''' recalculated whenever a task is picked or the start picker changes.
    ''' </summary>
    Private taskCompDate As Date
    Private taskStartDate As Date
    ''' <summary>
    ''' Number of days a task is allowed, read from agTaskAdmin when a task is picked.
    ''' </summary>
    Private iTimeConstraint As Integer = 0
    ''' <summary>
    ''' Hours subtracted from the completion date to give the alert's reminder time in createAlert.
    ''' </summary>
    Private iRemindHours As Integer = 0
    Private messageUserID As Integer = 0
    Private emailAddress As String = ""
    Private taskID As Integer = 0
    Private childTaskID As Integer = 0
    ''' <summary>
    ''' Column of agTASKASSIGN that receives the selected linked item's ID. The search button sets
    ''' it from the task type, so a save uses whatever the last search set, with iProdID as the
    ''' default.
    ''' </summary>
    Dim insertField As String = "iProdID"

    ''' <summary>
    ''' S3STAFF is joined twice under the aliases s and s2, so each assignment row carries both the
    ''' assignee's and the escalation person's full name. The loop then steps through every row to
    ''' EOF before closing.
    ''' </summary>
    Public Sub viewAssignedTask()
        Dim strSQL As String
        strSQL = "SELECT sysTaskAssign, iChildTask, iParentTask, s.ForeName + ' ' + s.Surname as [Assigned To], sTaskName, sDesc, sStatus, s2.ForeName + ' ' + s2.SurName as Escalation, remindHours "
        strSQL += "FROM AGTASKADMIN, AGTASKASSIGN, S3STAFF s,  S3STAFF s2 "
        strSQL += "WHERE S.SYSID = SYSSTAFFID AND AGTASKADMIN.SYSTASKADMIN = AGTASKASSIGN.SYSTASKADMIN AND iESCALATIONID = s2.SYSID"

        Dim rsTasks As New ADODB.Recordset
        rsTasks.ActiveConnection = myDad.myConnection
        rsTasks.Open(strSQL)
        If Not rsTasks.EOF Then rsTasks.MoveNext()
        Do Until rsTasks.EOF
            rsTasks.MoveNext()
        Loop
        rsTasks.Close()
    End Sub

    ''' <summary>
    ''' Fills the task-type combo with a blank first entry, Customer and Campaign. Order and
    ''' Purchase Order are added only when cnstbCRMVer is False. The chosen text drives both the
    ''' task list and the search query.
    ''' </summary>
    Sub popLB()
        ComboBoxEdit1.Properties.Items.Clear()
        ComboBoxEdit1.Properties.Items.Add("")
        ComboBoxEdit1.Properties.Items.Add("Customer")
        ComboBoxEdit1.Properties.Items.Add("Campaign")

        If cnstbCRMVer = False Then
            ComboBoxEdit1.Properties.Items.Add("Order")
            ComboBoxEdit1.Properties.Items.Add("Purchase Order")
        End If

    End Sub

    ''' <summary>
    ''' Returns the first idField value whose column equals value, or 0 when no row matches. Single
    ''' quotes are doubled so names containing apostrophes still match. Column may be an expression:
    ''' the save passes "Forename + ' ' + Surname" to resolve a display name to a staff sysID.
    ''' Numeric arguments arrive converted to strings by the ByVal String parameter.
    ''' </summary>
    Public Function getID(ByVal table As String, ByVal column As String, ByVal value As String, ByVal idField As String) As Integer
        Dim rsID As New ADODB.Recordset
        Dim strSQL As String
        ' An empty value produces LIKE '%%', which matches any non-null value of the column, so
        ' the first such row's id comes back.
        If value.Length = 0 Then
            strSQL = "Select " & idField & " from " & table & " where " & column & " like '%" & Replace(value, "'", "''") & "%'"
        Else
            strSQL = "Select " & idField & " from " & table & " where " & column & " = '" & Replace(value, "'", "''") & "'"
        End If

        rsID.ActiveConnection = myDad.myConnection
        rsID.Open(strSQL)

        ' When several rows match, only the first row's value is returned.
        If rsID.EOF Then
            getID = 0
        Else
            rsID.MoveFirst()
            getID = rsID.Fields(idField).Value
        End If
    End Function

    ''' <summary>
    ''' Fills the task-type list before building the assignment screen; assignTaskScreen itself does
    ''' not depend on that list.
    ''' </summary>
    Private Sub frmTasks_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call popLB()
        Call assignTaskScreen()
    End Sub

    ''' <summary>
    ''' Builds the screen from the fields the caller set. For a customer it either resolves staff
    ''' for the preset role or lists customer roles to choose from; otherwise it shows the preset
    ''' staff and escalation names. In every case it then fills the status list and the assignee and
    ''' escalation combos.
    ''' </summary>
    Sub assignTaskScreen()

        ' Remembers whether this method had to enable LabelControl13, so the label can be returned
        ' to its disabled state at the end.
        Dim blnEnableSallassign As Boolean = False

        ' Both conditions are needed: a customer ID with any other assignType falls through to the
        ' staff-member message.
        If custID > 0 And assignType = "customer" Then
            'so we are assigning a task to a customer
            'Need to ask if we are assigning by role or to a user.
            'If it's a user then we are quite happy.
            'We need to ask again if we are assigning to a staff member
            'but isn't it the same rota as if we were assigning from a task
            'screen

            'To assign a staff member within the customer we need to check
            'a) do they have an exclusive profiling metric
            'b) if not does the general customer role check catch them.

            'Firstly, we need to get customers postcode. If blank then need to prompt of default assignee.
            'Also I have forced the first assign function to assign at delivery text Y only

            TextEdit2.Text = ""

            ' Reads the customer's name for the prompts and the final confirmation; it stays empty
            ' when the customer row is missing.
            Dim rsName As New ADODB.Recordset
            Dim strSQL As String, strMsg As String
            strSQL = "Select * from s3Customer where sysID = " & custID

            rsName.ActiveConnection = myDad.myConnection
            rsName.Open(strSQL)
            If Not rsName.EOF Then
                rsName.MoveFirst()
                custName = rsName.Fields("name").Value
            Else
                custName = ""
            End If
            rsName.Close()

            strMsg = "You wish to assign a task to the customer " & custName.ToUpper & Environment.NewLine
            strMsg += "Do you want to assign the task to the customer role " & roleName.ToUpper & "?"
            ' A return of 1 keeps the preset roleName and resolves staff for it straight away. Any
            ' other result shows the role list so the user can choose a role.
            If cMsgBox("Yes", "No", strMsg, "Task Assign", False, False) = 1 Then
                'if not go for the second option offered from the listbox
                If LabelControl13.Enabled = False Then
                    LabelControl13.Enabled = True
                    blnEnableSallassign = True
                End If
                LabelControl13.Text = "You wish to assign a task for the customer " & custName.ToUpper & Environment.NewLine
                LabelControl13.Text += "To the customer role " & roleName.ToUpper


                ' Reads the delivery address flagged 'Y'. Mid keeps the first two characters of
                ' the postcode, so "AB1 2CD" gives "AB". intType, the customer type, stays 0 when
                ' there is no delivery address, and the tier-two query then filters on type 0.
                Dim strPostcode As String = "", intType As Integer = 0
                Dim rsPostcode As New ADODB.Recordset
                rsPostcode.ActiveConnection = myDad.myConnection
                rsPostcode.Open("Select postcode, type from s3customeraddresses, s3customer where s3customer.sysid = customerid and customerid = " & custID & " and delivery ='Y'")
                If Not rsPostcode.EOF Then
                    rsPostcode.MoveFirst()
                    strPostcode = rsPostcode.Fields("postcode").Value
                    strPostcode = Mid(strPostcode, 1, 2)
                    intType = rsPostcode.Fields("type").Value
                End If

                ' Tier one: staff assigned exclusively to this customer for roleID. The first row
                ' is taken as it stands, and no rota column is touched.
                Dim rsStaffAssignment As New ADODB.Recordset
                strSQL = "Select s.sysid as AssignID, s.forename + ' ' + s.surname as AssignName, s2.sysid as EscID, s2.forename + ' ' + s2.surname as EscName " & _
                       "from s3Staff s, s3Staff s2, agcustStaffAssign csa " & _
                       "where iCustID = " & custID & " and iRoleID = " & roleID & " and csa.staffID = s.sysID and csa.escstaffid = s2.sysid "
                rsStaffAssignment.ActiveConnection = myDad.myConnection
                rsStaffAssignment.Open(strSQL)

                If Not rsStaffAssignment.EOF Then
                    rsStaffAssignment.MoveFirst()

                    staffname = rsStaffAssignment.Fields("AssignName").Value
                    staffAssignee = rsStaffAssignment.Fields("AssignID").Value
                    escalationName = rsStaffAssignment.Fields("EscName").Value
                    escalationID = rsStaffAssignment.Fields("EscID").Value

                    rsStaffAssignment.Close()
                Else
                    rsStaffAssignment.Close()

                    'Assign people without an exclusive customer role base
                    rsStaffAssignment.Open("Select csd.sysid as defID, s.sysid as AssignID, s.forename + ' ' + s.surname as AssignName, s2.sysid as EscID, s2.forename + ' ' + s2.surname as EscName " & _
                             "from s3Staff s, s3Staff s2, agcuststaffdefault csd " & _
                             "where icusttype = " & intType & " and csd.staffID = s.sysID and csd.escstaffid = s2.sysid and iroleID = " & getID("agjobroles", "sjobrole", roleName, "sysjobroles") & " order by assignment asc")
                    If Not rsStaffAssignment.EOF Then
                        ' The chosen default row's assignment value is overwritten with the value
                        ' from GetNewSeed. If that update fails a message is shown, but the staff
                        ' from the row are still taken.
                        Dim cmdAssign As New System.Data.OleDb.OleDbCommand
                        cmdAssign.Connection = myDad.myOleConnection
                        Dim strSQLCR As String = "update agcuststaffdefault set assignment = " & GetNewSeed(myDad) & " where sysID = " & rsStaffAssignment.Fields("defID").Value
                        cmdAssign.CommandText = strSQLCR
                        Try
                            cmdAssign.ExecuteScalar()
                        Catch ex As Exception
                            cMsgBoxOK("OK", "Error updating task assignment rota", "Error", True, True)
                        End Try

                        staffname = rsStaffAssignment.Fields("AssignName").Value
                        staffAssignee = rsStaffAssignment.Fields("AssignID").Value
                        escalationName = rsStaffAssignment.Fields("EscName").Value
                        escalationID = rsStaffAssignment.Fields("EscID").Value

                        rsStaffAssignment.Close()
                    Else
                        rsStaffAssignment.Close()
                        ' Tier three: default staffing for the role regardless of customer type,
                        ' chosen and updated the same way as tier two.
                        rsStaffAssignment.Open("Select csd.sysid as defID, s.sysid as AssignID, s.forename + ' ' + s.surname as AssignName, s2.sysid as EscID, s2.forename + ' ' + s2.surname as EscName " & _
                                "from s3Staff s, s3Staff s2, agcuststaffdefault csd " & _
                                "where csd.staffID = s.sysID and csd.escstaffid = s2.sysid and iroleID = " & getID("agjobroles", "sjobrole", roleName, "sysjobroles") & " order by assignment asc")
                        If Not rsStaffAssignment.EOF Then
                            Dim cmdAssign As New System.Data.OleDb.OleDbCommand
                            cmdAssign.Connection = myDad.myOleConnection
                            Dim strSQLCR As String = "update agcuststaffdefault set assignment = " & GetNewSeed(myDad) & " where sysID = " & rsStaffAssignment.Fields("defID").Value
                            cmdAssign.CommandText = strSQLCR
                            Try
                                cmdAssign.ExecuteScalar()
                            Catch ex As Exception
                                cMsgBoxOK("OK", "Error updating task assignment rota", "Error", True, True)
                            End Try

                            staffname = rsStaffAssignment.Fields("AssignName").Value
                            staffAssignee = rsStaffAssignment.Fields("AssignID").Value
                            escalationName = rsStaffAssignment.Fields("EscName").Value
                            escalationID = rsStaffAssignment.Fields("EscID").Value

                            rsStaffAssignment.Close()
                        Else
                            ' When no tier finds anyone, the staff and escalation fields keep
                            ' whatever the caller set.
                            rsStaffAssignment.Close()
                        End If
                    End If

                End If
            Else
                'With this branch we need to ask which role to assign
                'We need to populate the second listbox with just the Customer job roles.
                'If the role is chosen then we need to disable the task assign to staff member stuff
                'The options are
                'A.  You are assigning a new task or a list of tasks to a customer
                'B.  You have started the process in the assign task param screen when wading through a task.

                Dim rsRoles As New ADODB.Recordset
                ' Only roles whose sTaskType is 'Customer' are listed. Picking one fires
                ' lbRoles_SelectedIndexChanged, which resolves the staff.
                strSQL = "Select * from agJobRoles where sTaskType = 'Customer' order by sJobRole"
                rsRoles.ActiveConnection = myDad.myConnection
                rsRoles.Open(strSQL)

                With ListBoxControl6
                    .Visible = True
                    .Items.Clear()
                    If Not rsRoles.EOF Then
                        rsRoles.MoveFirst()
                        Do Until rsRoles.EOF
                            .Items.Add(rsRoles.Fields("sJobRole").Value)
                            rsRoles.MoveNext()
                        Loop
                    End If
                End With
                rsRoles.Close()

                LabelControl13.Text = "You wish to assign a task for the customer " & custName.ToUpper & Environment.NewLine
                LabelControl13.Text += "Please choose to which customer role you would like to assign the task."
            End If

            'We only disabled in order for the user to understand either it goes to a particular role
            'or it goes to a particular staff member
            If blnEnableSallassign = True Then LabelControl13.Enabled = False
        Else
            LabelControl13.Text = "You wish to assign a task to the staff member: " & staffname.ToUpper() & ". The escalation member of staff is: " & escalationName.ToUpper
        End If

        With ListBoxControl7
            .Items.Clear()
            'Sort out task status
            Dim rsStatus As New ADODB.Recordset

            rsStatus.ActiveConnection = myDad.myConnection
            ' rtrim removes trailing padding so the lookup of the exact text "Open" below can find
            ' its item.
            rsStatus.Open("Select rtrim(sStatus) as sStatus from agStatus order by sStatus")
            If Not rsStatus.EOF Then
                rsStatus.MoveFirst()
                Do Until rsStatus.EOF
                    .Items.Add(rsStatus.Fields("sStatus").Value)
                    rsStatus.MoveNext()
                Loop

                ' Preselects "Open" as the default status.
                .SetSelected(.Items.IndexOf("Open"), True)
            End If
            rsStatus.Close()
        End With

        'Sort Out Escalation Person and Assignee (if necessary)
        Dim strUserSQL As String
        ' Lists only staff linked to an enabled user. The "forename surname" text matches the
        ' expression getID uses on save to turn a name back into a staff ID.
        strUserSQL = "select forename, surname from s3user, s3staff where s3user.enabled = 1 and s3staff.userid = s3user.sysid and (userid is not null and userid <> 0)"
        strUserSQL += " order by surname, forename"

        Dim rsUsers As ADODB.Recordset = New ADODB.Recordset
        rsUsers.ActiveConnection = myDad.myConnection
        rsUsers.Open(strUserSQL)

        If Not rsUsers.EOF Then
            rsUsers.MoveFirst()
            Do Until rsUsers.EOF
                cbEsc.Properties.Items.Add((rsUsers.Fields("forename").Value & " ") & rsUsers.Fields("surname").Value)
                cbAssignee.Properties.Items.Add((rsUsers.Fields("forename").Value & " ") & rsUsers.Fields("surname").Value)
                rsUsers.MoveNext()
            Loop
        End If

        rsUsers.Close()

    End Sub

    ''' <summary>
    ''' Takes the chosen customer role and resolves its assignee and escalation person with the same
    ''' three tiers as assignTaskScreen. Here the role ID is always found by name through getID
    ''' rather than taken from roleID.
    ''' </summary>
    Private Sub lbRoles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxControl6.SelectedIndexChanged

        roleName = ListBoxControl6.SelectedValue
        'so we need to take the customer role id
        'and blast it into staff assigned for that role.

        Dim rsStaffAssignment As New ADODB.Recordset
        Dim strSQL As String
        strSQL = "Select s.sysid as AssignID, s.forename + ' ' + s.surname as AssignName, s2.sysid as EscID, s2.forename + ' ' + s2.surname as EscName " & _
               "from s3Staff s, s3Staff s2, agcustStaffAssign csa " & _
               "where iCustID = " & custID & " and iRoleID = " & getID("agjobroles", "sjobrole", roleName, "sysjobroles") & " and csa.staffID = s.sysID and csa.escstaffid = s2.sysid"
        rsStaffAssignment.ActiveConnection = myDad.myConnection
        rsStaffAssignment.Open(strSQL)

        'So, if we don't find anyone there then we are going to assign to the first entry
        'in the default staffing checking against the role assigned.
        'if we find an exclusive staffing to that customer we take them regardless
        'alternatively if there is not an exclusive staffing then we can test against the default staffing structure

        'Checking against exclusive staffing
        Dim strPostcode As String = "", intType As Integer = 0
        ' Delivery-address type for the tier-two query; it stays 0 when the customer has no 'Y'
        ' delivery address.
        Dim rsPostcode As New ADODB.Recordset
        rsPostcode.ActiveConnection = myDad.myConnection
        rsPostcode.Open("Select postcode, type from s3customeraddresses, s3customer where s3customer.sysid = customerid and customerid = " & custID & " and delivery ='Y'")
        If Not rsPostcode.EOF Then
            rsPostcode.MoveFirst()
            strPostcode = rsPostcode.Fields("postcode").Value
            strPostcode = Mid(strPostcode, 1, 2)
            intType = rsPostcode.Fields("type").Value
        End If

        ' A tier-one exclusive match is used as it stands, with no rota update.
        If Not rsStaffAssignment.EOF Then
            rsStaffAssignment.MoveFirst()

            staffname = rsStaffAssignment.Fields("AssignName").Value
            staffAssignee = rsStaffAssignment.Fields("AssignID").Value
            escalationName = rsStaffAssignment.Fields("EscName").Value
            escalationID = rsStaffAssignment.Fields("EscID").Value

        Else
            rsStaffAssignment.Close()

            'Assign people without an exclusive customer role base
            rsStaffAssignment.Open("Select csd.sysid as defID, s.sysid as AssignID, s.forename + ' ' + s.surname as AssignName, s2.sysid as EscID, s2.forename + ' ' + s2.surname as EscName " & _
                     "from s3Staff s, s3Staff s2, agcuststaffdefault csd " & _
                     "where icusttype = " & intType & " and csd.staffID = s.sysID and csd.escstaffid = s2.sysid and iroleID = " & getID("agjobroles", "sjobrole", roleName, "sysjobroles") & " order by assignment asc")
            ' Tier two: the row with the lowest assignment value for this customer type and role
            ' is chosen, and its assignment is overwritten with the GetNewSeed value.
            If Not rsStaffAssignment.EOF Then
                Dim cmdAssign As New System.Data.OleDb.OleDbCommand
                cmdAssign.Connection = myDad.myOleConnection
                Dim strSQLCR As String = "update agcuststaffdefault set assignment = " & GetNewSeed(myDad) & " where sysID = " & rsStaffAssignment.Fields("defID").Value
                cmdAssign.CommandText = strSQLCR
                Try
                    cmdAssign.ExecuteScalar()
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error updating task assignment rota", "Error", True, True)
                End Try

                staffname = rsStaffAssignment.Fields("AssignName").Value
                staffAssignee = rsStaffAssignment.Fields("AssignID").Value
                escalationName = rsStaffAssignment.Fields("EscName").Value
                escalationID = rsStaffAssignment.Fields("EscID").Value

                rsStaffAssignment.Close()
            Else
                rsStaffAssignment.Close()
                ' Tier three ignores customer type. If it also finds nothing, the earlier staff
                ' values stay in place.
                rsStaffAssignment.Open("Select csd.sysid as defID, s.sysid as AssignID, s.forename + ' ' + s.surname as AssignName, s2.sysid as EscID, s2.forename + ' ' + s2.surname as EscName " & _
                        "from s3Staff s, s3Staff s2, agcuststaffdefault csd " & _
                        "where csd.staffID = s.sysID and csd.escstaffid = s2.sysid and iroleID = " & getID("agjobroles", "sjobrole", roleName, "sysjobroles") & " order by assignment asc")
                If Not rsStaffAssignment.EOF Then
                    Dim cmdAssign As New System.Data.OleDb.OleDbCommand
                    cmdAssign.Connection = myDad.myOleConnection
                    Dim strSQLCR As String = "update agcuststaffdefault set assignment = " & GetNewSeed(myDad) & " where sysID = " & rsStaffAssignment.Fields("defID").Value
                    cmdAssign.CommandText = strSQLCR
                    Try
                        cmdAssign.ExecuteScalar()
                    Catch ex As Exception
                        cMsgBoxOK("OK", "Error updating task assignment rota", "Error", True, True)
                    End Try

                    staffname = rsStaffAssignment.Fields("AssignName").Value
                    staffAssignee = rsStaffAssignment.Fields("AssignID").Value
                    escalationName = rsStaffAssignment.Fields("EscName").Value
                    escalationID = rsStaffAssignment.Fields("EscID").Value

                    rsStaffAssignment.Close()
                Else
                    rsStaffAssignment.Close()
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Runs on both Click and SelectedIndexChanged, so one click can run it twice, each time
    ''' resetting the start date to now. The guard skips the placeholder item added when a type has
    ''' no tasks.
    ''' </summary>
    Private Sub lbTasks_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxControl5.Click, ListBoxControl5.SelectedIndexChanged

        ' First Use a recordset to look up the Task Id to be used later
        If ListBoxControl5.Items.Count > 0 And ListBoxControl5.SelectedItem <> "NO TASKS IN DATABASE" Then

            taskName = ListBoxControl5.SelectedItem
            ' taskID is the agTaskAdmin key; it becomes the SysTASKADMIN value written on save.
            taskID = getID("agTaskAdmin", "sTaskName", taskName, "sysTaskAdmin")

            'Get time constraint from task admin table in number of days to complete task
            Dim rsTask As New ADODB.Recordset
            rsTask.ActiveConnection = myDad.myConnection
            rsTask.Open("Select iTimeConstraint, remindHours From agTaskAdmin where sTaskName = '" & Replace(taskName, "'", "''") & "'")
            rsTask.MoveFirst()
            iTimeConstraint = rsTask.Fields("iTimeConstraint").Value
            iRemindHours = rsTask.Fields("remindHours").Value

            rsTask.Close()

            'Set default start date to todays date/time and the completion date
            ' using the time constraint
            DateTimePicker4.DateTime = Date.Now
            ' Example: a pick at Monday 10:00 with iTimeConstraint 3 gives a completion date of
            ' Thursday 10:00.
            taskStartDate = Date.Now
            taskCompDate = CalcDaysToComp(taskStartDate, iTimeConstraint)
            DateEdit3.DateTime = taskCompDate

        End If
    End Sub

    Private Sub lbTaskStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxControl7.Click, ListBoxControl7.SelectedIndexChanged
        ' The selected status is what the save writes to sStatus.
        taskStatus = ListBoxControl7.SelectedItem
    End Sub

    ''' <summary>
    ''' Adds the given days to the date. If AddDays throws because the result is out of the Date
    ''' range, a message is shown and the function returns the default Date value.
    ''' </summary>
    Private Function CalcDaysToComp(ByVal dateSelected As Date, ByVal numberOfDays As Integer) As Date
        Try
            CalcDaysToComp = dateSelected.AddDays(numberOfDays)
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Calculating Days to Complete.", "Error", False, False)
        End Try

    End Function

    ''' <summary>
    ''' Inserts an agAlerts row for a new assignment, audits it, then notifies the assignee's user
    ''' by system alert and, where allowed, by email. Callers pass the new agTASKASSIGN key as
    ''' taskID. This must happen after that row is inserted, because the email check looks the row
    ''' up.
    ''' </summary>
    Sub createAlert(ByVal taskID As Integer, ByVal staffID As Integer, ByVal startDate As Date, ByVal remindDate As Date, ByVal subject As String, ByVal priority As Integer, ByVal status As String, ByVal parent As Integer, ByVal child As Integer, ByVal timeConstraint As Integer)
        Dim cmdAlert As New System.Data.OleDb.OleDbCommand
        cmdAlert.Connection = myDad.myOleConnection
        Dim strSQL As String
        Dim taskType As String = ListBoxControl5.SelectedItem
        Dim custNo As String = lookupID("s3Customer", "sysID", custID, "name", "")

        ' The reminder falls iRemindHours before remindDate. For example, remindDate 5 June 17:00
        ' with 24 hours gives 4 June 17:00 in dRemindDate, while remindDate itself becomes
        ' EndDate.
        Dim tmpDate As Date = remindDate.AddHours(0 - iRemindHours)

        Dim strDay As String = tmpDate.DayOfWeek

        Dim intNewSeed As Integer = GetNewSeed(myDad)

        strSQL = "Insert into agAlerts(sysAlertID, sysTaskAssign, sysStaffID, StartDate, dRemindDate, EndDate, Subject, Status, Priority, sNotes, iparenttask, ichildtask) "
        strSQL += " Values ("
        strSQL += intNewSeed & ","
        strSQL += taskID & ","
        strSQL += staffID & ",'"
        ' StartDate comes from the taskStartDate field, not the startDate parameter.
        strSQL += Format(taskStartDate, cnstDTBINFORMAT & " H:mm") & "', '"
        strSQL += Format(tmpDate, cnstDTBINFORMAT & " H:mm") & "','"
        strSQL += Format(remindDate, cnstDTBINFORMAT & " H:mm") & "', '"
        strSQL += Replace(subject, "'", "''") & "', '"
        strSQL += Replace(status, "'", "''") & "', "
        strSQL += priority & ", '"
        ' sNotes takes the memo text built by the save button, such as "Product:12 - Widget".
        strSQL += Replace(MemoEdit2.Text, "'", "''") & "', "
        strSQL += parent & ","
        strSQL += child & ")"
        cmdAlert.CommandText = strSQL

        Try
            cmdAlert.ExecuteScalar()

            audit(myDad.UserId, "agAlerts", "insert", intNewSeed, myDad)
            Dim staffUserId As Integer = 0
            Dim emailAddress As String = ""
            ' Lookup failures are swallowed, leaving staffUserId 0 and no address, so the
            ' notifications are simply skipped.
            Try
                staffUserId = getID("s3Staff", "sysID", staffID, "userID")
                emailAddress = lookupID("s3Staff", "userID", staffUserId, "email", "")
            Catch ex As Exception
            End Try

            ' Only staff linked to a user get notified. The email also needs an address and
            ' emailEnabled to return True for the task.
            If staffUserId > 0 Then
                Try
                    Dim smessage As String
                    smessage = "A new task has been assigned to you. Details should be in your alert calender on date " & remindDate
                    SystemALERT(myDad, staffUserId, smessage)

                    'need to check against email permissions
                    If emailAddress.Length > 0 Then
                        ' Reuses taskID: the assignment key is swapped for its SYSTASKADMIN value,
                        ' so emailEnabled is checked against the task definition.
                        taskID = getID("AGTASKASSIGN", "SYSTASKASSIGN", taskID, "SYSTASKADMIN")
                        If emailEnabled(taskID, myDad) = True Then
                            SendEmail("crm@vendor.example", emailAddress, "New Task Assigned", smessage, False, Nothing, "")
                        End If
                    End If
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error with systemAlert", "Error", True, True)
                End Try
            End If


        Catch ex As Exception
            cMsgBoxOK("OK", "There has been an error in adding the alert.", "Error", True, True)
        End Try

    End Sub

    ''' <summary>
    ''' Works like getID but returns the value as a String. When no row matches it returns 0
    ''' converted to "0", so callers see "0" rather than an empty string.
    ''' </summary>
    Function lookupID(ByVal table As String, ByVal column As String, ByVal value As String, ByVal idField As String, ByVal myRole As String) As String

        Dim cmdRole As New System.Data.OleDb.OleDbCommand
        cmdRole.Connection = myDad.myOleConnection
        Dim strValue As String
        strValue = value

        Dim rsRoles As New ADODB.Recordset
        Dim strSql As String
        strValue = value
        If value.Length = 0 Then
            strSql = "Select " & idField & " from " & table & " where " & column & " like '%" & Replace(strValue, "'", "''") & "%'"
        Else
            strSql = "Select " & idField & " from " & table & " where " & column & " = '" & Replace(strValue, "'", "''") & "'"
        End If

        rsRoles.ActiveConnection = myDad.myConnection
        rsRoles.Open(strSql)

        If Not rsRoles.EOF Then
            rsRoles.MoveFirst()
            lookupID = rsRoles.Fields(idField).Value
        Else
            lookupID = 0
        End If
    End Function

    ''' <summary>
    ''' Returns agtaskadmin's ichild value for a task, or 0 when the task row is missing or the
    ''' value is empty after FixNull.
    ''' </summary>
    Public Function getChildID(ByVal task As Integer) As Integer
        Dim rsChild As New ADODB.Recordset
        rsChild.ActiveConnection = myDad.myConnection
        rsChild.Open("select * from agtaskadmin where systaskadmin = " & task)

        If Not rsChild.EOF Then
            rsChild.MoveFirst()
            If FixNull(rsChild.Fields("ichild").Value).Length = 0 Then
                getChildID = 0
            Else
                getChildID = rsChild.Fields("iChild").Value
            End If
        Else
            getChildID = 0
        End If

    End Function

    ''' <summary>
    ''' Editing the start date keeps the completion date at start plus iTimeConstraint days. A task
    ''' picked afterwards resets both dates to now.
    ''' </summary>
    Private Sub DateTimePicker4_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker4.EditValueChanged
        taskStartDate = DateTimePicker4.DateTime
        taskCompDate = CalcDaysToComp(DateTimePicker4.DateTime, iTimeConstraint)
        DateEdit3.DateTime = taskCompDate
    End Sub

    ''' <summary>
    ''' Searches for the item to link to the task according to the task type and records which
    ''' agTASKASSIGN column will store its ID. ListBoxControl8 shows "id - name" and ListBoxControl9
    ''' holds the bare IDs at the same index. The save relies on the two lists staying parallel.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.LabelControl16.Text = ""
        Dim rsProduct As ADODB.Recordset
        Dim strSQL As String = ""
        ListBoxControl8.Items.Clear()
        ListBoxControl9.Items.Clear()

        rsProduct = New ADODB.Recordset
        rsProduct.ActiveConnection = myDad.myConnection
        Dim searchText As String = Replace(TextEdit3.Text, "'", "''")
        If ComboBoxEdit1.Text = "Customer" Then
            ' The "Customer" task type searches stock descriptions, which is why its label reads
            ' "Product".
            strSQL = "Select sShortDesc as name, SysID from s3stockdescription where sShortDesc like '%" & searchText & "%' order by sShortDesc"
            insertField = "iProdID"
        ElseIf ComboBoxEdit1.Text = "Order" Then
            ' Orders are matched by LIKE on their sysID text, so a search for "12" also finds 112
            ' and 120.
            strSQL = "Select s3Orders.sysID, Name from s3Orders, s3Customer where s3Orders.sysID like '%" & searchText & "%' and s3Orders.CustID = s3Customer.sysID"
            insertField = "iOrdID"
        ElseIf ComboBoxEdit1.Text = "Purchase Order" Then
            strSQL = "Select s3POMain.sysID, sCompanyName as Name from s3POMain, s3Suppliers where s3POMain.pPONO like '%" & searchText & "%' and s3POMain.pSuppName = s3Suppliers.sysID"
            insertField = "iPOID"
        ElseIf ComboBoxEdit1.Text = "Campaign" Then
            strSQL = "SELECT SYSCAMPAIGNID AS SYSID, SCAMPAIGNNAME AS NAME FROM AGCAMPAIGNS WHERE SCAMPAIGNNAME LIKE '%" & searchText & "%' ORDER BY SCAMPAIGNNAME"
            insertField = "iCAMPAIGNID"
        Else
            ' A blank task type has nothing to search, so no statement is opened.
            insertField = "iProdID"
            Me.LabelControl16.Visible = True
            Me.LabelControl16.Text = "No products found, please refine your search."
            Exit Sub
        End If

        rsProduct.Open(strSQL)

        Dim c As Integer = 0
        If Not rsProduct.EOF Then
            rsProduct.MoveFirst()
            Do Until rsProduct.EOF
                c += 1
                Me.ListBoxControl8.Items.Add(rsProduct.Fields("sysID").Value & " - " & rsProduct.Fields("Name").Value)
                Me.ListBoxControl9.Items.Add(rsProduct.Fields("sysID").Value)
                rsProduct.MoveNext()
            Loop
            Me.LabelControl16.Visible = True
            ' No space is inserted, so three orders give "3Order(s) found."
            Me.LabelControl16.Text = c & ComboBoxEdit1.Text & "(s) found."
        Else
            Me.LabelControl16.Visible = True
            Me.LabelControl16.Text = "No products found, please refine your search."
        End If

        rsProduct.Close()

    End Sub

    ''' <summary>
    ''' Saves the assignment. With CheckEdit1 checked, the assignee and escalation names typed in
    ''' the combos replace any role-derived staff; otherwise the values resolved earlier are used.
    ''' It then inserts the agTASKASSIGN row, audits it, refreshes the customer tab count and alerts
    ''' the assignee.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        'First check something has been selected
        If ListBoxControl5.SelectedValue <> "NO TASKS IN DATABASE" And ListBoxControl5.SelectedValue <> "" Then

            ' Names are resolved through getID's "Forename + ' ' + Surname" expression, so the
            ' text must exactly match a staff full name. An unmatched name gives ID 0 and stops
            ' the save.
            If CheckEdit1.Checked = True Then
                'We are directly assigning staff member
                'Check we have an assignee
                If cbAssignee.Text = "" Then
                    cMsgBoxOK("OK", "You haven't entered a valid staff member.", "Assignee Error", True, True)
                    Exit Sub
                Else
                    staffname = cbAssignee.Text
                    staffAssignee = getID("s3Staff", "Forename + ' ' + Surname", staffname, "sysID")
                    If cbEsc.Text = "" Then
                        cMsgBoxOK("OK", "You haven't entered a valid escalation person, please ensure they are a valid staff member.", "Escalation Person Error", True, True)
                        Exit Sub
                    Else
                        escalationName = cbEsc.Text
                        escalationID = getID("s3Staff", "Forename + ' ' + Surname", escalationName, "sysID")

                        If staffAssignee = 0 Then
                            cMsgBoxOK("OK", "Problem identifying assignee, please ensure they are a valid staff member.", "Assignee Error", True, True)
                            Exit Sub
                        End If

                        If escalationID = 0 Then
                            cMsgBoxOK("OK", "Problem identifying escalation person, please ensure they are a valid staff member.", "Escalation Person Error", True, True)
                            Exit Sub
                        End If

                    End If
                End If
            End If

            ' When either ID is still 0, for example because no staffing tier found anyone,
            ' nothing is inserted.
            If staffAssignee > 0 And escalationID > 0 Then

                Dim intNewSeed As Integer = GetNewSeed(myDad)

                Dim cmdAssignTask As New System.Data.OleDb.OleDbCommand
                Dim strSQL As String
                cmdAssignTask.Connection = myDad.myOleConnection


                Dim iProdID As Integer
                ' Copies the display list's selection to the parallel ID list; -1 means no linked
                ' item and stores 0.
                Me.ListBoxControl9.SelectedIndex = Me.ListBoxControl8.SelectedIndex
                MemoEdit2.Text = ""

                If ListBoxControl9.SelectedIndex = -1 Then
                    iProdID = 0
                Else
                    ' A purchase order stores its pPONO, looked up from the selected sysID. Other
                    ' types store the ID itself and add "label:display text" to the notes, which
                    ' were cleared first.
                    If Me.LabelControl15.Text = "Purchase Order" Then
                        iProdID = getID("s3POMain", "SYSID", ListBoxControl9.SelectedItem, "pPONO")
                    Else
                        iProdID = Me.ListBoxControl9.SelectedItem
                        MemoEdit2.Text = MemoEdit2.Text & Me.LabelControl15.Text & ":" & Me.ListBoxControl8.SelectedItem
                    End If

                End If

                ' insertField from the last search picks the column, so a search must match the
                ' current task type. Child task, parent task and priority are always written as 0.
                strSQL = "INSERT INTO agTASKASSIGN(sysTaskAssign, SysTASKADMIN, SYSSTAFFID, icustid, iEscalationID, ASSIGNDATE, COMPLETIONDATE, sStatus, iChildTask, iParentTask, snotes, ipriority, " & insertField & ") VALUES ("

                strSQL += intNewSeed.ToString & ","
                strSQL += taskID & ","
                strSQL += staffAssignee & ","
                strSQL += custID & ","
                strSQL += escalationID & ",'"
                strSQL += Format(taskStartDate, cnstDTBINFORMAT & " H:mm") & "','"
                strSQL += Format(taskCompDate, cnstDTBINFORMAT & " H:mm") & "', '"
                strSQL += Replace(taskStatus, "'", "''") & "',"
                strSQL += 0 & ","
                strSQL += 0 & ", '"
                strSQL += Replace(MemoEdit2.Text, "'", "''") & "', 0, " & iProdID & ")"

                cmdAssignTask.CommandText = strSQL
                Try
                    cmdAssignTask.ExecuteScalar()
                    audit(myDad.UserId, "agTASKASSIGN", "insert", intNewSeed, myDad)

                    ' Updates the customer form's task tab caption with its count of open tasks
                    ' for the customer number shown there.
                    myCustFrm.xtpTasks.Text = "Customer Tasks(" & myCustFrm.numFound("agtaskassign, s3customer", "iCustID", "sysid = icustid and sstatus = 'Open' and customerno = " & myCustFrm.lblCUSTNO.Text) & ")"

                    ' Customer tasks get a full alert keyed by the new assignment ID. Other tasks
                    ' get only a system alert sent to the assignee's user ID.
                    If custID > 0 Then
                        createAlert(intNewSeed, staffAssignee, taskStartDate, taskCompDate, taskName, 0, taskStatus, 0, 0, iTimeConstraint)
                    Else
                        Dim intNewUserId As Integer = getID("s3Staff", "sysID", staffAssignee, "userID")
                        SystemALERT(myDad, intNewUserId, "The task " & ListBoxControl5.SelectedValue & " has been assigned to you. Please look in your task list for details.")
                    End If

                    TextEdit2.Text = "You have assigned the task " & taskName.ToUpper & " to " & staffname.ToUpper & " for customer " & custName.ToUpper
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error writing to task assign table.", "Error", True, True)
                End Try

            End If

        Else
            cMsgBoxOK("OK", "You need to choose a task to assign.", "Error", True, True)
        End If

        ' Runs after every attempt that reaches this point, including failed inserts, so the same
        ' save cannot be repeated from this button.
        Button2.Enabled = False
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Lists the enabled tasks of the chosen type, or a placeholder item that the task and save
    ''' handlers check for. LabelControl15 shows "Product" for the Customer type; its text also
    ''' steers the save's purchase-order branch.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Dim rsTasks As New ADODB.Recordset
        Dim strSQL As String
        strSQL = "Select * from agTaskAdmin where sTaskType = '" & Replace(ComboBoxEdit1.Text, "'", "''") & "' and taskDisabled = 'False' order by sTaskName"
        rsTasks.ActiveConnection = myDad.myConnection
        rsTasks.Open(strSQL)


        ListBoxControl5.Items.Clear()
        If Not rsTasks.EOF Then
            rsTasks.MoveFirst()
            Do Until rsTasks.EOF
                ListBoxControl5.Items.Add(rsTasks.Fields("sTaskName").Value)
                rsTasks.MoveNext()
            Loop
        Else
            ListBoxControl5.Items.Add("NO TASKS IN DATABASE")
        End If

        rsTasks.Close()

        If ComboBoxEdit1.Text = "Customer" Then
            LabelControl15.Text = "Product"
        Else
            LabelControl15.Text = ComboBoxEdit1.Text
        End If

    End Sub

    ''' <summary>
    ''' Switches between role-based assignment, with the role list active, and direct staff choice,
    ''' with the assignee and escalation combos and their labels active.
    ''' </summary>
    Private Sub CheckEdit1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        If CheckEdit1.Checked = False Then
            LabelControl13.Enabled = True
            ListBoxControl6.Enabled = True
            cbAssignee.Enabled = False
            cbEsc.Enabled = False
            LabelControl18.Enabled = False
            LabelControl19.Enabled = False
        Else
            LabelControl13.Enabled = False
            ListBoxControl6.Enabled = False
            cbAssignee.Enabled = True
            cbEsc.Enabled = True
            LabelControl18.Enabled = True
            LabelControl19.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Shows help for the control under the mouse. Its Text is read late-bound and falls back to
    ''' "Help" when missing or empty; the form name and control name are passed to ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        'Work out which label it is
        Dim cLabel As String
        Try
            cLabel = sender.text
        Catch myerror As Exception
            cLabel = "Help"
        End Try
        If cLabel = "" Then cLabel = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, cLabel, Nothing)

    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first, recursing into any control that has children. It
    ''' attaches DoHelp to every control's MouseHover, including containers, and ignores any failure
    ''' to attach.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)

        For Each cont As Control In ParentCont.Controls
            If cont.Controls.Count > 0 Then
                'if a container control then recusively add events
                ItterateControls(cont)
            End If
            Try
                AddHandler cont.MouseHover, AddressOf DoHelp
            Catch
            End Try
        Next

    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts from the form itself, so every control on it gets the hover help.
        ItterateControls(Me)
    End Sub

    ''' <summary>
    ''' Removes the customer form's "AssignTask" tab page, clears bTaskTabLoaded and disposes this
    ''' form. Exit For stops the loop because removing a page shifts the indexes. If no such page
    ''' exists, nothing happens.
    ''' </summary>
    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        Dim i As Integer
        For i = 0 To myCustFrm.xtcCustomers.TabPages.Count - 1
            If myCustFrm.xtcCustomers.TabPages(i).Name = "AssignTask" Then
                myCustFrm.xtcCustomers.TabPages.Remove(myCustFrm.xtcCustomers.TabPages.Item(i))
                myCustFrm.bTaskTabLoaded = False
                Me.Dispose()
                Exit For
            End If
        Next
    End Sub
End Class
