' Shows alert records in a grid and in a DevExpress scheduler, filtered by the view chosen by the
' caller. The public fields (myDad, view, taskID, custID) must be set before the form loads. On
' load, refreshAlerts turns the view into an SQL filter and calls displayAlerts, which builds the
' query and fills both controls from it. displayAlerts leaves the query's FROM/WHERE text in
' whereClause, and getTasks reuses it to list the distinct subjects. The combo boxes rerun
' displayAlerts with a changed status or subject filter, and clicking an appointment or a grid row
' leads to detail or CRM forms.
Imports ADODB
Imports System.Data.OleDb
Imports DevExpress.XtraScheduler

Public Class frmViewAlerts
    ''' <summary>
    ''' Parent main form: it supplies both database connections, the user's id, name and department,
    ''' and the tab control that CRM forms are added to.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Selects both the filter in refreshAlerts and the query branch in displayAlerts; "viewTasks"
    ''' also uses taskID, and "cust" uses custID.
    ''' </summary>
    Public view As String
    Public myAlertSQL As String = ""
    Public taskID As Integer = 0
    ''' <summary>
    ''' When nonzero and the view is not a task view, displayAlerts takes the branch that limits
    ''' alerts to this customer.
    ''' </summary>
    Public custID As Integer = 0
    ''' <summary>
    ''' Status filter fragment appended last to whereClause; getTasks strips it off again by its
    ''' length, so it must not change between displayAlerts and getTasks.
    ''' </summary>
    Dim open As String = ""
    ''' <summary>
    ''' Holds the FROM, join and filter text of the last query built by displayAlerts, ending with
    ''' open.
    ''' </summary>
    Dim whereClause As String
    ''' <summary>
    ''' Last clause passed to displayAlerts, so a status change can rerun the same filter.
    ''' </summary>
    Dim origClause As String
    ''' <summary>
    ''' Customer of the last clicked grid row; SimpleButton5 opens the CRM form on this customer.
    ''' </summary>
    Dim customerID As Integer = 0
    Dim iNumAlerts As Integer = 0

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Replaces the scheduler's built-in edit form with frmAlertPopup; the appointment's StatusId
    ''' carries the alert id set in displayAlerts. The timer is paused while the modal dialog is
    ''' open, and Handled stops the default form from showing.
    ''' </summary>
    Private Sub OnEditAppointmentFormShowing(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.AppointmentFormEventArgs) Handles SchedulerControl1.EditAppointmentFormShowing
        Timer1.Enabled = False
        Dim myForm As New frmAlertPopup
        myForm.myDad = myDad
        myForm.getDetails(e.Appointment.StatusId)
        myForm.ShowDialog()
        myForm.Dispose()
        Timer1.Enabled = True
        e.Handled = True
    End Sub


    ''' <summary>
    ''' Opens the CRM customer form as a tab in the parent's tab control. The first time it calls
    ''' frmInit; if the parent flag shows a CRM tab exists, that tab is selected and disposed first,
    ''' and the new form is started with custInfo instead.
    ''' </summary>
    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        Dim myForm As New frmCRM
        With myDad
            If .bCRMTaskAdmin = False Then
                Dim newTab As New DevExpress.XtraTab.XtraTabPage
                myForm.TopLevel = False 'Prevents it from taking over as a main window
                myForm.Dock = DockStyle.Fill
                myForm.Visible = True
                myForm.myDad = myDad
                myForm.myMum = myDad
                .bCRMTaskAdmin = True
                newTab.Controls.Add(myForm)
                newTab.Text = "CRM Customers"
                newTab.ImageIndex = 23
                .xtcMain.TabPages.Add(newTab)
                .xtcMain.SelectedTabPage = newTab
                myForm.custID = customerID
                myForm.frmInit()
            Else
                Call SelectNewTabPage(.xtcMain, "CRM Customers")
                .xtcMain.SelectedTabPage.Dispose()
                Dim newTab As New DevExpress.XtraTab.XtraTabPage
                myForm.TopLevel = False 'Prevents it from taking over as a main window
                myForm.Dock = DockStyle.Fill
                myForm.Visible = True
                myForm.myDad = myDad
                myForm.myMum = myDad
                .bCRMTaskAdmin = True
                newTab.Controls.Add(myForm)
                newTab.Text = "CRM Customers"
                newTab.ImageIndex = 23
                .xtcMain.TabPages.Add(newTab)
                .xtcMain.SelectedTabPage = newTab
                myForm.custID = customerID
                myForm.custInfo()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Clears the scheduler and rebuilds the grid and calendar from one query. The branch is chosen
    ''' by view, then by whether custID is zero. clause is added after the fixed joins, and open is
    ''' added last.
    ''' </summary>
    Sub displayAlerts(ByVal clause As String)
        Dim da As OleDbDataAdapter
        Dim ds As DataSet
        Dim ctr As Integer
        Dim rsData As ADODB.Recordset
        Dim mySql As String
        SchedulerStorage1.Appointments.Clear()
        iNumAlerts = 0
        SchedulerControl1.ActiveViewType = SchedulerViewType.Timeline

        origClause = clause

        ' No WHERE keyword here, so clause and open, which start with " and", extend the ON
        ' condition of the s3CUSTOMER join.
        If view = "viewTasks" Then
            mySql = "SELECT agALERTS.Subject, s3CUSTOMER.Name, agTASKASSIGN.taskOnTime, agALERTS.sysTaskAssign, s3STAFF.FORENAME, s3STAFF.SURNAME, agALERTS.Status, agTASKASSIGN.iPriority, agTASKASSIGN.sStatus, "
            mySql += " agTASKASSIGN.sNotes, agALERTS.StartDate, agALERTS.dRemindDate, agALERTS.EndDate, agALERTS.Priority, agALERTS.sysAlertID, agTASKASSIGN.iCustID "
            whereClause = " FROM s3STAFF INNER JOIN"
            whereClause += " agALERTS INNER JOIN"
            whereClause += " agTASKASSIGN ON agALERTS.sysTaskAssign = agTASKASSIGN.sysTaskAssign INNER JOIN"
            whereClause += " agTASKADMIN ON agTASKASSIGN.sysTaskAdmin = agTASKADMIN.sysTaskAdmin ON s3STAFF.SYSID = agALERTS.sysStaffID AND "
            whereClause += " s3STAFF.SYSID = agTASKASSIGN.sysStaffID INNER JOIN"
            whereClause += " s3CUSTOMER ON agTASKASSIGN.iCustID = s3CUSTOMER.SYSID"
            whereClause &= clause & open
        ElseIf view = "viewAllTasks" Then
            mySql = "SELECT agALERTS.Subject, s3CUSTOMER.Name, agTASKASSIGN.taskOnTime, agALERTS.sysTaskAssign, s3STAFF.FORENAME, s3STAFF.SURNAME, agALERTS.Status, agTASKASSIGN.iPriority, agTASKASSIGN.sStatus, "
            mySql += " agTASKASSIGN.sNotes, agALERTS.StartDate, agALERTS.dRemindDate, agALERTS.EndDate, agALERTS.Priority, agALERTS.sysAlertID, agTASKASSIGN.iCustID "
            whereClause = " FROM s3STAFF INNER JOIN"
            whereClause += " agALERTS INNER JOIN"
            whereClause += " agTASKASSIGN ON agALERTS.sysTaskAssign = agTASKASSIGN.sysTaskAssign INNER JOIN"
            whereClause += " agTASKADMIN ON agTASKASSIGN.sysTaskAdmin = agTASKADMIN.sysTaskAdmin ON s3STAFF.SYSID = agALERTS.sysStaffID AND "
            whereClause += " s3STAFF.SYSID = agTASKASSIGN.sysStaffID INNER JOIN"
            whereClause += " s3CUSTOMER ON agTASKASSIGN.iCustID = s3CUSTOMER.SYSID"
            whereClause &= clause & open
        ElseIf custID = 0 Then
            mySql = "SELECT agALERTS.Subject, ISNULL(s3CUSTOMER.Name, 'N/A') as Name, agTASKASSIGN.taskOnTime, agALERTS.sysTaskAssign, s3STAFF.FORENAME, s3STAFF.SURNAME, agALERTS.Status, agTASKASSIGN.iPriority, agTASKASSIGN.sStatus, "
            mySql += " agTASKASSIGN.sNotes, agALERTS.StartDate, agALERTS.dRemindDate, agALERTS.EndDate, agALERTS.Priority, agALERTS.sysAlertID, agTASKASSIGN.iCustID "
            whereClause = " FROM s3STAFFDEPARTMENTS, s3STAFF INNER JOIN"
            whereClause += " agALERTS INNER JOIN"
            whereClause += " agTASKASSIGN ON agALERTS.sysTaskAssign = agTASKASSIGN.sysTaskAssign INNER JOIN"
            whereClause += " agTASKADMIN ON agTASKASSIGN.sysTaskAdmin = agTASKADMIN.sysTaskAdmin ON s3STAFF.SYSID = agALERTS.sysStaffID AND "
            whereClause += " s3STAFF.SYSID = agTASKASSIGN.sysStaffID LEFT OUTER JOIN"
            whereClause += " s3CUSTOMER ON agTASKASSIGN.iCustID = s3CUSTOMER.SYSID WHERE s3STAFFDEPARTMENTS.SYSID = s3STAFF.DEPARTMENT "
            whereClause &= clause

            ' Users outside I.T. are always limited to their own department, even when the clause
            ' is empty.
            If myDad.UserDept <> "I.T." Then
                whereClause &= " AND s3STAFFDEPARTMENTS.DEPARTMENT = '" & Replace(myDad.UserDept, "'", "''") & "'"
            End If

            whereClause &= open
        Else
            mySql = "SELECT agALERTS.Subject, s3CUSTOMER.Name, agTASKASSIGN.taskOnTime, agALERTS.sysTaskAssign, s3STAFF.FORENAME, s3STAFF.SURNAME, agALERTS.Status, agTASKASSIGN.iPriority, agTASKASSIGN.sStatus, "
            mySql += " agTASKASSIGN.sNotes, agALERTS.StartDate, agALERTS.dRemindDate, agALERTS.EndDate, agALERTS.Priority, agALERTS.sysAlertID, agTASKASSIGN.iCustID "
            whereClause = " FROM s3STAFF INNER JOIN"
            whereClause += " agALERTS INNER JOIN"
            whereClause += " agTASKASSIGN ON agALERTS.sysTaskAssign = agTASKASSIGN.sysTaskAssign INNER JOIN"
            whereClause += " agTASKADMIN ON agTASKASSIGN.sysTaskAdmin = agTASKADMIN.sysTaskAdmin ON s3STAFF.SYSID = agALERTS.sysStaffID AND "
            whereClause += " s3STAFF.SYSID = agTASKASSIGN.sysStaffID INNER JOIN"
            whereClause += " s3CUSTOMER ON agTASKASSIGN.iCustID = s3CUSTOMER.SYSID"
            ' The clause argument follows the customer filter in this branch. The customer filter extends the
            ' s3CUSTOMER join condition, and custID is an Integer, so no quoting is needed.
            whereClause &= " AND agTASKASSIGN.iCustID = " & custID & clause & open
        End If

        mySql &= whereClause

        ds = New DataSet()

        ' The grid is filled through OleDb, while the scheduler below reruns the same SQL through
        ' the ADODB connection.
        da = New OleDbDataAdapter(mySql, myDad.myOleConnection)
        da.Fill(ds, "Alerts")

        grdAlerts.DataSource = ds.Tables("Alerts")
        grdAlerts.Dock = DockStyle.Top
        grdAlerts.Visible = True
        For ctr = 0 To GridView1.Columns.Count - 1 'Dont know why but does not set properly when using for each!!!???
            GridView1.Columns(ctr).Visible = False
        Next
        ' Only Subject and Status stay visible, but the hidden columns remain in the table because
        ' GridView1_Click reads StartDate and iCustID from them.
        GridView1.Columns("Subject").Visible = True
        GridView1.Columns("Status").Visible = True

        rsData = New ADODB.Recordset
        rsData.ActiveConnection = myDad.myConnection
        rsData.Open(mySql)

        Dim app As DevExpress.XtraScheduler.Appointment

        ' Each row becomes one appointment. LabelId takes the alert priority, and StatusId holds
        ' sysAlertID so the popup can load the alert.
        If rsData.EOF = False Then
            Dim newDate As Date
            rsData.MoveFirst()
            While rsData.EOF = False
                app = New Appointment()
                app.Start = rsData.Fields("StartDate").Value
                app.End = rsData.Fields("EndDate").Value
                app.Location = rsData.Fields("Status").Value
                app.Description = FixNull(rsData.Fields("sNotes").Value)
                app.Subject = rsData.Fields("Subject").Value & vbCrLf & rsData.Fields("Name").Value

                app.LabelId = rsData.Fields("Priority").Value
                app.StatusId = rsData.Fields("sysAlertID").Value

                SchedulerStorage1.Appointments.Add(app)
                iNumAlerts += 1
                ' Overwritten on each row, so the calendar jumps to the start of the last row
                ' read.
                newDate = app.Start

                rsData.MoveNext()
            End While
            SchedulerControl1.GoToDate(newDate)

            ' The message label and the fill docking change only when rows exist; with no rows the
            ' label stays visible.
            lblMessage.Visible = False
            SchedulerControl1.Dock = DockStyle.Fill
        End If
        rsData.Close()

    End Sub

    ''' <summary>
    ''' Moves the calendar to the clicked row's start date and shows the CRM button only when the
    ''' row has a customer id above zero. In the "cust" view the button's visibility is left
    ''' unchanged.
    ''' </summary>
    Private Sub GridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.Click
        Dim curRow As DataRow
        curRow = Me.GridView1.GetDataRow(Me.GridView1.FocusedRowHandle)
        If Me.GridView1.RowCount > 0 Then
            SchedulerControl1.GoToDate(curRow.Item("StartDate"))

            customerID = FixNullInt(curRow.Item("iCustID"))
            If view <> "cust" Then
                If customerID > 0 Then
                    SimpleButton5.Visible = True
                Else
                    SimpleButton5.Visible = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps view to a filter clause and the header text, then appends the count set by
    ''' displayAlerts. A view that matches no case runs no query.
    ''' </summary>
    Sub refreshAlerts()
        Select Case view
            Case "own"
                ' getID looks up the s3Staff SysID for the user's UserID, so "own" keeps only
                ' alerts assigned to that staff id.
                displayAlerts(" and agAlerts.sysStaffID = " & getID("s3Staff", "UserID", myDad.UserId, "SysID"))
                lblMessage.Text = "You are currently viewing the open alerts of " & myDad.UserName
            Case "dept"
                ' Refers to s3STAFFDEPARTMENTS, which only the custID = 0 branch of displayAlerts
                ' joins.
                displayAlerts(" and s3STAFFDEPARTMENTS.DEPARTMENT = '" & Replace(myDad.UserDept, "'", "''") & "'")
                lblMessage.Text = "You are currently viewing the open alerts of the " & myDad.UserDept & " department."
            Case "all"

                displayAlerts("")
                If myDad.UserDept <> "I.T." Then
                    lblMessage.Text = "You are currently viewing the open alerts of the " & myDad.UserDept & " department."
                Else
                    lblMessage.Text = "You are viewing all open alerts."
                End If


            ' Runs the customer branch of displayAlerts, then reads the customer's name for the
            ' header.
            Case "cust"
                displayAlerts("")
                Dim rsData As ADODB.Recordset
                Dim mySql As String
                rsData = New ADODB.Recordset
                mySql = "Select * from s3Customer where sysID = " & custID
                rsData.ActiveConnection = myDad.myConnection
                rsData.Open(mySql)
                If rsData.EOF = False Then
                    rsData.MoveFirst()
                    lblMessage.Text = "You are currently viewing the alerts of " & rsData.Fields("name").Value
                End If
                rsData.Close()
            Case "viewTasks"
                displayAlerts(" and agTASKASSIGN.sysTaskAssign = " & taskID)
        End Select
        ' iNumAlerts holds the appointment count from the last displayAlerts call.
        lblMessage.Text &= System.Environment.NewLine & "There are " & iNumAlerts & " in the calender."
    End Sub


    ''' <summary>
    ''' The default filter shows only Open alerts. refreshAlerts must run before getTasks, because
    ''' getTasks trims the whereClause it leaves behind.
    ''' </summary>
    Private Sub frmViewAlerts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        open = " and agAlerts.Status = 'Open' "
        lblMessage.Text = ""
        refreshAlerts()
        getTasks()
    End Sub

    ''' <summary>
    ''' Fills the subject combo with an empty entry first, then with every distinct subject matching
    ''' the current filters but any status.
    ''' </summary>
    Sub getTasks()
        Dim rsData As ADODB.Recordset

        ComboBoxEdit3.Properties.Items.Clear()
        ComboBoxEdit3.Properties.Items.Add("")

        rsData = New ADODB.Recordset
        rsData.ActiveConnection = myDad.myConnection
        ' Removes the trailing open fragment by length. For example, the default open of 30
        ' characters drops the last 30 characters, leaving the joins and the view's clause.
        whereClause = whereClause.Substring(0, whereClause.Length - open.Length)
        rsData.Open("Select Distinct(subject) " & whereClause)

        If rsData.EOF = False Then
            rsData.MoveFirst()
            While rsData.EOF = False
                ComboBoxEdit3.Properties.Items.Add(rsData.Fields("subject").Value)
                rsData.MoveNext()
            End While
        End If
        rsData.Close()

    End Sub

    ''' <summary>
    ''' Returns idField from the first row where column equals value. An empty value switches to
    ''' LIKE '%%', which matches any non-null value. The code expects at least one row, because
    ''' MoveFirst runs without an EOF check.
    ''' </summary>
    Function getID(ByVal table As String, ByVal column As String, ByVal value As String, ByVal idField As String) As Integer
        Dim rsData As ADODB.Recordset
        Dim rvID As Integer
        Dim mySql As String
        rsData = New ADODB.Recordset
        If value.Length = 0 Then
            mySql = "Select " & idField & " from " & table & " where " & column & " like '%" & value & "%'"
        Else
            mySql = "Select " & idField & " from " & table & " where " & column & " = '" & Replace(value, "'", "''") & "'"
        End If
        rsData.ActiveConnection = myDad.myConnection
        rsData.Open(mySql)
        rsData.MoveFirst()
        rvID = rsData.Fields(idField).Value
        rsData.Close()
        Return rvID

    End Function

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        lblMessage.Text = ""
        refreshAlerts()
    End Sub

    ''' <summary>
    ''' "Week" maps to the work-week view, not the full week.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Dim sView As String
        sView = ComboBoxEdit1.Text

        Select Case sView

            Case "Day"
                SchedulerControl1.ActiveViewType = SchedulerViewType.Day
            Case "Week"
                SchedulerControl1.ActiveViewType = SchedulerViewType.WorkWeek
            Case "Month"
                SchedulerControl1.ActiveViewType = SchedulerViewType.Month
            Case "Timeline"
                SchedulerControl1.ActiveViewType = SchedulerViewType.Timeline

        End Select


    End Sub

    ''' <summary>
    ''' "All" or an empty choice clears the status filter; any other text becomes an equality filter
    ''' on agALERTS.Status. Both rerun the last clause.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        If ComboBoxEdit2.Text = "All" Or ComboBoxEdit2.Text = "" Then
            open = ""
            displayAlerts(origClause)
        Else
            open = " and agALERTS.Status = '" & Replace(ComboBoxEdit2.Text, "'", "''") & "'"
            displayAlerts(origClause)
        End If
    End Sub

    ''' <summary>
    ''' The subject filter replaces the view's own clause rather than adding to it, and it becomes
    ''' origClause for later status changes.
    ''' </summary>
    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        If ComboBoxEdit3.Text = "" Then
            displayAlerts("")
        Else
            displayAlerts(" and agAlerts.Subject = '" & Replace(ComboBoxEdit3.Text, "'", "''") & "'")
        End If
    End Sub

    ''' <summary>
    ''' Uses the hovered control's text as the help caption, reading it late-bound. If reading it
    ''' throws or gives empty text, the caption falls back to "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        'Display User_Help
        Dim strCaption As String
        Try
            strCaption = sender.text
        Catch ex As Exception
            strCaption = "Help"
        End Try

        If strCaption = "" Then strCaption = "Help"
        Call ShowHelp(Me.Name, sender.Name, myDad, strCaption, Nothing)
    End Sub

    ''' <summary>
    ''' Recurses depth-first, and each control with children also gets its own MouseHover handler.
    ''' Every call adds handlers again, so it is meant to run once per form.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim ctrl As Control
        For Each ctrl In ParentCont.Controls
            If ctrl.Controls.Count > 0 Then
                ItterateControls(ctrl)
            End If
            Try
                AddHandler ctrl.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' This second Load handler attaches help on hover to every control on the form.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ItterateControls(Me)

    End Sub
End Class
