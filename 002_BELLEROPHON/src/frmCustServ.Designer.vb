Partial Class frmCustServ
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustServ))
        Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.repositorySubItem = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup8 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonControl = New DevExpress.XtraBars.Ribbon.RibbonControl
        Me.ImageCollection2 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.barbuttonRemove = New DevExpress.XtraBars.BarButtonItem
        Me.barbttnNew = New DevExpress.XtraBars.BarButtonItem
        Me.barbttnUpdate = New DevExpress.XtraBars.BarButtonItem
        Me.listDepartments = New DevExpress.XtraBars.BarListItem
        Me.dateEdit = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.comboboxRibbonGivenTo = New DevExpress.XtraBars.BarEditItem
        Me.repositoryGivenTo = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.comboBoxRibbonStatus = New DevExpress.XtraBars.BarEditItem
        Me.repositoryStatus = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.comboBoxRibbonPriority = New DevExpress.XtraBars.BarEditItem
        Me.repositoryPriority = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.bttnFilterJobs = New DevExpress.XtraBars.BarButtonItem
        Me.bttnClearFilters = New DevExpress.XtraBars.BarButtonItem
        Me.txtFindJobNo = New DevExpress.XtraBars.BarEditItem
        Me.repoJobFind = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.dateEditFrom = New DevExpress.XtraBars.BarEditItem
        Me.dateEditTo = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemDateEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.dateFromNotNull = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemDateEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.dateToNotNull = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemDateEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.bttnAddMonthFrom = New DevExpress.XtraBars.BarButtonItem
        Me.bttnAddMonthTo = New DevExpress.XtraBars.BarButtonItem
        Me.bttnThisMonth = New DevExpress.XtraBars.BarButtonItem
        Me.bttnThisYear = New DevExpress.XtraBars.BarButtonItem
        Me.bttnLastYear = New DevExpress.XtraBars.BarButtonItem
        Me.bttnDeptTot = New DevExpress.XtraBars.BarButtonItem
        Me.blnbttnGiven = New DevExpress.XtraBars.BarButtonItem
        Me.blnbttnPriority = New DevExpress.XtraBars.BarButtonItem
        Me.blnbttnStatus = New DevExpress.XtraBars.BarButtonItem
        Me.comboboxLinkPriority = New DevExpress.XtraBars.BarEditItem
        Me.repositoryLinkPriority = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.txtVeryLow = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.txtLow = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.txtMedium = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.txtHigh = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.txtVeryHigh = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemTextEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.txtUrgent = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemTextEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.txtDeptTarget = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemTextEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.comboBoxRibbonStaff = New DevExpress.XtraBars.BarEditItem
        Me.repositoryReqStaff = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.comboBoxRibbonCust = New DevExpress.XtraBars.BarEditItem
        Me.repositoryReqCust = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.bttnExport = New DevExpress.XtraBars.BarButtonItem
        Me.bttnInfoSearch = New DevExpress.XtraBars.BarEditItem
        Me.repoInfoSearch = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.bttnFindSimilar = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonGroup1 = New DevExpress.XtraBars.BarButtonGroup
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
        Me.BtnJobs = New DevExpress.XtraBars.BarButtonItem
        Me.BtnFilter = New DevExpress.XtraBars.BarButtonItem
        Me.BtnDept = New DevExpress.XtraBars.BarButtonItem
        Me.ChkShowCancelled = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.legacysearch = New DevExpress.XtraBars.BarEditItem
        Me.repolegacysearch = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.comboboxTypeItem = New DevExpress.XtraBars.BarEditItem
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.listChangeView = New DevExpress.XtraBars.BarListItem
        Me.listViewChart = New DevExpress.XtraBars.BarListItem
        Me.chk3D = New DevExpress.XtraBars.BarCheckItem
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem
        Me.dtFromMonth = New DevExpress.XtraBars.BarEditItem
        Me.repFordtFromMonth = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.dtToMonth = New DevExpress.XtraBars.BarEditItem
        Me.repFordtToMonth = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.dtYearFrom = New DevExpress.XtraBars.BarEditItem
        Me.repFordtYearFrom = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.dtYearTo = New DevExpress.XtraBars.BarEditItem
        Me.repFordtYearTo = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem
        Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem
        Me.ribRadGroupDates = New DevExpress.XtraBars.BarEditItem
        Me.RepForRibRadGroupDates = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
        Me.rpageEdit = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.rpgEditJob = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rpgMaint = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rpageView = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.rpgManageView = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rpgSchedView = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rpgDept = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rpageFilter = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.rpgFilter = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rpageSearch = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.rpgSearchJobs = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RepositoryItemMRUEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMRUEdit
        Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.RepositoryItemGridLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RepositoryItemGridLookUpEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.RepositoryItemGridLookUpEdit2View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RepositoryItemFontEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
        Me.RepositoryItemFontEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
        Me.RepositoryItemFontEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
        Me.RepositoryItemPopupContainerEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
        Me.RepositoryItemPopupContainerEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
        Me.RepositoryItemRadioGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
        Me.RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepositoryItemTextEdit8 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemDateEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.RepositoryItemDateEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.RepositoryItemCheckEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepositoryItemTimeEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit
        Me.RepositoryItemDateEdit8 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.repForDtFrom = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
        Me.repForDtTo = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
        Me.RepositoryItemSpinEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
        Me.tbMain = New DevExpress.XtraTab.XtraTabControl
        Me.tpSummary = New DevExpress.XtraTab.XtraTabPage
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl10 = New DevExpress.XtraEditors.PanelControl
        Me.GaugeControl9 = New DevExpress.XtraGauges.Win.GaugeControl
        Me.gaugeActioned = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge
        Me.DigitalBackgroundLayerComponent8 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl9 = New DevExpress.XtraEditors.PanelControl
        Me.GaugeControl8 = New DevExpress.XtraGauges.Win.GaugeControl
        Me.gaugeMonitored = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge
        Me.DigitalBackgroundLayerComponent7 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
        Me.radioSummary = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl
        Me.GaugeControl7 = New DevExpress.XtraGauges.Win.GaugeControl
        Me.gaugeCancelled = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge
        Me.DigitalBackgroundLayerComponent6 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl
        Me.GaugeControl6 = New DevExpress.XtraGauges.Win.GaugeControl
        Me.gaugeOnTime = New DevExpress.XtraGauges.Win.Gauges.Circular.CircularGauge
        Me.ArcScaleBackgroundLayerComponent1 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent
        Me.ArcScaleComponent1 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent
        Me.ArcScaleEffectLayerComponent1 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleEffectLayerComponent
        Me.ArcScaleNeedleComponent1 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent
        Me.ArcScaleSpindleCapComponent1 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleSpindleCapComponent
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl
        Me.GaugeControl5 = New DevExpress.XtraGauges.Win.GaugeControl
        Me.gaugeUsersLoggedIn = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge
        Me.DigitalBackgroundLayerComponent5 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.GaugeControl4 = New DevExpress.XtraGauges.Win.GaugeControl
        Me.gaugeUsers = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge
        Me.DigitalBackgroundLayerComponent4 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.GaugeControl3 = New DevExpress.XtraGauges.Win.GaugeControl
        Me.gaugeComplete = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge
        Me.DigitalBackgroundLayerComponent3 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.GaugeControl2 = New DevExpress.XtraGauges.Win.GaugeControl
        Me.gaugeOpen = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge
        Me.DigitalBackgroundLayerComponent2 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.GaugeControl1 = New DevExpress.XtraGauges.Win.GaugeControl
        Me.gaugeOverdue = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearGauge
        Me.LinearScaleBackgroundLayerComponent1 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleBackgroundLayerComponent
        Me.LinearScaleComponent1 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleComponent
        Me.LinearScaleLevelComponent1 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleLevelComponent
        Me.LinearScaleComponent2 = New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleComponent
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.gaugeControlSummary = New DevExpress.XtraGauges.Win.GaugeControl
        Me.gaugeTotal = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge
        Me.DigitalBackgroundLayerComponent1 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
        Me.tpJobs = New DevExpress.XtraTab.XtraTabPage
        Me.tpSched = New DevExpress.XtraTab.XtraTabPage
        Me.tpManage = New DevExpress.XtraTab.XtraTabPage
        Me.tpMaint = New DevExpress.XtraTab.XtraTabPage
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.rtf1 = New System.Windows.Forms.RichTextBox
        Me.imagesSmall = New DevExpress.Utils.ImageCollection(Me.components)
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem
        Me.BarEditItem2 = New DevExpress.XtraBars.BarEditItem
        Me.BarEditItem3 = New DevExpress.XtraBars.BarEditItem
        Me.BarEditItem4 = New DevExpress.XtraBars.BarEditItem
        Me.BarEditItem5 = New DevExpress.XtraBars.BarEditItem
        Me.managementDepartmentGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup11 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPage3 = New DevExpress.XtraBars.Ribbon.RibbonPage
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositorySubItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositoryGivenTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositoryStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositoryPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repoJobFind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit3.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit4.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit5.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositoryLinkPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositoryReqStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositoryReqCust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repoInfoSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repolegacysearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repFordtFromMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repFordtToMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repFordtYearFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repFordtYearTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepForRibRadGroupDates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMRUEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit2View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemFontEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemFontEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemFontEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPopupContainerEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit6.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit7.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit8.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForDtFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForDtTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbMain.SuspendLayout()
        Me.tpSummary.SuspendLayout()
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl10.SuspendLayout()
        CType(Me.gaugeActioned, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalBackgroundLayerComponent8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl9.SuspendLayout()
        CType(Me.gaugeMonitored, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalBackgroundLayerComponent7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radioSummary.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl8.SuspendLayout()
        CType(Me.gaugeCancelled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalBackgroundLayerComponent6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        CType(Me.gaugeOnTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleBackgroundLayerComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleEffectLayerComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleNeedleComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleSpindleCapComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.gaugeUsersLoggedIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalBackgroundLayerComponent5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.gaugeUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalBackgroundLayerComponent4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.gaugeComplete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalBackgroundLayerComponent3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.gaugeOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalBackgroundLayerComponent2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.gaugeOverdue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinearScaleBackgroundLayerComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinearScaleComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinearScaleLevelComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinearScaleComponent2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.gaugeTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalBackgroundLayerComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imagesSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RepositoryItemDateEdit2
        '
        Me.RepositoryItemDateEdit2.AutoHeight = False
        Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
        Me.RepositoryItemDateEdit2.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'repositorySubItem
        '
        Me.repositorySubItem.AutoHeight = False
        Me.repositorySubItem.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repositorySubItem.Name = "repositorySubItem"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "Filter"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.Text = "Filter"
        '
        'RibbonPageGroup8
        '
        Me.RibbonPageGroup8.Name = "RibbonPageGroup8"
        Me.RibbonPageGroup8.Text = "Filter"
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        Me.RibbonPageGroup4.Text = "Filter"
        '
        'RibbonControl
        '
        Me.RibbonControl.ApplicationIcon = CType(resources.GetObject("RibbonControl.ApplicationIcon"), System.Drawing.Bitmap)
        Me.RibbonControl.Images = Me.ImageCollection2
        Me.RibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.barbuttonRemove, Me.barbttnNew, Me.barbttnUpdate, Me.listDepartments, Me.dateEdit, Me.comboboxRibbonGivenTo, Me.comboBoxRibbonStatus, Me.comboBoxRibbonPriority, Me.bttnFilterJobs, Me.bttnClearFilters, Me.txtFindJobNo, Me.dateEditFrom, Me.dateEditTo, Me.dateFromNotNull, Me.dateToNotNull, Me.bttnAddMonthFrom, Me.bttnAddMonthTo, Me.bttnThisMonth, Me.bttnThisYear, Me.bttnLastYear, Me.bttnDeptTot, Me.blnbttnGiven, Me.blnbttnPriority, Me.blnbttnStatus, Me.comboboxLinkPriority, Me.txtVeryLow, Me.txtLow, Me.txtMedium, Me.txtHigh, Me.txtVeryHigh, Me.txtUrgent, Me.txtDeptTarget, Me.comboBoxRibbonStaff, Me.comboBoxRibbonCust, Me.bttnExport, Me.bttnInfoSearch, Me.bttnFindSimilar, Me.BarButtonGroup1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BtnJobs, Me.BtnFilter, Me.BtnDept, Me.ChkShowCancelled, Me.legacysearch, Me.comboboxTypeItem, Me.BarButtonItem1, Me.listChangeView, Me.listViewChart, Me.chk3D, Me.BarStaticItem1, Me.dtFromMonth, Me.dtToMonth, Me.dtYearFrom, Me.dtYearTo, Me.BarStaticItem2, Me.BarStaticItem3, Me.ribRadGroupDates})
        Me.RibbonControl.ItemsVertAlign = DevExpress.Utils.VertAlignment.Top
        Me.RibbonControl.LargeImages = Me.ImageCollection2
        Me.RibbonControl.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl.MaxItemId = 125
        Me.RibbonControl.Name = "RibbonControl"
        Me.RibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.rpageEdit, Me.rpageView, Me.rpageFilter, Me.rpageSearch})
        Me.RibbonControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repositoryLinkPriority, Me.RepositoryItemTextEdit1, Me.RepositoryItemTextEdit2, Me.RepositoryItemTextEdit3, Me.RepositoryItemTextEdit4, Me.RepositoryItemTextEdit5, Me.RepositoryItemTextEdit6, Me.RepositoryItemTextEdit7, Me.RepositoryItemMRUEdit1, Me.RepositoryItemLookUpEdit1, Me.RepositoryItemGridLookUpEdit1, Me.RepositoryItemGridLookUpEdit2, Me.repositoryReqStaff, Me.RepositoryItemFontEdit1, Me.RepositoryItemFontEdit2, Me.RepositoryItemFontEdit3, Me.repositoryReqCust, Me.repoInfoSearch, Me.RepositoryItemPopupContainerEdit1, Me.RepositoryItemPopupContainerEdit2, Me.RepositoryItemRadioGroup1, Me.RepositoryItemCheckEdit1, Me.RepositoryItemCheckEdit2, Me.repolegacysearch, Me.RepositoryItemTextEdit8, Me.RepositoryItemComboBox1, Me.repositorySubItem, Me.RepositoryItemDateEdit6, Me.RepositoryItemDateEdit7, Me.RepositoryItemCheckEdit3, Me.RepositoryItemTimeEdit1, Me.RepositoryItemDateEdit8, Me.repForDtFrom, Me.repForDtTo, Me.repFordtFromMonth, Me.repFordtToMonth, Me.repFordtYearFrom, Me.repFordtYearTo, Me.RepositoryItemSpinEdit1, Me.RepForRibRadGroupDates})
        Me.RibbonControl.SelectedPage = Me.rpageSearch
        Me.RibbonControl.ShowToolbarCustomizeItem = False
        Me.RibbonControl.Size = New System.Drawing.Size(850, 115)
        Me.RibbonControl.Toolbar.ShowCustomizeItem = False
        Me.RibbonControl.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Hidden
        '
        'ImageCollection2
        '
        Me.ImageCollection2.ImageSize = New System.Drawing.Size(48, 48)
        Me.ImageCollection2.ImageStream = CType(resources.GetObject("ImageCollection2.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'barbuttonRemove
        '
        Me.barbuttonRemove.ActAsDropDown = True
        Me.barbuttonRemove.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.barbuttonRemove.Caption = "Remove Type"
        Me.barbuttonRemove.Id = 0
        Me.barbuttonRemove.ImageIndex = 4
        Me.barbuttonRemove.LargeImageIndex = 4
        Me.barbuttonRemove.LargeWidth = 60
        Me.barbuttonRemove.Name = "barbuttonRemove"
        Me.barbuttonRemove.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'barbttnNew
        '
        Me.barbttnNew.Caption = "New"
        Me.barbttnNew.Id = 2
        Me.barbttnNew.LargeImageIndex = 0
        Me.barbttnNew.LargeWidth = 40
        Me.barbttnNew.Name = "barbttnNew"
        Me.barbttnNew.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'barbttnUpdate
        '
        Me.barbttnUpdate.Caption = "Update"
        Me.barbttnUpdate.Id = 3
        Me.barbttnUpdate.LargeImageIndex = 3
        Me.barbttnUpdate.LargeWidth = 40
        Me.barbttnUpdate.Name = "barbttnUpdate"
        Me.barbttnUpdate.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'listDepartments
        '
        Me.listDepartments.Caption = "Select Department"
        Me.listDepartments.Id = 13
        Me.listDepartments.LargeImageIndex = 14
        Me.listDepartments.Name = "listDepartments"
        Me.listDepartments.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'dateEdit
        '
        Me.dateEdit.Caption = "Go To Date"
        Me.dateEdit.Edit = Me.RepositoryItemDateEdit1
        Me.dateEdit.Id = 14
        Me.dateEdit.Name = "dateEdit"
        Me.dateEdit.Width = 85
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'comboboxRibbonGivenTo
        '
        Me.comboboxRibbonGivenTo.Edit = Me.repositoryGivenTo
        Me.comboboxRibbonGivenTo.Id = 18
        Me.comboboxRibbonGivenTo.Name = "comboboxRibbonGivenTo"
        Me.comboboxRibbonGivenTo.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        Me.comboboxRibbonGivenTo.Width = 100
        '
        'repositoryGivenTo
        '
        Me.repositoryGivenTo.AutoHeight = False
        Me.repositoryGivenTo.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repositoryGivenTo.Name = "repositoryGivenTo"
        '
        'comboBoxRibbonStatus
        '
        Me.comboBoxRibbonStatus.Edit = Me.repositoryStatus
        Me.comboBoxRibbonStatus.Id = 19
        Me.comboBoxRibbonStatus.Name = "comboBoxRibbonStatus"
        Me.comboBoxRibbonStatus.Width = 100
        '
        'repositoryStatus
        '
        Me.repositoryStatus.AutoHeight = False
        Me.repositoryStatus.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repositoryStatus.Name = "repositoryStatus"
        '
        'comboBoxRibbonPriority
        '
        Me.comboBoxRibbonPriority.Edit = Me.repositoryPriority
        Me.comboBoxRibbonPriority.Id = 20
        Me.comboBoxRibbonPriority.Name = "comboBoxRibbonPriority"
        Me.comboBoxRibbonPriority.Width = 100
        '
        'repositoryPriority
        '
        Me.repositoryPriority.AutoHeight = False
        Me.repositoryPriority.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repositoryPriority.Name = "repositoryPriority"
        '
        'bttnFilterJobs
        '
        Me.bttnFilterJobs.Caption = "Filter Jobs"
        Me.bttnFilterJobs.Id = 21
        Me.bttnFilterJobs.ImageIndex = 17
        Me.bttnFilterJobs.Name = "bttnFilterJobs"
        '
        'bttnClearFilters
        '
        Me.bttnClearFilters.Caption = "Reset Filters"
        Me.bttnClearFilters.Id = 22
        Me.bttnClearFilters.ImageIndex = 11
        Me.bttnClearFilters.Name = "bttnClearFilters"
        '
        'txtFindJobNo
        '
        Me.txtFindJobNo.Caption = "Find Job No"
        Me.txtFindJobNo.Edit = Me.repoJobFind
        Me.txtFindJobNo.Id = 25
        Me.txtFindJobNo.Name = "txtFindJobNo"
        '
        'repoJobFind
        '
        Me.repoJobFind.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.repoJobFind.AutoHeight = False
        Me.repoJobFind.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.repoJobFind.Name = "repoJobFind"
        '
        'dateEditFrom
        '
        Me.dateEditFrom.Caption = "Date From"
        Me.dateEditFrom.Edit = Me.RepositoryItemDateEdit2
        Me.dateEditFrom.Id = 28
        Me.dateEditFrom.Name = "dateEditFrom"
        Me.dateEditFrom.Width = 250
        '
        'dateEditTo
        '
        Me.dateEditTo.Caption = "Date To    "
        Me.dateEditTo.Edit = Me.RepositoryItemDateEdit3
        Me.dateEditTo.Id = 29
        Me.dateEditTo.Name = "dateEditTo"
        Me.dateEditTo.Width = 250
        '
        'RepositoryItemDateEdit3
        '
        Me.RepositoryItemDateEdit3.AutoHeight = False
        Me.RepositoryItemDateEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit3.Name = "RepositoryItemDateEdit3"
        Me.RepositoryItemDateEdit3.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'dateFromNotNull
        '
        Me.dateFromNotNull.Caption = "Date From"
        Me.dateFromNotNull.Edit = Me.RepositoryItemDateEdit4
        Me.dateFromNotNull.Id = 30
        Me.dateFromNotNull.Name = "dateFromNotNull"
        Me.dateFromNotNull.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        Me.dateFromNotNull.Width = 85
        '
        'RepositoryItemDateEdit4
        '
        Me.RepositoryItemDateEdit4.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.RepositoryItemDateEdit4.AutoHeight = False
        Me.RepositoryItemDateEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit4.DisplayFormat.FormatString = "MMM / y"
        Me.RepositoryItemDateEdit4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.RepositoryItemDateEdit4.EditFormat.FormatString = "MMM / y"
        Me.RepositoryItemDateEdit4.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.RepositoryItemDateEdit4.Mask.EditMask = "MMM / y"
        Me.RepositoryItemDateEdit4.Name = "RepositoryItemDateEdit4"
        Me.RepositoryItemDateEdit4.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'dateToNotNull
        '
        Me.dateToNotNull.Caption = "Date To    "
        Me.dateToNotNull.Edit = Me.RepositoryItemDateEdit5
        Me.dateToNotNull.Id = 31
        Me.dateToNotNull.Name = "dateToNotNull"
        Me.dateToNotNull.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        Me.dateToNotNull.Width = 85
        '
        'RepositoryItemDateEdit5
        '
        Me.RepositoryItemDateEdit5.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.RepositoryItemDateEdit5.AutoHeight = False
        Me.RepositoryItemDateEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit5.DisplayFormat.FormatString = "MMM"
        Me.RepositoryItemDateEdit5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.RepositoryItemDateEdit5.EditFormat.FormatString = "MMM"
        Me.RepositoryItemDateEdit5.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.RepositoryItemDateEdit5.Mask.EditMask = "MMM"
        Me.RepositoryItemDateEdit5.Name = "RepositoryItemDateEdit5"
        Me.RepositoryItemDateEdit5.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'bttnAddMonthFrom
        '
        Me.bttnAddMonthFrom.Caption = "Forward 1 Month"
        Me.bttnAddMonthFrom.Id = 32
        Me.bttnAddMonthFrom.ImageIndex = 7
        Me.bttnAddMonthFrom.Name = "bttnAddMonthFrom"
        Me.bttnAddMonthFrom.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'bttnAddMonthTo
        '
        Me.bttnAddMonthTo.Caption = "Back 1 Month"
        Me.bttnAddMonthTo.Id = 33
        Me.bttnAddMonthTo.ImageIndex = 8
        Me.bttnAddMonthTo.Name = "bttnAddMonthTo"
        Me.bttnAddMonthTo.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'bttnThisMonth
        '
        Me.bttnThisMonth.Caption = "This Month"
        Me.bttnThisMonth.Id = 36
        Me.bttnThisMonth.ImageIndex = 9
        Me.bttnThisMonth.Name = "bttnThisMonth"
        Me.bttnThisMonth.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'bttnThisYear
        '
        Me.bttnThisYear.Caption = "This Year"
        Me.bttnThisYear.Id = 37
        Me.bttnThisYear.ImageIndex = 13
        Me.bttnThisYear.Name = "bttnThisYear"
        '
        'bttnLastYear
        '
        Me.bttnLastYear.Caption = "Last Year"
        Me.bttnLastYear.Id = 38
        Me.bttnLastYear.ImageIndex = 14
        Me.bttnLastYear.Name = "bttnLastYear"
        '
        'bttnDeptTot
        '
        Me.bttnDeptTot.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.bttnDeptTot.Caption = "Show Department Totals"
        Me.bttnDeptTot.Id = 39
        Me.bttnDeptTot.Name = "bttnDeptTot"
        Me.bttnDeptTot.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'blnbttnGiven
        '
        Me.blnbttnGiven.Caption = "Given To"
        Me.blnbttnGiven.Id = 42
        Me.blnbttnGiven.Name = "blnbttnGiven"
        '
        'blnbttnPriority
        '
        Me.blnbttnPriority.Caption = "SLA"
        Me.blnbttnPriority.Id = 43
        Me.blnbttnPriority.Name = "blnbttnPriority"
        '
        'blnbttnStatus
        '
        Me.blnbttnStatus.Caption = "Status"
        Me.blnbttnStatus.Id = 44
        Me.blnbttnStatus.Name = "blnbttnStatus"
        '
        'comboboxLinkPriority
        '
        Me.comboboxLinkPriority.Caption = "Link Priority With"
        Me.comboboxLinkPriority.Edit = Me.repositoryLinkPriority
        Me.comboboxLinkPriority.Id = 45
        Me.comboboxLinkPriority.Name = "comboboxLinkPriority"
        Me.comboboxLinkPriority.Width = 140
        '
        'repositoryLinkPriority
        '
        Me.repositoryLinkPriority.AutoHeight = False
        Me.repositoryLinkPriority.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repositoryLinkPriority.Name = "repositoryLinkPriority"
        '
        'txtVeryLow
        '
        Me.txtVeryLow.Caption = "Very Low"
        Me.txtVeryLow.Edit = Me.RepositoryItemTextEdit1
        Me.txtVeryLow.Id = 46
        Me.txtVeryLow.Name = "txtVeryLow"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit1.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'txtLow
        '
        Me.txtLow.Caption = "Low        "
        Me.txtLow.Edit = Me.RepositoryItemTextEdit2
        Me.txtLow.Id = 47
        Me.txtLow.Name = "txtLow"
        Me.txtLow.Width = 51
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'txtMedium
        '
        Me.txtMedium.Caption = "Medium   "
        Me.txtMedium.Edit = Me.RepositoryItemTextEdit3
        Me.txtMedium.Id = 48
        Me.txtMedium.Name = "txtMedium"
        Me.txtMedium.Width = 49
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'txtHigh
        '
        Me.txtHigh.Caption = "High        "
        Me.txtHigh.Edit = Me.RepositoryItemTextEdit4
        Me.txtHigh.Id = 49
        Me.txtHigh.Name = "txtHigh"
        '
        'RepositoryItemTextEdit4
        '
        Me.RepositoryItemTextEdit4.AutoHeight = False
        Me.RepositoryItemTextEdit4.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        '
        'txtVeryHigh
        '
        Me.txtVeryHigh.Caption = "Very High"
        Me.txtVeryHigh.Edit = Me.RepositoryItemTextEdit5
        Me.txtVeryHigh.Id = 50
        Me.txtVeryHigh.Name = "txtVeryHigh"
        Me.txtVeryHigh.Width = 49
        '
        'RepositoryItemTextEdit5
        '
        Me.RepositoryItemTextEdit5.AutoHeight = False
        Me.RepositoryItemTextEdit5.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit5.Name = "RepositoryItemTextEdit5"
        '
        'txtUrgent
        '
        Me.txtUrgent.Caption = "Urgent    "
        Me.txtUrgent.Edit = Me.RepositoryItemTextEdit6
        Me.txtUrgent.Id = 51
        Me.txtUrgent.Name = "txtUrgent"
        '
        'RepositoryItemTextEdit6
        '
        Me.RepositoryItemTextEdit6.AutoHeight = False
        Me.RepositoryItemTextEdit6.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit6.Name = "RepositoryItemTextEdit6"
        '
        'txtDeptTarget
        '
        Me.txtDeptTarget.Caption = "Department Comp. Target"
        Me.txtDeptTarget.Edit = Me.RepositoryItemTextEdit7
        Me.txtDeptTarget.Id = 53
        Me.txtDeptTarget.Name = "txtDeptTarget"
        '
        'RepositoryItemTextEdit7
        '
        Me.RepositoryItemTextEdit7.AutoHeight = False
        Me.RepositoryItemTextEdit7.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit7.Name = "RepositoryItemTextEdit7"
        '
        'comboBoxRibbonStaff
        '
        Me.comboBoxRibbonStaff.Caption = "Request From Staff member"
        Me.comboBoxRibbonStaff.Edit = Me.repositoryReqStaff
        Me.comboBoxRibbonStaff.Id = 68
        Me.comboBoxRibbonStaff.Name = "comboBoxRibbonStaff"
        Me.comboBoxRibbonStaff.Width = 100
        '
        'repositoryReqStaff
        '
        Me.repositoryReqStaff.AutoHeight = False
        Me.repositoryReqStaff.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repositoryReqStaff.Name = "repositoryReqStaff"
        '
        'comboBoxRibbonCust
        '
        Me.comboBoxRibbonCust.Caption = "Request From Customer      "
        Me.comboBoxRibbonCust.Edit = Me.repositoryReqCust
        Me.comboBoxRibbonCust.Id = 74
        Me.comboBoxRibbonCust.Name = "comboBoxRibbonCust"
        Me.comboBoxRibbonCust.Width = 101
        '
        'repositoryReqCust
        '
        Me.repositoryReqCust.AutoHeight = False
        Me.repositoryReqCust.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repositoryReqCust.Name = "repositoryReqCust"
        '
        'bttnExport
        '
        Me.bttnExport.Caption = "Export To File"
        Me.bttnExport.Id = 77
        Me.bttnExport.ImageIndex = 15
        Me.bttnExport.Name = "bttnExport"
        '
        'bttnInfoSearch
        '
        Me.bttnInfoSearch.Caption = "Search Problem Info"
        Me.bttnInfoSearch.Edit = Me.repoInfoSearch
        Me.bttnInfoSearch.EditValue = ""
        Me.bttnInfoSearch.Id = 78
        Me.bttnInfoSearch.Name = "bttnInfoSearch"
        Me.bttnInfoSearch.Width = 110
        '
        'repoInfoSearch
        '
        Me.repoInfoSearch.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.repoInfoSearch.AutoHeight = False
        Me.repoInfoSearch.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.repoInfoSearch.Name = "repoInfoSearch"
        '
        'bttnFindSimilar
        '
        Me.bttnFindSimilar.Caption = "Find Similar Jobs"
        Me.bttnFindSimilar.Id = 79
        Me.bttnFindSimilar.Name = "bttnFindSimilar"
        Me.bttnFindSimilar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarButtonGroup1
        '
        Me.BarButtonGroup1.Caption = "BarButtonGroup1"
        Me.BarButtonGroup1.Id = 85
        Me.BarButtonGroup1.Name = "BarButtonGroup1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "BarButtonItem2"
        Me.BarButtonItem2.Id = 86
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "BarButtonItem3"
        Me.BarButtonItem3.Id = 87
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BtnJobs
        '
        Me.BtnJobs.Caption = "Jobs"
        Me.BtnJobs.Id = 89
        Me.BtnJobs.Name = "BtnJobs"
        '
        'BtnFilter
        '
        Me.BtnFilter.Caption = "Filter"
        Me.BtnFilter.Id = 90
        Me.BtnFilter.Name = "BtnFilter"
        '
        'BtnDept
        '
        Me.BtnDept.Caption = "Dept."
        Me.BtnDept.Id = 91
        Me.BtnDept.Name = "BtnDept"
        '
        'ChkShowCancelled
        '
        Me.ChkShowCancelled.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.ChkShowCancelled.Caption = "Show Cancelled"
        Me.ChkShowCancelled.Edit = Me.RepositoryItemCheckEdit1
        Me.ChkShowCancelled.EditValue = False
        Me.ChkShowCancelled.Id = 96
        Me.ChkShowCancelled.Name = "ChkShowCancelled"
        Me.ChkShowCancelled.Width = 20
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RepositoryItemCheckEdit1.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.RepositoryItemCheckEdit1.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.RepositoryItemCheckEdit1.Appearance.Options.UseBackColor = True
        Me.RepositoryItemCheckEdit1.Appearance.Options.UseBorderColor = True
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'legacysearch
        '
        Me.legacysearch.Caption = "Search Legacy No   "
        Me.legacysearch.Edit = Me.repolegacysearch
        Me.legacysearch.Id = 99
        Me.legacysearch.Name = "legacysearch"
        Me.legacysearch.Width = 110
        '
        'repolegacysearch
        '
        Me.repolegacysearch.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.repolegacysearch.AutoHeight = False
        Me.repolegacysearch.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.repolegacysearch.Name = "repolegacysearch"
        '
        'comboboxTypeItem
        '
        Me.comboboxTypeItem.Caption = "Item"
        Me.comboboxTypeItem.Edit = Me.repositorySubItem
        Me.comboboxTypeItem.Id = 100
        Me.comboboxTypeItem.Name = "comboboxTypeItem"
        Me.comboboxTypeItem.Width = 140
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarButtonItem1.Caption = "New"
        Me.BarButtonItem1.Id = 101
        Me.BarButtonItem1.LargeImageIndex = 0
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'listChangeView
        '
        Me.listChangeView.Caption = "Scheduler View"
        Me.listChangeView.Id = 102
        Me.listChangeView.ImageIndex = 10
        Me.listChangeView.Name = "listChangeView"
        Me.listChangeView.Strings.AddRange(New Object() {"Week", "Month", "Timeline"})
        '
        'listViewChart
        '
        Me.listViewChart.Caption = "Chart View"
        Me.listViewChart.Id = 103
        Me.listViewChart.ImageIndex = 10
        Me.listViewChart.Name = "listViewChart"
        Me.listViewChart.Strings.AddRange(New Object() {"Area", "Bar", "Line", "Manhattan Bar", "Point", "Radar Area", "Radar Line", "Radar Point", "Spline", "Spline Area", "Stacked Area", "Stacked Bar", "Stacked Spline Area", "Step Line"})
        '
        'chk3D
        '
        Me.chk3D.Caption = "3D Chart"
        Me.chk3D.Id = 104
        Me.chk3D.Name = "chk3D"
        Me.chk3D.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Id = 112
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'dtFromMonth
        '
        Me.dtFromMonth.Caption = "Date From"
        Me.dtFromMonth.Edit = Me.repFordtFromMonth
        Me.dtFromMonth.Id = 117
        Me.dtFromMonth.Name = "dtFromMonth"
        Me.dtFromMonth.Width = 60
        '
        'repFordtFromMonth
        '
        Me.repFordtFromMonth.AutoHeight = False
        Me.repFordtFromMonth.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repFordtFromMonth.Items.AddRange(New Object() {"Jan", "Feb", "Mar", "Apr", "May", "June", "July", "Aug", "Sept", "Oct", "Nov", "Dec"})
        Me.repFordtFromMonth.Name = "repFordtFromMonth"
        '
        'dtToMonth
        '
        Me.dtToMonth.Caption = "Date To    "
        Me.dtToMonth.Edit = Me.repFordtToMonth
        Me.dtToMonth.Id = 118
        Me.dtToMonth.Name = "dtToMonth"
        Me.dtToMonth.Width = 60
        '
        'repFordtToMonth
        '
        Me.repFordtToMonth.AutoHeight = False
        Me.repFordtToMonth.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repFordtToMonth.Items.AddRange(New Object() {"Jan", "Feb", "Mar", "Apr", "May", "June", "July", "Aug", "Sept", "Oct", "Nov", "Dec"})
        Me.repFordtToMonth.Name = "repFordtToMonth"
        '
        'dtYearFrom
        '
        Me.dtYearFrom.Edit = Me.repFordtYearFrom
        Me.dtYearFrom.Id = 119
        Me.dtYearFrom.Name = "dtYearFrom"
        Me.dtYearFrom.Width = 55
        '
        'repFordtYearFrom
        '
        Me.repFordtYearFrom.AutoHeight = False
        Me.repFordtYearFrom.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repFordtYearFrom.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25"})
        Me.repFordtYearFrom.Name = "repFordtYearFrom"
        '
        'dtYearTo
        '
        Me.dtYearTo.Edit = Me.repFordtYearTo
        Me.dtYearTo.Id = 120
        Me.dtYearTo.Name = "dtYearTo"
        Me.dtYearTo.Width = 55
        '
        'repFordtYearTo
        '
        Me.repFordtYearTo.AutoHeight = False
        Me.repFordtYearTo.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repFordtYearTo.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25"})
        Me.repFordtYearTo.Name = "repFordtYearTo"
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Caption = "BarStaticItem2"
        Me.BarStaticItem2.Id = 121
        Me.BarStaticItem2.Name = "BarStaticItem2"
        Me.BarStaticItem2.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarStaticItem3
        '
        Me.BarStaticItem3.Caption = "BarStaticItem3"
        Me.BarStaticItem3.Id = 123
        Me.BarStaticItem3.Name = "BarStaticItem3"
        Me.BarStaticItem3.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'ribRadGroupDates
        '
        Me.ribRadGroupDates.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ribRadGroupDates.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.ribRadGroupDates.Appearance.ForeColor = System.Drawing.Color.Black
        Me.ribRadGroupDates.Appearance.Options.UseBackColor = True
        Me.ribRadGroupDates.Appearance.Options.UseBorderColor = True
        Me.ribRadGroupDates.Appearance.Options.UseForeColor = True
        Me.ribRadGroupDates.Caption = "Date Type"
        Me.ribRadGroupDates.Edit = Me.RepForRibRadGroupDates
        Me.ribRadGroupDates.Id = 124
        Me.ribRadGroupDates.Name = "ribRadGroupDates"
        Me.ribRadGroupDates.Width = 250
        '
        'RepForRibRadGroupDates
        '
        Me.RepForRibRadGroupDates.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RepForRibRadGroupDates.Appearance.BorderColor = System.Drawing.Color.Turquoise
        Me.RepForRibRadGroupDates.Appearance.Options.UseBackColor = True
        Me.RepForRibRadGroupDates.Appearance.Options.UseBorderColor = True
        Me.RepForRibRadGroupDates.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "Close"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Log"), New DevExpress.XtraEditors.Controls.RadioGroupItem(2, "Last Update")})
        Me.RepForRibRadGroupDates.Name = "RepForRibRadGroupDates"
        '
        'rpageEdit
        '
        Me.rpageEdit.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rpgEditJob, Me.rpgMaint})
        Me.rpageEdit.Name = "rpageEdit"
        Me.rpageEdit.Text = "Edit"
        '
        'rpgEditJob
        '
        Me.rpgEditJob.ItemLinks.Add(Me.barbttnNew)
        Me.rpgEditJob.ItemLinks.Add(Me.barbttnUpdate)
        Me.rpgEditJob.ItemLinks.Add(Me.bttnExport)
        Me.rpgEditJob.Name = "rpgEditJob"
        Me.rpgEditJob.Text = "Edit Job"
        '
        'rpgMaint
        '
        Me.rpgMaint.ItemLinks.Add(Me.BarButtonItem1)
        Me.rpgMaint.ItemLinks.Add(Me.barbuttonRemove)
        Me.rpgMaint.Name = "rpgMaint"
        Me.rpgMaint.Text = "Maintenance"
        '
        'rpageView
        '
        Me.rpageView.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rpgManageView, Me.rpgSchedView, Me.rpgDept})
        Me.rpageView.Name = "rpageView"
        Me.rpageView.Text = "View"
        '
        'rpgManageView
        '
        Me.rpgManageView.ItemLinks.Add(Me.listViewChart)
        Me.rpgManageView.ItemLinks.Add(Me.bttnDeptTot)
        Me.rpgManageView.ItemLinks.Add(Me.chk3D)
        Me.rpgManageView.ItemLinks.Add(Me.bttnThisYear, True)
        Me.rpgManageView.ItemLinks.Add(Me.bttnLastYear)
        Me.rpgManageView.ItemLinks.Add(Me.BarStaticItem1)
        Me.rpgManageView.ItemLinks.Add(Me.dtFromMonth)
        Me.rpgManageView.ItemLinks.Add(Me.dtToMonth)
        Me.rpgManageView.ItemLinks.Add(Me.BarStaticItem3)
        Me.rpgManageView.ItemLinks.Add(Me.dtYearFrom)
        Me.rpgManageView.ItemLinks.Add(Me.dtYearTo)
        Me.rpgManageView.Name = "rpgManageView"
        Me.rpgManageView.Text = "Management"
        '
        'rpgSchedView
        '
        Me.rpgSchedView.ItemLinks.Add(Me.dateEdit)
        Me.rpgSchedView.ItemLinks.Add(Me.listChangeView)
        Me.rpgSchedView.Name = "rpgSchedView"
        Me.rpgSchedView.Text = "Scheduler"
        '
        'rpgDept
        '
        Me.rpgDept.ItemLinks.Add(Me.listDepartments)
        Me.rpgDept.Name = "rpgDept"
        Me.rpgDept.Text = "Department"
        '
        'rpageFilter
        '
        Me.rpageFilter.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rpgFilter})
        Me.rpageFilter.Name = "rpageFilter"
        Me.rpageFilter.Text = "Filter"
        '
        'rpgFilter
        '
        Me.rpgFilter.AllowMinimize = False
        Me.rpgFilter.ItemLinks.Add(Me.bttnFilterJobs)
        Me.rpgFilter.ItemLinks.Add(Me.bttnClearFilters)
        Me.rpgFilter.ItemLinks.Add(Me.blnbttnGiven, True)
        Me.rpgFilter.ItemLinks.Add(Me.blnbttnStatus)
        Me.rpgFilter.ItemLinks.Add(Me.blnbttnPriority)
        Me.rpgFilter.ItemLinks.Add(Me.comboboxRibbonGivenTo)
        Me.rpgFilter.ItemLinks.Add(Me.comboBoxRibbonStatus)
        Me.rpgFilter.ItemLinks.Add(Me.comboBoxRibbonPriority)
        Me.rpgFilter.ItemLinks.Add(Me.comboBoxRibbonStaff)
        Me.rpgFilter.ItemLinks.Add(Me.comboBoxRibbonCust)
        Me.rpgFilter.ItemLinks.Add(Me.ChkShowCancelled)
        Me.rpgFilter.ItemLinks.Add(Me.ribRadGroupDates, True)
        Me.rpgFilter.ItemLinks.Add(Me.dateEditFrom)
        Me.rpgFilter.ItemLinks.Add(Me.dateEditTo)
        Me.rpgFilter.Name = "rpgFilter"
        Me.rpgFilter.ShowCaptionButton = False
        Me.rpgFilter.Text = "Filter"
        '
        'rpageSearch
        '
        Me.rpageSearch.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rpgSearchJobs})
        Me.rpageSearch.Name = "rpageSearch"
        Me.rpageSearch.Text = "Search"
        '
        'rpgSearchJobs
        '
        Me.rpgSearchJobs.ItemLinks.Add(Me.txtFindJobNo)
        Me.rpgSearchJobs.ItemLinks.Add(Me.bttnInfoSearch)
        Me.rpgSearchJobs.ItemLinks.Add(Me.legacysearch)
        Me.rpgSearchJobs.ItemLinks.Add(Me.bttnFindSimilar)
        Me.rpgSearchJobs.Name = "rpgSearchJobs"
        Me.rpgSearchJobs.Text = "Search Jobs"
        '
        'RepositoryItemMRUEdit1
        '
        Me.RepositoryItemMRUEdit1.AutoHeight = False
        Me.RepositoryItemMRUEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemMRUEdit1.Name = "RepositoryItemMRUEdit1"
        '
        'RepositoryItemLookUpEdit1
        '
        Me.RepositoryItemLookUpEdit1.AutoHeight = False
        Me.RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        '
        'RepositoryItemGridLookUpEdit1
        '
        Me.RepositoryItemGridLookUpEdit1.AutoHeight = False
        Me.RepositoryItemGridLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemGridLookUpEdit1.Name = "RepositoryItemGridLookUpEdit1"
        Me.RepositoryItemGridLookUpEdit1.ValidateOnEnterKey = True
        Me.RepositoryItemGridLookUpEdit1.View = Me.RepositoryItemGridLookUpEdit1View
        '
        'RepositoryItemGridLookUpEdit1View
        '
        Me.RepositoryItemGridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit1View.Name = "RepositoryItemGridLookUpEdit1View"
        Me.RepositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'RepositoryItemGridLookUpEdit2
        '
        Me.RepositoryItemGridLookUpEdit2.AutoHeight = False
        Me.RepositoryItemGridLookUpEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemGridLookUpEdit2.Name = "RepositoryItemGridLookUpEdit2"
        Me.RepositoryItemGridLookUpEdit2.ValidateOnEnterKey = True
        Me.RepositoryItemGridLookUpEdit2.View = Me.RepositoryItemGridLookUpEdit2View
        '
        'RepositoryItemGridLookUpEdit2View
        '
        Me.RepositoryItemGridLookUpEdit2View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit2View.Name = "RepositoryItemGridLookUpEdit2View"
        Me.RepositoryItemGridLookUpEdit2View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit2View.OptionsView.ShowGroupPanel = False
        '
        'RepositoryItemFontEdit1
        '
        Me.RepositoryItemFontEdit1.AutoHeight = False
        Me.RepositoryItemFontEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemFontEdit1.Name = "RepositoryItemFontEdit1"
        '
        'RepositoryItemFontEdit2
        '
        Me.RepositoryItemFontEdit2.AutoHeight = False
        Me.RepositoryItemFontEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemFontEdit2.Name = "RepositoryItemFontEdit2"
        '
        'RepositoryItemFontEdit3
        '
        Me.RepositoryItemFontEdit3.AutoHeight = False
        Me.RepositoryItemFontEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemFontEdit3.Name = "RepositoryItemFontEdit3"
        '
        'RepositoryItemPopupContainerEdit1
        '
        Me.RepositoryItemPopupContainerEdit1.AutoHeight = False
        Me.RepositoryItemPopupContainerEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemPopupContainerEdit1.Name = "RepositoryItemPopupContainerEdit1"
        '
        'RepositoryItemPopupContainerEdit2
        '
        Me.RepositoryItemPopupContainerEdit2.AutoHeight = False
        Me.RepositoryItemPopupContainerEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemPopupContainerEdit2.Name = "RepositoryItemPopupContainerEdit2"
        '
        'RepositoryItemRadioGroup1
        '
        Me.RepositoryItemRadioGroup1.Name = "RepositoryItemRadioGroup1"
        '
        'RepositoryItemCheckEdit2
        '
        Me.RepositoryItemCheckEdit2.AutoHeight = False
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        '
        'RepositoryItemTextEdit8
        '
        Me.RepositoryItemTextEdit8.AutoHeight = False
        Me.RepositoryItemTextEdit8.Name = "RepositoryItemTextEdit8"
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'RepositoryItemDateEdit6
        '
        Me.RepositoryItemDateEdit6.AutoHeight = False
        Me.RepositoryItemDateEdit6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit6.Name = "RepositoryItemDateEdit6"
        Me.RepositoryItemDateEdit6.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'RepositoryItemDateEdit7
        '
        Me.RepositoryItemDateEdit7.AutoHeight = False
        Me.RepositoryItemDateEdit7.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit7.Name = "RepositoryItemDateEdit7"
        Me.RepositoryItemDateEdit7.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'RepositoryItemCheckEdit3
        '
        Me.RepositoryItemCheckEdit3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RepositoryItemCheckEdit3.Appearance.Options.UseBackColor = True
        Me.RepositoryItemCheckEdit3.AutoHeight = False
        Me.RepositoryItemCheckEdit3.Name = "RepositoryItemCheckEdit3"
        '
        'RepositoryItemTimeEdit1
        '
        Me.RepositoryItemTimeEdit1.AutoHeight = False
        Me.RepositoryItemTimeEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemTimeEdit1.Name = "RepositoryItemTimeEdit1"
        '
        'RepositoryItemDateEdit8
        '
        Me.RepositoryItemDateEdit8.AutoHeight = False
        Me.RepositoryItemDateEdit8.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit8.Name = "RepositoryItemDateEdit8"
        Me.RepositoryItemDateEdit8.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'repForDtFrom
        '
        Me.repForDtFrom.AutoHeight = False
        Me.repForDtFrom.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.repForDtFrom.Name = "repForDtFrom"
        '
        'repForDtTo
        '
        Me.repForDtTo.AutoHeight = False
        Me.repForDtTo.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.repForDtTo.Name = "repForDtTo"
        '
        'RepositoryItemSpinEdit1
        '
        Me.RepositoryItemSpinEdit1.AutoHeight = False
        Me.RepositoryItemSpinEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemSpinEdit1.Name = "RepositoryItemSpinEdit1"
        '
        'tbMain
        '
        Me.tbMain.AppearancePage.Header.Options.UseTextOptions = True
        Me.tbMain.AppearancePage.Header.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.tbMain.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tbMain.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tbMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbMain.HeaderButtons = CType((DevExpress.XtraTab.TabButtons.Prev Or DevExpress.XtraTab.TabButtons.[Next]), DevExpress.XtraTab.TabButtons)
        Me.tbMain.HeaderButtonsShowMode = DevExpress.XtraTab.TabButtonShowMode.WhenNeeded
        Me.tbMain.HeaderLocation = DevExpress.XtraTab.TabHeaderLocation.Top
        Me.tbMain.Location = New System.Drawing.Point(0, 115)
        Me.tbMain.MultiLine = DevExpress.Utils.DefaultBoolean.[True]
        Me.tbMain.Name = "tbMain"
        Me.tbMain.SelectedTabPage = Me.tpSummary
        Me.tbMain.Size = New System.Drawing.Size(850, 385)
        Me.tbMain.TabIndex = 3
        Me.tbMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tpSummary, Me.tpJobs, Me.tpSched, Me.tpManage, Me.tpMaint})
        Me.tbMain.TabStop = False
        '
        'tpSummary
        '
        Me.tpSummary.Controls.Add(Me.LabelControl10)
        Me.tpSummary.Controls.Add(Me.PanelControl10)
        Me.tpSummary.Controls.Add(Me.LabelControl9)
        Me.tpSummary.Controls.Add(Me.PanelControl9)
        Me.tpSummary.Controls.Add(Me.radioSummary)
        Me.tpSummary.Controls.Add(Me.LabelControl8)
        Me.tpSummary.Controls.Add(Me.PanelControl8)
        Me.tpSummary.Controls.Add(Me.LabelControl7)
        Me.tpSummary.Controls.Add(Me.PanelControl7)
        Me.tpSummary.Controls.Add(Me.LabelControl6)
        Me.tpSummary.Controls.Add(Me.PanelControl6)
        Me.tpSummary.Controls.Add(Me.LabelControl5)
        Me.tpSummary.Controls.Add(Me.PanelControl5)
        Me.tpSummary.Controls.Add(Me.LabelControl4)
        Me.tpSummary.Controls.Add(Me.PanelControl4)
        Me.tpSummary.Controls.Add(Me.LabelControl3)
        Me.tpSummary.Controls.Add(Me.PanelControl3)
        Me.tpSummary.Controls.Add(Me.LabelControl2)
        Me.tpSummary.Controls.Add(Me.PanelControl2)
        Me.tpSummary.Controls.Add(Me.LabelControl1)
        Me.tpSummary.Controls.Add(Me.PanelControl1)
        Me.tpSummary.Name = "tpSummary"
        Me.tpSummary.Size = New System.Drawing.Size(819, 376)
        Me.tpSummary.Text = "Summary"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(637, 194)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(166, 16)
        Me.LabelControl10.TabIndex = 21
        Me.LabelControl10.Text = "Total Jobs Being Actioned"
        '
        'PanelControl10
        '
        Me.PanelControl10.Controls.Add(Me.GaugeControl9)
        Me.PanelControl10.Location = New System.Drawing.Point(637, 214)
        Me.PanelControl10.Name = "PanelControl10"
        Me.PanelControl10.Size = New System.Drawing.Size(133, 53)
        Me.PanelControl10.TabIndex = 20
        '
        'GaugeControl9
        '
        Me.GaugeControl9.BackColor = System.Drawing.Color.Transparent
        Me.GaugeControl9.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GaugeControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GaugeControl9.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.gaugeActioned})
        Me.GaugeControl9.Location = New System.Drawing.Point(2, 2)
        Me.GaugeControl9.Name = "GaugeControl9"
        Me.GaugeControl9.Size = New System.Drawing.Size(129, 49)
        Me.GaugeControl9.TabIndex = 0
        '
        'gaugeActioned
        '
        Me.gaugeActioned.AppearanceOff.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:#C8C8C8")
        Me.gaugeActioned.AppearanceOn.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.gaugeActioned.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent() {Me.DigitalBackgroundLayerComponent8})
        Me.gaugeActioned.Bounds = New System.Drawing.Rectangle(6, 6, 117, 37)
        Me.gaugeActioned.DigitCount = 5
        Me.gaugeActioned.Name = ""
        Me.gaugeActioned.Text = "00000"
        '
        'DigitalBackgroundLayerComponent8
        '
        Me.DigitalBackgroundLayerComponent8.BottomRight = New DevExpress.XtraGauges.Core.Base.PointF2D(259.8125!, 99.9625!)
        Me.DigitalBackgroundLayerComponent8.Name = "DigitalBackgroundLayerComponent8"
        Me.DigitalBackgroundLayerComponent8.ShapeType = DevExpress.XtraGauges.Core.Model.DigitalBackgroundShapeSetType.DigitalSegment
        Me.DigitalBackgroundLayerComponent8.TopLeft = New DevExpress.XtraGauges.Core.Base.PointF2D(20.0!, 0.0!)
        Me.DigitalBackgroundLayerComponent8.ZOrder = 1000
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(637, 106)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(174, 16)
        Me.LabelControl9.TabIndex = 19
        Me.LabelControl9.Text = "Total Jobs Being Monitored"
        '
        'PanelControl9
        '
        Me.PanelControl9.Controls.Add(Me.GaugeControl8)
        Me.PanelControl9.Location = New System.Drawing.Point(637, 126)
        Me.PanelControl9.Name = "PanelControl9"
        Me.PanelControl9.Size = New System.Drawing.Size(133, 53)
        Me.PanelControl9.TabIndex = 18
        '
        'GaugeControl8
        '
        Me.GaugeControl8.BackColor = System.Drawing.Color.Transparent
        Me.GaugeControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GaugeControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GaugeControl8.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.gaugeMonitored})
        Me.GaugeControl8.Location = New System.Drawing.Point(2, 2)
        Me.GaugeControl8.Name = "GaugeControl8"
        Me.GaugeControl8.Size = New System.Drawing.Size(129, 49)
        Me.GaugeControl8.TabIndex = 0
        '
        'gaugeMonitored
        '
        Me.gaugeMonitored.AppearanceOff.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:#C8C8C8")
        Me.gaugeMonitored.AppearanceOn.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.gaugeMonitored.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent() {Me.DigitalBackgroundLayerComponent7})
        Me.gaugeMonitored.Bounds = New System.Drawing.Rectangle(6, 6, 117, 37)
        Me.gaugeMonitored.DigitCount = 5
        Me.gaugeMonitored.Name = ""
        Me.gaugeMonitored.Text = "00000"
        '
        'DigitalBackgroundLayerComponent7
        '
        Me.DigitalBackgroundLayerComponent7.BottomRight = New DevExpress.XtraGauges.Core.Base.PointF2D(259.8125!, 99.9625!)
        Me.DigitalBackgroundLayerComponent7.Name = "DigitalBackgroundLayerComponent7"
        Me.DigitalBackgroundLayerComponent7.ShapeType = DevExpress.XtraGauges.Core.Model.DigitalBackgroundShapeSetType.DigitalSegment
        Me.DigitalBackgroundLayerComponent7.TopLeft = New DevExpress.XtraGauges.Core.Base.PointF2D(20.0!, 0.0!)
        Me.DigitalBackgroundLayerComponent7.ZOrder = 1000
        '
        'radioSummary
        '
        Me.radioSummary.Location = New System.Drawing.Point(12, 12)
        Me.radioSummary.Name = "radioSummary"
        Me.radioSummary.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.radioSummary.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioSummary.Properties.Appearance.Options.UseBackColor = True
        Me.radioSummary.Properties.Appearance.Options.UseFont = True
        Me.radioSummary.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "All"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "This Month"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Last Month"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "This Year"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Last Year")})
        Me.radioSummary.Size = New System.Drawing.Size(113, 121)
        Me.radioSummary.TabIndex = 17
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(637, 18)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(130, 16)
        Me.LabelControl8.TabIndex = 16
        Me.LabelControl8.Text = "Total Cancelled Jobs"
        '
        'PanelControl8
        '
        Me.PanelControl8.Controls.Add(Me.GaugeControl7)
        Me.PanelControl8.Location = New System.Drawing.Point(637, 38)
        Me.PanelControl8.Name = "PanelControl8"
        Me.PanelControl8.Size = New System.Drawing.Size(133, 53)
        Me.PanelControl8.TabIndex = 15
        '
        'GaugeControl7
        '
        Me.GaugeControl7.BackColor = System.Drawing.Color.Transparent
        Me.GaugeControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GaugeControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GaugeControl7.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.gaugeCancelled})
        Me.GaugeControl7.Location = New System.Drawing.Point(2, 2)
        Me.GaugeControl7.Name = "GaugeControl7"
        Me.GaugeControl7.Size = New System.Drawing.Size(129, 49)
        Me.GaugeControl7.TabIndex = 0
        '
        'gaugeCancelled
        '
        Me.gaugeCancelled.AppearanceOff.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:#C8C8C8")
        Me.gaugeCancelled.AppearanceOn.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.gaugeCancelled.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent() {Me.DigitalBackgroundLayerComponent6})
        Me.gaugeCancelled.Bounds = New System.Drawing.Rectangle(6, 6, 117, 37)
        Me.gaugeCancelled.DigitCount = 5
        Me.gaugeCancelled.Name = ""
        Me.gaugeCancelled.Text = "00000"
        '
        'DigitalBackgroundLayerComponent6
        '
        Me.DigitalBackgroundLayerComponent6.BottomRight = New DevExpress.XtraGauges.Core.Base.PointF2D(259.8125!, 99.9625!)
        Me.DigitalBackgroundLayerComponent6.Name = "DigitalBackgroundLayerComponent6"
        Me.DigitalBackgroundLayerComponent6.ShapeType = DevExpress.XtraGauges.Core.Model.DigitalBackgroundShapeSetType.DigitalSegment
        Me.DigitalBackgroundLayerComponent6.TopLeft = New DevExpress.XtraGauges.Core.Base.PointF2D(20.0!, 0.0!)
        Me.DigitalBackgroundLayerComponent6.ZOrder = 1000
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(330, 106)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(251, 16)
        Me.LabelControl7.TabIndex = 14
        Me.LabelControl7.Text = "Percentage of Jobs Completed On Time"
        '
        'PanelControl7
        '
        Me.PanelControl7.Controls.Add(Me.GaugeControl6)
        Me.PanelControl7.Location = New System.Drawing.Point(330, 128)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(274, 228)
        Me.PanelControl7.TabIndex = 13
        '
        'GaugeControl6
        '
        Me.GaugeControl6.AutoLayout = False
        Me.GaugeControl6.BackColor = System.Drawing.Color.Transparent
        Me.GaugeControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GaugeControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GaugeControl6.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.gaugeOnTime})
        Me.GaugeControl6.Location = New System.Drawing.Point(2, 2)
        Me.GaugeControl6.Name = "GaugeControl6"
        Me.GaugeControl6.Size = New System.Drawing.Size(270, 224)
        Me.GaugeControl6.TabIndex = 0
        '
        'gaugeOnTime
        '
        Me.gaugeOnTime.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent() {Me.ArcScaleBackgroundLayerComponent1})
        Me.gaugeOnTime.Bounds = New System.Drawing.Rectangle(3, 3, 263, 217)
        Me.gaugeOnTime.EffectLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleEffectLayerComponent() {Me.ArcScaleEffectLayerComponent1})
        Me.gaugeOnTime.Name = ""
        Me.gaugeOnTime.Needles.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent() {Me.ArcScaleNeedleComponent1})
        Me.gaugeOnTime.Scales.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent() {Me.ArcScaleComponent1})
        Me.gaugeOnTime.SpindleCaps.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleSpindleCapComponent() {Me.ArcScaleSpindleCapComponent1})
        '
        'ArcScaleBackgroundLayerComponent1
        '
        Me.ArcScaleBackgroundLayerComponent1.ArcScale = Me.ArcScaleComponent1
        Me.ArcScaleBackgroundLayerComponent1.Name = "ArcScaleBackgroundLayerComponent1"
        Me.ArcScaleBackgroundLayerComponent1.ScaleCenterPos = New DevExpress.XtraGauges.Core.Base.PointF2D(0.5!, 0.723!)
        Me.ArcScaleBackgroundLayerComponent1.ShapeType = DevExpress.XtraGauges.Core.Model.BackgroundLayerShapeType.CircularTube
        Me.ArcScaleBackgroundLayerComponent1.Size = New System.Drawing.SizeF(250.0!, 170.0!)
        Me.ArcScaleBackgroundLayerComponent1.ZOrder = 1000
        '
        'ArcScaleComponent1
        '
        Me.ArcScaleComponent1.AppearanceScale.Brush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.ArcScaleComponent1.AppearanceTickmarkText.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ArcScaleComponent1.AppearanceTickmarkText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.ArcScaleComponent1.Center = New DevExpress.XtraGauges.Core.Base.PointF2D(125.0!, 165.0!)
        Me.ArcScaleComponent1.EndAngle = -1.0!
        Me.ArcScaleComponent1.MajorTickmark.FormatString = "{0:F0}"
        Me.ArcScaleComponent1.MajorTickmark.ShapeType = DevExpress.XtraGauges.Core.Model.TickmarkShapeType.Style5
        Me.ArcScaleComponent1.MajorTickmark.TextOffset = 20.0!
        Me.ArcScaleComponent1.MajorTickmark.TextOrientation = DevExpress.XtraGauges.Core.Model.LabelOrientation.AlongTickmarkReverse
        Me.ArcScaleComponent1.MaxValue = 100.0!
        Me.ArcScaleComponent1.MinorTickCount = 4
        Me.ArcScaleComponent1.MinorTickmark.ShapeType = DevExpress.XtraGauges.Core.Model.TickmarkShapeType.Style14
        Me.ArcScaleComponent1.Name = "ArcScaleComponent1"
        Me.ArcScaleComponent1.RadiusX = 78.0!
        Me.ArcScaleComponent1.RadiusY = 78.0!
        Me.ArcScaleComponent1.StartAngle = -179.0!
        '
        'ArcScaleEffectLayerComponent1
        '
        Me.ArcScaleEffectLayerComponent1.ArcScale = Me.ArcScaleComponent1
        Me.ArcScaleEffectLayerComponent1.Name = "ArcScaleEffectLayerComponent1"
        Me.ArcScaleEffectLayerComponent1.ShapeType = DevExpress.XtraGauges.Core.Model.EffectLayerShapeType.CircularSector
        Me.ArcScaleEffectLayerComponent1.Size = New System.Drawing.SizeF(222.0!, 100.0!)
        Me.ArcScaleEffectLayerComponent1.ZOrder = -1000
        '
        'ArcScaleNeedleComponent1
        '
        Me.ArcScaleNeedleComponent1.ArcScale = Me.ArcScaleComponent1
        Me.ArcScaleNeedleComponent1.Name = "ArcScaleNeedleComponent1"
        Me.ArcScaleNeedleComponent1.ShapeType = DevExpress.XtraGauges.Core.Model.NeedleShapeType.CircularFull3
        Me.ArcScaleNeedleComponent1.ZOrder = -50
        '
        'ArcScaleSpindleCapComponent1
        '
        Me.ArcScaleSpindleCapComponent1.ArcScale = Me.ArcScaleComponent1
        Me.ArcScaleSpindleCapComponent1.Name = "ArcScaleSpindleCapComponent1"
        Me.ArcScaleSpindleCapComponent1.ShapeType = DevExpress.XtraGauges.Core.Model.SpindleCapShapeType.CircularFull3
        Me.ArcScaleSpindleCapComponent1.Size = New System.Drawing.SizeF(35.0!, 35.0!)
        Me.ArcScaleSpindleCapComponent1.ZOrder = -100
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl6.Location = New System.Drawing.Point(12, 239)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(134, 33)
        Me.LabelControl6.TabIndex = 12
        Me.LabelControl6.Text = "Total Helpdesk Users Logged In"
        '
        'PanelControl6
        '
        Me.PanelControl6.Controls.Add(Me.GaugeControl5)
        Me.PanelControl6.Location = New System.Drawing.Point(12, 276)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(133, 53)
        Me.PanelControl6.TabIndex = 11
        '
        'GaugeControl5
        '
        Me.GaugeControl5.BackColor = System.Drawing.Color.Transparent
        Me.GaugeControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GaugeControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GaugeControl5.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.gaugeUsersLoggedIn})
        Me.GaugeControl5.Location = New System.Drawing.Point(2, 2)
        Me.GaugeControl5.Name = "GaugeControl5"
        Me.GaugeControl5.Size = New System.Drawing.Size(129, 49)
        Me.GaugeControl5.TabIndex = 0
        '
        'gaugeUsersLoggedIn
        '
        Me.gaugeUsersLoggedIn.AppearanceOff.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:#C8C8C8")
        Me.gaugeUsersLoggedIn.AppearanceOn.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.gaugeUsersLoggedIn.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent() {Me.DigitalBackgroundLayerComponent5})
        Me.gaugeUsersLoggedIn.Bounds = New System.Drawing.Rectangle(6, 6, 117, 37)
        Me.gaugeUsersLoggedIn.DigitCount = 5
        Me.gaugeUsersLoggedIn.Name = ""
        Me.gaugeUsersLoggedIn.Text = "00000"
        '
        'DigitalBackgroundLayerComponent5
        '
        Me.DigitalBackgroundLayerComponent5.BottomRight = New DevExpress.XtraGauges.Core.Base.PointF2D(259.8125!, 99.9625!)
        Me.DigitalBackgroundLayerComponent5.Name = "DigitalBackgroundLayerComponent5"
        Me.DigitalBackgroundLayerComponent5.ShapeType = DevExpress.XtraGauges.Core.Model.DigitalBackgroundShapeSetType.DigitalSegment
        Me.DigitalBackgroundLayerComponent5.TopLeft = New DevExpress.XtraGauges.Core.Base.PointF2D(20.0!, 0.0!)
        Me.DigitalBackgroundLayerComponent5.ZOrder = 1000
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(12, 149)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(134, 16)
        Me.LabelControl5.TabIndex = 10
        Me.LabelControl5.Text = "Total Helpdesk Users"
        '
        'PanelControl5
        '
        Me.PanelControl5.Controls.Add(Me.GaugeControl4)
        Me.PanelControl5.Location = New System.Drawing.Point(12, 169)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(133, 53)
        Me.PanelControl5.TabIndex = 9
        '
        'GaugeControl4
        '
        Me.GaugeControl4.BackColor = System.Drawing.Color.Transparent
        Me.GaugeControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GaugeControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GaugeControl4.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.gaugeUsers})
        Me.GaugeControl4.Location = New System.Drawing.Point(2, 2)
        Me.GaugeControl4.Name = "GaugeControl4"
        Me.GaugeControl4.Size = New System.Drawing.Size(129, 49)
        Me.GaugeControl4.TabIndex = 0
        '
        'gaugeUsers
        '
        Me.gaugeUsers.AppearanceOff.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:#C8C8C8")
        Me.gaugeUsers.AppearanceOn.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.gaugeUsers.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent() {Me.DigitalBackgroundLayerComponent4})
        Me.gaugeUsers.Bounds = New System.Drawing.Rectangle(6, 6, 117, 37)
        Me.gaugeUsers.DigitCount = 5
        Me.gaugeUsers.Name = ""
        Me.gaugeUsers.Text = "00000"
        '
        'DigitalBackgroundLayerComponent4
        '
        Me.DigitalBackgroundLayerComponent4.BottomRight = New DevExpress.XtraGauges.Core.Base.PointF2D(259.8125!, 99.9625!)
        Me.DigitalBackgroundLayerComponent4.Name = "DigitalBackgroundLayerComponent4"
        Me.DigitalBackgroundLayerComponent4.ShapeType = DevExpress.XtraGauges.Core.Model.DigitalBackgroundShapeSetType.DigitalSegment
        Me.DigitalBackgroundLayerComponent4.TopLeft = New DevExpress.XtraGauges.Core.Base.PointF2D(20.0!, 0.0!)
        Me.DigitalBackgroundLayerComponent4.ZOrder = 1000
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(485, 18)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(137, 16)
        Me.LabelControl4.TabIndex = 8
        Me.LabelControl4.Text = "Total Completed Jobs"
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.GaugeControl3)
        Me.PanelControl4.Location = New System.Drawing.Point(485, 38)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(133, 53)
        Me.PanelControl4.TabIndex = 7
        '
        'GaugeControl3
        '
        Me.GaugeControl3.BackColor = System.Drawing.Color.Transparent
        Me.GaugeControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GaugeControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GaugeControl3.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.gaugeComplete})
        Me.GaugeControl3.Location = New System.Drawing.Point(2, 2)
        Me.GaugeControl3.Name = "GaugeControl3"
        Me.GaugeControl3.Size = New System.Drawing.Size(129, 49)
        Me.GaugeControl3.TabIndex = 0
        '
        'gaugeComplete
        '
        Me.gaugeComplete.AppearanceOff.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:#C8C8C8")
        Me.gaugeComplete.AppearanceOn.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.gaugeComplete.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent() {Me.DigitalBackgroundLayerComponent3})
        Me.gaugeComplete.Bounds = New System.Drawing.Rectangle(6, 6, 117, 37)
        Me.gaugeComplete.DigitCount = 5
        Me.gaugeComplete.Name = ""
        Me.gaugeComplete.Text = "00000"
        '
        'DigitalBackgroundLayerComponent3
        '
        Me.DigitalBackgroundLayerComponent3.BottomRight = New DevExpress.XtraGauges.Core.Base.PointF2D(259.8125!, 99.9625!)
        Me.DigitalBackgroundLayerComponent3.Name = "DigitalBackgroundLayerComponent3"
        Me.DigitalBackgroundLayerComponent3.ShapeType = DevExpress.XtraGauges.Core.Model.DigitalBackgroundShapeSetType.DigitalSegment
        Me.DigitalBackgroundLayerComponent3.TopLeft = New DevExpress.XtraGauges.Core.Base.PointF2D(20.0!, 0.0!)
        Me.DigitalBackgroundLayerComponent3.ZOrder = 1000
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(333, 18)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(102, 16)
        Me.LabelControl3.TabIndex = 6
        Me.LabelControl3.Text = "Total Open Jobs"
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.GaugeControl2)
        Me.PanelControl3.Location = New System.Drawing.Point(333, 38)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(133, 53)
        Me.PanelControl3.TabIndex = 5
        '
        'GaugeControl2
        '
        Me.GaugeControl2.BackColor = System.Drawing.Color.Transparent
        Me.GaugeControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GaugeControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GaugeControl2.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.gaugeOpen})
        Me.GaugeControl2.Location = New System.Drawing.Point(2, 2)
        Me.GaugeControl2.Name = "GaugeControl2"
        Me.GaugeControl2.Size = New System.Drawing.Size(129, 49)
        Me.GaugeControl2.TabIndex = 0
        '
        'gaugeOpen
        '
        Me.gaugeOpen.AppearanceOff.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:#C8C8C8")
        Me.gaugeOpen.AppearanceOn.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.gaugeOpen.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent() {Me.DigitalBackgroundLayerComponent2})
        Me.gaugeOpen.Bounds = New System.Drawing.Rectangle(6, 6, 117, 37)
        Me.gaugeOpen.DigitCount = 5
        Me.gaugeOpen.Name = ""
        Me.gaugeOpen.Text = "00000"
        '
        'DigitalBackgroundLayerComponent2
        '
        Me.DigitalBackgroundLayerComponent2.BottomRight = New DevExpress.XtraGauges.Core.Base.PointF2D(259.8125!, 99.9625!)
        Me.DigitalBackgroundLayerComponent2.Name = "DigitalBackgroundLayerComponent2"
        Me.DigitalBackgroundLayerComponent2.ShapeType = DevExpress.XtraGauges.Core.Model.DigitalBackgroundShapeSetType.DigitalSegment
        Me.DigitalBackgroundLayerComponent2.TopLeft = New DevExpress.XtraGauges.Core.Base.PointF2D(20.0!, 0.0!)
        Me.DigitalBackgroundLayerComponent2.ZOrder = 1000
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(181, 106)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(124, 16)
        Me.LabelControl2.TabIndex = 4
        Me.LabelControl2.Text = "Total Overdue Jobs"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.GaugeControl1)
        Me.PanelControl2.Location = New System.Drawing.Point(181, 126)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(124, 230)
        Me.PanelControl2.TabIndex = 3
        '
        'GaugeControl1
        '
        Me.GaugeControl1.BackColor = System.Drawing.Color.Transparent
        Me.GaugeControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GaugeControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GaugeControl1.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.gaugeOverdue})
        Me.GaugeControl1.Location = New System.Drawing.Point(2, 2)
        Me.GaugeControl1.Name = "GaugeControl1"
        Me.GaugeControl1.Size = New System.Drawing.Size(120, 226)
        Me.GaugeControl1.TabIndex = 0
        '
        'gaugeOverdue
        '
        Me.gaugeOverdue.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleBackgroundLayerComponent() {Me.LinearScaleBackgroundLayerComponent1})
        Me.gaugeOverdue.Bounds = New System.Drawing.Rectangle(6, 6, 108, 214)
        Me.gaugeOverdue.Levels.AddRange(New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleLevelComponent() {Me.LinearScaleLevelComponent1})
        Me.gaugeOverdue.Name = ""
        Me.gaugeOverdue.Scales.AddRange(New DevExpress.XtraGauges.Win.Gauges.Linear.LinearScaleComponent() {Me.LinearScaleComponent1, Me.LinearScaleComponent2})
        '
        'LinearScaleBackgroundLayerComponent1
        '
        Me.LinearScaleBackgroundLayerComponent1.LinearScale = Me.LinearScaleComponent1
        Me.LinearScaleBackgroundLayerComponent1.Name = "LinearScaleBackgroundLayerComponent1"
        Me.LinearScaleBackgroundLayerComponent1.ScaleEndPos = New DevExpress.XtraGauges.Core.Base.PointF2D(0.503!, 0.137!)
        Me.LinearScaleBackgroundLayerComponent1.ScaleStartPos = New DevExpress.XtraGauges.Core.Base.PointF2D(0.503!, 0.847!)
        Me.LinearScaleBackgroundLayerComponent1.ShapeType = DevExpress.XtraGauges.Core.Model.BackgroundLayerShapeType.HorizontalFlatSample
        Me.LinearScaleBackgroundLayerComponent1.ZOrder = 1000
        '
        'LinearScaleComponent1
        '
        Me.LinearScaleComponent1.AppearanceTickmarkText.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LinearScaleComponent1.AppearanceTickmarkText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.LinearScaleComponent1.EndPoint = New DevExpress.XtraGauges.Core.Base.PointF2D(62.5!, 35.0!)
        Me.LinearScaleComponent1.MajorTickCount = 6
        Me.LinearScaleComponent1.MajorTickmark.FormatString = "{0:F0}"
        Me.LinearScaleComponent1.MajorTickmark.ShapeOffset = -22.0!
        Me.LinearScaleComponent1.MajorTickmark.ShapeScale = New DevExpress.XtraGauges.Core.Base.FactorF2D(1.5!, 1.2!)
        Me.LinearScaleComponent1.MajorTickmark.ShapeType = DevExpress.XtraGauges.Core.Model.TickmarkShapeType.StyleGC10
        Me.LinearScaleComponent1.MajorTickmark.TextOffset = -35.0!
        Me.LinearScaleComponent1.MaxValue = 500.0!
        Me.LinearScaleComponent1.MinorTickCount = 4
        Me.LinearScaleComponent1.MinorTickmark.ShapeOffset = -10.0!
        Me.LinearScaleComponent1.MinorTickmark.ShapeType = DevExpress.XtraGauges.Core.Model.TickmarkShapeType.StyleGC8
        Me.LinearScaleComponent1.Name = "LinearScaleComponent1"
        Me.LinearScaleComponent1.StartPoint = New DevExpress.XtraGauges.Core.Base.PointF2D(62.5!, 215.0!)
        Me.LinearScaleComponent1.Value = 250.0!
        '
        'LinearScaleLevelComponent1
        '
        Me.LinearScaleLevelComponent1.LinearScale = Me.LinearScaleComponent1
        Me.LinearScaleLevelComponent1.Name = "LinearScaleLevelComponent1"
        Me.LinearScaleLevelComponent1.ZOrder = -50
        '
        'LinearScaleComponent2
        '
        Me.LinearScaleComponent2.AppearanceTickmarkText.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LinearScaleComponent2.AppearanceTickmarkText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.LinearScaleComponent2.EndPoint = New DevExpress.XtraGauges.Core.Base.PointF2D(62.5!, 35.0!)
        Me.LinearScaleComponent2.MajorTickCount = 6
        Me.LinearScaleComponent2.MajorTickmark.FormatString = "{0:F0}"
        Me.LinearScaleComponent2.MajorTickmark.ShapeOffset = 6.0!
        Me.LinearScaleComponent2.MajorTickmark.ShapeScale = New DevExpress.XtraGauges.Core.Base.FactorF2D(1.5!, 1.2!)
        Me.LinearScaleComponent2.MajorTickmark.ShapeType = DevExpress.XtraGauges.Core.Model.TickmarkShapeType.StyleGC9
        Me.LinearScaleComponent2.MajorTickmark.TextOffset = 35.0!
        Me.LinearScaleComponent2.MaxValue = 50.0!
        Me.LinearScaleComponent2.MinorTickCount = 4
        Me.LinearScaleComponent2.MinorTickmark.ShapeOffset = 6.0!
        Me.LinearScaleComponent2.MinorTickmark.ShapeType = DevExpress.XtraGauges.Core.Model.TickmarkShapeType.StyleGC8
        Me.LinearScaleComponent2.Name = "LinearScaleComponent2"
        Me.LinearScaleComponent2.StartPoint = New DevExpress.XtraGauges.Core.Base.PointF2D(62.5!, 215.0!)
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(181, 18)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(65, 16)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "Total Jobs"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.gaugeControlSummary)
        Me.PanelControl1.Location = New System.Drawing.Point(181, 38)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(133, 53)
        Me.PanelControl1.TabIndex = 1
        '
        'gaugeControlSummary
        '
        Me.gaugeControlSummary.BackColor = System.Drawing.Color.Transparent
        Me.gaugeControlSummary.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.gaugeControlSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gaugeControlSummary.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.gaugeTotal})
        Me.gaugeControlSummary.Location = New System.Drawing.Point(2, 2)
        Me.gaugeControlSummary.Name = "gaugeControlSummary"
        Me.gaugeControlSummary.Size = New System.Drawing.Size(129, 49)
        Me.gaugeControlSummary.TabIndex = 0
        '
        'gaugeTotal
        '
        Me.gaugeTotal.AppearanceOff.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:#C8C8C8")
        Me.gaugeTotal.AppearanceOn.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.gaugeTotal.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent() {Me.DigitalBackgroundLayerComponent1})
        Me.gaugeTotal.Bounds = New System.Drawing.Rectangle(6, 6, 117, 37)
        Me.gaugeTotal.DigitCount = 5
        Me.gaugeTotal.Name = ""
        Me.gaugeTotal.Text = "00000"
        '
        'DigitalBackgroundLayerComponent1
        '
        Me.DigitalBackgroundLayerComponent1.BottomRight = New DevExpress.XtraGauges.Core.Base.PointF2D(259.8125!, 99.9625!)
        Me.DigitalBackgroundLayerComponent1.Name = "DigitalBackgroundLayerComponent1"
        Me.DigitalBackgroundLayerComponent1.ShapeType = DevExpress.XtraGauges.Core.Model.DigitalBackgroundShapeSetType.DigitalSegment
        Me.DigitalBackgroundLayerComponent1.TopLeft = New DevExpress.XtraGauges.Core.Base.PointF2D(20.0!, 0.0!)
        Me.DigitalBackgroundLayerComponent1.ZOrder = 1000
        '
        'tpJobs
        '
        Me.tpJobs.Name = "tpJobs"
        Me.tpJobs.Size = New System.Drawing.Size(819, 376)
        Me.tpJobs.Text = "Jobs"
        '
        'tpSched
        '
        Me.tpSched.Name = "tpSched"
        Me.tpSched.Size = New System.Drawing.Size(819, 376)
        Me.tpSched.Text = "Scheduler"
        '
        'tpManage
        '
        Me.tpManage.Name = "tpManage"
        Me.tpManage.Size = New System.Drawing.Size(819, 376)
        Me.tpManage.Text = "Management"
        '
        'tpMaint
        '
        Me.tpMaint.Name = "tpMaint"
        Me.tpMaint.Size = New System.Drawing.Size(819, 376)
        Me.tpMaint.Text = "Maintenance"
        '
        'rtf1
        '
        Me.rtf1.Location = New System.Drawing.Point(603, 74)
        Me.rtf1.Name = "rtf1"
        Me.rtf1.Size = New System.Drawing.Size(100, 96)
        Me.rtf1.TabIndex = 0
        Me.rtf1.Text = ""
        '
        'imagesSmall
        '
        Me.imagesSmall.ImageStream = CType(resources.GetObject("imagesSmall.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Caption = "Item"
        Me.BarEditItem1.Edit = Me.repositorySubItem
        Me.BarEditItem1.Id = 54
        Me.BarEditItem1.Name = "BarEditItem1"
        Me.BarEditItem1.Width = 84
        '
        'BarEditItem2
        '
        Me.BarEditItem2.Caption = "Item"
        Me.BarEditItem2.Edit = Me.repositorySubItem
        Me.BarEditItem2.Id = 54
        Me.BarEditItem2.Name = "BarEditItem2"
        Me.BarEditItem2.Width = 84
        '
        'BarEditItem3
        '
        Me.BarEditItem3.Caption = "Item"
        Me.BarEditItem3.Edit = Me.repositorySubItem
        Me.BarEditItem3.Id = 54
        Me.BarEditItem3.Name = "BarEditItem3"
        Me.BarEditItem3.Width = 84
        '
        'BarEditItem4
        '
        Me.BarEditItem4.Caption = "Item"
        Me.BarEditItem4.Edit = Me.repositorySubItem
        Me.BarEditItem4.Id = 54
        Me.BarEditItem4.Name = "BarEditItem4"
        Me.BarEditItem4.Width = 84
        '
        'BarEditItem5
        '
        Me.BarEditItem5.Caption = "Item"
        Me.BarEditItem5.Edit = Me.repositorySubItem
        Me.BarEditItem5.Id = 54
        Me.BarEditItem5.Name = "BarEditItem5"
        Me.BarEditItem5.Width = 84
        '
        'managementDepartmentGroup
        '
        Me.managementDepartmentGroup.AllowMinimize = False
        Me.managementDepartmentGroup.Name = "managementDepartmentGroup"
        Me.managementDepartmentGroup.ShowCaptionButton = False
        Me.managementDepartmentGroup.Text = "Department"
        '
        'RibbonPageGroup11
        '
        Me.RibbonPageGroup11.AllowMinimize = False
        Me.RibbonPageGroup11.Name = "RibbonPageGroup11"
        Me.RibbonPageGroup11.ShowCaptionButton = False
        Me.RibbonPageGroup11.Text = "View"
        '
        'RibbonPageGroup6
        '
        Me.RibbonPageGroup6.AllowMinimize = False
        Me.RibbonPageGroup6.Name = "RibbonPageGroup6"
        Me.RibbonPageGroup6.ShowCaptionButton = False
        Me.RibbonPageGroup6.Text = "Date Filter"
        '
        'RibbonPage3
        '
        Me.RibbonPage3.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup6, Me.RibbonPageGroup11, Me.managementDepartmentGroup})
        Me.RibbonPage3.Name = "RibbonPage3"
        Me.RibbonPage3.Text = "Management"
        '
        'frmCustServ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(850, 500)
        Me.Controls.Add(Me.tbMain)
        Me.Controls.Add(Me.RibbonControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmCustServ"
        Me.Text = "frmCustServ2"
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositorySubItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositoryGivenTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositoryStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositoryPriority, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repoJobFind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit3.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit4.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit5.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositoryLinkPriority, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositoryReqStaff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositoryReqCust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repoInfoSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repolegacysearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repFordtFromMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repFordtToMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repFordtYearFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repFordtYearTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepForRibRadGroupDates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMRUEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit2View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemFontEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemFontEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemFontEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPopupContainerEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit6.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit7.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit8.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repForDtFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repForDtTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbMain.ResumeLayout(False)
        Me.tpSummary.ResumeLayout(False)
        Me.tpSummary.PerformLayout()
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl10.ResumeLayout(False)
        CType(Me.gaugeActioned, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalBackgroundLayerComponent8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl9.ResumeLayout(False)
        CType(Me.gaugeMonitored, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalBackgroundLayerComponent7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radioSummary.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl8.ResumeLayout(False)
        CType(Me.gaugeCancelled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalBackgroundLayerComponent6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        CType(Me.gaugeOnTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleBackgroundLayerComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleEffectLayerComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleNeedleComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleSpindleCapComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        CType(Me.gaugeUsersLoggedIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalBackgroundLayerComponent5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        CType(Me.gaugeUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalBackgroundLayerComponent4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.gaugeComplete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalBackgroundLayerComponent3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.gaugeOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalBackgroundLayerComponent2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.gaugeOverdue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinearScaleBackgroundLayerComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinearScaleComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinearScaleLevelComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinearScaleComponent2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.gaugeTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalBackgroundLayerComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imagesSmall, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
