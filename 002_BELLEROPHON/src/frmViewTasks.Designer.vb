Partial Class frmViewTasks
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.grdTasks = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.grdChildTasks = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lsbStatus = New DevExpress.XtraEditors.ListBoxControl()
        Me.lblStatus = New DevExpress.XtraEditors.LabelControl()
        Me.pnlEditTask = New DevExpress.XtraEditors.PanelControl()
        Me.btnUpdateTask = New DevExpress.XtraEditors.SimpleButton()
        Me.cbTaskAss = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.dtCompDate = New DevExpress.XtraEditors.DateEdit()
        Me.cbTaskEsc = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtTaskName = New DevExpress.XtraEditors.TextEdit()
        Me.lblCompletionDate = New DevExpress.XtraEditors.LabelControl()
        Me.lblTaskEsc = New DevExpress.XtraEditors.LabelControl()
        Me.lblTaskName = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit6 = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.MemoEdit4 = New DevExpress.XtraEditors.MemoEdit()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTaskNotes = New DevExpress.XtraEditors.MemoEdit()
        Me.lblTaskNotes = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlDesc = New DevExpress.XtraEditors.PanelControl()
        Me.SimpleButton8 = New DevExpress.XtraEditors.SimpleButton()
        Me.HyperLinkEdit1 = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.cbMonthFilter = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.cbTaskType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClear = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit()
        Me.dtTaskCompDate = New System.Windows.Forms.DateTimePicker()
        Me.lblTaskCompDate = New DevExpress.XtraEditors.LabelControl()
        Me.dtTaskStartDate = New System.Windows.Forms.DateTimePicker()
        Me.lblTaskStartDate = New DevExpress.XtraEditors.LabelControl()
        Me.lblTaskStatus = New DevExpress.XtraEditors.LabelControl()
        Me.lbTaskStatus = New DevExpress.XtraEditors.ListBoxControl()
        Me.memTaskNotes = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnAssTask = New System.Windows.Forms.Button()
        Me.lbTasks = New DevExpress.XtraEditors.ListBoxControl()
        Me.lblTasks = New DevExpress.XtraEditors.LabelControl()
        Me.lblAssignInfo = New DevExpress.XtraEditors.LabelControl()
        Me.lbRoles = New DevExpress.XtraEditors.ListBoxControl()
        Me.txtCustName = New DevExpress.XtraEditors.TextEdit()
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage()
        Me.cmdStatusSearch = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmdDeptSearch = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbAssSearch = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnTaskFind2 = New DevExpress.XtraEditors.SimpleButton()
        Me.grdTaskSearch = New DevExpress.XtraGrid.GridControl()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.MonthEdit1 = New DevExpress.XtraScheduler.UI.MonthEdit()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabPage6 = New DevExpress.XtraTab.XtraTabPage()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.ListBoxControl1 = New DevExpress.XtraEditors.ListBoxControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.MemoEdit2 = New DevExpress.XtraEditors.MemoEdit()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage()
        Me.MemoEdit3 = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ListBoxControl2 = New DevExpress.XtraEditors.ListBoxControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.ListBoxControl3 = New DevExpress.XtraEditors.ListBoxControl()
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.grdTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdChildTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsbStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlEditTask, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEditTask.SuspendLayout()
        CType(Me.cbTaskAss.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCompDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCompDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbTaskEsc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaskName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MemoEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaskNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.pnlDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDesc.SuspendLayout()
        CType(Me.HyperLinkEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.cbMonthFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbTaskType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.DateEdit1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbTaskStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memTaskNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbRoles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage5.SuspendLayout()
        CType(Me.cmdStatusSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDeptSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAssSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTaskSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MonthEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListBoxControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MemoEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage4.SuspendLayout()
        CType(Me.MemoEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListBoxControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListBoxControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdTasks
        '
        Me.grdTasks.Dock = System.Windows.Forms.DockStyle.Top
        '
        'grdTasks.EmbeddedNavigator
        '
        Me.grdTasks.EmbeddedNavigator.Name = ""
        Me.grdTasks.Location = New System.Drawing.Point(0, 0)
        Me.grdTasks.LookAndFeel.SkinName = "Money Twins"
        Me.grdTasks.MainView = Me.GridView1
        Me.grdTasks.Name = "grdTasks"
        Me.grdTasks.Size = New System.Drawing.Size(898, 202)
        Me.grdTasks.TabIndex = 0
        Me.grdTasks.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.GridControl = Me.grdTasks
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsFilter.AllowColumnMRUFilterList = False
        Me.GridView1.OptionsFilter.AllowMRUFilterList = False
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'TextEdit1
        '
        Me.TextEdit1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TextEdit1.Location = New System.Drawing.Point(0, 555)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.TextEdit1.Properties.ReadOnly = True
        Me.TextEdit1.Size = New System.Drawing.Size(898, 18)
        Me.TextEdit1.TabIndex = 1
        '
        'grdChildTasks
        '
        Me.grdChildTasks.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'grdChildTasks.EmbeddedNavigator
        '
        Me.grdChildTasks.EmbeddedNavigator.Name = ""
        Me.grdChildTasks.Location = New System.Drawing.Point(0, 492)
        Me.grdChildTasks.LookAndFeel.SkinName = "Money Twins"
        Me.grdChildTasks.MainView = Me.GridView2
        Me.grdChildTasks.Name = "grdChildTasks"
        Me.grdChildTasks.Size = New System.Drawing.Size(898, 63)
        Me.grdChildTasks.TabIndex = 3
        Me.grdChildTasks.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        Me.grdChildTasks.Visible = False
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.GridControl = Me.grdChildTasks
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'lsbStatus
        '
        Me.lsbStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lsbStatus.Location = New System.Drawing.Point(440, 40)
        Me.lsbStatus.Name = "lsbStatus"
        Me.lsbStatus.Size = New System.Drawing.Size(158, 29)
        Me.lsbStatus.TabIndex = 5
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.Location = New System.Drawing.Point(376, 40)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(56, 13)
        Me.lblStatus.TabIndex = 6
        Me.lblStatus.Text = "Task Status"
        '
        'pnlEditTask
        '
        Me.pnlEditTask.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlEditTask.Controls.Add(Me.btnUpdateTask)
        Me.pnlEditTask.Controls.Add(Me.cbTaskAss)
        Me.pnlEditTask.Controls.Add(Me.LabelControl10)
        Me.pnlEditTask.Controls.Add(Me.dtCompDate)
        Me.pnlEditTask.Controls.Add(Me.cbTaskEsc)
        Me.pnlEditTask.Controls.Add(Me.txtTaskName)
        Me.pnlEditTask.Controls.Add(Me.lblCompletionDate)
        Me.pnlEditTask.Controls.Add(Me.lblTaskEsc)
        Me.pnlEditTask.Controls.Add(Me.lblTaskName)
        Me.pnlEditTask.Controls.Add(Me.lblStatus)
        Me.pnlEditTask.Controls.Add(Me.lsbStatus)
        Me.pnlEditTask.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlEditTask.Location = New System.Drawing.Point(0, 268)
        Me.pnlEditTask.Name = "pnlEditTask"
        Me.pnlEditTask.Size = New System.Drawing.Size(898, 82)
        Me.pnlEditTask.TabIndex = 8
        Me.pnlEditTask.Visible = False
        '
        'btnUpdateTask
        '
        Me.btnUpdateTask.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdateTask.Location = New System.Drawing.Point(720, 40)
        Me.btnUpdateTask.Name = "btnUpdateTask"
        Me.btnUpdateTask.Size = New System.Drawing.Size(156, 24)
        Me.btnUpdateTask.TabIndex = 24
        Me.btnUpdateTask.Text = "Update Task"
        '
        'cbTaskAss
        '
        Me.cbTaskAss.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbTaskAss.Location = New System.Drawing.Point(440, 8)
        Me.cbTaskAss.Name = "cbTaskAss"
        Me.cbTaskAss.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbTaskAss.Size = New System.Drawing.Size(156, 20)
        Me.cbTaskAss.TabIndex = 22
        '
        'LabelControl10
        '
        Me.LabelControl10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl10.Location = New System.Drawing.Point(374, 11)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl10.TabIndex = 21
        Me.LabelControl10.Text = "Assigned To"
        '
        'dtCompDate
        '
        Me.dtCompDate.EditValue = Nothing
        Me.dtCompDate.Location = New System.Drawing.Point(128, 40)
        Me.dtCompDate.Name = "dtCompDate"
        Me.dtCompDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtCompDate.Properties.Mask.EditMask = "g"
        Me.dtCompDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtCompDate.Size = New System.Drawing.Size(192, 20)
        Me.dtCompDate.TabIndex = 20
        '
        'cbTaskEsc
        '
        Me.cbTaskEsc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbTaskEsc.Location = New System.Drawing.Point(720, 8)
        Me.cbTaskEsc.Name = "cbTaskEsc"
        Me.cbTaskEsc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbTaskEsc.Size = New System.Drawing.Size(158, 20)
        Me.cbTaskEsc.TabIndex = 18
        '
        'txtTaskName
        '
        Me.txtTaskName.Location = New System.Drawing.Point(127, 8)
        Me.txtTaskName.Name = "txtTaskName"
        Me.txtTaskName.Properties.ReadOnly = True
        Me.txtTaskName.Size = New System.Drawing.Size(191, 20)
        Me.txtTaskName.TabIndex = 12
        '
        'lblCompletionDate
        '
        Me.lblCompletionDate.Location = New System.Drawing.Point(16, 40)
        Me.lblCompletionDate.Name = "lblCompletionDate"
        Me.lblCompletionDate.Size = New System.Drawing.Size(87, 13)
        Me.lblCompletionDate.TabIndex = 11
        Me.lblCompletionDate.Text = "Alert Remind Date"
        '
        'lblTaskEsc
        '
        Me.lblTaskEsc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTaskEsc.Location = New System.Drawing.Point(616, 8)
        Me.lblTaskEsc.Name = "lblTaskEsc"
        Me.lblTaskEsc.Size = New System.Drawing.Size(84, 13)
        Me.lblTaskEsc.TabIndex = 10
        Me.lblTaskEsc.Text = "Escalation Person"
        '
        'lblTaskName
        '
        Me.lblTaskName.Location = New System.Drawing.Point(16, 8)
        Me.lblTaskName.Name = "lblTaskName"
        Me.lblTaskName.Size = New System.Drawing.Size(52, 13)
        Me.lblTaskName.TabIndex = 8
        Me.lblTaskName.Text = "Task Name"
        '
        'TextEdit6
        '
        Me.TextEdit6.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit6.Location = New System.Drawing.Point(0, 13)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Properties.ReadOnly = True
        Me.TextEdit6.Size = New System.Drawing.Size(898, 35)
        Me.TextEdit6.TabIndex = 34
        '
        'LabelControl14
        '
        Me.LabelControl14.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl14.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl14.TabIndex = 32
        Me.LabelControl14.Text = "Description"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton3.Location = New System.Drawing.Point(641, 107)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton3.TabIndex = 31
        Me.SimpleButton3.Text = "Add Notes"
        '
        'MemoEdit4
        '
        Me.MemoEdit4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MemoEdit4.Location = New System.Drawing.Point(353, 76)
        Me.MemoEdit4.Name = "MemoEdit4"
        Me.MemoEdit4.Size = New System.Drawing.Size(280, 54)
        Me.MemoEdit4.TabIndex = 30
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Location = New System.Drawing.Point(818, 72)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(79, 41)
        Me.SimpleButton2.TabIndex = 29
        Me.SimpleButton2.Text = "No"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Location = New System.Drawing.Point(738, 72)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(80, 41)
        Me.SimpleButton1.TabIndex = 28
        Me.SimpleButton1.Text = "Yes"
        '
        'LabelControl11
        '
        Me.LabelControl11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl11.Location = New System.Drawing.Point(738, 53)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(87, 13)
        Me.LabelControl11.TabIndex = 26
        Me.LabelControl11.Text = "Is Task Complete?"
        '
        'txtTaskNotes
        '
        Me.txtTaskNotes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTaskNotes.Location = New System.Drawing.Point(65, 76)
        Me.txtTaskNotes.Name = "txtTaskNotes"
        Me.txtTaskNotes.Properties.ReadOnly = True
        Me.txtTaskNotes.Size = New System.Drawing.Size(282, 56)
        Me.txtTaskNotes.TabIndex = 15
        '
        'lblTaskNotes
        '
        Me.lblTaskNotes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTaskNotes.Location = New System.Drawing.Point(3, 76)
        Me.lblTaskNotes.Name = "lblTaskNotes"
        Me.lblTaskNotes.Size = New System.Drawing.Size(53, 13)
        Me.lblTaskNotes.TabIndex = 9
        Me.lblTaskNotes.Text = "Task Notes"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(907, 603)
        Me.XtraTabControl1.TabIndex = 9
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage5, Me.XtraTabPage6})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.pnlDesc)
        Me.XtraTabPage1.Controls.Add(Me.pnlEditTask)
        Me.XtraTabPage1.Controls.Add(Me.PanelControl2)
        Me.XtraTabPage1.Controls.Add(Me.grdTasks)
        Me.XtraTabPage1.Controls.Add(Me.grdChildTasks)
        Me.XtraTabPage1.Controls.Add(Me.TextEdit1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(898, 573)
        Me.XtraTabPage1.Text = "View Tasks"
        '
        'pnlDesc
        '
        Me.pnlDesc.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlDesc.Controls.Add(Me.SimpleButton8)
        Me.pnlDesc.Controls.Add(Me.HyperLinkEdit1)
        Me.pnlDesc.Controls.Add(Me.LabelControl22)
        Me.pnlDesc.Controls.Add(Me.TextEdit6)
        Me.pnlDesc.Controls.Add(Me.MemoEdit4)
        Me.pnlDesc.Controls.Add(Me.LabelControl14)
        Me.pnlDesc.Controls.Add(Me.SimpleButton3)
        Me.pnlDesc.Controls.Add(Me.SimpleButton2)
        Me.pnlDesc.Controls.Add(Me.SimpleButton1)
        Me.pnlDesc.Controls.Add(Me.LabelControl11)
        Me.pnlDesc.Controls.Add(Me.lblTaskNotes)
        Me.pnlDesc.Controls.Add(Me.txtTaskNotes)
        Me.pnlDesc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDesc.Location = New System.Drawing.Point(0, 350)
        Me.pnlDesc.Name = "pnlDesc"
        Me.pnlDesc.Size = New System.Drawing.Size(898, 142)
        Me.pnlDesc.TabIndex = 35
        Me.pnlDesc.Visible = False
        '
        'SimpleButton8
        '
        Me.SimpleButton8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton8.Location = New System.Drawing.Point(738, 113)
        Me.SimpleButton8.Name = "SimpleButton8"
        Me.SimpleButton8.Size = New System.Drawing.Size(157, 23)
        Me.SimpleButton8.TabIndex = 37
        Me.SimpleButton8.Text = "End Task"
        '
        'HyperLinkEdit1
        '
        Me.HyperLinkEdit1.Location = New System.Drawing.Point(65, 50)
        Me.HyperLinkEdit1.Name = "HyperLinkEdit1"
        Me.HyperLinkEdit1.Properties.ReadOnly = True
        Me.HyperLinkEdit1.Size = New System.Drawing.Size(568, 20)
        Me.HyperLinkEdit1.TabIndex = 36
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(3, 53)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl22.TabIndex = 35
        Me.LabelControl22.Text = "Web Page"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.FlowLayoutPanel1)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 202)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(898, 66)
        Me.PanelControl2.TabIndex = 28
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelControl12)
        Me.FlowLayoutPanel1.Controls.Add(Me.cbMonthFilter)
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelControl13)
        Me.FlowLayoutPanel1.Controls.Add(Me.ComboBoxEdit3)
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelControl21)
        Me.FlowLayoutPanel1.Controls.Add(Me.ComboBoxEdit4)
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelControl23)
        Me.FlowLayoutPanel1.Controls.Add(Me.cbTaskType)
        Me.FlowLayoutPanel1.Controls.Add(Me.SimpleButton4)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnClear)
        Me.FlowLayoutPanel1.Controls.Add(Me.SimpleButton6)
        Me.FlowLayoutPanel1.Controls.Add(Me.SimpleButton7)
        Me.FlowLayoutPanel1.Controls.Add(Me.SimpleButton5)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(898, 70)
        Me.FlowLayoutPanel1.TabIndex = 34
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(102, 13)
        Me.LabelControl12.TabIndex = 25
        Me.LabelControl12.Text = "View Tasks for Month"
        '
        'cbMonthFilter
        '
        Me.cbMonthFilter.Location = New System.Drawing.Point(111, 3)
        Me.cbMonthFilter.Name = "cbMonthFilter"
        Me.cbMonthFilter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbMonthFilter.Properties.Items.AddRange(New Object() {"All Months", "January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.cbMonthFilter.Size = New System.Drawing.Size(117, 20)
        Me.cbMonthFilter.TabIndex = 34
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(234, 3)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl13.TabIndex = 27
        Me.LabelControl13.Text = "Task Status"
        '
        'ComboBoxEdit3
        '
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(296, 3)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit3.Properties.Items.AddRange(New Object() {"All", "Open", "Closed"})
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(117, 20)
        Me.ComboBoxEdit3.TabIndex = 26
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(419, 3)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl21.TabIndex = 31
        Me.LabelControl21.Text = "View Tasks"
        '
        'ComboBoxEdit4
        '
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(477, 3)
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit4.Properties.Items.AddRange(New Object() {"All", "Assignee", "Escalation"})
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(122, 20)
        Me.ComboBoxEdit4.TabIndex = 30
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(605, 3)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl23.TabIndex = 35
        Me.LabelControl23.Text = "Task Type"
        '
        'cbTaskType
        '
        Me.cbTaskType.EditValue = "Customer"
        Me.cbTaskType.Location = New System.Drawing.Point(660, 3)
        Me.cbTaskType.Name = "cbTaskType"
        Me.cbTaskType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbTaskType.Properties.Items.AddRange(New Object() {"Customer", "Campaign"})
        Me.cbTaskType.Size = New System.Drawing.Size(100, 20)
        Me.cbTaskType.TabIndex = 36
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Location = New System.Drawing.Point(766, 3)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton4.TabIndex = 28
        Me.SimpleButton4.Text = "Refresh Grid"
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(3, 32)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 23)
        Me.btnClear.TabIndex = 37
        Me.btnClear.Text = "Clear Filters"
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Location = New System.Drawing.Point(84, 32)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(99, 23)
        Me.SimpleButton6.TabIndex = 32
        Me.SimpleButton6.Text = "Order Details"
        Me.SimpleButton6.Visible = False
        '
        'SimpleButton7
        '
        Me.SimpleButton7.Location = New System.Drawing.Point(189, 32)
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Size = New System.Drawing.Size(99, 23)
        Me.SimpleButton7.TabIndex = 33
        Me.SimpleButton7.Text = "PO Details"
        Me.SimpleButton7.Visible = False
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Location = New System.Drawing.Point(294, 32)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(99, 23)
        Me.SimpleButton5.TabIndex = 29
        Me.SimpleButton5.Text = "Customer Details"
        Me.SimpleButton5.Visible = False
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.DateEdit1)
        Me.XtraTabPage2.Controls.Add(Me.dtTaskCompDate)
        Me.XtraTabPage2.Controls.Add(Me.lblTaskCompDate)
        Me.XtraTabPage2.Controls.Add(Me.dtTaskStartDate)
        Me.XtraTabPage2.Controls.Add(Me.lblTaskStartDate)
        Me.XtraTabPage2.Controls.Add(Me.lblTaskStatus)
        Me.XtraTabPage2.Controls.Add(Me.lbTaskStatus)
        Me.XtraTabPage2.Controls.Add(Me.memTaskNotes)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl1)
        Me.XtraTabPage2.Controls.Add(Me.btnAssTask)
        Me.XtraTabPage2.Controls.Add(Me.lbTasks)
        Me.XtraTabPage2.Controls.Add(Me.lblTasks)
        Me.XtraTabPage2.Controls.Add(Me.lblAssignInfo)
        Me.XtraTabPage2.Controls.Add(Me.lbRoles)
        Me.XtraTabPage2.Controls.Add(Me.txtCustName)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(898, 573)
        Me.XtraTabPage2.Text = "XtraTabPage2"
        '
        'DateEdit1
        '
        Me.DateEdit1.EditValue = Nothing
        Me.DateEdit1.Location = New System.Drawing.Point(131, 429)
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit1.Properties.Mask.EditMask = "f"
        Me.DateEdit1.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEdit1.Size = New System.Drawing.Size(200, 20)
        Me.DateEdit1.TabIndex = 24
        '
        'dtTaskCompDate
        '
        Me.dtTaskCompDate.CustomFormat = "dd MMMMM yyyy - H:mm"
        Me.dtTaskCompDate.Location = New System.Drawing.Point(131, 455)
        Me.dtTaskCompDate.Name = "dtTaskCompDate"
        Me.dtTaskCompDate.Size = New System.Drawing.Size(200, 20)
        Me.dtTaskCompDate.TabIndex = 23
        '
        'lblTaskCompDate
        '
        Me.lblTaskCompDate.Location = New System.Drawing.Point(9, 461)
        Me.lblTaskCompDate.Name = "lblTaskCompDate"
        Me.lblTaskCompDate.Size = New System.Drawing.Size(79, 13)
        Me.lblTaskCompDate.TabIndex = 22
        Me.lblTaskCompDate.Text = "Completion Date"
        '
        'dtTaskStartDate
        '
        Me.dtTaskStartDate.CustomFormat = "dd MMMMM yyyy - H:mm"
        Me.dtTaskStartDate.Location = New System.Drawing.Point(131, 392)
        Me.dtTaskStartDate.Name = "dtTaskStartDate"
        Me.dtTaskStartDate.Size = New System.Drawing.Size(200, 20)
        Me.dtTaskStartDate.TabIndex = 21
        '
        'lblTaskStartDate
        '
        Me.lblTaskStartDate.Location = New System.Drawing.Point(9, 398)
        Me.lblTaskStartDate.Name = "lblTaskStartDate"
        Me.lblTaskStartDate.Size = New System.Drawing.Size(50, 13)
        Me.lblTaskStartDate.TabIndex = 20
        Me.lblTaskStartDate.Text = "Start Date"
        '
        'lblTaskStatus
        '
        Me.lblTaskStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTaskStatus.Location = New System.Drawing.Point(392, 278)
        Me.lblTaskStatus.Name = "lblTaskStatus"
        Me.lblTaskStatus.Size = New System.Drawing.Size(56, 13)
        Me.lblTaskStatus.TabIndex = 19
        Me.lblTaskStatus.Text = "Task Status"
        '
        'lbTaskStatus
        '
        Me.lbTaskStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTaskStatus.Location = New System.Drawing.Point(477, 278)
        Me.lbTaskStatus.Name = "lbTaskStatus"
        Me.lbTaskStatus.Size = New System.Drawing.Size(146, 83)
        Me.lbTaskStatus.TabIndex = 18
        '
        'memTaskNotes
        '
        Me.memTaskNotes.Location = New System.Drawing.Point(131, 276)
        Me.memTaskNotes.Name = "memTaskNotes"
        Me.memTaskNotes.Size = New System.Drawing.Size(187, 72)
        Me.memTaskNotes.TabIndex = 17
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(9, 283)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl1.TabIndex = 16
        Me.LabelControl1.Text = "Task Notes"
        '
        'btnAssTask
        '
        Me.btnAssTask.Location = New System.Drawing.Point(9, 499)
        Me.btnAssTask.Name = "btnAssTask"
        Me.btnAssTask.Size = New System.Drawing.Size(75, 23)
        Me.btnAssTask.TabIndex = 5
        Me.btnAssTask.Text = "Assign Task"
        Me.btnAssTask.UseVisualStyleBackColor = True
        '
        'lbTasks
        '
        Me.lbTasks.Location = New System.Drawing.Point(477, 16)
        Me.lbTasks.Name = "lbTasks"
        Me.lbTasks.Size = New System.Drawing.Size(120, 95)
        Me.lbTasks.TabIndex = 4
        '
        'lblTasks
        '
        Me.lblTasks.Location = New System.Drawing.Point(9, 4)
        Me.lblTasks.Name = "lblTasks"
        Me.lblTasks.Size = New System.Drawing.Size(156, 13)
        Me.lblTasks.TabIndex = 3
        Me.lblTasks.Text = "Please choose the task to assign"
        '
        'lblAssignInfo
        '
        Me.lblAssignInfo.Location = New System.Drawing.Point(9, 158)
        Me.lblAssignInfo.Name = "lblAssignInfo"
        Me.lblAssignInfo.Size = New System.Drawing.Size(61, 13)
        Me.lblAssignInfo.TabIndex = 2
        Me.lblAssignInfo.Text = "lblAssignInfo"
        '
        'lbRoles
        '
        Me.lbRoles.Location = New System.Drawing.Point(477, 158)
        Me.lbRoles.Name = "lbRoles"
        Me.lbRoles.Size = New System.Drawing.Size(120, 95)
        Me.lbRoles.TabIndex = 1
        Me.lbRoles.Visible = False
        '
        'txtCustName
        '
        Me.txtCustName.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtCustName.Location = New System.Drawing.Point(0, 553)
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.Size = New System.Drawing.Size(898, 20)
        Me.txtCustName.TabIndex = 0
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Controls.Add(Me.cmdStatusSearch)
        Me.XtraTabPage5.Controls.Add(Me.cmdDeptSearch)
        Me.XtraTabPage5.Controls.Add(Me.cmbAssSearch)
        Me.XtraTabPage5.Controls.Add(Me.ComboBoxEdit2)
        Me.XtraTabPage5.Controls.Add(Me.btnTaskFind2)
        Me.XtraTabPage5.Controls.Add(Me.grdTaskSearch)
        Me.XtraTabPage5.Controls.Add(Me.MonthEdit1)
        Me.XtraTabPage5.Controls.Add(Me.LabelControl20)
        Me.XtraTabPage5.Controls.Add(Me.LabelControl19)
        Me.XtraTabPage5.Controls.Add(Me.LabelControl18)
        Me.XtraTabPage5.Controls.Add(Me.LabelControl17)
        Me.XtraTabPage5.Controls.Add(Me.LabelControl16)
        Me.XtraTabPage5.Controls.Add(Me.TextEdit5)
        Me.XtraTabPage5.Controls.Add(Me.LabelControl15)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(898, 573)
        Me.XtraTabPage5.Text = "Task Search"
        '
        'cmdStatusSearch
        '
        Me.cmdStatusSearch.Location = New System.Drawing.Point(147, 269)
        Me.cmdStatusSearch.Name = "cmdStatusSearch"
        Me.cmdStatusSearch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmdStatusSearch.Properties.Items.AddRange(New Object() {"", "Open", "Closed"})
        Me.cmdStatusSearch.Size = New System.Drawing.Size(200, 20)
        Me.cmdStatusSearch.TabIndex = 33
        '
        'cmdDeptSearch
        '
        Me.cmdDeptSearch.Location = New System.Drawing.Point(147, 220)
        Me.cmdDeptSearch.Name = "cmdDeptSearch"
        Me.cmdDeptSearch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmdDeptSearch.Size = New System.Drawing.Size(200, 20)
        Me.cmdDeptSearch.TabIndex = 32
        '
        'cmbAssSearch
        '
        Me.cmbAssSearch.Location = New System.Drawing.Point(147, 173)
        Me.cmbAssSearch.Name = "cmbAssSearch"
        Me.cmbAssSearch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbAssSearch.Size = New System.Drawing.Size(200, 20)
        Me.cmbAssSearch.TabIndex = 31
        '
        'ComboBoxEdit2
        '
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(147, 127)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit2.TabIndex = 30
        '
        'btnTaskFind2
        '
        Me.btnTaskFind2.Location = New System.Drawing.Point(19, 328)
        Me.btnTaskFind2.Name = "btnTaskFind2"
        Me.btnTaskFind2.Size = New System.Drawing.Size(75, 23)
        Me.btnTaskFind2.TabIndex = 29
        Me.btnTaskFind2.Text = "Find Task"
        '
        'grdTaskSearch
        '
        Me.grdTaskSearch.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'grdTaskSearch.EmbeddedNavigator
        '
        Me.grdTaskSearch.EmbeddedNavigator.Name = ""
        Me.grdTaskSearch.Location = New System.Drawing.Point(0, 373)
        Me.grdTaskSearch.MainView = Me.GridView5
        Me.grdTaskSearch.Name = "grdTaskSearch"
        Me.grdTaskSearch.Size = New System.Drawing.Size(898, 200)
        Me.grdTaskSearch.TabIndex = 28
        Me.grdTaskSearch.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView5})
        '
        'GridView5
        '
        Me.GridView5.GridControl = Me.grdTaskSearch
        Me.GridView5.Name = "GridView5"
        Me.GridView5.OptionsBehavior.Editable = False
        '
        'MonthEdit1
        '
        Me.MonthEdit1.Location = New System.Drawing.Point(147, 68)
        Me.MonthEdit1.Name = "MonthEdit1"
        Me.MonthEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.MonthEdit1.Size = New System.Drawing.Size(200, 20)
        Me.MonthEdit1.TabIndex = 27
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(19, 272)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(31, 13)
        Me.LabelControl20.TabIndex = 21
        Me.LabelControl20.Text = "Status"
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(19, 223)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl19.TabIndex = 20
        Me.LabelControl19.Text = "Department"
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(19, 176)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl18.TabIndex = 19
        Me.LabelControl18.Text = "Assignee"
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(19, 130)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl17.TabIndex = 18
        Me.LabelControl17.Text = "Priority"
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(19, 75)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl16.TabIndex = 17
        Me.LabelControl16.Text = "Month"
        '
        'TextEdit5
        '
        Me.TextEdit5.Location = New System.Drawing.Point(147, 24)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit5.TabIndex = 16
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(19, 27)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl15.TabIndex = 15
        Me.LabelControl15.Text = "Subject"
        '
        'XtraTabPage6
        '
        Me.XtraTabPage6.Name = "XtraTabPage6"
        Me.XtraTabPage6.Size = New System.Drawing.Size(898, 573)
        Me.XtraTabPage6.Text = "View Calendar"
        '
        'LabelControl2
        '
        Me.LabelControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl2.Location = New System.Drawing.Point(426, 54)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl2.TabIndex = 6
        Me.LabelControl2.Text = "Task Status"
        '
        'ListBoxControl1
        '
        Me.ListBoxControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBoxControl1.Location = New System.Drawing.Point(511, 54)
        Me.ListBoxControl1.Name = "ListBoxControl1"
        Me.ListBoxControl1.Size = New System.Drawing.Size(146, 83)
        Me.ListBoxControl1.TabIndex = 5
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(11, 171)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(79, 13)
        Me.LabelControl3.TabIndex = 11
        Me.LabelControl3.Text = "Completion Date"
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.PanelControl1)
        Me.XtraTabPage3.Controls.Add(Me.GridControl1)
        Me.XtraTabPage3.Controls.Add(Me.TextEdit3)
        Me.XtraTabPage3.Controls.Add(Me.GridControl2)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(682, 573)
        Me.XtraTabPage3.Text = "XtraTabPage1"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.ComboBoxEdit1)
        Me.PanelControl1.Controls.Add(Me.DateTimePicker1)
        Me.PanelControl1.Controls.Add(Me.MemoEdit2)
        Me.PanelControl1.Controls.Add(Me.TextEdit2)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.LabelControl4)
        Me.PanelControl1.Controls.Add(Me.LabelControl5)
        Me.PanelControl1.Controls.Add(Me.LabelControl6)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.Button1)
        Me.PanelControl1.Controls.Add(Me.ListBoxControl1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 200)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(682, 216)
        Me.PanelControl1.TabIndex = 8
        Me.PanelControl1.Visible = False
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(511, 14)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(146, 20)
        Me.ComboBoxEdit1.TabIndex = 18
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMMMM yyyy - H:mm"
        Me.DateTimePicker1.Location = New System.Drawing.Point(132, 167)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(200, 20)
        Me.DateTimePicker1.TabIndex = 16
        '
        'MemoEdit2
        '
        Me.MemoEdit2.Location = New System.Drawing.Point(132, 61)
        Me.MemoEdit2.Name = "MemoEdit2"
        Me.MemoEdit2.Size = New System.Drawing.Size(187, 72)
        Me.MemoEdit2.TabIndex = 15
        '
        'TextEdit2
        '
        Me.TextEdit2.Enabled = False
        Me.TextEdit2.Location = New System.Drawing.Point(132, 10)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Size = New System.Drawing.Size(187, 20)
        Me.TextEdit2.TabIndex = 12
        '
        'LabelControl4
        '
        Me.LabelControl4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl4.Location = New System.Drawing.Point(376, 17)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(84, 13)
        Me.LabelControl4.TabIndex = 10
        Me.LabelControl4.Text = "Escalation Person"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(10, 68)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl5.TabIndex = 9
        Me.LabelControl5.Text = "Task Notes"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(11, 17)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl6.TabIndex = 8
        Me.LabelControl6.Text = "Task Name"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(564, 166)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(93, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Update Task"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'GridControl1.EmbeddedNavigator
        '
        Me.GridControl1.EmbeddedNavigator.Name = ""
        Me.GridControl1.Location = New System.Drawing.Point(0, 416)
        Me.GridControl1.LookAndFeel.SkinName = "Money Twins"
        Me.GridControl1.MainView = Me.GridView3
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(682, 137)
        Me.GridControl1.TabIndex = 3
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        Me.GridControl1.Visible = False
        '
        'GridView3
        '
        Me.GridView3.GridControl = Me.GridControl1
        Me.GridView3.Name = "GridView3"
        '
        'TextEdit3
        '
        Me.TextEdit3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TextEdit3.Location = New System.Drawing.Point(0, 553)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Size = New System.Drawing.Size(682, 20)
        Me.TextEdit3.TabIndex = 1
        '
        'GridControl2
        '
        Me.GridControl2.Dock = System.Windows.Forms.DockStyle.Top
        '
        'GridControl2.EmbeddedNavigator
        '
        Me.GridControl2.EmbeddedNavigator.Name = ""
        Me.GridControl2.Location = New System.Drawing.Point(0, 0)
        Me.GridControl2.LookAndFeel.SkinName = "Money Twins"
        Me.GridControl2.MainView = Me.GridView4
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.Size = New System.Drawing.Size(682, 200)
        Me.GridControl2.TabIndex = 0
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView4})
        '
        'GridView4
        '
        Me.GridView4.GridControl = Me.GridControl2
        Me.GridView4.Name = "GridView4"
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.MemoEdit3)
        Me.XtraTabPage4.Controls.Add(Me.LabelControl7)
        Me.XtraTabPage4.Controls.Add(Me.Button2)
        Me.XtraTabPage4.Controls.Add(Me.ListBoxControl2)
        Me.XtraTabPage4.Controls.Add(Me.LabelControl8)
        Me.XtraTabPage4.Controls.Add(Me.LabelControl9)
        Me.XtraTabPage4.Controls.Add(Me.ListBoxControl3)
        Me.XtraTabPage4.Controls.Add(Me.TextEdit4)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(682, 573)
        Me.XtraTabPage4.Text = "XtraTabPage2"
        '
        'MemoEdit3
        '
        Me.MemoEdit3.Location = New System.Drawing.Point(131, 276)
        Me.MemoEdit3.Name = "MemoEdit3"
        Me.MemoEdit3.Size = New System.Drawing.Size(187, 72)
        Me.MemoEdit3.TabIndex = 17
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(9, 283)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl7.TabIndex = 16
        Me.LabelControl7.Text = "Task Notes"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(9, 454)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Assign Task"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ListBoxControl2
        '
        Me.ListBoxControl2.Location = New System.Drawing.Point(392, 14)
        Me.ListBoxControl2.Name = "ListBoxControl2"
        Me.ListBoxControl2.Size = New System.Drawing.Size(120, 95)
        Me.ListBoxControl2.TabIndex = 4
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(9, 4)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(156, 13)
        Me.LabelControl8.TabIndex = 3
        Me.LabelControl8.Text = "Please choose the task to assign"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(9, 158)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl9.TabIndex = 2
        Me.LabelControl9.Text = "lblAssignInfo"
        '
        'ListBoxControl3
        '
        Me.ListBoxControl3.Location = New System.Drawing.Point(392, 158)
        Me.ListBoxControl3.Name = "ListBoxControl3"
        Me.ListBoxControl3.Size = New System.Drawing.Size(120, 95)
        Me.ListBoxControl3.TabIndex = 1
        Me.ListBoxControl3.Visible = False
        '
        'TextEdit4
        '
        Me.TextEdit4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TextEdit4.Location = New System.Drawing.Point(0, 553)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Size = New System.Drawing.Size(682, 20)
        Me.TextEdit4.TabIndex = 0
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 120000
        '
        'frmViewTasks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(907, 603)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraTabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmViewTasks"
        Me.ShowInTaskbar = False
        CType(Me.grdTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdChildTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsbStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlEditTask, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEditTask.ResumeLayout(False)
        Me.pnlEditTask.PerformLayout()
        CType(Me.cbTaskAss.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCompDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCompDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbTaskEsc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaskName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MemoEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaskNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.pnlDesc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDesc.ResumeLayout(False)
        Me.pnlDesc.PerformLayout()
        CType(Me.HyperLinkEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.cbMonthFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbTaskType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        Me.XtraTabPage2.PerformLayout()
        CType(Me.DateEdit1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbTaskStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memTaskNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbRoles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage5.ResumeLayout(False)
        Me.XtraTabPage5.PerformLayout()
        CType(Me.cmdStatusSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDeptSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAssSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTaskSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MonthEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListBoxControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MemoEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage4.ResumeLayout(False)
        Me.XtraTabPage4.PerformLayout()
        CType(Me.MemoEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListBoxControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListBoxControl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
