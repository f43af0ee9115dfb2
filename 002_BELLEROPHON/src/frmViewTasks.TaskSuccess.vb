' Completes the focused task successfully. It looks up the success child defined on the task's
' template and raises it as a new open assignment, then closes the parent task and its alert.
' Staff for the child come from the parent's assignee, a per-customer assignment, or a rota of
' defaults tried by postcode area and customer type, by customer type, then by role alone.
' Campaign-based tasks also advance the campaign and write history, or close the campaign when
' there is no child. The handler relies on form state (taskID, bCampBaseTask, myDad's connections)
' and ends by reloading the grid and the customer screen's open-task count.
Imports System.Drawing.Text
Imports ADODB
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports System.Data.OleDb

Imports System.Threading
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmViewTasks
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' No transaction is opened here, so each insert or update stands as soon as it runs. The
    ''' nested Try blocks only decide which later steps are skipped and which error box is shown.
    ''' </summary>
    Private Sub SimpleButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Cursor.Current = Cursors.WaitCursor
        Dim cName, sSQL As String
        Dim rChildTask As Recordset
        Dim iCustID, iCampaignID As Integer

        Dim currRow As DataRow

        iCustID = 0

        ' FixNullInt turns a missing campaign into 0. The 0 then skips the AGCAMPAIGNCUSTS update
        ' in the non-campaign path.
        iCampaignID = FixNullInt(getID("AGTASKASSIGN", "SYSTASKASSIGN", taskID, "ICAMPAIGNID"))

        currRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
        '* get the child task ID for the success
        Dim cmdOLE As OleDbCommand
        ' The campaign query left-joins the customer, so a task with no matching customer still
        ' finds its child. The plain query joins through the WHERE clause, so such a task returns
        ' no row and is closed as having no child.
        If bCampBaseTask = True Then
            '* if this rule belongs to a campaing use the campaign tables to get child tasks
            sSQL = "SELECT     tad.iChildSuccess, tas.iCustID, c.TYPE, tad.succInhAssignee, tas.sysStaffID, tas.iEscalationID"
            sSQL = sSQL & " FROM         agTASKADMIN AS tad INNER JOIN"
            sSQL = sSQL & " agTASKASSIGN AS tas ON tad.sysTaskAdmin = tas.sysTaskAdmin LEFT OUTER JOIN"
            sSQL = sSQL & " s3CUSTOMER AS c ON tas.iCustID = c.SYSID"
            sSQL = sSQL & " WHERE     (tad.iChildSuccess > 0) AND sysTaskAssign = " & taskID
        Else
            sSQL = "Select iChildSuccess, iCustID, type, succinhassignee, sysstaffid, iescalationid from agTaskAdmin tad, agTaskAssign tas, s3customer c Where c.sysid = icustid and tad.sysTaskAdmin = tas.sysTaskAdmin and iChildSuccess > 0 and sysTaskAssign = " & taskID
        End If
        rChildTask = New ADODB.Recordset
        rChildTask.ActiveConnection = myDad.myConnection
        rChildTask.Open(sSQL)
        ' Only the first row is used. An empty result goes to the close-without-child branch
        ' further down.
        If Not rChildTask.EOF Then
            rChildTask.MoveFirst()

            ' childTaskID is not declared in this method, so the value stays set after the call.
            ' The campaign history inserts read it.
            childTaskID = FixNullInt(rChildTask.Fields("iChildSuccess").Value)
            iCustID = FixNullInt(rChildTask.Fields("iCustID").Value)
            Dim iCustType As Integer
            iCustType = FixNullInt(rChildTask.Fields("type").Value)


            Dim rss As Recordset
            Dim iTaskRole, iNewSeed, iStaffID, iEscStaffID, iTimeConstraint As Integer
            rss = New Recordset
            iTimeConstraint = 0
            rss.ActiveConnection = myDad.myConnection
            ' The child template supplies the role, time constraint, name and startDelay. rss
            ' stays open until startDelay is read for the dates, and is closed only after the
            ' insert block.
            sSQL = "Select * from agTaskAdmin tad Where tad.sysTaskAdmin = " & childTaskID

            rss.Open(sSQL)
            If Not rss.EOF Then
                rss.MoveFirst()

                Dim rr As Recordset
                rr = New Recordset
                rr.ActiveConnection = myDad.myConnection

                iTaskRole = FixNullInt(rss.Fields("iRoleID").Value)
                iTimeConstraint = FixNullInt(rss.Fields("iTimeConstraint").Value)
                cName = FixNull(rss.Fields("sTaskName").Value)

                ' The new key is taken before the staff search. It becomes the new assignment's
                ' key, and is later written into the parent's and the alert's iChildTask.
                iNewSeed = GetNewSeed(myDad)

                '* get the asssigned staff id for this task
                Dim StrCustArea As String
                Dim iCustTypeForTask As Integer

                ' The flag is compared as the text "True". Any other value goes through the
                ' customer and rota lookups instead of copying the parent's staff and escalation
                ' IDs.
                If rChildTask.Fields("succinhassignee").Value = "True" Then
                    iStaffID = rChildTask.Fields("sysStaffID").Value
                    iEscStaffID = rChildTask.Fields("iEscalationID").Value
                Else
                    StrCustArea = ""
                    iCustTypeForTask = 0
                    Dim rArea As Recordset
                    rArea = New ADODB.Recordset
                    rArea.ActiveConnection = myDad.myConnection
                    ' Only the customer's delivery address is used, and only its first row.
                    ' Without one, the area stays empty and the customer type stays 0.
                    rArea.Open("Select postcode, type from s3customeraddresses, s3customer where s3customer.sysid = customerid and customerid = " & iCustID & " and delivery ='Y'")
                    If Not rArea.EOF Then
                        rArea.MoveFirst()
                        StrCustArea = rArea.Fields("postcode").Value
                        ' Only the first two characters of the postcode are kept; "XY1 2AB" gives
                        ' "XY". This is matched with LIKE '%XY%' against sarea, and an empty area
                        ' gives '%%', which leaves only the type and role to filter on.
                        StrCustArea = Mid(StrCustArea, 1, 2)
                        iCustTypeForTask = rArea.Fields("type").Value
                    End If
                    rArea.Close()
                    Dim rr2 As Recordset
                    rr2 = New Recordset
                    ' A staff assignment set for this exact customer and role takes priority over
                    ' all rota defaults. When it exists, no rota row is touched.
                    sSQL = "Select s.sysid as AssignID, s.forename + ' ' + s.surname as AssignName, s2.sysid as EscID, s2.forename + ' ' + s2.surname as EscName " & _
                                 "from s3Staff s, s3Staff s2, agcustStaffAssign csa where iCustID = " & iCustID & " and " & _
                                  "iRoleID = " & iTaskRole & " and csa.staffID = s.sysID and csa.escstaffid = s2.sysid "
                    rr2.ActiveConnection = myDad.myConnection
                    rr2.Open(sSQL)
                    If Not rr2.EOF Then
                        '* there is a staff assignement for this customer and task
                        rr2.MoveFirst()
                        iStaffID = rr2.Fields("AssignID").Value
                        iEscStaffID = rr2.Fields("EscID").Value
                        rr2.Close()

                    Else
                        rr2.Close()
                        Dim rr3 As Recordset
                        rr3 = New Recordset
                        rr3.ActiveConnection = myDad.myConnection
                        '* this will be a defualt reccord for either/or
                        '* the customer type and parish
                        '* or just the customer type
                        rr3.Open("Select csd.sysid as defID, s.sysid as AssignID, s.forename + ' ' + s.surname as AssignName, s2.sysid as EscID, s2.forename + ' ' + s2.surname as EscName " &
                                      "from s3Staff s, s3Staff s2, agcuststaffdefault csd where sarea like '%" & Replace(StrCustArea, "'", "''") & "%' and icusttype = " &
                                       iCustTypeForTask & " and csd.staffID = s.sysID and csd.escstaffid = s2.sysid and iroleID = " & iTaskRole &
                                       " order by assignment asc")

                        ' The rota rows come back ordered by assignment ascending and the first is
                        ' taken. Its assignment column is then re-stamped with a fresh seed, so
                        ' another row leads the order next time whenever that stamp is higher than
                        ' the rest.
                        If Not rr3.EOF Then
                            rr3.MoveFirst()
                            cmdOLE = New OleDb.OleDbCommand
                            cmdOLE.Connection = myDad.myOleConnection
                            ' If this update fails, only a message is shown. The staff picked from
                            ' the row are still used.
                            sSQL = "update agcuststaffdefault set assignment = " & GetNewSeed(myDad) & " where sysID = " & rr3.Fields("defID").Value
                            cmdOLE.CommandText = sSQL
                            Try
                                cmdOLE.ExecuteScalar()
                            Catch ex As Exception
                                cMsgBoxOK("OK", "Error updating task assignment rota", "Error", True, True)
                            End Try

                            iStaffID = rr3.Fields("AssignID").Value
                            iEscStaffID = rr3.Fields("EscID").Value
                            rr3.Close()
                        Else
                            '* there is no customer type and parish task assignment
                            '* look for customer type only
                            rr3.Close()
                            ' This is the second rota level: same role and customer type, with any
                            ' area.
                            rr3.Open("Select csd.sysid as defID, s.sysid as AssignID, s.forename + ' ' + s.surname as AssignName, s2.sysid as EscID, s2.forename + ' ' + s2.surname as EscName " &
                                  "from s3Staff s, s3Staff s2, agcuststaffdefault csd where icusttype = " &
                                   iCustTypeForTask & " and csd.staffID = s.sysID and csd.escstaffid = s2.sysid and iroleID = " & iTaskRole &
                                   " order by assignment asc")
                            If Not rr3.EOF Then
                                '* there is a customer type assignment for this task
                                rr3.MoveFirst()
                                cmdOLE = New OleDb.OleDbCommand
                                cmdOLE.Connection = myDad.myOleConnection
                                sSQL = "update agcuststaffdefault set assignment = " & GetNewSeed(myDad) & " where sysID = " & rr3.Fields("defID").Value
                                cmdOLE.CommandText = sSQL
                                Try
                                    cmdOLE.ExecuteScalar()
                                Catch ex As Exception
                                    cMsgBoxOK("OK", "Error updating task assignment rota", "Error", True, True)
                                End Try

                                iStaffID = rr3.Fields("AssignID").Value
                                iEscStaffID = rr3.Fields("EscID").Value
                                rr3.Close()
                            Else
                                rr3.Close()
                                ' This is the last rota level: role only. If it also finds
                                ' nothing, iStaffID and iEscStaffID keep the 0 they were declared
                                ' with, and the child is inserted with 0 in sysstaffid and
                                ' iescalationid.
                                rr3.Open("Select csd.sysid as defID, s.sysid as AssignID, s.forename + ' ' + s.surname as AssignName, s2.sysid as EscID, s2.forename + ' ' + s2.surname as EscName " &
                                      "from s3Staff s, s3Staff s2, agcuststaffdefault csd where csd.staffID = s.sysID and csd.escstaffid = s2.sysid and iroleID = " & iTaskRole &
                                       " order by assignment asc")
                                '* revert to a generic assignement if no parish or customer type assignement found
                                If Not rr3.EOF Then
                                    rr3.MoveFirst()
                                    cmdOLE = New OleDb.OleDbCommand
                                    cmdOLE.Connection = myDad.myOleConnection
                                    sSQL = "update agcuststaffdefault set assignment = " & GetNewSeed(myDad) & " where sysID = " & rr3.Fields("defID").Value
                                    cmdOLE.CommandText = sSQL
                                    Try
                                        cmdOLE.ExecuteScalar()
                                    Catch ex As Exception
                                        cMsgBoxOK("OK", "Error updating task assignment rota", "Error", True, True)
                                    End Try

                                    iStaffID = rr3.Fields("AssignID").Value
                                    iEscStaffID = rr3.Fields("EscID").Value
                                    rr3.Close()
                                Else
                                    '* no assignement to speak of
                                    rr3.Close()

                                End If

                            End If

                        End If

                    End If

                End If
                Dim dTaskAssDate As Date
                dTaskAssDate = DateTime.Now
                ' The start date is now plus startDelay. The due date is counted from that delayed
                ' start, not from now. For example, a startDelay of 2 and a time constraint of 5
                ' put the due date five CalcDaysToComp steps after a start two steps past now.
                dTaskAssDate = CalcDaysToComp(dTaskAssDate, rss.Fields("startDelay").Value)

                sSQL = "insert into agtaskassign(systaskassign, systaskadmin, iparenttask, icustID, icampaignid, sysstaffid, iescalationid, sstatus, assignDate, completiondate) "
                ' The parent is linked through iparenttask. Both dates use cnstDTBINFORMAT
                ' followed by a 24-hour time without a padded hour, such as 9:30 or 14:05.
                sSQL = sSQL & "values (" & iNewSeed & ", " & childTaskID & ", " & taskID & ", " & iCustID & " ," & iCampaignID & ", " & iStaffID & ", " & iEscStaffID & ", 'Open', '" & Format(dTaskAssDate, cnstDTBINFORMAT & " H:mm") & "','" & Format(CalcDaysToComp(dTaskAssDate, iTimeConstraint), cnstDTBINFORMAT & " H:mm") & "')"

                Dim cmd As OleDbCommand
                cmd = New OleDb.OleDbCommand
                cmd.Connection = myDad.myOleConnection
                cmd.CommandText = sSQL
                ' Everything after the insert sits in this Try. If the child cannot be inserted,
                ' no campaign change, alert or parent closing happens, and the parent stays open.
                Try
                    cmd.ExecuteScalar()
                    audit(myDad.UserId, "agtaskassign", "insert", iNewSeed, myDad)

                    If bCampBaseTask = True Then
                        '* update the agcampaign table with the next task
                        Dim sTaskName As String
                        sTaskName = GetText("sTASKNAME", "AGTASKADMIN, AGTASKASSIGN", "AGTASKADMIN.SYSTASKADMIN = AGTASKASSIGN.SYSTASKADMIN AND AGTASKASSIGN.SYSTASKASSIGN = " & taskID, myDad)
                        ' The campaign's current task points at the new assignment key. The
                        ' history rows store childTaskID, the template's ID. Three statements go
                        ' out in one command text.
                        sSQL = "UPDATE AGCAMPAIGNS SET SYSCURRTASKID = " & iNewSeed & " WHERE SYSCAMPAIGNID = " & iCampaignID & ";"
                        sSQL = sSQL & " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE,sAction, userID) VALUES (" & GetNewSeed(myDad) & ", " & iCampaignID & ", " & childTaskID & " , '" & Format(DateTime.Now, cnstDTBINFORMAT) & "', 'Task " & Replace(sTaskName, "'", "''") & " completed (successfully).'," & myDad.UserId & ");"
                        ' The assignee's forename and surname are looked up by iStaffID, and the
                        ' joined name has its quotes doubled before going into the SQL.
                        sSQL = sSQL & " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE,sAction, userID) VALUES (" & GetNewSeed(myDad) & ", " & iCampaignID & ", " & childTaskID & " , '" & Format(DateTime.Now, cnstDTBINFORMAT) & "', 'New task " & Replace(cName, "'", "''") & " raised and assigned to " & Replace(GetText("FORENAME", "s3Staff", "SYSID = " & iStaffID, myDad) & " " & GetText("SURNAME", "s3Staff", "SYSID = " & iStaffID, myDad), "'", "''") & "'," & myDad.UserId & ");"
                        cmd.Connection = myDad.myOleConnection
                        cmd.CommandText = sSQL
                        cmd.ExecuteScalar()
                        ' Only campaign-based tasks send the child's linked document.
                        If hasDocument(childTaskID) = True Then
                            sendFile(iCampaignID, childTaskID)
                        End If

                        '/* Campaign code ends
                    Else
                        ' A task that is not campaign-based but still carries a campaign ID moves
                        ' that customer's AGCAMPAIGNCUSTS row on to the new assignment.
                        If iCampaignID > 0 Then
                            sSQL = "UPDATE AGCAMPAIGNCUSTS SET SYSTASKID = " & iNewSeed & " WHERE SYSCAMPAIGNID = " & iCampaignID & " AND SYSCUSTID = " & iCustID
                            cmd.Connection = myDad.myOleConnection
                            cmd.CommandText = sSQL
                            cmd.ExecuteScalar()

                        End If


                    End If

                    ' The alert gets the same start and due dates as the new assignment, with
                    ' taskID passed as its parent.
                    createAlert(iNewSeed, iStaffID, dTaskAssDate, CalcDaysToComp(dTaskAssDate, iTimeConstraint), cName, 0, "Open", taskID, 0, iTimeConstraint)

                    'close the parent task
                    Dim cmdClose As OleDbCommand
                    cmdClose = New OleDb.OleDbCommand
                    cmdClose.Connection = myDad.myOleConnection

                    Dim sSQLUpdate As String
                    ' The parent is marked closed and linked to its child. taskOnTime is set to
                    ' 'Yes' whatever the due date was.
                    sSQLUpdate = "Update agTaskAssign set iChildTask = " & iNewSeed & ", sStatus = 'Closed', taskOnTime = 'Yes' where sysTaskAssign = " & taskID
                    Dim sSQLAlertUpdt As String
                    sSQLAlertUpdt = "Update agAlerts set iChildTask = " & iNewSeed & ", status = 'Closed', Priority = 1 where sysTaskAssign = " & taskID

                    ' The status list shows Closed before the updates run, so it reads Closed even
                    ' if they fail.
                    lsbStatus.Items.Clear()
                    lsbStatus.Items.Add("Closed")
                    lsbStatus.SetSelected(0, True)

                    ' The alert update is only attempted after the task update succeeds. Each
                    ' failure gets its own message.
                    Try
                        cmdClose.CommandText = sSQLUpdate
                        cmdClose.ExecuteScalar()
                        audit(myDad.UserId, "agTaskAssign", "Update", taskID, myDad)
                        Try
                            cmdClose.CommandText = sSQLAlertUpdt
                            cmdClose.ExecuteScalar()
                            audit(myDad.UserId, "agAlerts", "Update", taskID, myDad)
                        Catch ex As Exception
                            cMsgBoxOK("OK", "Error closing alert", "Error", True, True)
                        End Try

                    Catch ex As Exception
                        cMsgBoxOK("OK", "Error closing task", "Error", True, True)
                    End Try
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error adding child success task.", "Error", True, True)
                End Try


            End If

            rss.Close()
        Else
            ' With no child row, the task is closed with iChildTask set to 0 and nothing new is
            ' raised.
            cMsgBoxOK("OK", "There are no tasks linked to this task.", "Task Finished", False, True)
            Dim cmdClose As OleDbCommand
            Dim sSQLUpdate, sSQLAlertUpdt As String

            cmdClose = New OleDb.OleDbCommand
            cmdClose.Connection = myDad.myOleConnection

            ' Here 0 stands in for the child key, where the success path writes the new seed.
            sSQLUpdate = "Update agTaskAssign set iChildTask = " & 0 & ", sStatus = 'Closed', taskOnTime = 'Yes' where sysTaskAssign = " & taskID
            sSQLAlertUpdt = "Update agAlerts set iChildTask = " & 0 & ", status = 'Closed', Priority = 1 where sysTaskAssign = " & taskID

            lsbStatus.Items.Clear()
            lsbStatus.Items.Add("Closed")
            lsbStatus.SetSelected(0, True)

            Try
                cmdClose.CommandText = sSQLUpdate
                cmdClose.ExecuteScalar()
                audit(myDad.UserId, "agTaskAssign", "Update", taskID, myDad)
                Try
                    cmdClose.CommandText = sSQLAlertUpdt
                    cmdClose.ExecuteScalar()
                    ' Closing the campaign shares the alert's Try, so a failure here is reported
                    ' as an error closing the alert, and the agAlerts audit is skipped.
                    If bCampBaseTask = True Then
                        '* close the campaign
                        sSQL = "UPDATE AGCAMPAIGNS SET CAMPSTATUS = 'Closed' WHERE SYSCAMPAIGNID = " & iCampaignID
                        Dim sTaskName As String
                        sTaskName = GetText("sTASKNAME", "AGTASKADMIN, AGTASKASSIGN", "AGTASKADMIN.SYSTASKADMIN = AGTASKASSIGN.SYSTASKADMIN AND AGTASKASSIGN.SYSTASKASSIGN = " & taskID, myDad)
                        sSQL = sSQL & " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE,sAction, userID) VALUES (" & GetNewSeed(myDad) & ", " & iCampaignID & ", " & childTaskID & " , '" & Format(DateTime.Now, cnstDTBINFORMAT) & "', 'Task " & Replace(sTaskName, "'", "''") & " completed (successfully), campaign ended.'," & myDad.UserId & ");"
                        cmdClose.CommandText = sSQL
                        cmdClose.ExecuteScalar()
                    End If

                    audit(myDad.UserId, "agAlerts", "Update", taskID, myDad)
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error closing alert", "Error", True, True)
                End Try

            Catch ex As Exception
                cMsgBoxOK("OK", "Error closing task", "Error", True, True)
            End Try
        End If

        ' iCustID was reset to 0 at the start and stays 0 on the no-child path. Re-reading it from
        ' the completed assignment gives the open-task count a real customer in both branches.
        rChildTask.Close()
        iCustID = FixNullInt(getID("AGTASKASSIGN", "SYSTASKASSIGN", taskID, "ICUSTID"))
        GridView1.SelectRow(0)
        selectedRow = 0
        ' The first row is selected and selectedRow reset before the reload, so the grid and task
        ' details are rebuilt from the updated rows, including the now-closed parent.
        reLoadGrid()
        displayTaskInfo()
        Dim i As Integer

        ' The count is filtered on the customer of the completed task, read from its assignment
        ' row.
        i = myCustScreen.numFound("agtaskassign, s3customer", "iCustID", "sysid = icustid and sstatus = 'Open' and icustid = " & iCustID)
        ' The customer screen's tasks tab caption shows the new open count, e.g. "Customer Tasks
        ' (3)".
        myCustScreen.xtpTasks.Text = "Customer Tasks (" & i & ")"

        Cursor.Current = Cursors.Arrow
    End Sub

End Class
