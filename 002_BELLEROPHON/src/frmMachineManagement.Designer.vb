Partial Class frmMachineManagement
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DayViewTimeRuler1 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler
        Dim DayViewTimeRuler2 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler
        Dim MonthViewTimeRuler1 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler
        Dim DayViewTimeRuler3 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.cbDispType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.cbROUTINGCHOICE = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ChkDefaultGroup = New DevExpress.XtraEditors.CheckEdit
        Me.BtnRemoveGroup = New DevExpress.XtraEditors.SimpleButton
        Me.GridGroup = New DevExpress.XtraGrid.GridControl
        Me.GVGroup = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.BtnAddGroup = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.BtnAddProd = New DevExpress.XtraEditors.SimpleButton
        Me.BtnRemoveProd = New DevExpress.XtraEditors.SimpleButton
        Me.BtnRemoveMac = New DevExpress.XtraEditors.SimpleButton
        Me.BtnAddPart = New DevExpress.XtraEditors.SimpleButton
        Me.BtnRemovePart = New DevExpress.XtraEditors.SimpleButton
        Me.BtnAddMac = New DevExpress.XtraEditors.SimpleButton
        Me.GridProdType = New DevExpress.XtraGrid.GridControl
        Me.GVProdType = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridPartType = New DevExpress.XtraGrid.GridControl
        Me.GVPartType = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridMachines = New DevExpress.XtraGrid.GridControl
        Me.GVMachines = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.TxtALert = New DevExpress.XtraEditors.TextEdit
        Me.ChkUseAlert = New DevExpress.XtraEditors.CheckEdit
        Me.BtnAmendMac = New DevExpress.XtraEditors.SimpleButton
        Me.ChkIncludeCap = New DevExpress.XtraEditors.CheckEdit
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.txtMon = New DevExpress.XtraEditors.TextEdit
        Me.TxtSun = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.TxtSat = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.TxtFri = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.txtThur = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.txtWed = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.TxtTue = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.TxtCapacity = New DevExpress.XtraEditors.TextEdit
        Me.TxtMachName = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.DTSched = New DevExpress.XtraScheduler.SchedulerControl
        Me.DTSchedStore = New DevExpress.XtraScheduler.SchedulerStorage(Me.components)
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.GridDT = New DevExpress.XtraGrid.GridControl
        Me.GVDownTime = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.chkSingleMachineDT = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.BtnRemoveDT = New DevExpress.XtraEditors.SimpleButton
        Me.DTDayStart = New DevExpress.XtraEditors.TimeEdit
        Me.DTDayEnd = New DevExpress.XtraEditors.TimeEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.UpDowntimeCombo = New DevExpress.XtraEditors.ComboBoxEdit
        Me.BtnNewDT = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.BtnEditDT = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.DTStartDate = New DevExpress.XtraEditors.DateEdit
        Me.TxtDTReason = New DevExpress.XtraEditors.TextEdit
        Me.DTEndDate = New DevExpress.XtraEditors.DateEdit
        Me.DTStartTime = New DevExpress.XtraEditors.TimeEdit
        Me.DTEndTime = New DevExpress.XtraEditors.TimeEdit
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.TxtPPU = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.ChkWeekend = New DevExpress.XtraEditors.CheckEdit
        Me.BtnCalculate = New DevExpress.XtraEditors.SimpleButton
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
        Me.CapSched = New DevExpress.XtraScheduler.SchedulerControl
        Me.CapSchedStore = New DevExpress.XtraScheduler.SchedulerStorage(Me.components)
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.ShcedStart = New DevExpress.XtraEditors.DateEdit
        Me.ChkShowAllMach = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.TxtDayCapacity = New DevExpress.XtraEditors.TextEdit
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.datenavtest = New DevExpress.XtraScheduler.DateNavigator
        Me.BtnGroupSave = New DevExpress.XtraEditors.SimpleButton
        Me.BtnCancelGroup = New DevExpress.XtraEditors.SimpleButton
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.cbDispType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbROUTINGCHOICE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkDefaultGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GVGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GridProdType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GVProdType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridPartType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GVPartType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridMachines, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GVMachines, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtALert.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkUseAlert.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkIncludeCap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.txtMon.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtSun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtSat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtFri.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtThur.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCapacity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtMachName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTSched, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTSchedStore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GridDT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GVDownTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.chkSingleMachineDT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTDayStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTDayEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDowntimeCombo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTStartDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTStartDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDTReason.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTEndDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTEndDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTStartTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTEndTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.TxtPPU.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkWeekend.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.CapSched, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CapSchedStore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.ShcedStart.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShcedStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkShowAllMach.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDayCapacity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.datenavtest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.BtnCancelGroup)
        Me.GroupControl3.Controls.Add(Me.BtnGroupSave)
        Me.GroupControl3.Controls.Add(Me.cbDispType)
        Me.GroupControl3.Controls.Add(Me.LabelControl23)
        Me.GroupControl3.Controls.Add(Me.LabelControl8)
        Me.GroupControl3.Controls.Add(Me.cbROUTINGCHOICE)
        Me.GroupControl3.Controls.Add(Me.ChkDefaultGroup)
        Me.GroupControl3.Controls.Add(Me.BtnRemoveGroup)
        Me.GroupControl3.Controls.Add(Me.GridGroup)
        Me.GroupControl3.Controls.Add(Me.BtnAddGroup)
        Me.GroupControl3.Location = New System.Drawing.Point(318, 258)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(383, 207)
        Me.GroupControl3.TabIndex = 24
        Me.GroupControl3.Text = "Machine Groups"
        '
        'cbDispType
        '
        Me.cbDispType.EditValue = "Colour"
        Me.cbDispType.Location = New System.Drawing.Point(145, 181)
        Me.cbDispType.Name = "cbDispType"
        Me.cbDispType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbDispType.Properties.Items.AddRange(New Object() {"Colour", "Range"})
        Me.cbDispType.Size = New System.Drawing.Size(117, 20)
        Me.cbDispType.TabIndex = 30
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Location = New System.Drawing.Point(21, 184)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(109, 13)
        Me.LabelControl23.TabIndex = 29
        Me.LabelControl23.Text = "Group Display Type"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(19, 158)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(112, 13)
        Me.LabelControl8.TabIndex = 23
        Me.LabelControl8.Text = "Group Routing Type"
        '
        'cbROUTINGCHOICE
        '
        Me.cbROUTINGCHOICE.EditValue = "Fewest jobs"
        Me.cbROUTINGCHOICE.Location = New System.Drawing.Point(145, 155)
        Me.cbROUTINGCHOICE.Name = "cbROUTINGCHOICE"
        Me.cbROUTINGCHOICE.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbROUTINGCHOICE.Properties.Items.AddRange(New Object() {"Fewest jobs", "Max capacity"})
        Me.cbROUTINGCHOICE.Size = New System.Drawing.Size(117, 20)
        Me.cbROUTINGCHOICE.TabIndex = 28
        '
        'ChkDefaultGroup
        '
        Me.ChkDefaultGroup.Location = New System.Drawing.Point(257, 127)
        Me.ChkDefaultGroup.Name = "ChkDefaultGroup"
        Me.ChkDefaultGroup.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ChkDefaultGroup.Properties.Appearance.ForeColor = System.Drawing.Color.DarkBlue
        Me.ChkDefaultGroup.Properties.Appearance.Options.UseFont = True
        Me.ChkDefaultGroup.Properties.Appearance.Options.UseForeColor = True
        Me.ChkDefaultGroup.Properties.Caption = "Default Group"
        Me.ChkDefaultGroup.Size = New System.Drawing.Size(106, 19)
        Me.ChkDefaultGroup.TabIndex = 27
        '
        'BtnRemoveGroup
        '
        Me.BtnRemoveGroup.Location = New System.Drawing.Point(91, 127)
        Me.BtnRemoveGroup.Name = "BtnRemoveGroup"
        Me.BtnRemoveGroup.Size = New System.Drawing.Size(67, 19)
        Me.BtnRemoveGroup.TabIndex = 26
        Me.BtnRemoveGroup.Text = "Remove"
        '
        'GridGroup
        '
        Me.GridGroup.EmbeddedNavigator.Name = ""
        Me.GridGroup.Location = New System.Drawing.Point(18, 20)
        Me.GridGroup.MainView = Me.GVGroup
        Me.GridGroup.Name = "GridGroup"
        Me.GridGroup.Size = New System.Drawing.Size(345, 101)
        Me.GridGroup.TabIndex = 24
        Me.GridGroup.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GVGroup})
        '
        'GVGroup
        '
        Me.GVGroup.GridControl = Me.GridGroup
        Me.GVGroup.Name = "GVGroup"
        Me.GVGroup.OptionsBehavior.Editable = False
        Me.GVGroup.OptionsCustomization.AllowColumnMoving = False
        Me.GVGroup.OptionsCustomization.AllowFilter = False
        Me.GVGroup.OptionsCustomization.AllowGroup = False
        Me.GVGroup.OptionsCustomization.AllowRowSizing = True
        Me.GVGroup.OptionsFilter.AllowColumnMRUFilterList = False
        Me.GVGroup.OptionsFilter.AllowFilterEditor = False
        Me.GVGroup.OptionsFilter.AllowMRUFilterList = False
        Me.GVGroup.OptionsMenu.EnableColumnMenu = False
        Me.GVGroup.OptionsMenu.EnableFooterMenu = False
        Me.GVGroup.OptionsMenu.EnableGroupPanelMenu = False
        Me.GVGroup.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GVGroup.OptionsView.ShowGroupPanel = False
        Me.GVGroup.OptionsView.ShowIndicator = False
        '
        'BtnAddGroup
        '
        Me.BtnAddGroup.Location = New System.Drawing.Point(18, 127)
        Me.BtnAddGroup.Name = "BtnAddGroup"
        Me.BtnAddGroup.Size = New System.Drawing.Size(67, 19)
        Me.BtnAddGroup.TabIndex = 25
        Me.BtnAddGroup.Text = "Add"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.BtnAddProd)
        Me.GroupControl2.Controls.Add(Me.BtnRemoveProd)
        Me.GroupControl2.Controls.Add(Me.BtnRemoveMac)
        Me.GroupControl2.Controls.Add(Me.BtnAddPart)
        Me.GroupControl2.Controls.Add(Me.BtnRemovePart)
        Me.GroupControl2.Controls.Add(Me.BtnAddMac)
        Me.GroupControl2.Controls.Add(Me.GridProdType)
        Me.GroupControl2.Controls.Add(Me.GridPartType)
        Me.GroupControl2.Controls.Add(Me.GridMachines)
        Me.GroupControl2.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(309, 462)
        Me.GroupControl2.TabIndex = 16
        Me.GroupControl2.Text = "Machine Settings"
        '
        'BtnAddProd
        '
        Me.BtnAddProd.Location = New System.Drawing.Point(19, 424)
        Me.BtnAddProd.Name = "BtnAddProd"
        Me.BtnAddProd.Size = New System.Drawing.Size(50, 22)
        Me.BtnAddProd.TabIndex = 5
        Me.BtnAddProd.Text = "Add"
        '
        'BtnRemoveProd
        '
        Me.BtnRemoveProd.Location = New System.Drawing.Point(75, 424)
        Me.BtnRemoveProd.Name = "BtnRemoveProd"
        Me.BtnRemoveProd.Size = New System.Drawing.Size(50, 22)
        Me.BtnRemoveProd.TabIndex = 6
        Me.BtnRemoveProd.Text = "Remove"
        '
        'BtnRemoveMac
        '
        Me.BtnRemoveMac.Location = New System.Drawing.Point(154, 192)
        Me.BtnRemoveMac.Name = "BtnRemoveMac"
        Me.BtnRemoveMac.Size = New System.Drawing.Size(145, 22)
        Me.BtnRemoveMac.TabIndex = 3
        Me.BtnRemoveMac.Text = "Remove Machine"
        '
        'BtnAddPart
        '
        Me.BtnAddPart.Location = New System.Drawing.Point(173, 424)
        Me.BtnAddPart.Name = "BtnAddPart"
        Me.BtnAddPart.Size = New System.Drawing.Size(50, 22)
        Me.BtnAddPart.TabIndex = 8
        Me.BtnAddPart.Text = "Add"
        '
        'BtnRemovePart
        '
        Me.BtnRemovePart.Location = New System.Drawing.Point(229, 424)
        Me.BtnRemovePart.Name = "BtnRemovePart"
        Me.BtnRemovePart.Size = New System.Drawing.Size(50, 22)
        Me.BtnRemovePart.TabIndex = 9
        Me.BtnRemovePart.Text = "Remove"
        '
        'BtnAddMac
        '
        Me.BtnAddMac.Location = New System.Drawing.Point(5, 192)
        Me.BtnAddMac.Name = "BtnAddMac"
        Me.BtnAddMac.Size = New System.Drawing.Size(143, 22)
        Me.BtnAddMac.TabIndex = 2
        Me.BtnAddMac.Text = "Add Machine"
        '
        'GridProdType
        '
        Me.GridProdType.EmbeddedNavigator.Name = ""
        Me.GridProdType.Location = New System.Drawing.Point(6, 220)
        Me.GridProdType.MainView = Me.GVProdType
        Me.GridProdType.Name = "GridProdType"
        Me.GridProdType.Size = New System.Drawing.Size(143, 198)
        Me.GridProdType.TabIndex = 4
        Me.GridProdType.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GVProdType})
        '
        'GVProdType
        '
        Me.GVProdType.GridControl = Me.GridProdType
        Me.GVProdType.Name = "GVProdType"
        Me.GVProdType.OptionsBehavior.Editable = False
        Me.GVProdType.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.Click
        Me.GVProdType.OptionsCustomization.AllowColumnMoving = False
        Me.GVProdType.OptionsCustomization.AllowFilter = False
        Me.GVProdType.OptionsCustomization.AllowGroup = False
        Me.GVProdType.OptionsFilter.AllowColumnMRUFilterList = False
        Me.GVProdType.OptionsFilter.AllowFilterEditor = False
        Me.GVProdType.OptionsFilter.AllowMRUFilterList = False
        Me.GVProdType.OptionsMenu.EnableColumnMenu = False
        Me.GVProdType.OptionsMenu.EnableFooterMenu = False
        Me.GVProdType.OptionsMenu.EnableGroupPanelMenu = False
        Me.GVProdType.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GVProdType.OptionsView.ShowGroupPanel = False
        Me.GVProdType.OptionsView.ShowIndicator = False
        '
        'GridPartType
        '
        Me.GridPartType.EmbeddedNavigator.Name = ""
        Me.GridPartType.Location = New System.Drawing.Point(155, 220)
        Me.GridPartType.MainView = Me.GVPartType
        Me.GridPartType.Name = "GridPartType"
        Me.GridPartType.Size = New System.Drawing.Size(145, 198)
        Me.GridPartType.TabIndex = 7
        Me.GridPartType.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GVPartType})
        '
        'GVPartType
        '
        Me.GVPartType.GridControl = Me.GridPartType
        Me.GVPartType.Name = "GVPartType"
        Me.GVPartType.OptionsBehavior.Editable = False
        Me.GVPartType.OptionsCustomization.AllowColumnMoving = False
        Me.GVPartType.OptionsCustomization.AllowFilter = False
        Me.GVPartType.OptionsCustomization.AllowGroup = False
        Me.GVPartType.OptionsFilter.AllowColumnMRUFilterList = False
        Me.GVPartType.OptionsFilter.AllowFilterEditor = False
        Me.GVPartType.OptionsFilter.AllowMRUFilterList = False
        Me.GVPartType.OptionsMenu.EnableColumnMenu = False
        Me.GVPartType.OptionsMenu.EnableFooterMenu = False
        Me.GVPartType.OptionsMenu.EnableGroupPanelMenu = False
        Me.GVPartType.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GVPartType.OptionsView.ShowGroupPanel = False
        Me.GVPartType.OptionsView.ShowIndicator = False
        '
        'GridMachines
        '
        Me.GridMachines.EmbeddedNavigator.Name = ""
        Me.GridMachines.Location = New System.Drawing.Point(5, 21)
        Me.GridMachines.MainView = Me.GVMachines
        Me.GridMachines.Name = "GridMachines"
        Me.GridMachines.Size = New System.Drawing.Size(294, 165)
        Me.GridMachines.TabIndex = 1
        Me.GridMachines.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GVMachines})
        '
        'GVMachines
        '
        Me.GVMachines.GridControl = Me.GridMachines
        Me.GVMachines.Name = "GVMachines"
        Me.GVMachines.OptionsBehavior.Editable = False
        Me.GVMachines.OptionsCustomization.AllowColumnMoving = False
        Me.GVMachines.OptionsCustomization.AllowFilter = False
        Me.GVMachines.OptionsCustomization.AllowGroup = False
        Me.GVMachines.OptionsFilter.AllowColumnMRUFilterList = False
        Me.GVMachines.OptionsFilter.AllowFilterEditor = False
        Me.GVMachines.OptionsFilter.AllowMRUFilterList = False
        Me.GVMachines.OptionsMenu.EnableColumnMenu = False
        Me.GVMachines.OptionsMenu.EnableFooterMenu = False
        Me.GVMachines.OptionsMenu.EnableGroupPanelMenu = False
        Me.GVMachines.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GVMachines.OptionsView.ShowGroupPanel = False
        Me.GVMachines.OptionsView.ShowIndicator = False
        '
        'LabelControl9
        '
        Me.LabelControl9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(18, 211)
        Me.LabelControl9.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(88, 13)
        Me.LabelControl9.TabIndex = 17
        Me.LabelControl9.Text = "Low Parts Level"
        '
        'TxtALert
        '
        Me.TxtALert.EditValue = "0"
        Me.TxtALert.Location = New System.Drawing.Point(112, 207)
        Me.TxtALert.Name = "TxtALert"
        Me.TxtALert.Properties.Mask.EditMask = "n0"
        Me.TxtALert.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtALert.Size = New System.Drawing.Size(49, 20)
        Me.TxtALert.TabIndex = 16
        '
        'ChkUseAlert
        '
        Me.ChkUseAlert.Location = New System.Drawing.Point(21, 182)
        Me.ChkUseAlert.Name = "ChkUseAlert"
        Me.ChkUseAlert.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkUseAlert.Properties.Appearance.ForeColor = System.Drawing.Color.DarkBlue
        Me.ChkUseAlert.Properties.Appearance.Options.UseFont = True
        Me.ChkUseAlert.Properties.Appearance.Options.UseForeColor = True
        Me.ChkUseAlert.Properties.Appearance.Options.UseTextOptions = True
        Me.ChkUseAlert.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ChkUseAlert.Properties.Caption = "Use Low Parts Alert ?"
        Me.ChkUseAlert.Size = New System.Drawing.Size(143, 19)
        Me.ChkUseAlert.TabIndex = 15
        '
        'BtnAmendMac
        '
        Me.BtnAmendMac.Location = New System.Drawing.Point(3, 471)
        Me.BtnAmendMac.Name = "BtnAmendMac"
        Me.BtnAmendMac.Size = New System.Drawing.Size(698, 49)
        Me.BtnAmendMac.TabIndex = 29
        Me.BtnAmendMac.Text = "Save Changes To Current Machine"
        '
        'ChkIncludeCap
        '
        Me.ChkIncludeCap.Location = New System.Drawing.Point(16, 33)
        Me.ChkIncludeCap.Name = "ChkIncludeCap"
        Me.ChkIncludeCap.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkIncludeCap.Properties.Appearance.ForeColor = System.Drawing.Color.DarkBlue
        Me.ChkIncludeCap.Properties.Appearance.Options.UseFont = True
        Me.ChkIncludeCap.Properties.Appearance.Options.UseForeColor = True
        Me.ChkIncludeCap.Properties.Appearance.Options.UseTextOptions = True
        Me.ChkIncludeCap.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ChkIncludeCap.Properties.Caption = "Use in group capacity? "
        Me.ChkIncludeCap.Size = New System.Drawing.Size(150, 19)
        Me.ChkIncludeCap.TabIndex = 10
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.LabelControl13)
        Me.GroupControl4.Controls.Add(Me.txtMon)
        Me.GroupControl4.Controls.Add(Me.TxtSun)
        Me.GroupControl4.Controls.Add(Me.LabelControl14)
        Me.GroupControl4.Controls.Add(Me.TxtSat)
        Me.GroupControl4.Controls.Add(Me.LabelControl15)
        Me.GroupControl4.Controls.Add(Me.TxtFri)
        Me.GroupControl4.Controls.Add(Me.LabelControl11)
        Me.GroupControl4.Controls.Add(Me.txtThur)
        Me.GroupControl4.Controls.Add(Me.LabelControl12)
        Me.GroupControl4.Controls.Add(Me.txtWed)
        Me.GroupControl4.Controls.Add(Me.LabelControl10)
        Me.GroupControl4.Controls.Add(Me.TxtTue)
        Me.GroupControl4.Controls.Add(Me.LabelControl7)
        Me.GroupControl4.Location = New System.Drawing.Point(217, 23)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(157, 219)
        Me.GroupControl4.TabIndex = 30
        Me.GroupControl4.Text = "Default Daily Capacity (Parts)"
        '
        'LabelControl13
        '
        Me.LabelControl13.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(11, 195)
        Me.LabelControl13.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl13.TabIndex = 29
        Me.LabelControl13.Text = "Sunday"
        '
        'txtMon
        '
        Me.txtMon.EditValue = "0"
        Me.txtMon.Location = New System.Drawing.Point(97, 23)
        Me.txtMon.Name = "txtMon"
        Me.txtMon.Properties.Mask.EditMask = "n0"
        Me.txtMon.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtMon.Size = New System.Drawing.Size(49, 20)
        Me.txtMon.TabIndex = 17
        '
        'TxtSun
        '
        Me.TxtSun.EditValue = "0"
        Me.TxtSun.Location = New System.Drawing.Point(97, 192)
        Me.TxtSun.Name = "TxtSun"
        Me.TxtSun.Properties.Mask.EditMask = "n0"
        Me.TxtSun.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtSun.Size = New System.Drawing.Size(49, 20)
        Me.TxtSun.TabIndex = 23
        '
        'LabelControl14
        '
        Me.LabelControl14.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Location = New System.Drawing.Point(8, 167)
        Me.LabelControl14.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl14.TabIndex = 27
        Me.LabelControl14.Text = "Saturday"
        '
        'TxtSat
        '
        Me.TxtSat.EditValue = "0"
        Me.TxtSat.Location = New System.Drawing.Point(97, 164)
        Me.TxtSat.Name = "TxtSat"
        Me.TxtSat.Properties.Mask.EditMask = "n0"
        Me.TxtSat.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtSat.Size = New System.Drawing.Size(49, 20)
        Me.TxtSat.TabIndex = 22
        '
        'LabelControl15
        '
        Me.LabelControl15.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Location = New System.Drawing.Point(8, 139)
        Me.LabelControl15.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl15.TabIndex = 25
        Me.LabelControl15.Text = "Friday"
        '
        'TxtFri
        '
        Me.TxtFri.EditValue = "0"
        Me.TxtFri.Location = New System.Drawing.Point(97, 136)
        Me.TxtFri.Name = "TxtFri"
        Me.TxtFri.Properties.Mask.EditMask = "n0"
        Me.TxtFri.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtFri.Size = New System.Drawing.Size(49, 20)
        Me.TxtFri.TabIndex = 21
        '
        'LabelControl11
        '
        Me.LabelControl11.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(8, 110)
        Me.LabelControl11.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl11.TabIndex = 23
        Me.LabelControl11.Text = "Thursday"
        '
        'txtThur
        '
        Me.txtThur.EditValue = "0"
        Me.txtThur.Location = New System.Drawing.Point(97, 107)
        Me.txtThur.Name = "txtThur"
        Me.txtThur.Properties.Mask.EditMask = "n0"
        Me.txtThur.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtThur.Size = New System.Drawing.Size(49, 20)
        Me.txtThur.TabIndex = 20
        '
        'LabelControl12
        '
        Me.LabelControl12.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(8, 82)
        Me.LabelControl12.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl12.TabIndex = 21
        Me.LabelControl12.Text = "Wednesday"
        '
        'txtWed
        '
        Me.txtWed.EditValue = "0"
        Me.txtWed.Location = New System.Drawing.Point(97, 79)
        Me.txtWed.Name = "txtWed"
        Me.txtWed.Properties.Mask.EditMask = "n0"
        Me.txtWed.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtWed.Size = New System.Drawing.Size(49, 20)
        Me.txtWed.TabIndex = 19
        '
        'LabelControl10
        '
        Me.LabelControl10.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(8, 54)
        Me.LabelControl10.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl10.TabIndex = 19
        Me.LabelControl10.Text = "Tuesday"
        '
        'TxtTue
        '
        Me.TxtTue.EditValue = "0"
        Me.TxtTue.Location = New System.Drawing.Point(97, 51)
        Me.TxtTue.Name = "TxtTue"
        Me.TxtTue.Properties.Mask.EditMask = "n0"
        Me.TxtTue.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtTue.Size = New System.Drawing.Size(49, 20)
        Me.TxtTue.TabIndex = 18
        '
        'LabelControl7
        '
        Me.LabelControl7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(8, 26)
        Me.LabelControl7.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl7.TabIndex = 14
        Me.LabelControl7.Text = "Monday"
        '
        'LabelControl16
        '
        Me.LabelControl16.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Location = New System.Drawing.Point(18, 58)
        Me.LabelControl16.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(93, 13)
        Me.LabelControl16.TabIndex = 32
        Me.LabelControl16.Text = "Weekly capacity"
        '
        'TxtCapacity
        '
        Me.TxtCapacity.EditValue = "0"
        Me.TxtCapacity.Location = New System.Drawing.Point(117, 55)
        Me.TxtCapacity.Name = "TxtCapacity"
        Me.TxtCapacity.Properties.Mask.EditMask = "n0"
        Me.TxtCapacity.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtCapacity.Size = New System.Drawing.Size(47, 20)
        Me.TxtCapacity.TabIndex = 11
        '
        'TxtMachName
        '
        Me.TxtMachName.Location = New System.Drawing.Point(428, 552)
        Me.TxtMachName.Name = "TxtMachName"
        Me.TxtMachName.Size = New System.Drawing.Size(103, 20)
        Me.TxtMachName.TabIndex = 5
        Me.TxtMachName.Visible = False
        '
        'LabelControl6
        '
        Me.LabelControl6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(-10, 507)
        Me.LabelControl6.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl6.TabIndex = 13
        Me.LabelControl6.Text = "Machine Name"
        Me.LabelControl6.Visible = False
        '
        'DTSched
        '
        Me.DTSched.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.Month
        Me.DTSched.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DTSched.DragDropMode = DevExpress.XtraScheduler.DragDropMode.Manual
        Me.DTSched.Location = New System.Drawing.Point(232, 0)
        Me.DTSched.LookAndFeel.SkinName = "Money Twins"
        Me.DTSched.Name = "DTSched"
        Me.DTSched.OptionsBehavior.ShowRemindersForm = False
        Me.DTSched.OptionsCustomization.AllowAppointmentConflicts = DevExpress.XtraScheduler.AppointmentConflictsMode.Forbidden
        Me.DTSched.OptionsCustomization.AllowAppointmentCopy = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.DTSched.OptionsCustomization.AllowAppointmentCreate = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.DTSched.OptionsCustomization.AllowAppointmentDelete = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.DTSched.OptionsCustomization.AllowAppointmentDrag = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.DTSched.OptionsCustomization.AllowAppointmentDragBetweenResources = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.DTSched.OptionsCustomization.AllowAppointmentEdit = DevExpress.XtraScheduler.UsedAppointmentType.Custom
        Me.DTSched.OptionsCustomization.AllowAppointmentMultiSelect = False
        Me.DTSched.OptionsCustomization.AllowAppointmentResize = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.DTSched.OptionsCustomization.AllowDisplayAppointmentForm = DevExpress.XtraScheduler.AllowDisplayAppointmentForm.Never
        Me.DTSched.OptionsCustomization.AllowInplaceEditor = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.DTSched.Size = New System.Drawing.Size(557, 565)
        Me.DTSched.Start = New Date(2008, 1, 14, 0, 0, 0, 0)
        Me.DTSched.Storage = Me.DTSchedStore
        Me.DTSched.TabIndex = 14
        Me.DTSched.Text = "SchedulerControl1"
        Me.DTSched.Views.DayView.Enabled = False
        Me.DTSched.Views.DayView.TimeRulers.Add(DayViewTimeRuler1)
        Me.DTSched.Views.MonthView.CompressWeekend = False
        Me.DTSched.Views.MonthView.ShowWeekend = False
        Me.DTSched.Views.TimelineView.Enabled = False
        Me.DTSched.Views.WeekView.Enabled = False
        Me.DTSched.Views.WorkWeekView.Enabled = False
        Me.DTSched.Views.WorkWeekView.TimeRulers.Add(DayViewTimeRuler2)
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.GridDT)
        Me.GroupControl1.Controls.Add(Me.PanelControl1)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(232, 565)
        Me.GroupControl1.TabIndex = 15
        Me.GroupControl1.Text = "Machine Uptime/ Downtime "
        '
        'GridDT
        '
        Me.GridDT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDT.EmbeddedNavigator.Name = ""
        Me.GridDT.Location = New System.Drawing.Point(2, 273)
        Me.GridDT.MainView = Me.GVDownTime
        Me.GridDT.Name = "GridDT"
        Me.GridDT.Size = New System.Drawing.Size(228, 290)
        Me.GridDT.TabIndex = 13
        Me.GridDT.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GVDownTime})
        '
        'GVDownTime
        '
        Me.GVDownTime.GridControl = Me.GridDT
        Me.GVDownTime.Name = "GVDownTime"
        Me.GVDownTime.OptionsBehavior.Editable = False
        Me.GVDownTime.OptionsCustomization.AllowColumnMoving = False
        Me.GVDownTime.OptionsCustomization.AllowFilter = False
        Me.GVDownTime.OptionsCustomization.AllowGroup = False
        Me.GVDownTime.OptionsFilter.AllowColumnMRUFilterList = False
        Me.GVDownTime.OptionsFilter.AllowFilterEditor = False
        Me.GVDownTime.OptionsFilter.AllowMRUFilterList = False
        Me.GVDownTime.OptionsMenu.EnableColumnMenu = False
        Me.GVDownTime.OptionsMenu.EnableFooterMenu = False
        Me.GVDownTime.OptionsMenu.EnableGroupPanelMenu = False
        Me.GVDownTime.OptionsView.ShowGroupPanel = False
        Me.GVDownTime.OptionsView.ShowIndicator = False
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.chkSingleMachineDT)
        Me.PanelControl1.Controls.Add(Me.LabelControl5)
        Me.PanelControl1.Controls.Add(Me.BtnRemoveDT)
        Me.PanelControl1.Controls.Add(Me.DTDayStart)
        Me.PanelControl1.Controls.Add(Me.DTDayEnd)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.UpDowntimeCombo)
        Me.PanelControl1.Controls.Add(Me.BtnNewDT)
        Me.PanelControl1.Controls.Add(Me.LabelControl4)
        Me.PanelControl1.Controls.Add(Me.BtnEditDT)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.DTStartDate)
        Me.PanelControl1.Controls.Add(Me.TxtDTReason)
        Me.PanelControl1.Controls.Add(Me.DTEndDate)
        Me.PanelControl1.Controls.Add(Me.DTStartTime)
        Me.PanelControl1.Controls.Add(Me.DTEndTime)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(2, 20)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(228, 253)
        Me.PanelControl1.TabIndex = 19
        '
        'chkSingleMachineDT
        '
        Me.chkSingleMachineDT.Location = New System.Drawing.Point(28, 230)
        Me.chkSingleMachineDT.Name = "chkSingleMachineDT"
        Me.chkSingleMachineDT.Properties.Caption = "Only display current machine"
        Me.chkSingleMachineDT.Size = New System.Drawing.Size(175, 19)
        Me.chkSingleMachineDT.TabIndex = 12
        '
        'LabelControl5
        '
        Me.LabelControl5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(41, 74)
        Me.LabelControl5.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(133, 13)
        Me.LabelControl5.TabIndex = 18
        Me.LabelControl5.Text = "Working Day: Start/End"
        '
        'BtnRemoveDT
        '
        Me.BtnRemoveDT.Location = New System.Drawing.Point(28, 204)
        Me.BtnRemoveDT.Name = "BtnRemoveDT"
        Me.BtnRemoveDT.Size = New System.Drawing.Size(156, 23)
        Me.BtnRemoveDT.TabIndex = 11
        Me.BtnRemoveDT.Text = "Remove"
        '
        'DTDayStart
        '
        Me.DTDayStart.EditValue = New Date(2008, 1, 15, 9, 0, 0, 0)
        Me.DTDayStart.Location = New System.Drawing.Point(7, 93)
        Me.DTDayStart.Name = "DTDayStart"
        Me.DTDayStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.DTDayStart.Properties.Mask.EditMask = "t"
        Me.DTDayStart.Size = New System.Drawing.Size(96, 20)
        Me.DTDayStart.TabIndex = 5
        '
        'DTDayEnd
        '
        Me.DTDayEnd.EditValue = New Date(2008, 1, 15, 17, 0, 0, 0)
        Me.DTDayEnd.Location = New System.Drawing.Point(117, 93)
        Me.DTDayEnd.Name = "DTDayEnd"
        Me.DTDayEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.DTDayEnd.Properties.Mask.EditMask = "t"
        Me.DTDayEnd.Size = New System.Drawing.Size(96, 20)
        Me.DTDayEnd.TabIndex = 6
        '
        'LabelControl1
        '
        Me.LabelControl1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(14, 152)
        Me.LabelControl1.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl1.TabIndex = 15
        Me.LabelControl1.Text = "Type"
        '
        'UpDowntimeCombo
        '
        Me.UpDowntimeCombo.Location = New System.Drawing.Point(55, 151)
        Me.UpDowntimeCombo.Name = "UpDowntimeCombo"
        Me.UpDowntimeCombo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.UpDowntimeCombo.Size = New System.Drawing.Size(154, 20)
        Me.UpDowntimeCombo.TabIndex = 8
        '
        'BtnNewDT
        '
        Me.BtnNewDT.Location = New System.Drawing.Point(29, 177)
        Me.BtnNewDT.Name = "BtnNewDT"
        Me.BtnNewDT.Size = New System.Drawing.Size(75, 23)
        Me.BtnNewDT.TabIndex = 9
        Me.BtnNewDT.Text = "Add New"
        '
        'LabelControl4
        '
        Me.LabelControl4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(117, 3)
        Me.LabelControl4.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(87, 13)
        Me.LabelControl4.TabIndex = 13
        Me.LabelControl4.Text = "End: Date/Time"
        '
        'BtnEditDT
        '
        Me.BtnEditDT.Location = New System.Drawing.Point(110, 177)
        Me.BtnEditDT.Name = "BtnEditDT"
        Me.BtnEditDT.Size = New System.Drawing.Size(75, 23)
        Me.BtnEditDT.TabIndex = 10
        Me.BtnEditDT.Text = "Amend"
        '
        'LabelControl3
        '
        Me.LabelControl3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(7, 3)
        Me.LabelControl3.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(96, 13)
        Me.LabelControl3.TabIndex = 12
        Me.LabelControl3.Text = "Start: Date/Time"
        '
        'LabelControl2
        '
        Me.LabelControl2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(7, 128)
        Me.LabelControl2.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl2.TabIndex = 11
        Me.LabelControl2.Text = "Reason"
        '
        'DTStartDate
        '
        Me.DTStartDate.EditValue = Nothing
        Me.DTStartDate.Location = New System.Drawing.Point(7, 22)
        Me.DTStartDate.Name = "DTStartDate"
        Me.DTStartDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DTStartDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.DTStartDate.Size = New System.Drawing.Size(96, 20)
        Me.DTStartDate.TabIndex = 1
        '
        'TxtDTReason
        '
        Me.TxtDTReason.Location = New System.Drawing.Point(55, 125)
        Me.TxtDTReason.Name = "TxtDTReason"
        Me.TxtDTReason.Size = New System.Drawing.Size(154, 20)
        Me.TxtDTReason.TabIndex = 7
        '
        'DTEndDate
        '
        Me.DTEndDate.EditValue = Nothing
        Me.DTEndDate.Location = New System.Drawing.Point(117, 22)
        Me.DTEndDate.Name = "DTEndDate"
        Me.DTEndDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DTEndDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.DTEndDate.Size = New System.Drawing.Size(96, 20)
        Me.DTEndDate.TabIndex = 2
        '
        'DTStartTime
        '
        Me.DTStartTime.EditValue = New Date(2008, 1, 15, 0, 0, 0, 0)
        Me.DTStartTime.Location = New System.Drawing.Point(7, 48)
        Me.DTStartTime.Name = "DTStartTime"
        Me.DTStartTime.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.DTStartTime.Properties.Mask.EditMask = "t"
        Me.DTStartTime.Size = New System.Drawing.Size(96, 20)
        Me.DTStartTime.TabIndex = 3
        '
        'DTEndTime
        '
        Me.DTEndTime.EditValue = New Date(2008, 1, 15, 0, 0, 0, 0)
        Me.DTEndTime.Location = New System.Drawing.Point(117, 48)
        Me.DTEndTime.Name = "DTEndTime"
        Me.DTEndTime.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.DTEndTime.Properties.Mask.EditMask = "t"
        Me.DTEndTime.Size = New System.Drawing.Size(96, 20)
        Me.DTEndTime.TabIndex = 4
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(798, 596)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.GroupControl5)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl3)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage1.Controls.Add(Me.BtnAmendMac)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl6)
        Me.XtraTabPage1.Controls.Add(Me.TxtMachName)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(789, 565)
        Me.XtraTabPage1.Text = "Group and Machine Management"
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.TxtPPU)
        Me.GroupControl5.Controls.Add(Me.LabelControl19)
        Me.GroupControl5.Controls.Add(Me.LabelControl18)
        Me.GroupControl5.Controls.Add(Me.LabelControl17)
        Me.GroupControl5.Controls.Add(Me.LabelControl9)
        Me.GroupControl5.Controls.Add(Me.TxtALert)
        Me.GroupControl5.Controls.Add(Me.ChkWeekend)
        Me.GroupControl5.Controls.Add(Me.GroupControl4)
        Me.GroupControl5.Controls.Add(Me.ChkUseAlert)
        Me.GroupControl5.Controls.Add(Me.BtnCalculate)
        Me.GroupControl5.Controls.Add(Me.TxtCapacity)
        Me.GroupControl5.Controls.Add(Me.LabelControl16)
        Me.GroupControl5.Controls.Add(Me.ChkIncludeCap)
        Me.GroupControl5.Location = New System.Drawing.Point(318, 3)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(383, 249)
        Me.GroupControl5.TabIndex = 34
        Me.GroupControl5.Text = "Capacity and Alerts"
        '
        'TxtPPU
        '
        Me.TxtPPU.EditValue = "0"
        Me.TxtPPU.Enabled = False
        Me.TxtPPU.Location = New System.Drawing.Point(153, 81)
        Me.TxtPPU.Name = "TxtPPU"
        Me.TxtPPU.Properties.Mask.EditMask = "n0"
        Me.TxtPPU.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtPPU.Size = New System.Drawing.Size(44, 20)
        Me.TxtPPU.TabIndex = 12
        '
        'LabelControl19
        '
        Me.LabelControl19.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Location = New System.Drawing.Point(18, 84)
        Me.LabelControl19.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(129, 13)
        Me.LabelControl19.TabIndex = 38
        Me.LabelControl19.Text = "Average Parts Per Unit"
        '
        'LabelControl18
        '
        Me.LabelControl18.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Location = New System.Drawing.Point(167, 211)
        Me.LabelControl18.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl18.TabIndex = 37
        Me.LabelControl18.Text = "Parts"
        '
        'LabelControl17
        '
        Me.LabelControl17.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Location = New System.Drawing.Point(167, 58)
        Me.LabelControl17.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl17.TabIndex = 36
        Me.LabelControl17.Text = "Units"
        '
        'ChkWeekend
        '
        Me.ChkWeekend.Location = New System.Drawing.Point(16, 108)
        Me.ChkWeekend.Name = "ChkWeekend"
        Me.ChkWeekend.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ChkWeekend.Properties.Appearance.ForeColor = System.Drawing.Color.DarkBlue
        Me.ChkWeekend.Properties.Appearance.Options.UseFont = True
        Me.ChkWeekend.Properties.Appearance.Options.UseForeColor = True
        Me.ChkWeekend.Properties.Caption = "Include weekends?"
        Me.ChkWeekend.Size = New System.Drawing.Size(136, 19)
        Me.ChkWeekend.TabIndex = 13
        '
        'BtnCalculate
        '
        Me.BtnCalculate.Location = New System.Drawing.Point(32, 133)
        Me.BtnCalculate.Name = "BtnCalculate"
        Me.BtnCalculate.Size = New System.Drawing.Size(146, 22)
        Me.BtnCalculate.TabIndex = 14
        Me.BtnCalculate.Text = "Calculate daily capacity"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.DTSched)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(789, 565)
        Me.XtraTabPage2.Text = "Downtime Management"
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.CapSched)
        Me.XtraTabPage3.Controls.Add(Me.PanelControl2)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(789, 565)
        Me.XtraTabPage3.Text = "Capacity"
        '
        'CapSched
        '
        Me.CapSched.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CapSched.Location = New System.Drawing.Point(226, 0)
        Me.CapSched.Name = "CapSched"
        Me.CapSched.OptionsCustomization.AllowAppointmentCopy = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.CapSched.OptionsCustomization.AllowAppointmentCreate = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.CapSched.OptionsCustomization.AllowAppointmentDelete = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.CapSched.OptionsCustomization.AllowAppointmentDrag = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.CapSched.OptionsCustomization.AllowAppointmentDragBetweenResources = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.CapSched.OptionsCustomization.AllowAppointmentEdit = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.CapSched.OptionsCustomization.AllowAppointmentMultiSelect = False
        Me.CapSched.OptionsCustomization.AllowDisplayAppointmentForm = DevExpress.XtraScheduler.AllowDisplayAppointmentForm.Always
        Me.CapSched.OptionsCustomization.AllowInplaceEditor = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.CapSched.Size = New System.Drawing.Size(563, 565)
        Me.CapSched.Start = New Date(2008, 7, 28, 0, 0, 0, 0)
        Me.CapSched.Storage = Me.CapSchedStore
        Me.CapSched.TabIndex = 8
        Me.CapSched.Text = "SchedulerControl1"
        Me.CapSched.Views.DayView.TimeRulers.Add(MonthViewTimeRuler1)
        Me.CapSched.Views.TimelineView.Enabled = False
        Me.CapSched.Views.WorkWeekView.TimeRulers.Add(DayViewTimeRuler3)
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.SimpleButton3)
        Me.PanelControl2.Controls.Add(Me.SimpleButton2)
        Me.PanelControl2.Controls.Add(Me.LabelControl22)
        Me.PanelControl2.Controls.Add(Me.ShcedStart)
        Me.PanelControl2.Controls.Add(Me.ChkShowAllMach)
        Me.PanelControl2.Controls.Add(Me.LabelControl21)
        Me.PanelControl2.Controls.Add(Me.LabelControl20)
        Me.PanelControl2.Controls.Add(Me.TxtDayCapacity)
        Me.PanelControl2.Controls.Add(Me.SimpleButton1)
        Me.PanelControl2.Controls.Add(Me.datenavtest)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(226, 565)
        Me.PanelControl2.TabIndex = 9
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Location = New System.Drawing.Point(19, 74)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(189, 27)
        Me.SimpleButton3.TabIndex = 3
        Me.SimpleButton3.Text = "Show Capacity"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(19, 355)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(187, 27)
        Me.SimpleButton2.TabIndex = 7
        Me.SimpleButton2.Text = "Remove Capacity"
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(25, 27)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl22.TabIndex = 11
        Me.LabelControl22.Text = "Start Date"
        '
        'ShcedStart
        '
        Me.ShcedStart.EditValue = Nothing
        Me.ShcedStart.Location = New System.Drawing.Point(80, 23)
        Me.ShcedStart.Name = "ShcedStart"
        Me.ShcedStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ShcedStart.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.ShcedStart.Size = New System.Drawing.Size(128, 20)
        Me.ShcedStart.TabIndex = 1
        '
        'ChkShowAllMach
        '
        Me.ChkShowAllMach.Location = New System.Drawing.Point(51, 49)
        Me.ChkShowAllMach.Name = "ChkShowAllMach"
        Me.ChkShowAllMach.Properties.Caption = "Show All Machines"
        Me.ChkShowAllMach.Size = New System.Drawing.Size(135, 19)
        Me.ChkShowAllMach.TabIndex = 2
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(154, 300)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl21.TabIndex = 8
        Me.LabelControl21.Text = "Units"
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(45, 300)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl20.TabIndex = 7
        Me.LabelControl20.Text = "Capacity"
        '
        'TxtDayCapacity
        '
        Me.TxtDayCapacity.EditValue = "0"
        Me.TxtDayCapacity.Location = New System.Drawing.Point(92, 296)
        Me.TxtDayCapacity.Name = "TxtDayCapacity"
        Me.TxtDayCapacity.Size = New System.Drawing.Size(55, 20)
        Me.TxtDayCapacity.TabIndex = 5
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(19, 322)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(189, 27)
        Me.SimpleButton1.TabIndex = 6
        Me.SimpleButton1.Text = "Save / Amend Capacity"
        '
        'datenavtest
        '
        Me.datenavtest.Location = New System.Drawing.Point(19, 125)
        Me.datenavtest.Name = "datenavtest"
        Me.datenavtest.SchedulerControl = Me.CapSched
        Me.datenavtest.Size = New System.Drawing.Size(189, 168)
        Me.datenavtest.TabIndex = 4
        Me.datenavtest.View = DevExpress.XtraEditors.Controls.DateEditCalendarViewType.MonthInfo
        '
        'BtnGroupSave
        '
        Me.BtnGroupSave.Location = New System.Drawing.Point(268, 154)
        Me.BtnGroupSave.Name = "BtnGroupSave"
        Me.BtnGroupSave.Size = New System.Drawing.Size(95, 21)
        Me.BtnGroupSave.TabIndex = 31
        Me.BtnGroupSave.Text = "Save"
        '
        'BtnCancelGroup
        '
        Me.BtnCancelGroup.Location = New System.Drawing.Point(268, 180)
        Me.BtnCancelGroup.Name = "BtnCancelGroup"
        Me.BtnCancelGroup.Size = New System.Drawing.Size(95, 21)
        Me.BtnCancelGroup.TabIndex = 32
        Me.BtnCancelGroup.Text = "Cancel"
        '
        'frmMachineManagement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(798, 596)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmMachineManagement"
        Me.Text = "frm"
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.cbDispType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbROUTINGCHOICE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkDefaultGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GVGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GridProdType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GVProdType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridPartType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GVPartType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridMachines, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GVMachines, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtALert.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkUseAlert.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkIncludeCap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.txtMon.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtSun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtSat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtFri.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtThur.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCapacity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtMachName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTSched, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTSchedStore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GridDT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GVDownTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.chkSingleMachineDT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTDayStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTDayEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDowntimeCombo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTStartDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTStartDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDTReason.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTEndDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTEndDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTStartTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTEndTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.TxtPPU.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkWeekend.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.CapSched, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CapSchedStore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.ShcedStart.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShcedStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkShowAllMach.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDayCapacity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.datenavtest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
