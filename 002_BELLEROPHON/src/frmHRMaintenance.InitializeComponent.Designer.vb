Partial Class frmHRMaintenance
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHRMaintenance))
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.tabMaint = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabControl3 = New DevExpress.XtraTab.XtraTabControl
        Me.tabpageCourses = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.XtraScrollableControl6 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.gridCurrent = New DevExpress.XtraGrid.GridControl
        Me.gridviewCurrent = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.lblAvailable = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.bttnDeleteCourse = New DevExpress.XtraEditors.SimpleButton
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.bttnEdit = New DevExpress.XtraEditors.SimpleButton
        Me.bttnNew = New DevExpress.XtraEditors.SimpleButton
        Me.scrollCourseDetail = New DevExpress.XtraEditors.XtraScrollableControl
        Me.txtLvlAdd = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.lblName = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.lblAddCourse = New DevExpress.XtraEditors.LabelControl
        Me.txtDays = New DevExpress.XtraEditors.TextEdit
        Me.lblDepartments = New DevExpress.XtraEditors.LabelControl
        Me.memoDesc = New DevExpress.XtraEditors.MemoEdit
        Me.bttnRemovePreReq = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.comboCourses = New DevExpress.XtraEditors.ComboBoxEdit
        Me.bttnRemoveLevel = New DevExpress.XtraEditors.SimpleButton
        Me.txtName = New DevExpress.XtraEditors.TextEdit
        Me.lblDesc = New DevExpress.XtraEditors.LabelControl
        Me.gridDepartments = New DevExpress.XtraGrid.GridControl
        Me.gridviewDepartments = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.lblAddDept = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.comboDepts = New DevExpress.XtraEditors.ComboBoxEdit
        Me.bttnSave = New DevExpress.XtraEditors.SimpleButton
        Me.comboLevels = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblCourses = New DevExpress.XtraEditors.LabelControl
        Me.gridCourses = New DevExpress.XtraGrid.GridControl
        Me.gridviewCourses = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.gridLevels = New DevExpress.XtraGrid.GridControl
        Me.gridviewLevels = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.bttnRemoveDept = New DevExpress.XtraEditors.SimpleButton
        Me.txtMins = New DevExpress.XtraEditors.TextEdit
        Me.txtHours = New DevExpress.XtraEditors.TextEdit
        Me.bttnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.tabpagePlans = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl
        Me.XtraScrollableControl4 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.pnlPlanOverview = New DevExpress.XtraEditors.PanelControl
        Me.XtraScrollableControl5 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.gridPlans = New DevExpress.XtraGrid.GridControl
        Me.gridViewPlans = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.bttnEditPlan = New DevExpress.XtraEditors.SimpleButton
        Me.bttnNewPlan = New DevExpress.XtraEditors.SimpleButton
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.pnlPlanDetail = New DevExpress.XtraEditors.PanelControl
        Me.bttnPlanCancel = New DevExpress.XtraEditors.SimpleButton
        Me.bttnPlanSave = New DevExpress.XtraEditors.SimpleButton
        Me.memoPlanDesc = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.comboPlanCourse = New DevExpress.XtraEditors.ComboBoxEdit
        Me.bttnRemovePlanCourse = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.txtPlanName = New DevExpress.XtraEditors.TextEdit
        Me.gridplanCourses = New DevExpress.XtraGrid.GridControl
        Me.gridviewPlanCourses = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.xtratabpage2 = New DevExpress.XtraTab.XtraTabPage
        Me.tabRoles = New DevExpress.XtraTab.XtraTabControl
        Me.tabpageStaffRoles = New DevExpress.XtraTab.XtraTabPage
        Me.tabpageRoleMaint = New DevExpress.XtraTab.XtraTabPage
        Me.tabpageCorrespondence = New DevExpress.XtraTab.XtraTabPage
        Me.tabpageTimeAndAttendance = New DevExpress.XtraTab.XtraTabPage
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.XtraTabControl2 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl3 = New DevExpress.XtraEditors.SplitContainerControl
        Me.gridStaffAssign = New DevExpress.XtraGrid.GridControl
        Me.gridviewStaffAssign = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl
        Me.bttnSelectAll = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl13 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.bttnClear = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl
        Me.bttnFilter = New DevExpress.XtraEditors.SimpleButton
        Me.lookupName = New DevExpress.XtraEditors.LookUpEdit
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl
        Me.lookupID = New DevExpress.XtraEditors.LookUpEdit
        Me.comboDept = New DevExpress.XtraEditors.ComboBoxEdit
        Me.comboDivs = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl35 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.gridGroups = New DevExpress.XtraGrid.GridControl
        Me.gridviewGroups = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl
        Me.txtNewGroup = New DevExpress.XtraEditors.TextEdit
        Me.bttnNewGroup = New DevExpress.XtraEditors.SimpleButton
        Me.bttnAssignStaff = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl12 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl
        Me.txtBirthdayDays = New DevExpress.XtraEditors.TextEdit
        Me.chkBirthday = New DevExpress.XtraEditors.CheckEdit
        Me.bttnRemoveRetire = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl11 = New DevExpress.XtraEditors.PanelControl
        Me.bttnAddRetire = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl
        Me.txtRetireMonths = New DevExpress.XtraEditors.TextEdit
        Me.txtRetireYears = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl
        Me.txtProbation = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl
        Me.gridRetire = New DevExpress.XtraGrid.GridControl
        Me.gridviewRetire = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.bttnRemoveYears = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl
        Me.listYears = New DevExpress.XtraEditors.ListBoxControl
        Me.bttnEditYears = New DevExpress.XtraEditors.ButtonEdit
        Me.PanelControl9 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.comboScale = New DevExpress.XtraEditors.ComboBoxEdit
        Me.txtAbsent = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.txtBradford = New DevExpress.XtraEditors.TextEdit
        Me.PanelControl10 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.txtSignInPeriod = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.txtSignIn = New DevExpress.XtraEditors.TextEdit
        Me.timeeditUpdate = New DevExpress.XtraEditors.TimeEdit
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.bttnSaveTandD = New DevExpress.XtraEditors.SimpleButton
        Me.tabpageHours = New DevExpress.XtraTab.XtraTabPage
        Me.schedTrainingStorage = New DevExpress.XtraScheduler.SchedulerStorage(Me.components)
        Me.LabelControl36 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl37 = New DevExpress.XtraEditors.LabelControl
        Me.txtAwayMax = New DevExpress.XtraEditors.TextEdit
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabMaint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMaint.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.XtraTabControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl3.SuspendLayout()
        Me.tabpageCourses.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.XtraScrollableControl6.SuspendLayout()
        CType(Me.gridCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scrollCourseDetail.SuspendLayout()
        CType(Me.txtLvlAdd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboCourses.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridDepartments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewDepartments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboDepts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboLevels.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridCourses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewCourses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridLevels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewLevels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMins.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpagePlans.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        Me.XtraScrollableControl4.SuspendLayout()
        CType(Me.pnlPlanOverview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPlanOverview.SuspendLayout()
        Me.XtraScrollableControl5.SuspendLayout()
        CType(Me.gridPlans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridViewPlans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.pnlPlanDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPlanDetail.SuspendLayout()
        CType(Me.memoPlanDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboPlanCourse.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPlanName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridplanCourses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewPlanCourses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtratabpage2.SuspendLayout()
        CType(Me.tabRoles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabRoles.SuspendLayout()
        Me.tabpageTimeAndAttendance.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl2.SuspendLayout()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl3.SuspendLayout()
        CType(Me.gridStaffAssign, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewStaffAssign, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.PanelControl13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl13.SuspendLayout()
        CType(Me.lookupName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lookupID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboDept.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboDivs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl8.SuspendLayout()
        CType(Me.txtNewGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        Me.XtraTabPage4.SuspendLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.PanelControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl12.SuspendLayout()
        CType(Me.txtBirthdayDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBirthday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl11.SuspendLayout()
        CType(Me.txtRetireMonths.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRetireYears.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProbation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridRetire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewRetire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.listYears, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bttnEditYears.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl9.SuspendLayout()
        CType(Me.comboScale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAbsent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBradford.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl10.SuspendLayout()
        CType(Me.txtSignInPeriod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSignIn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeeditUpdate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.schedTrainingStorage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAwayMax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.Size = New System.Drawing.Size(300, 300)
        Me.XtraTabControl1.TabIndex = 0
        '
        'tabMaint
        '
        Me.tabMaint.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tabMaint.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tabMaint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMaint.Location = New System.Drawing.Point(0, 0)
        Me.tabMaint.Name = "tabMaint"
        Me.tabMaint.SelectedTabPage = Me.XtraTabPage1
        Me.tabMaint.Size = New System.Drawing.Size(850, 500)
        Me.tabMaint.TabIndex = 0
        Me.tabMaint.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.xtratabpage2, Me.tabpageCorrespondence, Me.tabpageTimeAndAttendance, Me.tabpageHours})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.XtraTabControl3)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(841, 469)
        Me.XtraTabPage1.Text = "Training"
        '
        'XtraTabControl3
        '
        Me.XtraTabControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl3.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl3.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl3.Name = "XtraTabControl3"
        Me.XtraTabControl3.SelectedTabPage = Me.tabpageCourses
        Me.XtraTabControl3.Size = New System.Drawing.Size(841, 469)
        Me.XtraTabControl3.TabIndex = 0
        Me.XtraTabControl3.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabpageCourses, Me.tabpagePlans})
        '
        'tabpageCourses
        '
        Me.tabpageCourses.Controls.Add(Me.SplitContainerControl1)
        Me.tabpageCourses.Name = "tabpageCourses"
        Me.tabpageCourses.Size = New System.Drawing.Size(832, 438)
        Me.tabpageCourses.Text = "Courses"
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
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.XtraScrollableControl6)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.scrollCourseDetail)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(832, 438)
        Me.SplitContainerControl1.SplitterPosition = 191
        Me.SplitContainerControl1.TabIndex = 24
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'XtraScrollableControl6
        '
        Me.XtraScrollableControl6.Controls.Add(Me.gridCurrent)
        Me.XtraScrollableControl6.Controls.Add(Me.PanelControl4)
        Me.XtraScrollableControl6.Controls.Add(Me.PanelControl3)
        Me.XtraScrollableControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl6.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl6.Name = "XtraScrollableControl6"
        Me.XtraScrollableControl6.Size = New System.Drawing.Size(832, 191)
        Me.XtraScrollableControl6.TabIndex = 23
        '
        'gridCurrent
        '
        Me.gridCurrent.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridCurrent.EmbeddedNavigator
        '
        Me.gridCurrent.EmbeddedNavigator.Name = ""
        Me.gridCurrent.Location = New System.Drawing.Point(152, 30)
        Me.gridCurrent.MainView = Me.gridviewCurrent
        Me.gridCurrent.Name = "gridCurrent"
        Me.gridCurrent.Size = New System.Drawing.Size(680, 161)
        Me.gridCurrent.TabIndex = 22
        Me.gridCurrent.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewCurrent})
        '
        'gridviewCurrent
        '
        Me.gridviewCurrent.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewCurrent.GridControl = Me.gridCurrent
        Me.gridviewCurrent.Name = "gridviewCurrent"
        Me.gridviewCurrent.OptionsBehavior.Editable = False
        Me.gridviewCurrent.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewCurrent.OptionsView.ShowGroupPanel = False
        Me.gridviewCurrent.OptionsView.ShowIndicator = False
        '
        'PanelControl4
        '
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Controls.Add(Me.lblAvailable)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl4.Location = New System.Drawing.Point(152, 0)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(680, 30)
        Me.PanelControl4.TabIndex = 24
        '
        'lblAvailable
        '
        Me.lblAvailable.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvailable.Appearance.Options.UseFont = True
        Me.lblAvailable.Location = New System.Drawing.Point(4, 3)
        Me.lblAvailable.Name = "lblAvailable"
        Me.lblAvailable.Size = New System.Drawing.Size(99, 14)
        Me.lblAvailable.TabIndex = 25
        Me.lblAvailable.Text = "Current Courses"
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.bttnDeleteCourse)
        Me.PanelControl3.Controls.Add(Me.bttnEdit)
        Me.PanelControl3.Controls.Add(Me.bttnNew)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl3.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(152, 191)
        Me.PanelControl3.TabIndex = 24
        '
        'bttnDeleteCourse
        '
        Me.bttnDeleteCourse.Appearance.Options.UseTextOptions = True
        Me.bttnDeleteCourse.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnDeleteCourse.ImageIndex = 1
        Me.bttnDeleteCourse.ImageList = Me.ImageCollection1
        Me.bttnDeleteCourse.Location = New System.Drawing.Point(11, 111)
        Me.bttnDeleteCourse.Name = "bttnDeleteCourse"
        Me.bttnDeleteCourse.Size = New System.Drawing.Size(116, 39)
        Me.bttnDeleteCourse.TabIndex = 32
        Me.bttnDeleteCourse.Text = "Delete Selected Course"
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'bttnEdit
        '
        Me.bttnEdit.Appearance.Options.UseTextOptions = True
        Me.bttnEdit.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnEdit.ImageIndex = 1
        Me.bttnEdit.ImageList = Me.ImageCollection1
        Me.bttnEdit.Location = New System.Drawing.Point(11, 66)
        Me.bttnEdit.Name = "bttnEdit"
        Me.bttnEdit.Size = New System.Drawing.Size(116, 39)
        Me.bttnEdit.TabIndex = 31
        Me.bttnEdit.Text = "Edit Selected Course"
        '
        'bttnNew
        '
        Me.bttnNew.ImageIndex = 0
        Me.bttnNew.ImageList = Me.ImageCollection1
        Me.bttnNew.Location = New System.Drawing.Point(11, 21)
        Me.bttnNew.Name = "bttnNew"
        Me.bttnNew.Size = New System.Drawing.Size(116, 39)
        Me.bttnNew.TabIndex = 30
        Me.bttnNew.Text = "New Course"
        '
        'scrollCourseDetail
        '
        Me.scrollCourseDetail.Controls.Add(Me.txtLvlAdd)
        Me.scrollCourseDetail.Controls.Add(Me.LabelControl5)
        Me.scrollCourseDetail.Controls.Add(Me.lblName)
        Me.scrollCourseDetail.Controls.Add(Me.LabelControl13)
        Me.scrollCourseDetail.Controls.Add(Me.lblAddCourse)
        Me.scrollCourseDetail.Controls.Add(Me.txtDays)
        Me.scrollCourseDetail.Controls.Add(Me.lblDepartments)
        Me.scrollCourseDetail.Controls.Add(Me.memoDesc)
        Me.scrollCourseDetail.Controls.Add(Me.bttnRemovePreReq)
        Me.scrollCourseDetail.Controls.Add(Me.LabelControl4)
        Me.scrollCourseDetail.Controls.Add(Me.comboCourses)
        Me.scrollCourseDetail.Controls.Add(Me.bttnRemoveLevel)
        Me.scrollCourseDetail.Controls.Add(Me.txtName)
        Me.scrollCourseDetail.Controls.Add(Me.lblDesc)
        Me.scrollCourseDetail.Controls.Add(Me.gridDepartments)
        Me.scrollCourseDetail.Controls.Add(Me.LabelControl12)
        Me.scrollCourseDetail.Controls.Add(Me.lblAddDept)
        Me.scrollCourseDetail.Controls.Add(Me.LabelControl2)
        Me.scrollCourseDetail.Controls.Add(Me.comboDepts)
        Me.scrollCourseDetail.Controls.Add(Me.bttnSave)
        Me.scrollCourseDetail.Controls.Add(Me.comboLevels)
        Me.scrollCourseDetail.Controls.Add(Me.lblCourses)
        Me.scrollCourseDetail.Controls.Add(Me.gridCourses)
        Me.scrollCourseDetail.Controls.Add(Me.gridLevels)
        Me.scrollCourseDetail.Controls.Add(Me.bttnRemoveDept)
        Me.scrollCourseDetail.Controls.Add(Me.txtMins)
        Me.scrollCourseDetail.Controls.Add(Me.txtHours)
        Me.scrollCourseDetail.Controls.Add(Me.bttnCancel)
        Me.scrollCourseDetail.Controls.Add(Me.LabelControl11)
        Me.scrollCourseDetail.Controls.Add(Me.LabelControl3)
        Me.scrollCourseDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scrollCourseDetail.Location = New System.Drawing.Point(0, 0)
        Me.scrollCourseDetail.Name = "scrollCourseDetail"
        Me.scrollCourseDetail.Size = New System.Drawing.Size(832, 241)
        Me.scrollCourseDetail.TabIndex = 0
        '
        'txtLvlAdd
        '
        Me.txtLvlAdd.Location = New System.Drawing.Point(66, 206)
        Me.txtLvlAdd.Name = "txtLvlAdd"
        Me.txtLvlAdd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.txtLvlAdd.Properties.ValidateOnEnterKey = True
        Me.txtLvlAdd.Size = New System.Drawing.Size(108, 20)
        Me.txtLvlAdd.TabIndex = 48
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(11, 69)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(25, 14)
        Me.LabelControl5.TabIndex = 47
        Me.LabelControl5.Text = "Days"
        '
        'lblName
        '
        Me.lblName.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Appearance.Options.UseFont = True
        Me.lblName.Location = New System.Drawing.Point(7, 3)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(79, 14)
        Me.lblName.TabIndex = 18
        Me.lblName.Text = "Course Name"
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(66, 189)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(54, 14)
        Me.LabelControl13.TabIndex = 28
        Me.LabelControl13.Text = "Add Level"
        '
        'lblAddCourse
        '
        Me.lblAddCourse.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddCourse.Appearance.Options.UseFont = True
        Me.lblAddCourse.Location = New System.Drawing.Point(333, 14)
        Me.lblAddCourse.Name = "lblAddCourse"
        Me.lblAddCourse.Size = New System.Drawing.Size(97, 14)
        Me.lblAddCourse.TabIndex = 38
        Me.lblAddCourse.Text = "Add Pre-Requisite"
        '
        'txtDays
        '
        Me.txtDays.Location = New System.Drawing.Point(11, 86)
        Me.txtDays.Name = "txtDays"
        Me.txtDays.Properties.Mask.EditMask = "n0"
        Me.txtDays.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtDays.Properties.NullText = "0"
        Me.txtDays.Size = New System.Drawing.Size(38, 20)
        Me.txtDays.TabIndex = 46
        '
        'lblDepartments
        '
        Me.lblDepartments.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepartments.Appearance.Options.UseFont = True
        Me.lblDepartments.Location = New System.Drawing.Point(488, 3)
        Me.lblDepartments.Name = "lblDepartments"
        Me.lblDepartments.Size = New System.Drawing.Size(80, 14)
        Me.lblDepartments.TabIndex = 22
        Me.lblDepartments.Text = "Departments"
        '
        'memoDesc
        '
        Me.memoDesc.Location = New System.Drawing.Point(456, 143)
        Me.memoDesc.Name = "memoDesc"
        Me.memoDesc.Size = New System.Drawing.Size(178, 85)
        Me.memoDesc.TabIndex = 1
        '
        'bttnRemovePreReq
        '
        Me.bttnRemovePreReq.Appearance.Options.UseTextOptions = True
        Me.bttnRemovePreReq.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnRemovePreReq.Location = New System.Drawing.Point(333, 69)
        Me.bttnRemovePreReq.Name = "bttnRemovePreReq"
        Me.bttnRemovePreReq.Size = New System.Drawing.Size(100, 40)
        Me.bttnRemovePreReq.TabIndex = 37
        Me.bttnRemovePreReq.Text = "Remove Pre-Requisite"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(55, 69)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(31, 14)
        Me.LabelControl4.TabIndex = 45
        Me.LabelControl4.Text = "Hours"
        '
        'comboCourses
        '
        Me.comboCourses.Location = New System.Drawing.Point(332, 31)
        Me.comboCourses.Name = "comboCourses"
        Me.comboCourses.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboCourses.Size = New System.Drawing.Size(137, 20)
        Me.comboCourses.TabIndex = 39
        '
        'bttnRemoveLevel
        '
        Me.bttnRemoveLevel.Appearance.Options.UseTextOptions = True
        Me.bttnRemoveLevel.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnRemoveLevel.Location = New System.Drawing.Point(333, 185)
        Me.bttnRemoveLevel.Name = "bttnRemoveLevel"
        Me.bttnRemoveLevel.Size = New System.Drawing.Size(56, 42)
        Me.bttnRemoveLevel.TabIndex = 30
        Me.bttnRemoveLevel.Text = "Remove Level"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(7, 23)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(168, 20)
        Me.txtName.TabIndex = 0
        '
        'lblDesc
        '
        Me.lblDesc.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesc.Appearance.Options.UseFont = True
        Me.lblDesc.Location = New System.Drawing.Point(456, 123)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(69, 14)
        Me.lblDesc.TabIndex = 17
        Me.lblDesc.Text = "Description"
        '
        'gridDepartments
        '
        '
        'gridDepartments.EmbeddedNavigator
        '
        Me.gridDepartments.EmbeddedNavigator.Name = ""
        Me.gridDepartments.Location = New System.Drawing.Point(488, 23)
        Me.gridDepartments.MainView = Me.gridviewDepartments
        Me.gridDepartments.Name = "gridDepartments"
        Me.gridDepartments.Size = New System.Drawing.Size(146, 86)
        Me.gridDepartments.TabIndex = 21
        Me.gridDepartments.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewDepartments})
        '
        'gridviewDepartments
        '
        Me.gridviewDepartments.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewDepartments.GridControl = Me.gridDepartments
        Me.gridviewDepartments.Name = "gridviewDepartments"
        Me.gridviewDepartments.OptionsBehavior.Editable = False
        Me.gridviewDepartments.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewDepartments.OptionsView.ShowColumnHeaders = False
        Me.gridviewDepartments.OptionsView.ShowGroupPanel = False
        Me.gridviewDepartments.OptionsView.ShowIndicator = False
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(65, 143)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(79, 14)
        Me.LabelControl12.TabIndex = 26
        Me.LabelControl12.Text = "Exixting Levels"
        '
        'lblAddDept
        '
        Me.lblAddDept.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddDept.Appearance.Options.UseFont = True
        Me.lblAddDept.Location = New System.Drawing.Point(640, 14)
        Me.lblAddDept.Name = "lblAddDept"
        Me.lblAddDept.Size = New System.Drawing.Size(92, 14)
        Me.lblAddDept.TabIndex = 35
        Me.lblAddDept.Text = "Add Department"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(99, 69)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(23, 14)
        Me.LabelControl2.TabIndex = 44
        Me.LabelControl2.Text = "Mins"
        '
        'comboDepts
        '
        Me.comboDepts.Location = New System.Drawing.Point(640, 31)
        Me.comboDepts.Name = "comboDepts"
        Me.comboDepts.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboDepts.Size = New System.Drawing.Size(137, 20)
        Me.comboDepts.TabIndex = 40
        '
        'bttnSave
        '
        Me.bttnSave.ImageIndex = 2
        Me.bttnSave.ImageList = Me.ImageCollection1
        Me.bttnSave.Location = New System.Drawing.Point(672, 191)
        Me.bttnSave.Name = "bttnSave"
        Me.bttnSave.Size = New System.Drawing.Size(76, 37)
        Me.bttnSave.TabIndex = 31
        Me.bttnSave.Text = "Save"
        '
        'comboLevels
        '
        Me.comboLevels.Location = New System.Drawing.Point(66, 163)
        Me.comboLevels.Name = "comboLevels"
        Me.comboLevels.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboLevels.Size = New System.Drawing.Size(109, 20)
        Me.comboLevels.TabIndex = 23
        '
        'lblCourses
        '
        Me.lblCourses.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCourses.Appearance.Options.UseFont = True
        Me.lblCourses.Location = New System.Drawing.Point(181, 3)
        Me.lblCourses.Name = "lblCourses"
        Me.lblCourses.Size = New System.Drawing.Size(88, 14)
        Me.lblCourses.TabIndex = 16
        Me.lblCourses.Text = "Pre-Requisites"
        '
        'gridCourses
        '
        '
        'gridCourses.EmbeddedNavigator
        '
        Me.gridCourses.EmbeddedNavigator.Name = ""
        Me.gridCourses.Location = New System.Drawing.Point(181, 23)
        Me.gridCourses.MainView = Me.gridviewCourses
        Me.gridCourses.Name = "gridCourses"
        Me.gridCourses.Size = New System.Drawing.Size(146, 86)
        Me.gridCourses.TabIndex = 2
        Me.gridCourses.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewCourses})
        '
        'gridviewCourses
        '
        Me.gridviewCourses.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewCourses.GridControl = Me.gridCourses
        Me.gridviewCourses.Name = "gridviewCourses"
        Me.gridviewCourses.OptionsBehavior.Editable = False
        Me.gridviewCourses.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewCourses.OptionsView.ShowColumnHeaders = False
        Me.gridviewCourses.OptionsView.ShowGroupPanel = False
        Me.gridviewCourses.OptionsView.ShowIndicator = False
        '
        'gridLevels
        '
        '
        'gridLevels.EmbeddedNavigator
        '
        Me.gridLevels.EmbeddedNavigator.Name = ""
        Me.gridLevels.Location = New System.Drawing.Point(181, 140)
        Me.gridLevels.MainView = Me.gridviewLevels
        Me.gridLevels.Name = "gridLevels"
        Me.gridLevels.Size = New System.Drawing.Size(146, 88)
        Me.gridLevels.TabIndex = 25
        Me.gridLevels.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewLevels})
        '
        'gridviewLevels
        '
        Me.gridviewLevels.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewLevels.GridControl = Me.gridLevels
        Me.gridviewLevels.Name = "gridviewLevels"
        Me.gridviewLevels.OptionsBehavior.Editable = False
        Me.gridviewLevels.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewLevels.OptionsView.ShowColumnHeaders = False
        Me.gridviewLevels.OptionsView.ShowGroupPanel = False
        Me.gridviewLevels.OptionsView.ShowIndicator = False
        '
        'bttnRemoveDept
        '
        Me.bttnRemoveDept.Appearance.Options.UseTextOptions = True
        Me.bttnRemoveDept.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnRemoveDept.Location = New System.Drawing.Point(640, 69)
        Me.bttnRemoveDept.Name = "bttnRemoveDept"
        Me.bttnRemoveDept.Size = New System.Drawing.Size(100, 40)
        Me.bttnRemoveDept.TabIndex = 34
        Me.bttnRemoveDept.Text = "Remove Department"
        '
        'txtMins
        '
        Me.txtMins.Location = New System.Drawing.Point(99, 86)
        Me.txtMins.Name = "txtMins"
        Me.txtMins.Properties.Mask.EditMask = "n0"
        Me.txtMins.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtMins.Properties.NullText = "0"
        Me.txtMins.Size = New System.Drawing.Size(53, 20)
        Me.txtMins.TabIndex = 43
        '
        'txtHours
        '
        Me.txtHours.Location = New System.Drawing.Point(55, 86)
        Me.txtHours.Name = "txtHours"
        Me.txtHours.Properties.Mask.EditMask = "n0"
        Me.txtHours.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtHours.Properties.NullText = "0"
        Me.txtHours.Size = New System.Drawing.Size(38, 20)
        Me.txtHours.TabIndex = 42
        '
        'bttnCancel
        '
        Me.bttnCancel.ImageIndex = 3
        Me.bttnCancel.ImageList = Me.ImageCollection1
        Me.bttnCancel.Location = New System.Drawing.Point(753, 191)
        Me.bttnCancel.Name = "bttnCancel"
        Me.bttnCancel.Size = New System.Drawing.Size(76, 37)
        Me.bttnCancel.TabIndex = 32
        Me.bttnCancel.Text = "Cancel"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(181, 120)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(37, 14)
        Me.LabelControl11.TabIndex = 24
        Me.LabelControl11.Text = "Levels"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(7, 49)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(54, 14)
        Me.LabelControl3.TabIndex = 20
        Me.LabelControl3.Text = "Duration"
        '
        'tabpagePlans
        '
        Me.tabpagePlans.Controls.Add(Me.SplitContainerControl2)
        Me.tabpagePlans.Name = "tabpagePlans"
        Me.tabpagePlans.Size = New System.Drawing.Size(832, 438)
        Me.tabpagePlans.Text = "Plans"
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Horizontal = False
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.XtraScrollableControl4)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.XtraScrollableControl1)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(832, 438)
        Me.SplitContainerControl2.SplitterPosition = 218
        Me.SplitContainerControl2.TabIndex = 1
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'XtraScrollableControl4
        '
        Me.XtraScrollableControl4.Controls.Add(Me.pnlPlanOverview)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(832, 218)
        Me.XtraScrollableControl4.TabIndex = 0
        '
        'pnlPlanOverview
        '
        Me.pnlPlanOverview.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlPlanOverview.Controls.Add(Me.XtraScrollableControl5)
        Me.pnlPlanOverview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPlanOverview.Location = New System.Drawing.Point(0, 0)
        Me.pnlPlanOverview.Name = "pnlPlanOverview"
        Me.pnlPlanOverview.Size = New System.Drawing.Size(832, 218)
        Me.pnlPlanOverview.TabIndex = 1
        '
        'XtraScrollableControl5
        '
        Me.XtraScrollableControl5.Controls.Add(Me.gridPlans)
        Me.XtraScrollableControl5.Controls.Add(Me.PanelControl2)
        Me.XtraScrollableControl5.Controls.Add(Me.PanelControl1)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.XtraScrollableControl5.Size = New System.Drawing.Size(832, 218)
        Me.XtraScrollableControl5.TabIndex = 3
        '
        'gridPlans
        '
        Me.gridPlans.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridPlans.EmbeddedNavigator
        '
        Me.gridPlans.EmbeddedNavigator.Name = ""
        Me.gridPlans.Location = New System.Drawing.Point(127, 30)
        Me.gridPlans.MainView = Me.gridViewPlans
        Me.gridPlans.Name = "gridPlans"
        Me.gridPlans.Size = New System.Drawing.Size(705, 188)
        Me.gridPlans.TabIndex = 0
        Me.gridPlans.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridViewPlans})
        '
        'gridViewPlans
        '
        Me.gridViewPlans.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridViewPlans.GridControl = Me.gridPlans
        Me.gridViewPlans.Name = "gridViewPlans"
        Me.gridViewPlans.OptionsBehavior.Editable = False
        Me.gridViewPlans.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridViewPlans.OptionsView.ShowGroupPanel = False
        Me.gridViewPlans.OptionsView.ShowIndicator = False
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.LabelControl1)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(127, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(705, 30)
        Me.PanelControl2.TabIndex = 2
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(83, 14)
        Me.LabelControl1.TabIndex = 26
        Me.LabelControl1.Text = "Current Plans"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.bttnEditPlan)
        Me.PanelControl1.Controls.Add(Me.bttnNewPlan)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(127, 218)
        Me.PanelControl1.TabIndex = 1
        '
        'bttnEditPlan
        '
        Me.bttnEditPlan.Appearance.Options.UseTextOptions = True
        Me.bttnEditPlan.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnEditPlan.ImageIndex = 1
        Me.bttnEditPlan.ImageList = Me.ImageCollection1
        Me.bttnEditPlan.Location = New System.Drawing.Point(4, 98)
        Me.bttnEditPlan.Name = "bttnEditPlan"
        Me.bttnEditPlan.Size = New System.Drawing.Size(103, 36)
        Me.bttnEditPlan.TabIndex = 1
        Me.bttnEditPlan.Text = "Edit/Renew Selected Plan"
        '
        'bttnNewPlan
        '
        Me.bttnNewPlan.ImageIndex = 0
        Me.bttnNewPlan.ImageList = Me.ImageCollection1
        Me.bttnNewPlan.Location = New System.Drawing.Point(4, 56)
        Me.bttnNewPlan.Name = "bttnNewPlan"
        Me.bttnNewPlan.Size = New System.Drawing.Size(103, 36)
        Me.bttnNewPlan.TabIndex = 0
        Me.bttnNewPlan.Text = "New Plan"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.pnlPlanDetail)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(832, 214)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'pnlPlanDetail
        '
        Me.pnlPlanDetail.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlPlanDetail.Controls.Add(Me.bttnPlanCancel)
        Me.pnlPlanDetail.Controls.Add(Me.bttnPlanSave)
        Me.pnlPlanDetail.Controls.Add(Me.memoPlanDesc)
        Me.pnlPlanDetail.Controls.Add(Me.LabelControl9)
        Me.pnlPlanDetail.Controls.Add(Me.LabelControl8)
        Me.pnlPlanDetail.Controls.Add(Me.comboPlanCourse)
        Me.pnlPlanDetail.Controls.Add(Me.bttnRemovePlanCourse)
        Me.pnlPlanDetail.Controls.Add(Me.LabelControl7)
        Me.pnlPlanDetail.Controls.Add(Me.LabelControl6)
        Me.pnlPlanDetail.Controls.Add(Me.txtPlanName)
        Me.pnlPlanDetail.Controls.Add(Me.gridplanCourses)
        Me.pnlPlanDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPlanDetail.Location = New System.Drawing.Point(0, 0)
        Me.pnlPlanDetail.Name = "pnlPlanDetail"
        Me.pnlPlanDetail.Size = New System.Drawing.Size(832, 214)
        Me.pnlPlanDetail.TabIndex = 2
        '
        'bttnPlanCancel
        '
        Me.bttnPlanCancel.Appearance.Options.UseTextOptions = True
        Me.bttnPlanCancel.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnPlanCancel.ImageIndex = 3
        Me.bttnPlanCancel.ImageList = Me.ImageCollection1
        Me.bttnPlanCancel.Location = New System.Drawing.Point(736, 150)
        Me.bttnPlanCancel.Name = "bttnPlanCancel"
        Me.bttnPlanCancel.Size = New System.Drawing.Size(89, 35)
        Me.bttnPlanCancel.TabIndex = 56
        Me.bttnPlanCancel.Text = "Cancel"
        '
        'bttnPlanSave
        '
        Me.bttnPlanSave.Appearance.Options.UseTextOptions = True
        Me.bttnPlanSave.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnPlanSave.ImageIndex = 2
        Me.bttnPlanSave.ImageList = Me.ImageCollection1
        Me.bttnPlanSave.Location = New System.Drawing.Point(641, 150)
        Me.bttnPlanSave.Name = "bttnPlanSave"
        Me.bttnPlanSave.Size = New System.Drawing.Size(89, 35)
        Me.bttnPlanSave.TabIndex = 55
        Me.bttnPlanSave.Text = "Save"
        '
        'memoPlanDesc
        '
        Me.memoPlanDesc.Location = New System.Drawing.Point(5, 119)
        Me.memoPlanDesc.Name = "memoPlanDesc"
        Me.memoPlanDesc.Size = New System.Drawing.Size(367, 66)
        Me.memoPlanDesc.TabIndex = 44
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(7, 101)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(69, 14)
        Me.LabelControl9.TabIndex = 45
        Me.LabelControl9.Text = "Description"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(218, 10)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(63, 14)
        Me.LabelControl8.TabIndex = 42
        Me.LabelControl8.Text = "Add Course"
        '
        'comboPlanCourse
        '
        Me.comboPlanCourse.Location = New System.Drawing.Point(220, 32)
        Me.comboPlanCourse.Name = "comboPlanCourse"
        Me.comboPlanCourse.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboPlanCourse.Size = New System.Drawing.Size(171, 20)
        Me.comboPlanCourse.TabIndex = 43
        '
        'bttnRemovePlanCourse
        '
        Me.bttnRemovePlanCourse.Appearance.Options.UseTextOptions = True
        Me.bttnRemovePlanCourse.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnRemovePlanCourse.Location = New System.Drawing.Point(615, 25)
        Me.bttnRemovePlanCourse.Name = "bttnRemovePlanCourse"
        Me.bttnRemovePlanCourse.Size = New System.Drawing.Size(100, 27)
        Me.bttnRemovePlanCourse.TabIndex = 41
        Me.bttnRemovePlanCourse.Text = "Remove Course"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(399, 7)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(48, 14)
        Me.LabelControl7.TabIndex = 20
        Me.LabelControl7.Text = "Courses"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(8, 7)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(63, 14)
        Me.LabelControl6.TabIndex = 19
        Me.LabelControl6.Text = "Plan Name"
        '
        'txtPlanName
        '
        Me.txtPlanName.Location = New System.Drawing.Point(6, 25)
        Me.txtPlanName.Name = "txtPlanName"
        Me.txtPlanName.Size = New System.Drawing.Size(136, 20)
        Me.txtPlanName.TabIndex = 1
        '
        'gridplanCourses
        '
        '
        'gridplanCourses.EmbeddedNavigator
        '
        Me.gridplanCourses.EmbeddedNavigator.Name = ""
        Me.gridplanCourses.Location = New System.Drawing.Point(397, 25)
        Me.gridplanCourses.MainView = Me.gridviewPlanCourses
        Me.gridplanCourses.Name = "gridplanCourses"
        Me.gridplanCourses.Size = New System.Drawing.Size(212, 160)
        Me.gridplanCourses.TabIndex = 0
        Me.gridplanCourses.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewPlanCourses})
        '
        'gridviewPlanCourses
        '
        Me.gridviewPlanCourses.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewPlanCourses.GridControl = Me.gridplanCourses
        Me.gridviewPlanCourses.Name = "gridviewPlanCourses"
        Me.gridviewPlanCourses.OptionsBehavior.Editable = False
        Me.gridviewPlanCourses.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewPlanCourses.OptionsView.ShowColumnHeaders = False
        Me.gridviewPlanCourses.OptionsView.ShowGroupPanel = False
        Me.gridviewPlanCourses.OptionsView.ShowIndicator = False
        '
        'xtratabpage2
        '
        Me.xtratabpage2.Controls.Add(Me.tabRoles)
        Me.xtratabpage2.Name = "xtratabpage2"
        Me.xtratabpage2.Size = New System.Drawing.Size(841, 469)
        Me.xtratabpage2.Text = "Roles"
        '
        'tabRoles
        '
        Me.tabRoles.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tabRoles.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tabRoles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabRoles.Location = New System.Drawing.Point(0, 0)
        Me.tabRoles.Name = "tabRoles"
        Me.tabRoles.SelectedTabPage = Me.tabpageStaffRoles
        Me.tabRoles.Size = New System.Drawing.Size(841, 469)
        Me.tabRoles.TabIndex = 0
        Me.tabRoles.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabpageStaffRoles, Me.tabpageRoleMaint})
        '
        'tabpageStaffRoles
        '
        Me.tabpageStaffRoles.Name = "tabpageStaffRoles"
        Me.tabpageStaffRoles.Size = New System.Drawing.Size(832, 438)
        Me.tabpageStaffRoles.Text = "Staff Roles"
        '
        'tabpageRoleMaint
        '
        Me.tabpageRoleMaint.Name = "tabpageRoleMaint"
        Me.tabpageRoleMaint.Size = New System.Drawing.Size(832, 438)
        Me.tabpageRoleMaint.Text = "Role Maintenance"
        '
        'tabpageCorrespondence
        '
        Me.tabpageCorrespondence.Name = "tabpageCorrespondence"
        Me.tabpageCorrespondence.Size = New System.Drawing.Size(841, 469)
        Me.tabpageCorrespondence.Text = "Correspondence"
        '
        'tabpageTimeAndAttendance
        '
        Me.tabpageTimeAndAttendance.Controls.Add(Me.XtraScrollableControl2)
        Me.tabpageTimeAndAttendance.Name = "tabpageTimeAndAttendance"
        Me.tabpageTimeAndAttendance.Size = New System.Drawing.Size(841, 469)
        Me.tabpageTimeAndAttendance.Text = "Time And Attendance"
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Controls.Add(Me.XtraTabControl2)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(841, 469)
        Me.XtraScrollableControl2.TabIndex = 39
        '
        'XtraTabControl2
        '
        Me.XtraTabControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl2.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl2.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl2.Name = "XtraTabControl2"
        Me.XtraTabControl2.SelectedTabPage = Me.XtraTabPage3
        Me.XtraTabControl2.Size = New System.Drawing.Size(841, 469)
        Me.XtraTabControl2.TabIndex = 39
        Me.XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage3, Me.XtraTabPage4})
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.SplitContainerControl3)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(832, 438)
        Me.XtraTabPage3.Text = "Sign In Groups"
        '
        'SplitContainerControl3
        '
        Me.SplitContainerControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl3.Name = "SplitContainerControl3"
        '
        'SplitContainerControl3.Panel1
        '
        Me.SplitContainerControl3.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.gridStaffAssign)
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.PanelControl6)
        Me.SplitContainerControl3.Panel1.Text = "Panel1"
        '
        'SplitContainerControl3.Panel2
        '
        Me.SplitContainerControl3.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.gridGroups)
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.PanelControl8)
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.PanelControl7)
        Me.SplitContainerControl3.Panel2.Text = "Panel2"
        Me.SplitContainerControl3.Size = New System.Drawing.Size(832, 438)
        Me.SplitContainerControl3.SplitterPosition = 535
        Me.SplitContainerControl3.TabIndex = 38
        Me.SplitContainerControl3.Text = "SplitContainerControl3"
        '
        'gridStaffAssign
        '
        Me.gridStaffAssign.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridStaffAssign.EmbeddedNavigator
        '
        Me.gridStaffAssign.EmbeddedNavigator.Name = ""
        Me.gridStaffAssign.Location = New System.Drawing.Point(0, 100)
        Me.gridStaffAssign.MainView = Me.gridviewStaffAssign
        Me.gridStaffAssign.Name = "gridStaffAssign"
        Me.gridStaffAssign.Size = New System.Drawing.Size(535, 338)
        Me.gridStaffAssign.TabIndex = 32
        Me.gridStaffAssign.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewStaffAssign})
        '
        'gridviewStaffAssign
        '
        Me.gridviewStaffAssign.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewStaffAssign.GridControl = Me.gridStaffAssign
        Me.gridviewStaffAssign.Name = "gridviewStaffAssign"
        Me.gridviewStaffAssign.OptionsBehavior.Editable = False
        Me.gridviewStaffAssign.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewStaffAssign.OptionsSelection.MultiSelect = True
        Me.gridviewStaffAssign.OptionsView.ShowGroupPanel = False
        Me.gridviewStaffAssign.OptionsView.ShowIndicator = False
        '
        'PanelControl6
        '
        Me.PanelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl6.Controls.Add(Me.bttnSelectAll)
        Me.PanelControl6.Controls.Add(Me.PanelControl13)
        Me.PanelControl6.Controls.Add(Me.LabelControl18)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl6.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(535, 100)
        Me.PanelControl6.TabIndex = 33
        '
        'bttnSelectAll
        '
        Me.bttnSelectAll.Appearance.Options.UseTextOptions = True
        Me.bttnSelectAll.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnSelectAll.ImageIndex = 0
        Me.bttnSelectAll.Location = New System.Drawing.Point(3, 62)
        Me.bttnSelectAll.Name = "bttnSelectAll"
        Me.bttnSelectAll.Size = New System.Drawing.Size(53, 30)
        Me.bttnSelectAll.TabIndex = 60
        Me.bttnSelectAll.Text = "Select All"
        '
        'PanelControl13
        '
        Me.PanelControl13.Controls.Add(Me.LabelControl32)
        Me.PanelControl13.Controls.Add(Me.LabelControl23)
        Me.PanelControl13.Controls.Add(Me.bttnClear)
        Me.PanelControl13.Controls.Add(Me.LabelControl33)
        Me.PanelControl13.Controls.Add(Me.bttnFilter)
        Me.PanelControl13.Controls.Add(Me.lookupName)
        Me.PanelControl13.Controls.Add(Me.LabelControl34)
        Me.PanelControl13.Controls.Add(Me.lookupID)
        Me.PanelControl13.Controls.Add(Me.comboDept)
        Me.PanelControl13.Controls.Add(Me.comboDivs)
        Me.PanelControl13.Controls.Add(Me.LabelControl35)
        Me.PanelControl13.Location = New System.Drawing.Point(65, 3)
        Me.PanelControl13.Name = "PanelControl13"
        Me.PanelControl13.Size = New System.Drawing.Size(467, 89)
        Me.PanelControl13.TabIndex = 59
        '
        'LabelControl32
        '
        Me.LabelControl32.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl32.Appearance.Options.UseFont = True
        Me.LabelControl32.Location = New System.Drawing.Point(56, 8)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(11, 13)
        Me.LabelControl32.TabIndex = 51
        Me.LabelControl32.Text = "ID"
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Location = New System.Drawing.Point(6, 4)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(26, 14)
        Me.LabelControl23.TabIndex = 37
        Me.LabelControl23.Text = "Filter"
        '
        'bttnClear
        '
        Me.bttnClear.ImageIndex = 1
        Me.bttnClear.Location = New System.Drawing.Point(385, 50)
        Me.bttnClear.Name = "bttnClear"
        Me.bttnClear.Size = New System.Drawing.Size(77, 34)
        Me.bttnClear.TabIndex = 58
        Me.bttnClear.Text = "Clear Filters"
        '
        'LabelControl33
        '
        Me.LabelControl33.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl33.Appearance.Options.UseFont = True
        Me.LabelControl33.Location = New System.Drawing.Point(56, 51)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl33.TabIndex = 49
        Me.LabelControl33.Text = "Staff Member"
        '
        'bttnFilter
        '
        Me.bttnFilter.ImageIndex = 0
        Me.bttnFilter.Location = New System.Drawing.Point(385, 7)
        Me.bttnFilter.Name = "bttnFilter"
        Me.bttnFilter.Size = New System.Drawing.Size(77, 34)
        Me.bttnFilter.TabIndex = 57
        Me.bttnFilter.Text = "Filter"
        '
        'lookupName
        '
        Me.lookupName.Location = New System.Drawing.Point(55, 64)
        Me.lookupName.Name = "lookupName"
        Me.lookupName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lookupName.Properties.NullText = ""
        Me.lookupName.Properties.PopupWidth = 200
        Me.lookupName.Size = New System.Drawing.Size(159, 20)
        Me.lookupName.TabIndex = 50
        '
        'LabelControl34
        '
        Me.LabelControl34.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl34.Appearance.Options.UseFont = True
        Me.LabelControl34.Location = New System.Drawing.Point(221, 51)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl34.TabIndex = 56
        Me.LabelControl34.Text = "Department"
        '
        'lookupID
        '
        Me.lookupID.Location = New System.Drawing.Point(55, 21)
        Me.lookupID.Name = "lookupID"
        Me.lookupID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lookupID.Properties.NullText = ""
        Me.lookupID.Properties.PopupWidth = 200
        Me.lookupID.Size = New System.Drawing.Size(107, 20)
        Me.lookupID.TabIndex = 52
        '
        'comboDept
        '
        Me.comboDept.Location = New System.Drawing.Point(220, 64)
        Me.comboDept.Name = "comboDept"
        Me.comboDept.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboDept.Size = New System.Drawing.Size(159, 20)
        Me.comboDept.TabIndex = 55
        '
        'comboDivs
        '
        Me.comboDivs.Location = New System.Drawing.Point(220, 21)
        Me.comboDivs.Name = "comboDivs"
        Me.comboDivs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboDivs.Size = New System.Drawing.Size(159, 20)
        Me.comboDivs.TabIndex = 53
        '
        'LabelControl35
        '
        Me.LabelControl35.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl35.Appearance.Options.UseFont = True
        Me.LabelControl35.Location = New System.Drawing.Point(221, 8)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl35.TabIndex = 54
        Me.LabelControl35.Text = "Division"
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Location = New System.Drawing.Point(3, 6)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(31, 14)
        Me.LabelControl18.TabIndex = 36
        Me.LabelControl18.Text = "Staff"
        '
        'gridGroups
        '
        Me.gridGroups.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridGroups.EmbeddedNavigator
        '
        Me.gridGroups.EmbeddedNavigator.Name = ""
        Me.gridGroups.Location = New System.Drawing.Point(0, 23)
        Me.gridGroups.MainView = Me.gridviewGroups
        Me.gridGroups.Name = "gridGroups"
        Me.gridGroups.Size = New System.Drawing.Size(291, 328)
        Me.gridGroups.TabIndex = 33
        Me.gridGroups.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewGroups})
        '
        'gridviewGroups
        '
        Me.gridviewGroups.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewGroups.GridControl = Me.gridGroups
        Me.gridviewGroups.Name = "gridviewGroups"
        Me.gridviewGroups.OptionsBehavior.Editable = False
        Me.gridviewGroups.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewGroups.OptionsView.ShowGroupPanel = False
        Me.gridviewGroups.OptionsView.ShowIndicator = False
        '
        'PanelControl8
        '
        Me.PanelControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl8.Controls.Add(Me.txtNewGroup)
        Me.PanelControl8.Controls.Add(Me.bttnNewGroup)
        Me.PanelControl8.Controls.Add(Me.bttnAssignStaff)
        Me.PanelControl8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl8.Location = New System.Drawing.Point(0, 351)
        Me.PanelControl8.Name = "PanelControl8"
        Me.PanelControl8.Size = New System.Drawing.Size(291, 87)
        Me.PanelControl8.TabIndex = 39
        '
        'txtNewGroup
        '
        Me.txtNewGroup.Location = New System.Drawing.Point(3, 6)
        Me.txtNewGroup.Name = "txtNewGroup"
        Me.txtNewGroup.Size = New System.Drawing.Size(165, 20)
        Me.txtNewGroup.TabIndex = 37
        '
        'bttnNewGroup
        '
        Me.bttnNewGroup.Appearance.Options.UseTextOptions = True
        Me.bttnNewGroup.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnNewGroup.Location = New System.Drawing.Point(174, 5)
        Me.bttnNewGroup.Name = "bttnNewGroup"
        Me.bttnNewGroup.Size = New System.Drawing.Size(92, 23)
        Me.bttnNewGroup.TabIndex = 36
        Me.bttnNewGroup.Text = "Add New Group"
        '
        'bttnAssignStaff
        '
        Me.bttnAssignStaff.Appearance.Options.UseTextOptions = True
        Me.bttnAssignStaff.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnAssignStaff.Location = New System.Drawing.Point(3, 48)
        Me.bttnAssignStaff.Name = "bttnAssignStaff"
        Me.bttnAssignStaff.Size = New System.Drawing.Size(160, 36)
        Me.bttnAssignStaff.TabIndex = 35
        Me.bttnAssignStaff.Text = "Assign Selected Staff Member(s) To Sign In Group"
        '
        'PanelControl7
        '
        Me.PanelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl7.Controls.Add(Me.LabelControl19)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl7.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(291, 23)
        Me.PanelControl7.TabIndex = 34
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Location = New System.Drawing.Point(3, 6)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(91, 14)
        Me.LabelControl19.TabIndex = 37
        Me.LabelControl19.Text = "Sign In Groups"
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.PanelControl5)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(832, 438)
        Me.XtraTabPage4.Text = "Alerts"
        '
        'PanelControl5
        '
        Me.PanelControl5.Controls.Add(Me.PanelControl12)
        Me.PanelControl5.Controls.Add(Me.PanelControl9)
        Me.PanelControl5.Controls.Add(Me.PanelControl10)
        Me.PanelControl5.Controls.Add(Me.bttnSaveTandD)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl5.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(832, 438)
        Me.PanelControl5.TabIndex = 31
        '
        'PanelControl12
        '
        Me.PanelControl12.Controls.Add(Me.LabelControl31)
        Me.PanelControl12.Controls.Add(Me.txtBirthdayDays)
        Me.PanelControl12.Controls.Add(Me.chkBirthday)
        Me.PanelControl12.Controls.Add(Me.bttnRemoveRetire)
        Me.PanelControl12.Controls.Add(Me.PanelControl11)
        Me.PanelControl12.Controls.Add(Me.LabelControl28)
        Me.PanelControl12.Controls.Add(Me.txtProbation)
        Me.PanelControl12.Controls.Add(Me.LabelControl27)
        Me.PanelControl12.Controls.Add(Me.LabelControl25)
        Me.PanelControl12.Controls.Add(Me.gridRetire)
        Me.PanelControl12.Controls.Add(Me.LabelControl24)
        Me.PanelControl12.Controls.Add(Me.bttnRemoveYears)
        Me.PanelControl12.Controls.Add(Me.LabelControl26)
        Me.PanelControl12.Controls.Add(Me.listYears)
        Me.PanelControl12.Controls.Add(Me.bttnEditYears)
        Me.PanelControl12.Location = New System.Drawing.Point(5, 154)
        Me.PanelControl12.Name = "PanelControl12"
        Me.PanelControl12.Size = New System.Drawing.Size(822, 174)
        Me.PanelControl12.TabIndex = 43
        '
        'LabelControl31
        '
        Me.LabelControl31.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl31.Appearance.Options.UseFont = True
        Me.LabelControl31.Location = New System.Drawing.Point(745, 28)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(73, 14)
        Me.LabelControl31.TabIndex = 51
        Me.LabelControl31.Text = "Days Before"
        '
        'txtBirthdayDays
        '
        Me.txtBirthdayDays.Enabled = False
        Me.txtBirthdayDays.Location = New System.Drawing.Point(684, 25)
        Me.txtBirthdayDays.Name = "txtBirthdayDays"
        Me.txtBirthdayDays.Properties.Mask.EditMask = "n0"
        Me.txtBirthdayDays.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtBirthdayDays.Properties.NullText = "0"
        Me.txtBirthdayDays.Size = New System.Drawing.Size(54, 20)
        Me.txtBirthdayDays.TabIndex = 50
        '
        'chkBirthday
        '
        Me.chkBirthday.Location = New System.Drawing.Point(461, 24)
        Me.chkBirthday.Name = "chkBirthday"
        Me.chkBirthday.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBirthday.Properties.Appearance.Options.UseFont = True
        Me.chkBirthday.Properties.Caption = "Send Alerts On Staff Birthdays"
        Me.chkBirthday.Size = New System.Drawing.Size(217, 19)
        Me.chkBirthday.TabIndex = 49
        '
        'bttnRemoveRetire
        '
        Me.bttnRemoveRetire.Appearance.Options.UseTextOptions = True
        Me.bttnRemoveRetire.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnRemoveRetire.Location = New System.Drawing.Point(339, 133)
        Me.bttnRemoveRetire.Name = "bttnRemoveRetire"
        Me.bttnRemoveRetire.Size = New System.Drawing.Size(61, 27)
        Me.bttnRemoveRetire.TabIndex = 48
        Me.bttnRemoveRetire.Text = "Remove"
        '
        'PanelControl11
        '
        Me.PanelControl11.Controls.Add(Me.bttnAddRetire)
        Me.PanelControl11.Controls.Add(Me.LabelControl30)
        Me.PanelControl11.Controls.Add(Me.LabelControl29)
        Me.PanelControl11.Controls.Add(Me.txtRetireMonths)
        Me.PanelControl11.Controls.Add(Me.txtRetireYears)
        Me.PanelControl11.Location = New System.Drawing.Point(339, 27)
        Me.PanelControl11.Name = "PanelControl11"
        Me.PanelControl11.Size = New System.Drawing.Size(111, 100)
        Me.PanelControl11.TabIndex = 47
        '
        'bttnAddRetire
        '
        Me.bttnAddRetire.Appearance.Options.UseTextOptions = True
        Me.bttnAddRetire.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnAddRetire.Location = New System.Drawing.Point(5, 57)
        Me.bttnAddRetire.Name = "bttnAddRetire"
        Me.bttnAddRetire.Size = New System.Drawing.Size(56, 34)
        Me.bttnAddRetire.TabIndex = 48
        Me.bttnAddRetire.Text = "Add"
        '
        'LabelControl30
        '
        Me.LabelControl30.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl30.Appearance.Options.UseFont = True
        Me.LabelControl30.Location = New System.Drawing.Point(66, 34)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(40, 14)
        Me.LabelControl30.TabIndex = 29
        Me.LabelControl30.Text = "Months"
        '
        'LabelControl29
        '
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl29.Appearance.Options.UseFont = True
        Me.LabelControl29.Location = New System.Drawing.Point(66, 8)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(30, 14)
        Me.LabelControl29.TabIndex = 28
        Me.LabelControl29.Text = "Years"
        '
        'txtRetireMonths
        '
        Me.txtRetireMonths.Location = New System.Drawing.Point(5, 31)
        Me.txtRetireMonths.Name = "txtRetireMonths"
        Me.txtRetireMonths.Properties.Mask.EditMask = "n0"
        Me.txtRetireMonths.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtRetireMonths.Properties.NullText = "0"
        Me.txtRetireMonths.Size = New System.Drawing.Size(54, 20)
        Me.txtRetireMonths.TabIndex = 23
        '
        'txtRetireYears
        '
        Me.txtRetireYears.Location = New System.Drawing.Point(5, 5)
        Me.txtRetireYears.Name = "txtRetireYears"
        Me.txtRetireYears.Properties.Mask.EditMask = "n0"
        Me.txtRetireYears.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtRetireYears.Properties.NullText = "0"
        Me.txtRetireYears.Size = New System.Drawing.Size(54, 20)
        Me.txtRetireYears.TabIndex = 22
        '
        'LabelControl28
        '
        Me.LabelControl28.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl28.Appearance.Options.UseFont = True
        Me.LabelControl28.Location = New System.Drawing.Point(745, 54)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(47, 14)
        Me.LabelControl28.TabIndex = 46
        Me.LabelControl28.Text = "months"
        '
        'txtProbation
        '
        Me.txtProbation.Location = New System.Drawing.Point(684, 51)
        Me.txtProbation.Name = "txtProbation"
        Me.txtProbation.Properties.Mask.EditMask = "n0"
        Me.txtProbation.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtProbation.Properties.NullText = "0"
        Me.txtProbation.Size = New System.Drawing.Size(54, 20)
        Me.txtProbation.TabIndex = 45
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl27.Appearance.Options.UseFont = True
        Me.LabelControl27.Location = New System.Drawing.Point(538, 54)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(138, 14)
        Me.LabelControl27.TabIndex = 44
        Me.LabelControl27.Text = "Probation Period Alert"
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.Location = New System.Drawing.Point(89, 26)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(22, 14)
        Me.LabelControl25.TabIndex = 27
        Me.LabelControl25.Text = "Add"
        '
        'gridRetire
        '
        '
        'gridRetire.EmbeddedNavigator
        '
        Me.gridRetire.EmbeddedNavigator.Name = ""
        Me.gridRetire.Location = New System.Drawing.Point(160, 20)
        Me.gridRetire.MainView = Me.gridviewRetire
        Me.gridRetire.Name = "gridRetire"
        Me.gridRetire.Size = New System.Drawing.Size(173, 140)
        Me.gridRetire.TabIndex = 43
        Me.gridRetire.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewRetire})
        '
        'gridviewRetire
        '
        Me.gridviewRetire.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewRetire.GridControl = Me.gridRetire
        Me.gridviewRetire.Name = "gridviewRetire"
        Me.gridviewRetire.OptionsBehavior.Editable = False
        Me.gridviewRetire.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewRetire.OptionsView.ShowGroupPanel = False
        Me.gridviewRetire.OptionsView.ShowIndicator = False
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl24.Appearance.Options.UseFont = True
        Me.LabelControl24.Location = New System.Drawing.Point(5, 6)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(137, 14)
        Me.LabelControl24.TabIndex = 38
        Me.LabelControl24.Text = "Years Of Service Alerts"
        '
        'bttnRemoveYears
        '
        Me.bttnRemoveYears.Appearance.Options.UseTextOptions = True
        Me.bttnRemoveYears.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnRemoveYears.Location = New System.Drawing.Point(88, 68)
        Me.bttnRemoveYears.Name = "bttnRemoveYears"
        Me.bttnRemoveYears.Size = New System.Drawing.Size(56, 43)
        Me.bttnRemoveYears.TabIndex = 40
        Me.bttnRemoveYears.Text = "Remove"
        '
        'LabelControl26
        '
        Me.LabelControl26.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl26.Appearance.Options.UseFont = True
        Me.LabelControl26.Location = New System.Drawing.Point(161, 6)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(109, 14)
        Me.LabelControl26.TabIndex = 42
        Me.LabelControl26.Text = "Retirement Alerts"
        '
        'listYears
        '
        Me.listYears.Location = New System.Drawing.Point(4, 20)
        Me.listYears.Name = "listYears"
        Me.listYears.Size = New System.Drawing.Size(78, 107)
        Me.listYears.SortOrder = System.Windows.Forms.SortOrder.Ascending
        Me.listYears.TabIndex = 37
        '
        'bttnEditYears
        '
        Me.bttnEditYears.Location = New System.Drawing.Point(88, 41)
        Me.bttnEditYears.Name = "bttnEditYears"
        Me.bttnEditYears.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.bttnEditYears.Properties.Mask.EditMask = "d"
        Me.bttnEditYears.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.bttnEditYears.Properties.NullText = "0"
        Me.bttnEditYears.Size = New System.Drawing.Size(56, 20)
        Me.bttnEditYears.TabIndex = 39
        '
        'PanelControl9
        '
        Me.PanelControl9.Controls.Add(Me.LabelControl10)
        Me.PanelControl9.Controls.Add(Me.LabelControl15)
        Me.PanelControl9.Controls.Add(Me.comboScale)
        Me.PanelControl9.Controls.Add(Me.txtAbsent)
        Me.PanelControl9.Controls.Add(Me.LabelControl14)
        Me.PanelControl9.Controls.Add(Me.txtBradford)
        Me.PanelControl9.Location = New System.Drawing.Point(5, 5)
        Me.PanelControl9.Name = "PanelControl9"
        Me.PanelControl9.Size = New System.Drawing.Size(539, 56)
        Me.PanelControl9.TabIndex = 35
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(5, 4)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(168, 14)
        Me.LabelControl10.TabIndex = 19
        Me.LabelControl10.Text = "Bradford Factor Alert Limit "
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Location = New System.Drawing.Point(233, 18)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(59, 14)
        Me.LabelControl15.TabIndex = 25
        Me.LabelControl15.Text = "Time Scale"
        '
        'comboScale
        '
        Me.comboScale.Location = New System.Drawing.Point(295, 13)
        Me.comboScale.Name = "comboScale"
        Me.comboScale.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboScale.Properties.Items.AddRange(New Object() {"Week", "Month", "Year", "Total"})
        Me.comboScale.Size = New System.Drawing.Size(118, 20)
        Me.comboScale.TabIndex = 26
        '
        'txtAbsent
        '
        Me.txtAbsent.Location = New System.Drawing.Point(172, 27)
        Me.txtAbsent.Name = "txtAbsent"
        Me.txtAbsent.Properties.Mask.EditMask = "n0"
        Me.txtAbsent.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtAbsent.Properties.NullText = "0"
        Me.txtAbsent.Size = New System.Drawing.Size(54, 20)
        Me.txtAbsent.TabIndex = 21
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Location = New System.Drawing.Point(5, 30)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(111, 14)
        Me.LabelControl14.TabIndex = 20
        Me.LabelControl14.Text = "Absent Days Limit"
        '
        'txtBradford
        '
        Me.txtBradford.Location = New System.Drawing.Point(172, 1)
        Me.txtBradford.Name = "txtBradford"
        Me.txtBradford.Properties.Mask.EditMask = "n0"
        Me.txtBradford.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtBradford.Properties.NullText = "0"
        Me.txtBradford.Size = New System.Drawing.Size(54, 20)
        Me.txtBradford.TabIndex = 0
        '
        'PanelControl10
        '
        Me.PanelControl10.Controls.Add(Me.LabelControl36)
        Me.PanelControl10.Controls.Add(Me.LabelControl37)
        Me.PanelControl10.Controls.Add(Me.txtAwayMax)
        Me.PanelControl10.Controls.Add(Me.LabelControl22)
        Me.PanelControl10.Controls.Add(Me.LabelControl21)
        Me.PanelControl10.Controls.Add(Me.txtSignInPeriod)
        Me.PanelControl10.Controls.Add(Me.LabelControl16)
        Me.PanelControl10.Controls.Add(Me.txtSignIn)
        Me.PanelControl10.Controls.Add(Me.timeeditUpdate)
        Me.PanelControl10.Controls.Add(Me.LabelControl17)
        Me.PanelControl10.Controls.Add(Me.LabelControl20)
        Me.PanelControl10.Location = New System.Drawing.Point(5, 67)
        Me.PanelControl10.Name = "PanelControl10"
        Me.PanelControl10.Size = New System.Drawing.Size(539, 81)
        Me.PanelControl10.TabIndex = 36
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.Location = New System.Drawing.Point(472, 6)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(49, 14)
        Me.LabelControl22.TabIndex = 37
        Me.LabelControl22.Text = "minutes"
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Appearance.Options.UseTextOptions = True
        Me.LabelControl21.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl21.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl21.Location = New System.Drawing.Point(289, 2)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(119, 28)
        Me.LabelControl21.TabIndex = 36
        Me.LabelControl21.Text = "Late Sign In/ Early Sign Out Period"
        '
        'txtSignInPeriod
        '
        Me.txtSignInPeriod.Location = New System.Drawing.Point(414, 3)
        Me.txtSignInPeriod.Name = "txtSignInPeriod"
        Me.txtSignInPeriod.Properties.Mask.EditMask = "n0"
        Me.txtSignInPeriod.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtSignInPeriod.Properties.NullText = "0"
        Me.txtSignInPeriod.Size = New System.Drawing.Size(51, 20)
        Me.txtSignInPeriod.TabIndex = 35
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Location = New System.Drawing.Point(5, 6)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(141, 14)
        Me.LabelControl16.TabIndex = 28
        Me.LabelControl16.Text = "Signed In Reset Period"
        '
        'txtSignIn
        '
        Me.txtSignIn.Location = New System.Drawing.Point(151, 3)
        Me.txtSignIn.Name = "txtSignIn"
        Me.txtSignIn.Properties.Mask.EditMask = "n0"
        Me.txtSignIn.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtSignIn.Properties.NullText = "0"
        Me.txtSignIn.Size = New System.Drawing.Size(51, 20)
        Me.txtSignIn.TabIndex = 29
        '
        'timeeditUpdate
        '
        Me.timeeditUpdate.EditValue = New Date(2008, 1, 3, 0, 0, 0, 0)
        Me.timeeditUpdate.Location = New System.Drawing.Point(151, 33)
        Me.timeeditUpdate.Name = "timeeditUpdate"
        Me.timeeditUpdate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeeditUpdate.Size = New System.Drawing.Size(71, 20)
        Me.timeeditUpdate.TabIndex = 34
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Location = New System.Drawing.Point(209, 6)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(35, 14)
        Me.LabelControl17.TabIndex = 30
        Me.LabelControl17.Text = "hours"
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Location = New System.Drawing.Point(5, 36)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(79, 14)
        Me.LabelControl20.TabIndex = 33
        Me.LabelControl20.Text = "Refresh Time"
        '
        'bttnSaveTandD
        '
        Me.bttnSaveTandD.ImageIndex = 2
        Me.bttnSaveTandD.ImageList = Me.ImageCollection1
        Me.bttnSaveTandD.Location = New System.Drawing.Point(741, 334)
        Me.bttnSaveTandD.Name = "bttnSaveTandD"
        Me.bttnSaveTandD.Size = New System.Drawing.Size(86, 37)
        Me.bttnSaveTandD.TabIndex = 32
        Me.bttnSaveTandD.Text = "SAVE"
        '
        'tabpageHours
        '
        Me.tabpageHours.Name = "tabpageHours"
        Me.tabpageHours.Size = New System.Drawing.Size(841, 469)
        Me.tabpageHours.Text = "Staff Hours"
        '
        'LabelControl36
        '
        Me.LabelControl36.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl36.Appearance.Options.UseFont = True
        Me.LabelControl36.Location = New System.Drawing.Point(472, 34)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Size = New System.Drawing.Size(49, 14)
        Me.LabelControl36.TabIndex = 40
        Me.LabelControl36.Text = "minutes"
        '
        'LabelControl37
        '
        Me.LabelControl37.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl37.Appearance.Options.UseFont = True
        Me.LabelControl37.Appearance.Options.UseTextOptions = True
        Me.LabelControl37.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl37.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl37.Location = New System.Drawing.Point(289, 36)
        Me.LabelControl37.Name = "LabelControl37"
        Me.LabelControl37.Size = New System.Drawing.Size(119, 28)
        Me.LabelControl37.TabIndex = 39
        Me.LabelControl37.Text = "Maximum Away Time"
        '
        'txtAwayMax
        '
        Me.txtAwayMax.Location = New System.Drawing.Point(414, 37)
        Me.txtAwayMax.Name = "txtAwayMax"
        Me.txtAwayMax.Properties.Mask.EditMask = "n0"
        Me.txtAwayMax.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtAwayMax.Properties.NullText = "0"
        Me.txtAwayMax.Size = New System.Drawing.Size(51, 20)
        Me.txtAwayMax.TabIndex = 38
        '
        'frmHRMaintenance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(850, 500)
        Me.Controls.Add(Me.tabMaint)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmHRMaintenance"
        Me.ShowIcon = False
        Me.Text = "frmHRMaintenance"
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabMaint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMaint.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.XtraTabControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl3.ResumeLayout(False)
        Me.tabpageCourses.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.XtraScrollableControl6.ResumeLayout(False)
        CType(Me.gridCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.PanelControl4.PerformLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scrollCourseDetail.ResumeLayout(False)
        Me.scrollCourseDetail.PerformLayout()
        CType(Me.txtLvlAdd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboCourses.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridDepartments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewDepartments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboDepts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboLevels.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridCourses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewCourses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridLevels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewLevels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMins.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpagePlans.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        Me.XtraScrollableControl4.ResumeLayout(False)
        CType(Me.pnlPlanOverview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPlanOverview.ResumeLayout(False)
        Me.XtraScrollableControl5.ResumeLayout(False)
        CType(Me.gridPlans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridViewPlans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.pnlPlanDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPlanDetail.ResumeLayout(False)
        Me.pnlPlanDetail.PerformLayout()
        CType(Me.memoPlanDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboPlanCourse.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlanName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridplanCourses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewPlanCourses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtratabpage2.ResumeLayout(False)
        CType(Me.tabRoles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabRoles.ResumeLayout(False)
        Me.tabpageTimeAndAttendance.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl2.ResumeLayout(False)
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl3.ResumeLayout(False)
        CType(Me.gridStaffAssign, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewStaffAssign, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        Me.PanelControl6.PerformLayout()
        CType(Me.PanelControl13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl13.ResumeLayout(False)
        Me.PanelControl13.PerformLayout()
        CType(Me.lookupName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lookupID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboDept.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboDivs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl8.ResumeLayout(False)
        CType(Me.txtNewGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        Me.PanelControl7.PerformLayout()
        Me.XtraTabPage4.ResumeLayout(False)
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        CType(Me.PanelControl12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl12.ResumeLayout(False)
        Me.PanelControl12.PerformLayout()
        CType(Me.txtBirthdayDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBirthday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl11.ResumeLayout(False)
        Me.PanelControl11.PerformLayout()
        CType(Me.txtRetireMonths.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRetireYears.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProbation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridRetire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewRetire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.listYears, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bttnEditYears.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl9.ResumeLayout(False)
        Me.PanelControl9.PerformLayout()
        CType(Me.comboScale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAbsent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBradford.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl10.ResumeLayout(False)
        Me.PanelControl10.PerformLayout()
        CType(Me.txtSignInPeriod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSignIn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeeditUpdate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.schedTrainingStorage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAwayMax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
