Partial Class frmHRSched
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHRSched))
        Dim TimeRuler1 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler
        Dim TimeRuler2 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler
        Dim TimeRuler3 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler
        Dim TimeRuler4 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.tabSchedMain = New DevExpress.XtraTab.XtraTabControl
        Me.tabpageTraining = New DevExpress.XtraTab.XtraTabPage
        Me.tabSchedTraining = New DevExpress.XtraTab.XtraTabControl
        Me.tabpageCourses = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl
        Me.gridSchedCourses = New DevExpress.XtraGrid.GridControl
        Me.gridviewSchedCourses = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.bttnRemoveCourse = New DevExpress.XtraEditors.SimpleButton
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.chkCoursePayed = New DevExpress.XtraEditors.CheckEdit
        Me.radioDay = New DevExpress.XtraEditors.RadioGroup
        Me.bttnCourseCancel = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCourseView = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCourseEdit = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.gridSchedPreReqs = New DevExpress.XtraGrid.GridControl
        Me.gridviewSchedPreReqs = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl10 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl9 = New DevExpress.XtraEditors.PanelControl
        Me.gridSchedCourseDepts = New DevExpress.XtraGrid.GridControl
        Me.gridviewSchedCourseDepts = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl12 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl11 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.schedCourses = New DevExpress.XtraScheduler.SchedulerControl
        Me.schedStoreCourses = New DevExpress.XtraScheduler.SchedulerStorage(Me.components)
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.tabpagePlans = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl3 = New DevExpress.XtraEditors.SplitContainerControl
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.SplitContainerControl4 = New DevExpress.XtraEditors.SplitContainerControl
        Me.gridSchedPlans = New DevExpress.XtraGrid.GridControl
        Me.gridviewSchedPlans = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.bttnRemovePlan = New DevExpress.XtraEditors.SimpleButton
        Me.bttnPlanCancel = New DevExpress.XtraEditors.SimpleButton
        Me.bttnPlanView = New DevExpress.XtraEditors.SimpleButton
        Me.bttnPlanEdit = New DevExpress.XtraEditors.SimpleButton
        Me.gridSchedPlanCourses = New DevExpress.XtraGrid.GridControl
        Me.gridviewSchedPlanCourses = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.schedPlans = New DevExpress.XtraScheduler.SchedulerControl
        Me.schedStorePlans = New DevExpress.XtraScheduler.SchedulerStorage(Me.components)
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.tabpageDates = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl5 = New DevExpress.XtraEditors.SplitContainerControl
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.chkPayed = New DevExpress.XtraEditors.CheckEdit
        Me.bttnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.txtName = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.timeEnd = New DevExpress.XtraEditors.TimeEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.dateEnd = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.timeStart = New DevExpress.XtraEditors.TimeEdit
        Me.bttnSave = New DevExpress.XtraEditors.SimpleButton
        Me.memoDesc = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.dateStart = New DevExpress.XtraEditors.DateEdit
        Me.gridDates = New DevExpress.XtraGrid.GridControl
        Me.gridviewDates = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.PanelControl14 = New DevExpress.XtraEditors.PanelControl
        Me.bttnEdit = New DevExpress.XtraEditors.SimpleButton
        Me.bttnDelete = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl13 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabSchedMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSchedMain.SuspendLayout()
        Me.tabpageTraining.SuspendLayout()
        CType(Me.tabSchedTraining, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSchedTraining.SuspendLayout()
        Me.tabpageCourses.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.gridSchedCourses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewSchedCourses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCoursePayed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radioDay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.gridSchedPreReqs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewSchedPreReqs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl10.SuspendLayout()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl9.SuspendLayout()
        CType(Me.gridSchedCourseDepts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewSchedCourseDepts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl11.SuspendLayout()
        CType(Me.schedCourses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.schedStoreCourses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl8.SuspendLayout()
        Me.tabpagePlans.SuspendLayout()
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl3.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.SplitContainerControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl4.SuspendLayout()
        CType(Me.gridSchedPlans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewSchedPlans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.gridSchedPlanCourses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewSchedPlanCourses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.schedPlans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.schedStorePlans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        Me.tabpageDates.SuspendLayout()
        CType(Me.SplitContainerControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl5.SuspendLayout()
        Me.XtraScrollableControl3.SuspendLayout()
        CType(Me.chkPayed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateEnd.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateStart.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridDates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewDates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl14.SuspendLayout()
        CType(Me.PanelControl13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl13.SuspendLayout()
        Me.SuspendLayout()
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.Size = New System.Drawing.Size(300, 300)
        Me.XtraTabControl1.TabIndex = 0
        '
        'tabSchedMain
        '
        Me.tabSchedMain.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tabSchedMain.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tabSchedMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabSchedMain.Location = New System.Drawing.Point(0, 0)
        Me.tabSchedMain.Margin = New System.Windows.Forms.Padding(0)
        Me.tabSchedMain.Name = "tabSchedMain"
        Me.tabSchedMain.SelectedTabPage = Me.tabpageTraining
        Me.tabSchedMain.Size = New System.Drawing.Size(850, 500)
        Me.tabSchedMain.TabIndex = 0
        Me.tabSchedMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabpageTraining, Me.tabpageDates})
        Me.tabSchedMain.Text = "schedMain"
        '
        'tabpageTraining
        '
        Me.tabpageTraining.Controls.Add(Me.tabSchedTraining)
        Me.tabpageTraining.Name = "tabpageTraining"
        Me.tabpageTraining.Size = New System.Drawing.Size(841, 470)
        Me.tabpageTraining.Text = "Training"
        '
        'tabSchedTraining
        '
        Me.tabSchedTraining.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tabSchedTraining.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tabSchedTraining.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabSchedTraining.Location = New System.Drawing.Point(0, 0)
        Me.tabSchedTraining.Margin = New System.Windows.Forms.Padding(0)
        Me.tabSchedTraining.Name = "tabSchedTraining"
        Me.tabSchedTraining.SelectedTabPage = Me.tabpageCourses
        Me.tabSchedTraining.Size = New System.Drawing.Size(841, 470)
        Me.tabSchedTraining.TabIndex = 1
        Me.tabSchedTraining.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabpageCourses, Me.tabpagePlans})
        Me.tabSchedTraining.Text = "XtraTabControl2"
        '
        'tabpageCourses
        '
        Me.tabpageCourses.Controls.Add(Me.SplitContainerControl1)
        Me.tabpageCourses.Name = "tabpageCourses"
        Me.tabpageCourses.Size = New System.Drawing.Size(832, 440)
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
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.XtraScrollableControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.schedCourses)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl8)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(832, 440)
        Me.SplitContainerControl1.SplitterPosition = 180
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.SplitContainerControl2)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(832, 180)
        Me.XtraScrollableControl1.TabIndex = 6
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.gridSchedCourses)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.PanelControl2)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.PanelControl3)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.PanelControl9)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(832, 180)
        Me.SplitContainerControl2.SplitterPosition = 443
        Me.SplitContainerControl2.TabIndex = 0
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'gridSchedCourses
        '
        Me.gridSchedCourses.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridSchedCourses.EmbeddedNavigator
        '
        Me.gridSchedCourses.EmbeddedNavigator.Name = ""
        Me.gridSchedCourses.Location = New System.Drawing.Point(190, 19)
        Me.gridSchedCourses.MainView = Me.gridviewSchedCourses
        Me.gridSchedCourses.Name = "gridSchedCourses"
        Me.gridSchedCourses.Size = New System.Drawing.Size(253, 161)
        Me.gridSchedCourses.TabIndex = 4
        Me.gridSchedCourses.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewSchedCourses})
        '
        'gridviewSchedCourses
        '
        Me.gridviewSchedCourses.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewSchedCourses.GridControl = Me.gridSchedCourses
        Me.gridviewSchedCourses.Name = "gridviewSchedCourses"
        Me.gridviewSchedCourses.OptionsBehavior.Editable = False
        Me.gridviewSchedCourses.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewSchedCourses.OptionsView.ShowGroupPanel = False
        Me.gridviewSchedCourses.OptionsView.ShowIndicator = False
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.LabelControl1)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(190, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(253, 19)
        Me.PanelControl2.TabIndex = 5
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(48, 14)
        Me.LabelControl1.TabIndex = 37
        Me.LabelControl1.Text = "Courses"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.bttnRemoveCourse)
        Me.PanelControl1.Controls.Add(Me.chkCoursePayed)
        Me.PanelControl1.Controls.Add(Me.radioDay)
        Me.PanelControl1.Controls.Add(Me.bttnCourseCancel)
        Me.PanelControl1.Controls.Add(Me.bttnCourseView)
        Me.PanelControl1.Controls.Add(Me.bttnCourseEdit)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(190, 180)
        Me.PanelControl1.TabIndex = 0
        '
        'bttnRemoveCourse
        '
        Me.bttnRemoveCourse.Appearance.Options.UseTextOptions = True
        Me.bttnRemoveCourse.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnRemoveCourse.ImageIndex = 6
        Me.bttnRemoveCourse.ImageList = Me.ImageCollection1
        Me.bttnRemoveCourse.Location = New System.Drawing.Point(96, 55)
        Me.bttnRemoveCourse.Name = "bttnRemoveCourse"
        Me.bttnRemoveCourse.Size = New System.Drawing.Size(88, 49)
        Me.bttnRemoveCourse.TabIndex = 53
        Me.bttnRemoveCourse.Text = "Remove Selected Course"
        Me.bttnRemoveCourse.Visible = False
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'chkCoursePayed
        '
        Me.chkCoursePayed.Location = New System.Drawing.Point(94, 108)
        Me.chkCoursePayed.Name = "chkCoursePayed"
        Me.chkCoursePayed.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCoursePayed.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkCoursePayed.Properties.Appearance.Options.UseFont = True
        Me.chkCoursePayed.Properties.Appearance.Options.UseForeColor = True
        Me.chkCoursePayed.Properties.Caption = "Payed"
        Me.chkCoursePayed.Size = New System.Drawing.Size(69, 19)
        Me.chkCoursePayed.TabIndex = 52
        Me.chkCoursePayed.Visible = False
        '
        'radioDay
        '
        Me.radioDay.Location = New System.Drawing.Point(96, 133)
        Me.radioDay.Name = "radioDay"
        Me.radioDay.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.radioDay.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioDay.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.radioDay.Properties.Appearance.Options.UseBackColor = True
        Me.radioDay.Properties.Appearance.Options.UseFont = True
        Me.radioDay.Properties.Appearance.Options.UseForeColor = True
        Me.radioDay.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Full Day"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Half Day")})
        Me.radioDay.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.radioDay.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.radioDay.Size = New System.Drawing.Size(86, 44)
        Me.radioDay.TabIndex = 51
        Me.radioDay.Visible = False
        '
        'bttnCourseCancel
        '
        Me.bttnCourseCancel.ImageIndex = 2
        Me.bttnCourseCancel.ImageList = Me.ImageCollection1
        Me.bttnCourseCancel.Location = New System.Drawing.Point(3, 110)
        Me.bttnCourseCancel.Name = "bttnCourseCancel"
        Me.bttnCourseCancel.Size = New System.Drawing.Size(80, 43)
        Me.bttnCourseCancel.TabIndex = 2
        Me.bttnCourseCancel.Text = "Cancel"
        Me.bttnCourseCancel.Visible = False
        '
        'bttnCourseView
        '
        Me.bttnCourseView.Appearance.Options.UseTextOptions = True
        Me.bttnCourseView.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnCourseView.ImageIndex = 1
        Me.bttnCourseView.ImageList = Me.ImageCollection1
        Me.bttnCourseView.Location = New System.Drawing.Point(3, 6)
        Me.bttnCourseView.Name = "bttnCourseView"
        Me.bttnCourseView.Size = New System.Drawing.Size(80, 43)
        Me.bttnCourseView.TabIndex = 1
        Me.bttnCourseView.Text = "View Current Courses"
        '
        'bttnCourseEdit
        '
        Me.bttnCourseEdit.Appearance.Options.UseTextOptions = True
        Me.bttnCourseEdit.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnCourseEdit.ImageIndex = 0
        Me.bttnCourseEdit.ImageList = Me.ImageCollection1
        Me.bttnCourseEdit.Location = New System.Drawing.Point(3, 55)
        Me.bttnCourseEdit.Name = "bttnCourseEdit"
        Me.bttnCourseEdit.Size = New System.Drawing.Size(88, 49)
        Me.bttnCourseEdit.TabIndex = 0
        Me.bttnCourseEdit.Text = "Schedule Selected Course"
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.gridSchedPreReqs)
        Me.PanelControl3.Controls.Add(Me.PanelControl10)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl3.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(182, 180)
        Me.PanelControl3.TabIndex = 8
        '
        'gridSchedPreReqs
        '
        Me.gridSchedPreReqs.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridSchedPreReqs.EmbeddedNavigator
        '
        Me.gridSchedPreReqs.EmbeddedNavigator.Name = ""
        Me.gridSchedPreReqs.Location = New System.Drawing.Point(0, 19)
        Me.gridSchedPreReqs.MainView = Me.gridviewSchedPreReqs
        Me.gridSchedPreReqs.Name = "gridSchedPreReqs"
        Me.gridSchedPreReqs.Size = New System.Drawing.Size(182, 161)
        Me.gridSchedPreReqs.TabIndex = 7
        Me.gridSchedPreReqs.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewSchedPreReqs})
        '
        'gridviewSchedPreReqs
        '
        Me.gridviewSchedPreReqs.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewSchedPreReqs.GridControl = Me.gridSchedPreReqs
        Me.gridviewSchedPreReqs.Name = "gridviewSchedPreReqs"
        Me.gridviewSchedPreReqs.OptionsBehavior.Editable = False
        Me.gridviewSchedPreReqs.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewSchedPreReqs.OptionsView.ShowGroupPanel = False
        Me.gridviewSchedPreReqs.OptionsView.ShowIndicator = False
        '
        'PanelControl10
        '
        Me.PanelControl10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl10.Controls.Add(Me.LabelControl2)
        Me.PanelControl10.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl10.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl10.Name = "PanelControl10"
        Me.PanelControl10.Size = New System.Drawing.Size(182, 19)
        Me.PanelControl10.TabIndex = 8
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(190, 14)
        Me.LabelControl2.TabIndex = 37
        Me.LabelControl2.Text = "Selected Course Pre-Requisites"
        '
        'PanelControl9
        '
        Me.PanelControl9.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl9.Controls.Add(Me.gridSchedCourseDepts)
        Me.PanelControl9.Controls.Add(Me.PanelControl12)
        Me.PanelControl9.Controls.Add(Me.PanelControl11)
        Me.PanelControl9.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelControl9.Location = New System.Drawing.Point(182, 0)
        Me.PanelControl9.Name = "PanelControl9"
        Me.PanelControl9.Size = New System.Drawing.Size(201, 180)
        Me.PanelControl9.TabIndex = 9
        '
        'gridSchedCourseDepts
        '
        Me.gridSchedCourseDepts.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridSchedCourseDepts.EmbeddedNavigator
        '
        Me.gridSchedCourseDepts.EmbeddedNavigator.Name = ""
        Me.gridSchedCourseDepts.Location = New System.Drawing.Point(15, 19)
        Me.gridSchedCourseDepts.MainView = Me.gridviewSchedCourseDepts
        Me.gridSchedCourseDepts.Name = "gridSchedCourseDepts"
        Me.gridSchedCourseDepts.Size = New System.Drawing.Size(186, 161)
        Me.gridSchedCourseDepts.TabIndex = 8
        Me.gridSchedCourseDepts.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewSchedCourseDepts})
        '
        'gridviewSchedCourseDepts
        '
        Me.gridviewSchedCourseDepts.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewSchedCourseDepts.GridControl = Me.gridSchedCourseDepts
        Me.gridviewSchedCourseDepts.Name = "gridviewSchedCourseDepts"
        Me.gridviewSchedCourseDepts.OptionsBehavior.Editable = False
        Me.gridviewSchedCourseDepts.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewSchedCourseDepts.OptionsView.ShowGroupPanel = False
        Me.gridviewSchedCourseDepts.OptionsView.ShowIndicator = False
        '
        'PanelControl12
        '
        Me.PanelControl12.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl12.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl12.Location = New System.Drawing.Point(0, 19)
        Me.PanelControl12.Name = "PanelControl12"
        Me.PanelControl12.Size = New System.Drawing.Size(15, 161)
        Me.PanelControl12.TabIndex = 7
        '
        'PanelControl11
        '
        Me.PanelControl11.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl11.Controls.Add(Me.LabelControl7)
        Me.PanelControl11.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl11.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl11.Name = "PanelControl11"
        Me.PanelControl11.Size = New System.Drawing.Size(201, 19)
        Me.PanelControl11.TabIndex = 6
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(15, 2)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(182, 14)
        Me.LabelControl7.TabIndex = 37
        Me.LabelControl7.Text = "Selected Course Deparmtents"
        '
        'schedCourses
        '
        Me.schedCourses.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.Timeline
        Me.schedCourses.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.schedCourses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.schedCourses.Location = New System.Drawing.Point(0, 19)
        Me.schedCourses.Name = "schedCourses"
        Me.schedCourses.OptionsCustomization.AllowAppointmentCopy = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.schedCourses.OptionsCustomization.AllowAppointmentCreate = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.schedCourses.OptionsCustomization.AllowAppointmentDelete = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.schedCourses.OptionsCustomization.AllowAppointmentDrag = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.schedCourses.OptionsCustomization.AllowAppointmentDragBetweenResources = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.schedCourses.OptionsCustomization.AllowAppointmentEdit = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.schedCourses.OptionsCustomization.AllowAppointmentMultiSelect = False
        Me.schedCourses.OptionsCustomization.AllowAppointmentResize = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.schedCourses.OptionsCustomization.AllowDisplayAppointmentForm = DevExpress.XtraScheduler.AllowDisplayAppointmentForm.Never
        Me.schedCourses.OptionsCustomization.AllowInplaceEditor = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.schedCourses.Size = New System.Drawing.Size(832, 235)
        Me.schedCourses.Start = New Date(2007, 11, 7, 0, 0, 0, 0)
        Me.schedCourses.Storage = Me.schedStoreCourses
        Me.schedCourses.TabIndex = 0
        Me.schedCourses.Text = "SchedulerControl1"
        Me.schedCourses.Views.DayView.Enabled = False
        Me.schedCourses.Views.DayView.TimeRulers.Add(TimeRuler1)
        Me.schedCourses.Views.MonthView.Enabled = False
        Me.schedCourses.Views.TimelineView.AppointmentDisplayOptions.AppointmentAutoHeight = True
        Me.schedCourses.Views.TimelineView.AppointmentDisplayOptions.EndTimeVisibility = DevExpress.XtraScheduler.AppointmentTimeVisibility.Never
        Me.schedCourses.Views.TimelineView.AppointmentDisplayOptions.StartTimeVisibility = DevExpress.XtraScheduler.AppointmentTimeVisibility.Never
        Me.schedCourses.Views.TimelineView.AppointmentDisplayOptions.TimeDisplayType = DevExpress.XtraScheduler.AppointmentTimeDisplayType.Text
        Me.schedCourses.Views.WeekView.Enabled = False
        Me.schedCourses.Views.WorkWeekView.Enabled = False
        Me.schedCourses.Views.WorkWeekView.TimeRulers.Add(TimeRuler2)
        '
        'PanelControl8
        '
        Me.PanelControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl8.Controls.Add(Me.LabelControl6)
        Me.PanelControl8.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl8.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl8.Name = "PanelControl8"
        Me.PanelControl8.Size = New System.Drawing.Size(832, 19)
        Me.PanelControl8.TabIndex = 6
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(166, 14)
        Me.LabelControl6.TabIndex = 37
        Me.LabelControl6.Text = "Current Scheduled Courses"
        '
        'tabpagePlans
        '
        Me.tabpagePlans.Controls.Add(Me.SplitContainerControl3)
        Me.tabpagePlans.Name = "tabpagePlans"
        Me.tabpagePlans.Size = New System.Drawing.Size(832, 439)
        Me.tabpagePlans.Text = "Plans"
        '
        'SplitContainerControl3
        '
        Me.SplitContainerControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl3.Horizontal = False
        Me.SplitContainerControl3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl3.Name = "SplitContainerControl3"
        '
        'SplitContainerControl3.Panel1
        '
        Me.SplitContainerControl3.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.XtraScrollableControl2)
        Me.SplitContainerControl3.Panel1.Text = "Panel1"
        '
        'SplitContainerControl3.Panel2
        '
        Me.SplitContainerControl3.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.schedPlans)
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.PanelControl7)
        Me.SplitContainerControl3.Panel2.Text = "Panel2"
        Me.SplitContainerControl3.Size = New System.Drawing.Size(832, 439)
        Me.SplitContainerControl3.SplitterPosition = 190
        Me.SplitContainerControl3.TabIndex = 1
        Me.SplitContainerControl3.Text = "SplitContainerControl3"
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Controls.Add(Me.SplitContainerControl4)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(832, 190)
        Me.XtraScrollableControl2.TabIndex = 6
        '
        'SplitContainerControl4
        '
        Me.SplitContainerControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl4.Name = "SplitContainerControl4"
        '
        'SplitContainerControl4.Panel1
        '
        Me.SplitContainerControl4.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.gridSchedPlans)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.PanelControl4)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.PanelControl5)
        Me.SplitContainerControl4.Panel1.Text = "Panel1"
        '
        'SplitContainerControl4.Panel2
        '
        Me.SplitContainerControl4.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl4.Panel2.Controls.Add(Me.gridSchedPlanCourses)
        Me.SplitContainerControl4.Panel2.Controls.Add(Me.PanelControl6)
        Me.SplitContainerControl4.Panel2.Text = "Panel2"
        Me.SplitContainerControl4.Size = New System.Drawing.Size(832, 190)
        Me.SplitContainerControl4.SplitterPosition = 445
        Me.SplitContainerControl4.TabIndex = 0
        Me.SplitContainerControl4.Text = "SplitContainerControl4"
        '
        'gridSchedPlans
        '
        Me.gridSchedPlans.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridSchedPlans.EmbeddedNavigator
        '
        Me.gridSchedPlans.EmbeddedNavigator.Name = ""
        Me.gridSchedPlans.Location = New System.Drawing.Point(98, 19)
        Me.gridSchedPlans.MainView = Me.gridviewSchedPlans
        Me.gridSchedPlans.Name = "gridSchedPlans"
        Me.gridSchedPlans.Size = New System.Drawing.Size(347, 171)
        Me.gridSchedPlans.TabIndex = 4
        Me.gridSchedPlans.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewSchedPlans})
        '
        'gridviewSchedPlans
        '
        Me.gridviewSchedPlans.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewSchedPlans.GridControl = Me.gridSchedPlans
        Me.gridviewSchedPlans.Name = "gridviewSchedPlans"
        Me.gridviewSchedPlans.OptionsBehavior.Editable = False
        Me.gridviewSchedPlans.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewSchedPlans.OptionsView.ShowGroupPanel = False
        Me.gridviewSchedPlans.OptionsView.ShowIndicator = False
        '
        'PanelControl4
        '
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Controls.Add(Me.LabelControl3)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl4.Location = New System.Drawing.Point(98, 0)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(347, 19)
        Me.PanelControl4.TabIndex = 5
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(32, 14)
        Me.LabelControl3.TabIndex = 37
        Me.LabelControl3.Text = "Plans"
        '
        'PanelControl5
        '
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl5.Controls.Add(Me.bttnRemovePlan)
        Me.PanelControl5.Controls.Add(Me.bttnPlanCancel)
        Me.PanelControl5.Controls.Add(Me.bttnPlanView)
        Me.PanelControl5.Controls.Add(Me.bttnPlanEdit)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl5.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(98, 190)
        Me.PanelControl5.TabIndex = 0
        '
        'bttnRemovePlan
        '
        Me.bttnRemovePlan.Appearance.Options.UseTextOptions = True
        Me.bttnRemovePlan.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnRemovePlan.ImageIndex = 6
        Me.bttnRemovePlan.ImageList = Me.ImageCollection1
        Me.bttnRemovePlan.Location = New System.Drawing.Point(3, 106)
        Me.bttnRemovePlan.Name = "bttnRemovePlan"
        Me.bttnRemovePlan.Size = New System.Drawing.Size(89, 47)
        Me.bttnRemovePlan.TabIndex = 4
        Me.bttnRemovePlan.Text = "Remove Selected Plan"
        Me.bttnRemovePlan.Visible = False
        '
        'bttnPlanCancel
        '
        Me.bttnPlanCancel.ImageIndex = 2
        Me.bttnPlanCancel.ImageList = Me.ImageCollection1
        Me.bttnPlanCancel.Location = New System.Drawing.Point(3, 155)
        Me.bttnPlanCancel.Name = "bttnPlanCancel"
        Me.bttnPlanCancel.Size = New System.Drawing.Size(89, 30)
        Me.bttnPlanCancel.TabIndex = 3
        Me.bttnPlanCancel.Text = "Cancel"
        Me.bttnPlanCancel.Visible = False
        '
        'bttnPlanView
        '
        Me.bttnPlanView.Appearance.Options.UseTextOptions = True
        Me.bttnPlanView.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnPlanView.ImageIndex = 1
        Me.bttnPlanView.ImageList = Me.ImageCollection1
        Me.bttnPlanView.Location = New System.Drawing.Point(3, 6)
        Me.bttnPlanView.Name = "bttnPlanView"
        Me.bttnPlanView.Size = New System.Drawing.Size(89, 49)
        Me.bttnPlanView.TabIndex = 1
        Me.bttnPlanView.Text = "View Current Plans"
        '
        'bttnPlanEdit
        '
        Me.bttnPlanEdit.Appearance.Options.UseTextOptions = True
        Me.bttnPlanEdit.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnPlanEdit.ImageIndex = 0
        Me.bttnPlanEdit.ImageList = Me.ImageCollection1
        Me.bttnPlanEdit.Location = New System.Drawing.Point(3, 57)
        Me.bttnPlanEdit.Name = "bttnPlanEdit"
        Me.bttnPlanEdit.Size = New System.Drawing.Size(89, 47)
        Me.bttnPlanEdit.TabIndex = 0
        Me.bttnPlanEdit.Text = "Schedule Selected Plan"
        '
        'gridSchedPlanCourses
        '
        Me.gridSchedPlanCourses.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridSchedPlanCourses.EmbeddedNavigator
        '
        Me.gridSchedPlanCourses.EmbeddedNavigator.Name = ""
        Me.gridSchedPlanCourses.Location = New System.Drawing.Point(0, 19)
        Me.gridSchedPlanCourses.MainView = Me.gridviewSchedPlanCourses
        Me.gridSchedPlanCourses.Name = "gridSchedPlanCourses"
        Me.gridSchedPlanCourses.Size = New System.Drawing.Size(381, 171)
        Me.gridSchedPlanCourses.TabIndex = 7
        Me.gridSchedPlanCourses.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewSchedPlanCourses})
        '
        'gridviewSchedPlanCourses
        '
        Me.gridviewSchedPlanCourses.GridControl = Me.gridSchedPlanCourses
        Me.gridviewSchedPlanCourses.Name = "gridviewSchedPlanCourses"
        Me.gridviewSchedPlanCourses.OptionsBehavior.Editable = False
        Me.gridviewSchedPlanCourses.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewSchedPlanCourses.OptionsView.ShowGroupPanel = False
        Me.gridviewSchedPlanCourses.OptionsView.ShowIndicator = False
        '
        'PanelControl6
        '
        Me.PanelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl6.Controls.Add(Me.LabelControl4)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl6.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(381, 19)
        Me.PanelControl6.TabIndex = 6
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(134, 14)
        Me.LabelControl4.TabIndex = 37
        Me.LabelControl4.Text = "Selected Plan Courses"
        '
        'schedPlans
        '
        Me.schedPlans.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.Timeline
        Me.schedPlans.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.schedPlans.Dock = System.Windows.Forms.DockStyle.Fill
        Me.schedPlans.Location = New System.Drawing.Point(0, 19)
        Me.schedPlans.Name = "schedPlans"
        Me.schedPlans.OptionsCustomization.AllowAppointmentCopy = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.schedPlans.OptionsCustomization.AllowAppointmentCreate = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.schedPlans.OptionsCustomization.AllowAppointmentDelete = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.schedPlans.OptionsCustomization.AllowAppointmentDrag = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.schedPlans.OptionsCustomization.AllowAppointmentDragBetweenResources = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.schedPlans.OptionsCustomization.AllowAppointmentEdit = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.schedPlans.OptionsCustomization.AllowAppointmentMultiSelect = False
        Me.schedPlans.OptionsCustomization.AllowAppointmentResize = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.schedPlans.OptionsCustomization.AllowDisplayAppointmentForm = DevExpress.XtraScheduler.AllowDisplayAppointmentForm.Never
        Me.schedPlans.OptionsCustomization.AllowInplaceEditor = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.schedPlans.Size = New System.Drawing.Size(832, 224)
        Me.schedPlans.Start = New Date(2007, 11, 7, 0, 0, 0, 0)
        Me.schedPlans.Storage = Me.schedStorePlans
        Me.schedPlans.TabIndex = 0
        Me.schedPlans.Text = "SchedulerControl2"
        Me.schedPlans.Views.DayView.Enabled = False
        Me.schedPlans.Views.DayView.TimeRulers.Add(TimeRuler3)
        Me.schedPlans.Views.MonthView.Enabled = False
        Me.schedPlans.Views.TimelineView.AppointmentDisplayOptions.AppointmentAutoHeight = True
        Me.schedPlans.Views.TimelineView.AppointmentDisplayOptions.EndTimeVisibility = DevExpress.XtraScheduler.AppointmentTimeVisibility.Never
        Me.schedPlans.Views.TimelineView.AppointmentDisplayOptions.StartTimeVisibility = DevExpress.XtraScheduler.AppointmentTimeVisibility.Never
        Me.schedPlans.Views.TimelineView.AppointmentDisplayOptions.TimeDisplayType = DevExpress.XtraScheduler.AppointmentTimeDisplayType.Text
        Me.schedPlans.Views.WeekView.Enabled = False
        Me.schedPlans.Views.WorkWeekView.Enabled = False
        Me.schedPlans.Views.WorkWeekView.TimeRulers.Add(TimeRuler4)
        '
        'PanelControl7
        '
        Me.PanelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl7.Controls.Add(Me.LabelControl5)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl7.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(832, 19)
        Me.PanelControl7.TabIndex = 6
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(141, 14)
        Me.LabelControl5.TabIndex = 37
        Me.LabelControl5.Text = "Selected Plan Schedule"
        '
        'tabpageDates
        '
        Me.tabpageDates.Controls.Add(Me.SplitContainerControl5)
        Me.tabpageDates.Name = "tabpageDates"
        Me.tabpageDates.Size = New System.Drawing.Size(841, 470)
        Me.tabpageDates.Text = "Special Dates"
        '
        'SplitContainerControl5
        '
        Me.SplitContainerControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl5.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl5.Name = "SplitContainerControl5"
        '
        'SplitContainerControl5.Panel1
        '
        Me.SplitContainerControl5.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl5.Panel1.Controls.Add(Me.XtraScrollableControl3)
        Me.SplitContainerControl5.Panel1.Text = "Panel1"
        '
        'SplitContainerControl5.Panel2
        '
        Me.SplitContainerControl5.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl5.Panel2.Controls.Add(Me.gridDates)
        Me.SplitContainerControl5.Panel2.Controls.Add(Me.PanelControl14)
        Me.SplitContainerControl5.Panel2.Controls.Add(Me.PanelControl13)
        Me.SplitContainerControl5.Panel2.Text = "Panel2"
        Me.SplitContainerControl5.Size = New System.Drawing.Size(841, 470)
        Me.SplitContainerControl5.SplitterPosition = 231
        Me.SplitContainerControl5.TabIndex = 0
        Me.SplitContainerControl5.Text = "SplitContainerControl5"
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Controls.Add(Me.chkPayed)
        Me.XtraScrollableControl3.Controls.Add(Me.bttnCancel)
        Me.XtraScrollableControl3.Controls.Add(Me.LabelControl14)
        Me.XtraScrollableControl3.Controls.Add(Me.txtName)
        Me.XtraScrollableControl3.Controls.Add(Me.LabelControl13)
        Me.XtraScrollableControl3.Controls.Add(Me.LabelControl11)
        Me.XtraScrollableControl3.Controls.Add(Me.timeEnd)
        Me.XtraScrollableControl3.Controls.Add(Me.LabelControl12)
        Me.XtraScrollableControl3.Controls.Add(Me.dateEnd)
        Me.XtraScrollableControl3.Controls.Add(Me.LabelControl10)
        Me.XtraScrollableControl3.Controls.Add(Me.timeStart)
        Me.XtraScrollableControl3.Controls.Add(Me.bttnSave)
        Me.XtraScrollableControl3.Controls.Add(Me.memoDesc)
        Me.XtraScrollableControl3.Controls.Add(Me.LabelControl8)
        Me.XtraScrollableControl3.Controls.Add(Me.dateStart)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(231, 470)
        Me.XtraScrollableControl3.TabIndex = 0
        '
        'chkPayed
        '
        Me.chkPayed.Location = New System.Drawing.Point(7, 179)
        Me.chkPayed.Name = "chkPayed"
        Me.chkPayed.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPayed.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkPayed.Properties.Appearance.Options.UseFont = True
        Me.chkPayed.Properties.Appearance.Options.UseForeColor = True
        Me.chkPayed.Properties.Caption = "Payed Leave"
        Me.chkPayed.Properties.ReadOnly = True
        Me.chkPayed.Size = New System.Drawing.Size(102, 19)
        Me.chkPayed.TabIndex = 51
        '
        'bttnCancel
        '
        Me.bttnCancel.ImageIndex = 2
        Me.bttnCancel.ImageList = Me.ImageCollection1
        Me.bttnCancel.Location = New System.Drawing.Point(132, 422)
        Me.bttnCancel.Name = "bttnCancel"
        Me.bttnCancel.Size = New System.Drawing.Size(83, 35)
        Me.bttnCancel.TabIndex = 50
        Me.bttnCancel.Text = "Cancel"
        Me.bttnCancel.Visible = False
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Location = New System.Drawing.Point(9, 5)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(33, 14)
        Me.LabelControl14.TabIndex = 49
        Me.LabelControl14.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(9, 25)
        Me.txtName.Name = "txtName"
        Me.txtName.Properties.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(206, 20)
        Me.txtName.TabIndex = 48
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(9, 224)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(69, 14)
        Me.LabelControl13.TabIndex = 47
        Me.LabelControl13.Text = "Description"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(9, 120)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(55, 14)
        Me.LabelControl11.TabIndex = 46
        Me.LabelControl11.Text = "End Time"
        '
        'timeEnd
        '
        Me.timeEnd.EditValue = New Date(2007, 12, 4, 0, 0, 0, 0)
        Me.timeEnd.Location = New System.Drawing.Point(9, 140)
        Me.timeEnd.Name = "timeEnd"
        Me.timeEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeEnd.Properties.ReadOnly = True
        Me.timeEnd.Size = New System.Drawing.Size(100, 20)
        Me.timeEnd.TabIndex = 45
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(115, 120)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(56, 14)
        Me.LabelControl12.TabIndex = 44
        Me.LabelControl12.Text = "End Date"
        '
        'dateEnd
        '
        Me.dateEnd.EditValue = Nothing
        Me.dateEnd.Location = New System.Drawing.Point(115, 140)
        Me.dateEnd.Name = "dateEnd"
        Me.dateEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dateEnd.Properties.ReadOnly = True
        Me.dateEnd.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dateEnd.Size = New System.Drawing.Size(100, 20)
        Me.dateEnd.TabIndex = 43
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(9, 74)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(64, 14)
        Me.LabelControl10.TabIndex = 42
        Me.LabelControl10.Text = "Start Time"
        '
        'timeStart
        '
        Me.timeStart.EditValue = New Date(2007, 12, 4, 0, 0, 0, 0)
        Me.timeStart.Location = New System.Drawing.Point(9, 94)
        Me.timeStart.Name = "timeStart"
        Me.timeStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeStart.Properties.ReadOnly = True
        Me.timeStart.Size = New System.Drawing.Size(100, 20)
        Me.timeStart.TabIndex = 41
        '
        'bttnSave
        '
        Me.bttnSave.ImageIndex = 5
        Me.bttnSave.ImageList = Me.ImageCollection1
        Me.bttnSave.Location = New System.Drawing.Point(9, 422)
        Me.bttnSave.Name = "bttnSave"
        Me.bttnSave.Size = New System.Drawing.Size(83, 35)
        Me.bttnSave.TabIndex = 40
        Me.bttnSave.Text = "New"
        '
        'memoDesc
        '
        Me.memoDesc.Location = New System.Drawing.Point(9, 244)
        Me.memoDesc.Name = "memoDesc"
        Me.memoDesc.Properties.ReadOnly = True
        Me.memoDesc.Size = New System.Drawing.Size(206, 157)
        Me.memoDesc.TabIndex = 39
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(115, 74)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(65, 14)
        Me.LabelControl8.TabIndex = 38
        Me.LabelControl8.Text = "Start Date"
        '
        'dateStart
        '
        Me.dateStart.EditValue = Nothing
        Me.dateStart.Location = New System.Drawing.Point(115, 94)
        Me.dateStart.Name = "dateStart"
        Me.dateStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dateStart.Properties.ReadOnly = True
        Me.dateStart.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dateStart.Size = New System.Drawing.Size(100, 20)
        Me.dateStart.TabIndex = 0
        '
        'gridDates
        '
        Me.gridDates.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridDates.EmbeddedNavigator
        '
        Me.gridDates.EmbeddedNavigator.Name = ""
        Me.gridDates.Location = New System.Drawing.Point(0, 29)
        Me.gridDates.MainView = Me.gridviewDates
        Me.gridDates.Name = "gridDates"
        Me.gridDates.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1})
        Me.gridDates.Size = New System.Drawing.Size(604, 383)
        Me.gridDates.TabIndex = 0
        Me.gridDates.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewDates})
        '
        'gridviewDates
        '
        Me.gridviewDates.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewDates.GridControl = Me.gridDates
        Me.gridviewDates.Name = "gridviewDates"
        Me.gridviewDates.OptionsBehavior.Editable = False
        Me.gridviewDates.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewDates.OptionsView.ShowGroupPanel = False
        Me.gridviewDates.OptionsView.ShowIndicator = False
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'PanelControl14
        '
        Me.PanelControl14.Controls.Add(Me.bttnEdit)
        Me.PanelControl14.Controls.Add(Me.bttnDelete)
        Me.PanelControl14.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl14.Location = New System.Drawing.Point(0, 412)
        Me.PanelControl14.Name = "PanelControl14"
        Me.PanelControl14.Size = New System.Drawing.Size(604, 58)
        Me.PanelControl14.TabIndex = 2
        '
        'bttnEdit
        '
        Me.bttnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bttnEdit.ImageIndex = 4
        Me.bttnEdit.ImageList = Me.ImageCollection1
        Me.bttnEdit.Location = New System.Drawing.Point(304, 11)
        Me.bttnEdit.Name = "bttnEdit"
        Me.bttnEdit.Size = New System.Drawing.Size(131, 35)
        Me.bttnEdit.TabIndex = 42
        Me.bttnEdit.Text = "Edit Selected Date"
        '
        'bttnDelete
        '
        Me.bttnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bttnDelete.ImageIndex = 6
        Me.bttnDelete.ImageList = Me.ImageCollection1
        Me.bttnDelete.Location = New System.Drawing.Point(441, 11)
        Me.bttnDelete.Name = "bttnDelete"
        Me.bttnDelete.Size = New System.Drawing.Size(157, 35)
        Me.bttnDelete.TabIndex = 41
        Me.bttnDelete.Text = "Remove Selected Date"
        '
        'PanelControl13
        '
        Me.PanelControl13.Controls.Add(Me.LabelControl9)
        Me.PanelControl13.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl13.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl13.Name = "PanelControl13"
        Me.PanelControl13.Size = New System.Drawing.Size(604, 29)
        Me.PanelControl13.TabIndex = 1
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(10, 5)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(86, 14)
        Me.LabelControl9.TabIndex = 39
        Me.LabelControl9.Text = "Current Dates"
        '
        'frmHRSched
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(850, 500)
        Me.Controls.Add(Me.tabSchedMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmHRSched"
        Me.Text = "frmHRSched"
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabSchedMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSchedMain.ResumeLayout(False)
        Me.tabpageTraining.ResumeLayout(False)
        CType(Me.tabSchedTraining, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSchedTraining.ResumeLayout(False)
        Me.tabpageCourses.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.gridSchedCourses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewSchedCourses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCoursePayed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radioDay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.gridSchedPreReqs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewSchedPreReqs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl10.ResumeLayout(False)
        Me.PanelControl10.PerformLayout()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl9.ResumeLayout(False)
        CType(Me.gridSchedCourseDepts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewSchedCourseDepts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl11.ResumeLayout(False)
        Me.PanelControl11.PerformLayout()
        CType(Me.schedCourses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.schedStoreCourses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl8.ResumeLayout(False)
        Me.PanelControl8.PerformLayout()
        Me.tabpagePlans.ResumeLayout(False)
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl3.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        CType(Me.SplitContainerControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl4.ResumeLayout(False)
        CType(Me.gridSchedPlans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewSchedPlans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.PanelControl4.PerformLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        CType(Me.gridSchedPlanCourses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewSchedPlanCourses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        Me.PanelControl6.PerformLayout()
        CType(Me.schedPlans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.schedStorePlans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        Me.PanelControl7.PerformLayout()
        Me.tabpageDates.ResumeLayout(False)
        CType(Me.SplitContainerControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl5.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.PerformLayout()
        CType(Me.chkPayed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateEnd.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateStart.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridDates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewDates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl14.ResumeLayout(False)
        CType(Me.PanelControl13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl13.ResumeLayout(False)
        Me.PanelControl13.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
