Partial Class frmReports2
    Inherits System.Windows.Forms.Form

    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents tabcontrolReports As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabpageDesign As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabpageRelationships As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PrintPreviewRepositoryItemComboBox1 As DevExpress.XtraPrinting.Preview.PrintPreviewRepositoryItemComboBox
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents tabpageReportEdit As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents pnlFieldView As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraScrollableControl3 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents PanelControl9 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlFormulaCalc As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlIf As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lookupThenField As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtThenValue As DevExpress.XtraEditors.TextEdit
    Friend WithEvents bttnPopupSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents comboThenValue As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents bttnLOrEqual As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnOr As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnAnd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnGThan As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnNotEqual As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnGOrEqual As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnEquals As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnLThan As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents comboThenType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCalc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lookupFormulaField As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents comboCalcTotal As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents comboCalcFormulae As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents bttnCalcMinus As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalcBack As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalcDivide As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalcPlus As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalcClear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalcMult As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalcRBracket As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalc9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalcPower As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalc6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalcLBracket As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalc3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalcPoint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalc4 As DevExpress.XtraEditors.SimpleButton

    'NOTE: no piece of this form holds its designer layout. This creates every component, gives each
    'grid its view and each tab control its pages, and shows the report tabs over the whole form;
    'each page holds the controls its code shows and hides, with the captions and lists it reads.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.bttnCalc8 = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalc2 = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalc1 = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalc0 = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalc7 = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalc5 = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCancelFormula = New DevExpress.XtraEditors.SimpleButton
        Me.bttnSaveFormula = New DevExpress.XtraEditors.SimpleButton
        Me.gridFormulae = New DevExpress.XtraGrid.GridControl
        Me.gridviewFormulae = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.radiogroupFormula = New DevExpress.XtraEditors.RadioGroup
        Me.bttnRemoveFormula = New DevExpress.XtraEditors.SimpleButton
        Me.txtNewFormula = New DevExpress.XtraEditors.TextEdit
        Me.bttnNewFormula = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl
        Me.pnlNewTotal = New DevExpress.XtraEditors.PanelControl
        Me.bttnTotalCancel = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.lblValue = New DevExpress.XtraEditors.LabelControl
        Me.comboboxTotalType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.bttnAddTotal = New DevExpress.XtraEditors.SimpleButton
        Me.lookupTotal = New DevExpress.XtraEditors.LookUpEdit
        Me.pnlTotalAdd = New DevExpress.XtraEditors.PanelControl
        Me.bttnNewTotal = New DevExpress.XtraEditors.SimpleButton
        Me.bttnRemoveTotal = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.gridTotals = New DevExpress.XtraGrid.GridControl
        Me.gridviewTotals = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.pnlFormulaEdit = New DevExpress.XtraEditors.PanelControl
        Me.bttnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.bttnAddOp = New DevExpress.XtraEditors.ButtonEdit
        Me.bttnRemoveOp = New DevExpress.XtraEditors.SimpleButton
        Me.listOp = New DevExpress.XtraEditors.ListBoxControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.comboOperation = New DevExpress.XtraEditors.ComboBoxEdit
        Me.bttnSaveSelection = New DevExpress.XtraEditors.SimpleButton
        Me.pnlSelectionView = New DevExpress.XtraEditors.PanelControl
        Me.bttnAddSelection = New DevExpress.XtraEditors.SimpleButton
        Me.listValues = New DevExpress.XtraEditors.ListBoxControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.gridSelection = New DevExpress.XtraGrid.GridControl
        Me.bttnEditSelection = New DevExpress.XtraEditors.SimpleButton
        Me.bttnRemoveSelection = New DevExpress.XtraEditors.SimpleButton
        Me.DesignControlContainer1 = New DevExpress.XtraReports.UserDesigner.DesignControlContainer
        Me.ReportExplorerDockPanel1 = New DevExpress.XtraReports.UserDesigner.ReportExplorerDockPanel
        Me.ReportExplorerDockPanel1_Container = New DevExpress.XtraReports.UserDesigner.DesignControlContainer
        Me.ToolBoxDockPanel1_Container = New DevExpress.XtraReports.UserDesigner.DesignControlContainer
        Me.XrDesignBarManager1 = New DevExpress.XtraReports.UserDesigner.XRDesignBarManager
        Me.DesignBar1 = New DevExpress.XtraReports.UserDesigner.DesignBar
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem
        Me.CommandBarItem31 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem32 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem33 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem40 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem41 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.BarSubItem2 = New DevExpress.XtraBars.BarSubItem
        Me.CommandBarItem37 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem38 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem34 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem35 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem36 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem42 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem43 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.BarSubItem3 = New DevExpress.XtraBars.BarSubItem
        Me.BarReportTabButtonsListItem1 = New DevExpress.XtraReports.UserDesigner.BarReportTabButtonsListItem
        Me.BarSubItem4 = New DevExpress.XtraBars.BarSubItem
        Me.XrBarToolbarsListItem1 = New DevExpress.XtraReports.UserDesigner.XRBarToolbarsListItem
        Me.BarSubItem5 = New DevExpress.XtraBars.BarSubItem
        Me.BarDockPanelsListItem1 = New DevExpress.XtraReports.UserDesigner.BarDockPanelsListItem
        Me.BarSubItem6 = New DevExpress.XtraBars.BarSubItem
        Me.CommandColorBarItem1 = New DevExpress.XtraReports.UserDesigner.CommandColorBarItem
        Me.CommandColorBarItem2 = New DevExpress.XtraReports.UserDesigner.CommandColorBarItem
        Me.BarSubItem7 = New DevExpress.XtraBars.BarSubItem
        Me.CommandBarItem1 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem2 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem3 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.BarSubItem8 = New DevExpress.XtraBars.BarSubItem
        Me.CommandBarItem4 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem5 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem6 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem7 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.BarSubItem9 = New DevExpress.XtraBars.BarSubItem
        Me.CommandBarItem9 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem10 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem11 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem12 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem13 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem14 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem8 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.BarSubItem10 = New DevExpress.XtraBars.BarSubItem
        Me.CommandBarItem15 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem16 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem17 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem18 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.BarSubItem11 = New DevExpress.XtraBars.BarSubItem
        Me.CommandBarItem19 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem20 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem21 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem22 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.BarSubItem12 = New DevExpress.XtraBars.BarSubItem
        Me.CommandBarItem23 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem24 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem25 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem26 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.BarSubItem13 = New DevExpress.XtraBars.BarSubItem
        Me.CommandBarItem27 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem28 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.BarSubItem14 = New DevExpress.XtraBars.BarSubItem
        Me.CommandBarItem29 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.CommandBarItem30 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.DesignBar2 = New DevExpress.XtraReports.UserDesigner.DesignBar
        Me.DesignBar3 = New DevExpress.XtraReports.UserDesigner.DesignBar
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem
        Me.RecentlyUsedItemsComboBox1 = New DevExpress.XtraReports.UserDesigner.RecentlyUsedItemsComboBox
        Me.BarEditItem2 = New DevExpress.XtraBars.BarEditItem
        Me.DesignRepositoryItemComboBox1 = New DevExpress.XtraReports.UserDesigner.DesignRepositoryItemComboBox
        Me.DesignBar4 = New DevExpress.XtraReports.UserDesigner.DesignBar
        Me.DesignBar6 = New DevExpress.XtraReports.UserDesigner.DesignBar
        Me.CommandBarItem44 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.XrZoomBarEditItem1 = New DevExpress.XtraReports.UserDesigner.XRZoomBarEditItem
        Me.DesignRepositoryItemComboBox2 = New DevExpress.XtraReports.UserDesigner.DesignRepositoryItemComboBox
        Me.CommandBarItem45 = New DevExpress.XtraReports.UserDesigner.CommandBarItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.bttnRemoveStatic = New DevExpress.XtraEditors.SimpleButton
        Me.bttnEditAddStatic = New DevExpress.XtraEditors.ButtonEdit
        Me.comboCalcStatic = New DevExpress.XtraEditors.ComboBoxEdit
        Me.PanelControl27 = New DevExpress.XtraEditors.PanelControl
        Me.bttnEditRenameStatic = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl28 = New DevExpress.XtraEditors.PanelControl
        Me.bttnEditRenameFormula = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.Bar2 = New DevExpress.XtraBars.Bar
        Me.barBttnThread = New DevExpress.XtraBars.BarButtonItem
        Me.barProgressPreview = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemProgressBar2 = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.tabcontrolReports = New DevExpress.XtraTab.XtraTabControl
        Me.tabpageDesign = New DevExpress.XtraTab.XtraTabPage
        Me.tabpageRelationships = New DevExpress.XtraTab.XtraTabPage
        Me.PrintPreviewRepositoryItemComboBox1 = New DevExpress.XtraPrinting.Preview.PrintPreviewRepositoryItemComboBox
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.tabpageReportEdit = New DevExpress.XtraTab.XtraTabPage
        Me.pnlFieldView = New DevExpress.XtraEditors.PanelControl
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.PanelControl9 = New DevExpress.XtraEditors.PanelControl
        Me.pnlFormulaCalc = New DevExpress.XtraEditors.PanelControl
        Me.pnlIf = New DevExpress.XtraEditors.PanelControl
        Me.lookupThenField = New DevExpress.XtraEditors.LookUpEdit
        Me.txtThenValue = New DevExpress.XtraEditors.TextEdit
        Me.bttnPopupSave = New DevExpress.XtraEditors.SimpleButton
        Me.comboThenValue = New DevExpress.XtraEditors.ComboBoxEdit
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.bttnLOrEqual = New DevExpress.XtraEditors.SimpleButton
        Me.bttnOr = New DevExpress.XtraEditors.SimpleButton
        Me.bttnAnd = New DevExpress.XtraEditors.SimpleButton
        Me.bttnGThan = New DevExpress.XtraEditors.SimpleButton
        Me.bttnNotEqual = New DevExpress.XtraEditors.SimpleButton
        Me.bttnGOrEqual = New DevExpress.XtraEditors.SimpleButton
        Me.bttnEquals = New DevExpress.XtraEditors.SimpleButton
        Me.bttnLThan = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.comboThenType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.txtCalc = New DevExpress.XtraEditors.TextEdit
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.lookupFormulaField = New DevExpress.XtraEditors.LookUpEdit
        Me.comboCalcTotal = New DevExpress.XtraEditors.ComboBoxEdit
        Me.comboCalcFormulae = New DevExpress.XtraEditors.ComboBoxEdit
        Me.bttnCalcMinus = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalcBack = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalcDivide = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalcPlus = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalcClear = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalcMult = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalcRBracket = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalc9 = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalcPower = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalc6 = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalcLBracket = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalc3 = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalcPoint = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalc4 = New DevExpress.XtraEditors.SimpleButton
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.PanelControl10 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.pnlFormulaNew = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl15 = New DevExpress.XtraEditors.PanelControl
        Me.comboTotEvalType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.lookupFieldTotEval = New DevExpress.XtraEditors.LookUpEdit
        Me.comboGroupTotEval = New DevExpress.XtraEditors.ComboBoxEdit
        Me.comboGroupTotReset = New DevExpress.XtraEditors.ComboBoxEdit
        Me.comboTotResetType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.lookupFieldTotReset = New DevExpress.XtraEditors.LookUpEdit
        Me.bttnEditTotal = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl16 = New DevExpress.XtraEditors.PanelControl
        Me.pnlCalcIf = New DevExpress.XtraEditors.PanelControl
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.repoZoom = New DevExpress.XtraEditors.Repository.RepositoryItemZoomTrackBar
        Me.barEditGridSize = New DevExpress.XtraBars.BarEditItem
        Me.repoSpinEdit = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
        Me.bttnFormulaEdit = New DevExpress.XtraEditors.SimpleButton
        Me.lookupFieldSubject = New DevExpress.XtraEditors.LookUpEdit
        Me.bttnFormTxt = New DevExpress.XtraEditors.ButtonEdit
        Me.tabControlEdit = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.PanelControl20 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl19 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl18 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl17 = New DevExpress.XtraEditors.PanelControl
        Me.tabPageFormulae = New DevExpress.XtraTab.XtraTabPage
        Me.PanelControl22 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl21 = New DevExpress.XtraEditors.PanelControl
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.PanelControl23 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl24 = New DevExpress.XtraEditors.PanelControl
        Me.bttnAddParameter = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl26 = New DevExpress.XtraEditors.PanelControl
        Me.bttnRemoveParameter = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl25 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.gridParamFields = New DevExpress.XtraGrid.GridControl
        Me.gridViewParamFields = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.gridReportParam = New DevExpress.XtraGrid.GridControl
        Me.gridViewReportParam = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.repoParamOp = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.timerPreview = New System.Windows.Forms.Timer(Me.components)
        Me.progressBarReport = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemProgressBar1 = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
        Me.XrDesignDockManager1 = New DevExpress.XtraReports.UserDesigner.XRDesignDockManager
        Me.ToolBoxDockPanel1 = New DevExpress.XtraReports.UserDesigner.ToolBoxDockPanel
        Me.DesignControlContainer2 = New DevExpress.XtraReports.UserDesigner.DesignControlContainer
        Me.panelContainer1 = New DevExpress.XtraBars.Docking.DockPanel
        Me.panelContainer2 = New DevExpress.XtraBars.Docking.DockPanel
        Me.ReportExplorerDockPanel2 = New DevExpress.XtraReports.UserDesigner.ReportExplorerDockPanel
        Me.ReportExplorerDockPanel2_Container = New DevExpress.XtraReports.UserDesigner.DesignControlContainer
        Me.FieldListDockPanel1 = New DevExpress.XtraReports.UserDesigner.FieldListDockPanel
        Me.FieldListDockPanel1_Container = New DevExpress.XtraReports.UserDesigner.DesignControlContainer
        Me.PropertyGridDockPanel1 = New DevExpress.XtraReports.UserDesigner.PropertyGridDockPanel
        Me.PropertyGridDockPanel1_Container = New DevExpress.XtraReports.UserDesigner.DesignControlContainer
        Me.gridFormulaDetail = New DevExpress.XtraGrid.GridControl
        Me.gridviewFormulaDetail = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl
        Me.repoButtonEditFormula = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.lookupElseField = New DevExpress.XtraEditors.LookUpEdit
        Me.txtElseValue = New DevExpress.XtraEditors.TextEdit
        Me.comboElseValue = New DevExpress.XtraEditors.ComboBoxEdit
        Me.comboElseType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.pnlConditions = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.pnlSaveCancel = New DevExpress.XtraEditors.PanelControl
        Me.bttnAddConditon = New DevExpress.XtraEditors.SimpleButton
        Me.bttnRemoveCondition = New DevExpress.XtraEditors.SimpleButton
        Me.pnlEditNew = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl11 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.bttnPopupCancel = New DevExpress.XtraEditors.SimpleButton
        Me.bttnEditCalcFormula = New DevExpress.XtraEditors.ButtonEdit
        Me.bttnEditFormula = New DevExpress.XtraEditors.ButtonEdit
        Me.tabpageReportMaintenance = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl3 = New DevExpress.XtraEditors.SplitContainerControl
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl
        Me.gridReportsMaint = New DevExpress.XtraGrid.GridControl
        Me.gridviewReportsMaint = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.bttnEditRenameReport = New DevExpress.XtraEditors.ButtonEdit
        Me.bttnRemoveReport = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.radiogroupTotal = New DevExpress.XtraEditors.RadioGroup
        Me.comboTotal = New DevExpress.XtraEditors.ComboBoxEdit
        Me.bttnEditEval = New DevExpress.XtraEditors.ButtonEdit
        Me.bttnEditReset = New DevExpress.XtraEditors.ButtonEdit
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem
        Me.DesignBar5 = New DevExpress.XtraReports.UserDesigner.DesignBar
        Me.pnlDocEdit = New DevExpress.XtraEditors.PanelControl
        Me.designPanel = New DevExpress.XtraReports.UserDesigner.XRDesignPanel
        Me.PanelControl12 = New DevExpress.XtraEditors.PanelControl
        Me.lblReportName = New DevExpress.XtraEditors.LabelControl
        Me.XtraTabControl2 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabPage6 = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl4 = New DevExpress.XtraEditors.SplitContainerControl
        Me.PanelControl14 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.gridStatic = New DevExpress.XtraGrid.GridControl
        Me.gridviewStatic = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.PanelControl13 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.XtraScrollableControl4 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.gridviewSelection = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.gridFormulae.MainView = Me.gridviewFormulae
        Me.gridTotals.MainView = Me.gridviewTotals
        Me.gridSelection.MainView = Me.gridviewSelection
        Me.gridParamFields.MainView = Me.gridViewParamFields
        Me.gridReportParam.MainView = Me.gridViewReportParam
        Me.gridFormulaDetail.MainView = Me.gridviewFormulaDetail
        Me.gridReportsMaint.MainView = Me.gridviewReportsMaint
        Me.gridStatic.MainView = Me.gridviewStatic
        Me.tabcontrolReports.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabpageDesign, Me.tabpageRelationships, Me.tabpageReportEdit, Me.tabpageReportMaintenance})
        Me.tabControlEdit.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.tabPageFormulae, Me.XtraTabPage4})
        Me.XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage5, Me.XtraTabPage6})
        Me.designPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpageDesign.Controls.Add(Me.designPanel)
        Me.tabControlEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpageReportEdit.Controls.Add(Me.tabControlEdit)
        Me.tabcontrolReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.tabcontrolReports)
        Me.tabpageDesign.Text = "Design"
        Me.tabpageRelationships.Name = "tabpageRelationships"
        Me.tabpageRelationships.Text = "Relationships"
        Me.tabpageReportEdit.Name = "tabpageReportEdit"
        Me.tabpageReportEdit.Text = "Report Edit"
        Me.tabpageReportEdit.PageEnabled = False
        Me.tabpageReportMaintenance.Name = "tabpageReportMaintenance"
        Me.tabpageReportMaintenance.Text = "Report Maintenance"
        Me.XtraTabPage1.Text = "Selection"
        Me.XtraTabPage2.Text = "Running Totals"
        Me.tabPageFormulae.Name = "tabPageFormulae"
        Me.tabPageFormulae.Text = "Formulae"
        Me.XtraTabPage4.Text = "Parameters"
        Me.XtraTabPage5.Text = "Report Parameters"
        Me.XtraTabPage6.Text = "Static Values"
        Me.lblReportName.Dock = System.Windows.Forms.DockStyle.Top
        Me.tabpageDesign.Controls.Add(Me.lblReportName)
        '
        'Preview toolbar
        '
        Me.barEditGridSize.Caption = "Grid Size"
        Me.barEditGridSize.Edit = Me.repoSpinEdit
        Me.barEditGridSize.Enabled = False
        Me.barBttnThread.Caption = "Pause Preview"
        Me.barBttnThread.Enabled = False
        Me.barProgressPreview.Caption = "Preview"
        Me.barProgressPreview.Edit = Me.RepositoryItemProgressBar1
        Me.barProgressPreview.Enabled = False
        Me.Bar1.ItemLinks.Add(Me.barEditGridSize)
        Me.Bar1.ItemLinks.Add(Me.barBttnThread)
        Me.Bar1.ItemLinks.Add(Me.barProgressPreview)
        Me.XrDesignBarManager1.DockControls.Add(Me.barDockControlTop)
        Me.XrDesignBarManager1.Bars.Add(Me.Bar1)
        '
        'Editors: the operation lists the code compares against, and one button for each button edit
        '
        Me.comboOperation.Properties.Items.AddRange(New Object() {"Equal To", "Not Equal To", "Less Than", "Less Than Or Equal To", "Greater Than", "Greater Than Or Equal To"})
        Me.repoParamOp.Items.AddRange(New Object() {"Equal To", "Not Equal To", "Less Than", "Less Than Or Equal To", "Greater Than", "Greater Than Or Equal To"})
        Me.comboboxTotalType.Properties.Items.AddRange(New Object() {"Sum", "Average", "Minimum", "Maximum", "Median", "Count", "Distinct Count"})
        Me.comboTotEvalType.Properties.Items.AddRange(New Object() {"For Each Record", "Change Of Field", "Change Of Group", "Formula"})
        Me.comboTotResetType.Properties.Items.AddRange(New Object() {"Never", "Change Of Field", "Change Of Group", "Formula"})
        Me.comboThenType.Properties.Items.AddRange(New Object() {"Defined Value", "Field", "Running Total", "Existing Formula", "Static Value", "Formula"})
        Me.comboElseType.Properties.Items.AddRange(New Object() {"Defined Value", "Field", "Running Total", "Existing Formula", "Static Value", "Formula"})
        Me.radiogroupTotal.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Field"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Formula")})
        Me.radiogroupFormula.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Calculated"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Conditional")})
        Me.bttnAddOp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bttnEditAddStatic.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bttnEditCalcFormula.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bttnEditEval.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bttnEditFormula.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bttnEditRenameFormula.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bttnEditRenameReport.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bttnEditRenameStatic.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bttnEditReset.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bttnFormTxt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.repoButtonEditFormula.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'Selection: the list of conditions, or the editor of one condition
        '
        Me.XtraTabPage1.Controls.AddRange(New System.Windows.Forms.Control() {Me.pnlFormulaEdit, Me.pnlSelectionView})
        Me.pnlSelectionView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSelectionView.Controls.AddRange(New System.Windows.Forms.Control() {Me.gridSelection, Me.listValues, Me.PanelControl8})
        Me.gridSelection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listValues.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelControl8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl8.Height = 30
        Me.PanelControl8.Controls.AddRange(New System.Windows.Forms.Control() {Me.bttnRemoveSelection, Me.bttnEditSelection, Me.bttnAddSelection})
        Me.bttnAddSelection.Dock = System.Windows.Forms.DockStyle.Left
        Me.bttnAddSelection.Text = "Add"
        Me.bttnEditSelection.Dock = System.Windows.Forms.DockStyle.Left
        Me.bttnEditSelection.Text = "Edit"
        Me.bttnRemoveSelection.Dock = System.Windows.Forms.DockStyle.Left
        Me.bttnRemoveSelection.Text = "Remove"
        Me.pnlFormulaEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFormulaEdit.Visible = False
        Me.pnlFormulaEdit.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelControl3, Me.lookupFieldSubject, Me.LabelControl4, Me.comboOperation, Me.LabelControl5, Me.bttnAddOp, Me.listOp, Me.bttnSaveSelection, Me.bttnCancel})
        Me.LabelControl3.Location = New System.Drawing.Point(10, 10)
        Me.LabelControl3.Text = "Field"
        Me.lookupFieldSubject.Location = New System.Drawing.Point(110, 8)
        Me.lookupFieldSubject.Width = 250
        Me.LabelControl4.Location = New System.Drawing.Point(10, 36)
        Me.LabelControl4.Text = "Operation"
        Me.comboOperation.Location = New System.Drawing.Point(110, 34)
        Me.comboOperation.Width = 250
        Me.LabelControl5.Location = New System.Drawing.Point(10, 62)
        Me.LabelControl5.Text = "Values"
        Me.bttnAddOp.Location = New System.Drawing.Point(110, 60)
        Me.bttnAddOp.Width = 250
        Me.listOp.Location = New System.Drawing.Point(110, 86)
        Me.listOp.Size = New System.Drawing.Size(250, 120)
        Me.bttnSaveSelection.Location = New System.Drawing.Point(110, 212)
        Me.bttnSaveSelection.Text = "Save"
        Me.bttnCancel.Location = New System.Drawing.Point(190, 212)
        Me.bttnCancel.Text = "Cancel"
        '
        'Running totals: the list, its buttons, and the editors of one total
        '
        Me.XtraTabPage2.Controls.AddRange(New System.Windows.Forms.Control() {Me.gridTotals, Me.pnlTotalAdd, Me.pnlNewTotal})
        Me.gridTotals.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTotalAdd.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTotalAdd.Height = 30
        Me.pnlTotalAdd.Controls.AddRange(New System.Windows.Forms.Control() {Me.bttnRemoveTotal, Me.bttnEditTotal, Me.bttnNewTotal})
        Me.bttnNewTotal.Dock = System.Windows.Forms.DockStyle.Left
        Me.bttnNewTotal.Text = "New"
        Me.bttnEditTotal.Dock = System.Windows.Forms.DockStyle.Left
        Me.bttnEditTotal.Text = "Edit"
        Me.bttnRemoveTotal.Dock = System.Windows.Forms.DockStyle.Left
        Me.bttnRemoveTotal.Text = "Remove"
        Me.pnlNewTotal.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlNewTotal.Width = 380
        Me.pnlNewTotal.Controls.AddRange(New System.Windows.Forms.Control() {Me.radiogroupTotal, Me.lblValue, Me.lookupTotal, Me.comboTotal, Me.LabelControl13, Me.comboboxTotalType, Me.LabelControl1, Me.comboTotEvalType, Me.lookupFieldTotEval, Me.comboGroupTotEval, Me.bttnEditEval, Me.LabelControl2, Me.comboTotResetType, Me.lookupFieldTotReset, Me.comboGroupTotReset, Me.bttnEditReset, Me.bttnAddTotal, Me.bttnTotalCancel})
        Me.radiogroupTotal.Location = New System.Drawing.Point(110, 6)
        Me.radiogroupTotal.Size = New System.Drawing.Size(200, 24)
        Me.lblValue.Location = New System.Drawing.Point(10, 40)
        Me.lblValue.Text = "Field"
        Me.lookupTotal.Location = New System.Drawing.Point(110, 38)
        Me.lookupTotal.Width = 250
        Me.comboTotal.Location = New System.Drawing.Point(110, 38)
        Me.comboTotal.Width = 250
        Me.comboTotal.Visible = False
        Me.LabelControl13.Location = New System.Drawing.Point(10, 66)
        Me.LabelControl13.Text = "Total Type"
        Me.comboboxTotalType.Location = New System.Drawing.Point(110, 64)
        Me.comboboxTotalType.Width = 250
        Me.LabelControl1.Location = New System.Drawing.Point(10, 92)
        Me.LabelControl1.Text = "Evaluate"
        Me.comboTotEvalType.Location = New System.Drawing.Point(110, 90)
        Me.comboTotEvalType.Width = 250
        Me.lookupFieldTotEval.Location = New System.Drawing.Point(110, 116)
        Me.lookupFieldTotEval.Width = 250
        Me.comboGroupTotEval.Location = New System.Drawing.Point(110, 116)
        Me.comboGroupTotEval.Width = 250
        Me.bttnEditEval.Location = New System.Drawing.Point(110, 116)
        Me.bttnEditEval.Width = 250
        Me.LabelControl2.Location = New System.Drawing.Point(10, 144)
        Me.LabelControl2.Text = "Reset"
        Me.comboTotResetType.Location = New System.Drawing.Point(110, 142)
        Me.comboTotResetType.Width = 250
        Me.lookupFieldTotReset.Location = New System.Drawing.Point(110, 168)
        Me.lookupFieldTotReset.Width = 250
        Me.comboGroupTotReset.Location = New System.Drawing.Point(110, 168)
        Me.comboGroupTotReset.Width = 250
        Me.bttnEditReset.Location = New System.Drawing.Point(110, 168)
        Me.bttnEditReset.Width = 250
        Me.bttnAddTotal.Location = New System.Drawing.Point(110, 198)
        Me.bttnAddTotal.Text = "Add"
        Me.bttnTotalCancel.Location = New System.Drawing.Point(190, 198)
        Me.bttnTotalCancel.Text = "Cancel"
        '
        'Formulae: the list and its buttons on the left, a formula's rows on the right, and the
        'calculator that opens over the rows
        '
        Me.tabPageFormulae.Controls.AddRange(New System.Windows.Forms.Control() {Me.PopupContainerControl1, Me.gridFormulaDetail, Me.pnlFormulaNew})
        Me.gridFormulaDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFormulaNew.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlFormulaNew.Width = 260
        Me.pnlFormulaNew.Enabled = False
        Me.pnlFormulaNew.Controls.AddRange(New System.Windows.Forms.Control() {Me.gridFormulae, Me.pnlConditions, Me.pnlSaveCancel, Me.pnlEditNew})
        Me.gridFormulae.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlEditNew.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlEditNew.Height = 112
        Me.pnlEditNew.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtNewFormula, Me.bttnNewFormula, Me.radiogroupFormula, Me.bttnFormulaEdit, Me.bttnRemoveFormula, Me.LabelControl20, Me.bttnEditRenameFormula})
        Me.txtNewFormula.Location = New System.Drawing.Point(5, 5)
        Me.txtNewFormula.Width = 160
        Me.bttnNewFormula.Location = New System.Drawing.Point(170, 3)
        Me.bttnNewFormula.Text = "New"
        Me.radiogroupFormula.Location = New System.Drawing.Point(5, 30)
        Me.radiogroupFormula.Size = New System.Drawing.Size(200, 24)
        Me.bttnFormulaEdit.Location = New System.Drawing.Point(5, 58)
        Me.bttnFormulaEdit.Text = "Edit"
        Me.bttnRemoveFormula.Location = New System.Drawing.Point(85, 58)
        Me.bttnRemoveFormula.Text = "Remove"
        Me.LabelControl20.Location = New System.Drawing.Point(5, 88)
        Me.LabelControl20.Text = "Rename"
        Me.bttnEditRenameFormula.Location = New System.Drawing.Point(70, 86)
        Me.bttnEditRenameFormula.Width = 180
        Me.pnlSaveCancel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlSaveCancel.Height = 32
        Me.pnlSaveCancel.Visible = False
        Me.pnlSaveCancel.Controls.AddRange(New System.Windows.Forms.Control() {Me.bttnSaveFormula, Me.bttnCancelFormula})
        Me.bttnSaveFormula.Location = New System.Drawing.Point(6, 4)
        Me.bttnSaveFormula.Text = "Save"
        Me.bttnCancelFormula.Location = New System.Drawing.Point(87, 4)
        Me.bttnCancelFormula.Text = "Cancel"
        Me.pnlConditions.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlConditions.Height = 215
        Me.pnlConditions.Visible = False
        Me.pnlConditions.Controls.AddRange(New System.Windows.Forms.Control() {Me.bttnAddConditon, Me.bttnRemoveCondition, Me.LabelControl9, Me.PanelControl6})
        Me.bttnAddConditon.Location = New System.Drawing.Point(3, 3)
        Me.bttnAddConditon.Size = New System.Drawing.Size(110, 31)
        Me.bttnAddConditon.Text = "Add Condition"
        Me.bttnAddConditon.Enabled = False
        Me.bttnRemoveCondition.Location = New System.Drawing.Point(3, 40)
        Me.bttnRemoveCondition.Size = New System.Drawing.Size(110, 31)
        Me.bttnRemoveCondition.Text = "Remove Condition"
        Me.bttnRemoveCondition.Enabled = False
        Me.LabelControl9.Location = New System.Drawing.Point(9, 86)
        Me.LabelControl9.Text = "Else"
        Me.PanelControl6.Location = New System.Drawing.Point(9, 105)
        Me.PanelControl6.Size = New System.Drawing.Size(141, 100)
        Me.PanelControl6.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelControl10, Me.comboElseType, Me.LabelControl11, Me.txtElseValue, Me.comboElseValue, Me.lookupElseField, Me.bttnEditFormula})
        Me.LabelControl10.Location = New System.Drawing.Point(5, 5)
        Me.LabelControl10.Text = "Type"
        Me.comboElseType.Location = New System.Drawing.Point(5, 21)
        Me.LabelControl11.Location = New System.Drawing.Point(5, 47)
        Me.LabelControl11.Text = "Value"
        Me.txtElseValue.Location = New System.Drawing.Point(5, 63)
        Me.comboElseValue.Location = New System.Drawing.Point(5, 63)
        Me.comboElseValue.Visible = False
        Me.lookupElseField.Location = New System.Drawing.Point(5, 63)
        Me.lookupElseField.Visible = False
        Me.bttnEditFormula.Location = New System.Drawing.Point(5, 63)
        Me.bttnEditFormula.Visible = False
        Me.PopupContainerControl1.Location = New System.Drawing.Point(260, 40)
        Me.PopupContainerControl1.Size = New System.Drawing.Size(569, 140)
        Me.PopupContainerControl1.Controls.Add(Me.pnlFormulaCalc)
        Me.pnlFormulaCalc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFormulaCalc.Controls.AddRange(New System.Windows.Forms.Control() {Me.PanelControl11, Me.pnlIf, Me.PanelControl5})
        Me.PanelControl11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl11.Controls.AddRange(New System.Windows.Forms.Control() {Me.bttnPopupSave, Me.bttnPopupCancel})
        Me.bttnPopupSave.Location = New System.Drawing.Point(4, 50)
        Me.bttnPopupSave.Size = New System.Drawing.Size(56, 39)
        Me.bttnPopupSave.Text = "Save"
        Me.bttnPopupCancel.Location = New System.Drawing.Point(4, 92)
        Me.bttnPopupCancel.Size = New System.Drawing.Size(56, 39)
        Me.bttnPopupCancel.Text = "Cancel"
        Me.pnlIf.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlIf.Width = 152
        Me.pnlIf.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelControl14, Me.comboThenType, Me.txtThenValue, Me.comboThenValue, Me.lookupThenField, Me.bttnEditCalcFormula, Me.PanelControl4})
        Me.LabelControl14.Location = New System.Drawing.Point(6, 5)
        Me.LabelControl14.Text = "Then"
        Me.comboThenType.Location = New System.Drawing.Point(38, 3)
        Me.comboThenType.Width = 107
        Me.txtThenValue.Location = New System.Drawing.Point(38, 26)
        Me.txtThenValue.Width = 107
        Me.comboThenValue.Location = New System.Drawing.Point(38, 26)
        Me.comboThenValue.Width = 107
        Me.comboThenValue.Visible = False
        Me.lookupThenField.Location = New System.Drawing.Point(38, 26)
        Me.lookupThenField.Width = 107
        Me.lookupThenField.Visible = False
        Me.bttnEditCalcFormula.Location = New System.Drawing.Point(38, 26)
        Me.bttnEditCalcFormula.Width = 107
        Me.bttnEditCalcFormula.Visible = False
        Me.PanelControl4.Location = New System.Drawing.Point(4, 50)
        Me.PanelControl4.Size = New System.Drawing.Size(143, 60)
        Me.PanelControl4.Controls.AddRange(New System.Windows.Forms.Control() {Me.bttnEquals, Me.bttnGOrEqual, Me.bttnLOrEqual, Me.bttnAnd, Me.bttnNotEqual, Me.bttnGThan, Me.bttnLThan, Me.bttnOr})
        Me.bttnEquals.Location = New System.Drawing.Point(5, 4)
        Me.bttnEquals.Size = New System.Drawing.Size(28, 25)
        Me.bttnEquals.Text = "="
        Me.bttnGOrEqual.Location = New System.Drawing.Point(35, 4)
        Me.bttnGOrEqual.Size = New System.Drawing.Size(28, 25)
        Me.bttnGOrEqual.Text = ">="
        Me.bttnLOrEqual.Location = New System.Drawing.Point(65, 4)
        Me.bttnLOrEqual.Size = New System.Drawing.Size(28, 25)
        Me.bttnLOrEqual.Text = "<="
        Me.bttnAnd.Location = New System.Drawing.Point(95, 4)
        Me.bttnAnd.Size = New System.Drawing.Size(42, 25)
        Me.bttnAnd.Text = "And"
        Me.bttnNotEqual.Location = New System.Drawing.Point(5, 29)
        Me.bttnNotEqual.Size = New System.Drawing.Size(28, 25)
        Me.bttnNotEqual.Text = "<>"
        Me.bttnGThan.Location = New System.Drawing.Point(35, 29)
        Me.bttnGThan.Size = New System.Drawing.Size(28, 25)
        Me.bttnGThan.Text = ">"
        Me.bttnLThan.Location = New System.Drawing.Point(65, 29)
        Me.bttnLThan.Size = New System.Drawing.Size(28, 25)
        Me.bttnLThan.Text = "<"
        Me.bttnOr.Location = New System.Drawing.Point(95, 29)
        Me.bttnOr.Size = New System.Drawing.Size(42, 25)
        Me.bttnOr.Text = "Or"
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl5.Width = 352
        Me.PanelControl5.Controls.AddRange(New System.Windows.Forms.Control() {Me.PanelControl16, Me.PanelControl3})
        Me.PanelControl16.Location = New System.Drawing.Point(5, 3)
        Me.PanelControl16.Size = New System.Drawing.Size(341, 23)
        Me.PanelControl16.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtCalc, Me.pnlCalcIf})
        Me.txtCalc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCalcIf.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlCalcIf.Width = 15
        Me.pnlCalcIf.Controls.Add(Me.LabelControl7)
        Me.LabelControl7.Text = "If"
        Me.PanelControl3.Location = New System.Drawing.Point(5, 27)
        Me.PanelControl3.Size = New System.Drawing.Size(341, 106)
        Me.PanelControl3.Controls.AddRange(New System.Windows.Forms.Control() {Me.bttnCalcClear, Me.bttnCalcBack, Me.lookupFormulaField, Me.comboCalcTotal, Me.comboCalcFormulae, Me.comboCalcStatic, Me.bttnFormTxt, Me.bttnCalcLBracket, Me.bttnCalcRBracket, Me.bttnCalcPower})
        Me.PanelControl3.Controls.AddRange(New System.Windows.Forms.Control() {Me.bttnCalc7, Me.bttnCalc8, Me.bttnCalc9, Me.bttnCalcDivide, Me.bttnCalc4, Me.bttnCalc5, Me.bttnCalc6, Me.bttnCalcMult, Me.bttnCalc1, Me.bttnCalc2, Me.bttnCalc3, Me.bttnCalcMinus, Me.bttnCalc0, Me.bttnCalcPoint, Me.bttnCalcPlus})
        Me.bttnCalcClear.Location = New System.Drawing.Point(6, 3)
        Me.bttnCalcClear.Size = New System.Drawing.Size(66, 25)
        Me.bttnCalcClear.Text = "Clear"
        Me.bttnCalcBack.Location = New System.Drawing.Point(78, 3)
        Me.bttnCalcBack.Size = New System.Drawing.Size(64, 25)
        Me.bttnCalcBack.Text = "Backspace"
        Me.lookupFormulaField.Location = New System.Drawing.Point(5, 32)
        Me.comboCalcTotal.Location = New System.Drawing.Point(111, 32)
        Me.comboCalcFormulae.Location = New System.Drawing.Point(5, 57)
        Me.comboCalcStatic.Location = New System.Drawing.Point(111, 57)
        Me.bttnFormTxt.Location = New System.Drawing.Point(111, 81)
        Me.bttnCalcLBracket.Location = New System.Drawing.Point(5, 81)
        Me.bttnCalcLBracket.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalcLBracket.Text = "("
        Me.bttnCalcRBracket.Location = New System.Drawing.Point(35, 81)
        Me.bttnCalcRBracket.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalcRBracket.Text = ")"
        Me.bttnCalcPower.Location = New System.Drawing.Point(65, 81)
        Me.bttnCalcPower.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalcPower.Text = "^"
        Me.bttnCalc7.Location = New System.Drawing.Point(219, 3)
        Me.bttnCalc7.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalc7.Text = "7"
        Me.bttnCalc8.Location = New System.Drawing.Point(249, 3)
        Me.bttnCalc8.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalc8.Text = "8"
        Me.bttnCalc9.Location = New System.Drawing.Point(279, 3)
        Me.bttnCalc9.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalc9.Text = "9"
        Me.bttnCalcDivide.Location = New System.Drawing.Point(308, 3)
        Me.bttnCalcDivide.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalcDivide.Text = "/"
        Me.bttnCalc4.Location = New System.Drawing.Point(219, 28)
        Me.bttnCalc4.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalc4.Text = "4"
        Me.bttnCalc5.Location = New System.Drawing.Point(249, 28)
        Me.bttnCalc5.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalc5.Text = "5"
        Me.bttnCalc6.Location = New System.Drawing.Point(279, 28)
        Me.bttnCalc6.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalc6.Text = "6"
        Me.bttnCalcMult.Location = New System.Drawing.Point(308, 28)
        Me.bttnCalcMult.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalcMult.Text = "*"
        Me.bttnCalc1.Location = New System.Drawing.Point(219, 53)
        Me.bttnCalc1.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalc1.Text = "1"
        Me.bttnCalc2.Location = New System.Drawing.Point(249, 53)
        Me.bttnCalc2.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalc2.Text = "2"
        Me.bttnCalc3.Location = New System.Drawing.Point(279, 53)
        Me.bttnCalc3.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalc3.Text = "3"
        Me.bttnCalcMinus.Location = New System.Drawing.Point(308, 53)
        Me.bttnCalcMinus.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalcMinus.Text = "-"
        Me.bttnCalc0.Location = New System.Drawing.Point(249, 78)
        Me.bttnCalc0.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalc0.Text = "0"
        Me.bttnCalcPoint.Location = New System.Drawing.Point(279, 78)
        Me.bttnCalcPoint.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalcPoint.Text = "."
        Me.bttnCalcPlus.Location = New System.Drawing.Point(308, 78)
        Me.bttnCalcPlus.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalcPlus.Text = "+"
        '
        'Parameters: the fields on the left, the report's parameters on the right; static values
        '
        Me.XtraTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabPage4.Controls.Add(Me.XtraTabControl2)
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabPage5.Controls.Add(Me.SplitContainerControl1)
        Me.SplitContainerControl1.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.gridParamFields, Me.bttnAddParameter})
        Me.gridParamFields.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bttnAddParameter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bttnAddParameter.Text = "Add Parameter"
        Me.SplitContainerControl1.Panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.gridReportParam, Me.bttnRemoveParameter})
        Me.gridReportParam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bttnRemoveParameter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bttnRemoveParameter.Text = "Remove Parameter"
        Me.XtraTabPage6.Controls.AddRange(New System.Windows.Forms.Control() {Me.gridStatic, Me.PanelControl27})
        Me.gridStatic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl27.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl27.Height = 30
        Me.PanelControl27.Controls.AddRange(New System.Windows.Forms.Control() {Me.bttnRemoveStatic, Me.bttnEditRenameStatic, Me.LabelControl19, Me.bttnEditAddStatic, Me.LabelControl18})
        Me.LabelControl18.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelControl18.Text = "Add"
        Me.bttnEditAddStatic.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelControl19.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelControl19.Text = "Rename"
        Me.bttnEditRenameStatic.Dock = System.Windows.Forms.DockStyle.Left
        Me.bttnRemoveStatic.Dock = System.Windows.Forms.DockStyle.Left
        Me.bttnRemoveStatic.Text = "Remove"
        '
        'Report maintenance
        '
        Me.tabpageReportMaintenance.Controls.AddRange(New System.Windows.Forms.Control() {Me.gridReportsMaint, Me.PanelControl7})
        Me.gridReportsMaint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl7.Height = 30
        Me.PanelControl7.Controls.AddRange(New System.Windows.Forms.Control() {Me.bttnEditRenameReport, Me.LabelControl16, Me.bttnRemoveReport})
        Me.bttnRemoveReport.Dock = System.Windows.Forms.DockStyle.Left
        Me.bttnRemoveReport.Text = "Remove Report"
        Me.LabelControl16.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelControl16.Text = "Rename"
        Me.bttnEditRenameReport.Dock = System.Windows.Forms.DockStyle.Left
        Me.bttnEditRenameReport.Width = 200
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "frmReports2"
    End Sub
End Class
