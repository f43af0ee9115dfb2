''' <summary>
''' A DevExpress form where the user picks either a staff member or a customer plus job role, then
''' gets a filled-in frmAssignTasks embedded in XtraTabPage2. On the customer path,
''' btnCustSearch_Click fills lbCustomer and its parallel ID list lbCustID and refills the role
''' list. Clicking a customer sets taskCustID, and choosing a role sets taskRoleName and taskRoleID,
''' possibly also assignStaffID; btnAssignTask_Click then passes these on. On the staff path,
''' SimpleButton1_Click fills lsbStaff with names and ListBoxControl1 with the matching IDs.
''' Selecting a name sets assignStaffID and assignStaffName and reveals SimpleButton2, which adds
''' escalation details before handing over. The public fields carry state between these handlers,
''' and myDad must be set before any query runs because every query uses its connections.
''' </summary>
Public Class frmTaskAssign
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Supplies myConnection (ADODB) and myOleConnection (OleDb), which every query in this form
    ''' uses.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Its lblSYSID text is the fallback customer ID in btnAssignTask_Click when no customer was
    ''' clicked, and it is also read in PopRoles.
    ''' </summary>
    Public myMum As frmCusts
    Public taskID As Integer = 0
    Public assignTaskName As String = ""
    Public assignTaskID As String = ""
    ''' <summary>
    ''' Set from the staff list selection, or from agCUSTSTAFFASSIGN when a role is chosen; it
    ''' becomes staffAssignee and keys the escalation lookup.
    ''' </summary>
    Public assignStaffID As Integer = 0
    Public assignStaffName As String = ""
    Public taskEscalationStaffID As Integer = 0
    Public taskCompletionDate As DateTime
    Public taskStartDate As DateTime
    Public TaskHasChildren As Boolean = False
    Public TaskHasParents As Boolean = False
    Public parentTaskName As String = ""
    Public parentTaskID As Integer = 0
    Public parentTaskUniqueID As Integer = 0
    Public taskRoleName As String = ""
    Public taskRoleID As Integer = 0
    Public taskCustName As String = ""
    ''' <summary>
    ''' Zero means no customer has been clicked, which makes btnAssignTask_Click fall back to myMum.
    ''' </summary>
    Public taskCustID As Integer = 0
    Public role As String = ""
    Public taskPriority As String = ""
    Public taskStatus As String = ""

    ''' <summary>
    ''' Refills lbStaffCustRole from agJobRoles, sorted by name; when cmbCustRole reads "Yes" only
    ''' roles with sTaskType 'Customer' are listed, otherwise every role is.
    ''' </summary>
    Public Sub PopRoles()
        Me.lbStaffCustRole.Items.Clear()
        Dim rsRole As New ADODB.Recordset
        Dim roleID As Integer
        Dim sql As String
        If Me.cmbCustRole.Text = "Yes" Then
            sql = "Select sysJobRoles, sJobRole From agJobRoles where sTaskType = 'Customer' Order By sJobRole"

        Else
            sql = "Select sysJobRoles, sJobRole From agJobRoles Order By sJobRole"


        End If
        rsRole.ActiveConnection = myDad.myConnection
        rsRole.Open(sql)
        ' An empty result leaves the single placeholder item "No roles added.";
        ' btnAssignTask_Click compares taskRoleName against this exact text.
        If Not rsRole.EOF Then
            rsRole.MoveFirst()
            Do While Not rsRole.EOF()
                lbStaffCustRole.Items.Add(rsRole("sJobRole").Value)
                roleID = getID("agJobRoles", "sJobRole", Me.myMum.lblSYSID.Text, "sysJobRoles")
                rsRole.MoveNext()
            Loop
            rsRole.Close()
        Else
            lbStaffCustRole.Items.Add("No roles added.")
        End If
    End Sub

 
    ''' <summary>
    ''' "No" switches to tab index 1 by code, since the load handler hides the tab headers; "Yes"
    ''' only reveals the customer search box and button.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCustRole.SelectedIndexChanged
       
        If Me.cmbCustRole.Text = "No" Then
            Me.XtraTabControl1.SelectedTabPageIndex = 1
        ElseIf Me.cmbCustRole.Text = "Yes" Then
            txtCustNameSearch.Visible = True
            btnCustSearch.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Runs the same staff search and list fill as SimpleButton1_Click.
    ''' </summary>
    Private Sub btnStaffSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim rsCust As New ADODB.Recordset
        rsCust.ActiveConnection = myDad.myConnection
        ' Doubling apostrophes keeps the text inside the SQL literal, e.g. ab'c becomes ab''c.
        Dim searchText As String = Replace(Me.txtStaffSearch.Text, "'", "''")

        rsCust.Open("select * from s3stAFF where forename like '%" & _
         searchText & "%' or surname like '%" & _
         searchText & "%' order by surname")
        ' The row count is taken separately with the same filter, so MoveFirst is reached only
        ' when rows exist; MoveFirst on an empty recordset raises an error.
        If numFound("s3Staff", "sysid", "forename like '%" & _
          searchText & "%' or surname like '%" & _
          searchText & "%'") > 0 Then

            Me.lsbStaff.Visible = True
            Me.lsbStaff.Items.Clear()
            Me.ListBoxControl1.Items.Clear()
            rsCust.MoveFirst()
            Do While Not rsCust.EOF()
                Me.lsbStaff.Items.Add(rsCust.Fields("ForeName").Value.ToString & " " & _
                 rsCust.Fields("SurName").Value.ToString)
                Me.ListBoxControl1.Items.Add(rsCust.Fields("sysid").Value.ToString)
                assignStaffID = Me.ListBoxControl1.GetItemValue(Me.lsbStaff.SelectedIndex)
                assignStaffName = CStr(Me.lsbStaff.SelectedItem)
                rsCust.MoveNext
            Loop


        End If
        rsCust.Close()
    End Sub
    Private Sub btnStaffAssignTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim msg As String = ""
        Dim newTask As frmAssignTasks
        Dim rs As ADODB.Recordset

        ' Nothing is built unless cMsgBox returns 1 for this Yes/No prompt.
        msg = "You wish to assign a task to " & assignStaffName.ToUpper & "?"
        If cMsgBox("Yes", "No", msg, "Task Assign", False, False) = 1 Then

            newTask = New frmAssignTasks
            newTask.myDad = Me.myDad

            rs = New ADODB.Recordset
            rs.ActiveConnection = myDad.myConnection
            ' At most the first agStaffEscalation row for the assignee is used; with no row, the
            ' escalation fields stay at whatever frmAssignTasks defaults to.
            rs.Open("Select * from agStaffEscalation Where sysStaffID = " & assignStaffID)
            If Not rs.EOF Then
                With rs
                    .MoveFirst()
                    newTask.escalationID = rs.Fields("sysEscalationID").Value
                    ' The escalation name is assembled from two s3Staff lookups, forename and
                    ' surname, joined by one space; a missing staff row yields just " ".
                    newTask.escalationName = lookupID("s3Staff", "sysID", rs.Fields("sysEscalationID").Value, "forename", "") & " " & _
                    lookupID("s3Staff", "sysID", rs.Fields("sysEscalationID").Value, "surname", "")
                End With
            End If
            rs.Close()

            newTask.staffAssignee = Me.assignStaffID
            newTask.staffname = Me.assignStaffName
            newTask.assignType = "staff"

            Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage2
            ' A Form must have TopLevel False before it can be added to another control's Controls
            ' collection, so this must precede Controls.Add.
            newTask.TopLevel = False
            newTask.Visible = True
            newTask.Dock = DockStyle.Fill
            newTask.BringToFront()
            ' Clearing first leaves only the newly built form on the tab, replacing any earlier
            ' one.
            XtraTabPage2.Controls.Clear()
            XtraTabPage2.Controls.Add(newTask)
            Me.XtraTabPage2.Text = "Assign Task"

        End If

    End Sub


    Private Sub lsbStaff_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsbStaff.SelectedIndexChanged
        ' lsbStaff and ListBoxControl1 are filled in the same loop, so the same index in the
        ' hidden list holds the selected person's sysid.
        assignStaffID = Me.ListBoxControl1.GetItemValue(Me.lsbStaff.SelectedIndex)
        assignStaffName = CStr(Me.lsbStaff.SelectedItem)
        Me.SimpleButton2.Visible = True
    End Sub
    Private Sub lbStaffCustRole_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbStaffCustRole.SelectedIndexChanged
        Dim id As String
        ' SelectedIndex is -1 when nothing is selected, e.g. after Items.Clear, so lookups are
        ' skipped then.
        If Me.lbStaffCustRole.SelectedIndex <> -1 Then
            taskRoleName = Me.lbStaffCustRole.SelectedItem
            taskRoleID = getID("agJobRoles", "sJobRole", taskRoleName, "sysJobRoles")
            ' roleHasStaff returns a staffID string or the sentinel "Nothing Found"; only a real
            ' ID overwrites assignStaffID, converted implicitly to Integer.
            id = roleHasStaff(Me.taskCustID, Me.taskRoleID)
            If id <> "Nothing Found" Then
                assignStaffID = id
            End If

        End If
        ' The assign button is shown whether or not a role was selected.
        Me.btnAssignTask.Visible = True
    End Sub
    ''' <summary>
    ''' Returns the first idField value whose column matches value as a string, or "" when no row
    ''' matches. An empty value builds LIKE '%%', which matches any non-null column, so the first
    ''' row returned wins. A non-empty value needs exact equality:
    ''' ("s3Staff","sysID","12","forename","") becomes Select forename from s3Staff where sysID =
    ''' '12'.
    ''' </summary>
    Function lookupID(ByVal table As String, ByVal column As String, ByVal value As String, ByVal idField As String, ByVal myRole As String) As String

        Dim adoCLicmd As New OleDb.OleDbCommand
        Dim sql As String
        adoCLicmd.Connection = myDad.myOleConnection
        Dim rs As ADODB.Recordset
        Dim smt As String = value
        rs = New ADODB.Recordset
        smt = Replace(value, "'", "''")
        If value.Length = 0 Then
            sql = "Select " & idField & " from " & table & " where " & column & " like '%" & smt & "%'"
        Else
            sql = "Select " & idField & " from " & table & " where " & column & " = '" & smt & "'"
        End If
        rs.ActiveConnection = myDad.myConnection
        rs.Open(sql)
        If Not rs.EOF Then
            rs.MoveFirst()
            lookupID = rs(idField).Value
        Else
            lookupID = ""
        End If
        rs.Close()
    End Function
    ''' <summary>
    ''' Finds the staff member assigned to a customer and role in agCUSTSTAFFASSIGN; with several
    ''' rows, the first returned is used.
    ''' </summary>
    Function roleHasStaff(ByVal custID As Integer, ByVal roleID As Integer) As String
        Dim rsStaff As New ADODB.Recordset
        rsStaff.ActiveConnection = myDad.myConnection
        Dim sqlStaff As String = "Select * from agCUSTSTAFFASSIGN where iCustID = " & custID & " and iRoleID = " & roleID
        rsStaff.Open(sqlStaff)
        ' The count check keeps MoveFirst from running on an empty recordset.
        If numFound("agCUSTSTAFFASSIGN", "staffID", "iCustID = " & custID & " and iRoleID = " & roleID) > 0 Then
             
            rsStaff.MoveFirst()
            roleHasStaff = rsStaff.Fields("staffID").Value.ToString
        Else
            roleHasStaff = "Nothing Found"
        End If
        rsStaff.Close()
    End Function
    ''' <summary>
    ''' COUNT(field) counts only rows where field is non-null. An empty clause counts the whole
    ''' table, and any other clause is appended verbatim, so callers must escape quotes themselves.
    ''' A comma-separated tbl, as in btnCustSearch_Click, gives an implicit join.
    ''' </summary>
    Function numFound(ByVal tbl As String, ByVal field As String, ByVal clause As String) As Integer
        Dim adoCLicmd As New OleDb.OleDbCommand
        Dim strSQL As String
        If clause.Length = 0 Then
            strSQL = "SELECT COUNT(" & field & ") as numFound FROM " & tbl
        Else
            strSQL = "SELECT COUNT(" & field & ") as numFound FROM " & tbl & " WHERE " & clause
        End If
        adoCLicmd.Connection = myDad.myOleConnection
        adoCLicmd.CommandType = CommandType.Text
        adoCLicmd.CommandText = strSQL
        ' ExecuteScalar needs myOleConnection already open.
        numFound = adoCLicmd.ExecuteScalar()

    End Function
    ''' <summary>
    ''' Same lookup rules as lookupID but returns an Integer; 0 when no row matches, which callers
    ''' treat as not found.
    ''' </summary>
    Public Function getID(ByVal table As String, ByVal column As String, ByVal value As String, ByVal idField As String) As Integer
        Dim rs As New ADODB.Recordset, strSQL As String
        If value.Length = 0 Then
            strSQL = "Select " & idField & " from " & table & " where " & column & " like '%" & Replace(value, "'", "''") & "%'"
        Else
            strSQL = "Select " & idField & " from " & table & " where " & column & " = '" & Replace(value, "'", "''") & "'"
        End If

        rs.ActiveConnection = myDad.myConnection
        rs.Open(strSQL)
        If rs.EOF Then
            getID = 0
        Else
            rs.MoveFirst()
            getID = rs(idField).Value
        End If
        rs.Close()
    End Function
    Private Sub lbCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbCustomer.Click

        ' lbCustID holds the SysID for each lbCustomer row at the same index, so mirroring the
        ' index and reading the item yields the customer ID.
        Me.lbCustID.SelectedIndex = Me.lbCustomer.SelectedIndex
        taskCustID = CInt(Me.lbCustID.SelectedItem)

    End Sub

    Private Sub frmTaskAssign_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Hiding the headers means tabs change only through code such as the cmbCustRole handler
        ' and the assign buttons.
        Me.XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.False
        ' When the combo starts on "Yes", the staff search controls are hidden and only the
        ' customer search is offered.
        If Me.cmbCustRole.Text = "Yes" Then
            txtCustNameSearch.Visible = True
            btnCustSearch.Visible = True
            lblAssignTo.Visible = False
            txtStaffSearch.Visible = False
            SimpleButton1.Visible = False
        End If

    End Sub

    Private Sub btnCustSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustSearch.Click
        Dim sql As String
        Dim searchText As String = Replace(txtCustNameSearch.Text, "'", "''")
        ' This count uses the same name, Delivery = 'Y' and ID-match conditions as the INNER JOIN
        ' query below, so it equals the number of rows listed.
        Dim numFoundCust As Integer = numFound("s3Customer, s3CustomerAddresses", "Name", "Name Like '%" & searchText & "%' AND Delivery = 'Y' and s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID")
        Me.lbCustomer.Visible = True
        Me.lblNumCustFound.Visible = True
        ' E.g. three matching delivery addresses for "smith" show "3 matches found for customer
        ' smith.".
        Me.lblNumCustFound.Text = CStr(numFoundCust) & " matches found for customer " & txtCustNameSearch.Text & "."
        Me.lbCustomer.Items.Clear()
        Me.lbCustID.Items.Clear()
        Me.lbCustomer.Visible = True
        Dim rsCust As New ADODB.Recordset
        sql = "SELECT AccountNo, Name, s3CUSTOMER.SysID, Address1, Address2, Address3, PostCode FROM s3CUSTOMER "
        sql += "INNER JOIN s3CUSTOMERADDRESSES ON s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID"
        sql += " Where Name Like '%" & searchText & "%' AND Delivery = 'Y' Order by Name"

        rsCust.ActiveConnection = myDad.myConnection
        rsCust.Open(sql)
        ' Checking the count instead of EOF keeps MoveFirst off an empty result; a customer with
        ' several delivery addresses appears once per address.
        If numFoundCust > 0 Then
            Me.lbStaffCustRole.Visible = True
            rsCust.MoveFirst()
            Do While Not rsCust.EOF()
                Me.lbCustomer.Items.Add(rsCust.Fields("AccountNo").Value.ToString & " : " & _
                  rsCust.Fields("Name").Value.ToString & " - " & _
                  rsCust.Fields("Address1").Value.ToString & " " & _
                  rsCust.Fields("Address2").Value.ToString & " " & _
                  rsCust.Fields("Address3").Value.ToString & ", " & _
                  rsCust.Fields("PostCode").Value.ToString)
                Me.lbCustID.Items.Add(rsCust.Fields("SysID").Value.ToString)
                rsCust.MoveNext()
            Loop


        Else
            Me.lbCustomer.Items.Add("No matches found.")
        End If
        rsCust.Close()
        ' The role list is rebuilt here with every role, without the 'Customer' filter used by
        ' PopRoles.
        Me.lbStaffCustRole.Items.Clear()
        Dim rsRole As New ADODB.Recordset
        Dim sqlRoles As String = "Select sysJobRoles, sJobRole From agJobRoles Order By sJobRole"
        Dim roleID As Integer
        rsRole.ActiveConnection = myDad.myConnection
        ' An empty clause makes numFound count every sJobRole in agJobRoles.
        If numFound("agJobRoles", "sJobRole", "") > 0 Then
            rsRole.Open(sqlRoles)
            rsRole.MoveFirst()
            Do While Not rsRole.EOF()
                lbStaffCustRole.Items.Add(rsRole("sJobRole").Value)
                roleID = getID("agJobRoles", "sJobRole", lbStaffCustRole.SelectedValue, "sysJobRoles")
                rsRole.MoveNext()
            Loop
            rsRole.Close()
        Else
            lbStaffCustRole.Items.Add("No roles added.")
        End If


    End Sub

    Private Sub txtCustNameSearch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustNameSearch.KeyDown
        ' Enter triggers a search only when the box holds non-blank text.
        If Trim(txtCustNameSearch.Text) <> "" Then
            If e.KeyCode = Keys.Enter Then
                Me.btnCustSearch.PerformClick()
            End If
        End If
    End Sub

    Private Sub btnAssignTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssignTask.Click
        
        ' Only the placeholder text is refused; otherwise the customer ID, role and assignType
        ' "customer" are passed to the embedded frmAssignTasks.
        If taskRoleName <> "No roles added." Then
            Dim newTask As New frmAssignTasks
            newTask.myDad = Me.myDad
            If taskCustID <> 0 Then
                newTask.custID = taskCustID
            Else
                ' CType raises an InvalidCastException if myMum's lblSYSID text is not numeric.
                newTask.custID = CType(Me.myMum.lblSYSID.Text, Integer)
            End If
            newTask.roleName = taskRoleName
            newTask.roleID = taskRoleID
            newTask.assignType = "customer"
            Me.XtraTabControl1.SelectedTabPage = XtraTabPage2
            newTask.TopLevel = False
            newTask.Visible = True
            newTask.Dock = DockStyle.Fill
            newTask.BringToFront()
            XtraTabPage2.Controls.Clear()
            XtraTabPage2.Controls.Add(newTask)
            Me.XtraTabPage2.Text = "Assign Task"

        Else
            cMsgBoxOK("OK", "You need to add some roles first.", "Error", True, True)
        End If
    End Sub

    Private Sub lbCustomer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbCustomer.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Searches s3Staff for forename or surname containing the text, ordered by surname, filling
    ''' the name list and its parallel sysid list.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim rsCust As New ADODB.Recordset
        rsCust.ActiveConnection = myDad.myConnection
        Dim searchText As String = Replace(Me.txtStaffSearch.Text, "'", "''")

        rsCust.Open("select * from s3stAFF where forename like '%" & _
         searchText & "%' or surname like '%" & _
         searchText & "%' order by surname")
        If numFound("s3Staff", "sysid", "forename like '%" & _
          searchText & "%' or surname like '%" & _
          searchText & "%'") > 0 Then

            Me.lsbStaff.Visible = True
            Me.lsbStaff.Items.Clear()
            Me.ListBoxControl1.Items.Clear()
            rsCust.MoveFirst()
            Do While Not rsCust.EOF()
                Me.lsbStaff.Items.Add(rsCust.Fields("ForeName").Value.ToString & " " & _
                 rsCust.Fields("SurName").Value.ToString)
                Me.ListBoxControl1.Items.Add(rsCust.Fields("sysid").Value.ToString)
                assignStaffID = Me.ListBoxControl1.GetItemValue(Me.lsbStaff.SelectedIndex)
                assignStaffName = CStr(Me.lsbStaff.SelectedItem)
                rsCust.MoveNext
            Loop


        End If
        rsCust.Close()
    End Sub

    ''' <summary>
    ''' Confirms the selected staff member, then builds frmAssignTasks with escalation details,
    ''' assignee and assignType "staff" inside XtraTabPage2.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Dim msg As String = ""
        Dim newTask As frmAssignTasks
        Dim rs As ADODB.Recordset

        msg = "You wish to assign a task to " & assignStaffName.ToUpper & "?"
        If cMsgBox("Yes", "No", msg, "Task Assign", False, False) = 1 Then

            newTask = New frmAssignTasks
            newTask.myDad = Me.myDad

            rs = New ADODB.Recordset
            rs.ActiveConnection = myDad.myConnection
            rs.Open("Select * from agStaffEscalation Where sysStaffID = " & assignStaffID)
            If Not rs.EOF Then
                With rs
                    .MoveFirst()
                    newTask.escalationID = rs.Fields("sysEscalationID").Value
                    newTask.escalationName = lookupID("s3Staff", "sysID", rs.Fields("sysEscalationID").Value, "forename", "") & " " & _
                    lookupID("s3Staff", "sysID", rs.Fields("sysEscalationID").Value, "surname", "")
                End With
            End If
            rs.Close()

            newTask.staffAssignee = Me.assignStaffID
            newTask.staffname = Me.assignStaffName
            newTask.assignType = "staff"

            Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage2
            newTask.TopLevel = False
            newTask.Visible = True
            newTask.Dock = DockStyle.Fill
            newTask.BringToFront()
            XtraTabPage2.Controls.Clear()
            XtraTabPage2.Controls.Add(newTask)
            Me.XtraTabPage2.Text = "Assign Task"

        End If
    End Sub

    ''' <summary>
    ''' The sender is read late-bound; the Try covers senders without a Text property. Both missing
    ''' and empty text fall back to "Help" before the form and control names go to ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim helpText As String
        Try
            helpText = sender.text
        Catch ex As Exception
            helpText = "Help"
        End Try
        If helpText = "" Then helpText = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, Me.myDad, helpText, Nothing)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth first, children before their parent's handler, and attaches
    ''' DoHelp to each control's MouseHover.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim iCont As Control
        For Each iCont In ParentCont.Controls

            If iCont.Controls.Count > 0 Then
                ItterateControls(iCont)
            End If
            Try
                AddHandler iCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try

        Next iCont
    End Sub
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs once per load; a second call would attach DoHelp again, so each hover would show
        ' help twice.
        ItterateControls(Me)
    End Sub
End Class
