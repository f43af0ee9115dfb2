' Shows one alert together with the task assignment it belongs to. From it the user can reassign
' the task, change the remind date, add notes, walk to parent or child tasks, and close the task,
' with or without opening a follow-on task. getDetails must run first, after myDad is set, because
' it fills the controls and the taskID, custID and iAlertID fields that every button handler keys
' its SQL on. taskChildren and taskParent store the linked ids that SimpleButton1 and
' SimpleButton2 use to open another instance of this form. The success and failure buttons choose
' an assignee, insert a new agTaskAssign row, call createAlert for it, and then close the current
' task and its alerts. Record reads go through myDad's ADODB connection and most updates through
' its OleDb connection.
Imports ADODB
Imports System.Data.OleDb
Public Class frmAlertPopup
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Owning form that supplies both database connections and the user's id, name and department.
    ''' Callers must set it before getDetails, because every query in this form reads a connection
    ''' from it.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Holds iChildTask after taskChildren runs, or 0 if there is none. SimpleButton6 and
    ''' SimpleButton7 overwrite it with the agTaskAdmin id of the follow-on template. SimpleButton1
    ''' reads it as a sysTaskAssign value.
    ''' </summary>
    Dim childTaskID As Integer = 0
    ''' <summary>
    ''' Holds iParentTask from taskParent, or 0 when the task has no parent. SimpleButton2 uses it
    ''' to find the parent's alert.
    ''' </summary>
    Dim parentTaskID As Integer = 0
    ''' <summary>
    ''' sysTaskAssign of the loaded alert's task. Every update to agTaskAssign and agAlerts in this
    ''' form is filtered on it, so it is the task all buttons act on.
    ''' </summary>
    Dim taskID As Integer = 0
    ''' <summary>
    ''' Alert id passed to getDetails, kept so that SimpleButton3 can hand it to updateAlert.
    ''' </summary>
    Dim iAlertID As Integer = 0
    ''' <summary>
    ''' Customer of the loaded task. It feeds the account label and the customer-name lookup in
    ''' createAlert.
    ''' </summary>
    Dim custID As Integer = 0

    ''' <summary>
    ''' Loads one alert and its task into the form. taskID and custID are set only when a row is
    ''' found; otherwise they stay at their previous values, 0 on a new form, and the buttons then
    ''' act on that task id. Load runs when the form is shown, which the callers here do after
    ''' getDetails. So the visibility Load sets for SimpleButton1, SimpleButton2 and SimpleButton3
    ''' replaces what is set here, though Load keeps SimpleButton3 hidden for a closed task.
    ''' </summary>
    Sub getDetails(ByVal alertID As Integer)
        ' Stored before the query runs, so it keeps the requested id even when no matching row
        ' comes back.
        iAlertID = alertID
        ' Clears any "updated" or validation message left over from an earlier save.
        lblUpdateMess.Text = ""
        Dim rsTEMP As New Recordset
        rsTEMP.ActiveConnection = myDad.myConnection
        ' Inner joins to staff, task assignment, task template and escalation staff mean that an
        ' alert missing any of those rows returns nothing. In that case the form keeps its earlier
        ' values. Both names are built as forename plus space plus surname, the same text the
        ' combo boxes list and getID matches on.
        Dim sqlDET As String = "SELECT     agTASKASSIGN.taskOnTime, agTASKASSIGN.iCustID, agALERTS.sysTaskAssign, agALERTS.Priority, agALERTS.Subject, agALERTS.Status, "
        sqlDET &= "            agALERTS.StartDate, agTASKASSIGN.completionDate, agALERTS.dRemindDate, s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS Assignee, agTASKASSIGN.sNotes, "
        sqlDET &= "                      agTASKADMIN.sDesc, s3STAFF_1.FORENAME + ' ' + s3STAFF_1.SURNAME AS Escalation, agTASKADMIN.URL "
        sqlDET &= "FROM         agALERTS INNER JOIN"
        sqlDET &= "         s3STAFF ON agALERTS.sysStaffID = s3STAFF.SYSID INNER JOIN "
        sqlDET &= "agTASKASSIGN ON agALERTS.sysTaskAssign = agTASKASSIGN.sysTaskAssign INNER JOIN "
        sqlDET &= "agTASKADMIN ON agTASKASSIGN.sysTaskAdmin = agTASKADMIN.sysTaskAdmin INNER JOIN "
        ' The alert filter sits in the last ON clause, not in a WHERE. Because every join is
        ' inner, it still limits the result to this one alert.
        sqlDET &= "s3STAFF AS s3STAFF_1 ON agTASKASSIGN.iEscalationID = s3STAFF_1.SYSID And sysAlertID = " & alertID
        rsTEMP.Open(sqlDET)
        If rsTEMP.EOF = False Then
            rsTEMP.MoveFirst()
            ' Sets the task id that all later updates, reassignments and task closes use.
            taskID = rsTEMP.Fields("sysTaskAssign").Value
            custID = rsTEMP.Fields("iCustID").Value
            ' The subject also appears in SimpleButton3's reassignment prompt, in upper case.
            LabelControl9.Text = rsTEMP.Fields("Subject").Value

            ' Start Date 
            DateEdit1.DateTime = rsTEMP.Fields("StartDate").Value
            ' Remind date. This is the only date field that updateAlert writes back.
            DateEdit2.DateTime = rsTEMP.Fields("dRemindDate").Value

            ' Completion date is shown but never saved by this form.
            DateEdit3.DateTime = rsTEMP.Fields("completionDate").Value

            'Assigned To
            LabelControl10.Text = rsTEMP.Fields("assignee").Value


            'Notes
            MemoEdit1.Text = checkString(fixNull(rsTEMP.Fields("snotes").Value))

            'Status
            LabelControl11.Text = rsTEMP.Fields("status").Value
            TextEdit6.Text = checkString(rsTEMP.Fields("sdesc").Value)
            HyperLinkEdit1.Text = rsTEMP.Fields("URL").Value
            ' Two lookups by customer id, joined as "AccountNo - name". lookupID returns "" when
            ' no row exists, so a missing customer shows just " - ".
            LabelControl15.Text = lookupID("s3Customer", "sysID", custID, "AccountNo", "") & " - " & lookupID("s3Customer", "sysID", custID, "name", "")
            ' "Closed" is the same literal that the close handlers write. A closed task loses its
            ' action buttons and locks both staff combos, so it can't be reassigned or closed
            ' again from here.
            If rsTEMP.Fields("status").Value = "Closed" Then
                SimpleButton3.Visible = False
                SimpleButton7.Visible = False
                SimpleButton6.Visible = False
                SimpleButton8.Visible = False
                LabelControl7.Visible = False
                ComboBoxEdit1.Enabled = False
                ComboBoxEdit2.Enabled = False
            Else
                SimpleButton3.Visible = True
                SimpleButton7.Visible = True
                SimpleButton6.Visible = True
                LabelControl7.Visible = True
                ComboBoxEdit1.Enabled = True
                ComboBoxEdit2.Enabled = True
                SimpleButton8.Visible = True
            End If
            ' taskChildren sets childTaskID as a side effect and returns a reader that is still
            ' open. It is closed straight away because the shared OleDb connection stays busy
            ' until its reader is closed.
            Dim drChild As OleDb.OleDbDataReader = taskChildren(rsTEMP.Fields("sysTaskAssign").Value)
            If drChild.HasRows = True Then
                SimpleButton1.Visible = True
            Else
                SimpleButton1.Visible = False
            End If
            drChild.Close()
            ' Same pattern for the parent link. It sets parentTaskID, which decides whether
            ' SimpleButton2 is offered.
            Dim drParent As OleDb.OleDbDataReader = taskParent(rsTEMP.Fields("sysTaskAssign").Value)
            If drParent.HasRows = True Then
                SimpleButton2.Visible = True
            Else
                SimpleButton2.Visible = False
            End If
            drParent.Close()
            ' Cleared first so that calling getDetails again does not add every name twice.
            ComboBoxEdit1.Properties.Items.Clear()
            ComboBoxEdit2.Properties.Items.Clear()
            Dim rsSTAFF As Recordset
            ' Only staff linked to an enabled user with a non-zero user id are listed, sorted by
            ' surname then forename. Both combos get the same list.
            Dim sql As String = "select forename, surname from s3user, s3staff where s3user.enabled = 1 and s3staff.userid = s3user.sysid and (userid is not null and userid <> 0)"
            sql &= " order by surname, forename"
            rsSTAFF = New Recordset
            rsSTAFF.ActiveConnection = myDad.myConnection
            rsSTAFF.Open(sql)
            If rsSTAFF.EOF = False Then
                rsSTAFF.MoveFirst()
                Do While rsSTAFF.EOF = False
                    ComboBoxEdit2.Properties.Items.Add(rsSTAFF.Fields("forename").Value & " " & rsSTAFF.Fields("surname").Value)
                    ComboBoxEdit1.Properties.Items.Add(rsSTAFF.Fields("forename").Value & " " & rsSTAFF.Fields("surname").Value)
                    rsSTAFF.MoveNext()
                Loop
            End If
            rsSTAFF.Close()
            ' Because this holds the same text as LabelControl10, SimpleButton3 sees no
            ' reassignment until the user picks a different name.
            ComboBoxEdit1.Text = rsTEMP.Fields("assignee").Value
            ' Escalation name from the joined second staff row. It is shown here, but
            ' SimpleButton3 never saves it.
            ComboBoxEdit2.Text = rsTEMP.Fields("Escalation").Value

        End If
        ' Closed whether or not a row was found.
        rsTEMP.Close()

    End Sub
    ''' <summary>
    ''' Returns the first column of the first row as an Integer, or 0 when ExecuteScalar finds no
    ''' row. The column argument is pasted in as SQL text, so it can be an expression; SimpleButton3
    ''' passes forename + ' ' + surname to match a full name.
    ''' </summary>
    Function getID(ByVal table As String, ByVal column As String, ByVal value As String, ByVal idField As String) As Integer

        Dim myTempCommand As New OleDbCommand
        Dim sqlTEMP As String
        ' With an empty value the filter becomes LIKE '%%', which matches any non-null value, so
        ' the first row the database returns is used. A non-empty value is compared with equality
        ' through a positional parameter.
        If value.Length = 0 Then
            sqlTEMP = "Select " & idField & " from " & table & " where " & column & " like ?"
            myTempCommand.Parameters.AddWithValue("?", "%" & value & "%")
        Else
            sqlTEMP = "Select " & idField & " from " & table & " where " & column & " = ?"
            myTempCommand.Parameters.AddWithValue("?", value)
        End If
        myTempCommand.Connection = myDad.myOleConnection
        myTempCommand.CommandText = sqlTEMP
        Dim result As Object = myTempCommand.ExecuteScalar()
        If result Is Nothing Then
            Return 0
        End If
        ' The Object result is converted to Integer on return.
        Return result
    End Function
    ''' <summary>
    ''' Same lookup as getID but returns the value as a String, or "" when there is no row. Integer
    ''' arguments such as custID are converted to String on the way in and bound as the parameter.
    ''' </summary>
    Function lookupID(ByVal table As String, ByVal column As String, ByVal value As String, ByVal idField As String, ByVal myRole As String) As String
        Dim myTempCommand As New OleDbCommand
        myTempCommand.Connection = myDad.myOleConnection
        Dim sqlTEMP As String
        Dim search As String = value
        search = value
        ' An empty search matches any non-null value through LIKE '%%'; otherwise it is an exact
        ' match.
        If value.Length = 0 Then
            sqlTEMP = "Select " & idField & " from " & table & " where " & column & " like ?"
            myTempCommand.Parameters.AddWithValue("?", "%" & search & "%")
        Else
            sqlTEMP = "Select " & idField & " from " & table & " where " & column & " = ?"
            myTempCommand.Parameters.AddWithValue("?", search)
        End If
        myTempCommand.CommandText = sqlTEMP
        Dim result As Object = myTempCommand.ExecuteScalar()

        If result IsNot Nothing Then
            Return result
        End If
        Return ""
    End Function
    ''' <summary>
    ''' The parameter shadows the taskID field, so the query uses the id passed in. The reader is
    ''' returned open and already moved to its first row, so the caller must close it before using
    ''' the OleDb connection again.
    ''' </summary>
    Private Function taskChildren(ByVal taskID As Integer) As OleDb.OleDbDataReader
        Dim myComm As New OleDb.OleDbCommand
        myComm.Connection = myDad.myOleConnection
        myComm.CommandText = "SELECT iChildTask FROM agtaskAssign WHERE iChildTask > 0 and iChildTask is Not NULL and sysTaskAssign = " & taskID
        Dim dr As OleDb.OleDbDataReader
        dr = myComm.ExecuteReader()
        If dr.HasRows Then
            dr.Read()
            ' Only the first row counts. The value goes through ToString and is converted back to
            ' Integer when stored.
            childTaskID = dr("iChildTask").ToString
        Else
            childTaskID = 0
        End If
        Return dr
    End Function

    ''' <summary>
    ''' Mirror of taskChildren for iParentTask. It leaves parentTaskID at 0 when no row qualifies
    ''' and returns the open reader for the caller to close.
    ''' </summary>
    Private Function taskParent(ByVal taskID As Integer) As OleDb.OleDbDataReader
        Dim myComm As New OleDb.OleDbCommand
        myComm.Connection = myDad.myOleConnection
        myComm.CommandText = "SELECT iParentTask FROM agTASKAssign WHERE iParentTask > 0 and iParentTask is Not NULL and sysTaskAssign  = " & taskID
        Dim dr As OleDb.OleDbDataReader
        dr = myComm.ExecuteReader()
        If dr.HasRows Then
            dr.Read()
            parentTaskID = dr("iParentTask").ToString
        Else
            parentTaskID = 0
        End If
        Return dr
    End Function
    ''' <summary>
    ''' Opens the parent task's first alert in a new instance of this form. When parentTaskID is 0,
    ''' the query looks for alerts on task 0.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Dim myComm As New OleDb.OleDbCommand
        myComm.Connection = myDad.myOleConnection
        myComm.CommandText = "SELECT sysAlertID FROM agAlerts WHERE sysTaskAssign = " & parentTaskID
        Dim dr As OleDb.OleDbDataReader
        dr = myComm.ExecuteReader()
        If dr.HasRows Then
            dr.Read()
            Dim alertID As Integer = dr("sysAlertID")
            ' Closed before getDetails runs, because getDetails sends its own commands over the
            ' same OleDb connection.
            dr.Close()
            Dim myForm As New frmAlertPopup
            ' myDad must be set before getDetails, since getDetails reads its connections.
            myForm.myDad = myDad
            myForm.getDetails(alertID)
            ' This form is closed first, then the parent form is shown modally.
            Me.Close()
            myForm.BringToFront()
            myForm.ShowDialog()
        Else
            dr.Close()
            cMsgBoxOK("OK", "This task has no parent tasks.", "No parent tasks linked", False, True)
        End If
    End Sub

    ''' <summary>
    ''' Opens the child task's first alert in a new form instance. Unlike the parent button, this
    ''' form stays open underneath, because ShowDialog blocks until the child form closes.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim myComm As New OleDb.OleDbCommand
        myComm.Connection = myDad.myOleConnection
        myComm.CommandText = "SELECT sysAlertID FROM agAlerts WHERE sysTaskAssign = " & childTaskID
        Dim dr As OleDb.OleDbDataReader
        dr = myComm.ExecuteReader()
        If dr.HasRows Then
            dr.Read()
            Dim alertID As Integer = dr("sysAlertID")
            ' Reader closed before the new form's getDetails uses the connection.
            dr.Close()
            Dim myForm As New frmAlertPopup
            myForm.myDad = myDad
            myForm.getDetails(alertID)
            myForm.ShowDialog()
            myForm.BringToFront()
        Else
            dr.Close()
            cMsgBoxOK("OK", "This task has no child tasks.", "No child tasks linked", False, True)
        End If
    End Sub

    ''' <summary>
    ''' Disposes every open form whose Name matches this form's Name, which includes other alert
    ''' popups as well as this one. Any exception during the loop is discarded.
    ''' </summary>
    Private Sub ClosePopUp()
        Try
            For Each frm As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms
                If frm.Name = Me.Name Then
                    frm.Dispose()
                End If
            Next
        Catch exp As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Closes without saving; anything not already written by another button is lost.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Save button. It first handles an optional reassignment, then validates the two date editors
    ''' and saves the remind date and notes through updateAlert.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Dim Result As Int64
        Cursor.Current = Cursors.WaitCursor
        ' A reassignment is offered only when the combo's text differs from the assignee loaded by
        ' getDetails.
        If LabelControl10.Text <> ComboBoxEdit1.Text Then
            Result = cMsgBox("Yes", "No", "Reassign task " & LabelControl9.Text.ToUpper & " to " & ComboBoxEdit1.Text.ToUpper, "Reassign Task?", False, False)

            ' A result of 1 from cMsgBox is taken as the first button, "Yes".
            If Result = 1 Then
                Dim myTempCommand As New OleDb.OleDbCommand
                myTempCommand.Connection = myDad.myOleConnection
                ' Both statements use the same getID lookup by full name. A name with no matching
                ' staff row gives 0, which is then written as the staff id.
                Dim sqlText As String = "Update agTaskAssign set sysstaffid = " & getID("s3Staff", "forename + ' ' + surname", ComboBoxEdit1.Text, "sysID") & " where sysTaskAssign = " & taskID
                Dim sqlText2 As String = "Update agAlerts set sysstaffid = " & getID("s3Staff", "forename + ' ' + surname", ComboBoxEdit1.Text, "sysID") & " where sysTaskAssign = " & taskID
                Try
                    myTempCommand.CommandText = sqlText
                    myTempCommand.ExecuteScalar()
                    audit(myDad.UserId, "agtaskassign", "update", taskID, myDad)
                    ' The alert update is nested inside the task update's Try, so it runs only if
                    ' the task update succeeded.
                    Try
                        myTempCommand.CommandText = sqlText2
                        myTempCommand.ExecuteScalar()
                        audit(myDad.UserId, "agAlerts", "update", taskID, myDad)
                    Catch erradd As Exception
                        MsgBox("Error reassigning alert.", MsgBoxStyle.Critical, "Error")
                    End Try
                Catch errInsert As Exception
                    MsgBox("Error reassigning task.", MsgBoxStyle.Critical, "Error")
                End Try
                ' This notification block runs after both Try blocks, whatever their outcome. It
                ' re-reads the task's current staff, user id, email, template name and assign
                ' date.
                Dim rsEmail As New Recordset
                rsEmail.ActiveConnection = myDad.myConnection
                rsEmail.Open("select userID, staskname, email, assigndate from agtaskassign tas, s3staff, agtaskadmin tad where tas.systaskadmin = tad.systaskadmin and sysStaffID = sysID and systaskassign = " & taskID)
                If rsEmail.EOF = False Then
                    rsEmail.MoveFirst()
                    ' An in-app alert goes to the staff member's user id, with the task name and
                    ' assign date in upper case.
                    SystemALERT(myDad, rsEmail.Fields("userID").Value, "The task " & rsEmail.Fields("staskname").Value.ToString.ToUpper & " has been assigned to you. Details should be in your alert calender on date " & rsEmail.Fields("assigndate").Value.ToString.ToUpper)
                    ' Email is sent only when emailEnabled returns True for this task. Its body
                    ' matches the in-app alert text.
                    If emailEnabled(taskID, myDad) = True Then SendEmail("CRM@crm-sender.example", rsEmail.Fields("email").Value, rsEmail.Fields("staskname").Value.ToString.ToUpper & " task activated", ("The task " & rsEmail.Fields("staskname").Value.ToString.ToUpper & " has been assigned to you. Details should be in your alert calender on date " & rsEmail.Fields("assigndate").Value.ToString.ToUpper))
                End If
                rsEmail.Close()

            End If
        End If
        lblUpdateMess.Visible = True
        'validation of fields
        If DateEdit1.Text = "" Then
            lblUpdateMess.Text = "You haven't entered a completion date."
        ElseIf DateEdit2.Text = "" Then
            lblUpdateMess.Text = "You haven't entered a remind date."
        Else
            ' iAlertID is an Integer but is passed to updateAlert's String parameter.
            updateAlert(iAlertID)
            lblUpdateMess.Text = "The alert has been updated."
        End If
        Cursor.Current = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Writes the remind date to agAlerts and the memo text to agTaskAssign as one two-statement
    ''' batch, then audits only the agAlerts change. An error shows a message and nothing is
    ''' audited.
    ''' </summary>
    Sub updateAlert(ByVal alertID As String)
        Dim myTempCommand As OleDb.OleDbCommand
        Dim sqlTEMP As String
        Dim sNotes As String
        sNotes = MemoEdit1.Text

        'Table: agAlerts
        '------------------------------------------
        'sysAlertID
        'sysTaskAssign
        'sysStaffID
        'StartDate
        'dRemindDate
        'EndDate
        'SubJect
        'Status
        'Priority


        myTempCommand = New OleDb.OleDbCommand
        ' The date is written as text: cnstDTBINFORMAT followed by " H:mm", a 24-hour hour without
        ' a leading zero plus minutes. For example, 9:05 in the morning becomes "9:05".
        sqlTEMP = "Update agAlerts SET " & "dRemindDate = '" & Format(DateEdit2.DateTime, cnstDTBINFORMAT & " H:mm") & "' "
        sqlTEMP &= " WHERE sysAlertID = " & alertID & "; " & _
        "Update agTaskAssign set sNOTES = ? Where systaskassign = " & taskID
        ' OleDb parameters are matched by position. The first statement has no placeholder, so
        ' this single value binds to the sNOTES placeholder in the second.
        myTempCommand.Parameters.AddWithValue("?", sNotes)
        myTempCommand.CommandText = sqlTEMP
        myTempCommand.Connection = myDad.myOleConnection
        Try
            myTempCommand.ExecuteScalar()
            audit(myDad.UserId, "agAlerts", "Update", alertID, myDad)
        Catch errinsert As Exception
            MsgBox("There has been an Error updating the alert table.", MsgBoxStyle.Critical, "Error")
        End Try


    End Sub
    ''' <summary>
    ''' Inserts an alert for a task and then notifies the assigned staff member in the app and,
    ''' where allowed, by email. Insert errors show a message and skip the notification.
    ''' </summary>
    Sub createAlert(ByVal taskID As Integer, ByVal staffID As Integer, ByVal startDate As DateTime, ByVal remindDate As DateTime, ByVal subject As String, ByVal priority As Integer, ByVal status As String, ByVal parent As Integer, ByVal child As Integer, ByVal timeConstraint As Integer)
        Dim myTempCommand As New OleDb.OleDbCommand
        myTempCommand.Connection = myDad.myOleConnection
        Dim dayRemind As Date = remindDate
        Dim sSubject As String = subject
        Dim oSTAFFEMAIL As String
        Dim dayText As String
        Dim id As Integer
        Dim alertsql As String

        Dim custname As String

        custname = lookupID("s3Customer", "sysID", custID, "name", "")

        dayText = CStr(dayRemind.DayOfWeek)
        ' GetNewSeed supplies the new alert's id. The same call also provides new task ids and
        ' rota values elsewhere in this form.
        id = GetNewSeed(myDad)

        'Table: agAlerts
        '------------------------------------------
        'sysAlertID
        'sysTaskAssign
        'sysStaffID
        'StartDate
        'dRemindDate
        'SubJect
        'Status
        'Priority


        alertsql = "Insert into agAlerts(sysAlertID, sysTaskAssign, sysStaffID, StartDate, dRemindDate, EndDate, Subject, Status, Priority, sNotes, iparenttask, ichildtask, bRemindSent,bEscSent) "
        ' dayRemind is a copy of remindDate, so dRemindDate and EndDate get the same value. Quotes
        ' in the subject are doubled to keep the SQL literal intact. Notes start empty and both
        ' sent flags start as 'False'.
        alertsql &= " Values (" & id & "," & taskID & "," & staffID & ",'" & Format(startDate, cnstDTBINFORMAT & " H:mm") & "', '" & Format(dayRemind, cnstDTBINFORMAT & " H:mm") & "','" & Format(remindDate, cnstDTBINFORMAT & " H:mm") & "', '" & Replace(subject, "'", "''") & "', '" & _
        status & "', " & priority & ", '', " & parent & "," & child & ", " & "'False', " & "'False')"

        myTempCommand.CommandText = alertsql

        Try
            myTempCommand.ExecuteScalar()
            audit(myDad.UserId, "agAlerts", "insert", id, myDad)
            Dim iUserId As Integer = 0
            oSTAFFEMAIL = ""
            Try
                ' Maps the staff id to a login user id and then to an email address. If either
                ' lookup throws, the values stay 0 and "" and the notifications below are skipped.
                iUserId = getID("s3Staff", "sysID", staffID, "userID")
                oSTAFFEMAIL = lookupID("s3Staff", "userID", iUserId, "email", "")
            Catch ex As Exception
            End Try
            ' Notifications are sent only for staff linked to a user id greater than 0. Email also
            ' needs a non-empty address and emailEnabled returning True.
            If iUserId > 0 Then
                Try
                    Dim sText As String
                    ' remindDate is joined to the message using the default Date-to-String
                    ' conversion.
                    sText = "A new task has been assigned to you. Details should be in your alert calender on date " & remindDate
                    SystemALERT(myDad, iUserId, sText)
                    If oSTAFFEMAIL.Length > 0 Then
                        If emailEnabled(taskID, myDad) = True Then SendEmail("CRM@crm-mailer.example", oSTAFFEMAIL, "New Task Assigned", sText)
                    End If
                Catch err As Exception
                    MsgBox("Error with systemAlert", MsgBoxStyle.Critical, "Error")
                End Try

            End If

        Catch errAlert As Exception
            MsgBox("There has been an error in adding the alert.", MsgBoxStyle.Critical, "Error")
        End Try

    End Sub
    ''' <summary>
    ''' Adds a whole number of days. For example, 3 days added to now gives the same time of day
    ''' three days later. If AddDays throws, the message is shown and the function ends without a
    ''' Return, which yields the default DateTime.
    ''' </summary>
    Private Function CalcDaysToComp(ByVal dateSelected As DateTime, ByVal numberOfDays As Integer) As DateTime
        Try
            Return dateSelected.AddDays(numberOfDays)
        Catch exp As Exception
            cMsgBoxOK("Ok", "Error Calculating Days to Complete.", "Error", False, False)
        End Try
    End Function
    ''' <summary>
    ''' Adds a timestamped note and saves the whole memo to agTaskAssign at once, independently of
    ''' SimpleButton3. Nothing happens when the new-note box is empty.
    ''' </summary>
    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        Dim myTempCommand As New OleDb.OleDbCommand
        myTempCommand.Connection = myDad.myOleConnection
        If MemoEdit4.Text.Length > 0 Then
            If MemoEdit1.Text.Length = 0 Then
                ' Header format: current date-time, " - ", user name, a line break, a dashed line,
                ' a line break, then the new text.
                MemoEdit1.Text = Date.Now & " - " & myDad.UserName & Environment.NewLine & "--------------------------" & Environment.NewLine & MemoEdit4.Text
            Else
                ' The new entry goes above the older notes. For example, old "A" and new "B" give
                ' the header, then "BA", then a trailing line break.
                MemoEdit1.Text = Date.Now & " - " & myDad.UserName & Environment.NewLine & "--------------------------" & Environment.NewLine & MemoEdit4.Text & MemoEdit1.Text & Environment.NewLine
            End If
            Dim sqlTEMP As String = "Update agTaskAssign set sNotes = ? where sysTaskAssign = " & taskID
            myTempCommand.Parameters.AddWithValue("?", MemoEdit1.Text)
            Try
                myTempCommand.CommandText = sqlTEMP
                myTempCommand.ExecuteScalar()
                ' The new-note box is cleared only after a successful save, so the text stays
                ' there for another try if the update fails.
                MemoEdit4.Text = ""
            Catch errUpdate As Exception
                cMsgBoxOK("OK", "Error updating task notes.", "Error", True, True)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Success completion. If the task's template names a success follow-on, a new task and alert
    ''' are created for it and the current task is closed as on time. Otherwise the task is simply
    ''' closed as on time.
    ''' </summary>
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click

        Cursor.Current = Cursors.WaitCursor
        Dim getTasks As New Recordset
        getTasks.ActiveConnection = myDad.myConnection
        ' The left join on the customer keeps tasks whose customer row is missing; those give a
        ' null type. The iChildSuccess > 0 filter means "no row" signals that no follow-on is
        ' configured.
        Dim sqlGetTasks As String = "SELECT iChildSuccess, iCustID, type, succinhassignee, sysstaffid, iescalationid FROM agTASKASSIGN INNER JOIN agTASKADMIN ON agTASKASSIGN.sysTaskAdmin = agTASKADMIN.sysTaskAdmin LEFT OUTER JOIN s3CUSTOMER ON agTASKASSIGN.iCustID = s3CUSTOMER.SYSID "
        sqlGetTasks &= "Where iChildSuccess > 0 and sysTaskAssign = " & taskID
        getTasks.Open(sqlGetTasks)

        If getTasks.EOF = False Then
            getTasks.MoveFirst()

            ' From here on, childTaskID holds the follow-on's agTaskAdmin id, which is inserted
            ' below as systaskadmin.
            childTaskID = getTasks.Fields("iChildSuccess").Value
            Dim iCustID As Integer = getTasks.Fields("iCustID").Value
            Dim iCustType As Integer
            ' An empty customer type is treated as 0.
            If fixNull(getTasks.Fields("type").Value).Length = 0 Then
                iCustType = 0
            Else
                iCustType = getTasks.Fields("type").Value
            End If


            Dim myTaskAdmin As New Recordset
            Dim taskTime As Integer = 0
            myTaskAdmin.ActiveConnection = myDad.myConnection
            ' If the follow-on template row is missing, nothing is inserted or closed and no
            ' message is shown.
            Dim sqlTaskAdmin As String = "Select * from agTaskAdmin tad Where tad.sysTaskAdmin = " & childTaskID
            myTaskAdmin.Open(sqlTaskAdmin)
            If myTaskAdmin.EOF = False Then
                myTaskAdmin.MoveFirst()
                Dim myRoles As New Recordset
                myRoles.ActiveConnection = myDad.myConnection
                ' The template's role decides which assignment rows qualify. iTimeConstraint is
                ' the number of days from start to completion.
                Dim iRoleID As Integer = myTaskAdmin.Fields("iRoleID").Value
                taskTime = myTaskAdmin.Fields("iTimeConstraint").Value

                Dim newTaskName As String = myTaskAdmin.Fields("sTaskName").Value
                Dim oStaffID As Integer
                Dim oEscID As Integer
                ' The new task's id is taken before the assignee is known.
                Dim newTaskID As Integer = GetNewSeed(myDad)
                ' The flag is compared to the string "True". When it matches, the follow-on keeps
                ' the current task's staff and escalation.
                If getTasks.Fields("succinhassignee").Value = "True" Then
                    oStaffID = getTasks.Fields("sysStaffID").Value
                    oEscID = getTasks.Fields("iEscalationID").Value
                Else
                    ' Assignee lookup order: a per-customer assignment for the role, then default
                    ' rows matching postcode area, customer type and role, then type and role,
                    ' then role alone. If none match, both ids stay 0.
                    Dim area As String = ""
                    Dim iCustType2 As Integer = 0
                    Dim rsAdd As New Recordset
                    rsAdd.ActiveConnection = myDad.myConnection
                    ' Only the customer's delivery address is used. When there is none, area stays
                    ' "" and the type stays 0.
                    rsAdd.Open("Select postcode, type from s3customeraddresses, s3customer where s3customer.sysid = customerid and customerid = " & iCustID & " and delivery ='Y'")
                    If rsAdd.EOF = False Then
                        rsAdd.MoveFirst()
                        area = rsAdd.Fields("postcode").Value

                        ' Keeps the first two characters of the postcode. For example, "AB1 2CD"
                        ' gives "AB"; Mid returns the whole string when it is shorter.
                        area = Mid(area, 1, 2)
                        iCustType2 = rsAdd.Fields("type").Value
                    End If
                    rsAdd.Close()
                    Dim rsTypeArea As New Recordset
                    Dim sqlTypeArea As String = "Select s.sysid as AssignID, s.forename + ' ' + s.surname as AssignName, s2.sysid as EscID, s2.forename + ' ' + s2.surname as EscName from s3Staff s, s3Staff s2, agcustStaffAssign csa where iCustID = " & iCustID & " and iRoleID = " & iRoleID & " and csa.staffID = s.sysID and csa.escstaffid = s2.sysid "
                    rsTypeArea.ActiveConnection = myDad.myConnection
                    rsTypeArea.Open(sqlTypeArea)
                    If rsTypeArea.EOF = False Then
                        rsTypeArea.MoveFirst()
                        oStaffID = rsTypeArea.Fields("AssignID").Value
                        oEscID = rsTypeArea.Fields("EscID").Value
                        rsTypeArea.Close()
                    Else
                        rsTypeArea.Close()
                        Dim rsDefault As New Recordset
                        rsDefault.ActiveConnection = myDad.myConnection
                        ' The area is matched as a substring of sarea. An empty area gives '%%',
                        ' which matches any non-null sarea. Rows come out lowest assignment value
                        ' first.
                        rsDefault.Open("Select csd.sysid as defID, s.sysid as AssignID, s.forename + ' ' + s.surname as AssignName, s2.sysid as EscID, s2.forename + ' ' + s2.surname as EscName from s3Staff s, s3Staff s2, agcuststaffdefault csd where sarea like '%" & Replace(area, "'", "''") & "%' and icusttype = " & iCustType2 & " and csd.staffID = s.sysID and csd.escstaffid = s2.sysid and iroleID = " & iRoleID & " order by assignment asc")
                        If rsDefault.EOF = False Then
                            rsDefault.MoveFirst()
                            Dim sqlDefault As New OleDb.OleDbCommand
                            sqlDefault.Connection = myDad.myOleConnection
                            ' The chosen default row gets a fresh seed as its assignment value.
                            ' When that seed exceeds the others, the row moves to the end of the
                            ' ascending order, so the next task goes to the next row. If this
                            ' update fails, the message is shown and the chosen row is still used.
                            Dim txtSQL As String = "update agcuststaffdefault set assignment = " & GetNewSeed(myDad) & " where sysID = " & rsDefault.Fields("defID").Value
                            sqlDefault.CommandText = txtSQL
                            Try
                                sqlDefault.ExecuteScalar()
                            Catch errdefault As Exception
                                cMsgBoxOK("OK", "Error updating task assignment rota", "Error", True, True)
                            End Try
                            oStaffID = rsDefault.Fields("AssignID").Value
                            oEscID = rsDefault.Fields("EscID").Value
                            rsDefault.Close()
                        Else
                            rsDefault.Close()
                            ' Second fallback: the same query without the area condition.
                            rsDefault.Open("Select csd.sysid as defID, s.sysid as AssignID, s.forename + ' ' + s.surname as AssignName, s2.sysid as EscID, s2.forename + ' ' + s2.surname as EscName from s3Staff s, s3Staff s2, agcuststaffdefault csd where icusttype = " & iCustType2 & " and csd.staffID = s.sysID and csd.escstaffid = s2.sysid and iroleID = " & iRoleID & " order by assignment asc")
                            If rsDefault.EOF = False Then
                                rsDefault.MoveFirst()
                                Dim sqlDefault As New OleDb.OleDbCommand
                                sqlDefault.Connection = myDad.myOleConnection
                                Dim txtSQL As String = "update agcuststaffdefault set assignment = " & GetNewSeed(myDad) & " where sysID = " & rsDefault.Fields("defID").Value
                                sqlDefault.CommandText = txtSQL
                                Try
                                    sqlDefault.ExecuteScalar()
                                Catch errdefault As Exception
                                    cMsgBoxOK("OK", "Error updating task assignment rota", "Error", True, True)
                                End Try
                                oStaffID = rsDefault.Fields("AssignID").Value
                                oEscID = rsDefault.Fields("EscID").Value
                                rsDefault.Close()
                            Else
                                rsDefault.Close()
                                ' Last fallback: any default row for the role, regardless of area
                                ' or customer type.
                                rsDefault.Open("Select csd.sysid as defID, s.sysid as AssignID, s.forename + ' ' + s.surname as AssignName, s2.sysid as EscID, s2.forename + ' ' + s2.surname as EscName from s3Staff s, s3Staff s2, agcuststaffdefault csd where csd.staffID = s.sysID and csd.escstaffid = s2.sysid and iroleID = " & iRoleID & " order by assignment asc")
                                If rsDefault.EOF = False Then
                                    rsDefault.MoveFirst()
                                    Dim sqlDefault As New OleDb.OleDbCommand
                                    sqlDefault.Connection = myDad.myOleConnection
                                    Dim txtSQL As String = "update agcuststaffdefault set assignment = " & GetNewSeed(myDad) & " where sysID = " & rsDefault.Fields("defID").Value
                                    sqlDefault.CommandText = txtSQL
                                    Try
                                        sqlDefault.ExecuteScalar()
                                    Catch errdefault As Exception
                                        cMsgBoxOK("OK", "Error updating task assignment rota", "Error", True, True)
                                    End Try
                                    oStaffID = rsDefault.Fields("AssignID").Value
                                    oEscID = rsDefault.Fields("EscID").Value
                                    rsDefault.Close()
                                Else
                                    rsDefault.Close()
                                End If
                            End If
                        End If
                    End If
                End If
                ' Start is now plus the template's startDelay days, and completion is start plus
                ' iTimeConstraint. For example, a delay of 2 and a constraint of 5 put completion
                ' 7 days from now.
                Dim sDate As Date = CalcDaysToComp(Date.Now, myTaskAdmin.Fields("startDelay").Value)
                Dim sqlText As String
                sqlText = "insert into agtaskassign(systaskassign, systaskadmin, iparenttask, icustID, sysstaffid, iescalationid, sstatus, assignDate, completiondate) "
                ' The new task is inserted as Open and points back to the current task through
                ' iparenttask.
                sqlText &= "values (" & newTaskID & ", " & childTaskID & ", " & taskID & ", " & iCustID & " ," & oStaffID & ", " & oEscID & ", 'Open', '" & Format(sDate, cnstDTBINFORMAT & " H:mm") & "','" & Format(CalcDaysToComp(sDate, taskTime), cnstDTBINFORMAT & " H:mm") & "')"
                Dim sqlInsertTask As New OleDb.OleDbCommand
                sqlInsertTask.Connection = myDad.myOleConnection
                sqlInsertTask.CommandText = sqlText
                Try
                    sqlInsertTask.ExecuteScalar()
                    audit(myDad.UserId, "agtaskassign", "insert", newTaskID, myDad)
                    ' The new alert gets priority 0 and no child, with the completion date as both
                    ' remind and end date.
                    createAlert(newTaskID, oStaffID, sDate, CalcDaysToComp(sDate, taskTime), newTaskName, 0, "Open", taskID, 0, taskTime)
                    Dim sqlCloseTask As New OleDb.OleDbCommand
                    sqlCloseTask.Connection = myDad.myOleConnection
                    ' The current task is closed and linked forward through iChildTask, with
                    ' taskOnTime 'Yes'. All its alerts are closed and set to priority 1.
                    Dim sqlTxtClose As String = "Update agTaskAssign set iChildTask = " & newTaskID & ", sStatus = 'Closed', taskOnTime = 'Yes' where sysTaskAssign = " & taskID
                    Dim sqlAlertClose As String = "Update agAlerts set iChildTask = " & newTaskID & ", status = 'Closed', Priority = 1 where sysTaskAssign = " & taskID
                    Try
                        sqlCloseTask.CommandText = sqlTxtClose
                        sqlCloseTask.ExecuteScalar()
                        audit(myDad.UserId, "agTaskAssign", "Update", taskID, myDad)
                        Try
                            sqlCloseTask.CommandText = sqlAlertClose
                            sqlCloseTask.ExecuteScalar()
                            audit(myDad.UserId, "agAlerts", "Update", taskID, myDad)
                            cMsgBoxOK("OK", "The task has now been completed.", "Task Complete.", False, True)
                            ' The form closes only after both close updates succeed. Any failure
                            ' leaves it open with an error message.
                            Me.Close()
                        Catch erralertclose As Exception
                            cMsgBoxOK("OK", "Error closing alert", "Error", True, True)
                        End Try

                    Catch errtaskClose As Exception
                        cMsgBoxOK("OK", "Error closing task", "Error", True, True)
                    End Try
                Catch errtaskSC As Exception
                    cMsgBoxOK("OK", "Error adding child success task.", "Error", True, True)
                End Try
            End If
            myTaskAdmin.Close()
        Else
            ' No follow-on is configured, so after the message the task and its alerts are closed
            ' as on time without linking a child.
            cMsgBoxOK("OK", "There are no tasks linked to this task.", "Task Finished", False, True)
            Dim sqlCloseTask As New OleDb.OleDbCommand
            sqlCloseTask.Connection = myDad.myOleConnection
            Dim sqlTxtClose As String = "Update agTaskAssign set sStatus = 'Closed', taskOnTime = 'Yes' where sysTaskAssign = " & taskID
            Dim sqlAlertClose As String = "Update agAlerts set status = 'Closed', Priority = 1 where sysTaskAssign = " & taskID
            Try
                sqlCloseTask.CommandText = sqlTxtClose
                sqlCloseTask.ExecuteScalar()
                audit(myDad.UserId, "agTaskAssign", "Update", taskID, myDad)
                Try
                    sqlCloseTask.CommandText = sqlAlertClose
                    sqlCloseTask.ExecuteScalar()
                    audit(myDad.UserId, "agAlerts", "Update", taskID, myDad)
                    cMsgBox("OK", "", "The task has now been completed.", "Task Complete.", False, True)
                    Me.Close()
                Catch erralertclose As Exception
                    cMsgBoxOK("OK", "Error closing alert", "Error", True, True)
                End Try
            Catch errtaskClose As Exception
                cMsgBoxOK("OK", "Error closing task", "Error", True, True)
            End Try
        End If
        ' getTasks is closed on both paths; myTaskAdmin was closed inside the first one.
        getTasks.Close()
        Cursor.Current = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Failure completion. It mirrors SimpleButton6 but reads the failure follow-on and its inherit
    ''' flag, and it marks the current task's taskOnTime as 'No'.
    ''' </summary>
    Private Sub SimpleButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton7.Click
        Cursor.Current = Cursors.WaitCursor
        Dim getTasks As New Recordset
        getTasks.ActiveConnection = myDad.myConnection
        Dim sqlGetTasks As String = "SELECT     iChildFailure, iCustID, type, failinhassignee, sysstaffid, iescalationid  FROM         agTASKASSIGN INNER JOIN agTASKADMIN ON agTASKASSIGN.sysTaskAdmin = "
        sqlGetTasks &= "agTASKADMIN.sysTaskAdmin LEFT OUTER JOIN s3CUSTOMER ON agTASKASSIGN.iCustID = s3CUSTOMER.SYSID Where iChildFailure > 0 and sysTaskAssign = " & taskID
        getTasks.Open(sqlGetTasks)
        If getTasks.EOF = False Then
            getTasks.MoveFirst()
            'define customer
            childTaskID = getTasks.Fields("iChildFailure").Value
            Dim iCustID As Integer = getTasks.Fields("iCustID").Value
            Dim iCustType As Integer
            ' An empty customer type becomes 0. Here the value is used for the default-staff
            ' lookup.
            If fixNull(getTasks.Fields("type").Value).Length = 0 Then
                iCustType = 0
            Else
                iCustType = getTasks.Fields("type").Value
            End If

            Dim myTaskAdmin As New Recordset
            Dim taskTime As Integer = 0
            myTaskAdmin.ActiveConnection = myDad.myConnection
            Dim sqlTaskAdmin As String = "Select * from agTaskAdmin tad Where tad.sysTaskAdmin = " & childTaskID
            myTaskAdmin.Open(sqlTaskAdmin)
            If myTaskAdmin.EOF = False Then
                myTaskAdmin.MoveFirst()
                Dim myRoles As New Recordset
                myRoles.ActiveConnection = myDad.myConnection
                Dim iRoleID As Integer = myTaskAdmin.Fields("iRoleID").Value
                Dim sqlRoles As String
                taskTime = myTaskAdmin.Fields("iTimeConstraint").Value

                Dim newTaskName As String = myTaskAdmin.Fields("sTaskName").Value
                Dim oStaffID As Integer
                Dim oEscID As Integer
                Dim newTaskID As Integer = GetNewSeed(myDad)
                ' When the flag is the string "True", the current staff and escalation carry over.
                If getTasks.Fields("failinhassignee").Value = "True" Then
                    oStaffID = getTasks.Fields("sysStaffID").Value
                    oEscID = getTasks.Fields("iEscalationID").Value
                Else
                    ' Assignee lookup here has two steps: the per-customer assignment for the
                    ' role, then the first default row for the customer type and role. No rota
                    ' value is updated. If neither matches, both ids stay 0.
                    sqlRoles = "Select * from agcuststaffassign where iCustID = " & iCustID & " and IRoleID = " & iRoleID
                    myRoles.Open(sqlRoles)

                    If myRoles.EOF = True Then
                        myRoles.Close()
                        sqlRoles = "Select * from agcuststaffdefault where iCustType = " & iCustType & " and IRoleID = " & iRoleID
                        myRoles.Open(sqlRoles)
                        If myRoles.EOF = False Then
                            ' A freshly opened recordset sits on its first record, so these fields
                            ' come from the first matching row without a MoveFirst.
                            oStaffID = myRoles.Fields("staffID").Value
                            oEscID = myRoles.Fields("escstaffID").Value
                        End If
                    Else
                        oStaffID = myRoles.Fields("staffID").Value
                        oEscID = myRoles.Fields("escstaffID").Value
                    End If
                    myRoles.Close()
                End If


                ' Same date rule as the success path: start is now plus startDelay days, and
                ' completion is start plus iTimeConstraint days.
                Dim sDate As Date = CalcDaysToComp(Date.Now, myTaskAdmin.Fields("startDelay").Value)
                Dim sqlText As String
                sqlText = "insert into agtaskassign(systaskassign, systaskadmin, iparenttask, icustID, sysstaffid, iescalationid, sstatus, assignDate, completiondate) "
                sqlText &= "values (" & newTaskID & ", " & childTaskID & ", " & taskID & ", " & iCustID & " ," & oStaffID & ", " & oEscID & ", 'Open', '" & Format(sDate, cnstDTBINFORMAT & " H:mm") & "','" & Format(CalcDaysToComp(sDate, taskTime), cnstDTBINFORMAT & " H:mm") & "')"
                Dim sqlInsertTask As New OleDb.OleDbCommand
                sqlInsertTask.Connection = myDad.myOleConnection
                sqlInsertTask.CommandText = sqlText
                Try
                    sqlInsertTask.ExecuteScalar()
                    audit(myDad.UserId, "agtaskassign", "insert", newTaskID, myDad)
                    ' The failure follow-on's alert is created the same way as on the success
                    ' path.
                    createAlert(newTaskID, oStaffID, sDate, CalcDaysToComp(sDate, taskTime), newTaskName, 0, "Open", taskID, 0, taskTime)

                    Dim sqlCloseTask As New OleDb.OleDbCommand
                    sqlCloseTask.Connection = myDad.myOleConnection
                    ' Closes the current task with taskOnTime 'No' and links it to the new task.
                    Dim sqlTxtClose As String = "Update agTaskAssign set iChildTask = " & newTaskID & ", sStatus = 'Closed', taskOnTime = 'No' where sysTaskAssign = " & taskID
                    Dim sqlAlertClose As String = "Update agAlerts set iChildTask = " & newTaskID & ", status = 'Closed', Priority = 1 where sysTaskAssign = " & taskID
                    Try
                        sqlCloseTask.CommandText = sqlTxtClose
                        sqlCloseTask.ExecuteScalar()
                        audit(myDad.UserId, "agTaskAssign", "Update", taskID, myDad)
                        Try
                            sqlCloseTask.CommandText = sqlAlertClose
                            sqlCloseTask.ExecuteScalar()
                            audit(myDad.UserId, "agAlerts", "Update", taskID, myDad)
                            cMsgBoxOK("OK", "The task has now been completed.", "Task Complete.", False, True)
                            Me.Close()
                        Catch erralertclose As Exception
                            cMsgBoxOK("OK", "Error closing alert", "Error", True, True)
                        End Try

                    Catch errtaskClose As Exception
                        cMsgBoxOK("OK", "Error closing task", "Error", True, True)
                    End Try
                Catch errtaskSC As Exception
                    cMsgBoxOK("OK", "Error adding child success task.", "Error", True, True)
                End Try

            End If
            myTaskAdmin.Close()
        Else
            ' With no failure follow-on configured, the task and its alerts are closed and marked
            ' 'No'.
            cMsgBoxOK("OK", "There are no tasks linked to this task.", "Task Finished", False, True)
            Dim sqlCloseTask As New OleDb.OleDbCommand
            sqlCloseTask.Connection = myDad.myOleConnection
            Dim sqlTxtClose As String = "Update agTaskAssign set sStatus = 'Closed', taskOnTime = 'No' where sysTaskAssign = " & taskID
            Dim sqlAlertClose As String = "Update agAlerts set status = 'Closed', Priority = 1 where sysTaskAssign = " & taskID
            Try
                sqlCloseTask.CommandText = sqlTxtClose
                sqlCloseTask.ExecuteScalar()
                audit(myDad.UserId, "agTaskAssign", "Update", taskID, myDad)
                Try
                    sqlCloseTask.CommandText = sqlAlertClose
                    sqlCloseTask.ExecuteScalar()
                    audit(myDad.UserId, "agAlerts", "Update", taskID, myDad)
                    cMsgBoxOK("OK", "The task has now been completed.", "Task Complete.", False, True)
                    Me.Close()
                Catch erralertclose As Exception
                    cMsgBoxOK("OK", "Error closing alert", "Error", True, True)
                End Try
            Catch errtaskClose As Exception
                cMsgBoxOK("OK", "Error closing task", "Error", True, True)
            End Try
        End If
        getTasks.Close()
        Cursor.Current = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Reads the CRMEXTTYPE value from s3ZCONST. If the user's department appears anywhere in it,
    ''' case-insensitively, dates, staff, status and the save and navigation buttons are hidden. For
    ''' example, a value "SALES,SUPPORT" with department "Support" hides them.
    ''' </summary>
    Private Sub frmAlertPopup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim crmexttype As String = GetText("sVAL", "s3ZCONST", "NAME='CRMEXTTYPE'", myDad)
        If InStr(crmexttype, myDad.UserDept, CompareMethod.Text) > 0 Then
            LabelControl2.Visible = False
            DateEdit1.Visible = False
            LabelControl3.Visible = False
            DateEdit2.Visible = False
            LabelControl4.Visible = False
            LabelControl10.Visible = False
            LabelControl11.Visible = False
            SimpleButton3.Visible = False
            SimpleButton1.Visible = False
            SimpleButton2.Visible = False
            LabelControl8.Visible = False
            ComboBoxEdit1.Visible = False
            LabelControl5.Visible = False
            ComboBoxEdit2.Visible = False
        Else
            LabelControl8.Visible = True
            LabelControl2.Visible = True
            DateEdit1.Visible = True
            LabelControl3.Visible = True
            DateEdit2.Visible = True
            LabelControl4.Visible = True
            LabelControl10.Visible = True
            LabelControl11.Visible = True
            ' Because Load runs after getDetails, the save button's visibility is recalculated
            ' here from the status label, which keeps it hidden for a closed task.
            SimpleButton3.Visible = LabelControl11.Text <> "Closed"
            ComboBoxEdit1.Visible = True
            LabelControl5.Visible = True
            ComboBoxEdit2.Visible = True

        End If
        ' Hidden for every user after the branch. The assignee text stays in the label for
        ' SimpleButton3's change check, and ComboBoxEdit1 shows it instead.
        LabelControl10.Visible = False
    End Sub

    ''' <summary>
    ''' Closes the task and all its alerts after confirmation, without creating a follow-on or
    ''' setting taskOnTime. The form stays open afterwards and its controls are not refreshed.
    ''' </summary>
    Private Sub SimpleButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton8.Click
        Dim intResult As Integer = cMsgBox("Yes", "No", "Please confirm that you wish to end this task without opening any linked tasks?", "End Task?", False, False)
        If intResult = 1 Then
            Dim sqlText As String
            Dim sqlAlertClose As String
            Dim sqlCloseTask As New OleDb.OleDbCommand
            sqlCloseTask.Connection = myDad.myOleConnection
            sqlText = "Update agTaskAssign set sstatus = 'Closed' where sysTaskAssign = " & taskID
            sqlAlertClose = "Update agAlerts set status = 'Closed', Priority = 1 where sysTaskAssign = " & taskID
            Try
                sqlCloseTask.CommandText = sqlText
                sqlCloseTask.ExecuteScalar()
                ' The audit action texts differ from the other close paths, which log "Update".
                audit(myDad.UserId, "agtaskassign", "Task Closed", taskID, myDad)
                Try
                    sqlCloseTask.CommandText = sqlAlertClose
                    sqlCloseTask.ExecuteScalar()
                    audit(myDad.UserId, "agalerts", "Alert Closed", taskID, myDad)
                    cMsgBoxOK("OK", "Task has been closed, no further tasks have been assigned.", "Task Closed", False, False)
                Catch thirderr As Exception
                    cMsgBoxOK("OK", "Error ending task.", "Error", True, False)
                End Try
            Catch err As Exception
                cMsgBoxOK("OK", "Error ending task.", "Error", True, False)
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Shows help for the hovered control. The key is the control's Text, read late-bound; it falls
    ''' back to "Help" when the property can't be read or is empty.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim helpKey As String
        Try
            helpKey = sender.text
        Catch
            helpKey = "Help"
        End Try

        If helpKey = "" Then
            helpKey = "Help"
        End If
        ShowHelp(Me.Name, sender.Name, myDad, helpKey)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first and attaches DoHelp to MouseHover on every control at
    ''' every level. Child controls are wired before the next sibling.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each cont As Control In ParentCont.Controls
            If cont.Controls.Count > 0 Then
                ItterateControls(cont)
            End If
            Try
                AddHandler cont.MouseHover, AddressOf DoHelp
            Catch
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Second Load handler for the same form; it wires hover help once for this form instance.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
End Class
