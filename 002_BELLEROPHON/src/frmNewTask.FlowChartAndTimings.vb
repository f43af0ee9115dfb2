' Adds new task definitions and links them into success/failure chains. The save handler validates
' the form, inserts an agTASKADMIN row under a freshly seeded ID, then writes that ID back into
' the linked tasks and refreshes the grid and chart through splitPage. Other handlers reset the
' form, search existing tasks of the selected type so one can be picked as the child success or
' failure link, reload job roles when the type changes, and lock the editors while the disabled
' box is ticked. getFlowChart and reOrderFlowChart host a frmCRMFlowChart inside the second tab
' page, and currentFlowType records which task type is currently drawn.
Imports System.Data.OleDb



Partial Public Class frmNewTask
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Saves the form as a new task. The checks run in order and stop at the first one that fails.
    ''' noErr becomes True when a check has failed, and only a False value lets the insert go ahead.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Dim noErr As Boolean = False


        'check if name filled in
        If txtTaskName.Text = "" Then
            s3GBCode.cMsgBoxOK("OK", "You haven't entered a name for the task", "Task Name Error", True, True)
            noErr = True
        ElseIf txtTimeConstraint.Text = "" Then
            s3GBCode.cMsgBoxOK("OK", "You haven't entered a time constraint for the task", "Time Constraint Error", True, True)
            noErr = True
        ElseIf s3GBCode.CheckString(txtTaskDesc.Text) = "" Then
            s3GBCode.cMsgBoxOK("OK", "You haven't entered a description for the task", "Task Description Error", True, True)
            noErr = True
        ElseIf ComboBoxEdit1.Text = "" Then
            s3GBCode.cMsgBoxOK("OK", "You haven't entered a remind time.", "Task Link Error", True, True)
            noErr = True
        ElseIf lsbRoles.SelectedValue = "" Then
            s3GBCode.cMsgBoxOK("OK", "You haven't selected a default role for this task", "Role Error", True, True)
            noErr = True
        ElseIf lsbTaskType.SelectedValue = "" Then
            s3GBCode.cMsgBoxOK("OK", "You haven't selected the type for this task", "Role Error", True, True)
            noErr = True
        ElseIf lsbTaskType.SelectedValue = "Campaign" And cbTaskAction.Text = "Send Email" And myDialog.FileName = "" And docName = "" Then
            s3GBCode.cMsgBoxOK("OK", "You haven't selected the document for this task", "Role Error", True, True)
            noErr = True
        End If

        If noErr = False Then
            'check if name exist
            If checkTaskName(s3GBCode.CheckString(txtTaskName.Text)) = False Then
                Cursor.Current = Cursors.WaitCursor
                ' A link ID of zero means no link, and each back-fill update below runs only for a
                ' value above zero.
                Dim ParSuc As Integer = 0
                Dim ChiSuc As Integer = 0
                Dim ParFail As Integer = 0
                Dim ChiFail As Integer = 0

                If TextEdit8.Text = "" Then     'child success
                    ChiSuc = 0
                Else
                    ' TextEdit8 holds the chosen child success task by name, and getID turns that
                    ' name into its sysTaskAdmin key.
                    ChiSuc = getID("agTaskAdmin", "sTaskName", TextEdit8.Text, "sysTaskAdmin")
                End If

                If TextEdit7.Text = "" Then     'child failure
                    ChiFail = 0
                Else
                    ChiFail = getID("agTaskAdmin", "sTaskName", TextEdit7.Text, "sysTaskAdmin")
                End If

                ' Converts the remind-time choice into hours, so "2 Days" gives 48. Any other
                ' text, including the "0" written by the reset handler, matches no case and leaves
                ' rTime at 0.
                Dim rTime As Integer = 0
                Dim sTime As String = ComboBoxEdit1.Text
                Select Case sTime
                    Case "1 Hr"
                        rTime = 1
                    Case "4 Hrs"
                        rTime = 4
                    Case "8 Hrs"
                        rTime = 8
                    Case "1 Day"
                        rTime = 24
                    Case "2 Days"
                        rTime = 48
                    Case "3 Days"
                        rTime = 72
                    Case "5 Days"
                        rTime = 120
                    Case "10 Days"
                        rTime = 240
                End Select

                Dim succInhAssignee As Boolean = False
                Dim failInhAssignee As Boolean = False

                If CheckEdit1.Checked Then
                    succInhAssignee = True
                Else
                    succInhAssignee = False
                End If

                If CheckEdit2.Checked Then
                    failInhAssignee = True
                Else
                    failInhAssignee = False
                End If

                Dim RoleID As Integer = getID("agJobRoles", "sJobRole", lsbRoles.SelectedValue, "sysJobRoles")
                ' The key is fetched from GetNewSeed before the insert, so the same ID can be used
                ' in the insert, the audit entry and the back-fill updates.
                Dim ID As Integer = GetNewSeed(myDad)

                Dim mySQLt As String = "INSERT INTO agTASKADMIN(sysTaskAdmin, STASKNAME, sTaskType, ITIMECONSTRAINT, SDESC, iParentSuccess, iChildSuccess, iParentFailure, iChildFailure, iRoleID, startDelay, remindHours, succInhAssignee, failInhAssignee, URL, taskDisabled, bEmail"
                ' The optional Campaign columns are added under the same condition as their values
                ' further down, so the column list and the values list stay the same length.
                If lsbTaskType.SelectedValue = "Campaign" And cbTaskAction.Text = "Send Email" Then
                    mySQLt &= ", taskAction, documentName, sysDocID"
                End If
                mySQLt &= " ) VALUES ("
                ' Most values are spliced into the text. The two ? placeholders sit in the time
                ' constraint and start delay positions, and the boolean flags are written as their
                ' text form inside quotes.
                mySQLt = mySQLt & ID.ToString & ",'" & s3GBCode.CheckString(txtTaskName.Text) & "', '" & lsbTaskType.SelectedValue & "', ?, '" & s3GBCode.CheckString(txtTaskDesc.Text) & "', " & ParSuc & "," & ChiSuc & "," & ParFail & "," & ChiFail & ", " & RoleID & ", ?, " & rTime & ", '" & succInhAssignee & "', '" & failInhAssignee & "', '" & Replace(TextEdit5.Text, "'", "''") & "', '" & CheckEdit3.CheckState & "', '" & chEmail.CheckState & "'"

                If lsbTaskType.SelectedValue = "Campaign" And cbTaskAction.Text = "Send Email" Then
                    mySQLt = mySQLt & ", '" & cbTaskAction.Text & "', '" & Replace(docName, "'", "''") & "', " & docID
                End If
                mySQLt = mySQLt & ")"

                Dim sqlCmd As New OleDbCommand
                sqlCmd.Connection = myDad.myOleConnection
                sqlCmd.CommandText = mySQLt
                ' OleDb binds ? placeholders by position, not by name, so these two AddWithValue
                ' calls must stay in the same order as the placeholders in the statement.
                sqlCmd.Parameters.AddWithValue("@timeConstraint", txtTimeConstraint.Text)
                sqlCmd.Parameters.AddWithValue("@startDelay", txtStartDelay.Text)
                lblMessage.Visible = True

                Try
                    sqlCmd.ExecuteScalar()
                    ' The parameters are cleared because the command object is reused for the link
                    ' updates, which contain no placeholders.
                    sqlCmd.Parameters.Clear()
                    audit(myDad.UserId, "agTASKADMIN", "insert", ID, myDad)

                    lblMessage.ForeColor = Color.Black
                    lblMessage.Text = "The task '" & txtTaskName.Text.ToUpper & "' has been added into the database."

                    ' Writes the other end of the link: the chosen child success task records the
                    ' new task as its parent success. Each update has its own Try, so a failed
                    ' link shows a message without stopping the remaining updates or undoing the
                    ' insert.
                    If ChiSuc > 0 Then
                        Dim cSuc As String = "Update agTaskAdmin set iParentSuccess = " & ID & " where sysTaskAdmin = " & ChiSuc
                        sqlCmd.CommandText = cSuc
                        Try
                            sqlCmd.ExecuteScalar()
                            audit(myDad.UserId, "agTaskAdmin", "Update", ChiSuc, myDad)
                        Catch Exc As Exception
                            cMsgBoxOK("OK", "Error updating child success", "Task Name Error", True, True)
                        End Try

                    End If

                    If ParSuc > 0 Then
                        Dim pSuc As String = "Update agTaskAdmin set iChildSuccess = " & ID & " where sysTaskAdmin = " & ParSuc
                        sqlCmd.CommandText = pSuc
                        Try
                            sqlCmd.ExecuteScalar()
                            audit(myDad.UserId, "agTaskAdmin", "Update", ParSuc, myDad)
                        Catch Exc As Exception
                            cMsgBoxOK("OK", "Error updating parent success", "Task Name Error", True, True)
                        End Try
                    End If

                    If ChiFail > 0 Then
                        Dim cFail As String = "Update agTaskAdmin set iParentFailure = " & ID & " where sysTaskAdmin = " & ChiFail
                        sqlCmd.CommandText = cFail
                        Try
                            sqlCmd.ExecuteScalar()
                            audit(myDad.UserId, "agTaskAdmin", "Update", ChiFail, myDad)
                        Catch Exc As Exception
                            cMsgBoxOK("OK", "Error updating child failure", "Task Name Error", True, True)
                        End Try
                    End If

                    If ParFail > 0 Then
                        Dim pFail As String = "Update agTaskAdmin set iChildFailure = " & ID & " where sysTaskAdmin = " & ParFail
                        sqlCmd.CommandText = pFail
                        Try
                            sqlCmd.ExecuteScalar()
                            audit(myDad.UserId, "agTaskAdmin", "Update", ID, myDad)
                        Catch Exc As Exception
                            cMsgBoxOK("OK", "Error updating parent failure", "Task Name Error", True, True)
                        End Try
                    End If

                Catch Exc As Exception
                    lblMessage.ForeColor = Color.Red
                    lblMessage.Text = "The task '" & txtTaskName.Text.ToUpper & "' has NOT been added into the database. " & Exc.Message
                    Cursor.Current = Cursors.Arrow
                    Exit Sub

                End Try
                ' Any link changes the flow chart, so splitPage is asked to refresh it. With no
                ' links only the grid is refilled.
                If ParSuc + ChiSuc + ParFail + ChiFail > 0 Then
                    Call splitPage(True)
                Else
                    Call splitPage(False)
                End If

                ' Clears the form after a successful save by running the reset handler.
                SimpleButton4.PerformClick()
                Cursor.Current = Cursors.Arrow
            Else
                cMsgBoxOK("OK", "There is already a task with that name", "Task Name Error", True, True)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Resets the editors to empty or "0", hides the detail panel and disables the update and
    ''' delete buttons. It then reloads roles and refreshes the task grid through btnTaskFind.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click

        txtTaskName.Text = ""
        TextEdit5.Text = ""
        HyperLinkEdit1.Text = ""
        txtTimeConstraint.Text = "0"
        PanelControl2.Visible = False
        txtStartDelay.Text = "0"
        ComboBoxEdit1.Text = "0"
        txtTaskDesc.Text = ""
        txtTaskEdit.Text = ""
        TextEdit9.Text = ""
        SimpleButton2.Enabled = False
        SimpleButton1.Enabled = False

        CheckEdit1.Checked = False
        CheckEdit2.Checked = False
        CheckEdit3.Checked = False
        lsbTaskType.SelectedIndex = -1

        memParSucc.Text = ""
        memParFail.Text = ""

        lsbTaskSearch.Items.Clear()

        Dim rsJobRoles As New ADODB.Recordset
        rsJobRoles.ActiveConnection = myDad.myConnection
        rsJobRoles.Open("Select * from agJobRoles Where sTaskType = '" & lsbTaskType.SelectedValue & "' Order by sJobRole")
        lsbRoles.Items.Clear()
        If Not rsJobRoles.EOF Then
            rsJobRoles.MoveFirst()
            While Not rsJobRoles.EOF
                lsbRoles.Items.Add(rsJobRoles.Fields("sJobRole").Value)
                rsJobRoles.MoveNext()
            End While
            ' Leaves the first role unselected so the user must pick one, which the save
            ' validation enforces.
            lsbRoles.SetSelected(0, False)
        End If
        rsJobRoles.Close()
        TextEdit7.Text = ""
        TextEdit8.Text = ""
        btnTaskFind.PerformClick()
    End Sub

    Private Sub txtTimeConstraint_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeConstraint.EditValueChanged

    End Sub

    ''' <summary>
    ''' Keystrokes for which AllowNumber returns True are marked handled, so they never reach the
    ''' box. The start delay box below uses the same rule.
    ''' </summary>
    Private Sub txtTimeConstraint_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeConstraint.KeyPress
        If s3GBCode.AllowNumber(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtStartDelay_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStartDelay.EditValueChanged

    End Sub

    Private Sub txtStartDelay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStartDelay.KeyPress
        If s3GBCode.AllowNumber(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Fills the search list with tasks of the selected type whose names contain the search text.
    ''' The task currently named on the form is left out, so it cannot be picked as its own link. An
    ''' empty search text gives the pattern '%%', which lists every task of the type. Apostrophes
    ''' are doubled so names containing them stay inside the SQL literals.
    ''' </summary>
    Private Sub SimpleButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton9.Click
        lsbTaskSearch.Items.Clear()

        If lsbTaskType.SelectedValue = "" Then
            cMsgBoxOK("OK", "No task type selected.", "No Task Type Selected", True, True)
        Else
            Dim accountSet As New ADODB.Recordset
            accountSet.ActiveConnection = myDad.myConnection
            accountSet.Open("Select sTaskName from agTaskAdmin Where STaskName like '%" & Replace(TextEdit9.Text, "'", "''") & "%' and sTaskName <> '" & Replace(txtTaskName.Text, "'", "''") & "' and sTaskType = '" & lsbTaskType.SelectedValue & "'")

            If accountSet.EOF = False Then
                accountSet.MoveFirst()
                While accountSet.EOF = False
                    lsbTaskSearch.Items.Add(accountSet.Fields("sTaskName").Value)
                    accountSet.MoveNext()
                End While
            Else
                cMsgBoxOK("OK", "No tasks found to match.", "No task found", True, True)

            End If
            accountSet.Close()
        End If

    End Sub

    ''' <summary>
    ''' Copies the selected search result into the child success box. The next two handlers do the
    ''' same for the child failure box, or for both boxes at once.
    ''' </summary>
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        TextEdit8.Text = lsbTaskSearch.SelectedItem
    End Sub

    Private Sub SimpleButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton8.Click
        TextEdit7.Text = lsbTaskSearch.SelectedItem
    End Sub

    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        TextEdit7.Text = lsbTaskSearch.SelectedItem
        TextEdit8.Text = lsbTaskSearch.SelectedItem
    End Sub

    Private Sub SimpleButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton7.Click
    End Sub

    ''' <summary>
    ''' Rebuilds the embedded flow chart only when taskType differs from the type already drawn, or
    ''' when bUpdate forces a rebuild.
    ''' </summary>
    Sub getFlowChart(ByVal chartType As String, Optional ByVal bUpdate As Boolean = False)
        If Not currentFlowType = taskType Or bUpdate = True Then

            ' The chart form is created as a non-top-level child so it can sit inside the tab page
            ' and fill it.
            Dim frmCCF2 As New frmCRMFlowChart
            frmCCF2.frmTask = Me
            frmCCF2.myDad = myDad
            frmCCF2.taskType = taskType
            frmCCF2.TopLevel = False
            frmCCF2.Visible = True

            frmCCF2.Dock = DockStyle.Fill
            frmCCF2.BringToFront()

            ' The width left for the chart is the primary screen width minus myDad.nbcMain's width
            ' and 25 pixels. For example, 1920 − 220 − 25 = 1675.
            frmCCF2.frmWidth = (Screen.PrimaryScreen.Bounds.Width - myDad.nbcMain.Width - 25)
            frmCCF2.getTasks()
            ' Clearing the tab page first removes the previous chart, so only one chart instance
            ' is hosted at a time.
            XtraTabPage2.Controls.Clear()
            XtraTabPage2.Controls.Add(frmCCF2)

            ' Recording the drawn type is what lets the next getFlowChart call skip a rebuild when
            ' nothing changed.
            currentFlowType = taskType
        End If
    End Sub

    ''' <summary>
    ''' Builds the chart the same way as getFlowChart, but always rebuilds and removes the flow
    ''' panel's border.
    ''' </summary>
    Sub reOrderFlowChart(ByVal chartType As String)
        Dim frmCCF2 As New frmCRMFlowChart
        frmCCF2.frmTask = Me
        frmCCF2.pnlFlow.BorderStyle = BorderStyle.None
        frmCCF2.myDad = myDad
        frmCCF2.taskType = taskType
        frmCCF2.TopLevel = False
        frmCCF2.Visible = True

        frmCCF2.Dock = DockStyle.Fill
        frmCCF2.BringToFront()

        frmCCF2.frmWidth = (Screen.PrimaryScreen.Bounds.Width - myDad.nbcMain.Width - 25)
        frmCCF2.getTasks()
        XtraTabPage2.Controls.Clear()
        XtraTabPage2.Controls.Add(frmCCF2)

        currentFlowType = taskType

    End Sub

    ''' <summary>
    ''' Changing the task type clears the role and search lists, then reloads roles filtered on the
    ''' newly selected type.
    ''' </summary>
    Private Sub lsbTaskType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsbTaskType.Click
        'delete all other stuff
        lsbRoles.Items.Clear()
        lsbTaskSearch.Items.Clear()

        'populate the roles list box
        Dim rsJobRoles As New ADODB.Recordset
        rsJobRoles.ActiveConnection = myDad.myConnection
        rsJobRoles.Open("Select * from agJobRoles where sTaskType = '" & lsbTaskType.SelectedValue & "' Order by sJobRole")
        lsbRoles.Items.Clear()
        If Not rsJobRoles.EOF Then
            rsJobRoles.MoveFirst()
            While Not rsJobRoles.EOF
                lsbRoles.Items.Add(rsJobRoles.Fields("sJobRole").Value)
                rsJobRoles.MoveNext()
            End While
        End If
        rsJobRoles.Close()

        ' Only Campaign tasks show the task action controls. For other types the document attach
        ' button and report box are hidden as well, while the Campaign branch leaves those two as
        ' they are.
        If lsbTaskType.SelectedValue = "Campaign" Then
            LabelControl18.Visible = True
            LabelControl19.Visible = True
            cbTaskAction.Visible = True
        Else
            btnAttachDoc.Visible = False
            txtTaskReport.Visible = False
            LabelControl18.Visible = False
            LabelControl19.Visible = False
            cbTaskAction.Visible = False
        End If

    End Sub


    ''' <summary>
    ''' Ticking the disabled box locks the editors and link-picking controls so a disabled task's
    ''' details and links cannot be changed. Unticking it re-enables the same set.
    ''' </summary>
    Private Sub CheckEdit3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit3.CheckedChanged
        If CheckEdit3.Checked = True Then
            txtTaskName.Enabled = False
            lsbTaskType.Enabled = False
            txtTimeConstraint.Enabled = False
            txtTaskDesc.Enabled = False
            TextEdit5.Enabled = False
            HyperLinkEdit1.Enabled = False
            txtStartDelay.Enabled = False
            ComboBoxEdit1.Enabled = False
            lsbRoles.Enabled = False
            TextEdit9.Enabled = False
            CheckEdit1.Enabled = False
            CheckEdit2.Enabled = False
            btnChildTasks.Enabled = False
            Button2.Enabled = False

            TextEdit9.Enabled = False
            SimpleButton9.Enabled = False
            lsbTaskSearch.Enabled = False
            SimpleButton5.Enabled = False
            SimpleButton6.Enabled = False
            SimpleButton8.Enabled = False
        Else
            txtTaskName.Enabled = True
            lsbTaskType.Enabled = True
            txtTimeConstraint.Enabled = True
            txtTaskDesc.Enabled = True
            TextEdit5.Enabled = True
            HyperLinkEdit1.Enabled = True
            txtStartDelay.Enabled = True
            ComboBoxEdit1.Enabled = True
            lsbRoles.Enabled = True
            TextEdit9.Enabled = True
            CheckEdit1.Enabled = True
            CheckEdit2.Enabled = True
            btnChildTasks.Enabled = True
            Button2.Enabled = True

            TextEdit9.Enabled = True
            SimpleButton9.Enabled = True
            lsbTaskSearch.Enabled = True
            SimpleButton5.Enabled = True
            SimpleButton6.Enabled = True
            SimpleButton8.Enabled = True
        End If
    End Sub
End Class
