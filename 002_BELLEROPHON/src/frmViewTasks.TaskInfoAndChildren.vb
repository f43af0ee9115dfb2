' For the selected task row, displayTaskInfo copies its columns into form-level state (customer,
' status, task id, assignee, order numbers). It then sets which buttons and editors are shown
' based on the view mode and status, fills the assignee and escalation pickers with staff, and may
' load linked tasks through taskChildren. It ends by calling nextCustomer, which lays out the
' panels and restores the grid focus to selectedRow. GridView1_RowStyle colours and selects grid
' rows from their display text. The remaining handlers copy dates into state, show help, or add
' days to a date.
Option Strict Off
Option Explicit On

Imports ADODB
Imports DevExpress.XtraEditors.Controls
Imports System.Data.OleDb
Partial Public Class frmViewTasks
    Inherits DevExpress.XtraEditors.XtraForm


    Public Sub displayTaskInfo()
        If GridView1.FocusedRowHandle >= 0 Then
            grdChildTasks.Visible = False
            ' The row read is the one at selectedRow; the guard above only checks that some row
            ' has focus.
            Dim rowV As DataRow = Me.GridView1.GetDataRow(selectedRow)
            Dim infoText As String
            compDate = FixNull(rowV("Completion Date"))
            status = RTrim(rowV("Status").ToString)
            ' Only the cust and ind views take a customer id, and only when the Customer cell is
            ' non-empty; every other case resets customerID to 0 and hides SimpleButton5.
            If view = "cust" Or view = "ind" Then
                If FixNull(rowV("Customer")) <> "" Then
                    customerID = CInt(rowV("iCustID"))
                    Me.SimpleButton5.Visible = True
                Else
                    customerID = 0
                    Me.SimpleButton5.Visible = False
                End If
            Else
                customerID = 0
                Me.SimpleButton5.Visible = False
            End If

            ' Open tasks get editable pickers and a date editor seeded from Remind Date; the
            ' status list is rebuilt to hold just the current status, which is then selected.
            If status = "Open" Then
                dtCompDate.Visible = True
                lblCompletionDate.Visible = True
                Me.LabelControl11.Visible = True
                Me.SimpleButton1.Visible = True
                Me.SimpleButton2.Visible = True
                Me.SimpleButton8.Visible = True
                cbTaskAss.Enabled = True
                cbTaskEsc.Enabled = True
                Me.dtCompDate.DateTime = FixNull(rowV("Remind Date"))
                Me.dtCompDate.Visible = True
                Me.lblCompletionDate.Visible = True
                lsbStatus.Items.Clear()
                lsbStatus.Items.Add(status)
                Dim index As Integer = lsbStatus.Items.IndexOf(status)
                lsbStatus.SetSelected(index, True)
            Else
                'For Completed tasks, don't allow to change status or view completion date
                dtCompDate.Visible = False
                lblCompletionDate.Visible = False
                ' Any status other than Open lands here, so the list still shows the status but
                ' nothing in it is selected.
                lsbStatus.Items.Clear()
                lsbStatus.Items.Add(status)
                cbTaskAss.Enabled = False
                cbTaskEsc.Enabled = False
            End If

            'Next, dealing with Tasks that have an order assigned to them, gets the order number and displays the View PO Form button.
            If view = "POorders" Then
                ' Each order view shows its own button only when its id column has a value; any
                ' other view hides both.
                If FixNull(rowV("PO Number")) <> "" Then
                    SimpleButton7.Visible = True
                    POrderNum = rowV("PO Number")
                Else
                    SimpleButton7.Visible = False
                End If
            ElseIf view = "Orders" Then
                If FixNull(rowV("iOrdID")) <> "" Then
                    SimpleButton6.Visible = True
                    OrderNum = rowV("iOrdID")
                Else
                    SimpleButton6.Visible = False
                End If
            Else
                SimpleButton6.Visible = False
                SimpleButton7.Visible = False
            End If


            ' CInt throws if sysTaskAssign is empty, so every row shown here needs an assignment
            ' id.
            taskID = CInt(rowV("sysTaskAssign").ToString)
            assignedTo = CStr(rowV("Assigned To"))
            pnlDesc.Visible = True
            ' The buttons follow Closed, not Open, so a status that is neither keeps these buttons
            ' visible while its pickers stay disabled.
            If status = "Closed" Then
                LabelControl11.Visible = False
                SimpleButton1.Visible = False
                SimpleButton8.Visible = False
                SimpleButton2.Visible = False
            Else
                LabelControl11.Visible = True
                SimpleButton1.Visible = True
                SimpleButton2.Visible = True
                SimpleButton8.Visible = True
            End If
            txtTaskName.Text = rowV("Task Name").ToString
            txtTaskNotes.Text = rowV("Notes").ToString
            cbTaskEsc.Text = rowV("Escalation").ToString
            cbTaskAss.Text = assignedTo
            taskStatus = rowV("Status").ToString
            TextEdit6.Text = rowV("Description").ToString
            HyperLinkEdit1.Text = FixNull(rowV("URL").ToString)
            infoText = "Viewing the task " & txtTaskName.Text.ToUpper _
                    & " that is assigned to " & assignedTo.ToUpper

            If view = "cust" Then
                infoText = infoText & " for the customer " & userName
            End If

            Dim strSQL As String
            ' Only enabled users with a staff record and a non-zero user id are listed, ordered by
            ' surname then forename; both pickers get identical "forename surname" entries.
            strSQL = "select forename, surname from s3user, s3staff where s3user.enabled = 1 and s3staff.userid = s3user.sysid and (userid is not null and userid <> 0)"
            strSQL &= " order by surname, forename"
            Dim rs1 As Recordset
            rs1 = New Recordset
            rs1.ActiveConnection = myDad.myConnection
            rs1.Open(strSQL)

            ' With no rows the old picker items are kept rather than cleared.
            If Not rs1.EOF Then
                Me.cbTaskEsc.Properties.Items.Clear()
                Me.cbTaskAss.Properties.Items.Clear()
                rs1.MoveFirst()
                While Not rs1.EOF
                    Me.cbTaskEsc.Properties.Items.Add(rs1("forename").Value & " " & rs1("surname").value)
                    Me.cbTaskAss.Properties.Items.Add(rs1("forename").Value & " " & rs1("surname").value)
                    rs1.MoveNext()
                End While
            End If
            rs1.Close()

            ' An empty iChildTask and a value of zero or less both skip the child lookup.
            If rowV("iChildTask").ToString.Length > 0 Then
                If CInt(rowV("iChildTask")) > 0 Then
                    ' myCRMExtType is loaded here, before the check, so the current value is used.
                    myCRMExtType = GetText("sVAL", "s3ZCONST", "NAME='CRMEXTTYPE'", myDad)
                    ' InStr does a case-insensitive substring test, so a user whose department
                    ' text appears in the CRMEXTTYPE constant never sees the child grid.
                    If InStr(myCRMExtType, myDad.UserDept, CompareMethod.Text) > 0 Then
                        pnlDesc.Visible = True
                        Me.grdChildTasks.Visible = False
                    Else
                        Me.grdChildTasks.Visible = True
                        taskChildren(CInt(rowV("iChildTask")))
                        infoText &= ". This task has the above child task assigned to it."
                    End If
                End If
            End If
            Me.TextEdit1.Text = infoText
            Call nextCustomer()

        End If

    End Sub
    ''' <summary>
    ''' The two layouts share one form: "Next" gives the description panel the whole form, anything
    ''' else stacks the edit panels under the task grid.
    ''' </summary>
    Public Sub nextCustomer()
        If userType = "Next" Then
            LabelControl11.Text = ""
            pnlDesc.Visible = True
            pnlEditTask.Visible = False

            pnlDesc.Dock = DockStyle.Fill
            ' The description box is stretched to fill the panel; for example a 400 high panel,
            ' 100 high notes, a top of 50 and a 20 high label give 400 - 100 - 50 - 15 - 20 = 215.
            TextEdit6.Height = pnlDesc.Height - txtTaskNotes.Height - _
                TextEdit6.Location.Y - 15 - LabelControl22.Height
            ' The label sits directly under the resized box, and the hyperlink is placed at x 65
            ' on the same row.
            LabelControl22.Location = New Point(TextEdit6.Location.X, _
                TextEdit6.Location.Y + TextEdit6.Height)
            HyperLinkEdit1.Location = New Point(65, LabelControl22.Location.Y)
            pnlDesc.BringToFront()
        Else
            ' A department match switches userType to "Next" and recurses once; the recursion ends
            ' because the first branch is then taken, and later calls skip this lookup.
            myCRMExtType = GetText("sVAL", "s3ZCONST", "NAME='CRMEXTTYPE'", myDad)
            If InStr(myCRMExtType, myDad.UserDept, CompareMethod.Text) > 0 Then
                userType = "Next"
                Call nextCustomer()
            Else
                pnlEditTask.Visible = True
                pnlEditTask.Dock = DockStyle.Bottom
                pnlDesc.Dock = DockStyle.Bottom
                PanelControl2.Dock = DockStyle.Bottom
                grdTasks.Dock = DockStyle.Fill
                ' WinForms docks controls from the back of the z-order forward, so grdTasks,
                ' brought to front last, takes the Fill space left by the bottom-docked panels.
                pnlDesc.BringToFront()
                pnlEditTask.BringToFront()
                PanelControl2.BringToFront()
                grdTasks.BringToFront()
            End If
        End If
        ' Layout changes can move focus, so the grid is refocused on the stored row.
        Me.GridView1.FocusedRowHandle = selectedRow

    End Sub


    'Colour the row by its status and completion date
    Private Sub GridView1_RowStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridView1.RowStyle
        ' All checks use cell display text, so they depend on how each column is formatted.
        Dim styleView As DevExpress.XtraGrid.Views.Grid.GridView = _
            CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If e.RowHandle >= 0 Then
            Dim fixStatus As String = FixNull(styleView.GetRowCellDisplayText(e.RowHandle, styleView.Columns("Fix Status")))
            Dim childTaskText As String = FixNull(styleView.GetRowCellDisplayText(e.RowHandle, _
                    (styleView.Columns("iChildTask"))))
            Dim completionText As String = FixNull(styleView.GetRowCellDisplayText(e.RowHandle, (styleView.Columns("Completion Date"))))
            ' A blank completion date becomes Date.MaxValue, which never matches today in the
            ' yellow test below.
            Dim assignedDate As Date = If(completionText = "", Date.MaxValue, CDate(completionText))
            Dim status As String = ""

            Dim childTask As Integer
            ' Open rows are added to the grid selection and all others removed; any error here is
            ' swallowed so styling continues.
            Try
                status = RTrim(styleView.GetRowCellDisplayText(e.RowHandle, (styleView.Columns("Status"))))
                If status = "Open" Then
                    Me.GridView1.SelectRow(e.RowHandle)
                Else
                    GridView1.UnselectRow(e.RowHandle)
                End If
            Catch ex As Exception
            End Try

            If childTaskText.Length > 0 Then
                childTask = CInt(childTaskText.ToString)
            Else
                childTask = 0
            End If

            ' Late wins over everything and gets a red-to-white gradient; only then is the
            ' due-soon test tried, then closed-on-time.
            If fixStatus = "Late" Then
                e.Appearance.BackColor = Color.Red
                e.Appearance.BackColor2 = Color.White
            ElseIf (Format(assignedDate.AddDays(-1), cnstDTBOUTFORMAT) = Format(Now(), cnstDTBOUTFORMAT)) Then
                e.Appearance.BackColor = Color.Yellow
            ElseIf (status = "Closed" And fixStatus = "On Time") Then
                e.Appearance.BackColor = Color.Green
                e.Appearance.BackColor2 = Color.White
            Else
                e.Appearance.BackColor = Color.White
            End If
        End If
    End Sub


    ''' <summary>
    ''' Both halves of the union select the same columns for the one assignment id and differ only
    ''' in whether iChildTask is set, giving Linked Task Yes or No; UNION also drops duplicate rows.
    ''' </summary>
    Sub taskChildren(ByVal taskID As Integer)
        'populate the child tasks grid with list
        Dim dsTask As New DataSet
        Dim oleTaskComm As New OleDbCommand
        oleTaskComm.Connection = myDad.myOleConnection
        Dim strSQLTask As String

        strSQLTask = "SELECT sTaskName as [Task Name], s.ForeName + ' ' + s.Surname as [Assigned To], s2.ForeName + ' ' + s2.Surname as [Escalation], sStatus as Status, sNotes as Notes, '' as taskOnTime, 'Yes' as [Linked Task]"
        strSQLTask &= " FROM agTaskAdmin, AGTASKASSIGN , s3Staff s, s3Staff s2 WHERE AGTASKASSIGN.sysTaskAdmin = agTaskAdmin.sysTaskAdmin and sysStaffID = s.SysID "
        strSQLTask &= " and iEscalationID = s2.SysID and iChildTask is Not Null and sysTaskAssign = " & CStr(taskID)
        strSQLTask &= " UNION "
        strSQLTask &= "SELECT sTaskName as [Task Name], s.ForeName + ' ' + s.Surname as [Assigned To], s2.ForeName + ' ' + s2.Surname as [Escalation], sStatus as Status, sNotes as Notes, '' as taskOnTime, 'No' as [Linked Task]"
        strSQLTask &= " FROM agTaskAdmin, AGTASKASSIGN , s3Staff s, s3Staff s2 WHERE AGTASKASSIGN.sysTaskAdmin = agTaskAdmin.sysTaskAdmin and sysStaffID = s.SysID "
        strSQLTask &= " and iEscalationID = s2.SysID and iChildTask is Null and sysTaskAssign = " & CStr(taskID)
        oleTaskComm.CommandText = strSQLTask
        Dim daDepts As OleDbDataAdapter = New OleDbDataAdapter(strSQLTask, myDad.myOleConnection)
        daDepts.Fill(dsTask, "ChildTasks")
        grdChildTasks.DataSource = dsTask.Tables("ChildTasks")
        ' childTaskID holds the id only when rows came back; with none it is 0, and the grid's
        ' visibility is left as the caller set it.
        If dsTask.Tables("ChildTasks").Rows.Count > 0 Then
            Me.grdChildTasks.Visible = True
            childTaskID = taskID
        Else
            childTaskID = 0
        End If


    End Sub

    Private Sub grdTasks_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdTasks.MouseHover
        ' With Option Strict Off, sender.text() is resolved late, at run time.
        ShowHelp("frmTasks", "grdTasks", myDad, sender.text(), Nothing)

    End Sub


    ''' <summary>
    ''' Although wired to the start date editor, this also copies the current completion date into
    ''' state and mirrors it into DateEdit1.
    ''' </summary>
    Private Sub dtTaskCompDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtTaskStartDate.ValueChanged

        taskStartDate = Me.dtTaskStartDate.Value

        taskCompDate = Me.dtCompDate.DateTime

        DateEdit1.DateTime = taskCompDate

    End Sub


    ''' <summary>
    ''' AddDays throws when the result falls outside the Date range; the message is then shown and
    ''' the function returns the default Date value.
    ''' </summary>
    Private Function CalcDaysToComp(ByVal dateSelected As Date, ByVal numberOfDays As Integer) As Date
        Try
            CalcDaysToComp = dateSelected.AddDays(numberOfDays)
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Calculating Days to Complete.", "Error", False, False)
        End Try
    End Function

    Private Sub grdTaskSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdTaskSearch.Click

    End Sub

End Class
