Partial Class frmTaskAdmin
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Me.rbNewTask = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Me.tbAlertsAdmin = New System.Windows.Forms.TabPage
    Me.AlertAdminPage = New DevExpress.XtraTab.XtraTabControl
    Me.tbAddTaskAlert = New DevExpress.XtraTab.XtraTabPage
    Me.pnlAlert = New DevExpress.XtraEditors.PanelControl
    Me.memAlert = New DevExpress.XtraEditors.MemoEdit
    Me.lblAlert3 = New DevExpress.XtraEditors.LabelControl
    Me.lblAlert4 = New DevExpress.XtraEditors.LabelControl
    Me.txtAssignee = New System.Windows.Forms.TextBox
    Me.lblAssignee = New System.Windows.Forms.Label
    Me.btnAlert = New System.Windows.Forms.Button
    Me.txtAlertName = New System.Windows.Forms.TextBox
    Me.lblAlertName = New System.Windows.Forms.Label
    Me.lblAlert2 = New System.Windows.Forms.Label
    Me.lblAlert1 = New System.Windows.Forms.Label
    Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage
    Me.RibbonControl2 = New DevExpress.XtraBars.Ribbon.RibbonControl
    Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
    Me.brBtnViewAllAlerts = New DevExpress.XtraBars.BarButtonItem
    Me.brBtnViewDeptAlerts = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem23 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem26 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem27 = New DevExpress.XtraBars.BarButtonItem
    Me.RibbonPage3 = New DevExpress.XtraBars.Ribbon.RibbonPage
    Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Me.RibbonPageGroup13 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Me.SchedulerStorage1 = New DevExpress.XtraScheduler.SchedulerStorage(Me.components)
    Me.tbTaskAdmin = New System.Windows.Forms.TabPage
    Me.lsbAssignChildTasks = New DevExpress.XtraEditors.ListBoxControl
    Me.lsbEditTask = New DevExpress.XtraEditors.ListBoxControl
    Me.taskAdminPage = New DevExpress.XtraTab.XtraTabControl
    Me.tbAssignRoleTask = New DevExpress.XtraTab.XtraTabPage
    Me.pnlAssignRoleTask = New DevExpress.XtraEditors.PanelControl
    Me.Button8 = New System.Windows.Forms.Button
    Me.lbCustID = New DevExpress.XtraEditors.ListBoxControl
    Me.lblStaffRole = New DevExpress.XtraEditors.LabelControl
    Me.lblNumCustFound = New DevExpress.XtraEditors.LabelControl
    Me.lbStaffCustRole = New DevExpress.XtraEditors.ListBoxControl
    Me.btnCustSearch = New System.Windows.Forms.Button
    Me.txtCustNameSearch = New DevExpress.XtraEditors.TextEdit
    Me.lbCustomer = New DevExpress.XtraEditors.ListBoxControl
    Me.cmbCustRole = New DevExpress.XtraEditors.ComboBoxEdit
    Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
    Me.lblTask = New DevExpress.XtraEditors.LabelControl
    Me.tbAssignStaffTask = New DevExpress.XtraTab.XtraTabPage
    Me.pnlAssignStaffTask = New DevExpress.XtraEditors.PanelControl
    Me.btnStaffAssignTask = New System.Windows.Forms.Button
    Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
    Me.ListBoxControl1 = New DevExpress.XtraEditors.ListBoxControl
    Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
    Me.btnStaffSearch = New System.Windows.Forms.Button
    Me.txtStaffSearch = New System.Windows.Forms.TextBox
    Me.lblAssignTo = New DevExpress.XtraEditors.LabelControl
    Me.lsbStaff = New DevExpress.XtraEditors.ListBoxControl
    Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
    Me.btnTaskFind = New System.Windows.Forms.Button
    Me.lblResults = New DevExpress.XtraEditors.LabelControl
    Me.lblAction = New DevExpress.XtraEditors.LabelControl
    Me.txtTaskEdit = New DevExpress.XtraEditors.TextEdit
    Me.Label2 = New System.Windows.Forms.Label
    Me.Label1 = New System.Windows.Forms.Label
    Me.lsbEditTaskID = New DevExpress.XtraEditors.ListBoxControl
    Me.lsbChildID = New DevExpress.XtraEditors.ListBoxControl
    Me.lsbParentID = New DevExpress.XtraEditors.ListBoxControl
    Me.memChildArrayContents = New DevExpress.XtraEditors.MemoEdit
    Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl
    Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem9 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem10 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem11 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem19 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem20 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem30 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem31 = New DevExpress.XtraBars.BarButtonItem
    Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage
    Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Me.RibbonPageGroup9 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Me.RibbonPageGroup10 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Me.RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage
    Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Me.RibbonPage4 = New DevExpress.XtraBars.Ribbon.RibbonPage
    Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Me.tbTaskAlerts = New System.Windows.Forms.TabControl
    Me.TabPage1 = New System.Windows.Forms.TabPage
    Me.CustAdminPage = New DevExpress.XtraTab.XtraTabControl
    Me.tbCustViewTask = New DevExpress.XtraTab.XtraTabPage
    Me.btnViewCustTasks = New System.Windows.Forms.Button
    Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl
    Me.lsbCustFoundID = New DevExpress.XtraEditors.ListBoxControl
    Me.Button2 = New System.Windows.Forms.Button
    Me.txtCustTaskSearch = New DevExpress.XtraEditors.TextEdit
    Me.lsbCustFound = New DevExpress.XtraEditors.ListBoxControl
    Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl
    Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
    Me.RibbonControl3 = New DevExpress.XtraBars.Ribbon.RibbonControl
    Me.BarButtonItem12 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem13 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem14 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem15 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem16 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem21 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem22 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem29 = New DevExpress.XtraBars.BarButtonItem
    Me.RibbonPage6 = New DevExpress.XtraBars.Ribbon.RibbonPage
    Me.RibbonPageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Me.RibbonPageGroup7 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Me.RibbonPageGroup11 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Me.tbEvents = New System.Windows.Forms.TabPage
    Me.EventAdminPage = New DevExpress.XtraTab.XtraTabControl
    Me.tbAddEvent = New DevExpress.XtraTab.XtraTabPage
    Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
    Me.RibbonControl4 = New DevExpress.XtraBars.Ribbon.RibbonControl
    Me.BarButtonItem24 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem25 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem28 = New DevExpress.XtraBars.BarButtonItem
    Me.RibbonPage5 = New DevExpress.XtraBars.Ribbon.RibbonPage
    Me.RibbonPageGroup14 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Me.ListBoxControl2 = New DevExpress.XtraEditors.ListBoxControl
    Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl
    Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl
    Me.ComboBox5 = New System.Windows.Forms.ComboBox
    Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl
    Me.Button3 = New System.Windows.Forms.Button
    Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
    Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl
    Me.ListBoxControl3 = New DevExpress.XtraEditors.ListBoxControl
    Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl
    Me.ListBoxControl4 = New DevExpress.XtraEditors.ListBoxControl
    Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl
    Me.Button4 = New System.Windows.Forms.Button
    Me.TextBox1 = New System.Windows.Forms.TextBox
    Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl
    Me.ListBoxControl5 = New DevExpress.XtraEditors.ListBoxControl
    Me.ListBoxControl7 = New DevExpress.XtraEditors.ListBoxControl
    Me.Button5 = New System.Windows.Forms.Button
    Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
    Me.LabelControl37 = New DevExpress.XtraEditors.LabelControl
    Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
    Me.LabelControl38 = New DevExpress.XtraEditors.LabelControl
    Me.Button6 = New System.Windows.Forms.Button
    Me.RibbonPageGroup8 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Me.BarButtonItem18 = New DevExpress.XtraBars.BarButtonItem
    Me.RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Me.BarButtonItem17 = New DevExpress.XtraBars.BarButtonItem
    Me.RibbonPageGroup12 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Me.tbAlertsAdmin.SuspendLayout()
    CType(Me.AlertAdminPage, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.AlertAdminPage.SuspendLayout()
    Me.tbAddTaskAlert.SuspendLayout()
    CType(Me.pnlAlert, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pnlAlert.SuspendLayout()
    CType(Me.memAlert.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.tbTaskAdmin.SuspendLayout()
    CType(Me.lsbAssignChildTasks, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lsbEditTask, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.taskAdminPage, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.taskAdminPage.SuspendLayout()
    Me.tbAssignRoleTask.SuspendLayout()
    CType(Me.pnlAssignRoleTask, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pnlAssignRoleTask.SuspendLayout()
    CType(Me.lbCustID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lbStaffCustRole, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtCustNameSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lbCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbCustRole.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.tbAssignStaffTask.SuspendLayout()
    CType(Me.pnlAssignStaffTask, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pnlAssignStaffTask.SuspendLayout()
    CType(Me.ListBoxControl1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lsbStaff, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtTaskEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lsbEditTaskID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lsbChildID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lsbParentID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.memChildArrayContents.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.tbTaskAlerts.SuspendLayout()
    Me.TabPage1.SuspendLayout()
    CType(Me.CustAdminPage, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.CustAdminPage.SuspendLayout()
    Me.tbCustViewTask.SuspendLayout()
    CType(Me.lsbCustFoundID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtCustTaskSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lsbCustFound, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.tbEvents.SuspendLayout()
    CType(Me.EventAdminPage, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.EventAdminPage.SuspendLayout()
    CType(Me.ListBoxControl2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ListBoxControl3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ListBoxControl4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ListBoxControl5, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ListBoxControl7, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'rbNewTask
    '
    Me.rbNewTask.KeyTip = ""
    Me.rbNewTask.Name = "rbNewTask"
    Me.rbNewTask.ShowCaptionButton = False
    Me.rbNewTask.Text = "Add/Edit Task"
    '
    'tbAlertsAdmin
    '
    Me.tbAlertsAdmin.Controls.Add(Me.AlertAdminPage)
    Me.tbAlertsAdmin.Controls.Add(Me.RibbonControl2)
    Me.tbAlertsAdmin.Location = New System.Drawing.Point(4, 22)
    Me.tbAlertsAdmin.Name = "tbAlertsAdmin"
    Me.tbAlertsAdmin.Padding = New System.Windows.Forms.Padding(3)
    Me.tbAlertsAdmin.Size = New System.Drawing.Size(697, 572)
    Me.tbAlertsAdmin.TabIndex = 1
    Me.tbAlertsAdmin.Text = "Alerts"
    Me.tbAlertsAdmin.UseVisualStyleBackColor = True
    '
    'AlertAdminPage
    '
    Me.AlertAdminPage.Dock = System.Windows.Forms.DockStyle.Fill
    Me.AlertAdminPage.Location = New System.Drawing.Point(3, 122)
    Me.AlertAdminPage.Name = "AlertAdminPage"
    Me.AlertAdminPage.SelectedTabPage = Me.tbAddTaskAlert
    Me.AlertAdminPage.Size = New System.Drawing.Size(691, 447)
    Me.AlertAdminPage.TabIndex = 4
    Me.AlertAdminPage.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tbAddTaskAlert, Me.XtraTabPage4})
    Me.AlertAdminPage.Text = "XtraTabControl1"
    '
    'tbAddTaskAlert
    '
    Me.tbAddTaskAlert.Controls.Add(Me.pnlAlert)
    Me.tbAddTaskAlert.Name = "tbAddTaskAlert"
    Me.tbAddTaskAlert.Size = New System.Drawing.Size(682, 417)
    Me.tbAddTaskAlert.Text = "tbAddTaskAlert"
    '
    'pnlAlert
    '
    Me.pnlAlert.Controls.Add(Me.memAlert)
    Me.pnlAlert.Controls.Add(Me.lblAlert3)
    Me.pnlAlert.Controls.Add(Me.lblAlert4)
    Me.pnlAlert.Controls.Add(Me.txtAssignee)
    Me.pnlAlert.Controls.Add(Me.lblAssignee)
    Me.pnlAlert.Controls.Add(Me.btnAlert)
    Me.pnlAlert.Controls.Add(Me.txtAlertName)
    Me.pnlAlert.Controls.Add(Me.lblAlertName)
    Me.pnlAlert.Controls.Add(Me.lblAlert2)
    Me.pnlAlert.Controls.Add(Me.lblAlert1)
    Me.pnlAlert.Dock = System.Windows.Forms.DockStyle.Fill
    Me.pnlAlert.Location = New System.Drawing.Point(0, 0)
    Me.pnlAlert.Name = "pnlAlert"
    Me.pnlAlert.Size = New System.Drawing.Size(682, 417)
    Me.pnlAlert.TabIndex = 1
    '
    'memAlert
    '
    Me.memAlert.Location = New System.Drawing.Point(100, 182)
    Me.memAlert.Name = "memAlert"
    Me.memAlert.Size = New System.Drawing.Size(160, 96)
    Me.memAlert.TabIndex = 11
    '
    'lblAlert3
    '
    Me.lblAlert3.Appearance.ForeColor = System.Drawing.Color.Black
    Me.lblAlert3.Appearance.Options.UseForeColor = True
    Me.lblAlert3.Location = New System.Drawing.Point(14, 185)
    Me.lblAlert3.Name = "lblAlert3"
    Me.lblAlert3.Size = New System.Drawing.Size(35, 13)
    Me.lblAlert3.TabIndex = 10
    Me.lblAlert3.Text = "Notes: "
    '
    'lblAlert4
    '
    Me.lblAlert4.Appearance.ForeColor = System.Drawing.Color.Black
    Me.lblAlert4.Appearance.Options.UseForeColor = True
    Me.lblAlert4.Location = New System.Drawing.Point(14, 341)
    Me.lblAlert4.Name = "lblAlert4"
    Me.lblAlert4.Size = New System.Drawing.Size(39, 13)
    Me.lblAlert4.TabIndex = 9
    Me.lblAlert4.Text = "lblAlert4"
    Me.lblAlert4.Visible = False
    '
    'txtAssignee
    '
    Me.txtAssignee.Location = New System.Drawing.Point(100, 140)
    Me.txtAssignee.Name = "txtAssignee"
    Me.txtAssignee.Size = New System.Drawing.Size(160, 20)
    Me.txtAssignee.TabIndex = 7
    '
    'lblAssignee
    '
    Me.lblAssignee.AutoSize = True
    Me.lblAssignee.Location = New System.Drawing.Point(11, 141)
    Me.lblAssignee.Name = "lblAssignee"
    Me.lblAssignee.Size = New System.Drawing.Size(80, 13)
    Me.lblAssignee.TabIndex = 6
    Me.lblAssignee.Text = "Alert Assignee:"
    '
    'btnAlert
    '
    Me.btnAlert.Location = New System.Drawing.Point(10, 298)
    Me.btnAlert.Name = "btnAlert"
    Me.btnAlert.Size = New System.Drawing.Size(75, 23)
    Me.btnAlert.TabIndex = 5
    Me.btnAlert.Text = "Add Alert"
    Me.btnAlert.UseVisualStyleBackColor = True
    '
    'txtAlertName
    '
    Me.txtAlertName.Location = New System.Drawing.Point(100, 100)
    Me.txtAlertName.Name = "txtAlertName"
    Me.txtAlertName.Size = New System.Drawing.Size(160, 20)
    Me.txtAlertName.TabIndex = 4
    '
    'lblAlertName
    '
    Me.lblAlertName.AutoSize = True
    Me.lblAlertName.Location = New System.Drawing.Point(11, 101)
    Me.lblAlertName.Name = "lblAlertName"
    Me.lblAlertName.Size = New System.Drawing.Size(57, 13)
    Me.lblAlertName.TabIndex = 3
    Me.lblAlertName.Text = "Alert Title:"
    '
    'lblAlert2
    '
    Me.lblAlert2.AutoSize = True
    Me.lblAlert2.Location = New System.Drawing.Point(11, 57)
    Me.lblAlert2.Name = "lblAlert2"
    Me.lblAlert2.Size = New System.Drawing.Size(46, 13)
    Me.lblAlert2.TabIndex = 2
    Me.lblAlert2.Text = "lblAlert2"
    '
    'lblAlert1
    '
    Me.lblAlert1.AutoSize = True
    Me.lblAlert1.Location = New System.Drawing.Point(11, 15)
    Me.lblAlert1.Name = "lblAlert1"
    Me.lblAlert1.Size = New System.Drawing.Size(46, 13)
    Me.lblAlert1.TabIndex = 1
    Me.lblAlert1.Text = "lblAlert1"
    '
    'XtraTabPage4
    '
    Me.XtraTabPage4.Name = "XtraTabPage4"
    Me.XtraTabPage4.Size = New System.Drawing.Size(682, 417)
    Me.XtraTabPage4.Text = "XtraTabPage4"
    '
    'RibbonControl2
    '
    Me.RibbonControl2.ApplicationButtonKeyTip = ""
    Me.RibbonControl2.ApplicationIcon = Nothing
    Me.RibbonControl2.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.brBtnViewAllAlerts, Me.brBtnViewDeptAlerts, Me.BarButtonItem23, Me.BarButtonItem26, Me.BarButtonItem27})
    Me.RibbonControl2.Location = New System.Drawing.Point(3, 3)
    Me.RibbonControl2.MaxItemId = 12
    Me.RibbonControl2.Name = "RibbonControl2"
    Me.RibbonControl2.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage3})
    Me.RibbonControl2.SelectedPage = Me.RibbonPage3
    Me.RibbonControl2.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Show
    Me.RibbonControl2.Size = New System.Drawing.Size(691, 119)
    '
    'BarButtonItem1
    '
    Me.BarButtonItem1.Caption = "Add"
    Me.BarButtonItem1.Id = 0
    Me.BarButtonItem1.Name = "BarButtonItem1"
    Me.BarButtonItem1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'BarButtonItem2
    '
    Me.BarButtonItem2.Caption = "Edit"
    Me.BarButtonItem2.Id = 1
    Me.BarButtonItem2.Name = "BarButtonItem2"
    Me.BarButtonItem2.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'BarButtonItem3
    '
    Me.BarButtonItem3.Caption = "Delete"
    Me.BarButtonItem3.Id = 2
    Me.BarButtonItem3.Name = "BarButtonItem3"
    Me.BarButtonItem3.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'brBtnViewAllAlerts
    '
    Me.brBtnViewAllAlerts.Caption = "View All"
    Me.brBtnViewAllAlerts.Id = 3
    Me.brBtnViewAllAlerts.Name = "brBtnViewAllAlerts"
    Me.brBtnViewAllAlerts.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'brBtnViewDeptAlerts
    '
    Me.brBtnViewDeptAlerts.Caption = "Department Alerts"
    Me.brBtnViewDeptAlerts.Id = 4
    Me.brBtnViewDeptAlerts.Name = "brBtnViewDeptAlerts"
    Me.brBtnViewDeptAlerts.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'BarButtonItem23
    '
    Me.BarButtonItem23.Caption = "View All"
    Me.BarButtonItem23.Id = 9
    Me.BarButtonItem23.Name = "BarButtonItem23"
    Me.BarButtonItem23.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'BarButtonItem26
    '
    Me.BarButtonItem26.Caption = "View Department Alerts"
    Me.BarButtonItem26.Id = 10
    Me.BarButtonItem26.Name = "BarButtonItem26"
    Me.BarButtonItem26.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'BarButtonItem27
    '
    Me.BarButtonItem27.Caption = "View Your Alerts"
    Me.BarButtonItem27.Id = 11
    Me.BarButtonItem27.Name = "BarButtonItem27"
    Me.BarButtonItem27.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'RibbonPage3
    '
    Me.RibbonPage3.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1, Me.RibbonPageGroup13})
    Me.RibbonPage3.KeyTip = ""
    Me.RibbonPage3.Name = "RibbonPage3"
    Me.RibbonPage3.Text = "Admin"
    '
    'RibbonPageGroup1
    '
    Me.RibbonPageGroup1.ItemLinks.Add(Me.BarButtonItem1)
    Me.RibbonPageGroup1.ItemLinks.Add(Me.BarButtonItem2)
    Me.RibbonPageGroup1.ItemLinks.Add(Me.BarButtonItem3)
    Me.RibbonPageGroup1.KeyTip = ""
    Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
    Me.RibbonPageGroup1.Text = "Admin"
    '
    'RibbonPageGroup13
    '
    Me.RibbonPageGroup13.ItemLinks.Add(Me.BarButtonItem27)
    Me.RibbonPageGroup13.ItemLinks.Add(Me.BarButtonItem26)
    Me.RibbonPageGroup13.ItemLinks.Add(Me.BarButtonItem23)
    Me.RibbonPageGroup13.KeyTip = ""
    Me.RibbonPageGroup13.Name = "RibbonPageGroup13"
    Me.RibbonPageGroup13.Text = "View"
    '
    'SchedulerStorage1
    '
    '
    'tbTaskAdmin
    '
    Me.tbTaskAdmin.Controls.Add(Me.lsbAssignChildTasks)
    Me.tbTaskAdmin.Controls.Add(Me.lsbEditTask)
    Me.tbTaskAdmin.Controls.Add(Me.taskAdminPage)
    Me.tbTaskAdmin.Controls.Add(Me.btnTaskFind)
    Me.tbTaskAdmin.Controls.Add(Me.lblResults)
    Me.tbTaskAdmin.Controls.Add(Me.lblAction)
    Me.tbTaskAdmin.Controls.Add(Me.txtTaskEdit)
    Me.tbTaskAdmin.Controls.Add(Me.Label2)
    Me.tbTaskAdmin.Controls.Add(Me.Label1)
    Me.tbTaskAdmin.Controls.Add(Me.lsbEditTaskID)
    Me.tbTaskAdmin.Controls.Add(Me.lsbChildID)
    Me.tbTaskAdmin.Controls.Add(Me.lsbParentID)
    Me.tbTaskAdmin.Controls.Add(Me.memChildArrayContents)
    Me.tbTaskAdmin.Controls.Add(Me.RibbonControl1)
    Me.tbTaskAdmin.Location = New System.Drawing.Point(4, 22)
    Me.tbTaskAdmin.Name = "tbTaskAdmin"
    Me.tbTaskAdmin.Padding = New System.Windows.Forms.Padding(3)
    Me.tbTaskAdmin.Size = New System.Drawing.Size(697, 572)
    Me.tbTaskAdmin.TabIndex = 0
    Me.tbTaskAdmin.Text = "Tasks"
    Me.tbTaskAdmin.UseVisualStyleBackColor = True
    '
    'lsbAssignChildTasks
    '
    Me.lsbAssignChildTasks.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lsbAssignChildTasks.Location = New System.Drawing.Point(526, 58)
    Me.lsbAssignChildTasks.Name = "lsbAssignChildTasks"
    Me.lsbAssignChildTasks.Size = New System.Drawing.Size(168, 64)
    Me.lsbAssignChildTasks.TabIndex = 74
    Me.lsbAssignChildTasks.Visible = False
    '
    'lsbEditTask
    '
    Me.lsbEditTask.AllowDrop = True
    Me.lsbEditTask.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lsbEditTask.CausesValidation = False
    Me.lsbEditTask.Location = New System.Drawing.Point(526, 29)
    Me.lsbEditTask.Name = "lsbEditTask"
    Me.lsbEditTask.Size = New System.Drawing.Size(168, 93)
    Me.lsbEditTask.TabIndex = 64
    Me.lsbEditTask.Visible = False
    '
    'taskAdminPage
    '
    Me.taskAdminPage.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.taskAdminPage.Dock = System.Windows.Forms.DockStyle.Fill
    Me.taskAdminPage.Location = New System.Drawing.Point(3, 122)
    Me.taskAdminPage.Name = "taskAdminPage"
    Me.taskAdminPage.SelectedTabPage = Me.tbAssignRoleTask
    Me.taskAdminPage.Size = New System.Drawing.Size(691, 447)
    Me.taskAdminPage.TabIndex = 72
    Me.taskAdminPage.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tbAssignRoleTask, Me.tbAssignStaffTask, Me.XtraTabPage2})
    Me.taskAdminPage.Text = "Add Task"
    '
    'tbAssignRoleTask
    '
    Me.tbAssignRoleTask.Controls.Add(Me.pnlAssignRoleTask)
    Me.tbAssignRoleTask.Name = "tbAssignRoleTask"
    Me.tbAssignRoleTask.Size = New System.Drawing.Size(682, 417)
    Me.tbAssignRoleTask.Text = "tbAssignRoleTask"
    '
    'pnlAssignRoleTask
    '
    Me.pnlAssignRoleTask.Controls.Add(Me.Button8)
    Me.pnlAssignRoleTask.Controls.Add(Me.lbCustID)
    Me.pnlAssignRoleTask.Controls.Add(Me.lblStaffRole)
    Me.pnlAssignRoleTask.Controls.Add(Me.lblNumCustFound)
    Me.pnlAssignRoleTask.Controls.Add(Me.lbStaffCustRole)
    Me.pnlAssignRoleTask.Controls.Add(Me.btnCustSearch)
    Me.pnlAssignRoleTask.Controls.Add(Me.txtCustNameSearch)
    Me.pnlAssignRoleTask.Controls.Add(Me.lbCustomer)
    Me.pnlAssignRoleTask.Controls.Add(Me.cmbCustRole)
    Me.pnlAssignRoleTask.Controls.Add(Me.LabelControl21)
    Me.pnlAssignRoleTask.Controls.Add(Me.lblTask)
    Me.pnlAssignRoleTask.Dock = System.Windows.Forms.DockStyle.Fill
    Me.pnlAssignRoleTask.Location = New System.Drawing.Point(0, 0)
    Me.pnlAssignRoleTask.Name = "pnlAssignRoleTask"
    Me.pnlAssignRoleTask.Size = New System.Drawing.Size(682, 417)
    Me.pnlAssignRoleTask.TabIndex = 70
    '
    'Button8
    '
    Me.Button8.Location = New System.Drawing.Point(542, 226)
    Me.Button8.Name = "Button8"
    Me.Button8.Size = New System.Drawing.Size(120, 23)
    Me.Button8.TabIndex = 82
    Me.Button8.Text = "AssignTask"
    Me.Button8.UseVisualStyleBackColor = True
    Me.Button8.Visible = False
    '
    'lbCustID
    '
    Me.lbCustID.Location = New System.Drawing.Point(6, 200)
    Me.lbCustID.Name = "lbCustID"
    Me.lbCustID.Size = New System.Drawing.Size(509, 24)
    Me.lbCustID.TabIndex = 72
    Me.lbCustID.Visible = False
    '
    'lblStaffRole
    '
    Me.lblStaffRole.Location = New System.Drawing.Point(2, 230)
    Me.lblStaffRole.Name = "lblStaffRole"
    Me.lblStaffRole.Size = New System.Drawing.Size(55, 13)
    Me.lblStaffRole.TabIndex = 71
    Me.lblStaffRole.Text = "lblStaffRole"
    '
    'lblNumCustFound
    '
    Me.lblNumCustFound.Location = New System.Drawing.Point(3, 78)
    Me.lblNumCustFound.Name = "lblNumCustFound"
    Me.lblNumCustFound.Size = New System.Drawing.Size(83, 13)
    Me.lblNumCustFound.TabIndex = 70
    Me.lblNumCustFound.Text = "lblNumCustFound"
    Me.lblNumCustFound.Visible = False
    '
    'lbStaffCustRole
    '
    Me.lbStaffCustRole.Location = New System.Drawing.Point(541, 98)
    Me.lbStaffCustRole.Name = "lbStaffCustRole"
    Me.lbStaffCustRole.Size = New System.Drawing.Size(120, 115)
    Me.lbStaffCustRole.TabIndex = 69
    Me.lbStaffCustRole.Visible = False
    '
    'btnCustSearch
    '
    Me.btnCustSearch.Location = New System.Drawing.Point(542, 42)
    Me.btnCustSearch.Name = "btnCustSearch"
    Me.btnCustSearch.Size = New System.Drawing.Size(119, 23)
    Me.btnCustSearch.TabIndex = 68
    Me.btnCustSearch.Text = "Find Customers"
    Me.btnCustSearch.UseVisualStyleBackColor = True
    Me.btnCustSearch.Visible = False
    '
    'txtCustNameSearch
    '
    Me.txtCustNameSearch.EditValue = "txtCustNameSearch"
    Me.txtCustNameSearch.Location = New System.Drawing.Point(326, 44)
    Me.txtCustNameSearch.Name = "txtCustNameSearch"
    Me.txtCustNameSearch.Size = New System.Drawing.Size(198, 20)
    Me.txtCustNameSearch.TabIndex = 67
    Me.txtCustNameSearch.Visible = False
    '
    'lbCustomer
    '
    Me.lbCustomer.Location = New System.Drawing.Point(3, 98)
    Me.lbCustomer.Name = "lbCustomer"
    Me.lbCustomer.Size = New System.Drawing.Size(512, 127)
    Me.lbCustomer.TabIndex = 66
    Me.lbCustomer.Visible = False
    '
    'cmbCustRole
    '
    Me.cmbCustRole.EditValue = "cmbCustRole"
    Me.cmbCustRole.Location = New System.Drawing.Point(188, 44)
    Me.cmbCustRole.Name = "cmbCustRole"
    Me.cmbCustRole.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbCustRole.Properties.Items.AddRange(New Object() {"Yes", "No"})
    Me.cmbCustRole.Size = New System.Drawing.Size(122, 20)
    Me.cmbCustRole.TabIndex = 64
    '
    'LabelControl21
    '
    Me.LabelControl21.Location = New System.Drawing.Point(-1, 46)
    Me.LabelControl21.Name = "LabelControl21"
    Me.LabelControl21.Size = New System.Drawing.Size(167, 13)
    Me.LabelControl21.TabIndex = 63
    Me.LabelControl21.Text = "Assign task to a customer job role?"
    '
    'lblTask
    '
    Me.lblTask.Location = New System.Drawing.Point(1, 14)
    Me.lblTask.Name = "lblTask"
    Me.lblTask.Size = New System.Drawing.Size(256, 13)
    Me.lblTask.TabIndex = 54
    Me.lblTask.Text = "You need to select a task in the top right hand corner"
    '
    'tbAssignStaffTask
    '
    Me.tbAssignStaffTask.Controls.Add(Me.pnlAssignStaffTask)
    Me.tbAssignStaffTask.Name = "tbAssignStaffTask"
    Me.tbAssignStaffTask.Size = New System.Drawing.Size(682, 417)
    Me.tbAssignStaffTask.Text = "tbAssignStaffTask"
    '
    'pnlAssignStaffTask
    '
    Me.pnlAssignStaffTask.Controls.Add(Me.btnStaffAssignTask)
    Me.pnlAssignStaffTask.Controls.Add(Me.LabelControl23)
    Me.pnlAssignStaffTask.Controls.Add(Me.ListBoxControl1)
    Me.pnlAssignStaffTask.Controls.Add(Me.LabelControl22)
    Me.pnlAssignStaffTask.Controls.Add(Me.btnStaffSearch)
    Me.pnlAssignStaffTask.Controls.Add(Me.txtStaffSearch)
    Me.pnlAssignStaffTask.Controls.Add(Me.lblAssignTo)
    Me.pnlAssignStaffTask.Controls.Add(Me.lsbStaff)
    Me.pnlAssignStaffTask.Dock = System.Windows.Forms.DockStyle.Fill
    Me.pnlAssignStaffTask.Location = New System.Drawing.Point(0, 0)
    Me.pnlAssignStaffTask.Name = "pnlAssignStaffTask"
    Me.pnlAssignStaffTask.Size = New System.Drawing.Size(682, 417)
    Me.pnlAssignStaffTask.TabIndex = 0
    '
    'btnStaffAssignTask
    '
    Me.btnStaffAssignTask.Location = New System.Drawing.Point(337, 148)
    Me.btnStaffAssignTask.Name = "btnStaffAssignTask"
    Me.btnStaffAssignTask.Size = New System.Drawing.Size(75, 23)
    Me.btnStaffAssignTask.TabIndex = 74
    Me.btnStaffAssignTask.Text = "Assign Task"
    Me.btnStaffAssignTask.UseVisualStyleBackColor = True
    Me.btnStaffAssignTask.Visible = False
    '
    'LabelControl23
    '
    Me.LabelControl23.Location = New System.Drawing.Point(5, 371)
    Me.LabelControl23.Name = "LabelControl23"
    Me.LabelControl23.Size = New System.Drawing.Size(72, 13)
    Me.LabelControl23.TabIndex = 71
    Me.LabelControl23.Text = "LabelControl23"
    Me.LabelControl23.Visible = False
    '
    'ListBoxControl1
    '
    Me.ListBoxControl1.Location = New System.Drawing.Point(475, 30)
    Me.ListBoxControl1.Name = "ListBoxControl1"
    Me.ListBoxControl1.Size = New System.Drawing.Size(120, 95)
    Me.ListBoxControl1.TabIndex = 68
    Me.ListBoxControl1.Visible = False
    '
    'LabelControl22
    '
    Me.LabelControl22.Location = New System.Drawing.Point(4, 11)
    Me.LabelControl22.Name = "LabelControl22"
    Me.LabelControl22.Size = New System.Drawing.Size(72, 13)
    Me.LabelControl22.TabIndex = 67
    Me.LabelControl22.Text = "LabelControl22"
    Me.LabelControl22.Visible = False
    '
    'btnStaffSearch
    '
    Me.btnStaffSearch.Location = New System.Drawing.Point(198, 30)
    Me.btnStaffSearch.Name = "btnStaffSearch"
    Me.btnStaffSearch.Size = New System.Drawing.Size(115, 23)
    Me.btnStaffSearch.TabIndex = 65
    Me.btnStaffSearch.Text = "Search For Staff"
    Me.btnStaffSearch.UseVisualStyleBackColor = True
    Me.btnStaffSearch.Visible = False
    '
    'txtStaffSearch
    '
    Me.txtStaffSearch.Location = New System.Drawing.Point(70, 30)
    Me.txtStaffSearch.Name = "txtStaffSearch"
    Me.txtStaffSearch.Size = New System.Drawing.Size(100, 20)
    Me.txtStaffSearch.TabIndex = 64
    Me.txtStaffSearch.Text = "txtStaffSearch"
    Me.txtStaffSearch.Visible = False
    '
    'lblAssignTo
    '
    Me.lblAssignTo.Location = New System.Drawing.Point(6, 30)
    Me.lblAssignTo.Name = "lblAssignTo"
    Me.lblAssignTo.Size = New System.Drawing.Size(53, 13)
    Me.lblAssignTo.TabIndex = 62
    Me.lblAssignTo.Text = "lblAssignTo"
    '
    'lsbStaff
    '
    Me.lsbStaff.Location = New System.Drawing.Point(339, 30)
    Me.lsbStaff.Name = "lsbStaff"
    Me.lsbStaff.Size = New System.Drawing.Size(120, 95)
    Me.lsbStaff.TabIndex = 63
    Me.lsbStaff.Visible = False
    '
    'XtraTabPage2
    '
    Me.XtraTabPage2.Name = "XtraTabPage2"
    Me.XtraTabPage2.Size = New System.Drawing.Size(682, 417)
    Me.XtraTabPage2.Text = "XtraTabPage2"
    '
    'btnTaskFind
    '
    Me.btnTaskFind.Anchor = System.Windows.Forms.AnchorStyles.Top
    Me.btnTaskFind.Location = New System.Drawing.Point(445, 94)
    Me.btnTaskFind.Name = "btnTaskFind"
    Me.btnTaskFind.Size = New System.Drawing.Size(75, 23)
    Me.btnTaskFind.TabIndex = 51
    Me.btnTaskFind.Text = "Find Task"
    Me.btnTaskFind.UseVisualStyleBackColor = True
    Me.btnTaskFind.Visible = False
    '
    'lblResults
    '
    Me.lblResults.Location = New System.Drawing.Point(262, 125)
    Me.lblResults.Name = "lblResults"
    Me.lblResults.Size = New System.Drawing.Size(45, 13)
    Me.lblResults.TabIndex = 63
    Me.lblResults.Text = "lblResults"
    Me.lblResults.Visible = False
    '
    'lblAction
    '
    Me.lblAction.Anchor = System.Windows.Forms.AnchorStyles.Top
    Me.lblAction.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.lblAction.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
    Me.lblAction.Appearance.Options.UseBackColor = True
    Me.lblAction.Appearance.Options.UseFont = True
    Me.lblAction.Location = New System.Drawing.Point(288, 58)
    Me.lblAction.Name = "lblAction"
    Me.lblAction.Size = New System.Drawing.Size(206, 13)
    Me.lblAction.TabIndex = 67
    Me.lblAction.Text = "You are currently adding a new task."
    Me.lblAction.Visible = False
    '
    'txtTaskEdit
    '
    Me.txtTaskEdit.Anchor = System.Windows.Forms.AnchorStyles.Top
    Me.txtTaskEdit.EditValue = ""
    Me.txtTaskEdit.Location = New System.Drawing.Point(288, 96)
    Me.txtTaskEdit.Name = "txtTaskEdit"
    Me.txtTaskEdit.Size = New System.Drawing.Size(140, 20)
    Me.txtTaskEdit.TabIndex = 62
    Me.txtTaskEdit.Visible = False
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(7, 489)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(0, 13)
    Me.Label2.TabIndex = 13
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(7, 458)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(0, 13)
    Me.Label1.TabIndex = 11
    '
    'lsbEditTaskID
    '
    Me.lsbEditTaskID.Location = New System.Drawing.Point(593, 51)
    Me.lsbEditTaskID.Name = "lsbEditTaskID"
    Me.lsbEditTaskID.Size = New System.Drawing.Size(101, 20)
    Me.lsbEditTaskID.TabIndex = 55
    Me.lsbEditTaskID.Visible = False
    '
    'lsbChildID
    '
    Me.lsbChildID.Location = New System.Drawing.Point(634, 77)
    Me.lsbChildID.Name = "lsbChildID"
    Me.lsbChildID.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
    Me.lsbChildID.Size = New System.Drawing.Size(60, 16)
    Me.lsbChildID.TabIndex = 44
    Me.lsbChildID.Visible = False
    '
    'lsbParentID
    '
    Me.lsbParentID.Location = New System.Drawing.Point(622, 99)
    Me.lsbParentID.Name = "lsbParentID"
    Me.lsbParentID.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
    Me.lsbParentID.Size = New System.Drawing.Size(72, 20)
    Me.lsbParentID.TabIndex = 36
    Me.lsbParentID.Visible = False
    '
    'memChildArrayContents
    '
    Me.memChildArrayContents.Location = New System.Drawing.Point(547, 44)
    Me.memChildArrayContents.Name = "memChildArrayContents"
    Me.memChildArrayContents.Size = New System.Drawing.Size(150, 78)
    Me.memChildArrayContents.TabIndex = 45
    Me.memChildArrayContents.Visible = False
    '
    'RibbonControl1
    '
    Me.RibbonControl1.ApplicationButtonKeyTip = ""
    Me.RibbonControl1.ApplicationIcon = Nothing
    Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem4, Me.BarButtonItem5, Me.BarButtonItem6, Me.BarButtonItem7, Me.BarButtonItem8, Me.BarButtonItem9, Me.BarButtonItem10, Me.BarButtonItem11, Me.BarButtonItem19, Me.BarButtonItem20, Me.BarButtonItem30, Me.BarButtonItem31})
    Me.RibbonControl1.Location = New System.Drawing.Point(3, 3)
    Me.RibbonControl1.MaxItemId = 17
    Me.RibbonControl1.Name = "RibbonControl1"
    Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1, Me.RibbonPage2, Me.RibbonPage4})
    Me.RibbonControl1.SelectedPage = Me.RibbonPage1
    Me.RibbonControl1.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Show
    Me.RibbonControl1.Size = New System.Drawing.Size(691, 119)
    Me.RibbonControl1.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Above
    '
    'BarButtonItem4
    '
    Me.BarButtonItem4.Caption = "BarButtonItem1"
    Me.BarButtonItem4.Id = 1
    Me.BarButtonItem4.Name = "BarButtonItem4"
    '
    'BarButtonItem5
    '
    Me.BarButtonItem5.Caption = "BarButtonItem2"
    Me.BarButtonItem5.Id = 3
    Me.BarButtonItem5.Name = "BarButtonItem5"
    '
    'BarButtonItem6
    '
    Me.BarButtonItem6.Caption = "BarButtonItem3"
    Me.BarButtonItem6.Id = 4
    Me.BarButtonItem6.Name = "BarButtonItem6"
    '
    'BarButtonItem7
    '
    Me.BarButtonItem7.Caption = "Add"
    Me.BarButtonItem7.Id = 7
    Me.BarButtonItem7.Name = "BarButtonItem7"
    Me.BarButtonItem7.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'BarButtonItem8
    '
    Me.BarButtonItem8.Caption = "Edit"
    Me.BarButtonItem8.Id = 8
    Me.BarButtonItem8.Name = "BarButtonItem8"
    Me.BarButtonItem8.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'BarButtonItem9
    '
    Me.BarButtonItem9.Caption = "Delete"
    Me.BarButtonItem9.Id = 9
    Me.BarButtonItem9.Name = "BarButtonItem9"
    Me.BarButtonItem9.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'BarButtonItem10
    '
    Me.BarButtonItem10.Caption = "Assign"
    Me.BarButtonItem10.Id = 10
    Me.BarButtonItem10.Name = "BarButtonItem10"
    Me.BarButtonItem10.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'BarButtonItem11
    '
    Me.BarButtonItem11.Caption = "Find Alert"
    Me.BarButtonItem11.Id = 12
    Me.BarButtonItem11.Name = "BarButtonItem11"
    Me.BarButtonItem11.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'BarButtonItem19
    '
    Me.BarButtonItem19.Caption = "Assign"
    Me.BarButtonItem19.Id = 13
    Me.BarButtonItem19.Name = "BarButtonItem19"
    Me.BarButtonItem19.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'BarButtonItem20
    '
    Me.BarButtonItem20.Caption = "View All Tasks"
    Me.BarButtonItem20.Id = 14
    Me.BarButtonItem20.Name = "BarButtonItem20"
    Me.BarButtonItem20.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'BarButtonItem30
    '
    Me.BarButtonItem30.Caption = "Search For Task"
    Me.BarButtonItem30.Id = 15
    Me.BarButtonItem30.Name = "BarButtonItem30"
    Me.BarButtonItem30.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'BarButtonItem31
    '
    Me.BarButtonItem31.Caption = "View My Tasks"
    Me.BarButtonItem31.Id = 16
    Me.BarButtonItem31.Name = "BarButtonItem31"
    Me.BarButtonItem31.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'RibbonPage1
    '
    Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup3, Me.RibbonPageGroup9, Me.RibbonPageGroup10})
    Me.RibbonPage1.KeyTip = ""
    Me.RibbonPage1.Name = "RibbonPage1"
    Me.RibbonPage1.Text = "Admin"
    '
    'RibbonPageGroup3
    '
    Me.RibbonPageGroup3.ItemLinks.Add(Me.BarButtonItem7)
    Me.RibbonPageGroup3.ItemLinks.Add(Me.BarButtonItem8)
    Me.RibbonPageGroup3.ItemLinks.Add(Me.BarButtonItem9)
    Me.RibbonPageGroup3.KeyTip = ""
    Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
    Me.RibbonPageGroup3.ShowCaptionButton = False
    Me.RibbonPageGroup3.Text = "Admin"
    '
    'RibbonPageGroup9
    '
    Me.RibbonPageGroup9.ItemLinks.Add(Me.BarButtonItem19)
    Me.RibbonPageGroup9.KeyTip = ""
    Me.RibbonPageGroup9.Name = "RibbonPageGroup9"
    Me.RibbonPageGroup9.ShowCaptionButton = False
    Me.RibbonPageGroup9.Text = "Assign"
    '
    'RibbonPageGroup10
    '
    Me.RibbonPageGroup10.ItemLinks.Add(Me.BarButtonItem31)
    Me.RibbonPageGroup10.ItemLinks.Add(Me.BarButtonItem20)
    Me.RibbonPageGroup10.ItemLinks.Add(Me.BarButtonItem30)
    Me.RibbonPageGroup10.KeyTip = ""
    Me.RibbonPageGroup10.Name = "RibbonPageGroup10"
    Me.RibbonPageGroup10.ShowCaptionButton = False
    Me.RibbonPageGroup10.Text = "Search"
    '
    'RibbonPage2
    '
    Me.RibbonPage2.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup4})
    Me.RibbonPage2.KeyTip = ""
    Me.RibbonPage2.Name = "RibbonPage2"
    Me.RibbonPage2.Text = "Assign"
    '
    'RibbonPageGroup4
    '
    Me.RibbonPageGroup4.ItemLinks.Add(Me.BarButtonItem10)
    Me.RibbonPageGroup4.KeyTip = ""
    Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
    Me.RibbonPageGroup4.Text = "Assign"
    '
    'RibbonPage4
    '
    Me.RibbonPage4.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup2})
    Me.RibbonPage4.KeyTip = ""
    Me.RibbonPage4.Name = "RibbonPage4"
    Me.RibbonPage4.Text = "Search"
    '
    'RibbonPageGroup2
    '
    Me.RibbonPageGroup2.ItemLinks.Add(Me.BarButtonItem11)
    Me.RibbonPageGroup2.KeyTip = ""
    Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
    Me.RibbonPageGroup2.Text = "Search"
    '
    'tbTaskAlerts
    '
    Me.tbTaskAlerts.Controls.Add(Me.tbTaskAdmin)
    Me.tbTaskAlerts.Controls.Add(Me.tbAlertsAdmin)
    Me.tbTaskAlerts.Controls.Add(Me.TabPage1)
    Me.tbTaskAlerts.Controls.Add(Me.tbEvents)
    Me.tbTaskAlerts.Dock = System.Windows.Forms.DockStyle.Fill
    Me.tbTaskAlerts.Location = New System.Drawing.Point(0, 0)
    Me.tbTaskAlerts.Name = "tbTaskAlerts"
    Me.tbTaskAlerts.SelectedIndex = 0
    Me.tbTaskAlerts.Size = New System.Drawing.Size(705, 598)
    Me.tbTaskAlerts.TabIndex = 0
    '
    'TabPage1
    '
    Me.TabPage1.Controls.Add(Me.CustAdminPage)
    Me.TabPage1.Controls.Add(Me.RibbonControl3)
    Me.TabPage1.Location = New System.Drawing.Point(4, 22)
    Me.TabPage1.Name = "TabPage1"
    Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
    Me.TabPage1.Size = New System.Drawing.Size(697, 572)
    Me.TabPage1.TabIndex = 2
    Me.TabPage1.Text = "Customer"
    Me.TabPage1.UseVisualStyleBackColor = True
    '
    'CustAdminPage
    '
    Me.CustAdminPage.Dock = System.Windows.Forms.DockStyle.Fill
    Me.CustAdminPage.Location = New System.Drawing.Point(3, 122)
    Me.CustAdminPage.Name = "CustAdminPage"
    Me.CustAdminPage.SelectedTabPage = Me.tbCustViewTask
    Me.CustAdminPage.Size = New System.Drawing.Size(691, 447)
    Me.CustAdminPage.TabIndex = 1
    Me.CustAdminPage.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tbCustViewTask, Me.XtraTabPage1})
    Me.CustAdminPage.Text = "XtraTabControl1"
    '
    'tbCustViewTask
    '
    Me.tbCustViewTask.Controls.Add(Me.btnViewCustTasks)
    Me.tbCustViewTask.Controls.Add(Me.LabelControl27)
    Me.tbCustViewTask.Controls.Add(Me.lsbCustFoundID)
    Me.tbCustViewTask.Controls.Add(Me.Button2)
    Me.tbCustViewTask.Controls.Add(Me.txtCustTaskSearch)
    Me.tbCustViewTask.Controls.Add(Me.lsbCustFound)
    Me.tbCustViewTask.Controls.Add(Me.LabelControl26)
    Me.tbCustViewTask.Name = "tbCustViewTask"
    Me.tbCustViewTask.Size = New System.Drawing.Size(682, 417)
    Me.tbCustViewTask.Text = "tbCustViewTask"
    '
    'btnViewCustTasks
    '
    Me.btnViewCustTasks.Location = New System.Drawing.Point(16, 281)
    Me.btnViewCustTasks.Name = "btnViewCustTasks"
    Me.btnViewCustTasks.Size = New System.Drawing.Size(75, 23)
    Me.btnViewCustTasks.TabIndex = 11
    Me.btnViewCustTasks.Text = "View Tasks"
    Me.btnViewCustTasks.UseVisualStyleBackColor = True
    Me.btnViewCustTasks.Visible = False
    '
    'LabelControl27
    '
    Me.LabelControl27.Location = New System.Drawing.Point(16, 251)
    Me.LabelControl27.Name = "LabelControl27"
    Me.LabelControl27.Size = New System.Drawing.Size(72, 13)
    Me.LabelControl27.TabIndex = 10
    Me.LabelControl27.Text = "LabelControl27"
    Me.LabelControl27.Visible = False
    '
    'lsbCustFoundID
    '
    Me.lsbCustFoundID.Location = New System.Drawing.Point(16, 209)
    Me.lsbCustFoundID.Name = "lsbCustFoundID"
    Me.lsbCustFoundID.Size = New System.Drawing.Size(510, 22)
    Me.lsbCustFoundID.TabIndex = 9
    Me.lsbCustFoundID.Visible = False
    '
    'Button2
    '
    Me.Button2.Location = New System.Drawing.Point(550, 14)
    Me.Button2.Name = "Button2"
    Me.Button2.Size = New System.Drawing.Size(75, 23)
    Me.Button2.TabIndex = 8
    Me.Button2.Text = "Search"
    Me.Button2.UseVisualStyleBackColor = True
    '
    'txtCustTaskSearch
    '
    Me.txtCustTaskSearch.EditValue = "TextEdit2"
    Me.txtCustTaskSearch.Location = New System.Drawing.Point(385, 16)
    Me.txtCustTaskSearch.Name = "txtCustTaskSearch"
    Me.txtCustTaskSearch.Size = New System.Drawing.Size(141, 20)
    Me.txtCustTaskSearch.TabIndex = 7
    '
    'lsbCustFound
    '
    Me.lsbCustFound.Location = New System.Drawing.Point(16, 71)
    Me.lsbCustFound.Name = "lsbCustFound"
    Me.lsbCustFound.Size = New System.Drawing.Size(510, 161)
    Me.lsbCustFound.TabIndex = 6
    Me.lsbCustFound.Visible = False
    '
    'LabelControl26
    '
    Me.LabelControl26.Location = New System.Drawing.Point(16, 19)
    Me.LabelControl26.Name = "LabelControl26"
    Me.LabelControl26.Size = New System.Drawing.Size(191, 13)
    Me.LabelControl26.TabIndex = 5
    Me.LabelControl26.Text = "Please enter the customer to search for"
    '
    'XtraTabPage1
    '
    Me.XtraTabPage1.Name = "XtraTabPage1"
    Me.XtraTabPage1.Size = New System.Drawing.Size(682, 417)
    Me.XtraTabPage1.Text = "XtraTabPage1"
    '
    'RibbonControl3
    '
    Me.RibbonControl3.ApplicationButtonKeyTip = ""
    Me.RibbonControl3.ApplicationIcon = Nothing
    Me.RibbonControl3.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem12, Me.BarButtonItem13, Me.BarButtonItem14, Me.BarButtonItem15, Me.BarButtonItem16, Me.BarButtonItem21, Me.BarButtonItem22, Me.BarButtonItem29})
    Me.RibbonControl3.Location = New System.Drawing.Point(3, 3)
    Me.RibbonControl3.MaxItemId = 10
    Me.RibbonControl3.Name = "RibbonControl3"
    Me.RibbonControl3.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage6})
    Me.RibbonControl3.SelectedPage = Me.RibbonPage6
    Me.RibbonControl3.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Show
    Me.RibbonControl3.Size = New System.Drawing.Size(691, 119)
    '
    'BarButtonItem12
    '
    Me.BarButtonItem12.Caption = "Add Staff Role"
    Me.BarButtonItem12.Id = 0
    Me.BarButtonItem12.Name = "BarButtonItem12"
    Me.BarButtonItem12.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'BarButtonItem13
    '
    Me.BarButtonItem13.Caption = "Edit Staff Role"
    Me.BarButtonItem13.Id = 1
    Me.BarButtonItem13.Name = "BarButtonItem13"
    Me.BarButtonItem13.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'BarButtonItem14
    '
    Me.BarButtonItem14.Caption = "Delete Staff Role"
    Me.BarButtonItem14.Id = 2
    Me.BarButtonItem14.Name = "BarButtonItem14"
    Me.BarButtonItem14.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'BarButtonItem15
    '
    Me.BarButtonItem15.Caption = "Assign Staff Role"
    Me.BarButtonItem15.Id = 3
    Me.BarButtonItem15.Name = "BarButtonItem15"
    Me.BarButtonItem15.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'BarButtonItem16
    '
    Me.BarButtonItem16.Caption = "Unassign Staff Role"
    Me.BarButtonItem16.Id = 4
    Me.BarButtonItem16.Name = "BarButtonItem16"
    Me.BarButtonItem16.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'BarButtonItem21
    '
    Me.BarButtonItem21.Caption = "View Assigned Tasks"
    Me.BarButtonItem21.Id = 5
    Me.BarButtonItem21.Name = "BarButtonItem21"
    Me.BarButtonItem21.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'BarButtonItem22
    '
    Me.BarButtonItem22.Caption = "Customer Details"
    Me.BarButtonItem22.Id = 7
    Me.BarButtonItem22.Name = "BarButtonItem22"
    Me.BarButtonItem22.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'BarButtonItem29
    '
    Me.BarButtonItem29.Caption = "Assign Default Role"
    Me.BarButtonItem29.Id = 9
    Me.BarButtonItem29.Name = "BarButtonItem29"
    Me.BarButtonItem29.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'RibbonPage6
    '
    Me.RibbonPage6.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup6, Me.RibbonPageGroup7, Me.RibbonPageGroup11})
    Me.RibbonPage6.KeyTip = ""
    Me.RibbonPage6.Name = "RibbonPage6"
    Me.RibbonPage6.Text = "Admin"
    '
    'RibbonPageGroup6
    '
    Me.RibbonPageGroup6.ItemLinks.Add(Me.BarButtonItem12)
    Me.RibbonPageGroup6.ItemLinks.Add(Me.BarButtonItem13)
    Me.RibbonPageGroup6.ItemLinks.Add(Me.BarButtonItem14)
    Me.RibbonPageGroup6.ItemLinks.Add(Me.BarButtonItem22)
    Me.RibbonPageGroup6.KeyTip = ""
    Me.RibbonPageGroup6.Name = "RibbonPageGroup6"
    Me.RibbonPageGroup6.Text = "Admin"
    '
    'RibbonPageGroup7
    '
    Me.RibbonPageGroup7.ItemLinks.Add(Me.BarButtonItem15)
    Me.RibbonPageGroup7.ItemLinks.Add(Me.BarButtonItem16)
    Me.RibbonPageGroup7.ItemLinks.Add(Me.BarButtonItem29)
    Me.RibbonPageGroup7.KeyTip = ""
    Me.RibbonPageGroup7.Name = "RibbonPageGroup7"
    Me.RibbonPageGroup7.Text = "Assignment"
    '
    'RibbonPageGroup11
    '
    Me.RibbonPageGroup11.ItemLinks.Add(Me.BarButtonItem21)
    Me.RibbonPageGroup11.KeyTip = ""
    Me.RibbonPageGroup11.Name = "RibbonPageGroup11"
    Me.RibbonPageGroup11.Text = "Tasks"
    '
    'tbEvents
    '
    Me.tbEvents.Controls.Add(Me.EventAdminPage)
    Me.tbEvents.Controls.Add(Me.RibbonControl4)
    Me.tbEvents.Location = New System.Drawing.Point(4, 22)
    Me.tbEvents.Name = "tbEvents"
    Me.tbEvents.Padding = New System.Windows.Forms.Padding(3)
    Me.tbEvents.Size = New System.Drawing.Size(697, 572)
    Me.tbEvents.TabIndex = 3
    Me.tbEvents.Text = "Events"
    Me.tbEvents.UseVisualStyleBackColor = True
    '
    'EventAdminPage
    '
    Me.EventAdminPage.Dock = System.Windows.Forms.DockStyle.Fill
    Me.EventAdminPage.Location = New System.Drawing.Point(3, 122)
    Me.EventAdminPage.Name = "EventAdminPage"
    Me.EventAdminPage.SelectedTabPage = Me.tbAddEvent
    Me.EventAdminPage.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[False]
    Me.EventAdminPage.Size = New System.Drawing.Size(691, 447)
    Me.EventAdminPage.TabIndex = 1
    Me.EventAdminPage.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tbAddEvent, Me.XtraTabPage3})
    Me.EventAdminPage.Text = "xTbAddEvent"
    '
    'tbAddEvent
    '
    Me.tbAddEvent.Name = "tbAddEvent"
    Me.tbAddEvent.Size = New System.Drawing.Size(682, 438)
    Me.tbAddEvent.Text = "tbAddEvent"
    '
    'XtraTabPage3
    '
    Me.XtraTabPage3.Name = "XtraTabPage3"
    Me.XtraTabPage3.Size = New System.Drawing.Size(682, 438)
    Me.XtraTabPage3.Text = "XtraTabPage3"
    '
    'RibbonControl4
    '
    Me.RibbonControl4.ApplicationButtonKeyTip = ""
    Me.RibbonControl4.ApplicationIcon = Nothing
    Me.RibbonControl4.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem24, Me.BarButtonItem25, Me.BarButtonItem28})
    Me.RibbonControl4.Location = New System.Drawing.Point(3, 3)
    Me.RibbonControl4.MaxItemId = 3
    Me.RibbonControl4.Name = "RibbonControl4"
    Me.RibbonControl4.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage5})
    Me.RibbonControl4.SelectedPage = Me.RibbonPage5
    Me.RibbonControl4.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Show
    Me.RibbonControl4.Size = New System.Drawing.Size(691, 119)
    '
    'BarButtonItem24
    '
    Me.BarButtonItem24.Caption = "Add Event"
    Me.BarButtonItem24.Id = 0
    Me.BarButtonItem24.Name = "BarButtonItem24"
    Me.BarButtonItem24.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'BarButtonItem25
    '
    Me.BarButtonItem25.Caption = "Delete Event"
    Me.BarButtonItem25.Id = 1
    Me.BarButtonItem25.Name = "BarButtonItem25"
    Me.BarButtonItem25.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'BarButtonItem28
    '
    Me.BarButtonItem28.Caption = "Assign Task Order"
    Me.BarButtonItem28.Id = 2
    Me.BarButtonItem28.Name = "BarButtonItem28"
    Me.BarButtonItem28.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'RibbonPage5
    '
    Me.RibbonPage5.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup14})
    Me.RibbonPage5.KeyTip = ""
    Me.RibbonPage5.Name = "RibbonPage5"
    Me.RibbonPage5.Text = "RibbonPage5"
    '
    'RibbonPageGroup14
    '
    Me.RibbonPageGroup14.ItemLinks.Add(Me.BarButtonItem24)
    Me.RibbonPageGroup14.ItemLinks.Add(Me.BarButtonItem25)
    Me.RibbonPageGroup14.ItemLinks.Add(Me.BarButtonItem28)
    Me.RibbonPageGroup14.KeyTip = ""
    Me.RibbonPageGroup14.Name = "RibbonPageGroup14"
    Me.RibbonPageGroup14.ShowCaptionButton = False
    Me.RibbonPageGroup14.Text = "Admin"
    '
    'ListBoxControl2
    '
    Me.ListBoxControl2.Location = New System.Drawing.Point(339, 219)
    Me.ListBoxControl2.Name = "ListBoxControl2"
    Me.ListBoxControl2.Size = New System.Drawing.Size(200, 71)
    Me.ListBoxControl2.TabIndex = 78
    Me.ListBoxControl2.Visible = False
    '
    'LabelControl28
    '
    Me.LabelControl28.Location = New System.Drawing.Point(226, 219)
    Me.LabelControl28.Name = "LabelControl28"
    Me.LabelControl28.Size = New System.Drawing.Size(48, 13)
    Me.LabelControl28.TabIndex = 77
    Me.LabelControl28.Text = "Escalation"
    Me.LabelControl28.Visible = False
    '
    'LabelControl29
    '
    Me.LabelControl29.Location = New System.Drawing.Point(7, 277)
    Me.LabelControl29.Name = "LabelControl29"
    Me.LabelControl29.Size = New System.Drawing.Size(34, 13)
    Me.LabelControl29.TabIndex = 76
    Me.LabelControl29.Text = "Priority"
    Me.LabelControl29.Visible = False
    '
    'ComboBox5
    '
    Me.ComboBox5.FormattingEnabled = True
    Me.ComboBox5.Location = New System.Drawing.Point(70, 274)
    Me.ComboBox5.Name = "ComboBox5"
    Me.ComboBox5.Size = New System.Drawing.Size(121, 21)
    Me.ComboBox5.TabIndex = 75
    Me.ComboBox5.Visible = False
    '
    'LabelControl30
    '
    Me.LabelControl30.Location = New System.Drawing.Point(226, 156)
    Me.LabelControl30.Name = "LabelControl30"
    Me.LabelControl30.Size = New System.Drawing.Size(75, 13)
    Me.LabelControl30.TabIndex = 73
    Me.LabelControl30.Text = "Task Start Date"
    Me.LabelControl30.Visible = False
    '
    'Button3
    '
    Me.Button3.Location = New System.Drawing.Point(339, 312)
    Me.Button3.Name = "Button3"
    Me.Button3.Size = New System.Drawing.Size(75, 23)
    Me.Button3.TabIndex = 74
    Me.Button3.Text = "Assign Task"
    Me.Button3.UseVisualStyleBackColor = True
    Me.Button3.Visible = False
    '
    'DateTimePicker1
    '
    Me.DateTimePicker1.Location = New System.Drawing.Point(339, 156)
    Me.DateTimePicker1.Name = "DateTimePicker1"
    Me.DateTimePicker1.Size = New System.Drawing.Size(200, 20)
    Me.DateTimePicker1.TabIndex = 72
    Me.DateTimePicker1.Visible = False
    '
    'LabelControl31
    '
    Me.LabelControl31.Location = New System.Drawing.Point(7, 317)
    Me.LabelControl31.Name = "LabelControl31"
    Me.LabelControl31.Size = New System.Drawing.Size(72, 13)
    Me.LabelControl31.TabIndex = 71
    Me.LabelControl31.Text = "LabelControl23"
    Me.LabelControl31.Visible = False
    '
    'ListBoxControl3
    '
    Me.ListBoxControl3.Items.AddRange(New Object() {"Open", "Closed", "Inactive"})
    Me.ListBoxControl3.Location = New System.Drawing.Point(70, 156)
    Me.ListBoxControl3.Name = "ListBoxControl3"
    Me.ListBoxControl3.Size = New System.Drawing.Size(120, 95)
    Me.ListBoxControl3.TabIndex = 70
    Me.ListBoxControl3.Visible = False
    '
    'LabelControl32
    '
    Me.LabelControl32.Location = New System.Drawing.Point(6, 156)
    Me.LabelControl32.Name = "LabelControl32"
    Me.LabelControl32.Size = New System.Drawing.Size(56, 13)
    Me.LabelControl32.TabIndex = 69
    Me.LabelControl32.Text = "Task Status"
    Me.LabelControl32.Visible = False
    '
    'ListBoxControl4
    '
    Me.ListBoxControl4.Location = New System.Drawing.Point(475, 30)
    Me.ListBoxControl4.Name = "ListBoxControl4"
    Me.ListBoxControl4.Size = New System.Drawing.Size(120, 95)
    Me.ListBoxControl4.TabIndex = 68
    Me.ListBoxControl4.Visible = False
    '
    'LabelControl33
    '
    Me.LabelControl33.Location = New System.Drawing.Point(4, 11)
    Me.LabelControl33.Name = "LabelControl33"
    Me.LabelControl33.Size = New System.Drawing.Size(72, 13)
    Me.LabelControl33.TabIndex = 67
    Me.LabelControl33.Text = "LabelControl22"
    Me.LabelControl33.Visible = False
    '
    'Button4
    '
    Me.Button4.Location = New System.Drawing.Point(198, 30)
    Me.Button4.Name = "Button4"
    Me.Button4.Size = New System.Drawing.Size(115, 23)
    Me.Button4.TabIndex = 65
    Me.Button4.Text = "Search For Staff"
    Me.Button4.UseVisualStyleBackColor = True
    Me.Button4.Visible = False
    '
    'TextBox1
    '
    Me.TextBox1.Location = New System.Drawing.Point(70, 30)
    Me.TextBox1.Name = "TextBox1"
    Me.TextBox1.Size = New System.Drawing.Size(100, 20)
    Me.TextBox1.TabIndex = 64
    Me.TextBox1.Text = "txtStaffSearch"
    Me.TextBox1.Visible = False
    '
    'LabelControl34
    '
    Me.LabelControl34.Location = New System.Drawing.Point(6, 30)
    Me.LabelControl34.Name = "LabelControl34"
    Me.LabelControl34.Size = New System.Drawing.Size(53, 13)
    Me.LabelControl34.TabIndex = 62
    Me.LabelControl34.Text = "lblAssignTo"
    '
    'ListBoxControl5
    '
    Me.ListBoxControl5.Location = New System.Drawing.Point(339, 30)
    Me.ListBoxControl5.Name = "ListBoxControl5"
    Me.ListBoxControl5.Size = New System.Drawing.Size(120, 95)
    Me.ListBoxControl5.TabIndex = 63
    Me.ListBoxControl5.Visible = False
    '
    'ListBoxControl7
    '
    Me.ListBoxControl7.Location = New System.Drawing.Point(94, 178)
    Me.ListBoxControl7.Name = "ListBoxControl7"
    Me.ListBoxControl7.Size = New System.Drawing.Size(160, 95)
    Me.ListBoxControl7.TabIndex = 7
    Me.ListBoxControl7.Visible = False
    '
    'Button5
    '
    Me.Button5.Location = New System.Drawing.Point(283, 114)
    Me.Button5.Name = "Button5"
    Me.Button5.Size = New System.Drawing.Size(75, 23)
    Me.Button5.TabIndex = 6
    Me.Button5.Text = "Update"
    Me.Button5.UseVisualStyleBackColor = True
    Me.Button5.Visible = False
    '
    'TextEdit2
    '
    Me.TextEdit2.EditValue = "TextEdit2"
    Me.TextEdit2.Location = New System.Drawing.Point(94, 117)
    Me.TextEdit2.Name = "TextEdit2"
    Me.TextEdit2.Size = New System.Drawing.Size(160, 20)
    Me.TextEdit2.TabIndex = 5
    Me.TextEdit2.Visible = False
    '
    'LabelControl37
    '
    Me.LabelControl37.Location = New System.Drawing.Point(94, 81)
    Me.LabelControl37.Name = "LabelControl37"
    Me.LabelControl37.Size = New System.Drawing.Size(73, 13)
    Me.LabelControl37.TabIndex = 4
    Me.LabelControl37.Text = "LabelControl37"
    Me.LabelControl37.Visible = False
    '
    'TextEdit3
    '
    Me.TextEdit3.EditValue = "TextEdit3"
    Me.TextEdit3.Location = New System.Drawing.Point(94, 22)
    Me.TextEdit3.Name = "TextEdit3"
    Me.TextEdit3.Size = New System.Drawing.Size(160, 20)
    Me.TextEdit3.TabIndex = 2
    '
    'LabelControl38
    '
    Me.LabelControl38.Location = New System.Drawing.Point(3, 25)
    Me.LabelControl38.Name = "LabelControl38"
    Me.LabelControl38.Size = New System.Drawing.Size(57, 13)
    Me.LabelControl38.TabIndex = 1
    Me.LabelControl38.Text = "Role To Edit"
    '
    'Button6
    '
    Me.Button6.Location = New System.Drawing.Point(283, 19)
    Me.Button6.Name = "Button6"
    Me.Button6.Size = New System.Drawing.Size(75, 23)
    Me.Button6.TabIndex = 3
    Me.Button6.Text = "Search"
    Me.Button6.UseVisualStyleBackColor = True
    '
    'RibbonPageGroup8
    '
    Me.RibbonPageGroup8.KeyTip = ""
    Me.RibbonPageGroup8.Name = "RibbonPageGroup8"
    Me.RibbonPageGroup8.Text = "Search"
    '
    'BarButtonItem18
    '
    Me.BarButtonItem18.Caption = "Department Alerts"
    Me.BarButtonItem18.Id = 8
    Me.BarButtonItem18.Name = "BarButtonItem18"
    Me.BarButtonItem18.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'RibbonPageGroup5
    '
    Me.RibbonPageGroup5.ItemLinks.Add(Me.brBtnViewAllAlerts)
    Me.RibbonPageGroup5.ItemLinks.Add(Me.brBtnViewDeptAlerts)
    Me.RibbonPageGroup5.KeyTip = ""
    Me.RibbonPageGroup5.Name = "RibbonPageGroup5"
    Me.RibbonPageGroup5.Text = "Search"
    '
    'BarButtonItem17
    '
    Me.BarButtonItem17.Caption = "View All"
    Me.BarButtonItem17.Id = 7
    Me.BarButtonItem17.Name = "BarButtonItem17"
    Me.BarButtonItem17.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
    '
    'RibbonPageGroup12
    '
    Me.RibbonPageGroup12.ItemLinks.Add(Me.brBtnViewAllAlerts)
    Me.RibbonPageGroup12.ItemLinks.Add(Me.brBtnViewDeptAlerts)
    Me.RibbonPageGroup12.KeyTip = ""
    Me.RibbonPageGroup12.Name = "RibbonPageGroup12"
    Me.RibbonPageGroup12.Text = "Search"
    '
    'frmTaskAdmin
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(705, 598)
    Me.ControlBox = False
    Me.Controls.Add(Me.tbTaskAlerts)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.LookAndFeel.SkinName = "Money Twins"
    Me.Name = "frmTaskAdmin"
    Me.tbAlertsAdmin.ResumeLayout(False)
    CType(Me.AlertAdminPage, System.ComponentModel.ISupportInitialize).EndInit()
    Me.AlertAdminPage.ResumeLayout(False)
    Me.tbAddTaskAlert.ResumeLayout(False)
    CType(Me.pnlAlert, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pnlAlert.ResumeLayout(False)
    Me.pnlAlert.PerformLayout()
    CType(Me.memAlert.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.tbTaskAdmin.ResumeLayout(False)
    Me.tbTaskAdmin.PerformLayout()
    CType(Me.lsbAssignChildTasks, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lsbEditTask, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.taskAdminPage, System.ComponentModel.ISupportInitialize).EndInit()
    Me.taskAdminPage.ResumeLayout(False)
    Me.tbAssignRoleTask.ResumeLayout(False)
    CType(Me.pnlAssignRoleTask, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pnlAssignRoleTask.ResumeLayout(False)
    Me.pnlAssignRoleTask.PerformLayout()
    CType(Me.lbCustID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lbStaffCustRole, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtCustNameSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lbCustomer, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbCustRole.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    Me.tbAssignStaffTask.ResumeLayout(False)
    CType(Me.pnlAssignStaffTask, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pnlAssignStaffTask.ResumeLayout(False)
    Me.pnlAssignStaffTask.PerformLayout()
    CType(Me.ListBoxControl1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lsbStaff, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtTaskEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lsbEditTaskID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lsbChildID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lsbParentID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.memChildArrayContents.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    Me.tbTaskAlerts.ResumeLayout(False)
    Me.TabPage1.ResumeLayout(False)
    CType(Me.CustAdminPage, System.ComponentModel.ISupportInitialize).EndInit()
    Me.CustAdminPage.ResumeLayout(False)
    Me.tbCustViewTask.ResumeLayout(False)
    Me.tbCustViewTask.PerformLayout()
    CType(Me.lsbCustFoundID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtCustTaskSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lsbCustFound, System.ComponentModel.ISupportInitialize).EndInit()
    Me.tbEvents.ResumeLayout(False)
    CType(Me.EventAdminPage, System.ComponentModel.ISupportInitialize).EndInit()
    Me.EventAdminPage.ResumeLayout(False)
    CType(Me.ListBoxControl2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ListBoxControl3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ListBoxControl4, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ListBoxControl5, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ListBoxControl7, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

End Sub
End Class
