' Lets a user assign a task as the child of an existing task assignment. The user picks a job role
' when custID is set, or a staff member otherwise; the form then writes the assignment, a calendar
' alert and back-links on the parent. The caller must set myDad, taskID, custID, parentUniqueID
' and taskStartDate before the form loads, because the load handler reads them to fill the list
' and the label. Selecting a list entry stores the chosen staff key, name and escalation in
' form-level fields, which btnAssign_Click reads later. If the assigned task's definition names a
' further child, the form can embed a new copy of itself, linked to the row just inserted, so a
' chain of tasks is assigned one level at a time.
Imports System
Imports System.Data.DataSet
Imports ADODB
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.Data.OleDb

Public Class frmAssignChildTask
    ' Have to pass the db connection from the calling form to this form
    Public myDad As frmBellerophon
    ' This form needs to know the client and the parent task that has called it 
    ' therefore parentTaskID, parentUniqueID = parent task and custID = client selected ? 
    Public parentTaskID As Integer = 0                     ' ParentSys Task ID
    ''' <summary>
    ''' Used three ways in btnAssign_Click: stored as the new row's iParentTask, passed to
    ''' createAlert as parentID, and matched by the two updates that set iChildTask on the parent
    ''' row and its alert.
    ''' </summary>
    Public parentUniqueID As Integer = 0  'Parent SysTaskASSIGN
    ''' <summary>
    ''' Key into agtaskadmin; used for the task name, as SysTASKADMIN of the new row, and in
    ''' getChildID.
    ''' </summary>
    Public taskID As Integer = 0    ' Child Task ID
    Public custID As Integer = 0
    ''' <summary>
    ''' Written as the completionDate of the new assignment and as both start and remind date of its
    ''' alert; for a chained child it holds the result of CalcDaysToComp.
    ''' </summary>
    Public taskStartDate As Date
    Dim custName As String = ""
    Dim taskName As String = ""
    ''' <summary>
    ''' Only the non-customer branch of the selection handler sets it, so when custID &gt; 0 it
    ''' stays 0 and btnAssign_Click writes 2 instead.
    ''' </summary>
    Dim escalationID As Integer = 0
    Dim escalationName As String = ""
    Dim roleName As String = ""
    ''' <summary>
    ''' Stays 0 until a list entry is selected, and btnAssign refuses to assign while it is 0.
    ''' </summary>
    Dim staffAssignee As Integer = 0
    Dim staffname As String = ""
    ''' <summary>
    ''' Reset to 0 at the start of each lookup in createAlert, so a failed lookup does not reuse the
    ''' previous user.
    ''' </summary>
    Dim messageUserID As Integer = 0

    ' Lookup the id of the table value
    Public Function getID(ByVal table As String, ByVal column As String, ByVal value As String, ByVal idField As String) As Integer
        Dim RsmyID As New Recordset
        Dim SQLidRef As String
        If value.Length = 0 Then
            SQLidRef = "Select " & idField & " from " & table & " where " & column & " like '%" & value & "%'"
        Else
            SQLidRef = "Select " & idField & " from " & table & " where " & column & " = '" & Replace(value, "'", "''") & "'"
        End If
        RsmyID.ActiveConnection = myDad.myConnection
        RsmyID.Open(SQLidRef)
        RsmyID.MoveFirst()
        getID = RsmyID.Fields(idField).Value
        RsmyID.Close()
    End Function
    ' Returns embase value of the table value
    Public Function lookupID(ByVal table As String, ByVal column As String, ByVal value As String, ByVal idField As String, ByVal myRole As String) As String

        Dim myCMD As New OleDb.OleDbCommand
        myCMD.Connection = myDad.myOleConnection
        Dim mySQL As String
        Dim myVal As String = value
        ' Open the table
        Dim RsmyID As New Recordset
        Dim SQLidRef As String
        myVal = Replace(value, "'", "''")
        If value.Length = 0 Then
            SQLidRef = "Select " & idField & " from " & table & " where " & column & " like '%" & myVal & "%'"
        Else
            SQLidRef = "Select " & idField & " from " & table & " where " & column & " = '" & myVal & "'"
        End If
        RsmyID.ActiveConnection = myDad.myConnection
        RsmyID.Open(SQLidRef)
        RsmyID.MoveFirst()
        lookupID = RsmyID.Fields(idField).Value
        RsmyID.Close()
    End Function

    Private Sub frmAssignChildTask_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' if have a client specific task only load up the roles allowed to use that task
        Dim RsJobRoles As Recordset
        Dim sql As String
        Dim custDetails As String
        Dim RsCust As Recordset
        Dim taskDetails As String
        Dim RSTask As Recordset
        ' The list means different things by branch: role names here, staff full names in the Else
        ' branch. lbRoles_SelectedIndexChanged tests custID > 0 the same way to read the selection
        ' back.
        If custID > 0 Then
            RsJobRoles = New ADODB.Recordset
            sql = "Select * from agJobRoles order by sJobRole"
            RsJobRoles.ActiveConnection = myDad.myConnection
            RsJobRoles.Open(sql)
            lbRoles.Visible = True
            lbRoles.Items.Clear()
            If Not RsJobRoles.EOF Then
                RsJobRoles.MoveFirst()
                Do While Not RsJobRoles.EOF
                    lbRoles.Items.Add(RsJobRoles.Fields("sJobRole").Value)
                    RsJobRoles.MoveNext()
                Loop
            End If
            RsJobRoles.Close()

            ' get customer and task details
            custDetails = "select name from s3customer where sysID = " & custID
            RsCust = New ADODB.Recordset
            RsCust.ActiveConnection = myDad.myConnection
            RsCust.Open(custDetails)
            If Not RsCust.EOF Then
                RsCust.MoveFirst()
                custName = RsCust.Fields("name").Value
            End If
            RsCust.Close()
        Else ' Not client specific task then all standard staff will become available
            RsJobRoles = New ADODB.Recordset
            sql = "Select * from s3Staff order by Surname"
            RsJobRoles.ActiveConnection = myDad.myConnection
            RsJobRoles.Open(sql)
            lbRoles.Visible = True
            lbRoles.Items.Clear()
            If Not RsJobRoles.EOF Then
                RsJobRoles.MoveFirst()
                Do While Not RsJobRoles.EOF
                    ' The single-space "ForeName Surname" text must match the forename + ' ' +
                    ' surname expression that getID uses in the selection handler, or that lookup
                    ' finds no row.
                    lbRoles.Items.Add(RsJobRoles.Fields("ForeName").Value & " " & RsJobRoles.Fields("Surname").Value)
                    RsJobRoles.MoveNext()
                Loop
            End If
            RsJobRoles.Close()
        End If
        ' get the task name 
        taskDetails = "select sTaskname from agtaskadmin where systaskadmin = " & taskID
        RSTask = New ADODB.Recordset
        RSTask.ActiveConnection = myDad.myConnection
        RSTask.Open(taskDetails)
        If Not RSTask.EOF Then
            RSTask.MoveFirst()
            taskName = RSTask.Fields("sTaskname").Value
        End If
        RSTask.Close()
        ' For example, task "audit" and customer "north" give "Assign the task AUDIT for the
        ' customer NORTH"; with custID 0 the customer part is left off.
        Dim labelText As String = "Assign the task " & taskName.ToUpper
        If custID > 0 Then
            labelText = labelText & " for the customer " & custName.ToUpper
        End If

        lblTaskName.Text = labelText
    End Sub
    ' get the staff as selected by the user
    ' need to insert the roleID and the staffid into the tasktable
    Private Sub lbRoles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbRoles.Click, lbRoles.SelectedIndexChanged
        Dim rsStaffID As Recordset
        If custID > 0 Then                                          ' Customer Specific Task
            roleName = lbRoles.SelectedValue
            rsStaffID = New ADODB.Recordset
            ' getID turns the role name into its sysjobroles key; the join then yields the staff
            ' assigned to this customer for that role, and only the first row is used.
            Dim mySQL As String = "Select * from s3Staff, agcustStaffAssign where iCustID = " & custID & " and iRoleID = " & getID("agjobroles", "sjobrole", roleName, "sysjobroles") & _
                                    " and agcustStaffAssign.staffID = s3Staff.sysID"
            rsStaffID.ActiveConnection = myDad.myConnection
            rsStaffID.Open(mySQL)
            If Not rsStaffID.EOF Then                                   ' Look for staff assign in agcustStaffAssign table 
                rsStaffID.MoveFirst()
                staffname = rsStaffID.Fields("ForeName").Value & " " & rsStaffID.Fields("Surname").Value
                ' The staffID column is tied to s3Staff.sysID by the join, so both lookups store
                ' an s3Staff key here.
                staffAssignee = rsStaffID.Fields("staffID").Value
            Else
                ' The fallback filters only by role, not by customer, so it picks the first
                ' default staff member for the role.
                Dim rsDefault As New Recordset
                rsDefault.ActiveConnection = myDad.myConnection                 ' If not found look for default roleid and staff assignee
                rsDefault.Open("Select * from s3Staff, agcuststaffdefault where agcuststaffdefault.staffID = s3Staff.sysID and iroleID = " & getID("agjobroles", "sjobrole", roleName, "sysjobroles"))
                If Not rsDefault.EOF Then
                    rsDefault.MoveFirst()
                    staffname = rsDefault.Fields("ForeName").Value & " " & rsDefault.Fields("Surname").Value
                    staffAssignee = rsDefault.Fields("staffID").Value
                End If
                rsDefault.Close()
            End If
            rsStaffID.Close()
        Else            ' Standard staff not customer specifc 
            staffname = lbRoles.SelectedItem
            staffAssignee = getID("s3Staff", "forename + ' ' + surname", staffname, "sysID")

            Dim rsEscalationStaff As Recordset

            rsEscalationStaff = New ADODB.Recordset
            rsEscalationStaff.ActiveConnection = myDad.myConnection
            ' Cleared before the lookup so an escalation from a previous selection does not stick
            ' to the newly chosen staff member.
            escalationID = 0
            rsEscalationStaff.Open("Select * from agStaffEscalation Where sysStaffID = " & staffAssignee)
            ' Without an escalation row, escalationID stays 0 and escalationName keeps its earlier
            ' value.
            If Not rsEscalationStaff.EOF Then
                rsEscalationStaff.MoveFirst()
                escalationID = rsEscalationStaff.Fields("sysEscalationID").Value
                ' The escalation staff member's name is built from two separate lookups on the
                ' same sysID: forename, then surname.
                escalationName = lookupID("s3Staff", "sysID", rsEscalationStaff.Fields("sysEscalationID").Value, "forename", "") & " " & _
                            lookupID("s3Staff", "sysID", rsEscalationStaff.Fields("sysEscalationID").Value, "surname", "")
            End If
            rsEscalationStaff.Close()
        End If
    End Sub
    ' create a new alert on the calender for the user for any new task that has been assigned.
    Public Sub createAlert(ByVal taskID As Integer, ByVal staffID As Integer, ByVal startDate As Date, ByVal remindDate As Date, ByVal subject As String, ByVal priority As Integer, ByVal status As String, ByVal parentID As Integer, ByVal childID As Integer)
        Dim sSQL As String
        Dim myCMD As New OleDb.OleDbCommand
        myCMD.Connection = myDad.myOleConnection
        Dim selectSeed As Integer = GetNewSeed(myDad)
        sSQL = "Insert into agAlerts(sysAlertID, sysTaskAssign, sysStaffID, StartDate, dRemindDate, EndDate, Subject, Status, Priority, sNotes, iparenttask, ichildtask) "
        sSQL = sSQL & " Values (" & selectSeed & "," & taskID & "," & staffID & _
                        ",'" & Format(startDate, "MM/dd/yyyy") & "','" & _
                        Format(remindDate, "MM/dd/yyyy") & "','" & Format(remindDate, "MM/dd/yyyy") & _
                        "', '" & Replace(subject, "'", "''") & "', '" & Replace(status, "'", "''") & "', " & priority & "" & _
                        ", '" & Replace(Me.memTaskNotes.Text, "'", "''") & "', " & parentID & ", " & childID & ")"
        myCMD.CommandText = sSQL
        Try
            myCMD.ExecuteScalar()
            audit(myDad.UserId, "agAlerts", "insert", selectSeed, myDad)
            messageUserID = 0
            Dim messageEmail As String = ""
            ' A failure here leaves messageUserID at 0 or messageEmail empty, which silently skips
            ' the notice or the email below.
            Try
                ' staffID is converted to text for getID's value parameter; the result is the
                ' staff member's userID.
                messageUserID = getID("s3Staff", "sysID", staffID, "userID")
                messageEmail = lookupID("s3Staff", "userID", messageUserID, "email", "")
            Catch ex As Exception
            End Try
            If messageUserID > 0 Then
                Try
                    ' Concatenating a Date uses the current culture's default date-time text,
                    ' unlike the fixed MM/dd/yyyy used in the insert.
                    Dim reminderMessage As String = "A new task has been assigned to you. Details should be in your alert calender on date " & remindDate
                    SystemALERT(myDad, messageUserID, reminderMessage)
                    If messageEmail.Length > 0 Then

                        ' Email goes out only when the staff member has an address and
                        ' emailEnabled allows it for this task.
                        If emailEnabled(taskID, myDad) Then
                            SendEmail("CRM@taskdesk.example", messageEmail, reminderMessage, False, False, Nothing, "")
                        End If
                    End If
                Catch ex As Exception
                    MsgBox("Error with systemAlert", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                End Try
            End If
        Catch ex As Exception
            MsgBox("There has been an error in adding the alert.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub
    Private Sub btnAssign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssign.Click
        ' staffAssignee is set only by the selection handler, so this guard requires a list pick
        ' first.
        If staffAssignee = 0 Then
            MsgBox("Please select a staff member to assign the task to.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Assign Task")
            Exit Sub
        End If
        ' save data to table 
        Dim mySQL As String
        Dim myCMD As New OleDb.OleDbCommand
        ' The seed is taken before the insert and becomes the new row's sysTaskAssign, the alert's
        ' sysTaskAssign and the parent's iChildTask; if the insert fails it is not used.
        Dim selectSeed As Integer = GetNewSeed(myDad)
        Dim taskExtract As String = "select sTaskname from agtaskadmin where systaskadmin = " & taskID
        Dim RsTaskExtract As New Recordset
        RsTaskExtract.ActiveConnection = myDad.myConnection
        RsTaskExtract.Open(taskExtract)
        If Not RsTaskExtract.EOF Then
            RsTaskExtract.MoveFirst()
            taskName = RsTaskExtract.Fields("sTaskname").Value
        End If
        RsTaskExtract.Close()
        myCMD.Connection = myDad.myOleConnection
        mySQL = "INSERT INTO agTASKASSIGN(sysTaskAssign, SysTASKADMIN, sysStaffID, icustid, iEscalationID, sStatus, completionDate, iParentTask) VALUES ("
        ' escalationID 0 is written as 2, while for example 17 is written as 17. completionDate
        ' keeps hours and minutes, for example "03/04/2024 9:05".
        mySQL = mySQL & selectSeed.ToString & "," & taskID & "," & staffAssignee & "," & custID & "," & IIf(escalationID > 0, escalationID, 2) & ",'Queued','" & Format(taskStartDate, "MM/dd/yyyy H:mm") & "', " & parentUniqueID & ")"
        myCMD.CommandText = mySQL
        Try
            myCMD.ExecuteScalar()
            audit(myDad.UserId, "agtaskassign", "insert", selectSeed, myDad)
            ' Create alert for user reminder of task 
            createAlert(selectSeed, staffAssignee, taskStartDate, taskStartDate, taskName, 0, "Queued", parentUniqueID, 0)
            ' update the Parent Task with the child taskID
            Dim mySQLParent As String = "Update agTaskAssign set iChildTask = " & selectSeed & " where sysTaskAssign = " & parentUniqueID
            ' The same command object is reused for the parent update and then for the parent
            ' alert update.
            myCMD.CommandText = mySQLParent
            ' A failed parent update is reported but does not exit, so the child-task check below
            ' still runs.
            Try
                myCMD.ExecuteScalar()
                audit(myDad.UserId, "agtaskassign", "Update", parentUniqueID, myDad)
                ' Update the parent alert to set the child task for tree action 
                Dim mySQLAlert As String = "Update agAlerts set iChildTask = " & selectSeed & " where sysTaskAssign = " & parentUniqueID
                myCMD.CommandText = mySQLAlert
                Try
                    myCMD.ExecuteScalar()
                    audit(myDad.UserId, "agAlerts", "Update", parentUniqueID, myDad)
                Catch ex As Exception
                    MsgBox("Error updating parent alert.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                End Try
            Catch ex As Exception
                MsgBox("Error updating parent task.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
            End Try
        Catch ex As Exception
            MsgBox("Error inserting child task.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
            ' Only a failed insert stops here, so no child prompt appears for a row that was not
            ' written.
            Exit Sub
        End Try
        ' is the new added child also benig assigned a child
        If getChildID(taskID) > 0 Then
            Dim childTaskName As String = ""
            childTaskName = lookupID("agTaskAdmin", "sysTaskAdmin", getChildID(taskID), "sTaskName", "")
            ' custName is filled only when custID > 0, so on the staff path the text ends with
            ' "for customer " and no name.
            txtMessage.Text = "You have assigned the task " & taskName.ToUpper & " to " & staffname.ToUpper & " for customer " & custName.ToUpper
            If MsgBox("The task " & taskName.ToUpper & " has a child task " & childTaskName.ToUpper & " assigned to it, would you like to assign this?", MsgBoxStyle.YesNo, "Child task assignment?") = MsgBoxResult.Yes Then
                ' get the estimated completion date from the parent task ? today's date + number of days
                Dim RsTimeConstraint As Recordset
                Dim childEstimatedCompletion As Date
                RsTimeConstraint = New ADODB.Recordset
                RsTimeConstraint.ActiveConnection = myDad.myConnection
                RsTimeConstraint.Open("Select iTimeConstraint From agTaskAdmin where sysTaskAdmin = " & getChildID(taskID))
                If Not RsTimeConstraint.EOF Then
                    RsTimeConstraint.MoveFirst()
                    ' If the admin row is missing, childEstimatedCompletion keeps the Date
                    ' default, and the child form starts from that.
                    childEstimatedCompletion = CalcDaysToComp(taskStartDate, RsTimeConstraint.Fields(0).Value)
                End If
                RsTimeConstraint.Close()
                ' The new instance's fields are set before it is shown, so its load handler sees
                ' them. parentUniqueID becomes the seed just inserted, chaining the child to this
                ' assignment. taskName is overwritten at load when the admin row exists.
                Dim customer As frmAssignChildTask = New frmAssignChildTask()
                customer.myDad = myDad
                customer.custID = custID
                customer.taskID = getChildID(taskID)
                customer.taskName = childTaskName
                customer.parentUniqueID = selectSeed
                customer.taskStartDate = childEstimatedCompletion
                ' The tab page is emptied so only the newest embedded child form shows.
                Me.XtraTabPage1.Controls.Clear()
                XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
                ' A Form must have TopLevel False before it can be added to another control's
                ' Controls collection.
                customer.TopLevel = False
                customer.Dock = DockStyle.Fill
                customer.BringToFront()
                Me.XtraTabPage1.Controls.Add(customer)
                ' Making the embedded form visible raises its Load event, which fills its list and
                ' label and attaches its own hover-help handlers.
                customer.Visible = True
                Me.XtraTabControl1.Text = "Assign Task"

            End If
        Else            ' no child task needs to be assigned
            txtMessage.Text = "You have assigned the task " & taskName.ToUpper & " to " & staffname.ToUpper & " for customer " & custName.ToUpper
        End If
    End Sub
    ' Function that calculates the estimated completion date 
    Private Function CalcDaysToComp(ByVal dateSelected As Date, ByVal numberOfDays As Integer) As Date
        Dim DaysToAdd As Integer
        Dim DateToCalc As Date
        Try
            DaysToAdd = numberOfDays / 5
            DaysToAdd = DaysToAdd * 2

            DateToCalc = dateSelected.AddDays(numberOfDays + DaysToAdd)

            ' rolls the date pasrt the weekend if falls on a weekend
            Select Case DateToCalc.DayOfWeek
                Case DayOfWeek.Saturday
                    DateToCalc = DateToCalc.AddDays(2)
                Case DayOfWeek.Sunday
                    DateToCalc = DateToCalc.AddDays(1)
            End Select
            CalcDaysToComp = DateToCalc
        Catch ex As Exception
            Call cMsgBoxOK("Ok", "Error Calculating Days to Complete.", "Error", False, False)
            GoTo errExit
        End Try

errExit:
    End Function

    ''' <summary>
    ''' Returns 0 when the admin row is missing or when FixNull turns iChild into an empty string;
    ''' otherwise it returns the iChild value.
    ''' </summary>
    Public Function getChildID(ByVal task As Integer) As Integer
        Dim rsChild As New Recordset

        rsChild.ActiveConnection = myDad.myConnection
        rsChild.Open("select * from agtaskadmin where systaskadmin = " & task)
        If Not rsChild.EOF Then
            rsChild.MoveFirst()
            If FixNull(rsChild.Fields("ichild").Value).Length = 0 Then
                rsChild.Close()
                Return 0
            Else
                Dim childID As Integer = rsChild.Fields("iChild").Value
                rsChild.Close()
                Return childID
            End If
        Else
            rsChild.Close()
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Uses the hovered control's text as the help topic and falls back to "Help" when reading it
    ''' fails or the text is empty. The form name and control name are passed along with it.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sHelp As String
        Try
            sHelp = sender.text
        Catch
            sHelp = "Help"
        End Try
        If sHelp = "" Then
            sHelp = "Help"
        End If
        ShowHelp(Me.Name, sender.Name, myDad, sHelp, Nothing)
    End Sub
    ''' <summary>
    ''' Recurses into nested controls first, then attaches DoHelp to MouseHover, so every control at
    ''' every depth gets hover help. An error on any one control is ignored, and the loop goes on.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim myCont As Control
        For Each myCont In ParentCont.Controls
            If myCont.Controls.Count > 0 Then
                ItterateControls(myCont)
            End If
            Try

                AddHandler myCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub
    ''' <summary>
    ''' A second handler for the same Load event as frmAssignChildTask_Load. Because each instance
    ''' loads once, handlers are attached once per form, including embedded child forms.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ItterateControls(Me)

    End Sub

End Class
