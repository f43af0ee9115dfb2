' Builds and runs the task-list query for whichever view the form is in, binds the result to
' grdTasks and handles row clicks on the grid. reLoadGrid reads the form's shared state (view,
' viewMonth, viewStaffID, taskID, userID) and the filter combos, composes SQL text, and leaves
' that text in findTaskSQL, findAlertSQL and getDistinctTasks. It then fills a DataSet through
' myDad.myOleConnection, hides key columns and, when nothing matches, writes an explanatory
' message and hides the detail panels. GridView1_Click works on the rows reLoadGrid bound: it
' flags campaign base tasks through getTaskType, records selectedRow, then calls displayTaskInfo
' and clicks SimpleButton4.
Imports System.Data.OleDb
Imports System.data.sqlclient
Imports BELLEROPHON.GlobalFunctions
Imports BELLEROPHON.s3GBCode
Partial Public Class frmViewTasks
    Inherits DevExpress.XtraEditors.XtraForm


    Public Sub reLoadGrid()

        Dim previousTaskCount As Integer = 0

        Dim dateSQL As String = ""
        Dim statusSQL As String = ""

        Dim i As Integer

        Dim bIncludeReturn As Boolean

        ' viewMonth 0, a blank month combo or "All Months" means no month filter. Otherwise only
        ' the month is compared, so viewMonth 3 adds " and month(completionDate) = 3", which
        ' matches March of any year.
        If viewMonth = 0 Or Me.cbMonthFilter.Text = "" Or Me.cbMonthFilter.Text = "All Months" Then
            dateSQL = ""
        Else
            dateSQL = " and month(completionDate) = " & CStr(viewMonth)
        End If


        ' The single-task view skips the status filter so the requested task shows whatever its
        ' status. Any status text other than Open, Closed or All, a blank combo included, falls
        ' back to Open.
        If view <> "task" Then
            Select Case Me.ComboBoxEdit3.Text
                Case "Open"
                    statusSQL = " and sStatus = 'Open' "
                Case "Closed"
                    statusSQL = " and sStatus = 'Closed' "
                Case "All"
                    statusSQL = ""
                Case Else
                    statusSQL = " and sStatus = 'Open' "
            End Select

        Else
            statusSQL = ""
        End If

        ' The base query below always compares sTaskType to cbTaskType's text, so the individual
        ' view defaults a blank combo to "Customer" rather than matching only tasks with an empty
        ' type.
        If view = "ind" Then
            If Me.cbTaskType.Text = "" Then Me.cbTaskType.Text = "Customer"

        End If

        ' An empty view string skips everything, leaving the grid and header as they were.
        If view.Length > 0 Then

            ' strSQL1 is run only in the Orders and POorders views, where it becomes the first
            ' half of a UNION. In every other view findTaskSQL comes from strSQL2 alone.
            Dim strSQL1, strSQL2 As String
            strSQL1 = ""
            strSQL2 = ""

            strSQL2 = ""
            ' Base query: the assignee and escalation staff joins and the task-admin join are
            ' inner, so a task needs both staff rows and an admin row. The customer join is left
            ' outer, so tasks without a customer still appear. The inner join to AGALERTS keeps
            ' only tasks that have an alert row and yields one grid row per matching alert.
            strSQL2 = "SELECT "
            strSQL2 = strSQL2 & "agTASKASSIGN.sysTaskAssign, agTASKASSIGN.iChildTask, agTASKASSIGN.iParentTask, sTaskName as [Task Name], agTASKADMIN.sTaskType as [Task Type], s3CUSTOMER.Name as Customer, iCustID, s3STAFF.ForeName + ' ' + s3STAFF.Surname as [Assigned To], sDesc as Description,"
            strSQL2 = strSQL2 & "rtrim(sStatus) as Status, s3STAFF_1.ForeName + ' ' + s3STAFF_1.SurName as Escalation, assignDate as [Start/Assign Date], completionDate as [Completion Date],"
            ' Fix Status compares CompletionDate with today's date as style-101 text, which
            ' converts back to midnight today. A task due today is therefore On Time, one due
            ' yesterday is Late, and a NULL date falls to the ELSE and counts as On Time.
            strSQL2 = strSQL2 & "agTASKASSIGN.sNotes as Notes, CASE WHEN CompletionDate >= convert(varchar,GETDATE(),101) "
            strSQL2 = strSQL2 & " THEN 'On Time' WHEN CompletionDate < convert(varchar,GETDATE(),101) THEN 'Late' ELSE 'On Time' END AS [Fix Status], agTASKADMIN.URL as URL, dRemindDate as [Remind Date] "
            strSQL2 = strSQL2 & " FROM         s3STAFF INNER JOIN"
            strSQL2 = strSQL2 & " agTASKASSIGN INNER JOIN"
            strSQL2 = strSQL2 & " agTASKADMIN ON agTASKASSIGN.sysTaskAdmin = agTASKADMIN.sysTaskAdmin ON s3STAFF.SYSID = agTASKASSIGN.sysStaffID INNER JOIN"
            strSQL2 = strSQL2 & " s3STAFF AS s3STAFF_1 ON agTASKASSIGN.iEscalationID = s3STAFF_1.SYSID LEFT OUTER JOIN"
            strSQL2 = strSQL2 & " s3CUSTOMER ON agTASKASSIGN.iCustID = s3CUSTOMER.SYSID INNER JOIN "
            ' Single quotes in the task type are doubled so a type containing an apostrophe stays
            ' inside the quoted literal.
            strSQL2 = strSQL2 & " AGALERTS ON AGTASKASSIGN.SYSTASKASSIGN = AGALERTS.SYSTASKASSIGN WHERE STASKTYPE = '" & Replace(cbTaskType.Text, "'", "''") & "'"

            ' Status and month fragments each begin with " and", so they extend the WHERE clause.
            ' They are appended before any view-specific clause.
            strSQL2 = strSQL2 & statusSQL & dateSQL

            ' The all view adds no restriction beyond type, status and month. The alert query
            ' joins each alert to its staff member's department.
            If view = "all" Then  'Viewing ALL assigned tasks
                TextEdit1.Text = "Viewing all assigned tasks."
                findAlertSQL = "select * from agalerts a, s3staff s, s3staffdepartments sd where a.sysstaffid = s.sysid and s.department = sd.sysid"

            ElseIf view = "task" Then
                ' The task view narrows the result to the one assignment id held in taskID.
                strSQL2 = strSQL2 & " and agTASKASSIGN.sysTaskAssign = " & CStr(taskID)
                strSQL1 = strSQL1 & " and agTASKASSIGN.sysTaskAssign = " & CStr(taskID)
                TextEdit1.Text = "Viewing task " & taskID
                findAlertSQL = "select * from agalerts a, s3staff s, s3staffdepartments sd where a.sysstaffid = s.sysid and s.department = sd.sysid and sysTaskAssign = " & taskID

            ElseIf view = "cust" Then 'Viewing all tasks that have been assigned to a customer
                ' The customer view hides the assignee/escalation selector. It reads the customer
                ' row only to build userName as account number plus name. If no row matches,
                ' userName keeps its previous value.
                Me.LabelControl21.Visible = False
                Me.ComboBoxEdit4.Visible = False
                Dim rscustomer As New ADODB.Recordset
                rscustomer.ActiveConnection = myDad.myConnection
                rscustomer.Open("Select * from s3Customer where sysID = " & userID)

                If Not rscustomer.EOF Then
                    rscustomer.MoveFirst()
                    userName = rscustomer.Fields("accountno").Value & " " & rscustomer.Fields("name").Value
                End If
                rscustomer.Close()

                strSQL2 = strSQL2 & " And iCustID = " & CStr(userID)

            ElseIf view = "ind" Then 'Viewing all tasks assigned to an individual staff member

                ' ComboBoxEdit4 picks which staff role viewStaffID must hold: Assignee,
                ' Escalation, or either for any other text. Each branch also requires a non-null
                ' iCustID of 0 or more, so tasks with no customer id are excluded from this view.
                If Me.ComboBoxEdit4.Text = "Assignee" Then

                    strSQL2 = strSQL2 & " and agTASKASSIGN.sysStaffID = " & CStr(viewStaffID) & " and iCustID is Not NULL and iCustID >= 0"
                    strSQL1 = strSQL1 & " and agTASKASSIGN.sysStaffID = " & CStr(viewStaffID) & " and iCustID is Not NULL and iCustID >= 0"

                ElseIf Me.ComboBoxEdit4.Text = "Escalation" Then

                    strSQL2 = strSQL2 & " and iEscalationID = " & CStr(viewStaffID) & " and iCustID is Not NULL and iCustID >= 0"
                    strSQL1 = strSQL1 & " and iEscalationID = " & CStr(viewStaffID) & " and iCustID is Not NULL and iCustID >= 0"

                Else

                    strSQL2 = strSQL2 & " and (agTASKASSIGN.sysStaffID = " & CStr(viewStaffID) & " or iEscalationID = " & CStr(viewStaffID) & ") and iCustID is Not NULL and iCustID >= 0"
                    strSQL1 = strSQL1 & " and (agTASKASSIGN.sysStaffID = " & CStr(viewStaffID) & " or iEscalationID = " & CStr(viewStaffID) & ") and iCustID is Not NULL and iCustID >= 0"

                End If
                ' The header shows the staff member's name, fetched through lookupID and
                ' uppercased. The alert and distinct-task-name queries use the same
                ' assignee-or-escalation rule whatever ComboBoxEdit4 says.
                TextEdit1.Text = "Viewing the tasks that are assigned to " & lookupID("s3staff", "sysid", CStr(viewStaffID), "forename + ' ' + surname", "").ToString.ToUpper
                findAlertSQL = "select * from agalerts a, s3staff s, s3staffdepartments sd, agtaskassign ta where a.sysstaffid = s.sysid and s.department = sd.sysid and ta.sysTaskAssign = a.sysTaskAssign and (ta.sysStaffID = " & CStr(viewStaffID) & " or ta.iescalationid = " & CStr(viewStaffID) & ")"
                getDistinctTasks = "select distinct(staskname) from agtaskassign, agtaskadmin where agtaskassign.systaskadmin = agtaskadmin.systaskadmin and (sysStaffID = " & CStr(viewStaffID) & " or iEscalationID = " & CStr(viewStaffID) & ")"

            ElseIf view = "Orders" Then 'Viewing all tasks related to orders (and customers) for all staff

                ' Order views build their own queries, so the task-type combo is hidden. The
                ' status, month and type fragments built above do not apply here.
                Me.cbTaskType.Visible = False
                Me.LabelControl23.Visible = False


                ' Order query: agAlerts is listed with a comma and tied to the task in the WHERE
                ' clause. The customer side is a right outer join, so tasks without a customer are
                ' kept. The inner join to s3ORDERS limits rows to tasks linked to an order through
                ' iOrdID, and Fix Status is the constant 'Late'.
                strSQL1 = "SELECT     agTASKASSIGN.sysTaskAssign, agTASKASSIGN.iORDID,  s3STAFF_1.FORENAME + ' ' + s3STAFF_1.SURNAME as Escalation, agTASKADMIN.sDesc as Description, s3CUSTOMER.NAME, s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS [Assigned To], agTASKADMIN.sTaskName as [Task Name], " & Environment.NewLine
                strSQL1 &= " agTASKADMIN.sDesc, agTASKASSIGN.assignDate, agTASKASSIGN.iChildTask, agTASKASSIGN.iParentTask, 'Late' as [Fix Status], agTASKASSIGN.completionDate  as [Completion Date], agTASKASSIGN.sStatus as Status, agTASKASSIGN.sNotes as Notes, agTASKASSIGN.taskOnTime, agTASKADMIN.URL as URL, " & Environment.NewLine
                strSQL1 &= " s3ORDERS.ORDTYPE, dRemindDate as [Remind Date] " & Environment.NewLine
                strSQL1 &= " FROM         agAlerts, s3CUSTOMER RIGHT OUTER JOIN" & Environment.NewLine
                strSQL1 &= " s3STAFF AS s3STAFF_1 INNER JOIN" & Environment.NewLine
                strSQL1 &= " agTASKASSIGN INNER JOIN" & Environment.NewLine
                strSQL1 &= "       s3STAFF ON agTASKASSIGN.sysStaffID = s3STAFF.SYSID INNER JOIN" & Environment.NewLine
                strSQL1 &= " s3ORDERS ON agTASKASSIGN.iOrdID = s3ORDERS.SYSID ON s3STAFF_1.SYSID = agTASKASSIGN.iEscalationID INNER JOIN" & Environment.NewLine
                strSQL1 &= " agTASKADMIN ON agTASKASSIGN.sysTaskAdmin = agTASKADMIN.sysTaskAdmin ON s3CUSTOMER.SYSID = agTASKASSIGN.iCustID WHERE " & Environment.NewLine
                strSQL1 &= " agAlerts.sysTaskAssign = agTaskAssign.sysTaskAssign"

                strSQL2 = "SELECT     agTASKASSIGN.sysTaskAssign, agTASKASSIGN.iORDID,  s3STAFF_1.FORENAME + ' ' + s3STAFF_1.SURNAME as Escalation, agTASKADMIN.sDesc as Description, s3CUSTOMER.NAME, s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS [Assigned To], agTASKADMIN.sTaskName as [Task Name], " & Environment.NewLine
                strSQL2 &= " agTASKADMIN.sDesc, agTASKASSIGN.assignDate, agTASKASSIGN.iChildTask, agTASKASSIGN.iParentTask, 'Late' as [Fix Status], agTASKASSIGN.completionDate  as [Completion Date], agTASKASSIGN.sStatus as Status, agTASKASSIGN.sNotes as Notes, agTASKASSIGN.taskOnTime, agTASKADMIN.URL as URL, " & Environment.NewLine
                strSQL2 &= " s3ORDERS.ORDTYPE, dRemindDate as [Remind Date] " & Environment.NewLine
                strSQL2 &= " FROM         agAlerts, s3CUSTOMER RIGHT OUTER JOIN" & Environment.NewLine
                strSQL2 &= " s3STAFF AS s3STAFF_1 INNER JOIN" & Environment.NewLine
                strSQL2 &= " agTASKASSIGN INNER JOIN" & Environment.NewLine
                strSQL2 &= "       s3STAFF ON agTASKASSIGN.sysStaffID = s3STAFF.SYSID INNER JOIN" & Environment.NewLine
                strSQL2 &= " s3ORDERS ON agTASKASSIGN.iOrdID = s3ORDERS.SYSID ON s3STAFF_1.SYSID = agTASKASSIGN.iEscalationID INNER JOIN" & Environment.NewLine
                strSQL2 &= " agTASKADMIN ON agTASKASSIGN.sysTaskAdmin = agTASKADMIN.sysTaskAdmin ON s3CUSTOMER.SYSID = agTASKASSIGN.iCustID WHERE " & Environment.NewLine
                strSQL2 &= " agAlerts.sysTaskAssign = agTaskAssign.sysTaskAssign"

            ElseIf view = "POorders" Then
                Me.cbTaskType.Visible = False
                Me.LabelControl23.Visible = False

                ' This half selects overdue purchase-order tasks: completion before the current
                ' moment and different from the assign date. Those rows are labelled 'Late'. A
                ' task assigned last week and due yesterday lands here.
                strSQL1 = "SELECT     agTASKASSIGN.sysTaskAssign, agTASKADMIN.sTaskName as [Task Name], agTASKADMIN.sDesc as Description, agTASKASSIGN.iChildTask, agTASKASSIGN.iParentTask, s3SUPPLIERS.sCOMPANYNAME as Supplier, " & Environment.NewLine
                strSQL1 &= " s3POMAIN.pPONO as [PO Number], agTASKASSIGN.completionDate as [Completion Date], agTASKASSIGN.sStatus as Status, agTASKASSIGN.sNotes as Notes, " & Environment.NewLine
                strSQL1 &= " agTASKASSIGN.taskOnTime as [Task on Time], s3STAFF_1.FORENAME + ' ' + s3STAFF_1.SURNAME as Escalation, 'Late' as [Fix Status], agTASKADMIN.URL as URL," & Environment.NewLine
                strSQL1 &= " agTASKASSIGN.assignDate as [Assign Date], agTASKASSIGN.completionDate as [Completion Date]," & Environment.NewLine
                strSQL1 &= " s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME as [Assigned To], dRemindDate as [Remind Date] " & Environment.NewLine
                strSQL1 &= " FROM         agAlerts, s3STAFF INNER JOIN" & Environment.NewLine
                strSQL1 &= " agTASKASSIGN INNER JOIN" & Environment.NewLine
                strSQL1 &= " s3POMAIN ON agTASKASSIGN.iPOID = s3POMAIN.pPONO INNER JOIN" & Environment.NewLine
                strSQL1 &= " s3SUPPLIERS ON s3POMAIN.pSUPPNAME = s3SUPPLIERS.SYSID INNER JOIN" & Environment.NewLine
                strSQL1 &= " agTASKADMIN ON agTASKASSIGN.sysTaskAdmin = agTASKADMIN.sysTaskAdmin ON s3STAFF.SYSID = agTASKASSIGN.sysStaffID INNER JOIN" & Environment.NewLine
                strSQL1 &= " s3STAFF AS s3STAFF_1 ON agTASKASSIGN.iEscalationID = s3STAFF_1.SYSID" & Environment.NewLine
                strSQL1 &= " WHERE" & Environment.NewLine
                strSQL1 &= " CompletionDate < getDate() AND assignDate <> completionDate and pPONO > 0 and pPONO is not NULL AND " & Environment.NewLine
                strSQL1 &= " agAlerts.sysTaskAssign = agTaskAssign.sysTaskAssign"

                ' This half selects the opposite case: completion still in the future, or equal to
                ' the assign date. Those rows are labelled 'On Time'. Both halves require a
                ' positive, non-null PO number matched through iPOID.
                strSQL2 = "SELECT     agTASKASSIGN.sysTaskAssign, agTASKADMIN.sTaskName as [Task Name], agTASKADMIN.sDesc as Description, agTASKASSIGN.iChildTask, agTASKASSIGN.iParentTask, s3SUPPLIERS.sCOMPANYNAME as Supplier, " & Environment.NewLine
                strSQL2 &= " s3POMAIN.pPONO as [PO Number], agTASKASSIGN.completionDate as [Completion Date], agTASKASSIGN.sStatus as Status, agTASKASSIGN.sNotes as Notes, " & Environment.NewLine
                strSQL2 &= " agTASKASSIGN.taskOnTime as [Task on Time], s3STAFF_1.FORENAME + ' ' + s3STAFF_1.SURNAME as Escalation, 'On Time' as [Fix Status], agTASKADMIN.URL as URL," & Environment.NewLine
                strSQL2 &= " agTASKASSIGN.assignDate as [Assign Date], agTASKASSIGN.completionDate as [Completion Date]," & Environment.NewLine
                strSQL2 &= " s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME as [Assigned To], dRemindDate as [Remind Date] " & Environment.NewLine
                strSQL2 &= " FROM         agAlerts, s3STAFF INNER JOIN" & Environment.NewLine
                strSQL2 &= " agTASKASSIGN INNER JOIN" & Environment.NewLine
                strSQL2 &= " s3POMAIN ON agTASKASSIGN.iPOID = s3POMAIN.pPONO INNER JOIN" & Environment.NewLine
                strSQL2 &= " s3SUPPLIERS ON s3POMAIN.pSUPPNAME = s3SUPPLIERS.SYSID INNER JOIN" & Environment.NewLine
                strSQL2 &= " agTASKADMIN ON agTASKASSIGN.sysTaskAdmin = agTASKADMIN.sysTaskAdmin ON s3STAFF.SYSID = agTASKASSIGN.sysStaffID INNER JOIN" & Environment.NewLine
                strSQL2 &= " s3STAFF AS s3STAFF_1 ON agTASKASSIGN.iEscalationID = s3STAFF_1.SYSID" & Environment.NewLine
                strSQL2 &= " WHERE" & Environment.NewLine
                strSQL2 &= " (CompletionDate > getDate() OR assignDate = completionDate) and pPONO > 0 and pPONO is not NULL and " & Environment.NewLine
                strSQL2 &= " agAlerts.sysTaskAssign = agTaskAssign.sysTaskAssign"

                ' The same staff restriction goes onto both halves so the two sides of the UNION
                ' cover the same people. Any text other than Assignee or Escalation means either
                ' role.
                If Me.ComboBoxEdit4.Text = "Assignee" Then
                    strSQL2 &= " and agtaskassign.sysStaffID = " & CStr(viewStaffID)
                    strSQL1 &= " and agtaskassign.sysStaffID = " & CStr(viewStaffID)
                ElseIf Me.ComboBoxEdit4.Text = "Escalation" Then
                    strSQL2 &= " and iEscalationID = " & CStr(viewStaffID)
                    strSQL1 &= " and iEscalationID = " & CStr(viewStaffID)
                Else 'BOTH
                    strSQL2 &= " and (agtaskassign.sysStaffID = " & CStr(viewStaffID) & " or iEscalationID = " & CStr(viewStaffID) & ")"
                    strSQL1 &= " and (agtaskassign.sysStaffID = " & CStr(viewStaffID) & " or iEscalationID = " & CStr(viewStaffID) & ")"
                End If

            End If


            ' UNION needs both halves to return the same number of columns in the same order,
            ' which the paired SELECT lists above keep. It also drops duplicate rows.
            If view = "Orders" Or view = "POorders" Then
                findTaskSQL = strSQL1 & " UNION " & Environment.NewLine & strSQL2
            Else
                findTaskSQL = strSQL2
            End If

            Dim ds As New DataSet
            Dim bFound As Boolean = False

            Dim rowcount As Integer = 0
            Dim dataBindIndex As Integer = 0


            Dim da As OleDbDataAdapter
            ' Fill opens myOleConnection if it is closed and loads the rows into a table named
            ' "Tasks", which the grid is then bound to.
            da = New OleDbDataAdapter(findTaskSQL, myDad.myOleConnection)
            da.Fill(ds, "Tasks")
            Me.grdTasks.DataSource = ds.Tables("Tasks")


            ' The "Assigned To" column is shown, at position 3, only in the customer view or when
            ' filtering by escalation. Otherwise the viewer is the assignee, so it is hidden.
            ' Every view's query selects this column, so the lookup by name finds it.
            If Not view = "cust" And ComboBoxEdit4.Text <> "Escalation" Then
                Me.GridView1.Columns("Assigned To").Visible = False
            Else
                Me.GridView1.Columns("Assigned To").Visible = True
                Me.GridView1.Columns("Assigned To").VisibleIndex = 3
            End If

            Me.grdTasks.Visible = True

            ' Key and link columns are hidden but stay in the bound rows, so GetDataRow in the
            ' click handler can still read sysTaskAssign.
            GridView1.Columns("sysTaskAssign").Visible = False
            GridView1.Columns("iChildTask").Visible = False
            GridView1.Columns("iParentTask").Visible = False

            GridView1.Columns("URL").Visible = False
            ' The Orders and POorders queries do not select iCustID, so this column is only
            ' touched in views whose base query includes it.
            If Not view = "POorders" And Not view = "Orders" Then
                GridView1.Columns("iCustID").Visible = False
            End If
            If ds.Tables("Tasks").Rows.Count > 0 Then
                If previousTaskCount = ds.Tables("Tasks").Rows.Count Then
                    displayTaskInfo()
                End If

                previousTaskCount = ds.Tables("Tasks").Rows.Count

                'we simply want to reload the grid with a new data set!

            Else
                ' No rows: the message reports the status combo's text, or OPEN when it is blank.
                Dim badStatus As String

                badStatus = Me.ComboBoxEdit3.Text
                If badStatus = "" Then badStatus = "OPEN"


                Dim badMonth As String = ""

                ' Month combo index 0 is taken as "All Months". That sets viewMonth to 999, which
                ' no Case below matches, so badMonth stays "All Months". The 999 stays in
                ' viewMonth after this call. Any other selection with viewMonth still 0 uses the
                ' current month, so an empty January view reports JANUARY.
                If Me.cbMonthFilter.SelectedIndex = 0 Then
                    badMonth = "All Months"
                    viewMonth = 999
                Else
                    If viewMonth = 0 Then
                        viewMonth = Now.Month
                    End If

                End If

                ' Maps 1 to 12 to month names. Any other value leaves badMonth as set above.
                Select Case viewMonth
                    Case 1
                        badMonth = "January"
                    Case 2
                        badMonth = "February"
                    Case 3
                        badMonth = "March"
                    Case 4
                        badMonth = "April"
                    Case 5
                        badMonth = "May"
                    Case 6
                        badMonth = "June"
                    Case 7
                        badMonth = "July"
                    Case 8
                        badMonth = "August"
                    Case 9
                        badMonth = "September"
                    Case 10
                        badMonth = "October"
                    Case 11
                        badMonth = "November"
                    Case 12
                        badMonth = "December"
                End Select

                ' If viewMonth is outside 1 to 12 and the first month entry is not selected,
                ' badMonth stays empty and the header text is left unchanged.
                If Not badMonth = "" Then TextEdit1.Text = "There are no " & badStatus.ToUpper & " tasks assigned for " & badMonth.ToUpper & "."

                ' With no task to show, the edit panel, description panel and child-task grid are
                ' hidden, so details from an earlier selection do not remain on screen.
                Me.pnlEditTask.Visible = False
                Me.pnlDesc.Visible = False
                Me.grdChildTasks.Visible = False
            End If
        End If

    End Sub


    ''' <summary>
    ''' Looks up the task type for an id that may be either an admin task id or an assignment id,
    ''' because the WHERE accepts a match on either column. ExecuteScalar returns the first row's
    ''' STASKTYPE, so if the id matches both an admin task and an assignment, whichever row comes
    ''' first wins. The command is never opened here, so myOleConnection must already be open.
    ''' </summary>
    Function getTaskType(ByVal taskID As Integer) As String
        Dim SQL As New OleDbCommand
        SQL.Connection = myDad.myOleConnection
        SQL.CommandText = "SELECT STASKTYPE FROM AGTASKADMIN, AGTASKASSIGN WHERE AGTASKASSIGN.SYSTASKADMIN = AGTASKADMIN.SYSTASKADMIN AND (AGTASKASSIGN.SYSTASKADMIN = " & taskID & " OR AGTASKASSIGN.SYSTASKASSIGN = " & taskID & ")"
        Return FixNull(SQL.ExecuteScalar)

    End Function

    Private Sub GridView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView1.Click

        ' Runs only when the grid has rows and the focused handle is non-negative. Negative
        ' handles mean no data row is focused.
        If GridView1.RowCount > 0 And GridView1.FocusedRowHandle > -1 Then

            'used to see if this is a campaign base task: if so, then cant be edited

            Dim curDR As DataRow

            curDR = Me.GridView1.GetDataRow(Me.GridView1.FocusedRowHandle)

            ' A row counts as a campaign base task only when campaign tasks exist, its Customer
            ' column is empty and its trimmed task type is "Campaign". Each click resets
            ' bCampBaseTask, so the flag always describes the row just clicked.
            If bCampTasksExist Then
                If FixNull(curDR.Item("Customer")) = "" And Trim(getTaskType(CInt(curDR.Item("sysTaskAssign")))) = "Campaign" Then
                    bCampBaseTask = True
                Else
                    bCampBaseTask = False
                End If
            Else
                bCampBaseTask = False
            End If

            ' selectedRow is recorded before displayTaskInfo runs so that method works on the
            ' clicked row. PerformClick then raises SimpleButton4's Click handler as though the
            ' user had pressed it.
            selectedRow = GridView1.FocusedRowHandle

            displayTaskInfo()
            Me.SimpleButton4.PerformClick()
        End If

    End Sub


End Class
