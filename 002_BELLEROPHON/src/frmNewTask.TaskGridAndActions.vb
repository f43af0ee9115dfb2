' Keeps the task list of the new-task form in step with agTaskAdmin and lets the user reorder and
' inspect tasks. The type combo and the three status check boxes rebuild the task list box and the
' grid through fillTaskGrid, reusing the type stored in taskType. The list box holds only task
' names, so the reorder, save and detail handlers look IDs up by name with getID. Saving the order
' runs only when searchStatus is "enabled", and it then reorders the flowchart. On load, a hover
' handler that opens context help is attached to nested controls.
Partial Public Class frmNewTask
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ' Stored so that later check box changes rebuild the list with the same type filter.
        taskType = ComboBoxEdit2.Text
        ' Single quotes are doubled so the type text stays inside the SQL literal, e.g. O'Neil
        ' becomes O''Neil.
        fillTaskGrid(" AND STASKTYPE = '" & Replace(taskType, "'", "''") & "'")
    End Sub

    Private Sub CheckEdit4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit4.CheckedChanged
        ' Unchecking the other boxes fires their own handlers. Moving from box 5 to box 4
        ' therefore reloads once from box 5's handler and again below.
        If CheckEdit4.Checked = True Then
            CheckEdit5.Checked = False
            CheckEdit6.Checked = False
        End If
        ' Runs whether the box was checked or unchecked, so clearing a box also refreshes the
        ' list.
        fillTaskGrid(" AND STASKTYPE = '" & Replace(taskType, "'", "''") & "'")
    End Sub

    Private Sub CheckEdit5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit5.CheckedChanged
        If CheckEdit5.Checked = True Then
            CheckEdit4.Checked = False
            CheckEdit6.Checked = False
        End If
        fillTaskGrid(" AND STASKTYPE = '" & Replace(taskType, "'", "''") & "'")
    End Sub

    ''' <summary>
    ''' The filter is appended to the WHERE clause as given, so callers must start it with " AND"
    ''' and escape it themselves.
    ''' </summary>
    Sub fillTaskGrid(Optional ByVal filter As String = "", Optional ByVal refFlowChart As Boolean = False)
        lbTasks.Items.Clear()
        grdTasks.DataSource = ""
        GridView1.Columns.Clear()
        ' Substring match on the name box. With an empty box, LIKE '%%' matches every non-null
        ' name.
        Dim strName As String = "Select sysTaskAdmin,  sTaskType as [Task Type], sTaskName as [Task Name] from agTaskAdmin where sTaskName like '%" & Replace(txtTaskEdit.Text, "'", "''") & "%' " & filter & " order by sTaskType, TaskOrder"
        ' Box 6 gives the same query as the default. Box 4 and box 5 add a test on taskDisabled,
        ' stored as the text 'False' or 'True'.
        If CheckEdit6.Checked = True Then
            strName = "Select sysTaskAdmin,  sTaskType as [Task Type], sTaskName as [Task Name] from agTaskAdmin where sTaskName like '%" & Replace(txtTaskEdit.Text, "'", "''") & "%' " & filter & " order by sTaskType, TaskOrder"
        ElseIf CheckEdit4.Checked = True Then
            strName = "Select sysTaskAdmin,  sTaskType as [Task Type], sTaskName as [Task Name] from agTaskAdmin where sTaskName like '%" & Replace(txtTaskEdit.Text, "'", "''") & "%' and taskDisabled = 'False' " & filter & " order by sTaskType, TaskOrder"
        ElseIf CheckEdit5.Checked = True Then
            strName = "Select sysTaskAdmin,  sTaskType as [Task Type], sTaskName as [Task Name] from agTaskAdmin where sTaskName like '%" & Replace(txtTaskEdit.Text, "'", "''") & "%' and taskDisabled = 'True' " & filter & " order by sTaskType, TaskOrder"
        End If
        ' The same query runs twice: through ADODB to fill the list box with names, and through
        ' OleDb to bind the grid.
        Dim objRecordset As New ADODB.Recordset


        With objRecordset
            .ActiveConnection = myDad.myConnection
            .Open(strName)
            If Not .EOF Then
                .MoveFirst()
                Do While Not .EOF
                    lbTasks.Items.Add(.Fields("Task Name").Value)
                    .MoveNext()
                Loop
            End If
            .Close()
        End With


        Dim ds As DataSet
        Dim da As OleDb.OleDbDataAdapter

        ds = New DataSet
        da = New OleDb.OleDbDataAdapter(strName, myDad.myOleConnection)

        da.Fill(ds, "Tasks")
        Me.grdTasks.DataSource = ds.Tables("Tasks")
        ' The ID column stays in the table for lookups but is hidden from the user. This is
        ' skipped when no rows came back.
        If ds.Tables("Tasks").Rows.Count > 0 Then
            Me.GridView1.Columns("sysTaskAdmin").Visible = False
        End If

        ' The flowchart is redrawn for the current type, with refFlowChart passed through
        ' unchanged.
        getFlowChart(taskType, refFlowChart)
    End Sub

    ''' <summary>
    ''' Moves the selected task up one place by removing it and reinserting it at index - 1.
    ''' </summary>
    Private Sub SimpleButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton11.Click
        Dim strTaskName As String = lbTasks.SelectedValue
        Dim intIndex As Integer = lbTasks.SelectedIndex
        Dim newIndex As Integer = intIndex - 1
        ' Nothing is selected when the index is -1.
        If intIndex < 0 Then Exit Sub
        Try
            lbTasks.Items.Remove(strTaskName)
            lbTasks.Items.Insert(newIndex, strTaskName)
            lbTasks.SelectedIndex = newIndex
        Catch oError As Exception
            ' For the top item the insert at -1 fails, and this puts the item back at index 0,
            ' still selected.
            lbTasks.Items.Insert(intIndex, strTaskName)
            lbTasks.SelectedIndex = intIndex
        End Try
    End Sub

    ''' <summary>
    ''' Moves the selected task down one place. When the insert fails, as can happen for the last
    ''' item, the catch restores it.
    ''' </summary>
    Private Sub SimpleButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton10.Click
        Dim strTaskName As String = lbTasks.SelectedValue
        Dim intIndex As Integer = lbTasks.SelectedIndex
        Dim newIndex As Integer = intIndex + 1
        If intIndex < 0 Then Exit Sub
        Try
            lbTasks.Items.Remove(strTaskName)
            lbTasks.Items.Insert(newIndex, strTaskName)
            lbTasks.SelectedIndex = newIndex
        Catch oError As Exception
            lbTasks.Items.Insert(intIndex, strTaskName)
            lbTasks.SelectedIndex = intIndex
        End Try
    End Sub

    Private Sub SimpleButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton12.Click
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        Dim strMessage As String = "To use save order function you should view enabled tasks. "
        strMessage = strMessage & "Clicking OK will filter the list to view only enabled tasks."
        ' Outside the enabled-only view, the user is prompted and box 4 is checked, which reloads
        ' the list. The user must click again to save.
        If searchStatus <> "enabled" Then
            cMsgBoxOK("OK", strMessage, "Enabled Tasks Only", True, True)
            CheckEdit5.Checked = False
            CheckEdit4.Checked = True
        Else
            Dim insCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand
            insCommand.Connection = myDad.myOleConnection
            Dim strSql As String = ""

            ' Builds one batch with an UPDATE per item, setting taskOrder to the 1-based list
            ' position. The third item gets taskOrder = 3. Each ID is fetched by name, one query
            ' per item.
            For i As Integer = 0 To lbTasks.Items.Count - 1
                Dim ID As Integer = getID("agTASKADMIN", "sTaskName", lbTasks.GetItemValue(i), "sysTaskAdmin")
                strSql = strSql & "UPDATE agTASKADMIN SET taskOrder = " & i + 1 & " WHERE sysTaskAdmin = " & ID & ";" & Environment.NewLine
            Next

            insCommand.CommandText = strSql
            Try
                ' The whole batch goes in one call. The flowchart is reordered only after it
                ' succeeds.
                insCommand.ExecuteNonQuery()
                reOrderFlowChart(taskType)
                Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Arrow
            Catch ex As Exception
                Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Arrow
                cMsgBoxOK("OK", "Error updating task order.", "Error", True, True)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads the clicked task, enables the two action buttons, then fills the four link boxes:
    ''' child success, child failure, and the parents pointing here on success or failure.
    ''' </summary>
    Private Sub lbTasks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbTasks.Click
        PanelControl2.Visible = True
        assignTaskID = getID("agTASKADMIN", "sTaskName", lbTasks.SelectedValue, "sysTaskAdmin")
        displayTask(assignTaskID)
        SimpleButton2.Enabled = True
        SimpleButton1.Enabled = True

        Dim strSql, strSql2 As String

        ' Self-join to get the name of the task that iChildSuccess points to. The LEFT join still
        ' returns a row when no child is set, with Expr1 null.
        strSql = "SELECT     agTASKADMIN.sTaskName, agTASKADMIN_1.sTaskName AS Expr1"
        strSql = strSql & " FROM         agTASKADMIN LEFT OUTER JOIN"
        strSql = strSql & " agTASKADMIN AS agTASKADMIN_1 ON agTASKADMIN.iChildSuccess = agTASKADMIN_1.sysTaskAdmin"
        strSql = strSql & " where agTASKADMIN.sysTaskAdmin = " & assignTaskID

        strSql2 = "SELECT     agTASKADMIN.sTaskName, agTASKADMIN_1.sTaskName AS Expr1"
        strSql2 = strSql2 & " FROM         agTASKADMIN LEFT OUTER JOIN"
        strSql2 = strSql2 & " agTASKADMIN AS agTASKADMIN_1 ON agTASKADMIN.iChildFailure = agTASKADMIN_1.sysTaskAdmin"
        strSql2 = strSql2 & " where agTASKADMIN.sysTaskAdmin = " & assignTaskID


        Dim objRecordset As New ADODB.Recordset
        With objRecordset
            .ActiveConnection = myDad.myConnection
            TextEdit1.Text = "" 'PARENT BLANK
            TextEdit2.Text = "" 'CHILD FAILURE BLANK
            TextEdit3.Text = "" 'CHILD SUCCESS BLANK
            TextEdit4.Text = "" 'PARENT FAILURE BLANK
            .Open(strSql)

            If Not .EOF Then
                .MoveFirst()

                ' TextEdit8 gets the bare child name or an empty string. "NOT SET" appears only
                ' when the task ID returns no row at all.
                If s3GBCode.FixNull(.Fields("Expr1").Value).Length > 0 Then
                    TextEdit8.Text = .Fields("Expr1").Value
                Else
                    TextEdit8.Text = ""
                End If

                TextEdit3.Text = "Child Success: " & .Fields("Expr1").Value
            Else
                TextEdit3.Text = "Child Success: NOT SET"
            End If

            .Close()
            .Open(strSql2)

            If Not .EOF Then
                .MoveFirst()

                If s3GBCode.FixNull(.Fields("Expr1").Value).Length > 0 Then
                    TextEdit7.Text = .Fields("Expr1").Value
                Else
                    TextEdit7.Text = ""
                End If

                TextEdit2.Text = "Child Failure: " & .Fields("Expr1").Value
            Else
                TextEdit2.Text = "Child Failure: NOT SET"
            End If

            .Close()
            TextEdit1.Text = "" 'PARENT BLANK
            ' Parents are tasks whose iChildSuccess points at this task. Their names are joined
            ' one per line, or "NONE" is shown.
            .Open("Select sTaskName from agTaskAdmin where iChildSuccess = " & assignTaskID)
            If Not .EOF Then
                .MoveFirst()
                Do While Not .EOF
                    TextEdit1.Text = TextEdit1.Text & .Fields("sTaskName").Value & Environment.NewLine
                    .MoveNext()
                Loop
            Else
                TextEdit1.Text = "NONE"
            End If

            .Close()
            TextEdit4.Text = "" 'PARENT FAILURE BLANK
            ' Same as above for tasks whose iChildFailure points here.
            .Open("Select sTaskName from agTaskAdmin where iChildFailure = " & assignTaskID)
            If Not .EOF Then
                .MoveFirst()
                Do While Not .EOF
                    TextEdit4.Text = TextEdit4.Text & .Fields("sTaskName").Value & Environment.NewLine
                    .MoveNext()
                Loop
            Else
                TextEdit4.Text = "NONE"
            End If
            .Close()


        End With


    End Sub

    ''' <summary>
    ''' Uses the hovered control's text as the help title. It falls back to "Help" when the
    ''' late-bound .text read fails or is empty.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        Dim HelpStr As String
        Try
            HelpStr = sender.text
        Catch
            HelpStr = "Help"
        End Try
        If HelpStr = "" Then HelpStr = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, HelpStr, Nothing)
    End Sub

    ''' <summary>
    ''' Recurses into children first, then attaches the handler to the container itself, so nested
    ''' panels and their contents all get hover help. Failures to attach are ignored.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim Cont As Control
        For Each Cont In ParentCont.Controls
            If Cont.Controls.Count > 0 Then
                ItterateControls(Cont)

            End If
            Try
                AddHandler Cont.MouseHover, AddressOf DoHelp

            Catch
            End Try
        Next

    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

    ''' <summary>
    ''' Unlike boxes 4 and 5, this handler does not reload. A refresh happens only if unchecking box
    ''' 4 or 5 fires their handlers, so checking box 6 with neither set leaves the list as it was.
    ''' </summary>
    Private Sub CheckEdit6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit6.CheckedChanged
        If CheckEdit6.Checked = True Then
            CheckEdit4.Checked = False
            CheckEdit5.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Also wired to Click, with the same body as the SelectedIndexChanged handler. Any action
    ''' other than "Send Email" hides the attachment controls and clears docID and docName, so no
    ''' earlier report stays attached.
    ''' </summary>
    Private Sub lbTaskAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTaskAction.Click
        If cbTaskAction.Text = "Send Email" Then
            btnAttachDoc.Visible = True
            txtTaskReport.Visible = True
        Else
            btnAttachDoc.Visible = False
            txtTaskReport.Visible = False
            docID = 0
            docName = ""
        End If
    End Sub

    Private Sub btnAttachDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttachDoc.Click
        Dim strSQL As String
        strSQL = "SELECT SYSREPORTS AS REPID, SFILENAME AS REPORT FROM AGREPORTS " & _
                 "ORDER BY SFILENAME"
        ' ShowLookupGrid returns the chosen REPID and writes the REPORT name into txtTaskReport.
        ' docName is then copied from that box.
        docID = ShowLookupGrid(myDad, strSQL, txtTaskReport, "REPORT", "REPID", True)
        docName = Me.txtTaskReport.Text
    End Sub

    Private Sub cbTaskAction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTaskAction.SelectedIndexChanged
        If cbTaskAction.Text = "Send Email" Then
            btnAttachDoc.Visible = True
            txtTaskReport.Visible = True
        Else
            btnAttachDoc.Visible = False
            txtTaskReport.Visible = False
            docID = 0
            docName = ""
        End If
    End Sub
End Class
