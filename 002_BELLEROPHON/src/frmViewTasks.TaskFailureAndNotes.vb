' Handles three actions on the selected task of the task view: failing it, adding a note to it and
' refreshing the grid. Failing looks for a child failure task on the task's admin template. If
' there is one, it inserts a new assignment for it, with staff either inherited from the failed
' task or picked from customer-specific or rota-based defaults, then closes the failed task and
' its alert. If there is none, it only closes the task and alert, and for a campaign-based task it
' also ends the campaign. The form-level fields taskID, bCampBaseTask, childTaskID and selectedRow
' are shared by these handlers, and each path ends by reloading the grid.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraCharts

Imports DevExpress.XtraPrinting

Imports DevExpress.XtraScheduler

Imports DevExpress.Utils
Imports DevExpress.Utils.Design
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Frames
Imports DevExpress.Utils.TaskDialogBase
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraNavBar

Partial Public Class frmViewTasks
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Fails the current task (taskID), then refreshes the grid, the task details and the open-task
    ''' count on the customer screen. Every statement is built by string concatenation, with Replace
    ''' doubling apostrophes in the text values.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Cursor.Current = Cursors.WaitCursor
        Dim SysCampaignID As Integer
        Dim myRecordset As ADODB.Recordset
        Dim SQL As String
        Dim CustNo As Integer = 0
        ' Campaign ID of the failed assignment, fetched through getID with the assignment table,
        ' its key column, taskID and the ICAMPAIGNID field; 0 or less means the task is not in a
        ' campaign.
        SysCampaignID = getID("AGTASKASSIGN", "SYSTASKASSIGN", taskID, "ICAMPAIGNID")
        Dim myRow As DataRow = Me.GridView1.GetDataRow(Me.GridView1.FocusedRowHandle)
        Dim newTaskSQL As String
        Dim escID, assignID, TaskType, newTaskID, thisRoleID As Integer
        Dim TaskName As String
        ' The two query shapes differ in joins. The campaign-based one left-joins the customer, so
        ' an assignment with no customer still returns a row. The other joins through WHERE, so a
        ' missing customer returns no row and sends control to the close-only branch. Both demand
        ' iChildFailure > 0.
        If bCampBaseTask = True Then
            SQL = "SELECT     tad.iChildFailure, tas.iCustID, c.TYPE, tad.succInhAssignee, tas.sysStaffID, tas.iEscalationID"
            SQL += " FROM         agTASKADMIN AS tad INNER JOIN"
            SQL += " agTASKASSIGN AS tas ON tad.sysTaskAdmin = tas.sysTaskAdmin LEFT OUTER JOIN"
            SQL += " s3CUSTOMER AS c ON tas.iCustID = c.SYSID"
            SQL += " WHERE     (tad.iChildFailure > 0) AND sysTaskAssign = " & taskID
        Else
            SQL = "Select iChildFailure, iCustID, type, failinhassignee, sysstaffid, iescalationid from agTaskAdmin tad, agTaskAssign tas, s3customer c Where c.sysid = icustid and tad.sysTaskAdmin = tas.sysTaskAdmin and iChildFailure > 0 and sysTaskAssign = " & taskID
        End If
        myRecordset = New ADODB.Recordset
        myRecordset.ActiveConnection = myDad.myConnection
        myRecordset.Open(SQL)
        ' An empty result means no follow-up task is configured, and control goes to the Else
        ' branch, which only closes the task.
        If Not myRecordset.EOF Then
            myRecordset.MoveFirst()
            ' childTaskID is a form-level field. It is set here and later used as SYSTASKID in
            ' campaign history and by hasDocument and sendFile.
            childTaskID = myRecordset.Fields("iChildFailure").Value
            ' FixNullInt covers the null customer ID the left join can give for campaign-based
            ' tasks.
            CustNo = s3GBCode.FixNullInt(myRecordset.Fields("iCustID").Value)
            TaskType = s3GBCode.FixNullInt(myRecordset.Fields("type").Value)

            Dim myRS2 As New ADODB.Recordset
            Dim strSQL2 As String

            Dim thisWorkingDays As Integer = 0

            myRS2.ActiveConnection = myDad.myConnection

            ' Loads the child task's admin template, which supplies the role, duration, name,
            ' start delay and the inherit-assignee flag.
            strSQL2 = "Select * from agTaskAdmin tad Where tad.sysTaskAdmin = " & childTaskID

            myRS2.Open(strSQL2)
            If Not myRS2.EOF Then
                myRS2.MoveFirst()

                Dim rstNewTask As ADODB.Recordset
                rstNewTask = New ADODB.Recordset

                rstNewTask.ActiveConnection = myDad.myConnection
                thisRoleID = myRS2.Fields("iRoleID").Value
                thisWorkingDays = myRS2.Fields("iTimeConstraint").Value
                TaskName = myRS2.Fields("sTaskName").Value
                ' Key for the new assignment row, reserved before any staff lookup because it is
                ' also used in the campaign and alert updates.
                newTaskID = getNewSeed(myDad)

                ' Option Strict Off lets this late-bound field value be compared with the string
                ' "True". When it matches, the new task goes to the same staff member and
                ' escalation contact as the failed one.
                If myRS2.Fields("failinhassignee").Value = "True" Then
                    assignID = myRecordset.Fields("sysStaffID").Value
                    escID = myRecordset.Fields("iEscalationID").Value
                Else
                    ' Check Customee Postcode
                    'Get postcode of Customee where delivery = 'Y' use it to find Area for new Task
                    Dim CustAreaRS As ADODB.Recordset
                    Dim postcode As String = ""
                    Dim customerType As Integer = 0
                    CustAreaRS = New ADODB.Recordset
                    CustAreaRS.ActiveConnection = myDad.myConnection
                    ' Takes the first two characters of the customer's delivery postcode as an
                    ' area prefix, so "AB12 3CD" gives "AB". With no delivery address, postcode
                    ' stays "" and customerType stays 0.
                    CustAreaRS.Open("Select postcode, type from s3customeraddresses, s3customer where s3customer.sysid = customerid and customerid = " & CustNo & " and delivery ='Y'")
                    If Not CustAreaRS.EOF Then
                        CustAreaRS.MoveFirst()
                        postcode = CustAreaRS.Fields("postcode").Value
                        postcode = Mid(postcode, 1, 2)
                        customerType = CustAreaRS.Fields("type").Value
                    End If
                    CustAreaRS.Close()
                    Dim AssignInfoRS As ADODB.Recordset
                    AssignInfoRS = New ADODB.Recordset
                    ' First choice: staff explicitly assigned to this customer for the child
                    ' task's role in agcustStaffAssign. No rota update is done in this case.
                    newTaskSQL = "Select s.sysid as AssignID, s.forename + ' ' + s.surname as AssignName, s2.sysid as EscID, s2.forename + ' ' + s2.surname as EscName from s3Staff s, s3Staff s2, agcustStaffAssign csa where iCustID = " & CustNo & " and iRoleID = " & thisRoleID & " and csa.staffID = s.sysID and csa.escstaffid = s2.sysid "
                    AssignInfoRS.ActiveConnection = myDad.myConnection
                    AssignInfoRS.Open(newTaskSQL)
                    If Not AssignInfoRS.EOF Then
                        AssignInfoRS.MoveFirst()
                        assignID = AssignInfoRS.Fields("AssignID").Value
                        escID = AssignInfoRS.Fields("EscID").Value
                        AssignInfoRS.Close()
                    Else
                        ' otherwise assign default staff for that type
                        AssignInfoRS = New ADODB.Recordset
                        AssignInfoRS.ActiveConnection = myDad.myConnection
                        AssignInfoRS.Open("Select csd.sysid as defID, s.sysid as AssignID, s.forename + ' ' + s.surname as AssignName, s2.sysid as EscID, s2.forename + ' ' + s2.surname as EscName from s3Staff s, s3Staff s2, agcuststaffdefault csd where sarea like '%" & Replace(postcode, "'", "''") & "%' and icusttype = " & customerType & " and csd.staffID = s.sysID and csd.escstaffid = s2.sysid and iroleID = " & thisRoleID & " order by assignment asc")
                        If Not AssignInfoRS.EOF Then
                            AssignInfoRS.MoveFirst()
                            Dim newRotaCmd As New OleDb.OleDbCommand
                            newRotaCmd.Connection = myDad.myOleConnection
                            ' Gives the chosen default row a fresh seed as its assignment value.
                            ' If getNewSeed returns increasing values, that row moves to the end
                            ' of the ascending order and the defaults take turns.
                            Dim sqlUpdate As String = "update agcuststaffdefault set assignment = " & getNewSeed(myDad) & " where sysID = " & AssignInfoRS.Fields("defID").Value
                            newRotaCmd.CommandText = sqlUpdate
                            ' A failed rota update only shows a message. The staff from this row
                            ' are still used for the new task.
                            Try
                                newRotaCmd.ExecuteScalar()
                            Catch ex As Exception
                                cMsgBoxOK("OK", "Error updating task assignment rota", "Error", True, True)
                            End Try
                            assignID = AssignInfoRS.Fields("AssignID").Value
                            escID = AssignInfoRS.Fields("EscID").Value
                            AssignInfoRS.Close()
                        Else
                            AssignInfoRS.Close()
                            ' Same as the query above but without the area filter. It is reached
                            ' when no default matches the postcode prefix.
                            AssignInfoRS.Open("Select csd.sysid as defID, s.sysid as AssignID, s.forename + ' ' + s.surname as AssignName, s2.sysid as EscID, s2.forename + ' ' + s2.surname as EscName from s3Staff s, s3Staff s2, agcuststaffdefault csd where icusttype = " & customerType & " and csd.staffID = s.sysID and csd.escstaffid = s2.sysid and iroleID = " & thisRoleID & " order by assignment asc")
                            If Not AssignInfoRS.EOF Then
                                AssignInfoRS.MoveFirst()
                                Dim newRotaCmd As New OleDb.OleDbCommand
                                newRotaCmd.Connection = myDad.myOleConnection
                                Dim sqlUpdate As String = "update agcuststaffdefault set assignment = " & getNewSeed(myDad) & " where sysID = " & AssignInfoRS.Fields("defID").Value
                                newRotaCmd.CommandText = sqlUpdate
                                Try
                                    newRotaCmd.ExecuteScalar()
                                Catch ex As Exception
                                    cMsgBoxOK("OK", "Error updating task assignment rota", "Error", True, True)
                                End Try
                                assignID = AssignInfoRS.Fields("AssignID").Value
                                escID = AssignInfoRS.Fields("EscID").Value
                                AssignInfoRS.Close()
                            Else
                                AssignInfoRS.Close()
                                ' Last resort: any default for the role, whatever the area or
                                ' customer type.
                                AssignInfoRS.Open("Select csd.sysid as defID, s.sysid as AssignID, s.forename + ' ' + s.surname as AssignName, s2.sysid as EscID, s2.forename + ' ' + s2.surname as EscName from s3Staff s, s3Staff s2, agcuststaffdefault csd where csd.staffID = s.sysID and csd.escstaffid = s2.sysid and iroleID = " & thisRoleID & " order by assignment asc")
                                If Not AssignInfoRS.EOF Then
                                    AssignInfoRS.MoveFirst()
                                    Dim newRotaCmd As New OleDb.OleDbCommand
                                    newRotaCmd.Connection = myDad.myOleConnection
                                    Dim sqlUpdate As String = "update agcuststaffdefault set assignment = " & getNewSeed(myDad) & " where sysID = " & AssignInfoRS.Fields("defID").Value
                                    newRotaCmd.CommandText = sqlUpdate
                                    Try
                                        newRotaCmd.ExecuteScalar()
                                    Catch ex As Exception
                                        cMsgBoxOK("OK", "Error updating task assignment rota", "Error", True, True)
                                    End Try
                                    assignID = AssignInfoRS.Fields("AssignID").Value
                                    escID = AssignInfoRS.Fields("EscID").Value
                                    AssignInfoRS.Close()
                                Else
                                    ' No staff found at all. assignID and escID keep their Integer
                                    ' default of 0, and that is what the insert below writes.
                                    AssignInfoRS.Close()
                                End If
                            End If
                        End If
                    End If
                End If
                Dim daysToComplete As Date
                ' Start date is now offset by the template's startDelay. The completion date in
                ' the insert is this start date offset by iTimeConstraint, both computed by
                ' CalcDaysToComp.
                daysToComplete = CalcDaysToComp(Date.Now, myRS2.Fields("startDelay").Value)

                newTaskSQL = "insert into agtaskassign(systaskassign, systaskadmin, iparenttask, icustID, icampaignid, sysstaffid, iescalationid, sstatus, assignDate, completiondate) "
                ' Both dates are formatted with cnstDTBINFORMAT plus " H:mm" to fit the database
                ' date text. The failed task's ID goes into iparenttask, linking child to parent.
                newTaskSQL = newTaskSQL & "values (" & newTaskID & ", " & childTaskID & ", " & taskID & ", " & CustNo & " ," & SysCampaignID & ", " & assignID & ", " & escID & ", 'Open', '" & Format(daysToComplete, cnstDTBINFORMAT & " H:mm") & "','" & Format(CalcDaysToComp(daysToComplete, thisWorkingDays), cnstDTBINFORMAT & " H:mm") & "')"

                Dim cmdNewTask As New OleDb.OleDbCommand
                cmdNewTask.Connection = myDad.myOleConnection
                cmdNewTask.CommandText = newTaskSQL
                ' This outer Try covers the insert and every step after it. The campaign
                ' statements below have no Try of their own, so a failure there reports "Error
                ' adding child failure task." and skips closing the parent.
                Try
                    cmdNewTask.ExecuteScalar()

                    audit(myDad.UserId, "agtaskassign", "insert", newTaskID, myDad)
                    If bCampBaseTask = True Then
                        Dim tmpSTR As String = GetText("sTASKNAME", "AGTASKADMIN, AGTASKASSIGN", "AGTASKADMIN.SYSTASKADMIN = AGTASKASSIGN.SYSTASKADMIN AND AGTASKASSIGN.SYSTASKASSIGN = " & taskID, myDad)

                        ' Three statements, separated by semicolons and run as one command: the
                        ' campaign's current task pointer moves to the new assignment, then two
                        ' history rows record the failure and the new task with its assignee's
                        ' name.
                        newTaskSQL = "UPDATE AGCAMPAIGNS SET SYSCURRTASKID = " & newTaskID & " WHERE SYSCAMPAIGNID = " & SysCampaignID & ";"
                        newTaskSQL = newTaskSQL & " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE,sAction, userID) VALUES (" & GetNewSeed(myDad) & ", " & SysCampaignID & ", " & childTaskID & " , '" & Format(Date.Now, cnstDTBINFORMAT) & "', 'Task " & Replace(tmpSTR, "'", "''") & " completed (failure).'," & myDad.UserId & ");"
                        newTaskSQL = newTaskSQL & " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE,sAction, userID) VALUES (" & GetNewSeed(myDad) & ", " & SysCampaignID & ", " & childTaskID & " , '" & Format(Date.Now, cnstDTBINFORMAT) & "', 'New task " & Replace(TaskName, "'", "''") & " raised and assigned to " & Replace(GetText("FORENAME", "s3Staff", "SYSID = " & assignID, myDad) & " " & GetText("SURNAME", "s3Staff", "SYSID = " & assignID, myDad), "'", "''") & "'," & myDad.UserId & ");"

                        cmdNewTask.Connection = myDad.myOleConnection
                        cmdNewTask.CommandText = newTaskSQL
                        cmdNewTask.ExecuteScalar()

                        ' If the child task template has a document, sendFile sends it for this
                        ' campaign.
                        If hasDocument(childTaskID) = True Then
                            sendFile(SysCampaignID, childTaskID)
                        End If
                    Else
                        If SysCampaignID > 0 Then
                            ' For a task in a campaign but not campaign-based, the customer's row
                            ' in AGCAMPAIGNCUSTS is pointed at the new task instead.
                            newTaskSQL = "UPDATE AGCAMPAIGNCUSTS SET SYSTASKID = " & newTaskID & " WHERE SYSCAMPAIGNID = " & SysCampaignID & " AND SYSCUSTID = " & CustNo
                            cmdNewTask.Connection = myDad.myOleConnection
                            cmdNewTask.CommandText = newTaskSQL
                            cmdNewTask.ExecuteScalar()
                        End If
                    End If
                    ' Creates the alert for the new assignment, using the same start and
                    ' completion dates as the inserted row.
                    createAlert(newTaskID, assignID, daysToComplete, CalcDaysToComp(daysToComplete, thisWorkingDays), TaskName, 0, "Open", taskID, 0, thisWorkingDays)
                    Dim cmdUpdateTask As New OleDb.OleDbCommand
                    Dim SQLupdateTask As String
                    Dim SQLupdateAlert As String
                    cmdUpdateTask.Connection = myDad.myOleConnection
                    ' The failed task is closed, marked not on time and linked to its child
                    ' through iChildTask. Its alert is closed with priority 1.
                    SQLupdateTask = "Update agTaskAssign set iChildTask = " & newTaskID & ", sStatus = 'Closed', taskOnTime = 'No' where sysTaskAssign = " & taskID
                    SQLupdateAlert = "Update agAlerts set iChildTask = " & newTaskID & ", status = 'Closed', Priority = 1 where sysTaskAssign = " & taskID
                    ' The status list shows "Closed" before the updates run, so it shows that even
                    ' if they fail.
                    lsbStatus.Items.Clear()
                    lsbStatus.Items.Add("Closed")
                    lsbStatus.SetSelected(0, True)

                    ' Nested Try: the alert is only updated once the task update has succeeded,
                    ' and each failure gets its own message.
                    Try
                        cmdUpdateTask.CommandText = SQLupdateTask
                        cmdUpdateTask.ExecuteScalar()
                        audit(myDad.UserId, "agTaskAssign", "Update", taskID, myDad)
                        Try
                            cmdUpdateTask.CommandText = SQLupdateAlert
                            cmdUpdateTask.ExecuteScalar()
                            audit(myDad.UserId, "agAlerts", "Update", taskID, myDad)
                        Catch ex As Exception
                            cMsgBoxOK("OK", "Error closing alert", "Error", True, True)
                        End Try
                    Catch ex As Exception
                        cMsgBoxOK("OK", "Error closing task", "Error", True, True)
                    End Try
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error adding child failure task.", "Error", True, True)
                End Try
            End If
            myRS2.Close()
        Else
            ' No child failure task: the failed task and its alert are closed with no successor
            ' and no iChildTask link.
            Dim cmdUpdateTask As New OleDb.OleDbCommand
            Dim SQLupdateTask As String
            Dim SQLupdateAlert As String
            cmdUpdateTask.Connection = myDad.myOleConnection
            SQLupdateTask = "Update agTaskAssign set  sStatus = 'Closed', taskOnTime = 'No' where sysTaskAssign = " & taskID
            SQLupdateAlert = "Update agAlerts set status = 'Closed', Priority = 1 where sysTaskAssign = " & taskID
            Try
                cmdUpdateTask.CommandText = SQLupdateTask
                cmdUpdateTask.ExecuteScalar()
                audit(myDad.UserId, "agTaskAssign", "Update", taskID, myDad)
                Try
                    cmdUpdateTask.CommandText = SQLupdateAlert
                    cmdUpdateTask.ExecuteScalar()
                    ' A campaign-based task with no follow-up ends its campaign, and a history row
                    ' records that.
                    If bCampBaseTask = True Then
                        Dim tmpSQL As String = "UPDATE AGCAMPAIGNS SET CAMPSTATUS = 'Closed' WHERE SYSCAMPAIGNID = " & SysCampaignID
                        Dim tmpSTR As String = GetText("sTASKNAME", "AGTASKADMIN, AGTASKASSIGN", "AGTASKADMIN.SYSTASKADMIN = AGTASKASSIGN.SYSTASKADMIN AND AGTASKASSIGN.SYSTASKASSIGN = " & taskID, myDad)

                        tmpSQL = tmpSQL & " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE,sAction, userID) VALUES (" & GetNewSeed(myDad) & ", " & SysCampaignID & ", " & childTaskID & " , '" & Format(Date.Now, cnstDTBINFORMAT) & "', 'Task " & Replace(tmpSTR, "'", "''") & " completed (failure), campaign ended.'," & myDad.UserId & ");"
                        cmdUpdateTask.CommandText = tmpSQL
                        cmdUpdateTask.ExecuteScalar()
                    End If
                    audit(myDad.UserId, "agAlerts", "Update", taskID, myDad)
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error closing alert", "Error", True, True)
                End Try
            Catch ex As Exception
                cMsgBoxOK("OK", "Error closing task", "Error", True, True)
            End Try
            ' This message is shown even when the updates above failed.
            cMsgBoxOK("OK", "There are no tasks linked to this task.", "Task Finished", False, True)
        End If
        myRecordset.Close()
        ' CustNo is read again from the database so the open-task count below uses the failed
        ' assignment's customer.
        CustNo = getID("AGTASKASSIGN", "SYSTASKASSIGN", taskID, "ICUSTID")
        GridView1.SelectRow(0)
        ' Focus goes back to the first row, and SimpleButton4 restores focus from this value.
        selectedRow = 0
        reLoadGrid()
        displayTaskInfo()
        Dim myCount As Integer
        ' Counts the customer's open assignments for the tab caption; for example, 3 open gives
        ' "Customer Tasks (3)".
        myCount = myCustScreen.numFound("agtaskassign, s3customer", "iCustID", "sysid = icustid and sstatus = 'Open' and icustid = " & CustNo)
        myCustScreen.xtpTasks.Text = "Customer Tasks (" & myCount & ")"
        Cursor.Current = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Adds the text typed in MemoEdit4 to the top of the task's notes and saves the full notes
    ''' text to the sNotes column of agTaskAssign.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Dim strSQL As String
        Dim cmd As New OleDb.OleDbCommand
        cmd.Connection = myDad.myOleConnection
        ' An empty entry does nothing, so no blank header is added.
        If MemoEdit4.Text.Length > 0 Then

            If txtTaskNotes.Text.Length = 0 Then
                ' Each entry starts with a "date - user" line and a dashed separator. Newer
                ' entries go above older ones, so the latest note is read first.
                txtTaskNotes.Text = Date.Now & " - " & myDad.UserName & Environment.NewLine & "--------------------------" & Environment.NewLine & MemoEdit4.Text
            Else
                txtTaskNotes.Text = Date.Now & " - " & myDad.UserName & Environment.NewLine & "--------------------------" & Environment.NewLine & MemoEdit4.Text & Environment.NewLine & txtTaskNotes.Text
            End If
            ' The whole note text replaces the stored column, passed through CheckString before it
            ' goes inside the quotes.
            strSQL = "Update agTaskAssign set sNotes = '" & CheckString(txtTaskNotes.Text) & "' where sysTaskAssign = " & taskID
            Try
                cmd.CommandText = strSQL
                cmd.ExecuteScalar()
                ' The entry box is cleared only after a successful save, so a failed save keeps
                ' the text for another try.
                MemoEdit4.Text = ""
            Catch ex As Exception
                cMsgBoxOK("OK", "Error updating task notes.", "Error", True, True)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Reloads the grid, then refocuses the row handle kept in selectedRow, which the failure
    ''' handler sets to 0.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        reLoadGrid()
        GridView1.FocusedRowHandle = selectedRow
    End Sub

End Class
