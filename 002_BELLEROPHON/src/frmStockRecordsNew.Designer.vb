Partial Class frmStockRecordsNew
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockRecordsNew))
        Me.txtSDesc = New DevExpress.XtraEditors.TextEdit
        Me.lblShortDesc = New DevExpress.XtraEditors.LabelControl
        Me.txtStockCode = New DevExpress.XtraEditors.TextEdit
        Me.spCMain = New DevExpress.XtraEditors.SplitContainerControl
        Me.splitContainer1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.pbCopy = New DevExpress.XtraEditors.ProgressBarControl
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.btnUpdate = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.chSetAllNotDone = New DevExpress.XtraEditors.CheckEdit
        Me.chTabDone = New DevExpress.XtraEditors.CheckEdit
        Me.chSetAllDone = New DevExpress.XtraEditors.CheckEdit
        Me.chSetTabNotDone = New DevExpress.XtraEditors.CheckEdit
        Me.tcMain = New DevExpress.XtraTab.XtraTabControl
        Me.tbDetails = New DevExpress.XtraTab.XtraTabPage
        Me.lblBOMGrid = New System.Windows.Forms.Label
        Me.PopupColours = New DevExpress.XtraEditors.PopupContainerControl
        Me.grdCColoursPopup = New DevExpress.XtraGrid.GridControl
        Me.grdViewColoursPopup = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridView7 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.bulkCopyPopup = New DevExpress.XtraEditors.PopupContainerControl
        Me.grdCBulkCopy = New DevExpress.XtraGrid.GridControl
        Me.grdViewBulkCopy = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.BOMPopUP = New DevExpress.XtraEditors.PopupContainerControl
        Me.grdCBOMResults = New DevExpress.XtraGrid.GridControl
        Me.grdViewBOMResults = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RangesPopUP = New DevExpress.XtraEditors.PopupContainerControl
        Me.grdCRangesPopup = New DevExpress.XtraGrid.GridControl
        Me.grdViewRangesPopup = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.tbStructure = New DevExpress.XtraTab.XtraTabPage
        Me.tbRouting = New DevExpress.XtraTab.XtraTabPage
        Me.tbColours = New DevExpress.XtraTab.XtraTabPage
        Me.tbRanges = New DevExpress.XtraTab.XtraTabPage
        Me.tbBOM = New DevExpress.XtraTab.XtraTabPage
        Me.tbLevels = New DevExpress.XtraTab.XtraTabPage
        Me.tbCosting = New DevExpress.XtraTab.XtraTabPage
        Me.tbOrders = New DevExpress.XtraTab.XtraTabPage
        Me.tbDocuments = New DevExpress.XtraTab.XtraTabPage
        Me.spCSideBar = New DevExpress.XtraEditors.SplitContainerControl
        Me.btnPrevCode = New DevExpress.XtraEditors.SimpleButton
        Me.btnRecordSearch = New DevExpress.XtraEditors.SimpleButton
        Me.chLBCatalogues = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.LabelControl = New DevExpress.XtraEditors.LabelControl
        Me.txtDescSearch = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.cboxProdTypeSearch = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.chLBSearchBy = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.chFuzzy = New DevExpress.XtraEditors.CheckEdit
        Me.chUnPub = New DevExpress.XtraEditors.CheckEdit
        Me.txtStockSearch = New DevExpress.XtraEditors.TextEdit
        Me.grdStockSearch = New DevExpress.XtraGrid.GridControl
        Me.grdViewStockSearch = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.txtNumFound = New DevExpress.XtraEditors.TextEdit
        Me.rbPgDetails = New DevExpress.XtraBars.Ribbon.RibbonControl
        Me.rbLevItemTypeSearch = New DevExpress.XtraBars.BarEditItem
        Me.repBOMStockType = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
        Me.rbStockSearch = New DevExpress.XtraBars.BarEditItem
        Me.repForBOMSearch = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.rbBOMCompSearch = New DevExpress.XtraBars.BarEditItem
        Me.repForBOMCompSearch = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.rbRepBOMComp = New DevExpress.XtraBars.BarEditItem
        Me.repForRepComp = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.brBOMReplace = New DevExpress.XtraBars.BarButtonItem
        Me.rbTxtNewItem = New DevExpress.XtraBars.BarEditItem
        Me.repDetTxtStock = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.rbBtnNewItem = New DevExpress.XtraBars.BarButtonItem
        Me.rbBtnImportCode = New DevExpress.XtraBars.BarButtonItem
        Me.rbBtnCopyCode = New DevExpress.XtraBars.BarButtonItem
        Me.rbBtnUniqueCode = New DevExpress.XtraBars.BarButtonItem
        Me.rbTxtCopyTo = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem
        Me.rbTxtNewDesc = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.brBtnMenuNew = New DevExpress.XtraBars.BarButtonItem
        Me.brBtnMenuCopy = New DevExpress.XtraBars.BarButtonItem
        Me.brBtnMenuImport = New DevExpress.XtraBars.BarButtonItem
        Me.rbTxtDPower = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem
        Me.BarEditItem2 = New DevExpress.XtraBars.BarEditItem
        Me.repForPercOrMoney = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
        Me.brPriceChange = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemSpinEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
        Me.rbBtnCopyRouting = New DevExpress.XtraBars.BarButtonItem
        Me.brTxtRouting = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.brSelRanges = New DevExpress.XtraBars.BarEditItem
        Me.repForRangesCopyGrid = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
        Me.brBtnSelectRanges = New DevExpress.XtraBars.BarButtonItem
        Me.brBtnListByPerc = New DevExpress.XtraBars.BarButtonItem
        Me.brBtnRemRange = New DevExpress.XtraBars.BarButtonItem
        Me.brBtnChangeAllProd = New DevExpress.XtraBars.BarButtonItem
        Me.brBtnClear = New DevExpress.XtraBars.BarButtonItem
        Me.brRRdGrp = New DevExpress.XtraBars.BarEditItem
        Me.brBOMBtn1 = New DevExpress.XtraBars.BarButtonItem
        Me.brBOMStockType = New DevExpress.XtraBars.BarEditItem
        Me.repBOMStockType2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
        Me.brBOMX = New DevExpress.XtraBars.BarEditItem
        Me.repForBOMX = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.brBOMY = New DevExpress.XtraBars.BarEditItem
        Me.repForBOMY = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.rbBOMCompSearch2 = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemTextEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.brBOMMatType = New DevExpress.XtraBars.BarEditItem
        Me.repForBOMMatType = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
        Me.brSearchBtnBOMTools = New DevExpress.XtraBars.BarButtonItem
        Me.brBOMMenuSearch = New DevExpress.XtraBars.BarButtonItem
        Me.brBOMMenuReplace = New DevExpress.XtraBars.BarButtonItem
        Me.btTxtColCopyProd = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemTextEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.btBtnColCopy = New DevExpress.XtraBars.BarButtonItem
        Me.btBtnRoutCopy = New DevExpress.XtraBars.BarButtonItem
        Me.btTxtRoutCopyProd = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemTextEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.brBtnStrucCopy = New DevExpress.XtraBars.BarButtonItem
        Me.brTxtStrucCopyProd = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemTextEdit8 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.BarStaticItem4 = New DevExpress.XtraBars.BarStaticItem
        Me.chRouteRoundPrice = New DevExpress.XtraBars.BarEditItem
        Me.repForRouteRoundPrice = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.BarStaticItem5 = New DevExpress.XtraBars.BarStaticItem
        Me.brRangesPriceChange2 = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemSpinEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
        Me.BarButtonGroup1 = New DevExpress.XtraBars.BarButtonGroup
        Me.brBtnNewItemCancel = New DevExpress.XtraBars.BarButtonItem
        Me.BarStaticItem6 = New DevExpress.XtraBars.BarStaticItem
        Me.BarStaticItem7 = New DevExpress.XtraBars.BarStaticItem
        Me.BarEditItem3 = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.brChLPrice = New DevExpress.XtraBars.BarEditItem
        Me.repCopyLiftPrice = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.brChDPrice = New DevExpress.XtraBars.BarEditItem
        Me.repCopyDropPrice = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.brChRPrice = New DevExpress.XtraBars.BarEditItem
        Me.repCopyRoundPrice = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.brRGCosting = New DevExpress.XtraBars.BarEditItem
        Me.repForDetailPricing = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
        Me.rgDetailPricing = New DevExpress.XtraBars.BarEditItem
        Me.BarStaticItem8 = New DevExpress.XtraBars.BarStaticItem
        Me.BarStaticItem9 = New DevExpress.XtraBars.BarStaticItem
        Me.brBOMSearchResInfo = New DevExpress.XtraBars.BarStaticItem
        Me.btStrucChkTexture = New DevExpress.XtraBars.BarEditItem
        Me.repForStrucChkTexture = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.btStrucChkPartLabels = New DevExpress.XtraBars.BarEditItem
        Me.repForStrucChkPartLabels = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.btStrucChkSideLabels = New DevExpress.XtraBars.BarEditItem
        Me.repForStrucChkSideLabels = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.BarStaticItem10 = New DevExpress.XtraBars.BarStaticItem
        Me.BarStaticItem11 = New DevExpress.XtraBars.BarStaticItem
        Me.BarStaticItem12 = New DevExpress.XtraBars.BarStaticItem
        Me.btnSelectCopyRanges = New DevExpress.XtraBars.BarButtonItem
        Me.cmbRangesProdType1 = New DevExpress.XtraBars.BarEditItem
        Me.repForRangesProdType1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
        Me.cmbRangesProdType2 = New DevExpress.XtraBars.BarEditItem
        Me.repForRangesProdType2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
        Me.BarButtonGroup2 = New DevExpress.XtraBars.BarButtonGroup
        Me.rdGroupForRangesType = New DevExpress.XtraBars.BarEditItem
        Me.repForRangesBoughtIn = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
        Me.rbRangeProdCode = New DevExpress.XtraBars.BarEditItem
        Me.repForRangeProdCode = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.brRangeBtnTestFilter = New DevExpress.XtraBars.BarButtonItem
        Me.BarStaticItem13 = New DevExpress.XtraBars.BarStaticItem
        Me.brRangeBtnCopy = New DevExpress.XtraBars.BarButtonItem
        Me.brRangeBtnRemove = New DevExpress.XtraBars.BarButtonItem
        Me.pbRangeCopy = New DevExpress.XtraBars.BarEditItem
        Me.repForPbRangeCopy = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
        Me.BarStaticItem14 = New DevExpress.XtraBars.BarStaticItem
        Me.btnRangesChooseFile = New DevExpress.XtraBars.BarButtonItem
        Me.btnRangeCopyResults = New DevExpress.XtraBars.BarButtonItem
        Me.brRangeMenuPricingBtn = New DevExpress.XtraBars.BarButtonItem
        Me.brRangeMenuCopyBtn = New DevExpress.XtraBars.BarButtonItem
        Me.brRangeBtnFilterBy = New DevExpress.XtraBars.BarButtonItem
        Me.brRangeBtnByFile = New DevExpress.XtraBars.BarButtonItem
        Me.BarEditItem4 = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemGridLookUpEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.brRangesCopyFileGrid = New DevExpress.XtraBars.BarEditItem
        Me.repForRangesCopyByFileGrid = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.RepositoryItemGridLookUpEdit3View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.BarEditItem5 = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.grdCopyRanges = New DevExpress.XtraBars.BarEditItem
        Me.brBOMResults = New DevExpress.XtraBars.BarEditItem
        Me.repForBOMSearchResults = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
        Me.rdGroupForRanges = New DevExpress.XtraBars.BarEditItem
        Me.repForRangesFilterType = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
        Me.brProgBarBulkItemCopy = New DevExpress.XtraBars.BarEditItem
        Me.repForProgBarBulkItemCopy = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
        Me.rbBtnChooseBulkCopyFile = New DevExpress.XtraBars.BarButtonItem
        Me.rbBtnStartBulkCopy = New DevExpress.XtraBars.BarButtonItem
        Me.rbBtnCopyBulkCopyResults = New DevExpress.XtraBars.BarButtonItem
        Me.rbChkRepProdBulkCopy = New DevExpress.XtraBars.BarEditItem
        Me.repForBulkCopyReplaceProdType = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.rbChRepMatBulCopy = New DevExpress.XtraBars.BarEditItem
        Me.repForBulkCopyReplaceMatType = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.rbTextBulkCopy = New DevExpress.XtraBars.BarStaticItem
        Me.rbPopUpEditCSVBulkCopy = New DevExpress.XtraBars.BarEditItem
        Me.repForBulkCSVEdit = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
        Me.btBtnColourCopyTools1 = New DevExpress.XtraBars.BarButtonItem
        Me.btBtnColourCopyTools2 = New DevExpress.XtraBars.BarButtonItem
        Me.grdCopyColours = New DevExpress.XtraBars.BarEditItem
        Me.repForColoursCopyPopup = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
        Me.rbCBRangeCatalogue = New DevExpress.XtraBars.BarEditItem
        Me.repForRBCBRangeCatalogue = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.rbDetails = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.rbGrpDetailsMenu = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbGrpNewItem = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbGrpCopyItem = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbGrpCopyItemPricing = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbGrpImportItem = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbGrpCopyItemByFile = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbStructure = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.rbGrpStructureCopy = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbGrpStructureItemSettings = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbRouting = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.rbGrpRoutingCopy = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbColours = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.rbGrpColours1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbGrpColoursCopy = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbGrpColours6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbGrpColours2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbGrpColours3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbGrpColours4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbGrpColours5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbRanges = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.rbGroupRangesMenu = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbGrpRanges = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbGrpRanges2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbGrpRanges3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbGrpRanges7 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbGrpRanges4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbGrpRanges5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbGrpRanges6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbBOM = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.rbGrpBOMMenu = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbGroupBOM2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbGroupBOM = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbGroupBOMSearchRes = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbLevels = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.rbCosting = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.rbOrders = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.rbDocuments = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RepositoryItemGridLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.repForRadioGroupCosting = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
        Me.repGridBomResults = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.RepositoryItemGridLookUpEdit2View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.repForRouteLiftPrice = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.repForRouteDropPrice = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepositoryItemSpinEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
        Me.repCosting = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
        Me.RepositoryItemRadioGroup2 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
        Me.RepositoryItemCheckEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.repForRangesTypeOrMaterial = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
        Me.RepositoryItemGridLookUpEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RepositoryItemGridLookUpEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.RepositoryItemGridLookUpEdit4View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.repForGridSelectCSVBulkCopy = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.RepositoryItemGridLookUpEdit5View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RepositoryItemPopupContainerEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
        Me.RepositoryItemPopupContainerEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
        Me.repForColoursCopyGrid = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
        Me.RepositoryItemGridLookUpEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RepositoryItemCheckedComboBoxEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
        Me.RepositoryItemGridLookUpEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.RepositoryItemGridLookUpEdit6View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RepositoryItemPopupContainerEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
        Me.RepositoryItemPopupContainerEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
        Me.txtRecInfo = New DevExpress.XtraEditors.TextEdit
        Me.pnlRecInfo = New DevExpress.XtraEditors.PanelControl
        Me.chMinimize = New DevExpress.XtraEditors.CheckEdit
        Me.chAutoSave = New DevExpress.XtraEditors.CheckEdit
        Me.btnPrev = New DevExpress.XtraEditors.SimpleButton
        Me.btnNext = New DevExpress.XtraEditors.SimpleButton
        Me.txtRecCount = New DevExpress.XtraEditors.TextEdit
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rcGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbBOMGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.brRangesPriceChange = New DevExpress.XtraBars.BarEditItem
        Me.lblRepProd = New DevExpress.XtraEditors.LabelControl
        Me.lblRepMat = New DevExpress.XtraEditors.LabelControl
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.popUpChTickAll = New DevExpress.XtraBars.BarCheckItem
        Me.popUpUnTickAll = New DevExpress.XtraBars.BarCheckItem
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        CType(Me.txtSDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStockCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spCMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCMain.SuspendLayout()
        CType(Me.splitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitContainer1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.pbCopy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chSetAllNotDone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chTabDone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chSetAllDone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chSetTabNotDone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tcMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcMain.SuspendLayout()
        Me.tbDetails.SuspendLayout()
        CType(Me.PopupColours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupColours.SuspendLayout()
        CType(Me.grdCColoursPopup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewColoursPopup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bulkCopyPopup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bulkCopyPopup.SuspendLayout()
        CType(Me.grdCBulkCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewBulkCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOMPopUP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BOMPopUP.SuspendLayout()
        CType(Me.grdCBOMResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewBOMResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RangesPopUP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RangesPopUP.SuspendLayout()
        CType(Me.grdCRangesPopup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewRangesPopup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spCSideBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCSideBar.SuspendLayout()
        CType(Me.chLBCatalogues, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxProdTypeSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chLBSearchBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chFuzzy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chUnPub.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStockSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdStockSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewStockSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumFound.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repBOMStockType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForBOMSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForBOMCompSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForRepComp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repDetTxtStock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForPercOrMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForRangesCopyGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repBOMStockType2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForBOMX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForBOMY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForBOMMatType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForRouteRoundPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repCopyLiftPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repCopyDropPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repCopyRoundPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForDetailPricing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForStrucChkTexture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForStrucChkPartLabels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForStrucChkSideLabels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForRangesProdType1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForRangesProdType2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForRangesBoughtIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForRangeProdCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForPbRangeCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForRangesCopyByFileGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit3View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForBOMSearchResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForRangesFilterType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForProgBarBulkItemCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForBulkCopyReplaceProdType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForBulkCopyReplaceMatType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForBulkCSVEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForColoursCopyPopup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForRBCBRangeCatalogue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForRadioGroupCosting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repGridBomResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit2View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForRouteLiftPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForRouteDropPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repCosting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForRangesTypeOrMaterial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit4View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForGridSelectCSVBulkCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit5View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPopupContainerEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repForColoursCopyGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckedComboBoxEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit6View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPopupContainerEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPopupContainerEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRecInfo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlRecInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRecInfo.SuspendLayout()
        CType(Me.chMinimize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chAutoSave.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRecCount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtSDesc
        '
        Me.txtSDesc.Location = New System.Drawing.Point(323, 3)
        Me.txtSDesc.Name = "txtSDesc"
        Me.txtSDesc.Properties.MaxLength = 75
        Me.txtSDesc.Size = New System.Drawing.Size(181, 20)
        Me.txtSDesc.TabIndex = 2
        '
        'lblShortDesc
        '
        Me.lblShortDesc.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblShortDesc.Appearance.Options.UseFont = True
        Me.lblShortDesc.Location = New System.Drawing.Point(256, 7)
        Me.lblShortDesc.Name = "lblShortDesc"
        Me.lblShortDesc.Size = New System.Drawing.Size(61, 13)
        Me.lblShortDesc.TabIndex = 3
        Me.lblShortDesc.Text = "Short Desc"
        '
        'txtStockCode
        '
        Me.txtStockCode.Location = New System.Drawing.Point(84, 3)
        Me.txtStockCode.Name = "txtStockCode"
        Me.txtStockCode.Properties.MaxLength = 25
        Me.txtStockCode.Size = New System.Drawing.Size(166, 20)
        Me.txtStockCode.TabIndex = 1
        '
        'spCMain
        '
        Me.spCMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spCMain.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.spCMain.Location = New System.Drawing.Point(0, 115)
        Me.spCMain.Name = "spCMain"
        '
        'spCMain.Panel1
        '
        Me.spCMain.Panel1.Controls.Add(Me.splitContainer1)
        Me.spCMain.Panel1.Text = "Panel1"
        '
        'spCMain.Panel2
        '
        Me.spCMain.Panel2.Controls.Add(Me.spCSideBar)
        Me.spCMain.Panel2.Text = "Panel2"
        Me.spCMain.Size = New System.Drawing.Size(873, 582)
        Me.spCMain.SplitterPosition = 138
        Me.spCMain.TabIndex = 14
        Me.spCMain.Text = "SplitContainerControl2"
        '
        'splitContainer1
        '
        Me.splitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitContainer1.Horizontal = False
        Me.splitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.splitContainer1.Name = "splitContainer1"
        '
        'splitContainer1.Panel1
        '
        Me.splitContainer1.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.splitContainer1.Panel1.Text = "Panel1"
        '
        'splitContainer1.Panel2
        '
        Me.splitContainer1.Panel2.Controls.Add(Me.tcMain)
        Me.splitContainer1.Panel2.Text = "Panel2"
        Me.splitContainer1.Size = New System.Drawing.Size(729, 582)
        Me.splitContainer1.SplitterPosition = 54
        Me.splitContainer1.TabIndex = 16
        Me.splitContainer1.Text = "SplitContainerControl1"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.pbCopy)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox1)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox3)
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelControl2)
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelControl1)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(729, 54)
        Me.FlowLayoutPanel1.TabIndex = 14
        '
        'pbCopy
        '
        Me.pbCopy.Location = New System.Drawing.Point(3, 3)
        Me.pbCopy.Name = "pbCopy"
        Me.pbCopy.Size = New System.Drawing.Size(184, 18)
        Me.pbCopy.TabIndex = 9
        Me.pbCopy.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(193, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 56
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(215, 3)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 57
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.Label1)
        Me.PanelControl2.Controls.Add(Me.LabelControl2)
        Me.PanelControl2.Controls.Add(Me.txtStockCode)
        Me.PanelControl2.Controls.Add(Me.lblShortDesc)
        Me.PanelControl2.Controls.Add(Me.txtSDesc)
        Me.PanelControl2.Controls.Add(Me.btnUpdate)
        Me.PanelControl2.Location = New System.Drawing.Point(3, 27)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(685, 28)
        Me.PanelControl2.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(527, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Label1"
        Me.Label1.Visible = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(3, 7)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(75, 13)
        Me.LabelControl2.TabIndex = 7
        Me.LabelControl2.Text = "Product Code"
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(572, 3)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(75, 23)
        Me.btnUpdate.TabIndex = 3
        Me.btnUpdate.Text = "Update"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.PictureBox4)
        Me.PanelControl1.Controls.Add(Me.PictureBox6)
        Me.PanelControl1.Controls.Add(Me.PictureBox5)
        Me.PanelControl1.Controls.Add(Me.PictureBox2)
        Me.PanelControl1.Controls.Add(Me.chSetAllNotDone)
        Me.PanelControl1.Controls.Add(Me.chTabDone)
        Me.PanelControl1.Controls.Add(Me.chSetAllDone)
        Me.PanelControl1.Controls.Add(Me.chSetTabNotDone)
        Me.PanelControl1.Location = New System.Drawing.Point(3, 61)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(634, 35)
        Me.PanelControl1.TabIndex = 58
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.GreenTick16x16
        Me.PictureBox4.Location = New System.Drawing.Point(111, 7)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 57
        Me.PictureBox4.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Resources._338_2
        Me.PictureBox6.Location = New System.Drawing.Point(582, 8)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 57
        Me.PictureBox6.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.GreenTick16x16
        Me.PictureBox5.Location = New System.Drawing.Point(256, 7)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 57
        Me.PictureBox5.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources._338_2
        Me.PictureBox2.Location = New System.Drawing.Point(412, 7)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 59
        Me.PictureBox2.TabStop = False
        '
        'chSetAllNotDone
        '
        Me.chSetAllNotDone.Location = New System.Drawing.Point(434, 6)
        Me.chSetAllNotDone.Name = "chSetAllNotDone"
        Me.chSetAllNotDone.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chSetAllNotDone.Properties.Appearance.Options.UseFont = True
        Me.chSetAllNotDone.Properties.Caption = "Set All Tabs Not Done"
        Me.chSetAllNotDone.Size = New System.Drawing.Size(155, 19)
        Me.chSetAllNotDone.TabIndex = 58
        '
        'chTabDone
        '
        Me.chTabDone.Location = New System.Drawing.Point(9, 5)
        Me.chTabDone.Name = "chTabDone"
        Me.chTabDone.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chTabDone.Properties.Appearance.Options.UseFont = True
        Me.chTabDone.Properties.Caption = "Set Tab Done"
        Me.chTabDone.Size = New System.Drawing.Size(118, 19)
        Me.chTabDone.TabIndex = 0
        '
        'chSetAllDone
        '
        Me.chSetAllDone.Location = New System.Drawing.Point(133, 5)
        Me.chSetAllDone.Name = "chSetAllDone"
        Me.chSetAllDone.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chSetAllDone.Properties.Appearance.Options.UseFont = True
        Me.chSetAllDone.Properties.Caption = "Set All Tabs Done"
        Me.chSetAllDone.Size = New System.Drawing.Size(152, 19)
        Me.chSetAllDone.TabIndex = 1
        '
        'chSetTabNotDone
        '
        Me.chSetTabNotDone.Location = New System.Drawing.Point(291, 5)
        Me.chSetTabNotDone.Name = "chSetTabNotDone"
        Me.chSetTabNotDone.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chSetTabNotDone.Properties.Appearance.Options.UseFont = True
        Me.chSetTabNotDone.Properties.Caption = "Set Tab Not Done"
        Me.chSetTabNotDone.Size = New System.Drawing.Size(128, 19)
        Me.chSetTabNotDone.TabIndex = 2
        '
        'tcMain
        '
        Me.tcMain.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcMain.Location = New System.Drawing.Point(0, 0)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedTabPage = Me.tbDetails
        Me.tcMain.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[False]
        Me.tcMain.Size = New System.Drawing.Size(729, 522)
        Me.tcMain.TabIndex = 14
        Me.tcMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tbDetails, Me.tbStructure, Me.tbRouting, Me.tbColours, Me.tbRanges, Me.tbBOM, Me.tbLevels, Me.tbCosting, Me.tbOrders, Me.tbDocuments})
        '
        'tbDetails
        '
        Me.tbDetails.Controls.Add(Me.lblBOMGrid)
        Me.tbDetails.Controls.Add(Me.PopupColours)
        Me.tbDetails.Controls.Add(Me.bulkCopyPopup)
        Me.tbDetails.Controls.Add(Me.BOMPopUP)
        Me.tbDetails.Controls.Add(Me.RangesPopUP)
        Me.tbDetails.Name = "tbDetails"
        Me.tbDetails.Size = New System.Drawing.Size(720, 513)
        Me.tbDetails.Text = "Details"
        '
        'lblBOMGrid
        '
        Me.lblBOMGrid.AutoSize = True
        Me.lblBOMGrid.Location = New System.Drawing.Point(514, 446)
        Me.lblBOMGrid.Name = "lblBOMGrid"
        Me.lblBOMGrid.Size = New System.Drawing.Size(235, 13)
        Me.lblBOMGrid.TabIndex = 6
        Me.lblBOMGrid.Text = "This is need for a lookup grid on the BOM ribbon"
        Me.lblBOMGrid.Visible = False
        '
        'PopupColours
        '
        Me.PopupColours.Controls.Add(Me.grdCColoursPopup)
        Me.PopupColours.Location = New System.Drawing.Point(7, 426)
        Me.PopupColours.Name = "PopupColours"
        Me.PopupColours.Size = New System.Drawing.Size(501, 142)
        Me.PopupColours.TabIndex = 5
        '
        'grdCColoursPopup
        '
        Me.grdCColoursPopup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdCColoursPopup.Location = New System.Drawing.Point(0, 0)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub
End Class
