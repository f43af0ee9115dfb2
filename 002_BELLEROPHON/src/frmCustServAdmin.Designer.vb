Partial Class frmCustServAdmin
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.tabppageTypeMaintenance = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl3 = New DevExpress.XtraEditors.SplitContainerControl
        Me.gridTypes = New DevExpress.XtraGrid.GridControl
        Me.gridviewTypes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl9 = New DevExpress.XtraEditors.PanelControl
        Me.BtnSave = New DevExpress.XtraEditors.SimpleButton
        Me.bttnMoveDown = New DevExpress.XtraEditors.SimpleButton
        Me.bttnMoveUp = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.gridSubTypes = New DevExpress.XtraGrid.GridControl
        Me.gridviewSubTypes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.bttnEditRenameMain = New DevExpress.XtraEditors.ButtonEdit
        Me.PopupControlContainer1 = New DevExpress.XtraBars.PopupControlContainer(Me.components)
        Me.listFormat = New DevExpress.XtraEditors.ListBoxControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtNewType = New DevExpress.XtraEditors.TextEdit
        Me.bttnAddNewType = New DevExpress.XtraEditors.SimpleButton
        Me.bttnRemoveSub = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.bttnEditRenameSub = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.bttnEditAddSub = New DevExpress.XtraEditors.ButtonEdit
        Me.PopupControlContainer2 = New DevExpress.XtraBars.PopupControlContainer(Me.components)
        Me.bttnRemove = New DevExpress.XtraEditors.SimpleButton
        Me.listboxRemove = New DevExpress.XtraEditors.ListBoxControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.tabpageDeptMaint = New DevExpress.XtraTab.XtraTabPage
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl
        Me.gridUsers = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.lblUserNames = New DevExpress.XtraEditors.LabelControl
        Me.gcDeptUsers = New DevExpress.XtraGrid.GridControl
        Me.gvDeptUsers = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnSaveUserChanges = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl
        Me.lblDeptUsers = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl
        Me.bttnAddUser = New DevExpress.XtraEditors.SimpleButton
        Me.bttnRemoveUser = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.txtGaugeMaxVal = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.memoMail = New DevExpress.XtraEditors.MemoEdit
        Me.comboJobType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.bttnApplyMaint = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.txtCompletion = New DevExpress.XtraEditors.TextEdit
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.DeptGrid = New DevExpress.XtraGrid.GridControl
        Me.deptgridview = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnSaveDeptChanges = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.tpageSLA = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl4 = New DevExpress.XtraEditors.SplitContainerControl
        Me.GCpriority = New DevExpress.XtraGrid.GridControl
        Me.GVpriority = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl13 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.GCsubtypes = New DevExpress.XtraGrid.GridControl
        Me.GVsubTypes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl10 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl11 = New DevExpress.XtraEditors.PanelControl
        Me.btnSetDefault = New DevExpress.XtraEditors.SimpleButton
        Me.lbltype = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.BtnCancelDays = New DevExpress.XtraEditors.SimpleButton
        Me.BtnSaveDays = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.TxtUrgent = New DevExpress.XtraEditors.TextEdit
        Me.TxtVhigh = New DevExpress.XtraEditors.TextEdit
        Me.TxtHigh = New DevExpress.XtraEditors.TextEdit
        Me.TxtMed = New DevExpress.XtraEditors.TextEdit
        Me.TxtLow = New DevExpress.XtraEditors.TextEdit
        Me.TxtVlow = New DevExpress.XtraEditors.TextEdit
        Me.tPageJobStatus = New DevExpress.XtraTab.XtraTabPage
        Me.grdJobStatus = New DevExpress.XtraGrid.GridControl
        Me.grdViewJobStatus = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnAddStatus = New DevExpress.XtraEditors.SimpleButton
        Me.btnDelStatus = New DevExpress.XtraEditors.SimpleButton
        Me.btnUpdateStatus = New DevExpress.XtraEditors.SimpleButton
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.tabppageTypeMaintenance.SuspendLayout()
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl3.SuspendLayout()
        CType(Me.gridTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl9.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.gridSubTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewSubTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.bttnEditRenameMain.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupControlContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupControlContainer1.SuspendLayout()
        CType(Me.listFormat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bttnEditRenameSub.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bttnEditAddSub.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupControlContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupControlContainer2.SuspendLayout()
        CType(Me.listboxRemove, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpageDeptMaint.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.gridUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.gcDeptUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvDeptUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.txtGaugeMaxVal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoMail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboJobType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompletion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.DeptGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deptgridview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpageSLA.SuspendLayout()
        CType(Me.SplitContainerControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl4.SuspendLayout()
        CType(Me.GCpriority, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GVpriority, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl13.SuspendLayout()
        CType(Me.GCsubtypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GVsubTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl10.SuspendLayout()
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl11.SuspendLayout()
        CType(Me.TxtUrgent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtVhigh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtHigh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtMed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtLow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtVlow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tPageJobStatus.SuspendLayout()
        CType(Me.grdJobStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewJobStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "User ID"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Forename"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Surname"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 0
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Role"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 0
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.tabppageTypeMaintenance
        Me.XtraTabControl1.Size = New System.Drawing.Size(1028, 562)
        Me.XtraTabControl1.TabIndex = 8
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabppageTypeMaintenance, Me.tabpageDeptMaint, Me.XtraTabPage1, Me.tpageSLA, Me.tPageJobStatus})
        '
        'tabppageTypeMaintenance
        '
        Me.tabppageTypeMaintenance.Controls.Add(Me.SplitContainerControl3)
        Me.tabppageTypeMaintenance.Name = "tabppageTypeMaintenance"
        Me.tabppageTypeMaintenance.Size = New System.Drawing.Size(1019, 532)
        Me.tabppageTypeMaintenance.Text = "Type Maintenance"
        '
        'SplitContainerControl3
        '
        Me.SplitContainerControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl3.Name = "SplitContainerControl3"
        '
        'SplitContainerControl3.Panel1
        '
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.gridTypes)
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.PanelControl9)
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.PanelControl3)
        Me.SplitContainerControl3.Panel1.Text = "Panel1"
        '
        'SplitContainerControl3.Panel2
        '
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.gridSubTypes)
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.PanelControl5)
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.PanelControl4)
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.PopupControlContainer2)
        Me.SplitContainerControl3.Panel2.Text = "Panel2"
        Me.SplitContainerControl3.Size = New System.Drawing.Size(1019, 532)
        Me.SplitContainerControl3.SplitterPosition = 282
        Me.SplitContainerControl3.TabIndex = 1
        Me.SplitContainerControl3.Text = "SplitContainerControl3"
        '
        'gridTypes
        '
        Me.gridTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridTypes.Location = New System.Drawing.Point(0, 23)
        Me.gridTypes.MainView = Me.gridviewTypes
        Me.gridTypes.Margin = New System.Windows.Forms.Padding(0)
        Me.gridTypes.Name = "gridTypes"
        Me.gridTypes.Size = New System.Drawing.Size(282, 447)
        Me.gridTypes.TabIndex = 44
        Me.gridTypes.TabStop = False
        Me.gridTypes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewTypes})
        '
        'gridviewTypes
        '
        Me.gridviewTypes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewTypes.GridControl = Me.gridTypes
        Me.gridviewTypes.Name = "gridviewTypes"
        Me.gridviewTypes.OptionsBehavior.Editable = False
        Me.gridviewTypes.OptionsCustomization.AllowSort = False
        Me.gridviewTypes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewTypes.OptionsView.ShowGroupPanel = False
        Me.gridviewTypes.OptionsView.ShowIndicator = False
        '
        'PanelControl9
        '
        Me.PanelControl9.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl9.Controls.Add(Me.BtnSave)
        Me.PanelControl9.Controls.Add(Me.bttnMoveDown)
        Me.PanelControl9.Controls.Add(Me.bttnMoveUp)
        Me.PanelControl9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl9.Location = New System.Drawing.Point(0, 470)
        Me.PanelControl9.Name = "PanelControl9"
        Me.PanelControl9.Size = New System.Drawing.Size(282, 62)
        Me.PanelControl9.TabIndex = 45
        '
        'BtnSave
        '
        Me.BtnSave.Enabled = False
        Me.BtnSave.Location = New System.Drawing.Point(161, 3)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(143, 54)
        Me.BtnSave.TabIndex = 2
        Me.BtnSave.Text = "Save changes"
        '
        'bttnMoveDown
        '
        Me.bttnMoveDown.Enabled = False
        Me.bttnMoveDown.Location = New System.Drawing.Point(10, 32)
        Me.bttnMoveDown.Name = "bttnMoveDown"
        Me.bttnMoveDown.Size = New System.Drawing.Size(143, 25)
        Me.bttnMoveDown.TabIndex = 1
        Me.bttnMoveDown.Text = "Move Down"
        '
        'bttnMoveUp
        '
        Me.bttnMoveUp.Enabled = False
        Me.bttnMoveUp.Location = New System.Drawing.Point(10, 3)
        Me.bttnMoveUp.Name = "bttnMoveUp"
        Me.bttnMoveUp.Size = New System.Drawing.Size(143, 25)
        Me.bttnMoveUp.TabIndex = 0
        Me.bttnMoveUp.Text = "Move Up"
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.LabelControl6)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(282, 23)
        Me.PanelControl3.TabIndex = 0
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(119, 14)
        Me.LabelControl6.TabIndex = 27
        Me.LabelControl6.Text = "Custom Main Types"
        '
        'gridSubTypes
        '
        Me.gridSubTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridSubTypes.Location = New System.Drawing.Point(0, 23)
        Me.gridSubTypes.MainView = Me.gridviewSubTypes
        Me.gridSubTypes.Margin = New System.Windows.Forms.Padding(0)
        Me.gridSubTypes.Name = "gridSubTypes"
        Me.gridSubTypes.Size = New System.Drawing.Size(528, 509)
        Me.gridSubTypes.TabIndex = 45
        Me.gridSubTypes.TabStop = False
        Me.gridSubTypes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewSubTypes})
        '
        'gridviewSubTypes
        '
        Me.gridviewSubTypes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewSubTypes.GridControl = Me.gridSubTypes
        Me.gridviewSubTypes.Name = "gridviewSubTypes"
        Me.gridviewSubTypes.OptionsBehavior.Editable = False
        Me.gridviewSubTypes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewSubTypes.OptionsView.ShowGroupPanel = False
        Me.gridviewSubTypes.OptionsView.ShowIndicator = False
        '
        'PanelControl5
        '
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl5.Controls.Add(Me.LabelControl7)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl5.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(528, 23)
        Me.PanelControl5.TabIndex = 1
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(114, 14)
        Me.LabelControl7.TabIndex = 28
        Me.LabelControl7.Text = "Custom Sub Types"
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.LabelControl11)
        Me.PanelControl4.Controls.Add(Me.bttnEditRenameMain)
        Me.PanelControl4.Controls.Add(Me.PopupControlContainer1)
        Me.PanelControl4.Controls.Add(Me.bttnRemoveSub)
        Me.PanelControl4.Controls.Add(Me.LabelControl9)
        Me.PanelControl4.Controls.Add(Me.bttnEditRenameSub)
        Me.PanelControl4.Controls.Add(Me.LabelControl8)
        Me.PanelControl4.Controls.Add(Me.bttnEditAddSub)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelControl4.Location = New System.Drawing.Point(528, 0)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(203, 532)
        Me.PanelControl4.TabIndex = 0
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(9, 35)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(156, 14)
        Me.LabelControl11.TabIndex = 61
        Me.LabelControl11.Text = "Rename Selected Main Type"
        '
        'bttnEditRenameMain
        '
        Me.bttnEditRenameMain.Location = New System.Drawing.Point(3, 54)
        Me.bttnEditRenameMain.Name = "bttnEditRenameMain"
        Me.bttnEditRenameMain.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Right)})
        Me.bttnEditRenameMain.Properties.MaxLength = 50
        Me.bttnEditRenameMain.Size = New System.Drawing.Size(194, 20)
        Me.bttnEditRenameMain.TabIndex = 60
        '
        'PopupControlContainer1
        '
        Me.PopupControlContainer1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PopupControlContainer1.Controls.Add(Me.listFormat)
        Me.PopupControlContainer1.Controls.Add(Me.LabelControl3)
        Me.PopupControlContainer1.Controls.Add(Me.LabelControl1)
        Me.PopupControlContainer1.Controls.Add(Me.txtNewType)
        Me.PopupControlContainer1.Controls.Add(Me.bttnAddNewType)
        Me.PopupControlContainer1.Location = New System.Drawing.Point(5, 283)
        Me.PopupControlContainer1.Name = "PopupControlContainer1"
        Me.PopupControlContainer1.Size = New System.Drawing.Size(343, 143)
        Me.PopupControlContainer1.TabIndex = 59
        Me.PopupControlContainer1.Visible = False
        '
        'listFormat
        '
        Me.listFormat.Items.AddRange(New Object() {"Text", "Single Selection", "Multiple Selection"})
        Me.listFormat.Location = New System.Drawing.Point(111, 71)
        Me.listFormat.Name = "listFormat"
        Me.listFormat.Size = New System.Drawing.Size(196, 57)
        Me.listFormat.TabIndex = 7
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(15, 71)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(76, 14)
        Me.LabelControl3.TabIndex = 6
        Me.LabelControl3.Text = "Type Format"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(15, 18)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(66, 14)
        Me.LabelControl1.TabIndex = 3
        Me.LabelControl1.Text = "Type Name"
        '
        'txtNewType
        '
        Me.txtNewType.Location = New System.Drawing.Point(15, 40)
        Me.txtNewType.Name = "txtNewType"
        Me.txtNewType.Properties.MaxLength = 100
        Me.txtNewType.Size = New System.Drawing.Size(174, 20)
        Me.txtNewType.TabIndex = 0
        '
        'bttnAddNewType
        '
        Me.bttnAddNewType.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bttnAddNewType.Appearance.Options.UseFont = True
        Me.bttnAddNewType.Location = New System.Drawing.Point(219, 34)
        Me.bttnAddNewType.Name = "bttnAddNewType"
        Me.bttnAddNewType.Size = New System.Drawing.Size(87, 27)
        Me.bttnAddNewType.TabIndex = 1
        Me.bttnAddNewType.Text = "Add"
        '
        'bttnRemoveSub
        '
        Me.bttnRemoveSub.Appearance.Options.UseTextOptions = True
        Me.bttnRemoveSub.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnRemoveSub.Location = New System.Drawing.Point(3, 247)
        Me.bttnRemoveSub.Name = "bttnRemoveSub"
        Me.bttnRemoveSub.Size = New System.Drawing.Size(194, 30)
        Me.bttnRemoveSub.TabIndex = 57
        Me.bttnRemoveSub.Text = "Remove Selected Sub Type"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(9, 200)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(153, 14)
        Me.LabelControl9.TabIndex = 30
        Me.LabelControl9.Text = "Rename Selected Sub Type"
        '
        'bttnEditRenameSub
        '
        Me.bttnEditRenameSub.Location = New System.Drawing.Point(3, 219)
        Me.bttnEditRenameSub.Name = "bttnEditRenameSub"
        Me.bttnEditRenameSub.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Right)})
        Me.bttnEditRenameSub.Properties.MaxLength = 50
        Me.bttnEditRenameSub.Size = New System.Drawing.Size(194, 20)
        Me.bttnEditRenameSub.TabIndex = 29
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(9, 141)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(79, 14)
        Me.LabelControl8.TabIndex = 28
        Me.LabelControl8.Text = "Add Sub Type"
        '
        'bttnEditAddSub
        '
        Me.bttnEditAddSub.Location = New System.Drawing.Point(3, 159)
        Me.bttnEditAddSub.Name = "bttnEditAddSub"
        Me.bttnEditAddSub.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Left)})
        Me.bttnEditAddSub.Properties.MaxLength = 50
        Me.bttnEditAddSub.Size = New System.Drawing.Size(194, 20)
        Me.bttnEditAddSub.TabIndex = 0
        '
        'PopupControlContainer2
        '
        Me.PopupControlContainer2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PopupControlContainer2.Controls.Add(Me.bttnRemove)
        Me.PopupControlContainer2.Controls.Add(Me.listboxRemove)
        Me.PopupControlContainer2.Controls.Add(Me.LabelControl2)
        Me.PopupControlContainer2.Location = New System.Drawing.Point(417, 63)
        Me.PopupControlContainer2.Name = "PopupControlContainer2"
        Me.PopupControlContainer2.Size = New System.Drawing.Size(340, 176)
        Me.PopupControlContainer2.TabIndex = 58
        Me.PopupControlContainer2.Visible = False
        '
        'bttnRemove
        '
        Me.bttnRemove.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bttnRemove.Appearance.Options.UseFont = True
        Me.bttnRemove.Location = New System.Drawing.Point(205, 40)
        Me.bttnRemove.Name = "bttnRemove"
        Me.bttnRemove.Size = New System.Drawing.Size(87, 27)
        Me.bttnRemove.TabIndex = 2
        Me.bttnRemove.Text = "Remove"
        '
        'listboxRemove
        '
        Me.listboxRemove.Location = New System.Drawing.Point(14, 40)
        Me.listboxRemove.Name = "listboxRemove"
        Me.listboxRemove.Size = New System.Drawing.Size(184, 81)
        Me.listboxRemove.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(14, 18)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(66, 14)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "Type Name"
        '
        'tabpageDeptMaint
        '
        Me.tabpageDeptMaint.Controls.Add(Me.XtraScrollableControl1)
        Me.tabpageDeptMaint.Name = "tabpageDeptMaint"
        Me.tabpageDeptMaint.Size = New System.Drawing.Size(1019, 531)
        Me.tabpageDeptMaint.Text = "Department Maintenance"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.SplitContainerControl1)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(1019, 531)
        Me.XtraScrollableControl1.TabIndex = 0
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
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.SplitContainerControl2)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1019, 531)
        Me.SplitContainerControl1.SplitterPosition = 340
        Me.SplitContainerControl1.TabIndex = 55
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.gridUsers)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.gcDeptUsers)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.btnSaveUserChanges)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.PanelControl7)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.PanelControl6)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(1019, 340)
        Me.SplitContainerControl2.SplitterPosition = 320
        Me.SplitContainerControl2.TabIndex = 51
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'gridUsers
        '
        Me.gridUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridUsers.Location = New System.Drawing.Point(0, 20)
        Me.gridUsers.MainView = Me.GridView1
        Me.gridUsers.Margin = New System.Windows.Forms.Padding(0)
        Me.gridUsers.Name = "gridUsers"
        Me.gridUsers.Size = New System.Drawing.Size(693, 320)
        Me.gridUsers.TabIndex = 43
        Me.gridUsers.TabStop = False
        Me.gridUsers.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.GridControl = Me.gridUsers
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.lblUserNames)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(693, 20)
        Me.PanelControl1.TabIndex = 27
        '
        'lblUserNames
        '
        Me.lblUserNames.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserNames.Appearance.Options.UseFont = True
        Me.lblUserNames.Location = New System.Drawing.Point(10, 3)
        Me.lblUserNames.Name = "lblUserNames"
        Me.lblUserNames.Size = New System.Drawing.Size(51, 14)
        Me.lblUserNames.TabIndex = 26
        Me.lblUserNames.Text = "All Users"
        '
        'gcDeptUsers
        '
        Me.gcDeptUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcDeptUsers.Location = New System.Drawing.Point(110, 20)
        Me.gcDeptUsers.MainView = Me.gvDeptUsers
        Me.gcDeptUsers.Name = "gcDeptUsers"
        Me.gcDeptUsers.Size = New System.Drawing.Size(210, 292)
        Me.gcDeptUsers.TabIndex = 56
        Me.gcDeptUsers.TabStop = False
        Me.gcDeptUsers.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvDeptUsers})
        '
        'gvDeptUsers
        '
        Me.gvDeptUsers.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvDeptUsers.GridControl = Me.gcDeptUsers
        Me.gvDeptUsers.Name = "gvDeptUsers"
        Me.gvDeptUsers.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvDeptUsers.OptionsView.ColumnAutoWidth = False
        Me.gvDeptUsers.OptionsView.ShowGroupPanel = False
        Me.gvDeptUsers.OptionsView.ShowIndicator = False
        '
        'btnSaveUserChanges
        '
        Me.btnSaveUserChanges.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveUserChanges.Appearance.Options.UseFont = True
        Me.btnSaveUserChanges.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnSaveUserChanges.Location = New System.Drawing.Point(110, 312)
        Me.btnSaveUserChanges.Name = "btnSaveUserChanges"
        Me.btnSaveUserChanges.Size = New System.Drawing.Size(210, 28)
        Me.btnSaveUserChanges.TabIndex = 57
        Me.btnSaveUserChanges.Tag = "5"
        Me.btnSaveUserChanges.Text = "Save Changes"
        '
        'PanelControl7
        '
        Me.PanelControl7.Controls.Add(Me.lblDeptUsers)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl7.Location = New System.Drawing.Point(110, 0)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(210, 20)
        Me.PanelControl7.TabIndex = 54
        '
        'lblDeptUsers
        '
        Me.lblDeptUsers.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeptUsers.Appearance.Options.UseFont = True
        Me.lblDeptUsers.Location = New System.Drawing.Point(3, 6)
        Me.lblDeptUsers.Name = "lblDeptUsers"
        Me.lblDeptUsers.Size = New System.Drawing.Size(155, 14)
        Me.lblDeptUsers.TabIndex = 27
        Me.lblDeptUsers.Text = "Users In This Department"
        '
        'PanelControl6
        '
        Me.PanelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl6.Controls.Add(Me.bttnAddUser)
        Me.PanelControl6.Controls.Add(Me.bttnRemoveUser)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl6.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(110, 340)
        Me.PanelControl6.TabIndex = 53
        '
        'bttnAddUser
        '
        Me.bttnAddUser.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bttnAddUser.Appearance.Options.UseFont = True
        Me.bttnAddUser.Location = New System.Drawing.Point(3, 45)
        Me.bttnAddUser.Name = "bttnAddUser"
        Me.bttnAddUser.Size = New System.Drawing.Size(103, 28)
        Me.bttnAddUser.TabIndex = 51
        Me.bttnAddUser.Tag = "5"
        Me.bttnAddUser.Text = "Add"
        '
        'bttnRemoveUser
        '
        Me.bttnRemoveUser.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bttnRemoveUser.Appearance.Options.UseFont = True
        Me.bttnRemoveUser.Appearance.Options.UseTextOptions = True
        Me.bttnRemoveUser.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnRemoveUser.Location = New System.Drawing.Point(3, 80)
        Me.bttnRemoveUser.Name = "bttnRemoveUser"
        Me.bttnRemoveUser.Size = New System.Drawing.Size(103, 47)
        Me.bttnRemoveUser.TabIndex = 21
        Me.bttnRemoveUser.Text = "Remove Selected User"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.txtGaugeMaxVal)
        Me.PanelControl2.Controls.Add(Me.LabelControl24)
        Me.PanelControl2.Controls.Add(Me.LabelControl10)
        Me.PanelControl2.Controls.Add(Me.memoMail)
        Me.PanelControl2.Controls.Add(Me.comboJobType)
        Me.PanelControl2.Controls.Add(Me.bttnApplyMaint)
        Me.PanelControl2.Controls.Add(Me.LabelControl5)
        Me.PanelControl2.Controls.Add(Me.LabelControl4)
        Me.PanelControl2.Controls.Add(Me.txtCompletion)
        Me.PanelControl2.Location = New System.Drawing.Point(1, 1)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(1007, 148)
        Me.PanelControl2.TabIndex = 53
        '
        'txtGaugeMaxVal
        '
        Me.txtGaugeMaxVal.Location = New System.Drawing.Point(705, 29)
        Me.txtGaugeMaxVal.Name = "txtGaugeMaxVal"
        Me.txtGaugeMaxVal.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.txtGaugeMaxVal.Properties.Mask.EditMask = "f0"
        Me.txtGaugeMaxVal.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtGaugeMaxVal.Properties.NullText = "0"
        Me.txtGaugeMaxVal.Size = New System.Drawing.Size(117, 20)
        Me.txtGaugeMaxVal.TabIndex = 60
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl24.Appearance.Options.UseFont = True
        Me.LabelControl24.Location = New System.Drawing.Point(706, 9)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(218, 14)
        Me.LabelControl24.TabIndex = 59
        Me.LabelControl24.Text = "Overdue Job Gauge Maximum Value"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(211, 9)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(173, 14)
        Me.LabelControl10.TabIndex = 58
        Me.LabelControl10.Text = "Additional Email Footer Text"
        '
        'memoMail
        '
        Me.memoMail.Location = New System.Drawing.Point(208, 27)
        Me.memoMail.Name = "memoMail"
        Me.memoMail.Size = New System.Drawing.Size(477, 115)
        Me.memoMail.TabIndex = 57
        '
        'comboJobType
        '
        Me.comboJobType.Location = New System.Drawing.Point(6, 94)
        Me.comboJobType.Name = "comboJobType"
        Me.comboJobType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboJobType.Properties.Items.AddRange(New Object() {"Staff", "Customer"})
        Me.comboJobType.Size = New System.Drawing.Size(163, 20)
        Me.comboJobType.TabIndex = 55
        '
        'bttnApplyMaint
        '
        Me.bttnApplyMaint.Location = New System.Drawing.Point(692, 117)
        Me.bttnApplyMaint.Name = "bttnApplyMaint"
        Me.bttnApplyMaint.Size = New System.Drawing.Size(87, 25)
        Me.bttnApplyMaint.TabIndex = 56
        Me.bttnApplyMaint.Text = "Apply"
        Me.bttnApplyMaint.Visible = False
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(9, 75)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(104, 14)
        Me.LabelControl5.TabIndex = 31
        Me.LabelControl5.Text = "Default Job Type"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(9, 9)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(140, 14)
        Me.LabelControl4.TabIndex = 28
        Me.LabelControl4.Text = "Job Completion Target"
        '
        'txtCompletion
        '
        Me.txtCompletion.Location = New System.Drawing.Point(6, 27)
        Me.txtCompletion.Name = "txtCompletion"
        Me.txtCompletion.Properties.Mask.EditMask = "P0"
        Me.txtCompletion.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtCompletion.Size = New System.Drawing.Size(117, 20)
        Me.txtCompletion.TabIndex = 54
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.DeptGrid)
        Me.XtraTabPage1.Controls.Add(Me.btnSaveDeptChanges)
        Me.XtraTabPage1.Controls.Add(Me.SimpleButton1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(1019, 531)
        Me.XtraTabPage1.Text = "Enable/Disable Departments"
        '
        'DeptGrid
        '
        Me.DeptGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DeptGrid.Location = New System.Drawing.Point(0, 0)
        Me.DeptGrid.MainView = Me.deptgridview
        Me.DeptGrid.Name = "DeptGrid"
        Me.DeptGrid.Size = New System.Drawing.Size(1019, 475)
        Me.DeptGrid.TabIndex = 0
        Me.DeptGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.deptgridview})
        '
        'deptgridview
        '
        Me.deptgridview.GridControl = Me.DeptGrid
        Me.deptgridview.Name = "deptgridview"
        Me.deptgridview.OptionsCustomization.AllowColumnMoving = False
        Me.deptgridview.OptionsCustomization.AllowFilter = False
        Me.deptgridview.OptionsCustomization.AllowGroup = False
        Me.deptgridview.OptionsFilter.AllowColumnMRUFilterList = False
        Me.deptgridview.OptionsFilter.AllowFilterEditor = False
        Me.deptgridview.OptionsFilter.AllowMRUFilterList = False
        Me.deptgridview.OptionsMenu.EnableColumnMenu = False
        Me.deptgridview.OptionsMenu.EnableFooterMenu = False
        Me.deptgridview.OptionsMenu.EnableGroupPanelMenu = False
        Me.deptgridview.OptionsView.ShowDetailButtons = False
        Me.deptgridview.OptionsView.ShowGroupPanel = False
        '
        'btnSaveDeptChanges
        '
        Me.btnSaveDeptChanges.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnSaveDeptChanges.Location = New System.Drawing.Point(0, 475)
        Me.btnSaveDeptChanges.Name = "btnSaveDeptChanges"
        Me.btnSaveDeptChanges.Size = New System.Drawing.Size(1019, 28)
        Me.btnSaveDeptChanges.TabIndex = 2
        Me.btnSaveDeptChanges.Text = "Save Changes"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SimpleButton1.Location = New System.Drawing.Point(0, 503)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(1019, 28)
        Me.SimpleButton1.TabIndex = 1
        Me.SimpleButton1.Text = "Refresh department lists"
        '
        'tpageSLA
        '
        Me.tpageSLA.Controls.Add(Me.SplitContainerControl4)
        Me.tpageSLA.Name = "tpageSLA"
        Me.tpageSLA.Size = New System.Drawing.Size(1019, 531)
        Me.tpageSLA.Text = "SLA Maintenance "
        '
        'SplitContainerControl4
        '
        Me.SplitContainerControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl4.Name = "SplitContainerControl4"
        '
        'SplitContainerControl4.Panel1
        '
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.GCpriority)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.PanelControl13)
        Me.SplitContainerControl4.Panel1.Text = "Panel1"
        '
        'SplitContainerControl4.Panel2
        '
        Me.SplitContainerControl4.Panel2.Controls.Add(Me.GCsubtypes)
        Me.SplitContainerControl4.Panel2.Controls.Add(Me.PanelControl10)
        Me.SplitContainerControl4.Panel2.Controls.Add(Me.PanelControl11)
        Me.SplitContainerControl4.Panel2.Text = "Panel2"
        Me.SplitContainerControl4.Size = New System.Drawing.Size(1019, 531)
        Me.SplitContainerControl4.SplitterPosition = 254
        Me.SplitContainerControl4.TabIndex = 2
        Me.SplitContainerControl4.Text = "SplitContainerControl4"
        '
        'GCpriority
        '
        Me.GCpriority.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GCpriority.Location = New System.Drawing.Point(0, 23)
        Me.GCpriority.MainView = Me.GVpriority
        Me.GCpriority.Margin = New System.Windows.Forms.Padding(0)
        Me.GCpriority.Name = "GCpriority"
        Me.GCpriority.Size = New System.Drawing.Size(254, 508)
        Me.GCpriority.TabIndex = 0
        Me.GCpriority.TabStop = False
        Me.GCpriority.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GVpriority})
        '
        'GVpriority
        '
        Me.GVpriority.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GVpriority.GridControl = Me.GCpriority
        Me.GVpriority.Name = "GVpriority"
        Me.GVpriority.OptionsBehavior.Editable = False
        Me.GVpriority.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GVpriority.OptionsView.ShowGroupPanel = False
        Me.GVpriority.OptionsView.ShowIndicator = False
        '
        'PanelControl13
        '
        Me.PanelControl13.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl13.Controls.Add(Me.LabelControl19)
        Me.PanelControl13.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl13.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl13.Name = "PanelControl13"
        Me.PanelControl13.Size = New System.Drawing.Size(254, 23)
        Me.PanelControl13.TabIndex = 0
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(128, 14)
        Me.LabelControl19.TabIndex = 27
        Me.LabelControl19.Text = "Link Priority with list"
        '
        'GCsubtypes
        '
        Me.GCsubtypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GCsubtypes.Location = New System.Drawing.Point(0, 23)
        Me.GCsubtypes.MainView = Me.GVsubTypes
        Me.GCsubtypes.Margin = New System.Windows.Forms.Padding(0)
        Me.GCsubtypes.Name = "GCsubtypes"
        Me.GCsubtypes.Size = New System.Drawing.Size(565, 508)
        Me.GCsubtypes.TabIndex = 0
        Me.GCsubtypes.TabStop = False
        Me.GCsubtypes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GVsubTypes})
        '
        'GVsubTypes
        '
        Me.GVsubTypes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GVsubTypes.GridControl = Me.GCsubtypes
        Me.GVsubTypes.Name = "GVsubTypes"
        Me.GVsubTypes.OptionsBehavior.Editable = False
        Me.GVsubTypes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GVsubTypes.OptionsView.ShowGroupPanel = False
        Me.GVsubTypes.OptionsView.ShowIndicator = False
        '
        'PanelControl10
        '
        Me.PanelControl10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl10.Controls.Add(Me.LabelControl12)
        Me.PanelControl10.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl10.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl10.Name = "PanelControl10"
        Me.PanelControl10.Size = New System.Drawing.Size(565, 23)
        Me.PanelControl10.TabIndex = 1
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(96, 14)
        Me.LabelControl12.TabIndex = 28
        Me.LabelControl12.Text = "Item Sub Types"
        '
        'PanelControl11
        '
        Me.PanelControl11.Controls.Add(Me.btnSetDefault)
        Me.PanelControl11.Controls.Add(Me.lbltype)
        Me.PanelControl11.Controls.Add(Me.LabelControl22)
        Me.PanelControl11.Controls.Add(Me.SimpleButton2)
        Me.PanelControl11.Controls.Add(Me.LabelControl21)
        Me.PanelControl11.Controls.Add(Me.LabelControl20)
        Me.PanelControl11.Controls.Add(Me.BtnCancelDays)
        Me.PanelControl11.Controls.Add(Me.BtnSaveDays)
        Me.PanelControl11.Controls.Add(Me.LabelControl16)
        Me.PanelControl11.Controls.Add(Me.LabelControl17)
        Me.PanelControl11.Controls.Add(Me.LabelControl18)
        Me.PanelControl11.Controls.Add(Me.LabelControl15)
        Me.PanelControl11.Controls.Add(Me.LabelControl14)
        Me.PanelControl11.Controls.Add(Me.LabelControl13)
        Me.PanelControl11.Controls.Add(Me.TxtUrgent)
        Me.PanelControl11.Controls.Add(Me.TxtVhigh)
        Me.PanelControl11.Controls.Add(Me.TxtHigh)
        Me.PanelControl11.Controls.Add(Me.TxtMed)
        Me.PanelControl11.Controls.Add(Me.TxtLow)
        Me.PanelControl11.Controls.Add(Me.TxtVlow)
        Me.PanelControl11.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelControl11.Location = New System.Drawing.Point(565, 0)
        Me.PanelControl11.Name = "PanelControl11"
        Me.PanelControl11.Size = New System.Drawing.Size(194, 531)
        Me.PanelControl11.TabIndex = 0
        '
        'btnSetDefault
        '
        Me.btnSetDefault.Location = New System.Drawing.Point(34, 350)
        Me.btnSetDefault.Name = "btnSetDefault"
        Me.btnSetDefault.Size = New System.Drawing.Size(143, 30)
        Me.btnSetDefault.TabIndex = 36
        Me.btnSetDefault.Text = "Set Default"
        '
        'lbltype
        '
        Me.lbltype.Location = New System.Drawing.Point(73, 332)
        Me.lbltype.Name = "lbltype"
        Me.lbltype.Size = New System.Drawing.Size(8, 13)
        Me.lbltype.TabIndex = 34
        Me.lbltype.Text = "--"
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(66, 310)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(79, 13)
        Me.LabelControl22.TabIndex = 33
        Me.LabelControl22.Text = "Current Default:"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(35, 485)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(166, 26)
        Me.SimpleButton2.TabIndex = 31
        Me.SimpleButton2.Text = "Debug: it help.d conversion"
        Me.SimpleButton2.Visible = False
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Location = New System.Drawing.Point(66, 25)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(64, 14)
        Me.LabelControl21.TabIndex = 30
        Me.LabelControl21.Text = "by priority"
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Location = New System.Drawing.Point(27, 10)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(131, 14)
        Me.LabelControl20.TabIndex = 29
        Me.LabelControl20.Text = "Default working days"
        '
        'BtnCancelDays
        '
        Me.BtnCancelDays.Enabled = False
        Me.BtnCancelDays.Location = New System.Drawing.Point(34, 271)
        Me.BtnCancelDays.Name = "BtnCancelDays"
        Me.BtnCancelDays.Size = New System.Drawing.Size(143, 30)
        Me.BtnCancelDays.TabIndex = 7
        Me.BtnCancelDays.Text = "Discard changes"
        '
        'BtnSaveDays
        '
        Me.BtnSaveDays.Enabled = False
        Me.BtnSaveDays.Location = New System.Drawing.Point(34, 235)
        Me.BtnSaveDays.Name = "BtnSaveDays"
        Me.BtnSaveDays.Size = New System.Drawing.Size(143, 30)
        Me.BtnSaveDays.TabIndex = 6
        Me.BtnSaveDays.Text = "Save changes"
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(24, 49)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl16.TabIndex = 11
        Me.LabelControl16.Text = "Urgent"
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(9, 81)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl17.TabIndex = 10
        Me.LabelControl17.Text = "Very High"
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(38, 113)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(21, 13)
        Me.LabelControl18.TabIndex = 9
        Me.LabelControl18.Text = "High"
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(21, 145)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl15.TabIndex = 8
        Me.LabelControl15.Text = "Medium"
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(41, 179)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(19, 13)
        Me.LabelControl14.TabIndex = 7
        Me.LabelControl14.Text = "Low"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(11, 212)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl13.TabIndex = 6
        Me.LabelControl13.Text = "Very Low"
        '
        'TxtUrgent
        '
        Me.TxtUrgent.Location = New System.Drawing.Point(71, 44)
        Me.TxtUrgent.Name = "TxtUrgent"
        Me.TxtUrgent.Size = New System.Drawing.Size(73, 20)
        Me.TxtUrgent.TabIndex = 0
        '
        'TxtVhigh
        '
        Me.TxtVhigh.Location = New System.Drawing.Point(71, 75)
        Me.TxtVhigh.Name = "TxtVhigh"
        Me.TxtVhigh.Size = New System.Drawing.Size(73, 20)
        Me.TxtVhigh.TabIndex = 1
        '
        'TxtHigh
        '
        Me.TxtHigh.Location = New System.Drawing.Point(71, 108)
        Me.TxtHigh.Name = "TxtHigh"
        Me.TxtHigh.Size = New System.Drawing.Size(73, 20)
        Me.TxtHigh.TabIndex = 2
        '
        'TxtMed
        '
        Me.TxtMed.Location = New System.Drawing.Point(71, 140)
        Me.TxtMed.Name = "TxtMed"
        Me.TxtMed.Size = New System.Drawing.Size(73, 20)
        Me.TxtMed.TabIndex = 3
        '
        'TxtLow
        '
        Me.TxtLow.Location = New System.Drawing.Point(71, 173)
        Me.TxtLow.Name = "TxtLow"
        Me.TxtLow.Size = New System.Drawing.Size(73, 20)
        Me.TxtLow.TabIndex = 4
        '
        'TxtVlow
        '
        Me.TxtVlow.Location = New System.Drawing.Point(71, 207)
        Me.TxtVlow.Name = "TxtVlow"
        Me.TxtVlow.Size = New System.Drawing.Size(73, 20)
        Me.TxtVlow.TabIndex = 5
        '
        'tPageJobStatus
        '
        Me.tPageJobStatus.Controls.Add(Me.grdJobStatus)
        Me.tPageJobStatus.Controls.Add(Me.btnAddStatus)
        Me.tPageJobStatus.Controls.Add(Me.btnDelStatus)
        Me.tPageJobStatus.Controls.Add(Me.btnUpdateStatus)
        Me.tPageJobStatus.Name = "tPageJobStatus"
        Me.tPageJobStatus.Size = New System.Drawing.Size(1019, 531)
        Me.tPageJobStatus.Text = "Job Status Maintenance"
        '
        'grdJobStatus
        '
        Me.grdJobStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdJobStatus.Location = New System.Drawing.Point(0, 0)
        Me.grdJobStatus.MainView = Me.grdViewJobStatus
        Me.grdJobStatus.Name = "grdJobStatus"
        Me.grdJobStatus.Size = New System.Drawing.Size(1019, 462)
        Me.grdJobStatus.TabIndex = 0
        Me.grdJobStatus.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewJobStatus})
        '
        'grdViewJobStatus
        '
        Me.grdViewJobStatus.GridControl = Me.grdJobStatus
        Me.grdViewJobStatus.Name = "grdViewJobStatus"
        Me.grdViewJobStatus.OptionsView.ShowGroupPanel = False
        '
        'btnAddStatus
        '
        Me.btnAddStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAddStatus.Location = New System.Drawing.Point(0, 462)
        Me.btnAddStatus.Name = "btnAddStatus"
        Me.btnAddStatus.Size = New System.Drawing.Size(1019, 23)
        Me.btnAddStatus.TabIndex = 3
        Me.btnAddStatus.Text = "Add New Status"
        '
        'btnDelStatus
        '
        Me.btnDelStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDelStatus.Location = New System.Drawing.Point(0, 485)
        Me.btnDelStatus.Name = "btnDelStatus"
        Me.btnDelStatus.Size = New System.Drawing.Size(1019, 23)
        Me.btnDelStatus.TabIndex = 2
        Me.btnDelStatus.Text = "Remove Status"
        '
        'btnUpdateStatus
        '
        Me.btnUpdateStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnUpdateStatus.Location = New System.Drawing.Point(0, 508)
        Me.btnUpdateStatus.Name = "btnUpdateStatus"
        Me.btnUpdateStatus.Size = New System.Drawing.Size(1019, 23)
        Me.btnUpdateStatus.TabIndex = 1
        Me.btnUpdateStatus.Text = "Save Status Changes"
        '
        'frmCustServAdmin
        '
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 562)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmCustServAdmin"
        Me.Text = "frmCustServAdmin"
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.tabppageTypeMaintenance.ResumeLayout(False)
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl3.ResumeLayout(False)
        CType(Me.gridTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl9.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.gridSubTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewSubTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        Me.PanelControl5.PerformLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.PanelControl4.PerformLayout()
        CType(Me.bttnEditRenameMain.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupControlContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupControlContainer1.ResumeLayout(False)
        Me.PopupControlContainer1.PerformLayout()
        CType(Me.listFormat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bttnEditRenameSub.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bttnEditAddSub.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupControlContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupControlContainer2.ResumeLayout(False)
        Me.PopupControlContainer2.PerformLayout()
        CType(Me.listboxRemove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpageDeptMaint.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.gridUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.gcDeptUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvDeptUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        Me.PanelControl7.PerformLayout()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.txtGaugeMaxVal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoMail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboJobType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompletion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.DeptGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deptgridview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpageSLA.ResumeLayout(False)
        CType(Me.SplitContainerControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl4.ResumeLayout(False)
        CType(Me.GCpriority, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GVpriority, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl13.ResumeLayout(False)
        Me.PanelControl13.PerformLayout()
        CType(Me.GCsubtypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GVsubTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl10.ResumeLayout(False)
        Me.PanelControl10.PerformLayout()
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl11.ResumeLayout(False)
        Me.PanelControl11.PerformLayout()
        CType(Me.TxtUrgent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtVhigh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtHigh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtMed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtLow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtVlow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tPageJobStatus.ResumeLayout(False)
        CType(Me.grdJobStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewJobStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
