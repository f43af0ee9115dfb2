' Lets a user create, list, view on a calendar and delete alerts stored in agALERTS, each tied to
' a staff member and a task. Reads use ADODB recordsets on myDad.myConnection, while the insert
' and delete use OleDb commands on myDad.myOleConnection, so both connections on the parent form
' must be open. displayAssignAlertStaffDropDown fills the pickers, btnNewAlert_Click validates and
' inserts, and displayAlerts rebuilds the scheduler appointments from the database each time it
' runs. getAssignedAlerts fills two parallel list boxes of subjects and IDs, which the click and
' delete handlers keep aligned by index, and picking an alert sets the date the schedulers open
' on.
Imports System.Data.OleDb
Public Class frmAlertAdmin
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Every query, audit, notification and help call in this form takes its connections, user ID
    ''' and department from myDad, so it must be set before any list, alert or button handler runs.
    ''' </summary>
    Public myDad As frmBellerophon
    Public myMum As frmBellerophon
    ''' <summary>
    ''' Filled from the staff combo in btnNewAlert_Click when that combo is visible; when it is
    ''' hidden, the caller's value (0 by default) goes into SYSSTAFFID.
    ''' </summary>
    Public assignStaffID As Integer = 0
    Public assignStaffName As String = ""
    ''' <summary>
    ''' Written into sysTaskAssign and passed to emailEnabled to decide whether the assignee is
    ''' emailed.
    ''' </summary>
    Public taskID As Integer = 0
    Public parentTaskName As String = ""
    ''' <summary>
    ''' Set from the chosen alert's startDate in lsbAlerts_Click; until then it holds the default
    ''' Date, which the GoToDate calls would then use.
    ''' </summary>
    Dim taskCompletionDate As Date
    ''' <summary>
    ''' Returns idField from the first row whose column matches value, or 0 when no row matches or
    ''' the field is null. column is inserted as raw SQL, so it can be an expression such as
    ''' "forename + ' ' + surname".
    ''' </summary>
    Function getID(ByVal table As String, ByVal column As String, ByVal value As String, ByVal idField As String) As Integer
        Dim returnVal As Integer
        Dim rs As New ADODB.Recordset
        Dim SQL As String
        ' An empty value becomes LIKE '%%', which matches every non-null entry, so the first such
        ' row's ID comes back instead of 0.
        If value.Length = 0 Then
            SQL = "Select " & idField & " from " & table & " where " & column & " like '%" & value & "%'"
        Else
            SQL = "Select " & idField & " from " & table & " where " & column & " = '" & value.Replace("'", "''") & "'"
        End If
        rs.ActiveConnection = myDad.myConnection
        rs.Open(SQL)
        If rs.EOF Then
            'there are no records - exit with a zero
            Return 0
        Else
            rs.MoveFirst()
            'an empty field (a staff member with no user) gives a zero as well
            returnVal = FixNullInt(rs.Fields(idField).Value)
        End If
        Return returnVal
    End Function

    Private Sub btnNewAlert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewAlert.Click
        If cbAssignAlertStaff.Visible = True Then
            Me.assignStaffName = Me.cbAssignAlertStaff.Text
            ' Staff are matched on forename, a space and surname, the same text used to fill the
            ' combo, so a typed name must match exactly or the ID is 0.
            Me.assignStaffID = getID("s3Staff", "forename + ' ' + surname", Me.cbAssignAlertStaff.Text, "sysID")
        End If
        'Make sure date has been completed  
        Me.txtNewAlertName.Enabled = True
        Me.dtStartDate.Enabled = True
        Me.dtRemindDate.Enabled = True
        Me.cbAssignAlertStaff.Enabled = True
        Me.memNotes.Enabled = True
        Dim Err As Boolean = False
        Dim dToday As Date = Today

        ' Checks form an ElseIf chain, so only the first failing field turns its label red. The
        ' notes are required only when the staff combo is hidden. Dates are compared with midnight
        ' today, so 09:00 later today passes but today at 00:00 fails.
        If Me.txtNewAlertName.Text.Length = 0 Then
            Err = True
            Me.LabelControl12.ForeColor = Color.Red
        ElseIf dtStartDate.DateTime <= dToday Then
            Err = True
            Me.LabelControl7.ForeColor = Color.Red
        ElseIf dtRemindDate.DateTime <= dToday Then
            Err = True
            Me.LabelControl8.ForeColor = Color.Red
        ElseIf Me.cbAssignAlertStaff.Visible Then
            If Me.cbAssignAlertStaff.Text.Length = 0 Then
                Err = True
                Me.LabelControl9.ForeColor = Color.Red
            End If
        Else
            If Me.memNotes.Text.Length = 0 Then
                Err = True
                Me.LabelControl11.ForeColor = Color.Red
            End If
        End If

        ' Labels turned red here stay red until a successful submit resets them below.
        If Err Then
            cMsgBox("OK", "", "There has been an error", "Error", False, False)
            Exit Sub
        End If

        Dim notestr As String

        ' Apostrophes are doubled so the notes fit inside the quoted SQL literal; InStr returns 0
        ' when none is found, which counts as False.
        If InStr(Me.memNotes.Text, "'") Then
            notestr = Replace(Me.memNotes.Text, "'", "''")
        Else
            notestr = Me.memNotes.Text
        End If
        Me.LabelControl12.ForeColor = Color.Black
        Me.LabelControl7.ForeColor = Color.Black
        Me.LabelControl8.ForeColor = Color.Black
        Me.LabelControl9.ForeColor = Color.Black
        Me.LabelControl11.ForeColor = Color.Black

        ' The key from GetNewSeed is used both for the new row and for its audit entry.
        Dim recID As Integer = GetNewSeed(myDad)
        ' Dates are written month first with a 24-hour hour and no leading zero, so 9:05 in the
        ' morning on day 3 of month 7 becomes "07/03/yyyy 9:05". The priority text is turned into
        ' its sysPriorityID, and status always starts as 'Open'.
        Dim str As String = "INSERT INTO agALERTS (SYSALERTID, sysTaskAssign, SYSSTAFFID, subject, StartDate, dRemindDate, Priority, status, sNotes) " _
        & "VALUES (" & recID & "," & taskID & "," & assignStaffID & ",'" & Me.txtNewAlertName.Text.Replace("'", "''") & "', '" & _
        Format(Me.dtStartDate.DateTime, "MM/dd/yyyy H:mm") & "','" & _
        Format(Me.dtRemindDate.DateTime, "MM/dd/yyyy H:mm") & "', '" & _
        getID("agAlertPriority", "Priority", Me.cmbPriority.Text, "sysPriorityID") & "', 'Open', '" & notestr & "')"
        Dim cmd As New OleDb.OleDbCommand()
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = str
        Try
            ' Any exception from the insert, audit, in-app alert or email lands in the outer Catch
            ' with the database message, even if the row was already written.
            cmd.ExecuteScalar()
            audit(myDad.UserId, "agALERTS", "insert", recID, myDad)
            ' The in-app alert goes to the assignee's userID, read from s3Staff by their sysID;
            ' assignStaffID is converted to a String for getID.
            SystemALERT(myDad, getID("s3Staff", "sysID", assignStaffID, "userID"), "Alert " & Me.txtNewAlertName.Text & " added to your calender for " & dtStartDate.DateTime)
            Dim EmailAddress As String = getEmailAddress(assignStaffID)
            ' getEmailAddress returns this sentinel text instead of Nothing for a missing row or a
            ' null email, so this comparison is the only check.
            If EmailAddress <> "No email address found" Then
                'now check if emailing is switched on and if it is then email the user.
                Dim enableEmail As Boolean
                enableEmail = emailEnabled(Me.taskID, myDad)
                If enableEmail Then
                    SendEmail(EmailAddress, EmailAddress, "An alert has been added", "An alert entitled " & Me.txtNewAlertName.Text & " has been added into your calender on " & Me.dtStartDate.DateTime, False, Nothing, "")
                End If

            End If
            ' Screen refresh errors get their own message so they are not reported as database
            ' failures; the button is disabled after a successful insert.
            Try
                Me.LabelControl10.Visible = True
                Me.LabelControl10.Text = "You have entered the above alert, you should be able to view it in the calender."
                btnNewAlert.Enabled = False
                displayAlerts()
                SchedulerControl1.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.Day
                SchedulerControl1.GoToDate(dtStartDate.DateTime)
            Catch ex As Exception
                MsgBox("There has been an error writing to the.", MsgBoxStyle.Critical, "Error")
            End Try

        Catch ex As Exception
            MsgBox("There has been an error writing to the database.", MsgBoxStyle.Critical, "Error")

        End Try

    End Sub

    ''' <summary>
    ''' Fills lsbAlerts with subjects and lsbAlertsID with the matching IDs in the same order, so
    ''' index n in one pairs with index n in the other. Users outside the I.T. department see only
    ''' alerts for staff in their own department.
    ''' </summary>
    Sub getAssignedAlerts()
        Me.lsbAlerts.Items.Clear()
        Me.lsbAlertsID.Items.Clear()
        Dim Sql As String = "select * from agalerts a, s3staff s, s3staffdepartments sd where a.sysstaffid = s.sysid and s.department = sd.sysid"
        If myDad.UserDept <> "I.T." Then
            Sql &= " and sd.department = '" & Replace(myDad.UserDept, "'", "''") & "'"
        End If
        Dim rs As New ADODB.Recordset
        rs.ActiveConnection = myDad.myConnection
        rs.Open(Sql)
        If Not rs.EOF Then
            rs.MoveFirst()
        End If
        Do While Not rs.EOF
            Me.lsbAlerts.Items.Add(rs.Fields("Subject").Value)
            Me.lsbAlertsID.Items.Add(rs.Fields("sysAlertID").Value)
            rs.MoveNext()
        Loop
        rs.Close()

    End Sub

    ''' <summary>
    ''' Expects at least one priority row and one staff row, because MoveFirst on an empty recordset
    ''' and SelectedIndex 0 on an empty list both raise errors. Priorities are listed in ID order
    ''' with the first preselected; staff are listed as "forename surname" sorted by surname.
    ''' </summary>
    Sub displayAssignAlertStaffDropDown()

        Me.cbAssignAlertStaff.Properties.Items.Clear()
        Me.cmbPriority.Items.Clear()
        Dim rsPriority As New ADODB.Recordset
        rsPriority.ActiveConnection = myDad.myConnection
        rsPriority.Open("SELECT * FROM dbo.agALERTPRIORITY ORDER BY SYSPRIORITYID")
        cmbPriority.Height = 20
        cmbPriority.DropDownStyle = ComboBoxStyle.DropDown
        rsPriority.MoveFirst()
        Do While Not rsPriority.EOF
            Me.cmbPriority.Items.Add(rsPriority.Fields("Priority").Value)
            rsPriority.MoveNext()
        Loop
        Me.cmbPriority.SelectedIndex = 0
        rsPriority.Close()

        Dim rs As New ADODB.Recordset
        Dim SQL As String
        SQL = "select * from s3stAFF order by surname"
        Me.txtNewAlertName.Enabled = True
        Me.memNotes.Text = ""
        Me.memNotes.Enabled = True
        rs.ActiveConnection = myDad.myConnection
        rs.Open(SQL)
        rs.MoveFirst()
        Do While Not rs.EOF
            Me.cbAssignAlertStaff.Properties.Items.Add(rs.Fields("forename").Value & " " & rs.Fields("surname").Value)
            rs.MoveNext()
        Loop
        rs.Close()

    End Sub

    ''' <summary>
    ''' The parameter is matched against s3Staff.sysid, so callers pass a staff sysID. A missing row
    ''' or a null email both return the "No email address found" sentinel.
    ''' </summary>
    Public Function getEmailAddress(ByVal userID As Integer) As String
        Dim rs As New ADODB.Recordset
        rs.ActiveConnection = myDad.myConnection
        rs.Open("Select email from s3Staff where sysid = " & userID)
        If rs.EOF Then
            rs.Close()
            Return "No email address found"
        Else
            rs.MoveFirst()
            Dim email As Object = rs.Fields("email").Value
            rs.Close()
            If IsDBNull(email) Then Return "No email address found"
            Return email

        End If

    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        displayAlerts()
    End Sub

    ''' <summary>
    ''' Clears and rebuilds every appointment in SchedulerStorage1, using the same department filter
    ''' as getAssignedAlerts. Priority becomes the appointment's LabelId and the alert ID is kept in
    ''' StatusId, and the label reports how many were loaded.
    ''' </summary>
    Sub displayAlerts()
        Me.SchedulerStorage1.Appointments.Clear()
        Dim Sql As String = "select * from agalerts a, s3staff s, s3staffdepartments sd where a.sysstaffid = s.sysid and s.department = sd.sysid"
        If myDad.UserDept <> "I.T." Then
            Sql &= " and sd.department = '" & Replace(myDad.UserDept, "'", "''") & "'"
        End If
        Dim rs As New ADODB.Recordset
        rs.ActiveConnection = myDad.myConnection
        rs.Open(Sql)

        If rs.EOF Then
            Me.LabelControl10.Visible = True
            Me.LabelControl10.Text = "There are no alerts in your calender."
        Else
            rs.MoveFirst()
            While Not rs.EOF
                'Add alert to calender 
                ' Create an appointment.
                Dim apt1 As New DevExpress.XtraScheduler.Appointment()

                apt1.Start = rs.Fields("StartDate").Value
                apt1.Description = rs.Fields("sNotes").Value
                apt1.Subject = rs.Fields("Subject").Value
                apt1.LabelId = rs.Fields("Priority").Value
                apt1.StatusId = rs.Fields("sysAlertID").Value
                Me.SchedulerStorage1.Appointments.Add(apt1)
                rs.MoveNext()
            End While
            rs.Close()
            Me.LabelControl10.Visible = True
            Me.LabelControl10.Text = "You have " & Me.SchedulerStorage1.Appointments.Count & " alerts in your calender."
        End If
        Me.LabelControl10.Dock = DockStyle.Left
    End Sub

    ''' <summary>
    ''' Shows SchedulerControl2 filling the form on the day of the last picked alert; btnReturn
    ''' hides it again, and lsbAlerts_Click makes this button visible again.
    ''' </summary>
    Private Sub btnViewAlert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewAlert.Click
        ' display schedlule control 2 
        Me.btnViewAlert.Visible = False
        displayAlerts()
        SchedulerControl2.Visible = True
        SchedulerControl2.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.Day
        SchedulerControl2.GoToDate(taskCompletionDate)
        SchedulerControl2.Dock = DockStyle.Fill
        Me.btnReturn.Visible = True
        Me.btnReturn.Dock = DockStyle.Bottom
    End Sub

    ''' <summary>
    ''' Reloads the calendar on each selection change and goes to taskCompletionDate as last set by
    ''' lsbAlerts_Click.
    ''' </summary>
    Private Sub lsbAlerts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsbAlerts.SelectedIndexChanged
        displayAlerts()
        SchedulerControl1.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.Day
        SchedulerControl1.GoToDate(taskCompletionDate)

    End Sub

    ''' <summary>
    ''' Deletes the row whose ID is selected in lsbAlertsID, which lsbAlerts_Click keeps at the same
    ''' index as lsbAlerts, then reloads both lists.
    ''' </summary>
    Private Sub btnDelAlert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelAlert.Click
        If MsgBox("Delete the Alert", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            'Delete 
            Dim myC As New OleDb.OleDbCommand
            myC.Connection = myDad.myOleConnection
            myC.CommandText = "delete from agalerts where sysalertid = " & Me.lsbAlertsID.SelectedItem
            Try
                myC.ExecuteScalar()
                audit(myDad.UserId, "agalerts", "delete", Me.lsbAlertsID.SelectedItem, myDad)
                Me.memAlertDetails.Text &= Environment.NewLine & "ALERT DELETED."
                getAssignedAlerts()
            Catch ex As Exception
                MsgBox("Error deleting alert.", MsgBoxStyle.Critical)
            End Try
        End If
    End Sub


    Private Sub btnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturn.Click
        Me.SchedulerControl2.Visible = False

    End Sub

    Private Sub lsbAlerts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsbAlerts.Click
        ' Shows the two indexes, -1 when nothing is selected; the text is replaced once a row is
        ' chosen.
        Me.memAlertDetails.Text = Me.lsbAlertsID.SelectedIndex.ToString & " - " & Me.lsbAlerts.SelectedIndex.ToString
        Me.memAlertDetails.Visible = True
        If Me.lsbAlerts.SelectedIndex >= 0 Then
            ' Keeps the hidden ID list on the same index, so the ID below is the chosen alert's.
            Me.lsbAlertsID.SelectedIndex = Me.lsbAlerts.SelectedIndex
            Me.memAlertDetails.Text = "" & Me.lsbAlertsID.SelectedItem.ToString
            Me.memAlertDetails.Visible = True
            Me.btnDelAlert.Visible = True
            Me.LabelControl14.Visible = True
            Dim Sql As String = "select * from agalerts a, s3staff s where a.sysstaffid = s.sysid and sysalertid = " & Me.lsbAlertsID.SelectedItem()
            Dim rs As New ADODB.Recordset
            rs.ActiveConnection = myDad.myConnection
            If Me.lsbAlertsID.SelectedItem.ToString.Length > 0 Then
                rs.Open(Sql)
                If Not rs.EOF Then
                    rs.MoveFirst()
                    'edit fields 
                    Me.memAlertDetails.Text = "Subject: " & rs.Fields("Subject").Value
                    Me.memAlertDetails.Text &= Environment.NewLine & "Alert Date: " & rs.Fields("startDate").Value
                    Me.memAlertDetails.Text &= Environment.NewLine & "Remind Date: " & rs.Fields("dRemindDate").Value
                    Me.memAlertDetails.Text &= Environment.NewLine & "Status: " & rs.Fields("Status").Value
                    Me.memAlertDetails.Text &= Environment.NewLine & "Notes: " & rs.Fields("sNotes").Value
                    Me.memAlertDetails.Text &= Environment.NewLine & "Assign To: " & rs.Fields("Forename").Value & " " & rs.Fields("Surname").Value
                    ' Stored for btnViewAlert_Click and lsbAlerts_SelectedIndexChanged, which open
                    ' their schedulers on this day.
                    taskCompletionDate = rs.Fields("startDate").Value
                    SchedulerControl1.GoToDate(taskCompletionDate)
                    rs.Close()
                    Me.btnViewAlert.Visible = True
                    Me.btnDelAlert.Visible = True
                Else
                    Me.memAlertDetails.Text = ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the hovered control's Text as the help section, falling back to "Help" when it is empty
    ''' or cannot be read. sender is typed as Object, so Text and Name are resolved at run time.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Section As String
        Try
            Section = sender.text
        Catch ex As Exception
            Section = "Help"

        End Try
        If Section = "" Then
            Section = "Help"
        End If
        Call ShowHelp(Me.Name, sender.Name, myDad, Section, Nothing)
    End Sub

    ''' <summary>
    ''' Walks nested controls depth first and attaches DoHelp to MouseHover on every control,
    ''' containers included.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)

        For Each ctrl As Control In ParentCont.Controls
            If ctrl.Controls.Count > 0 Then
                ItterateControls(ctrl)
            End If
            'set its help event 
            Try
                AddHandler ctrl.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try

        Next


    End Sub
    ''' <summary>
    ''' Handlers are added once on load; running ItterateControls again would attach DoHelp a second
    ''' time to each control.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

End Class
