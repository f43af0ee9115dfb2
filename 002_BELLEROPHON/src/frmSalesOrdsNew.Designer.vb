Partial Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.pTop1 = New System.Windows.Forms.Panel
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.lblORDERNO = New DevExpress.XtraEditors.LabelControl
        Me.tcNewOrder = New DevExpress.XtraTab.XtraTabControl
        Me.tpOrders = New DevExpress.XtraTab.XtraTabPage
        Me.pSOrds = New DevExpress.XtraEditors.PanelControl
        Me.pCopy = New DevExpress.XtraEditors.PanelControl
        Me.tbDefDrawerCopy = New DevExpress.XtraEditors.ComboBoxEdit
        Me.tbDefDoorCopy = New DevExpress.XtraEditors.ComboBoxEdit
        Me.tbWtopCopy = New DevExpress.XtraEditors.ComboBoxEdit
        Me.tbCarcCopy = New DevExpress.XtraEditors.ComboBoxEdit
        Me.tbRangeCopy = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.btnCancelCopy = New DevExpress.XtraEditors.SimpleButton
        Me.btnCopyOrder = New DevExpress.XtraEditors.SimpleButton
        Me.tbCopyOrder = New DevExpress.XtraEditors.ButtonEdit
        Me.dgOrders = New DevExpress.XtraGrid.GridControl
        Me.dgViewOrders = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.lblSOOrderCount = New DevExpress.XtraEditors.LabelControl
        Me.pSOSummary = New DevExpress.XtraEditors.PanelControl
        Me.GridSOSummary = New DevExpress.XtraGrid.GridControl
        Me.GridViewSOSummary = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.chkSummary = New DevExpress.XtraEditors.CheckEdit
        Me.pSOFilter = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl115 = New DevExpress.XtraEditors.LabelControl
        Me.txtFindPO = New DevExpress.XtraEditors.ButtonEdit
        Me.tbCopyDraw = New DevExpress.XtraEditors.TextEdit
        Me.tbCopyDoor = New DevExpress.XtraEditors.TextEdit
        Me.tbCopyWtop = New DevExpress.XtraEditors.TextEdit
        Me.tbCopyCarc = New DevExpress.XtraEditors.TextEdit
        Me.tbCopyRange = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.txtSearchText = New DevExpress.XtraEditors.ButtonEdit
        Me.btnStartNew = New DevExpress.XtraEditors.SimpleButton
        Me.chkboxIncFilter = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.txtFindCustRef = New DevExpress.XtraEditors.ButtonEdit
        Me.txtFindSO = New DevExpress.XtraEditors.ButtonEdit
        Me.chkboxToFollow = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.btnRefreshSOrds = New DevExpress.XtraEditors.SimpleButton
        Me.cboxTextOpts = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboxSOColour = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboxSOCustType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboxSOutlets = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboxSMainOrdType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboxSOrdProg = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboxSOrdStatus = New DevExpress.XtraEditors.ComboBoxEdit
        Me.rgDates = New DevExpress.XtraEditors.RadioGroup
        Me.dtpSOTo = New DevExpress.XtraEditors.DateEdit
        Me.dtpSOFrom = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.pErrors = New DevExpress.XtraEditors.PanelControl
        Me.rtErrors = New DevExpress.XtraEditors.MemoEdit
        Me.btHide = New DevExpress.XtraEditors.SimpleButton
        Me.tpCustDetails = New DevExpress.XtraTab.XtraTabPage
        Me.pCustFill = New DevExpress.XtraEditors.PanelControl
        Me.GridCusts = New DevExpress.XtraGrid.GridControl
        Me.GridViewCusts = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.lblCustsFound = New DevExpress.XtraEditors.LabelControl
        Me.btnUseCustDetails = New DevExpress.XtraEditors.SimpleButton
        Me.btnCancelCustDetails = New DevExpress.XtraEditors.SimpleButton
        Me.pCustBottom = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl13 = New DevExpress.XtraEditors.PanelControl
        Me.GridCustOrders = New DevExpress.XtraGrid.GridControl
        Me.GridViewCustOrders = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl16 = New DevExpress.XtraEditors.PanelControl
        Me.chkboxShowLinked = New DevExpress.XtraEditors.CheckEdit
        Me.txtCustOrdMonths = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl93 = New DevExpress.XtraEditors.LabelControl
        Me.lblCustFocusRow = New DevExpress.XtraEditors.LabelControl
        Me.lblCustOrders = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl92 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl15 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl
        Me.btnUpdateCust = New DevExpress.XtraEditors.SimpleButton
        Me.txtCustDetails = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.txtSecCode = New DevExpress.XtraEditors.TextEdit
        Me.txtOutlet = New DevExpress.XtraEditors.ButtonEdit
        Me.txtCustName = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl14 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.txtLastModByDate = New DevExpress.XtraEditors.TextEdit
        Me.txtAddedByDate = New DevExpress.XtraEditors.TextEdit
        Me.txtLastModBy = New DevExpress.XtraEditors.TextEdit
        Me.txtAddedBy = New DevExpress.XtraEditors.TextEdit
        Me.pCustTop = New DevExpress.XtraEditors.PanelControl
        Me.lblCUSTADDID = New DevExpress.XtraEditors.LabelControl
        Me.txtCustNo = New DevExpress.XtraEditors.TextEdit
        Me.lblOUTLETID = New DevExpress.XtraEditors.LabelControl
        Me.lblOutletDisc = New DevExpress.XtraEditors.LabelControl
        Me.lblCUSTID = New DevExpress.XtraEditors.LabelControl
        Me.lblCustType = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.txtCustRefNo = New DevExpress.XtraEditors.ButtonEdit
        Me.tpDelivery = New DevExpress.XtraTab.XtraTabPage
        Me.pDelFill = New DevExpress.XtraEditors.PanelControl
        Me.GridDels = New DevExpress.XtraGrid.GridControl
        Me.GridViewDels = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.lblDelCusts = New DevExpress.XtraEditors.LabelControl
        Me.btnUseDelDetails = New DevExpress.XtraEditors.SimpleButton
        Me.btnCancelDelDetails = New DevExpress.XtraEditors.SimpleButton
        Me.pDelBottom = New DevExpress.XtraEditors.PanelControl
        Me.btnCopyFromCust = New DevExpress.XtraEditors.SimpleButton
        Me.btnUpdateDel = New DevExpress.XtraEditors.SimpleButton
        Me.txtDelDetails = New DevExpress.XtraEditors.MemoEdit
        Me.txtCompanyName = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl37 = New DevExpress.XtraEditors.LabelControl
        Me.pDelTop = New DevExpress.XtraEditors.PanelControl
        Me.cboxShowDefDels = New DevExpress.XtraEditors.CheckEdit
        Me.lblDELADDID = New DevExpress.XtraEditors.LabelControl
        Me.lblDELID = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl
        Me.txtCustRefDel = New DevExpress.XtraEditors.ButtonEdit
        Me.tpOrderInfo = New DevExpress.XtraTab.XtraTabPage
        Me.xtcOrderInfo = New DevExpress.XtraTab.XtraTabControl
        Me.xtpOrderInfoMain = New DevExpress.XtraTab.XtraTabPage
        Me.pInfo = New DevExpress.XtraEditors.PanelControl
        Me.btnLUAliases = New DevExpress.XtraEditors.SimpleButton
        Me.btnChangeHandles = New DevExpress.XtraEditors.SimpleButton
        Me.txtDefColSearch = New DevExpress.XtraEditors.ButtonEdit
        Me.btnUpdateNotes = New DevExpress.XtraEditors.SimpleButton
        Me.pCollection = New DevExpress.XtraEditors.PanelControl
        Me.rgCollDel = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl62 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl61 = New DevExpress.XtraEditors.LabelControl
        Me.txtCollectRef = New DevExpress.XtraEditors.TextEdit
        Me.pCollectionOther = New DevExpress.XtraEditors.PanelControl
        Me.lblCOLLDELID = New DevExpress.XtraEditors.LabelControl
        Me.txtCustCollection = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl63 = New DevExpress.XtraEditors.LabelControl
        Me.chkCollection = New DevExpress.XtraEditors.CheckEdit
        Me.btnAddIntNote = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl60 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl59 = New DevExpress.XtraEditors.LabelControl
        Me.txtAddIntNote = New DevExpress.XtraEditors.MemoEdit
        Me.txtIntNote = New DevExpress.XtraEditors.MemoEdit
        Me.txtReqAppTime = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl58 = New DevExpress.XtraEditors.LabelControl
        Me.dtpReqAppDate = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl57 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl55 = New DevExpress.XtraEditors.LabelControl
        Me.txtLinkOrder = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl54 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl53 = New DevExpress.XtraEditors.LabelControl
        Me.txtFOC2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.txtFOC1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl52 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl51 = New DevExpress.XtraEditors.LabelControl
        Me.txtNotes = New DevExpress.XtraEditors.MemoEdit
        Me.btnUpdateInfo = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl50 = New DevExpress.XtraEditors.LabelControl
        Me.txtLevel7 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl49 = New DevExpress.XtraEditors.LabelControl
        Me.txtLevel6 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl48 = New DevExpress.XtraEditors.LabelControl
        Me.txtLevel5 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl47 = New DevExpress.XtraEditors.LabelControl
        Me.txtLevel4 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl46 = New DevExpress.XtraEditors.LabelControl
        Me.txtLevel3 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl45 = New DevExpress.XtraEditors.LabelControl
        Me.txtLevel2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl44 = New DevExpress.XtraEditors.LabelControl
        Me.txtLevel1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl43 = New DevExpress.XtraEditors.LabelControl
        Me.txtDefDrawerHandle = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl42 = New DevExpress.XtraEditors.LabelControl
        Me.txtDefHandle = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl41 = New DevExpress.XtraEditors.LabelControl
        Me.txtDefWorktop = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl40 = New DevExpress.XtraEditors.LabelControl
        Me.txtDefCarcass = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl39 = New DevExpress.XtraEditors.LabelControl
        Me.txtDefRange = New DevExpress.XtraEditors.ComboBoxEdit
        Me.btnUpdateCustRef = New DevExpress.XtraEditors.SimpleButton
        Me.txtCustRef = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl38 = New DevExpress.XtraEditors.LabelControl
        Me.dtpDelDate = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl35 = New DevExpress.XtraEditors.LabelControl
        Me.txtCustBudget = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl
        Me.txtCustAge = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl
        Me.txtPaymentMethod = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl
        Me.txtSourceDetail = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl
        Me.txtSourceMaster = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl
        Me.txtContactPerson = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl
        Me.txtSalesPerson = New DevExpress.XtraEditors.ComboBoxEdit
        Me.xtpOrderVers = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.pRevisionDetails = New DevExpress.XtraEditors.PanelControl
        Me.gcRevItems = New DevExpress.XtraGrid.GridControl
        Me.gvRevItems = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl19 = New DevExpress.XtraEditors.PanelControl
        Me.txtRevOverrideVAT = New DevExpress.XtraEditors.TextEdit
        Me.txtRevInvGTot = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl111 = New DevExpress.XtraEditors.LabelControl
        Me.txtRevInvTot = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl112 = New DevExpress.XtraEditors.LabelControl
        Me.txtRevInvVAT = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl113 = New DevExpress.XtraEditors.LabelControl
        Me.chkRevOverrideVAT = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl114 = New DevExpress.XtraEditors.LabelControl
        Me.txtRevMargin = New DevExpress.XtraEditors.TextEdit
        Me.txtRevMarginPer = New DevExpress.XtraEditors.TextEdit
        Me.meRevItemNotes = New DevExpress.XtraEditors.MemoEdit
        Me.PanelControl17 = New DevExpress.XtraEditors.PanelControl
        Me.txtRevItemTot = New DevExpress.XtraEditors.TextEdit
        Me.txtRevItemGTot = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl91 = New DevExpress.XtraEditors.LabelControl
        Me.txtRevTotVAT = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl106 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl107 = New DevExpress.XtraEditors.LabelControl
        Me.txtRevTotDisc = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl108 = New DevExpress.XtraEditors.LabelControl
        Me.txtRevTotList = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl109 = New DevExpress.XtraEditors.LabelControl
        Me.txtRevNoOfItems = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl110 = New DevExpress.XtraEditors.LabelControl
        Me.pRevInvBoxs = New DevExpress.XtraEditors.PanelControl
        Me.xscRevInvBoxs = New DevExpress.XtraEditors.XtraScrollableControl
        Me.flpRevInvBoxs = New System.Windows.Forms.FlowLayoutPanel
        Me.PanelControl18 = New DevExpress.XtraEditors.PanelControl
        Me.btnViewOrdVer = New DevExpress.XtraEditors.SimpleButton
        Me.btnUpdateVerNotes = New DevExpress.XtraEditors.SimpleButton
        Me.gcOrderVers = New DevExpress.XtraGrid.GridControl
        Me.gvOrderVers = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.meOrdVerNotes = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.btnSetAsCurVer = New DevExpress.XtraEditors.SimpleButton
        Me.btnCreateNewVer = New DevExpress.XtraEditors.SimpleButton
        Me.tpOrderDetails = New DevExpress.XtraTab.XtraTabPage
        Me.xtcOrderDetails = New DevExpress.XtraTab.XtraTabControl
        Me.xtpProducts = New DevExpress.XtraTab.XtraTabPage
        Me.sccDetails = New DevExpress.XtraEditors.SplitContainerControl
        Me.xscDetails = New DevExpress.XtraEditors.XtraScrollableControl
        Me.pFindCodes = New DevExpress.XtraEditors.PanelControl
        Me.GridFindCodes = New DevExpress.XtraGrid.GridControl
        Me.GridViewFindCodes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.pFindCodesBtns = New DevExpress.XtraEditors.PanelControl
        Me.lblCodesFound = New DevExpress.XtraEditors.LabelControl
        Me.btnCancelCode = New DevExpress.XtraEditors.SimpleButton
        Me.btnUseCode = New DevExpress.XtraEditors.SimpleButton
        Me.pItemInfo = New DevExpress.XtraEditors.PanelControl
        Me.btnLUAliases1 = New DevExpress.XtraEditors.SimpleButton
        Me.lblWtopLen = New DevExpress.XtraEditors.LabelControl
        Me.chkboxItemFuzzy = New DevExpress.XtraEditors.CheckEdit
        Me.btnUseDefCol = New DevExpress.XtraEditors.SimpleButton
        Me.btnUseDefRange = New DevExpress.XtraEditors.SimpleButton
        Me.pImport = New DevExpress.XtraEditors.PanelControl
        Me.btnRemoveItemErrors = New DevExpress.XtraEditors.SimpleButton
        Me.btnImport = New DevExpress.XtraEditors.SimpleButton
        Me.lblITEMLENGTH = New DevExpress.XtraEditors.LabelControl
        Me.lblITEMTYPEID = New DevExpress.XtraEditors.LabelControl
        Me.lblListPrice = New DevExpress.XtraEditors.LabelControl
        Me.lblSTOCKID = New DevExpress.XtraEditors.LabelControl
        Me.txtWtopDepth = New DevExpress.XtraEditors.TextEdit
        Me.lblWtopDepth = New DevExpress.XtraEditors.LabelControl
        Me.txtWtopLen = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl73 = New DevExpress.XtraEditors.LabelControl
        Me.txtItemNotes = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl72 = New DevExpress.XtraEditors.LabelControl
        Me.cboxItemDecHand = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl71 = New DevExpress.XtraEditors.LabelControl
        Me.cboxItemDecEnd = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl70 = New DevExpress.XtraEditors.LabelControl
        Me.cboxItemHanding = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl68 = New DevExpress.XtraEditors.LabelControl
        Me.txtItemDrawerHandle = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl69 = New DevExpress.XtraEditors.LabelControl
        Me.txtItemHandle = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl66 = New DevExpress.XtraEditors.LabelControl
        Me.txtItemCarcass = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl67 = New DevExpress.XtraEditors.LabelControl
        Me.txtItemRange = New DevExpress.XtraEditors.ComboBoxEdit
        Me.txtItemDesc = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl65 = New DevExpress.XtraEditors.LabelControl
        Me.txtItemType = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl64 = New DevExpress.XtraEditors.LabelControl
        Me.txtItem = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl56 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl36 = New DevExpress.XtraEditors.LabelControl
        Me.txtQty = New DevExpress.XtraEditors.TextEdit
        Me.pItemBtns = New DevExpress.XtraEditors.PanelControl
        Me.btnClearItem = New DevExpress.XtraEditors.SimpleButton
        Me.btnShowToFollow = New DevExpress.XtraEditors.SimpleButton
        Me.btnRemoveAll = New DevExpress.XtraEditors.SimpleButton
        Me.btnUpdateItem = New DevExpress.XtraEditors.SimpleButton
        Me.btnRemoveItem = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddItem = New DevExpress.XtraEditors.SimpleButton
        Me.pLinkOrdItems = New DevExpress.XtraEditors.PanelControl
        Me.btnCancelLink = New DevExpress.XtraEditors.SimpleButton
        Me.btnUndoLink = New DevExpress.XtraEditors.SimpleButton
        Me.btnLink = New DevExpress.XtraEditors.SimpleButton
        Me.GridLinkOrdItems = New DevExpress.XtraGrid.GridControl
        Me.GridViewLinkOrdItems = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridOrdItems = New DevExpress.XtraGrid.GridControl
        Me.GridViewOrdItems = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.meItemNotes = New DevExpress.XtraEditors.MemoEdit
        Me.xtpServices = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.GridOrdServices = New DevExpress.XtraGrid.GridControl
        Me.GridViewOrdServices = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl11 = New DevExpress.XtraEditors.PanelControl
        Me.btnFindServiceItem = New DevExpress.XtraEditors.SimpleButton
        Me.btnRefreshServiceItems = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl
        Me.pServiceItemSearch = New DevExpress.XtraEditors.PanelControl
        Me.GridOrdServSearch = New DevExpress.XtraGrid.GridControl
        Me.GridViewOrdServSearch = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnCloseServiceSearch = New DevExpress.XtraEditors.SimpleButton
        Me.lblSERVICEITEMTYPEID = New DevExpress.XtraEditors.LabelControl
        Me.btnUpdateServiceItem = New DevExpress.XtraEditors.SimpleButton
        Me.lblSERVICERANGEID = New DevExpress.XtraEditors.LabelControl
        Me.lblSERVICESTOCKID = New DevExpress.XtraEditors.LabelControl
        Me.btnScheduleServiceItem = New DevExpress.XtraEditors.SimpleButton
        Me.btnRemoveServiceItem = New DevExpress.XtraEditors.SimpleButton
        Me.txtServiceItemPrice = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl104 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl103 = New DevExpress.XtraEditors.LabelControl
        Me.txtServiceItemQty = New DevExpress.XtraEditors.TextEdit
        Me.txtServiceItemDesc = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl102 = New DevExpress.XtraEditors.LabelControl
        Me.btnAddServiceItem = New DevExpress.XtraEditors.SimpleButton
        Me.txtServiceItem = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl100 = New DevExpress.XtraEditors.LabelControl
        Me.SplitContainerControl4 = New DevExpress.XtraEditors.SplitContainerControl
        Me.pSchedControls = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl
        Me.meServJobNotes = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl99 = New DevExpress.XtraEditors.LabelControl
        Me.pSchedSupps = New DevExpress.XtraEditors.PanelControl
        Me.cboxSupplier = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl101 = New DevExpress.XtraEditors.LabelControl
        Me.pSchedUsers = New DevExpress.XtraEditors.PanelControl
        Me.cboxStaffMember = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl97 = New DevExpress.XtraEditors.LabelControl
        Me.cboxStaffDept = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl96 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl9 = New DevExpress.XtraEditors.PanelControl
        Me.cboxToMin = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboxFromMin = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboxToHr = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboxFromHr = New DevExpress.XtraEditors.ComboBoxEdit
        Me.deServTo = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl83 = New DevExpress.XtraEditors.LabelControl
        Me.deServFrom = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl95 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl
        Me.btnAddToSchedule = New DevExpress.XtraEditors.SimpleButton
        Me.btnUpdateSelApp = New DevExpress.XtraEditors.SimpleButton
        Me.btnRemoveSelApp = New DevExpress.XtraEditors.SimpleButton
        Me.btnClearSchedInfo = New DevExpress.XtraEditors.SimpleButton
        Me.rgSched = New DevExpress.XtraEditors.RadioGroup
        Me.SchedServices = New DevExpress.XtraScheduler.SchedulerControl
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.bbiCopyList1 = New DevExpress.XtraBars.BarButtonItem
        Me.bbiCopyOrder1 = New DevExpress.XtraBars.BarButtonItem
        Me.bbiPrintFOrd1 = New DevExpress.XtraBars.BarButtonItem
        Me.bbiViewOrders1 = New DevExpress.XtraBars.BarButtonItem
        Me.SchedulerStorage1 = New DevExpress.XtraScheduler.SchedulerStorage(Me.components)
        Me.PanelControl10 = New DevExpress.XtraEditors.PanelControl
        Me.btnCreatePO = New DevExpress.XtraEditors.SimpleButton
        Me.btnRefreshSched = New DevExpress.XtraEditors.SimpleButton
        Me.chkboxShowWeekends = New DevExpress.XtraEditors.CheckEdit
        Me.seWeeks = New DevExpress.XtraEditors.SpinEdit
        Me.chkboxShowInfoForAllOrders = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl98 = New DevExpress.XtraEditors.LabelControl
        Me.xtpPromoCodes = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl3 = New DevExpress.XtraEditors.SplitContainerControl
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.GridPromoCodes = New DevExpress.XtraGrid.GridControl
        Me.GridViewPromoCodes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl105 = New DevExpress.XtraEditors.LabelControl
        Me.txtPromoCode = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl94 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.btnAddPromoCode = New DevExpress.XtraEditors.SimpleButton
        Me.GridOrdPromo = New DevExpress.XtraGrid.GridControl
        Me.GridViewOrdPromo = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.btnRemAllPromoCodes = New DevExpress.XtraEditors.SimpleButton
        Me.btnRemPromoCode = New DevExpress.XtraEditors.SimpleButton
        Me.tpPricing = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.xscInvDetails = New DevExpress.XtraEditors.XtraScrollableControl
        Me.chViewSig = New DevExpress.XtraEditors.CheckEdit
        Me.btnSchedColSets = New DevExpress.XtraEditors.SimpleButton
        Me.btnCallOffItems = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl80 = New DevExpress.XtraEditors.LabelControl
        Me.btnConvBlanket = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl81 = New DevExpress.XtraEditors.LabelControl
        Me.pInvBoxs = New DevExpress.XtraEditors.PanelControl
        Me.xscInvBoxs = New DevExpress.XtraEditors.XtraScrollableControl
        Me.flpInvBoxs = New System.Windows.Forms.FlowLayoutPanel
        Me.btnRefreshPrices = New DevExpress.XtraEditors.SimpleButton
        Me.btnUpdatePricing = New DevExpress.XtraEditors.SimpleButton
        Me.txtOrdProgress = New DevExpress.XtraEditors.ButtonEdit
        Me.txtOverrideVAT = New DevExpress.XtraEditors.TextEdit
        Me.chkboxIStore = New DevExpress.XtraEditors.CheckEdit
        Me.txtInvGTot = New DevExpress.XtraEditors.TextEdit
        Me.pCollectDate = New DevExpress.XtraEditors.PanelControl
        Me.txtCollectDate = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl85 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl90 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl84 = New DevExpress.XtraEditors.LabelControl
        Me.txtOrdStatus = New DevExpress.XtraEditors.ButtonEdit
        Me.txtInvTot = New DevExpress.XtraEditors.TextEdit
        Me.txtActDelDate = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl89 = New DevExpress.XtraEditors.LabelControl
        Me.txtInvVAT = New DevExpress.XtraEditors.TextEdit
        Me.lblROUTEID = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl88 = New DevExpress.XtraEditors.LabelControl
        Me.lblORDSTATID = New DevExpress.XtraEditors.LabelControl
        Me.chkOverrideVAT = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl82 = New DevExpress.XtraEditors.LabelControl
        Me.txtMargin = New DevExpress.XtraEditors.TextEdit
        Me.txtMarginPer = New DevExpress.XtraEditors.TextEdit
        Me.pCollDate = New DevExpress.XtraEditors.PanelControl
        Me.dtpCollDate = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl86 = New DevExpress.XtraEditors.LabelControl
        Me.btnCancelCollDate = New DevExpress.XtraEditors.SimpleButton
        Me.btnUseCollDate = New DevExpress.XtraEditors.SimpleButton
        Me.pStore = New DevExpress.XtraEditors.PanelControl
        Me.lblTempDelDate = New DevExpress.XtraEditors.LabelControl
        Me.btnDefDate = New DevExpress.XtraEditors.SimpleButton
        Me.dtpDefDate = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl87 = New DevExpress.XtraEditors.LabelControl
        Me.btnCancelDefDate = New DevExpress.XtraEditors.SimpleButton
        Me.GridOrdItemsP = New DevExpress.XtraGrid.GridControl
        Me.GridViewOrdItemsP = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.SplitContainerControl5 = New DevExpress.XtraEditors.SplitContainerControl
        Me.pItemTotals = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl12 = New DevExpress.XtraEditors.PanelControl
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.rgAckOpts = New DevExpress.XtraEditors.RadioGroup
        Me.chkboxAckEmail = New DevExpress.XtraEditors.CheckEdit
        Me.chkboxPrintAck = New DevExpress.XtraEditors.CheckEdit
        Me.btnAck = New DevExpress.XtraEditors.SimpleButton
        Me.btLead = New DevExpress.XtraEditors.SimpleButton
        Me.pCredit = New DevExpress.XtraEditors.PanelControl
        Me.btnCreateCredNote = New DevExpress.XtraEditors.SimpleButton
        Me.txtItemGTot = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl79 = New DevExpress.XtraEditors.LabelControl
        Me.txtTotVAT = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl78 = New DevExpress.XtraEditors.LabelControl
        Me.txtItemTot = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl77 = New DevExpress.XtraEditors.LabelControl
        Me.txtTotDisc = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl76 = New DevExpress.XtraEditors.LabelControl
        Me.txtTotList = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl75 = New DevExpress.XtraEditors.LabelControl
        Me.txtNoOfItems = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl74 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl117 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl116 = New DevExpress.XtraEditors.LabelControl
        Me.txtSigName = New DevExpress.XtraEditors.TextEdit
        Me.picSignature = New DevExpress.XtraEditors.PictureEdit
        Me.xtpOrderDocs = New DevExpress.XtraTab.XtraTabPage
        Me.PopupMenuOrders = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.bbiViewOrders = New DevExpress.XtraBars.BarButtonItem
        Me.bbiPrintFOrd = New DevExpress.XtraBars.BarButtonItem
        Me.bbiCopyOrder = New DevExpress.XtraBars.BarButtonItem
        Me.bbiCopyList = New DevExpress.XtraBars.BarButtonItem
        CType(Me.tcNewOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcNewOrder.SuspendLayout()
        Me.tpOrders.SuspendLayout()
        CType(Me.pSOrds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pSOrds.SuspendLayout()
        CType(Me.pCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pCopy.SuspendLayout()
        CType(Me.tbDefDrawerCopy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbDefDoorCopy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbWtopCopy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbCarcCopy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbRangeCopy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbCopyOrder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgViewOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pSOSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pSOSummary.SuspendLayout()
        CType(Me.GridSOSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewSOSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSummary.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pSOFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pSOFilter.SuspendLayout()
        CType(Me.txtFindPO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbCopyDraw.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbCopyDoor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbCopyWtop.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbCopyCarc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbCopyRange.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSearchText.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxIncFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFindCustRef.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFindSO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxToFollow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxTextOpts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxSOColour.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxSOCustType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxSOutlets.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxSMainOrdType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxSOrdProg.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxSOrdStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgDates.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpSOTo.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpSOTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpSOFrom.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpSOFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pErrors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pErrors.SuspendLayout()
        CType(Me.rtErrors.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpCustDetails.SuspendLayout()
        CType(Me.pCustFill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pCustFill.SuspendLayout()
        CType(Me.GridCusts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCusts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.pCustBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pCustBottom.SuspendLayout()
        CType(Me.PanelControl13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl13.SuspendLayout()
        CType(Me.GridCustOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCustOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl16.SuspendLayout()
        CType(Me.chkboxShowLinked.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustOrdMonths.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl15.SuspendLayout()
        CType(Me.txtCustDetails.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSecCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOutlet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl14.SuspendLayout()
        CType(Me.txtLastModByDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddedByDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastModBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pCustTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pCustTop.SuspendLayout()
        CType(Me.txtCustNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustRefNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpDelivery.SuspendLayout()
        CType(Me.pDelFill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pDelFill.SuspendLayout()
        CType(Me.GridDels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewDels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.pDelBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pDelBottom.SuspendLayout()
        CType(Me.txtDelDetails.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompanyName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pDelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pDelTop.SuspendLayout()
        CType(Me.cboxShowDefDels.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustRefDel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpOrderInfo.SuspendLayout()
        CType(Me.xtcOrderInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcOrderInfo.SuspendLayout()
        Me.xtpOrderInfoMain.SuspendLayout()
        CType(Me.pInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pInfo.SuspendLayout()
        CType(Me.txtDefColSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pCollection.SuspendLayout()
        CType(Me.rgCollDel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCollectRef.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pCollectionOther, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pCollectionOther.SuspendLayout()
        CType(Me.txtCustCollection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCollection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddIntNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIntNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReqAppTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpReqAppDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpReqAppDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLinkOrder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFOC2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFOC1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLevel7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLevel6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLevel5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLevel4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLevel3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLevel2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLevel1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefDrawerHandle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefHandle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefWorktop.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefCarcass.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefRange.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustRef.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDelDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDelDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustBudget.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustAge.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPaymentMethod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSourceDetail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSourceMaster.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactPerson.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSalesPerson.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpOrderVers.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.pRevisionDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pRevisionDetails.SuspendLayout()
        CType(Me.gcRevItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvRevItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl19.SuspendLayout()
        CType(Me.txtRevOverrideVAT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRevInvGTot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRevInvTot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRevInvVAT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRevOverrideVAT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRevMargin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRevMarginPer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.meRevItemNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl17.SuspendLayout()
        CType(Me.txtRevItemTot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRevItemGTot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRevTotVAT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRevTotDisc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRevTotList.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRevNoOfItems.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pRevInvBoxs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pRevInvBoxs.SuspendLayout()
        Me.xscRevInvBoxs.SuspendLayout()
        CType(Me.PanelControl18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl18.SuspendLayout()
        CType(Me.gcOrderVers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvOrderVers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.meOrdVerNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpOrderDetails.SuspendLayout()
        CType(Me.xtcOrderDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcOrderDetails.SuspendLayout()
        Me.xtpProducts.SuspendLayout()
        CType(Me.sccDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sccDetails.SuspendLayout()
        Me.xscDetails.SuspendLayout()
        CType(Me.pFindCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pFindCodes.SuspendLayout()
        CType(Me.GridFindCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewFindCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pFindCodesBtns, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pFindCodesBtns.SuspendLayout()
        CType(Me.pItemInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pItemInfo.SuspendLayout()
        CType(Me.chkboxItemFuzzy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pImport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pImport.SuspendLayout()
        CType(Me.txtWtopDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWtopLen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxItemDecHand.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxItemDecEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxItemHanding.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemDrawerHandle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemHandle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemCarcass.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemRange.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pItemBtns, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pItemBtns.SuspendLayout()
        CType(Me.pLinkOrdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pLinkOrdItems.SuspendLayout()
        CType(Me.GridLinkOrdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewLinkOrdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridOrdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewOrdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.meItemNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpServices.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.GridOrdServices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewOrdServices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl11.SuspendLayout()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        CType(Me.pServiceItemSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pServiceItemSearch.SuspendLayout()
        CType(Me.GridOrdServSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewOrdServSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtServiceItemPrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtServiceItemQty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtServiceItemDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtServiceItem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl4.SuspendLayout()
        CType(Me.pSchedControls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pSchedControls.SuspendLayout()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.meServJobNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pSchedSupps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pSchedSupps.SuspendLayout()
        CType(Me.cboxSupplier.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pSchedUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pSchedUsers.SuspendLayout()
        CType(Me.cboxStaffMember.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxStaffDept.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl9.SuspendLayout()
        CType(Me.cboxToMin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxFromMin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxToHr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxFromHr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deServTo.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deServTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deServFrom.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deServFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl8.SuspendLayout()
        CType(Me.rgSched.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SchedServices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl10.SuspendLayout()
        CType(Me.chkboxShowWeekends.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seWeeks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxShowInfoForAllOrders.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpPromoCodes.SuspendLayout()
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl3.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.GridPromoCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewPromoCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.txtPromoCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.GridOrdPromo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewOrdPromo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.tpPricing.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.xscInvDetails.SuspendLayout()
        CType(Me.chViewSig.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pInvBoxs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pInvBoxs.SuspendLayout()
        Me.xscInvBoxs.SuspendLayout()
        CType(Me.txtOrdProgress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOverrideVAT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxIStore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvGTot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pCollectDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pCollectDate.SuspendLayout()
        CType(Me.txtCollectDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOrdStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvTot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtActDelDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvVAT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOverrideVAT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMargin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMarginPer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pCollDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pCollDate.SuspendLayout()
        CType(Me.dtpCollDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpCollDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pStore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pStore.SuspendLayout()
        CType(Me.dtpDefDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDefDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridOrdItemsP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
        Me.InitializeComponentPart8()
        Me.InitializeComponentPart9()
    End Sub
End Class
