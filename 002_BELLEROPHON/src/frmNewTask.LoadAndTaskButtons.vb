' Drives the task maintenance screen. splitPage refills the task grid for the current taskType,
' reloads roles for the selected type and the list of existing task types, and is called again
' after saves and deletes. Clicking a grid row loads that task, records its key for deletion, and
' shows which tasks it links to and which tasks link to it. The delete handler refuses tasks that
' have assignments or that other tasks point to. The update handler validates the form, rewrites
' the task row and refreshes the chart when links are involved. Disposal clears myMum.bTMaint and
' calls s3GBCode.DelUserScreen.
Imports System.Data.OleDb

Partial Public Class frmNewTask
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' refFlowChart is passed straight through to fillTaskGrid, and callers set it when task links
    ''' have changed.
    ''' </summary>
    Public Sub splitPage(Optional ByVal refFlowChart As Boolean = False)

        lbTasks.Items.Clear()
        LabelControl4.Visible = True
        txtTaskEdit.Visible = True
        btnTaskFind.Visible = True

        ' Leaves 280 pixels on the right. For a form 1200 pixels wide, the splitter sits at 920.
        SplitContainerControl1.SplitterPosition = Me.Width - 280

        Call fillTaskGrid(" AND STASKTYPE = '" & taskType & "'", refFlowChart)

        Dim myRsMisc As New ADODB.Recordset
        myRsMisc.ActiveConnection = myDad.myConnection

        myRsMisc.Open("Select * from agJobRoles Where sTaskType = '" & lsbTaskType.SelectedValue & "' Order by sJobRole")

        lsbRoles.Items.Clear()

        If Not myRsMisc.EOF Then
            myRsMisc.MoveFirst()
            While Not myRsMisc.EOF
                lsbRoles.Items.Add(myRsMisc.Fields.Item("sJobRole").Value)
                myRsMisc.MoveNext()
            End While
        End If

        ' The same recordset is closed and then reopened so it can run the second query.
        myRsMisc.Close()

        ' GROUP BY returns each task type once, which gives the distinct choices for
        ' ComboBoxEdit2.
        myRsMisc.Open("SELECT agTASKADMIN.sTaskType FROM agTASKADMIN GROUP BY agTASKADMIN.sTaskType")

        ComboBoxEdit2.Properties.Items.Clear()

        If Not myRsMisc.EOF Then
            myRsMisc.MoveFirst()
            While Not myRsMisc.EOF
                ComboBoxEdit2.Properties.Items.Add(myRsMisc.Fields.Item("STASKTYPE").Value)
                myRsMisc.MoveNext()
            End While
        End If

        myRsMisc.Close()

        ' Selects the first type only when the list has at least one item.
        If ComboBoxEdit2.Properties.Items.Count > 0 Then ComboBoxEdit2.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Each cleanup step has its own Try, so a failure in the first still lets the second run, and
    ''' neither error escapes the Disposed handler.
    ''' </summary>
    Private Sub frmNewTask_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myMum.bTMaint = False
        Catch ex As Exception
        End Try
        Try
            s3GBCode.DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmNewTask_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Selecting the first type at load gives the type-dependent queries a value to filter on.
        lsbTaskType.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Refilters the grid without asking for a flow chart refresh.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaskFind.Click
        Call fillTaskGrid(" AND STASKTYPE = '" & taskType & "'", False)
    End Sub

    ''' <summary>
    ''' Clears the child failure link, and btnChildTasks below clears the child success link. Either
    ''' change is stored only by the next update.
    ''' </summary>
    Private Sub SimpleButton1_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextEdit7.Text = ""
    End Sub

    Private Sub btnChildTasks_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChildTasks.Click
        TextEdit8.Text = ""
    End Sub

    ''' <summary>
    ''' A negative row handle means no data row is focused, so the detail panel is hidden instead.
    ''' </summary>
    Private Sub GridView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView1.Click
        If GridView1.FocusedRowHandle >= 0 Then
            PanelControl2.Visible = True

            Dim currentRow As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            Call displayTask(currentRow.Item("sysTaskAdmin"))
            ' assignTaskID is the key the delete handler checks for assignments and links.
            assignTaskID = currentRow.Item("sysTaskAdmin")
            SimpleButton2.Enabled = True
            SimpleButton1.Enabled = True

            Dim sChildren As String
            ' Self-join that returns the task's name and, as Expr1, the name of the task its
            ' iChildSuccess points to. The LEFT join keeps the row when no link is set, which
            ' leaves Expr1 null. sParents does the same for iChildFailure.
            sChildren = "SELECT     agTASKADMIN.sTaskName, agTASKADMIN_1.sTaskName AS Expr1"
            sChildren = sChildren & " FROM         agTASKADMIN LEFT OUTER JOIN"
            sChildren = sChildren & " agTASKADMIN AS agTASKADMIN_1 ON agTASKADMIN.iChildSuccess = agTASKADMIN_1.sysTaskAdmin"
            sChildren = sChildren & " where agTASKADMIN.sysTaskAdmin = " & currentRow.Item("sysTaskAdmin")

            Dim sParents As String


            sParents = "SELECT     agTASKADMIN.sTaskName, agTASKADMIN_1.sTaskName AS Expr1"
            sParents = sParents & " FROM         agTASKADMIN LEFT OUTER JOIN"
            sParents = sParents & " agTASKADMIN AS agTASKADMIN_1 ON agTASKADMIN.iChildFailure = agTASKADMIN_1.sysTaskAdmin"
            sParents = sParents & " where agTASKADMIN.sysTaskAdmin = " & currentRow.Item("sysTaskAdmin")

            ' Recordset to store child and parent information
            Dim myRsTasks As New ADODB.Recordset
            myRsTasks.ActiveConnection = myDad.myConnection

            'Successes
            TextEdit1.Text = ""
            TextEdit2.Text = ""
            TextEdit3.Text = ""
            TextEdit4.Text = ""

            myRsTasks.Open(sChildren)
            If Not myRsTasks.EOF Then
                myRsTasks.MoveFirst()
                ' FixNull covers the null Expr1 of an unlinked task, so the link box is simply
                ' cleared.
                If s3GBCode.FixNull(myRsTasks.Fields("Expr1").Value).Length > 0 Then
                    TextEdit8.Text = myRsTasks.Fields("Expr1").Value
                Else
                    TextEdit8.Text = ""
                End If
                TextEdit3.Text = "Child Success: " & myRsTasks.Fields("Expr1").Value

            Else
                TextEdit3.Text = "Child Success: NOT SET"


            End If

            myRsTasks.Close()

            'Failures
            myRsTasks.Open(sParents)
            If Not myRsTasks.EOF Then
                myRsTasks.MoveFirst()
                If s3GBCode.FixNull(myRsTasks.Fields("Expr1").Value).Length > 0 Then
                    TextEdit7.Text = myRsTasks.Fields("Expr1").Value
                Else
                    TextEdit7.Text = ""
                End If
                TextEdit2.Text = "Child Failure: " & myRsTasks.Fields("Expr1").Value
            Else
                TextEdit2.Text = "Child Failure: NOT SET"
            End If

            myRsTasks.Close()


            Dim sSqlChild As String, sSqlParent As String
            ' Reverse lookups list the tasks whose iChildSuccess or iChildFailure points at this
            ' task, one name per line, or NONE when there are none.
            sSqlParent = "Select sTaskName from agTaskAdmin where iChildSuccess = " & currentRow.Item("sysTaskAdmin")
            sSqlChild = "Select sTaskName from agTaskAdmin where iChildFailure = " & currentRow.Item("sysTaskAdmin")

            TextEdit1.Text = ""
            myRsTasks.Open(sSqlParent)
            If Not myRsTasks.EOF Then
                myRsTasks.MoveFirst()
                While Not myRsTasks.EOF
                    TextEdit1.Text = TextEdit1.Text & myRsTasks.Fields("sTaskName").Value & System.Environment.NewLine
                    myRsTasks.MoveNext()
                End While

            Else
                TextEdit1.Text = "NONE"

            End If

            myRsTasks.Close()


            TextEdit4.Text = ""
            myRsTasks.Open(sSqlChild)
            If Not myRsTasks.EOF Then
                myRsTasks.MoveFirst()
                While Not myRsTasks.EOF
                    TextEdit4.Text = TextEdit4.Text & myRsTasks.Fields("sTaskName").Value & System.Environment.NewLine
                    myRsTasks.MoveNext()
                End While

            Else
                TextEdit4.Text = "NONE"

            End If


        Else
            PanelControl2.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected task only when it has no rows in AGTASKASSIGN and no other task points
    ''' to it through a child link, and only after the user confirms.
    ''' </summary>
    Private Sub SimpleButton1_Click_6(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If Not assignTaskID = "" Then

            ' Recordset to store child and parent information
            Dim myRsTasks As New ADODB.Recordset
            myRsTasks.ActiveConnection = myDad.myConnection

            myRsTasks.Open("SELECT * FROM AGTASKASSIGN WHERE SysTASKADMin = " & assignTaskID)

            If Not myRsTasks.EOF Then
                s3GBCode.cMsgBoxOK("OK", "This tasks has had instances of it created and assigned therefore cannot be deleted.", "Task In Use.", True, True)
                lblMessage.Visible = True
                lblMessage.Text = "This tasks has had instances of it created and assigned therefore cannot be deleted."
            Else

                Dim cmdObject As New OleDb.OleDbCommand
                cmdObject.Connection = myDad.myOleConnection

                Dim strSqlChildS As String
                Dim strSqlChildF As String
                Dim strSqlParentS As String
                Dim strSqlParentF As String
                Dim strSqlTask As String

                ' Counts tasks that name this one as a child success or failure. Any count above
                ' zero blocks the delete, so no link is left pointing at a removed task.
                cmdObject.CommandText = "SELECT COUNT(STASKNAME) FROM AGTASKADMIN WHERE ICHILDSUCCESS = " & assignTaskID & " OR ICHILDFAILURE = " & assignTaskID


                If s3GBCode.FixNullInt(cmdObject.ExecuteScalar()) = 0 Then

                    ' The delete proceeds only when cMsgBox returns 1.
                    If s3GBCode.cMsgBox("Yes", "No", "Please confirm that you wish to remove the above task from the system.", "Confirm Delete?", False, False) = 1 Then

                        lblMessage.Text = "The task " & txtTaskName.Text & " should now be removed."
                        ' These deletes are keyed on sysID rather than assignTaskID. The
                        ' agTaskAdmin row is removed first, then the rows in agTaskChild and
                        ' agTaskparent that refer to the task on either side.
                        strSqlChildS = "Delete From agTaskChild where sysTaskAdmin = " & sysID
                        strSqlChildF = "Delete From agTaskChild where sysChildTask = " & sysID
                        strSqlParentS = "Delete From agTaskparent where sysTaskAdmin = " & sysID
                        strSqlParentF = "Delete From agTaskparent where sysParentTask = " & sysID

                        strSqlTask = "Delete From agTaskAdmin where sysTaskAdmin = " & sysID
                        cmdObject.CommandText = strSqlTask
                        cmdObject.ExecuteScalar()
                        s3GBCode.audit(myDad.UserId, "agTaskChild", "Delete", sysID, myDad)

                        cmdObject.CommandText = strSqlChildS
                        cmdObject.ExecuteScalar()
                        s3GBCode.audit(myDad.UserId, "agTaskChild", "Delete", sysID, myDad)

                        cmdObject.CommandText = strSqlChildF
                        cmdObject.ExecuteScalar()
                        s3GBCode.audit(myDad.UserId, "agTaskparent", "Delete", sysID, myDad)

                        cmdObject.CommandText = strSqlParentS
                        cmdObject.ExecuteScalar()
                        s3GBCode.audit(myDad.UserId, "agTaskparent", "Delete", sysID, myDad)

                        cmdObject.CommandText = strSqlParentF
                        cmdObject.ExecuteScalar()
                        s3GBCode.audit(myDad.UserId, "agTaskAdmin", "Delete", sysID, myDad)

                        ' The grid and chart are refreshed because a task has been removed.
                        Call splitPage(True)
                    End If
                Else
                    s3GBCode.cMsgBoxOK("OK", "This task is linked to other tasks, please unattach this task before deleting.", "Task Linked", True, True)

                End If
            End If

        Else

            s3GBCode.cMsgBoxOK("OK", "You haven't selected a task to delete", "Delete Error", True, True)

        End If

    End Sub

    ''' <summary>
    ''' Adds the task's two child link columns. An unset link is 0, so a positive sum means at least
    ''' one link is set; for example, 0 + 57 = 57 gives True. When no row matches, SUM yields NULL,
    ''' which goes through FixNullInt before the comparison.
    ''' </summary>
    Public Function taskHasChild(ByVal taskID As Integer) As Boolean
        Dim cmdObject As New OleDb.OleDbCommand
        cmdObject.Connection = myDad.myOleConnection

        cmdObject.CommandText = "SELECT SUM(ICHILDSUCCESS+ICHILDFAILURE) FROM AGTASKADMIN WHERE SYSTASKADMIN = " & taskID

        If s3GBCode.FixNullInt(cmdObject.ExecuteScalar()) > 0 Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Validates the form, rewrites the selected task's row, then refreshes the grid and, when
    ''' links are involved, the flow chart.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click

        Dim bError As Boolean = False

        ' Read before the update runs, so it reflects the links as stored before this edit.
        Dim taskHasChildren As Boolean = taskHasChild(sysID)

        If txtTaskName.Text = "" Then
            s3GBCode.cMsgBoxOK("OK", "You haven't entered a name for the task", "Task Name Error", True, True)
            bError = True
        ElseIf checkTaskName(txtTaskName.Text) Then

            s3GBCode.cMsgBoxOK("OK", "There is already a task with that name", "Task Name Error", True, True)
            bError = True

        ElseIf txtTimeConstraint.Text = "" Then
            s3GBCode.cMsgBoxOK("OK", "You haven't entered a time constraint for the task", "Time Constraint Error", True, True)
            bError = True

        ElseIf (cbTaskAction.Text = "Send Email" And txtTaskReport.Text = "") Then
            s3GBCode.cMsgBoxOK("OK", "You haven't selected a report document to email with this task", "Task Description Error", True, True)
            bError = True

        ElseIf txtTaskDesc.Text = "" Then
            s3GBCode.cMsgBoxOK("OK", "You haven't entered a description for the task", "Task Description Error", True, True)
            bError = True

        ElseIf lsbRoles.SelectedValue = "" Then
            s3GBCode.cMsgBoxOK("OK", "You haven't selected a default role for this task", "Role Error", True, True)
            bError = True

        ElseIf (CheckEdit3.CheckState = CheckState.Checked And (memParSucc.Text <> "" Or memParFail.Text <> "" Or TextEdit8.Text <> "" Or TextEdit7.Text <> "")) Then
            s3GBCode.cMsgBoxOK("OK", "You can't disable this task as it has other tasks linked to it", "Task Disable Error", True, True)
            bError = True
            CheckEdit3.CheckState = CheckState.Unchecked

        End If



        If Not bError Then
            Cursor.Current = Cursors.WaitCursor

            Dim iSuccess As Integer = 0, iFSuc As Integer = 0, iFail As Integer = 0, iFFail As Integer = 0
            Dim sSqlTask As String
            Dim iRole As Integer

            'Check Child Tasks

            If TextEdit8.Text = "" Then
                iSuccess = 0
            Else

                iSuccess = getID("agTaskAdmin", "sTaskName", TextEdit8.Text, "sysTaskAdmin")
            End If

            'Check Failed Tasks

            If TextEdit7.Text = "" Then
                iFail = 0
            Else
                iFail = getID("agTaskAdmin", "sTaskName", TextEdit7.Text, "sysTaskAdmin")
            End If

            'Role
            iRole = getID("agJobRoles", "sJobRole", lsbRoles.SelectedValue, "sysJobRoles")

            ' The update text is built with CheckString applied to the free-text fields, and the
            ' boolean flags are written as their text form inside quotes.
            sSqlTask = "Update AGTASKADMIN SET STASKNAME = '" & s3GBCode.CheckString(txtTaskName.Text) _
                    & "', ITIMECONSTRAINT = '" & s3GBCode.CheckString(txtTimeConstraint.Text) & "', " _
                    & "SDESC = '" & s3GBCode.CheckString(txtTaskDesc.Text) & "', iRoleID = " & iRole & ", iChildSuccess = " & iSuccess & ", iChildFailure = " & iFail

            sSqlTask = sSqlTask & ", succInhAssignee = '" & CheckEdit1.Checked & "', failInhAssignee = '" & CheckEdit2.Checked & "', " _
            & "URL = '" & s3GBCode.CheckString(TextEdit5.Text) & "', " & "taskDisabled = '" & CheckEdit3.Checked & "', " _
            & "bEmail = '" & chEmail.Checked & "'"

            sSqlTask = sSqlTask & " WHERE(SYSTASKADMIN = " & sysID & ")"


            Dim cmdObject As New OleDb.OleDbCommand
            cmdObject.Connection = myDad.myOleConnection
            cmdObject.CommandText = sSqlTask
            Try
                cmdObject.ExecuteScalar()
                s3GBCode.audit(myDad.UserId, "AGTASKADMIN", "Update", sysID, myDad)
                HyperLinkEdit1.Text = TextEdit5.Text

                ' For Campaign tasks a second statement stores the action and the attached
                ' document. Both statements share one Try, so an error in either shows the same
                ' message.
                If lsbTaskType.SelectedValue = "Campaign" Then
                    sSqlTask = "Update AGTASKADMIN SET taskAction = '" & s3GBCode.CheckString(cbTaskAction.Text) _
                    & "', documentName = '" & Replace(docName, "'", "''") & "', sysDocID = " & docID & " WHERE SYSTASKADMIN = " & sysID
                End If
                cmdObject.CommandText = sSqlTask
                cmdObject.ExecuteScalar()

            Catch ex As Exception
                MsgBox("Error updating Task Admin table.", MsgBoxStyle.Critical, "Error")
            End Try

            lblMessage.Text = "You have updated the task: " & txtTaskName.Text
            lblMessage.Visible = True
            ' Refreshes the chart when links are set now or were set before. For example, removing
            ' a task's only link (57) gives a sum of 0 here, but taskHasChildren is True, so
            ' splitPage(True) still redraws the chart.
            If (iSuccess + iFSuc + iFail + iFFail) > 0 Then
                Call splitPage(True)
            Else
                If taskHasChildren Then
                    splitPage(True)
                Else
                    splitPage()
                End If
            End If

            Cursor.Current = Cursors.Arrow
        End If

    End Sub


End Class
