Partial Class frmNewCampaign
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.splitMain = New DevExpress.XtraEditors.SplitContainerControl
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.chAutoStart = New DevExpress.XtraEditors.CheckEdit
        Me.btnSendEmail = New DevExpress.XtraEditors.SimpleButton
        Me.rgSendEmailAddress = New DevExpress.XtraEditors.RadioGroup
        Me.txtCampStatus = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.btnStartEndCampaign = New DevExpress.XtraEditors.SimpleButton
        Me.btnClear = New DevExpress.XtraEditors.SimpleButton
        Me.btnUpdate = New DevExpress.XtraEditors.SimpleButton
        Me.lbCampCustTasks = New DevExpress.XtraEditors.ListBoxControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.lblMessage = New DevExpress.XtraEditors.LabelControl
        Me.lbCampTasks = New DevExpress.XtraEditors.ListBoxControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.dtCampEnd = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.dtCampStart = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtCampName = New DevExpress.XtraEditors.TextEdit
        Me.btnAddCampaign = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.rgAddType = New DevExpress.XtraEditors.RadioGroup
        Me.btnAddCustomers = New DevExpress.XtraEditors.SimpleButton
        Me.lbCustSearchResults = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.btnFindCusts = New DevExpress.XtraEditors.SimpleButton
        Me.txtCustSearch = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.rgAddCustomers = New DevExpress.XtraEditors.RadioGroup
        Me.btnPreviewDoc = New DevExpress.XtraEditors.SimpleButton
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.grdCampaigns = New DevExpress.XtraGrid.GridControl
        Me.grdViewCampaigns = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.txtFilter = New DevExpress.XtraEditors.TextEdit
        Me.txtLabel = New DevExpress.XtraEditors.TextEdit
        CType(Me.splitMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitMain.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.chAutoStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgSendEmailAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCampStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbCampCustTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbCampTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCampEnd.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCampEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCampStart.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCampStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCampName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgAddType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbCustSearchResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgAddCustomers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCampaigns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewCampaigns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLabel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'splitMain
        '
        Me.splitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitMain.Location = New System.Drawing.Point(0, 0)
        Me.splitMain.Name = "splitMain"
        '
        'splitMain.Panel1
        '
        Me.splitMain.Panel1.Controls.Add(Me.SplitContainerControl1)
        Me.splitMain.Panel1.Text = "Panel1"
        '
        'splitMain.Panel2
        '
        Me.splitMain.Panel2.Controls.Add(Me.grdCampaigns)
        Me.splitMain.Panel2.Controls.Add(Me.btnRefresh)
        Me.splitMain.Panel2.Controls.Add(Me.PanelControl1)
        Me.splitMain.Panel2.Text = "Panel2"
        Me.splitMain.Size = New System.Drawing.Size(755, 693)
        Me.splitMain.SplitterPosition = 603
        Me.splitMain.TabIndex = 6
        Me.splitMain.Text = "SplitContainerControl1"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl2)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.LabelControl9)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.LabelControl7)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.rgAddType)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.btnAddCustomers)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.lbCustSearchResults)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.btnFindCusts)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.txtCustSearch)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.LabelControl5)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.rgAddCustomers)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.btnPreviewDoc)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.TextEdit1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(599, 689)
        Me.SplitContainerControl1.SplitterPosition = 369
        Me.SplitContainerControl1.TabIndex = 9
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.chAutoStart)
        Me.PanelControl2.Controls.Add(Me.btnSendEmail)
        Me.PanelControl2.Controls.Add(Me.rgSendEmailAddress)
        Me.PanelControl2.Controls.Add(Me.txtCampStatus)
        Me.PanelControl2.Controls.Add(Me.LabelControl8)
        Me.PanelControl2.Controls.Add(Me.btnStartEndCampaign)
        Me.PanelControl2.Controls.Add(Me.btnClear)
        Me.PanelControl2.Controls.Add(Me.btnUpdate)
        Me.PanelControl2.Controls.Add(Me.lbCampCustTasks)
        Me.PanelControl2.Controls.Add(Me.LabelControl6)
        Me.PanelControl2.Controls.Add(Me.lblMessage)
        Me.PanelControl2.Controls.Add(Me.lbCampTasks)
        Me.PanelControl2.Controls.Add(Me.LabelControl4)
        Me.PanelControl2.Controls.Add(Me.LabelControl1)
        Me.PanelControl2.Controls.Add(Me.dtCampEnd)
        Me.PanelControl2.Controls.Add(Me.LabelControl2)
        Me.PanelControl2.Controls.Add(Me.dtCampStart)
        Me.PanelControl2.Controls.Add(Me.LabelControl3)
        Me.PanelControl2.Controls.Add(Me.txtCampName)
        Me.PanelControl2.Controls.Add(Me.btnAddCampaign)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(599, 369)
        Me.PanelControl2.TabIndex = 0
        '
        'chAutoStart
        '
        Me.chAutoStart.EditValue = True
        Me.chAutoStart.Location = New System.Drawing.Point(401, 66)
        Me.chAutoStart.Name = "chAutoStart"
        Me.chAutoStart.Properties.Caption = "Auto Start Campagin"
        Me.chAutoStart.Size = New System.Drawing.Size(166, 19)
        Me.chAutoStart.TabIndex = 14
        '
        'btnSendEmail
        '
        Me.btnSendEmail.Location = New System.Drawing.Point(401, 280)
        Me.btnSendEmail.Name = "btnSendEmail"
        Me.btnSendEmail.Size = New System.Drawing.Size(166, 23)
        Me.btnSendEmail.TabIndex = 11
        Me.btnSendEmail.Text = "Send Email"
        Me.btnSendEmail.Visible = False
        '
        'rgSendEmailAddress
        '
        Me.rgSendEmailAddress.Location = New System.Drawing.Point(401, 138)
        Me.rgSendEmailAddress.Name = "rgSendEmailAddress"
        Me.rgSendEmailAddress.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rgSendEmailAddress.Properties.Appearance.Options.UseBackColor = True
        Me.rgSendEmailAddress.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rgSendEmailAddress.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("delivery", "Delivery"), New DevExpress.XtraEditors.Controls.RadioGroupItem("head", "Head Office"), New DevExpress.XtraEditors.Controls.RadioGroupItem("invoice", "Invoice")})
        Me.rgSendEmailAddress.Size = New System.Drawing.Size(138, 61)
        Me.rgSendEmailAddress.TabIndex = 13
        Me.rgSendEmailAddress.Visible = False
        '
        'txtCampStatus
        '
        Me.txtCampStatus.Location = New System.Drawing.Point(139, 36)
        Me.txtCampStatus.Name = "txtCampStatus"
        Me.txtCampStatus.Properties.ReadOnly = True
        Me.txtCampStatus.Size = New System.Drawing.Size(247, 20)
        Me.txtCampStatus.TabIndex = 12
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(7, 39)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(96, 13)
        Me.LabelControl8.TabIndex = 11
        Me.LabelControl8.Text = "Campaign Status"
        '
        'btnStartEndCampaign
        '
        Me.btnStartEndCampaign.Enabled = False
        Me.btnStartEndCampaign.Location = New System.Drawing.Point(401, 33)
        Me.btnStartEndCampaign.Name = "btnStartEndCampaign"
        Me.btnStartEndCampaign.Size = New System.Drawing.Size(166, 23)
        Me.btnStartEndCampaign.TabIndex = 10
        Me.btnStartEndCampaign.Text = "Start Campaign"
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(328, 280)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(58, 23)
        Me.btnClear.TabIndex = 9
        Me.btnClear.Text = "Clear"
        '
        'btnUpdate
        '
        Me.btnUpdate.Enabled = False
        Me.btnUpdate.Location = New System.Drawing.Point(230, 280)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(58, 23)
        Me.btnUpdate.TabIndex = 8
        Me.btnUpdate.Text = "Update"
        '
        'lbCampCustTasks
        '
        Me.lbCampCustTasks.Location = New System.Drawing.Point(139, 212)
        Me.lbCampCustTasks.Name = "lbCampCustTasks"
        Me.lbCampCustTasks.Size = New System.Drawing.Size(247, 62)
        Me.lbCampCustTasks.TabIndex = 4
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(7, 212)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(120, 13)
        Me.LabelControl6.TabIndex = 7
        Me.LabelControl6.Text = "Campaign Cust Tasks"
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(7, 313)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(52, 13)
        Me.lblMessage.TabIndex = 6
        Me.lblMessage.Text = "lblMessage"
        '
        'lbCampTasks
        '
        Me.lbCampTasks.Location = New System.Drawing.Point(139, 138)
        Me.lbCampTasks.Name = "lbCampTasks"
        Me.lbCampTasks.Size = New System.Drawing.Size(247, 61)
        Me.lbCampTasks.TabIndex = 3
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(7, 138)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(92, 13)
        Me.LabelControl4.TabIndex = 0
        Me.LabelControl4.Text = "Campaign Tasks"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(7, 5)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(84, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Campaign Title"
        '
        'dtCampEnd
        '
        Me.dtCampEnd.EditValue = Nothing
        Me.dtCampEnd.Location = New System.Drawing.Point(139, 107)
        Me.dtCampEnd.Name = "dtCampEnd"
        Me.dtCampEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtCampEnd.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtCampEnd.Size = New System.Drawing.Size(247, 20)
        Me.dtCampEnd.TabIndex = 2
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(7, 66)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "Start Date"
        '
        'dtCampStart
        '
        Me.dtCampStart.EditValue = Nothing
        Me.dtCampStart.Location = New System.Drawing.Point(139, 66)
        Me.dtCampStart.Name = "dtCampStart"
        Me.dtCampStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtCampStart.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtCampStart.Size = New System.Drawing.Size(247, 20)
        Me.dtCampStart.TabIndex = 1
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(7, 111)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "End Date"
        '
        'txtCampName
        '
        Me.txtCampName.Location = New System.Drawing.Point(139, 5)
        Me.txtCampName.Name = "txtCampName"
        Me.txtCampName.Size = New System.Drawing.Size(247, 20)
        Me.txtCampName.TabIndex = 0
        '
        'btnAddCampaign
        '
        Me.btnAddCampaign.Location = New System.Drawing.Point(139, 280)
        Me.btnAddCampaign.Name = "btnAddCampaign"
        Me.btnAddCampaign.Size = New System.Drawing.Size(58, 23)
        Me.btnAddCampaign.TabIndex = 5
        Me.btnAddCampaign.Text = "Add New"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(4, 272)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl9.TabIndex = 10
        Me.LabelControl9.Text = "LabelControl9"
        Me.LabelControl9.Visible = False
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(3, 119)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(163, 13)
        Me.LabelControl7.TabIndex = 9
        Me.LabelControl7.Text = "Address to Use for Post Code"
        Me.LabelControl7.Visible = False
        '
        'rgAddType
        '
        Me.rgAddType.Location = New System.Drawing.Point(4, 129)
        Me.rgAddType.Name = "rgAddType"
        Me.rgAddType.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rgAddType.Properties.Appearance.Options.UseBackColor = True
        Me.rgAddType.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rgAddType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("delivery", "Delivery"), New DevExpress.XtraEditors.Controls.RadioGroupItem("head", "Head Office"), New DevExpress.XtraEditors.Controls.RadioGroupItem("invoice", "Invoice")})
        Me.rgAddType.Size = New System.Drawing.Size(138, 96)
        Me.rgAddType.TabIndex = 8
        Me.rgAddType.Visible = False
        '
        'btnAddCustomers
        '
        Me.btnAddCustomers.Location = New System.Drawing.Point(401, 78)
        Me.btnAddCustomers.Name = "btnAddCustomers"
        Me.btnAddCustomers.Size = New System.Drawing.Size(166, 23)
        Me.btnAddCustomers.TabIndex = 3
        Me.btnAddCustomers.Text = "Add Customers to Campaign"
        '
        'lbCustSearchResults
        '
        Me.lbCustSearchResults.CheckOnClick = True
        Me.lbCustSearchResults.Location = New System.Drawing.Point(175, 78)
        Me.lbCustSearchResults.Name = "lbCustSearchResults"
        Me.lbCustSearchResults.Size = New System.Drawing.Size(211, 179)
        Me.lbCustSearchResults.TabIndex = 2
        '
        'btnFindCusts
        '
        Me.btnFindCusts.Location = New System.Drawing.Point(401, 39)
        Me.btnFindCusts.Name = "btnFindCusts"
        Me.btnFindCusts.Size = New System.Drawing.Size(166, 23)
        Me.btnFindCusts.TabIndex = 1
        Me.btnFindCusts.Text = "Search"
        '
        'txtCustSearch
        '
        Me.txtCustSearch.Location = New System.Drawing.Point(175, 42)
        Me.txtCustSearch.Name = "txtCustSearch"
        Me.txtCustSearch.Size = New System.Drawing.Size(211, 20)
        Me.txtCustSearch.TabIndex = 0
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(3, 26)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(113, 13)
        Me.LabelControl5.TabIndex = 7
        Me.LabelControl5.Text = "Add Customer(s) By"
        '
        'rgAddCustomers
        '
        Me.rgAddCustomers.EditValue = "Group"
        Me.rgAddCustomers.Location = New System.Drawing.Point(3, 45)
        Me.rgAddCustomers.Name = "rgAddCustomers"
        Me.rgAddCustomers.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rgAddCustomers.Properties.Appearance.Options.UseBackColor = True
        Me.rgAddCustomers.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rgAddCustomers.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("Group", "Customer Type(s)"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Individual", "Individual Customer(s)"), New DevExpress.XtraEditors.Controls.RadioGroupItem("PostCode", "Postal Code")})
        Me.rgAddCustomers.Size = New System.Drawing.Size(149, 68)
        Me.rgAddCustomers.TabIndex = 1
        '
        'btnPreviewDoc
        '
        Me.btnPreviewDoc.Location = New System.Drawing.Point(479, 280)
        Me.btnPreviewDoc.Name = "btnPreviewDoc"
        Me.btnPreviewDoc.Size = New System.Drawing.Size(88, 23)
        Me.btnPreviewDoc.TabIndex = 5
        Me.btnPreviewDoc.Text = "Preview Document"
        Me.btnPreviewDoc.Visible = False
        '
        'TextEdit1
        '
        Me.TextEdit1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit1.EditValue = "Add Customers to Campaign"
        Me.TextEdit1.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit1.Properties.Appearance.Options.UseFont = True
        Me.TextEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit1.Properties.ReadOnly = True
        Me.TextEdit1.Size = New System.Drawing.Size(599, 20)
        Me.TextEdit1.TabIndex = 0
        '
        'grdCampaigns
        '
        Me.grdCampaigns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdCampaigns.EmbeddedNavigator.Name = ""
        Me.grdCampaigns.Location = New System.Drawing.Point(0, 24)
        Me.grdCampaigns.MainView = Me.grdViewCampaigns
        Me.grdCampaigns.Name = "grdCampaigns"
        Me.grdCampaigns.Size = New System.Drawing.Size(142, 642)
        Me.grdCampaigns.TabIndex = 7
        Me.grdCampaigns.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewCampaigns})
        '
        'grdViewCampaigns
        '
        Me.grdViewCampaigns.GridControl = Me.grdCampaigns
        Me.grdViewCampaigns.Name = "grdViewCampaigns"
        Me.grdViewCampaigns.OptionsBehavior.Editable = False
        Me.grdViewCampaigns.OptionsView.ShowGroupPanel = False
        '
        'btnRefresh
        '
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefresh.Location = New System.Drawing.Point(0, 666)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(142, 23)
        Me.btnRefresh.TabIndex = 12
        Me.btnRefresh.Text = "Refresh Grid"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.txtFilter)
        Me.PanelControl1.Controls.Add(Me.txtLabel)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(142, 24)
        Me.PanelControl1.TabIndex = 11
        '
        'txtFilter
        '
        Me.txtFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFilter.Location = New System.Drawing.Point(63, 0)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Size = New System.Drawing.Size(79, 20)
        Me.txtFilter.TabIndex = 2
        '
        'txtLabel
        '
        Me.txtLabel.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtLabel.EditValue = "Name Filter"
        Me.txtLabel.Location = New System.Drawing.Point(0, 0)
        Me.txtLabel.Name = "txtLabel"
        Me.txtLabel.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtLabel.Properties.ReadOnly = True
        Me.txtLabel.Size = New System.Drawing.Size(63, 18)
        Me.txtLabel.TabIndex = 3
        '
        'frmNewCampaign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(755, 693)
        Me.ControlBox = False
        Me.Controls.Add(Me.splitMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmNewCampaign"
        Me.Text = "frmNewCampaign"
        CType(Me.splitMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitMain.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.chAutoStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgSendEmailAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCampStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbCampCustTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbCampTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCampEnd.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCampEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCampStart.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCampStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCampName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgAddType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbCustSearchResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgAddCustomers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCampaigns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewCampaigns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.txtFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLabel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
