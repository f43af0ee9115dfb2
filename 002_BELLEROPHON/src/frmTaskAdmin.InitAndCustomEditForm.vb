' Hosts several child forms inside the tab pages of the task administration form. The handlers
' that open views clear a tab page and build a fresh form with TopLevel off and Dock set to Fill.
' Each passes myDad along and adds the new form to the page. frmInit prepares an add-mode task
' form and fills its role list from agJobRoles, and another handler looks up the current user's
' staff row before opening an individual task view. Hover help is attached by walking the control
' tree recursively and hooking each control's MouseHover to DoHelp. The nested MyCustomEditForm
' builds an appointment editor entirely in code at load time, reading priorities, alert details
' and child and parent task links from the database for the appointment given to SetAppointment.
Partial Public Class frmTaskAdmin
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Replaces whatever is in tbAddEvent with a new event view. TopLevel must be False before the
    ''' form goes into another control's Controls collection, because WinForms will not accept a
    ''' top-level form as a child control.
    ''' </summary>
    Private Sub BarButtonItem28_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Me.tbAddEvent.Controls.Clear()
        Dim frmView As New frmViewEvents
        frmView.myDad = Me.myDad
        frmView.TopLevel = False
        frmView.Visible = True
        frmView.Dock = Windows.Forms.DockStyle.Fill
        frmView.BringToFront()
        Me.tbAddEvent.Controls.Add(frmView)

    End Sub

    ''' <summary>
    ''' Opens the task view in customer mode. The selected item of lsbCustFoundID becomes userID, so
    ''' with nothing selected the view receives Nothing.
    ''' </summary>
    Private Sub btnViewCustTasks_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.CustAdminPage.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabPage1.Controls.Clear()
        Dim frmCont As New frmViewTasks
        frmCont.myDad = Me.myDad
        frmCont.view = "cust"
        frmCont.userID = lsbCustFoundID.SelectedItem
        frmCont.TopLevel = False
        frmCont.Visible = True
        frmCont.Dock = Windows.Forms.DockStyle.Fill
        frmCont.BringToFront()
        Me.XtraTabPage1.Controls.Add(frmCont)
    End Sub

    Private Sub Button8_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Shows the role form on its second inner tab (index 1) and retitles XtraTabPage1. The page is
    ''' cleared only just before the new form is added, so the old contents stay visible until then.
    ''' </summary>
    Private Sub BarButtonItem29_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Dim frmCont As New frmCustRole
        frmCont.myDad = Me.myDad
        Me.CustAdminPage.SelectedTabPage = Me.XtraTabPage1
        frmCont.XtraTabControl1.SelectedTabPageIndex = 1
        frmCont.TopLevel = False
        frmCont.Visible = True
        frmCont.Dock = Windows.Forms.DockStyle.Fill
        frmCont.BringToFront()
        Me.XtraTabPage1.Controls.Clear()
        Me.XtraTabPage1.Controls.Add(frmCont)
        Me.XtraTabPage1.Text = "Assign Default Role"
    End Sub


    ''' <summary>
    ''' Sets the index first and the page second, so XtraTabPage2 ends up selected whichever page
    ''' sits at index 0.
    ''' </summary>
    Private Sub frmTaskAdmin_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.taskAdminPage.SelectedTabPageIndex = 0
        Me.taskAdminPage.SelectedTabPage = Me.XtraTabPage2
    End Sub

    ''' <summary>
    ''' Embeds an add-mode task form in XtraTabPage2, hides its find button and edit box, and loads
    ''' every job role name into its role list, sorted by sJobRole. The list is cleared before
    ''' loading, so repeated calls do not duplicate roles, and an empty table leaves the list empty.
    ''' </summary>
    Public Sub frmInit()
        Dim newProd As New frmNewTask
        newProd.action = "add"
        Me.XtraTabPage2.Controls.Clear()
        newProd.myDad = Me.myDad
        newProd.TopLevel = False
        newProd.Visible = True
        newProd.Dock = Windows.Forms.DockStyle.Fill
        newProd.BringToFront()
        Me.XtraTabPage2.Controls.Add(newProd)
        newProd.action = "add"
        newProd.btnTaskFind.Visible = False
        newProd.txtTaskEdit.Visible = False
        newProd.txtTaskEdit.Text = ""

        ' The recordset runs on the ADO connection held by myDad and is closed at the end whether
        ' or not any rows were found.
        Dim myRecordset As New ADODB.Recordset
        myRecordset.ActiveConnection = Me.myDad.myConnection
        myRecordset.Open("Select * from agJobRoles Order by sJobRole")

        newProd.lsbRoles.Items.Clear()

        ' EOF straight after Open means there are no rows, so MoveFirst and the loop run only when
        ' at least one role exists.
        If myRecordset.EOF = False Then
            myRecordset.MoveFirst()

            Do While myRecordset.EOF = False
                newProd.lsbRoles.Items.Add(myRecordset.Fields("sJobRole").Value)
                myRecordset.MoveNext()
            Loop
        End If
        myRecordset.Close()

    End Sub

    ''' <summary>
    ''' Opens the task view and switches its inner tab control to the third tab (index 2) after the
    ''' form has been added to the page.
    ''' </summary>
    Private Sub BarButtonItem30_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Me.taskAdminPage.SelectedTabPage = Me.XtraTabPage2
        Me.XtraTabPage2.Controls.Clear()
        Dim oTaskContainer As New frmViewTasks
        oTaskContainer.myDad = Me.myDad
        oTaskContainer.TopLevel = False
        oTaskContainer.Visible = True
        oTaskContainer.Dock = Windows.Forms.DockStyle.Fill
        oTaskContainer.BringToFront()
        Me.XtraTabPage2.Controls.Add(oTaskContainer)
        oTaskContainer.XtraTabControl1.SelectedTabPageIndex = 2


    End Sub

    ''' <summary>
    ''' Follows the same embedding pattern with the assignment form and forces its inner tab control
    ''' onto the first tab.
    ''' </summary>
    Private Sub BarButtonItem19_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem19.ItemClick
        Me.taskAdminPage.SelectedTabPage = Me.XtraTabPage2
        Me.XtraTabPage2.Controls.Clear()
        Dim oTaskContainer As New frmTaskAssign
        oTaskContainer.myDad = Me.myDad
        oTaskContainer.TopLevel = False
        oTaskContainer.Visible = True
        oTaskContainer.Dock = Windows.Forms.DockStyle.Fill
        oTaskContainer.BringToFront()
        Me.XtraTabPage2.Controls.Add(oTaskContainer)
        oTaskContainer.XtraTabControl1.SelectedTabPageIndex = 0
    End Sub


    ''' <summary>
    ''' Opens the task view in individual mode for the current user. The s3Staff row whose userid
    ''' matches myDad.UserId supplies the staff ID and the display name.
    ''' </summary>
    Private Sub BarButtonItem31_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Me.taskAdminPage.SelectedTabPage = Me.XtraTabPage2
        Me.XtraTabPage2.Controls.Clear()
        Dim RS As ADODB.Recordset
        Dim staffCmd As New ADODB.Command
        staffCmd.ActiveConnection = myDad.myConnection
        staffCmd.CommandText = "select * from s3Staff where userid = ?"
        ' The user ID is bound as a 255-character Unicode input parameter instead of being
        ' concatenated into the SQL text.
        staffCmd.Parameters.Append(staffCmd.CreateParameter("userid", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, CStr(myDad.UserId)))
        RS = staffCmd.Execute()
        Dim oTaskContainer As New frmViewTasks
        oTaskContainer.myDad = Me.myDad
        oTaskContainer.view = "ind"
        ' With no matching staff row, viewStaffID and staffName keep whatever values the view
        ' starts with, and the view still opens.
        If RS.EOF = False Then
            RS.MoveFirst()
            oTaskContainer.viewStaffID = RS("sysID").Value
            ' The display name is the forename, one space, then the surname.
            oTaskContainer.staffName = RS("Forename").Value & " " & RS("Surname").Value
        End If
        RS.Close()
        oTaskContainer.TopLevel = False
        oTaskContainer.Visible = True
        oTaskContainer.Dock = Windows.Forms.DockStyle.Fill
        oTaskContainer.BringToFront()
        Me.XtraTabPage2.Controls.Add(oTaskContainer)
    End Sub

    Private Sub BarButtonItem21_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem21.ItemClick

    End Sub

    ''' <summary>
    ''' Picks the help title from the hovered control's Text. Because sender is late bound, the
    ''' lookup happens at run time, and the title falls back to "Help" when that lookup throws or
    ''' the text is empty.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        Dim hHelp As String
        Try
            hHelp = sender.text
        Catch ex As Exception
            hHelp = "Help"
        End Try

        If hHelp = "" Then hHelp = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, hHelp, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the tree depth first, so a control's children are hooked before the control itself and
    ''' every nested control gets the MouseHover handler. Running it twice on the same tree adds the
    ''' handler twice, which gives two help calls per hover.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)

        Dim objControl As Control
        For Each objControl In ParentCont.Controls
            If objControl.Controls.Count > 0 Then ItterateControls(objControl)
            ' Any exception while adding the handler is swallowed, so one control cannot stop the
            ' rest of the walk.
            Try
                AddHandler objControl.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next

    End Sub

    ''' <summary>
    ''' Starts the walk at the form itself, so every control on it gets hover help.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ItterateControls(Me)
    End Sub

    Partial Public Class MyCustomEditForm
        Inherits Form
        ''' <summary>
        ''' apt starts as a blank Appointment and is replaced through SetAppointment. The load
        ''' handler reads its LabelId, StatusId, Subject, Start and Description, so the appointment
        ''' must be set before the form loads.
        ''' </summary>
        Private apt As DevExpress.XtraScheduler.Appointment = New DevExpress.XtraScheduler.Appointment
        Private WithEvents btnUpdate As DevExpress.XtraEditors.SimpleButton = New DevExpress.XtraEditors.SimpleButton
        Private WithEvents btnOK As DevExpress.XtraEditors.SimpleButton = New DevExpress.XtraEditors.SimpleButton
        Private WithEvents btnDelete As DevExpress.XtraEditors.SimpleButton = New DevExpress.XtraEditors.SimpleButton
        Private WithEvents btnViewChild As DevExpress.XtraEditors.SimpleButton = New DevExpress.XtraEditors.SimpleButton
        Private WithEvents btnViewParent As DevExpress.XtraEditors.SimpleButton = New DevExpress.XtraEditors.SimpleButton
        Private aptSubject As DevExpress.XtraEditors.TextEdit = New DevExpress.XtraEditors.TextEdit
        Private aptStartDate As DateTimePicker = New DateTimePicker
        Private aptRemindDate As DateTimePicker = New DateTimePicker
        Private aptAssignedTo As DevExpress.XtraEditors.LabelControl = New DevExpress.XtraEditors.LabelControl
        Private aptPriority As ComboBox = New ComboBox
        Private aptDescription As DevExpress.XtraEditors.MemoEdit = New DevExpress.XtraEditors.MemoEdit
        Private aptStatus As ComboBox = New ComboBox
        Private lblSubject As DevExpress.XtraEditors.LabelControl = New DevExpress.XtraEditors.LabelControl
        Private lblStartDate As DevExpress.XtraEditors.LabelControl = New DevExpress.XtraEditors.LabelControl
        Private lblRemindDate As DevExpress.XtraEditors.LabelControl = New DevExpress.XtraEditors.LabelControl
        Private lblAssignedTo As DevExpress.XtraEditors.LabelControl = New DevExpress.XtraEditors.LabelControl
        Private lblPriority As DevExpress.XtraEditors.LabelControl = New DevExpress.XtraEditors.LabelControl
        Private lblDesc As DevExpress.XtraEditors.LabelControl = New DevExpress.XtraEditors.LabelControl
        Private lblStatus As DevExpress.XtraEditors.LabelControl = New DevExpress.XtraEditors.LabelControl
        Private lblUpdateMess As DevExpress.XtraEditors.LabelControl = New DevExpress.XtraEditors.LabelControl
        Private childTasks As Boolean
        Private parentTasks As Boolean
        Public priorityID As Integer '@ The id of the priority of the alert
        Public SchedulerControl1 As DevExpress.XtraScheduler.SchedulerControl
        ''' <summary>
        ''' Every query in this class goes through myDad's connections: myConnection for ADO and
        ''' myOleConnection for OLE DB.
        ''' </summary>
        Public myDad As frmBellerophon = New frmBellerophon

        Public Sub SetAppointment(ByVal newApt As DevExpress.XtraScheduler.Appointment)
            apt = newApt
        End Sub

        ''' <summary>
        ''' Returns an open reader over the child task IDs linked to taskID in AGTASKCHILD. The
        ''' caller owns the reader and closes it, as the load handler does before running the parent
        ''' query on the same connection.
        ''' </summary>
        Private Function taskChildren(ByVal taskID As Integer) As System.Data.OleDb.OleDbDataReader

            Dim cmd As New OleDb.OleDbCommand
            cmd.Connection = myDad.myOleConnection
            cmd.CommandText = "SELECT sysChildTask FROM AGTASKCHILD WHERE sysTaskAdmin = ?"
            cmd.Parameters.AddWithValue("sysTaskAdmin", taskID)
            Dim dRead As OleDb.OleDbDataReader = cmd.ExecuteReader
            Return dRead

        End Function

        ''' <summary>
        ''' Uses the same query shape against agTASKPARENT and returns parent task IDs for the given
        ''' task.
        ''' </summary>
        Private Function taskParent(ByVal taskID As Integer) As System.Data.OleDb.OleDbDataReader

            Dim cmd As New OleDb.OleDbCommand
            cmd.Connection = myDad.myOleConnection
            cmd.CommandText = "SELECT sysParentTask FROM agTASKPARENT WHERE sysTaskAdmin = ?"
            cmd.Parameters.AddWithValue("sysTaskAdmin", taskID)
            Dim dRead As OleDb.OleDbDataReader = cmd.ExecuteReader
            Return dRead

        End Function

        ''' <summary>
        ''' Builds the whole editor in code in this order: priorities, the alert row, the child and
        ''' parent buttons, the layout, and finally the field values.
        ''' </summary>
        Private Sub CustomEditForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

            Dim RS As New ADODB.Recordset
            RS.ActiveConnection = myDad.myConnection
            RS.Open("SELECT * FROM dbo.agALERTPRIORITY ORDER BY SYSPRIORITYID")

            RS.MoveFirst()

            aptPriority.Height = 20
            aptPriority.DropDownStyle = ComboBoxStyle.DropDown

            ' Priorities are added in sysPriorityID order, so the dropdown order follows the IDs.
            Do While RS.EOF = False

                aptPriority.Items.Add(RS("Priority").Value)
                ' The appointment's LabelId is compared with sysPriorityID, and the matching
                ' priority becomes selected. If no ID matches, no priority is selected.
                If apt.LabelId = RS("sysPriorityID").Value Then
                    aptPriority.SelectedItem = RS("Priority").Value
                End If

                RS.MoveNext()

            Loop

            RS.Close()

            Dim RS1 As New ADODB.Recordset

            ' apt.StatusId is passed as the sysAlertID key. Everything below that reads RS1
            ' checks first that this returned at least one row.
            RS1 = getAlertDetails(apt.StatusId)
            Dim hasAlert As Boolean = Not RS1.EOF

            ' Uses a fixed position and a 350 by 550 size, and every control below is placed at
            ' absolute coordinates inside that area.
            Me.Location = New Point(300, 300)
            Me.Text = apt.Subject

            Me.Size = New Drawing.Size(350, 550)

            aptStartDate.Format = DateTimePickerFormat.Custom
            ' H is the 24-hour hour without a leading zero, so 9:05 in the morning shows as 9:05
            ' and 9:05 in the evening as 21:05.
            aptStartDate.CustomFormat = "dd MMMMM yyyy - H:mm"

            aptRemindDate.Format = DateTimePickerFormat.Custom
            aptRemindDate.CustomFormat = "dd MMMMM yyyy - H:mm"

            aptStartDate.Width = 190
            aptRemindDate.Width = 190

            aptStatus.Items.Add("Open")
            aptStatus.Items.Add("Closed")

            aptStatus.Height = 20
            aptStatus.DropDownStyle = ComboBoxStyle.DropDown

            Dim returnVal As Integer = 0
            ' The alert's systaskassign value names the task whose links are checked. No alert, or
            ' a value of zero, skips both lookups.
            If hasAlert Then returnVal = RS1("systaskassign").Value
            If returnVal > 0 Then
                Dim dChild As OleDb.OleDbDataReader = taskChildren(returnVal)
                ' The child and parent buttons are added only when links exist, so a task with no
                ' links shows neither button.
                If dChild.HasRows Then
                    Me.Controls.Add(btnViewChild)
                    btnViewChild.Text = "Child Tasks"
                End If
                dChild.Close()
                Dim dParent As OleDb.OleDbDataReader = taskParent(returnVal)
                If dParent.HasRows Then
                    Me.Controls.Add(btnViewParent)
                    btnViewParent.Text = "Parent Tasks"
                End If
                dParent.Close()
            End If

            ' Status is compared with the two fixed items, and any other value, or no alert at
            ' all, leaves the status box unselected.
            If hasAlert AndAlso RS1("Status").Value = "Open" Then
                aptStatus.SelectedItem = "Open"
            ElseIf hasAlert AndAlso RS1("status").Value = "Closed" Then
                aptStatus.SelectedItem = "Closed"
            End If

            ' Each label sits at x 15 and its editor at x 105 on the same row. The rows are 40
            ' then 50 pixels apart, and the notes row gets 100 pixels for the multi-line editor.
            lblSubject.Location = New Point(15, 15)
            aptSubject.Location = New Point(105, 15)
            lblStartDate.Location = New Point(15, 55)
            aptStartDate.Location = New Point(105, 55)
            lblRemindDate.Location = New Point(15, 105)
            aptRemindDate.Location = New Point(105, 105)
            lblAssignedTo.Location = New Point(15, 155)
            aptAssignedTo.Location = New Point(105, 155)
            lblPriority.Location = New Point(15, 205)
            aptPriority.Location = New Point(105, 205)
            lblDesc.Location = New Point(15, 255)
            aptDescription.Location = New Point(105, 255)
            lblStatus.Location = New Point(15, 355)
            aptStatus.Location = New Point(105, 355)
            btnOK.Location = New Point(15, 400)
            btnUpdate.Size = New Drawing.Size(150, 23)
            btnUpdate.Location = New Point(15, 400)
            btnDelete.Size = New Drawing.Size(150, 23)
            btnDelete.Location = New Point(150, 400)
            lblUpdateMess.Location = New Point(15, 450)
            btnViewChild.Location = New Point(15, 480)
            btnViewParent.Location = New Point(150, 480)

            Me.Controls.Add(lblSubject)
            Me.Controls.Add(aptSubject)
            Me.Controls.Add(lblStartDate)
            Me.Controls.Add(aptStartDate)
            Me.Controls.Add(lblRemindDate)
            Me.Controls.Add(aptRemindDate)
            Me.Controls.Add(lblAssignedTo)
            Me.Controls.Add(aptAssignedTo)
            Me.Controls.Add(lblPriority)
            Me.Controls.Add(aptPriority)
            Me.Controls.Add(lblDesc)
            Me.Controls.Add(aptDescription)
            Me.Controls.Add(lblStatus)
            Me.Controls.Add(aptStatus)
            Me.Controls.Add(btnUpdate)
            Me.Controls.Add(btnDelete)
            Me.Controls.Add(lblUpdateMess)

            lblSubject.Text = "Subject"
            lblStartDate.Text = "Start Date"
            lblRemindDate.Text = "Remind Date"
            lblAssignedTo.Text = "Assign To"
            lblPriority.Text = "Priority"
            lblDesc.Text = "Notes"
            lblStatus.Text = "Status"

            btnUpdate.Text = "Update Alert"
            btnDelete.Text = "Delete Alert"
            btnOK.Text = "OK"

            aptSubject.Text = apt.Subject
            aptStartDate.Text = apt.Start
            If hasAlert Then
                ' The remind date and the assignee's name come from the alert row joined to
                ' s3STAFF, and without an alert both stay blank.
                aptRemindDate.Text = RS1("dRemindDate").Value
                aptAssignedTo.Text = RS1("ForeName").Value & " " & RS1("Surname").Value
            End If

            aptDescription.Text = apt.Description
            ' RS1 is closed only after its last field has been read.
            RS1.Close()

        End Sub

        ''' <summary>
        ''' Looks up one alert by sysAlertID, joined to its staff row through sysStaffID, and
        ''' returns the open recordset for the caller to read and close. The ID is bound as a
        ''' 255-character Unicode parameter.
        ''' </summary>
        Public Function getAlertDetails(ByVal alertID As String) As ADODB.Recordset
            Dim myRecordset As ADODB.Recordset
            Dim alertCmd As New ADODB.Command
            alertCmd.ActiveConnection = myDad.myConnection
            alertCmd.CommandText = "SELECT * FROM dbo.agALERTS INNER JOIN dbo.s3STAFF ON dbo.agALERTS.sysStaffID = dbo.s3STAFF.SYSID WHERE sysAlertID = ?"
            alertCmd.Parameters.Append(alertCmd.CreateParameter("sysAlertID", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, alertID))
            myRecordset = alertCmd.Execute()
            Return myRecordset
        End Function

    End Class

End Class
