Partial Class frmReportStore1
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.gcReports = New DevExpress.XtraGrid.GridControl
        Me.gvReports = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.rgTickOpts = New DevExpress.XtraEditors.RadioGroup
        Me.xtcReports = New DevExpress.XtraTab.XtraTabControl
        Me.xtpRepOpts = New DevExpress.XtraTab.XtraTabPage
        Me.btnRenameRep = New DevExpress.XtraEditors.ButtonEdit
        Me.btnDeleteReps = New DevExpress.XtraEditors.SimpleButton
        Me.btnImportNewRep = New DevExpress.XtraEditors.SimpleButton
        Me.btnImportReplace = New DevExpress.XtraEditors.SimpleButton
        Me.pbProg = New DevExpress.XtraEditors.ProgressBarControl
        Me.btnExportReps = New DevExpress.XtraEditors.SimpleButton
        Me.xtpRepGroups = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.xtpUsers = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.gcRepGroupUsers = New DevExpress.XtraGrid.GridControl
        Me.gvRepGroupUsers = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnDeleteUsersFromGroup = New DevExpress.XtraEditors.SimpleButton
        Me.rgTickUsersInGroup = New DevExpress.XtraEditors.RadioGroup
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.gcUsers = New DevExpress.XtraGrid.GridControl
        Me.gvUsers = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.btnAssignUsersToGroup = New DevExpress.XtraEditors.SimpleButton
        Me.rgTickUsers = New DevExpress.XtraEditors.RadioGroup
        Me.cboxDept = New DevExpress.XtraEditors.ComboBoxEdit
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.gcRepsInGroup = New DevExpress.XtraGrid.GridControl
        Me.gvRepsInGroup = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl
        Me.btnAssignRepsToGroup = New DevExpress.XtraEditors.SimpleButton
        Me.btnDeleteRepsFromGroup = New DevExpress.XtraEditors.SimpleButton
        Me.rgTickRepsInGroup = New DevExpress.XtraEditors.RadioGroup
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.gcReportGroups = New DevExpress.XtraGrid.GridControl
        Me.gvReportGroups = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.rgGroupTick = New DevExpress.XtraEditors.RadioGroup
        Me.btnDeleteGroup = New DevExpress.XtraEditors.SimpleButton
        Me.btnRenameGroup = New DevExpress.XtraEditors.ButtonEdit
        Me.btnCreateGroup = New DevExpress.XtraEditors.ButtonEdit
        Me.xtpMisc = New DevExpress.XtraTab.XtraTabPage
        Me.btnRemDupSuppliers = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton
        Me.pnlStockConversion = New DevExpress.XtraEditors.PanelControl
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.benProgBar = New DevExpress.XtraEditors.ProgressBarControl
        Me.lblStat = New System.Windows.Forms.Label
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtStockCode = New DevExpress.XtraEditors.TextEdit
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.gcReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgTickOpts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xtcReports, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcReports.SuspendLayout()
        Me.xtpRepOpts.SuspendLayout()
        CType(Me.btnRenameRep.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbProg.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpRepGroups.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.xtpUsers.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.gcRepGroupUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvRepGroupUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgTickUsersInGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.gcUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.rgTickUsers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxDept.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.gcRepsInGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvRepsInGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        CType(Me.rgTickRepsInGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.gcReportGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvReportGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.rgGroupTick.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRenameGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCreateGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpMisc.SuspendLayout()
        CType(Me.pnlStockConversion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStockConversion.SuspendLayout()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.benProgBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStockCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GroupControl2)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rgTickOpts)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.xtcReports)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(868, 518)
        Me.SplitContainerControl1.SplitterPosition = 348
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.gcReports)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(348, 496)
        Me.GroupControl2.TabIndex = 96
        Me.GroupControl2.Text = "Report List"
        '
        'gcReports
        '
        Me.gcReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcReports.Location = New System.Drawing.Point(2, 20)
        Me.gcReports.MainView = Me.gvReports
        Me.gcReports.Name = "gcReports"
        Me.gcReports.Size = New System.Drawing.Size(344, 474)
        Me.gcReports.TabIndex = 93
        Me.gcReports.TabStop = False
        Me.gcReports.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvReports})
        '
        'gvReports
        '
        Me.gvReports.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvReports.GridControl = Me.gcReports
        Me.gvReports.Name = "gvReports"
        Me.gvReports.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvReports.OptionsView.ColumnAutoWidth = False
        Me.gvReports.OptionsView.ShowGroupPanel = False
        Me.gvReports.OptionsView.ShowIndicator = False
        '
        'rgTickOpts
        '
        Me.rgTickOpts.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.rgTickOpts.Location = New System.Drawing.Point(0, 496)
        Me.rgTickOpts.Name = "rgTickOpts"
        Me.rgTickOpts.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Tick All"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "UnTick All"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Invert Ticks"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Refresh List")})
        Me.rgTickOpts.Size = New System.Drawing.Size(348, 22)
        Me.rgTickOpts.TabIndex = 95
        '
        'xtcReports
        '
        Me.xtcReports.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtcReports.AppearancePage.HeaderActive.Options.UseFont = True
        Me.xtcReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcReports.Location = New System.Drawing.Point(0, 0)
        Me.xtcReports.Name = "xtcReports"
        Me.xtcReports.SelectedTabPage = Me.xtpRepOpts
        Me.xtcReports.Size = New System.Drawing.Size(514, 518)
        Me.xtcReports.TabIndex = 0
        Me.xtcReports.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpRepOpts, Me.xtpRepGroups, Me.xtpMisc})
        '
        'xtpRepOpts
        '
        Me.xtpRepOpts.Controls.Add(Me.btnRenameRep)
        Me.xtpRepOpts.Controls.Add(Me.btnDeleteReps)
        Me.xtpRepOpts.Controls.Add(Me.btnImportNewRep)
        Me.xtpRepOpts.Controls.Add(Me.btnImportReplace)
        Me.xtpRepOpts.Controls.Add(Me.pbProg)
        Me.xtpRepOpts.Controls.Add(Me.btnExportReps)
        Me.xtpRepOpts.Name = "xtpRepOpts"
        Me.xtpRepOpts.Size = New System.Drawing.Size(505, 487)
        Me.xtpRepOpts.Text = "Report Store Options"
        '
        'btnRenameRep
        '
        Me.btnRenameRep.Location = New System.Drawing.Point(3, 34)
        Me.btnRenameRep.Name = "btnRenameRep"
        Me.btnRenameRep.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(6, DevExpress.XtraEditors.Controls.ButtonPredefines), "Rename", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing)})
        Me.btnRenameRep.Properties.MaxLength = 50
        Me.btnRenameRep.Size = New System.Drawing.Size(262, 20)
        Me.btnRenameRep.TabIndex = 5
        '
        'btnDeleteReps
        '
        Me.btnDeleteReps.Location = New System.Drawing.Point(3, 158)
        Me.btnDeleteReps.Name = "btnDeleteReps"
        Me.btnDeleteReps.Size = New System.Drawing.Size(203, 26)
        Me.btnDeleteReps.TabIndex = 4
        Me.btnDeleteReps.Text = "Delete Ticked Reports"
        '
        'btnImportNewRep
        '
        Me.btnImportNewRep.Location = New System.Drawing.Point(3, 115)
        Me.btnImportNewRep.Name = "btnImportNewRep"
        Me.btnImportNewRep.Size = New System.Drawing.Size(203, 26)
        Me.btnImportNewRep.TabIndex = 3
        Me.btnImportNewRep.Text = "Import a New Report..."
        '
        'btnImportReplace
        '
        Me.btnImportReplace.Location = New System.Drawing.Point(3, 74)
        Me.btnImportReplace.Name = "btnImportReplace"
        Me.btnImportReplace.Size = New System.Drawing.Size(203, 26)
        Me.btnImportReplace.TabIndex = 2
        Me.btnImportReplace.Text = "Import and Replace Selected Report..."
        '
        'pbProg
        '
        Me.pbProg.Location = New System.Drawing.Point(3, 3)
        Me.pbProg.Name = "pbProg"
        Me.pbProg.Size = New System.Drawing.Size(203, 26)
        Me.pbProg.TabIndex = 1
        Me.pbProg.Visible = False
        '
        'btnExportReps
        '
        Me.btnExportReps.Location = New System.Drawing.Point(3, 3)
        Me.btnExportReps.Name = "btnExportReps"
        Me.btnExportReps.Size = New System.Drawing.Size(203, 26)
        Me.btnExportReps.TabIndex = 0
        Me.btnExportReps.Text = "Export Ticked Reports..."
        '
        'xtpRepGroups
        '
        Me.xtpRepGroups.Controls.Add(Me.XtraTabControl1)
        Me.xtpRepGroups.Controls.Add(Me.GroupControl3)
        Me.xtpRepGroups.Name = "xtpRepGroups"
        Me.xtpRepGroups.Size = New System.Drawing.Size(505, 487)
        Me.xtpRepGroups.Text = "Report Groups and User Admin"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabControl1.AppearancePage.HeaderActive.Options.UseFont = True
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 112)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.xtpUsers
        Me.XtraTabControl1.Size = New System.Drawing.Size(505, 375)
        Me.XtraTabControl1.TabIndex = 2
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpUsers, Me.XtraTabPage2})
        '
        'xtpUsers
        '
        Me.xtpUsers.Controls.Add(Me.GroupControl1)
        Me.xtpUsers.Controls.Add(Me.GroupControl5)
        Me.xtpUsers.Name = "xtpUsers"
        Me.xtpUsers.Size = New System.Drawing.Size(496, 344)
        Me.xtpUsers.Text = "User Assignment"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.gcRepGroupUsers)
        Me.GroupControl1.Controls.Add(Me.btnDeleteUsersFromGroup)
        Me.GroupControl1.Controls.Add(Me.rgTickUsersInGroup)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(261, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(235, 344)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Users in Report Group"
        '
        'gcRepGroupUsers
        '
        Me.gcRepGroupUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcRepGroupUsers.Location = New System.Drawing.Point(2, 20)
        Me.gcRepGroupUsers.MainView = Me.gvRepGroupUsers
        Me.gcRepGroupUsers.Name = "gcRepGroupUsers"
        Me.gcRepGroupUsers.Size = New System.Drawing.Size(231, 274)
        Me.gcRepGroupUsers.TabIndex = 96
        Me.gcRepGroupUsers.TabStop = False
        Me.gcRepGroupUsers.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvRepGroupUsers})
        '
        'gvRepGroupUsers
        '
        Me.gvRepGroupUsers.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvRepGroupUsers.GridControl = Me.gcRepGroupUsers
        Me.gvRepGroupUsers.Name = "gvRepGroupUsers"
        Me.gvRepGroupUsers.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvRepGroupUsers.OptionsView.ColumnAutoWidth = False
        Me.gvRepGroupUsers.OptionsView.ShowGroupPanel = False
        Me.gvRepGroupUsers.OptionsView.ShowIndicator = False
        '
        'btnDeleteUsersFromGroup
        '
        Me.btnDeleteUsersFromGroup.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDeleteUsersFromGroup.Location = New System.Drawing.Point(2, 294)
        Me.btnDeleteUsersFromGroup.Name = "btnDeleteUsersFromGroup"
        Me.btnDeleteUsersFromGroup.Size = New System.Drawing.Size(231, 26)
        Me.btnDeleteUsersFromGroup.TabIndex = 8
        Me.btnDeleteUsersFromGroup.Text = "Remove Ticked Users From Group"
        '
        'rgTickUsersInGroup
        '
        Me.rgTickUsersInGroup.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.rgTickUsersInGroup.Location = New System.Drawing.Point(2, 320)
        Me.rgTickUsersInGroup.Name = "rgTickUsersInGroup"
        Me.rgTickUsersInGroup.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Tick All"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "UnTick All"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Refresh List")})
        Me.rgTickUsersInGroup.Size = New System.Drawing.Size(231, 22)
        Me.rgTickUsersInGroup.TabIndex = 99
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.gcUsers)
        Me.GroupControl5.Controls.Add(Me.PanelControl3)
        Me.GroupControl5.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupControl5.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(261, 344)
        Me.GroupControl5.TabIndex = 97
        Me.GroupControl5.Text = "Users"
        '
        'gcUsers
        '
        Me.gcUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcUsers.Location = New System.Drawing.Point(2, 20)
        Me.gcUsers.MainView = Me.gvUsers
        Me.gcUsers.Name = "gcUsers"
        Me.gcUsers.Size = New System.Drawing.Size(257, 229)
        Me.gcUsers.TabIndex = 95
        Me.gcUsers.TabStop = False
        Me.gcUsers.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvUsers})
        '
        'gvUsers
        '
        Me.gvUsers.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvUsers.GridControl = Me.gcUsers
        Me.gvUsers.Name = "gvUsers"
        Me.gvUsers.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvUsers.OptionsView.ColumnAutoWidth = False
        Me.gvUsers.OptionsView.ShowGroupPanel = False
        Me.gvUsers.OptionsView.ShowIndicator = False
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.btnAssignUsersToGroup)
        Me.PanelControl3.Controls.Add(Me.rgTickUsers)
        Me.PanelControl3.Controls.Add(Me.cboxDept)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl3.Location = New System.Drawing.Point(2, 249)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(257, 93)
        Me.PanelControl3.TabIndex = 96
        '
        'btnAssignUsersToGroup
        '
        Me.btnAssignUsersToGroup.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAssignUsersToGroup.Location = New System.Drawing.Point(0, 0)
        Me.btnAssignUsersToGroup.Name = "btnAssignUsersToGroup"
        Me.btnAssignUsersToGroup.Size = New System.Drawing.Size(257, 26)
        Me.btnAssignUsersToGroup.TabIndex = 4
        Me.btnAssignUsersToGroup.Text = "Assign Ticked Users To Selected Group"
        '
        'rgTickUsers
        '
        Me.rgTickUsers.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.rgTickUsers.Location = New System.Drawing.Point(0, 26)
        Me.rgTickUsers.Name = "rgTickUsers"
        Me.rgTickUsers.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Tick All"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "UnTick All"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "List Users By Dept"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Refresh List")})
        Me.rgTickUsers.Size = New System.Drawing.Size(257, 47)
        Me.rgTickUsers.TabIndex = 97
        '
        'cboxDept
        '
        Me.cboxDept.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cboxDept.EditValue = "Choose Dept..."
        Me.cboxDept.Location = New System.Drawing.Point(0, 73)
        Me.cboxDept.Name = "cboxDept"
        Me.cboxDept.Properties.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.cboxDept.Properties.Appearance.Options.UseForeColor = True
        Me.cboxDept.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxDept.Size = New System.Drawing.Size(257, 20)
        Me.cboxDept.TabIndex = 98
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.GroupControl4)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(496, 344)
        Me.XtraTabPage2.Text = "Report Assignment"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.gcRepsInGroup)
        Me.GroupControl4.Controls.Add(Me.PanelControl7)
        Me.GroupControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl4.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(496, 344)
        Me.GroupControl4.TabIndex = 95
        Me.GroupControl4.Text = "Reports in Group"
        '
        'gcRepsInGroup
        '
        Me.gcRepsInGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcRepsInGroup.Location = New System.Drawing.Point(2, 20)
        Me.gcRepsInGroup.MainView = Me.gvRepsInGroup
        Me.gcRepsInGroup.Name = "gcRepsInGroup"
        Me.gcRepsInGroup.Size = New System.Drawing.Size(492, 246)
        Me.gcRepsInGroup.TabIndex = 94
        Me.gcRepsInGroup.TabStop = False
        Me.gcRepsInGroup.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvRepsInGroup})
        '
        'gvRepsInGroup
        '
        Me.gvRepsInGroup.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvRepsInGroup.GridControl = Me.gcRepsInGroup
        Me.gvRepsInGroup.Name = "gvRepsInGroup"
        Me.gvRepsInGroup.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvRepsInGroup.OptionsView.ColumnAutoWidth = False
        Me.gvRepsInGroup.OptionsView.ShowGroupPanel = False
        Me.gvRepsInGroup.OptionsView.ShowIndicator = False
        '
        'PanelControl7
        '
        Me.PanelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl7.Controls.Add(Me.btnAssignRepsToGroup)
        Me.PanelControl7.Controls.Add(Me.btnDeleteRepsFromGroup)
        Me.PanelControl7.Controls.Add(Me.rgTickRepsInGroup)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl7.Location = New System.Drawing.Point(2, 266)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(492, 76)
        Me.PanelControl7.TabIndex = 97
        '
        'btnAssignRepsToGroup
        '
        Me.btnAssignRepsToGroup.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAssignRepsToGroup.Location = New System.Drawing.Point(0, 2)
        Me.btnAssignRepsToGroup.Name = "btnAssignRepsToGroup"
        Me.btnAssignRepsToGroup.Size = New System.Drawing.Size(492, 26)
        Me.btnAssignRepsToGroup.TabIndex = 96
        Me.btnAssignRepsToGroup.Text = "Assign Ticked Reports To Group"
        '
        'btnDeleteRepsFromGroup
        '
        Me.btnDeleteRepsFromGroup.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDeleteRepsFromGroup.Location = New System.Drawing.Point(0, 28)
        Me.btnDeleteRepsFromGroup.Name = "btnDeleteRepsFromGroup"
        Me.btnDeleteRepsFromGroup.Size = New System.Drawing.Size(492, 26)
        Me.btnDeleteRepsFromGroup.TabIndex = 95
        Me.btnDeleteRepsFromGroup.Text = "Remove Ticked Reports From Group"
        '
        'rgTickRepsInGroup
        '
        Me.rgTickRepsInGroup.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.rgTickRepsInGroup.Location = New System.Drawing.Point(0, 54)
        Me.rgTickRepsInGroup.Name = "rgTickRepsInGroup"
        Me.rgTickRepsInGroup.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Tick All"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "UnTick All"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Refresh List")})
        Me.rgTickRepsInGroup.Size = New System.Drawing.Size(492, 22)
        Me.rgTickRepsInGroup.TabIndex = 98
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.PanelControl4)
        Me.GroupControl3.Controls.Add(Me.PanelControl5)
        Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl3.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(505, 112)
        Me.GroupControl3.TabIndex = 1
        Me.GroupControl3.Text = "Report Groups"
        '
        'PanelControl4
        '
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Controls.Add(Me.gcReportGroups)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl4.Location = New System.Drawing.Point(267, 20)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(236, 90)
        Me.PanelControl4.TabIndex = 97
        '
        'gcReportGroups
        '
        Me.gcReportGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcReportGroups.Location = New System.Drawing.Point(0, 0)
        Me.gcReportGroups.MainView = Me.gvReportGroups
        Me.gcReportGroups.Name = "gcReportGroups"
        Me.gcReportGroups.Size = New System.Drawing.Size(236, 90)
        Me.gcReportGroups.TabIndex = 94
        Me.gcReportGroups.TabStop = False
        Me.gcReportGroups.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvReportGroups})
        '
        'gvReportGroups
        '
        Me.gvReportGroups.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvReportGroups.GridControl = Me.gcReportGroups
        Me.gvReportGroups.Name = "gvReportGroups"
        Me.gvReportGroups.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvReportGroups.OptionsView.ColumnAutoWidth = False
        Me.gvReportGroups.OptionsView.ShowColumnHeaders = False
        Me.gvReportGroups.OptionsView.ShowGroupPanel = False
        Me.gvReportGroups.OptionsView.ShowIndicator = False
        '
        'PanelControl5
        '
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl5.Controls.Add(Me.PanelControl1)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl5.Location = New System.Drawing.Point(2, 20)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(265, 90)
        Me.PanelControl5.TabIndex = 98
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.rgGroupTick)
        Me.PanelControl1.Controls.Add(Me.btnDeleteGroup)
        Me.PanelControl1.Controls.Add(Me.btnRenameGroup)
        Me.PanelControl1.Controls.Add(Me.btnCreateGroup)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(265, 90)
        Me.PanelControl1.TabIndex = 95
        '
        'rgGroupTick
        '
        Me.rgGroupTick.Dock = System.Windows.Forms.DockStyle.Top
        Me.rgGroupTick.Location = New System.Drawing.Point(2, 68)
        Me.rgGroupTick.Name = "rgGroupTick"
        Me.rgGroupTick.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Tick All"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "UnTick All"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Refresh List")})
        Me.rgGroupTick.Size = New System.Drawing.Size(261, 22)
        Me.rgGroupTick.TabIndex = 96
        '
        'btnDeleteGroup
        '
        Me.btnDeleteGroup.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnDeleteGroup.Location = New System.Drawing.Point(2, 42)
        Me.btnDeleteGroup.Name = "btnDeleteGroup"
        Me.btnDeleteGroup.Size = New System.Drawing.Size(261, 26)
        Me.btnDeleteGroup.TabIndex = 7
        Me.btnDeleteGroup.Text = "Delete Ticked Groups"
        '
        'btnRenameGroup
        '
        Me.btnRenameGroup.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnRenameGroup.Location = New System.Drawing.Point(2, 22)
        Me.btnRenameGroup.Name = "btnRenameGroup"
        Me.btnRenameGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(6, DevExpress.XtraEditors.Controls.ButtonPredefines), "Rename", 50, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing)})
        Me.btnRenameGroup.Properties.MaxLength = 50
        Me.btnRenameGroup.Size = New System.Drawing.Size(261, 20)
        Me.btnRenameGroup.TabIndex = 6
        '
        'btnCreateGroup
        '
        Me.btnCreateGroup.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnCreateGroup.Location = New System.Drawing.Point(2, 2)
        Me.btnCreateGroup.Name = "btnCreateGroup"
        Me.btnCreateGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(3, DevExpress.XtraEditors.Controls.ButtonPredefines), "Create ", 50, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing)})
        Me.btnCreateGroup.Properties.MaxLength = 50
        Me.btnCreateGroup.Size = New System.Drawing.Size(261, 20)
        Me.btnCreateGroup.TabIndex = 97
        '
        'xtpMisc
        '
        Me.xtpMisc.Controls.Add(Me.SimpleButton5)
        Me.xtpMisc.Controls.Add(Me.btnRemDupSuppliers)
        Me.xtpMisc.Controls.Add(Me.SimpleButton4)
        Me.xtpMisc.Controls.Add(Me.pnlStockConversion)
        Me.xtpMisc.Controls.Add(Me.SimpleButton2)
        Me.xtpMisc.Controls.Add(Me.SimpleButton1)
        Me.xtpMisc.Name = "xtpMisc"
        Me.xtpMisc.Size = New System.Drawing.Size(505, 487)
        Me.xtpMisc.Text = "Misc Tools"
        '
        'btnRemDupSuppliers
        '
        Me.btnRemDupSuppliers.Appearance.Options.UseTextOptions = True
        Me.btnRemDupSuppliers.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnRemDupSuppliers.Location = New System.Drawing.Point(246, 15)
        Me.btnRemDupSuppliers.Name = "btnRemDupSuppliers"
        Me.btnRemDupSuppliers.Size = New System.Drawing.Size(159, 38)
        Me.btnRemDupSuppliers.TabIndex = 361
        Me.btnRemDupSuppliers.Text = "Remove Duplicate Suppliers From all Products in all ranges"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Location = New System.Drawing.Point(137, 13)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(103, 40)
        Me.SimpleButton4.TabIndex = 360
        Me.SimpleButton4.Text = "Add Analysis Info"
        '
        'pnlStockConversion
        '
        Me.pnlStockConversion.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlStockConversion.Controls.Add(Me.TextEdit1)
        Me.pnlStockConversion.Controls.Add(Me.LabelControl2)
        Me.pnlStockConversion.Controls.Add(Me.benProgBar)
        Me.pnlStockConversion.Controls.Add(Me.lblStat)
        Me.pnlStockConversion.Controls.Add(Me.LabelControl1)
        Me.pnlStockConversion.Controls.Add(Me.txtStockCode)
        Me.pnlStockConversion.Controls.Add(Me.RadioGroup1)
        Me.pnlStockConversion.Controls.Add(Me.SimpleButton3)
        Me.pnlStockConversion.Location = New System.Drawing.Point(12, 105)
        Me.pnlStockConversion.Name = "pnlStockConversion"
        Me.pnlStockConversion.Size = New System.Drawing.Size(450, 213)
        Me.pnlStockConversion.TabIndex = 359
        '
        'TextEdit1
        '
        Me.TextEdit1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit1.EditValue = "Stock Conversion"
        Me.TextEdit1.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit1.Properties.Appearance.Options.UseFont = True
        Me.TextEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit1.Properties.ReadOnly = True
        Me.TextEdit1.Size = New System.Drawing.Size(450, 20)
        Me.TextEdit1.TabIndex = 360
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(42, 26)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(110, 13)
        Me.LabelControl2.TabIndex = 359
        Me.LabelControl2.Text = "Stock Conversion Type"
        '
        'benProgBar
        '
        Me.benProgBar.Location = New System.Drawing.Point(42, 116)
        Me.benProgBar.Name = "benProgBar"
        Me.benProgBar.Size = New System.Drawing.Size(384, 18)
        Me.benProgBar.TabIndex = 357
        Me.benProgBar.Visible = False
        '
        'lblStat
        '
        Me.lblStat.Location = New System.Drawing.Point(42, 137)
        Me.lblStat.Name = "lblStat"
        Me.lblStat.Size = New System.Drawing.Size(384, 17)
        Me.lblStat.TabIndex = 358
        Me.lblStat.Text = "0"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(166, 43)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(105, 13)
        Me.LabelControl1.TabIndex = 356
        Me.LabelControl1.Text = "Stock Code (Optional)"
        '
        'txtStockCode
        '
        Me.txtStockCode.Location = New System.Drawing.Point(166, 62)
        Me.txtStockCode.Name = "txtStockCode"
        Me.txtStockCode.Size = New System.Drawing.Size(133, 20)
        Me.txtStockCode.TabIndex = 355
        '
        'RadioGroup1
        '
        Me.RadioGroup1.Location = New System.Drawing.Point(42, 45)
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("Edging", "Edging"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Grooving", "Grooving"), New DevExpress.XtraEditors.Controls.RadioGroupItem("StockCategory", "StockCategory")})
        Me.RadioGroup1.Size = New System.Drawing.Size(119, 65)
        Me.RadioGroup1.TabIndex = 354
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Location = New System.Drawing.Point(307, 45)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(119, 65)
        Me.SimpleButton3.TabIndex = 353
        Me.SimpleButton3.Text = "Convert"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(12, 59)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(119, 40)
        Me.SimpleButton2.TabIndex = 352
        Me.SimpleButton2.Text = "Type fix"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(12, 13)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(119, 40)
        Me.SimpleButton1.TabIndex = 351
        Me.SimpleButton1.Text = "Help desk conversion"
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Location = New System.Drawing.Point(246, 59)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(159, 40)
        Me.SimpleButton5.TabIndex = 362
        Me.SimpleButton5.Text = "Set Help desk close date"
        '
        'frmReportStore1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(868, 518)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmReportStore1"
        Me.ShowInTaskbar = False
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.gcReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgTickOpts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xtcReports, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcReports.ResumeLayout(False)
        Me.xtpRepOpts.ResumeLayout(False)
        CType(Me.btnRenameRep.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbProg.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpRepGroups.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.xtpUsers.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.gcRepGroupUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvRepGroupUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgTickUsersInGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.gcUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.rgTickUsers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboxDept.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.gcRepsInGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvRepsInGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        CType(Me.rgTickRepsInGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.gcReportGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvReportGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.rgGroupTick.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRenameGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCreateGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpMisc.ResumeLayout(False)
        CType(Me.pnlStockConversion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStockConversion.ResumeLayout(False)
        Me.pnlStockConversion.PerformLayout()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.benProgBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStockCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
