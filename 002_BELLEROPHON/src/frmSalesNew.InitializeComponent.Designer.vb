Imports System.Data.SqlClient
Imports ADODB
Imports It = System.IO
Imports System.Convert
Imports System.Drawing.Drawing2D
Imports System.Security.Cryptography

Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalesNew))
        Me.pTop = New System.Windows.Forms.Panel
        Me.lblNewOrderHeading = New System.Windows.Forms.Label
        Me.pMain = New System.Windows.Forms.Panel
        Me.tcNewOrder = New System.Windows.Forms.TabControl
        Me.tpOrders = New System.Windows.Forms.TabPage
        Me.pSOrds = New System.Windows.Forms.Panel
        Me.pCopy = New System.Windows.Forms.Panel
        Me.tbDefDrawerCopy = New System.Windows.Forms.TextBox
        Me.btDefDrawerCopy = New System.Windows.Forms.Button
        Me.Label129 = New System.Windows.Forms.Label
        Me.tbDefDoorCopy = New System.Windows.Forms.TextBox
        Me.btDefDoorCopy = New System.Windows.Forms.Button
        Me.Label128 = New System.Windows.Forms.Label
        Me.tbWtopCopy = New System.Windows.Forms.TextBox
        Me.btWtopCopy = New System.Windows.Forms.Button
        Me.Label127 = New System.Windows.Forms.Label
        Me.btnCancelCopy = New System.Windows.Forms.Button
        Me.tbCarcCopy = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.btCarcCopy = New System.Windows.Forms.Button
        Me.Label123 = New System.Windows.Forms.Label
        Me.tbCopyOrder = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.tbRangeCopy = New System.Windows.Forms.TextBox
        Me.Label124 = New System.Windows.Forms.Label
        Me.Label125 = New System.Windows.Forms.Label
        Me.btRangeCopy = New System.Windows.Forms.Button
        Me.btFindOrder = New System.Windows.Forms.Button
        Me.pErrors = New System.Windows.Forms.Panel
        Me.rtErrors = New System.Windows.Forms.RichTextBox
        Me.btHide = New System.Windows.Forms.Button
        Me.dgOrders = New System.Windows.Forms.DataGridView
        Me.cmsCopy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyOrderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintFactoryOrderForToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewOrdersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lblSOOrderCount = New System.Windows.Forms.Label
        Me.Splitter3 = New System.Windows.Forms.Splitter
        Me.pSOSummary = New System.Windows.Forms.Panel
        Me.lviewSOSummary = New System.Windows.Forms.ListView
        Me.ColumnHeader36 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader37 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader38 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader39 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader40 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader35 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader41 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader42 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader43 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader44 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader45 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader46 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader47 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader48 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader50 = New System.Windows.Forms.ColumnHeader
        Me.chkSummary = New System.Windows.Forms.CheckBox
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.pSOFilter = New System.Windows.Forms.Panel
        Me.cmsSOFilter = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ResetFilterToDefaultsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label134 = New System.Windows.Forms.Label
        Me.txtPONum = New System.Windows.Forms.TextBox
        Me.btnPOSearch = New System.Windows.Forms.Button
        Me.cboxTextOpts = New System.Windows.Forms.ComboBox
        Me.txtSearchText = New System.Windows.Forms.TextBox
        Me.btnFindText = New System.Windows.Forms.Button
        Me.Label132 = New System.Windows.Forms.Label
        Me.tbCopyDraw = New System.Windows.Forms.TextBox
        Me.tbCopyDoor = New System.Windows.Forms.TextBox
        Me.tbCopyWtop = New System.Windows.Forms.TextBox
        Me.btnRefreshSOrds = New System.Windows.Forms.Button
        Me.chkboxToFollow = New System.Windows.Forms.CheckBox
        Me.tbCopyCarc = New System.Windows.Forms.TextBox
        Me.tbCopyRange = New System.Windows.Forms.TextBox
        Me.txtFindCustRef = New System.Windows.Forms.TextBox
        Me.chkboxIncFilter = New System.Windows.Forms.CheckBox
        Me.Label122 = New System.Windows.Forms.Label
        Me.cboxSOrdProg = New System.Windows.Forms.ComboBox
        Me.cboxSOColour = New System.Windows.Forms.ComboBox
        Me.cboxSOutlets = New System.Windows.Forms.ComboBox
        Me.btnFindCustRef = New System.Windows.Forms.Button
        Me.Label112 = New System.Windows.Forms.Label
        Me.cboxSOCustType = New System.Windows.Forms.ComboBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.txtSO = New System.Windows.Forms.TextBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.cboxSMainOrdType = New System.Windows.Forms.ComboBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.btnStartNew = New System.Windows.Forms.Button
        Me.Label69 = New System.Windows.Forms.Label
        Me.cboxSOrdStatus = New System.Windows.Forms.ComboBox
        Me.rbDelDate = New System.Windows.Forms.RadioButton
        Me.rbOrdDate = New System.Windows.Forms.RadioButton
        Me.btnFindSO = New System.Windows.Forms.Button
        Me.txtFindSO = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.dtpSOTo = New System.Windows.Forms.DateTimePicker
        Me.Label42 = New System.Windows.Forms.Label
        Me.dtpSOFrom = New System.Windows.Forms.DateTimePicker
        Me.tpCustDetails = New System.Windows.Forms.TabPage
        Me.lblCUSTADDID = New System.Windows.Forms.Label
        Me.pCustDetails = New System.Windows.Forms.Panel
        Me.lblCusts = New System.Windows.Forms.Label
        Me.btnUseCustDetails = New System.Windows.Forms.Button
        Me.btnCancelCustDetails = New System.Windows.Forms.Button
        Me.lviewCustDetails = New System.Windows.Forms.ListView
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader68 = New System.Windows.Forms.ColumnHeader
        Me.txtCustNo = New System.Windows.Forms.TextBox
        Me.lblCustType = New System.Windows.Forms.Label
        Me.txtSecCode = New System.Windows.Forms.TextBox
        Me.Label108 = New System.Windows.Forms.Label
        Me.lblOUTLETID = New System.Windows.Forms.Label
        Me.btnLUOutlets = New System.Windows.Forms.Button
        Me.lblOutletDisc = New System.Windows.Forms.Label
        Me.pPostCodes = New System.Windows.Forms.Panel
        Me.lblCustsPCode = New System.Windows.Forms.Label
        Me.btnUseDetails = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lviewAddresses = New System.Windows.Forms.ListView
        Me.PostCode = New System.Windows.Forms.ColumnHeader
        Me.Street = New System.Windows.Forms.ColumnHeader
        Me.Locality = New System.Windows.Forms.ColumnHeader
        Me.Town = New System.Windows.Forms.ColumnHeader
        Me.County = New System.Windows.Forms.ColumnHeader
        Me.btnUpdateCust = New System.Windows.Forms.Button
        Me.txtOutlet = New System.Windows.Forms.TextBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.txtLastModByDate = New System.Windows.Forms.TextBox
        Me.txtAddedByDate = New System.Windows.Forms.TextBox
        Me.txtLastModBy = New System.Windows.Forms.TextBox
        Me.Label75 = New System.Windows.Forms.Label
        Me.txtAddedBy = New System.Windows.Forms.TextBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.lblCUSTID = New System.Windows.Forms.Label
        Me.txtCustEmail = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.txtCustFaxNo = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.txtCustMobileNo = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.txtCustTelNo = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnCustRefSearch = New System.Windows.Forms.Button
        Me.cboxContactTitle = New System.Windows.Forms.ComboBox
        Me.btnFind = New System.Windows.Forms.Button
        Me.txtPostCode = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtCounty = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtTown = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtLocality = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtStreet = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtProperty = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtContactSurname = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtContactForename = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCustName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCustRefNo = New System.Windows.Forms.TextBox
        Me.btnAddNewCust = New System.Windows.Forms.Button
        Me.ilSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.tpDelivery = New System.Windows.Forms.TabPage
        Me.btnCopyFromCust = New System.Windows.Forms.Button
        Me.cboxContactTitleDel = New System.Windows.Forms.ComboBox
        Me.lblDELADDID = New System.Windows.Forms.Label
        Me.btnUpdateDel = New System.Windows.Forms.Button
        Me.lblDELID = New System.Windows.Forms.Label
        Me.pDelDetails = New System.Windows.Forms.Panel
        Me.lblDelCusts = New System.Windows.Forms.Label
        Me.btnUseDelDetails = New System.Windows.Forms.Button
        Me.btnCancelDelDetails = New System.Windows.Forms.Button
        Me.lviewDelDetails = New System.Windows.Forms.ListView
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.btnAddNewDel = New System.Windows.Forms.Button
        Me.btnCustRefSearchDel = New System.Windows.Forms.Button
        Me.pPostCodesDel = New System.Windows.Forms.Panel
        Me.lblDelPCode = New System.Windows.Forms.Label
        Me.btnUseDel = New System.Windows.Forms.Button
        Me.btnCancelDel = New System.Windows.Forms.Button
        Me.lviewAddressDel = New System.Windows.Forms.ListView
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.btnFindDel = New System.Windows.Forms.Button
        Me.txtEmailDel = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtFaxDel = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtMobileDel = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtTelDel = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtPostCodeDel = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtCountyDel = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtTownDel = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtLocalityDel = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtSite = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtPlot = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtContactSurnameDel = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtContactForenameDel = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtCompanyName = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtCustRefDel = New System.Windows.Forms.TextBox
        Me.cboxShowDefDels = New System.Windows.Forms.CheckBox
        Me.tpOrderInfo = New System.Windows.Forms.TabPage
        Me.btnLUAliases = New System.Windows.Forms.Button
        Me.Label115 = New System.Windows.Forms.Label
        Me.btnUpdateCustRef = New System.Windows.Forms.Button
        Me.btnChangeHandles = New System.Windows.Forms.Button
        Me.btnUseReqDate = New System.Windows.Forms.Button
        Me.btnLUPaymentMethod = New System.Windows.Forms.Button
        Me.txtPaymentMethod = New System.Windows.Forms.TextBox
        Me.Label133 = New System.Windows.Forms.Label
        Me.btnUpdateNotes = New System.Windows.Forms.Button
        Me.btGetWorktop = New System.Windows.Forms.Button
        Me.txtDefWorktop = New System.Windows.Forms.TextBox
        Me.Label126 = New System.Windows.Forms.Label
        Me.pCollection = New System.Windows.Forms.Panel
        Me.pCollectionOther = New System.Windows.Forms.Panel
        Me.lblCOLLDELID = New System.Windows.Forms.Label
        Me.btnLUOther = New System.Windows.Forms.Button
        Me.Label121 = New System.Windows.Forms.Label
        Me.txtCustCollection = New System.Windows.Forms.TextBox
        Me.rbUseOther = New System.Windows.Forms.RadioButton
        Me.rbUseDel = New System.Windows.Forms.RadioButton
        Me.Label120 = New System.Windows.Forms.Label
        Me.txtCollectRef = New System.Windows.Forms.TextBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.chkCollection = New System.Windows.Forms.CheckBox
        Me.txtFOC2 = New System.Windows.Forms.TextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.btnLUDefHandle = New System.Windows.Forms.Button
        Me.txtDefDrawerHandle = New System.Windows.Forms.TextBox
        Me.Label118 = New System.Windows.Forms.Label
        Me.btnLUDefDrawerHandle = New System.Windows.Forms.Button
        Me.btnAddIntNote = New System.Windows.Forms.Button
        Me.Label117 = New System.Windows.Forms.Label
        Me.txtIntNote = New System.Windows.Forms.TextBox
        Me.Label116 = New System.Windows.Forms.Label
        Me.txtAddIntNote = New System.Windows.Forms.TextBox
        Me.txtReqAppTime = New System.Windows.Forms.TextBox
        Me.txtCustRef = New System.Windows.Forms.TextBox
        Me.Label111 = New System.Windows.Forms.Label
        Me.btnUseAppDate = New System.Windows.Forms.Button
        Me.btnLUFOC2 = New System.Windows.Forms.Button
        Me.btnLUFOC1 = New System.Windows.Forms.Button
        Me.txtFOC1 = New System.Windows.Forms.TextBox
        Me.btnLULevel7 = New System.Windows.Forms.Button
        Me.txtLevel7 = New System.Windows.Forms.TextBox
        Me.btnLULevel6 = New System.Windows.Forms.Button
        Me.txtLevel6 = New System.Windows.Forms.TextBox
        Me.btnLUlevel5 = New System.Windows.Forms.Button
        Me.txtLevel5 = New System.Windows.Forms.TextBox
        Me.btnLULevel4 = New System.Windows.Forms.Button
        Me.txtLevel4 = New System.Windows.Forms.TextBox
        Me.btnLULevel3 = New System.Windows.Forms.Button
        Me.txtLevel3 = New System.Windows.Forms.TextBox
        Me.btnLULevel2 = New System.Windows.Forms.Button
        Me.txtLevel2 = New System.Windows.Forms.TextBox
        Me.btnLULevel1 = New System.Windows.Forms.Button
        Me.txtLevel1 = New System.Windows.Forms.TextBox
        Me.btnLUCustAge = New System.Windows.Forms.Button
        Me.txtCustAge = New System.Windows.Forms.TextBox
        Me.btnLUSourceDetail = New System.Windows.Forms.Button
        Me.txtSourceDetail = New System.Windows.Forms.TextBox
        Me.btnLUSourceMaster = New System.Windows.Forms.Button
        Me.txtSourceMaster = New System.Windows.Forms.TextBox
        Me.txtDefHandle = New System.Windows.Forms.TextBox
        Me.btnLUDefCarcass = New System.Windows.Forms.Button
        Me.txtDefCarcass = New System.Windows.Forms.TextBox
        Me.btnLUDefRange = New System.Windows.Forms.Button
        Me.txtDefRange = New System.Windows.Forms.TextBox
        Me.btnLUContactPerson = New System.Windows.Forms.Button
        Me.txtContactPerson = New System.Windows.Forms.TextBox
        Me.btnLUSalesPerson = New System.Windows.Forms.Button
        Me.txtSalesPerson = New System.Windows.Forms.TextBox
        Me.btnUpdateInfo = New System.Windows.Forms.Button
        Me.Label80 = New System.Windows.Forms.Label
        Me.btnLinkOrder = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.txtLinkOrder = New System.Windows.Forms.TextBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.btnClearAppDate = New System.Windows.Forms.Button
        Me.txtReqAppDate = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.dtpReqAppDate = New System.Windows.Forms.DateTimePicker
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.txtCustBudget = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtDelDate = New System.Windows.Forms.TextBox
        Me.btnClearDelDate = New System.Windows.Forms.Button
        Me.dtpDelDate = New System.Windows.Forms.DateTimePicker
        Me.tpOrderDetails = New System.Windows.Forms.TabPage
        Me.pItems = New System.Windows.Forms.Panel
        Me.pLinkOrdItems = New System.Windows.Forms.Panel
        Me.btnUndoLink = New System.Windows.Forms.Button
        Me.lvLinkOrdItems = New System.Windows.Forms.ListView
        Me.ColumnHeader58 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader54 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader60 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader55 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader56 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader57 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader59 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader61 = New System.Windows.Forms.ColumnHeader
        Me.btnLink = New System.Windows.Forms.Button
        Me.btnCancelLink = New System.Windows.Forms.Button
        Me.pItemNotes = New System.Windows.Forms.Panel
        Me.txtViewItemNotes = New System.Windows.Forms.TextBox
        Me.btnCloseItemNotes = New System.Windows.Forms.Button
        Me.lblItemNotes = New System.Windows.Forms.Label
        Me.lviewItems = New System.Windows.Forms.ListView
        Me.iStockID = New System.Windows.Forms.ColumnHeader
        Me.iQty = New System.Windows.Forms.ColumnHeader
        Me.iCode = New System.Windows.Forms.ColumnHeader
        Me.iDesc = New System.Windows.Forms.ColumnHeader
        Me.iRange = New System.Windows.Forms.ColumnHeader
        Me.iCarc = New System.Windows.Forms.ColumnHeader
        Me.iHandle = New System.Windows.Forms.ColumnHeader
        Me.iHand = New System.Windows.Forms.ColumnHeader
        Me.iDecEnd = New System.Windows.Forms.ColumnHeader
        Me.iDecHand = New System.Windows.Forms.ColumnHeader
        Me.iDimensions = New System.Windows.Forms.ColumnHeader
        Me.iCodeFound = New System.Windows.Forms.ColumnHeader
        Me.iRangeID = New System.Windows.Forms.ColumnHeader
        Me.iCarcID = New System.Windows.Forms.ColumnHeader
        Me.iHandleID = New System.Windows.Forms.ColumnHeader
        Me.iHandID = New System.Windows.Forms.ColumnHeader
        Me.iDecEndID = New System.Windows.Forms.ColumnHeader
        Me.iDecEndHandID = New System.Windows.Forms.ColumnHeader
        Me.SYSID = New System.Windows.Forms.ColumnHeader
        Me.iDrawerHandle = New System.Windows.Forms.ColumnHeader
        Me.iDrawerHandleID = New System.Windows.Forms.ColumnHeader
        Me.iDepth = New System.Windows.Forms.ColumnHeader
        Me.iReturned = New System.Windows.Forms.ColumnHeader
        Me.cmsItems = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyListInformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsSep1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsReturned = New System.Windows.Forms.ToolStripMenuItem
        Me.tsNotReturned = New System.Windows.Forms.ToolStripMenuItem
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pOrdDetails = New System.Windows.Forms.Panel
        Me.pFindCodes = New System.Windows.Forms.Panel
        Me.lblItemsFound = New System.Windows.Forms.Label
        Me.lviewFindCodes = New System.Windows.Forms.ListView
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader33 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader34 = New System.Windows.Forms.ColumnHeader
        Me.btnUseCode = New System.Windows.Forms.Button
        Me.btnCancelCode = New System.Windows.Forms.Button
        Me.btnLUAliases1 = New System.Windows.Forms.Button
        Me.chkboxItemFuzzy = New System.Windows.Forms.CheckBox
        Me.btnShowToFollow = New System.Windows.Forms.Button
        Me.btnUseDefCol = New System.Windows.Forms.Button
        Me.btnUseDefRange = New System.Windows.Forms.Button
        Me.btnRemoveItemErrors = New System.Windows.Forms.Button
        Me.txtWtopDepth = New System.Windows.Forms.TextBox
        Me.lblWtopDepth = New System.Windows.Forms.Label
        Me.txtWtopLen = New System.Windows.Forms.TextBox
        Me.lblWtopLen = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.btnLUItemHandle = New System.Windows.Forms.Button
        Me.btnLUItemDrawerHandle = New System.Windows.Forms.Button
        Me.txtItemDrawerHandle = New System.Windows.Forms.TextBox
        Me.Label119 = New System.Windows.Forms.Label
        Me.lblITEMLENGTH = New System.Windows.Forms.Label
        Me.lblITEMTYPEID = New System.Windows.Forms.Label
        Me.lblListPrice = New System.Windows.Forms.Label
        Me.txtItemNotes = New System.Windows.Forms.TextBox
        Me.txtItemHandle = New System.Windows.Forms.TextBox
        Me.btnLUItemCarc = New System.Windows.Forms.Button
        Me.txtItemCarcass = New System.Windows.Forms.TextBox
        Me.btnLUItemRange = New System.Windows.Forms.Button
        Me.txtItemRange = New System.Windows.Forms.TextBox
        Me.btnImport = New System.Windows.Forms.Button
        Me.btnUpdateItems = New System.Windows.Forms.Button
        Me.lblSTOCKID = New System.Windows.Forms.Label
        Me.btnSaveOrder = New System.Windows.Forms.Button
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtQty = New System.Windows.Forms.TextBox
        Me.txtItem = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.btnAddItem = New System.Windows.Forms.Button
        Me.Label55 = New System.Windows.Forms.Label
        Me.txtItemDesc = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.txtItemType = New System.Windows.Forms.TextBox
        Me.cboxItemHanding = New System.Windows.Forms.ComboBox
        Me.btnRemoveItem = New System.Windows.Forms.Button
        Me.btnUpdateItem = New System.Windows.Forms.Button
        Me.cboxItemDecHand = New System.Windows.Forms.ComboBox
        Me.btnCodeSearch = New System.Windows.Forms.Button
        Me.cboxItemDecEnd = New System.Windows.Forms.ComboBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.btnRemoveAll = New System.Windows.Forms.Button
        Me.txtHandingDesc = New System.Windows.Forms.TextBox
        Me.btnClearItem = New System.Windows.Forms.Button
        Me.tpPricing = New System.Windows.Forms.TabPage
        Me.pOrdItemsPrice = New System.Windows.Forms.Panel
        Me.lvItemsPrice = New System.Windows.Forms.ListView
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader30 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader31 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader49 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader51 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader52 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader53 = New System.Windows.Forms.ColumnHeader
        Me.cmsPricing = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyListInformationToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.pItemTotals = New System.Windows.Forms.Panel
        Me.chkboxEmailEndUser = New System.Windows.Forms.CheckBox
        Me.pCredit = New System.Windows.Forms.Panel
        Me.btnCreateCredNote = New System.Windows.Forms.Button
        Me.chkboxEmailMe = New System.Windows.Forms.CheckBox
        Me.chkboxEmailAck = New System.Windows.Forms.CheckBox
        Me.chkboxPrintAck = New System.Windows.Forms.CheckBox
        Me.btnAck = New System.Windows.Forms.Button
        Me.ilBig = New System.Windows.Forms.ImageList(Me.components)
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.txtItemTot = New System.Windows.Forms.TextBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.txtNoOfItems = New System.Windows.Forms.TextBox
        Me.Label103 = New System.Windows.Forms.Label
        Me.txtItemGTot = New System.Windows.Forms.TextBox
        Me.txtTotVAT = New System.Windows.Forms.TextBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.txtTotList = New System.Windows.Forms.TextBox
        Me.Label84 = New System.Windows.Forms.Label
        Me.txtTotDisc = New System.Windows.Forms.TextBox
        Me.Label102 = New System.Windows.Forms.Label
        Me.btLead = New System.Windows.Forms.Button
        Me.Splitter5 = New System.Windows.Forms.Splitter
        Me.pOrderPrices = New System.Windows.Forms.Panel
        Me.pExtraPricing = New System.Windows.Forms.Panel
        Me.Label95 = New System.Windows.Forms.Label
        Me.pCollDate = New System.Windows.Forms.Panel
        Me.btnCancelCollDate = New System.Windows.Forms.Button
        Me.btnUseCollDate = New System.Windows.Forms.Button
        Me.Label131 = New System.Windows.Forms.Label
        Me.dtpCollDate = New System.Windows.Forms.DateTimePicker
        Me.pStore = New System.Windows.Forms.Panel
        Me.btnCancelDefDate = New System.Windows.Forms.Button
        Me.btnDefDate = New System.Windows.Forms.Button
        Me.Label130 = New System.Windows.Forms.Label
        Me.dtpDefDate = New System.Windows.Forms.DateTimePicker
        Me.chkboxIStore = New System.Windows.Forms.CheckBox
        Me.lblROUTEID = New System.Windows.Forms.Label
        Me.pDelDates = New System.Windows.Forms.Panel
        Me.btnCancelDelDates = New System.Windows.Forms.Button
        Me.btnUseDate = New System.Windows.Forms.Button
        Me.lblAvailDates = New System.Windows.Forms.Label
        Me.lvAvailDates = New System.Windows.Forms.ListView
        Me.ColumnHeader32 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader62 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader63 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader64 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader65 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader66 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader67 = New System.Windows.Forms.ColumnHeader
        Me.cbOverride = New System.Windows.Forms.CheckBox
        Me.pCollectDate = New System.Windows.Forms.Panel
        Me.btnChgCollDate = New System.Windows.Forms.Button
        Me.txtCollectDate = New System.Windows.Forms.TextBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.lblORDSTATID = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.txtMarginPer = New System.Windows.Forms.TextBox
        Me.Label113 = New System.Windows.Forms.Label
        Me.txtMargin = New System.Windows.Forms.TextBox
        Me.Label110 = New System.Windows.Forms.Label
        Me.cboxNonVATAppl = New System.Windows.Forms.ComboBox
        Me.txtNonVATAppl = New System.Windows.Forms.TextBox
        Me.txtOverrideVAT = New System.Windows.Forms.TextBox
        Me.chkOverrideVAT = New System.Windows.Forms.CheckBox
        Me.btnClearActDate = New System.Windows.Forms.Button
        Me.btnGetDelDates = New System.Windows.Forms.Button
        Me.txtActDelDate = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.cboxVATSolidSurf = New System.Windows.Forms.ComboBox
        Me.txtSolidSurf = New System.Windows.Forms.TextBox
        Me.btnLUOrderProgress = New System.Windows.Forms.Button
        Me.txtOrdProgress = New System.Windows.Forms.TextBox
        Me.btnLUOrderStatus = New System.Windows.Forms.Button
        Me.txtOrdStatus = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.btnRefreshPrices = New System.Windows.Forms.Button
        Me.txtInvGTot = New System.Windows.Forms.TextBox
        Me.txtInvVAT = New System.Windows.Forms.TextBox
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.txtInvTot = New System.Windows.Forms.TextBox
        Me.btnUpdatePricing = New System.Windows.Forms.Button
        Me.Label100 = New System.Windows.Forms.Label
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.cboxVATCover = New System.Windows.Forms.ComboBox
        Me.txtCover = New System.Windows.Forms.TextBox
        Me.cboxVATLoad = New System.Windows.Forms.ComboBox
        Me.txtLoad = New System.Windows.Forms.TextBox
        Me.cboxVATCarri = New System.Windows.Forms.ComboBox
        Me.txtCarri = New System.Windows.Forms.TextBox
        Me.cboxVATPartP = New System.Windows.Forms.ComboBox
        Me.txtPartP = New System.Windows.Forms.TextBox
        Me.cboxVATFloorFit = New System.Windows.Forms.ComboBox
        Me.txtFloorFit = New System.Windows.Forms.TextBox
        Me.cboxVATTileFit = New System.Windows.Forms.ComboBox
        Me.txtTileFit = New System.Windows.Forms.TextBox
        Me.cboxVATEnv = New System.Windows.Forms.ComboBox
        Me.cboxVATFloor = New System.Windows.Forms.ComboBox
        Me.cboxVATFit = New System.Windows.Forms.ComboBox
        Me.cboxVATTile = New System.Windows.Forms.ComboBox
        Me.cboxVATAppl = New System.Windows.Forms.ComboBox
        Me.cboxVATFurn = New System.Windows.Forms.ComboBox
        Me.txtEnv = New System.Windows.Forms.TextBox
        Me.txtFloor = New System.Windows.Forms.TextBox
        Me.txtFit = New System.Windows.Forms.TextBox
        Me.txtTile = New System.Windows.Forms.TextBox
        Me.txtVATAppl = New System.Windows.Forms.TextBox
        Me.txtFurn = New System.Windows.Forms.TextBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.lblORDERNO = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.tcNewOrder.SuspendLayout()
        Me.tpOrders.SuspendLayout()
        Me.pSOrds.SuspendLayout()
        Me.pCopy.SuspendLayout()
        Me.pErrors.SuspendLayout()
        CType(Me.dgOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsCopy.SuspendLayout()
        Me.pSOSummary.SuspendLayout()
        Me.pSOFilter.SuspendLayout()
        Me.cmsSOFilter.SuspendLayout()
        Me.tpCustDetails.SuspendLayout()
        Me.pCustDetails.SuspendLayout()
        Me.pPostCodes.SuspendLayout()
        Me.tpDelivery.SuspendLayout()
        Me.pDelDetails.SuspendLayout()
        Me.pPostCodesDel.SuspendLayout()
        Me.tpOrderInfo.SuspendLayout()
        Me.pCollection.SuspendLayout()
        Me.pCollectionOther.SuspendLayout()
        Me.tpOrderDetails.SuspendLayout()
        Me.pItems.SuspendLayout()
        Me.pLinkOrdItems.SuspendLayout()
        Me.pItemNotes.SuspendLayout()
        Me.cmsItems.SuspendLayout()
        Me.pOrdDetails.SuspendLayout()
        Me.pFindCodes.SuspendLayout()
        Me.tpPricing.SuspendLayout()
        Me.pOrdItemsPrice.SuspendLayout()
        Me.cmsPricing.SuspendLayout()
        Me.pItemTotals.SuspendLayout()
        Me.pCredit.SuspendLayout()
        Me.pOrderPrices.SuspendLayout()
        Me.pExtraPricing.SuspendLayout()
        Me.pCollDate.SuspendLayout()
        Me.pStore.SuspendLayout()
        Me.pDelDates.SuspendLayout()
        Me.pCollectDate.SuspendLayout()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.lblNewOrderHeading)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(968, 20)
        Me.pTop.TabIndex = 3
        '
        'lblNewOrderHeading
        '
        Me.lblNewOrderHeading.BackColor = System.Drawing.Color.White
        Me.lblNewOrderHeading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNewOrderHeading.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblNewOrderHeading.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewOrderHeading.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNewOrderHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblNewOrderHeading.Name = "lblNewOrderHeading"
        Me.lblNewOrderHeading.Size = New System.Drawing.Size(966, 18)
        Me.lblNewOrderHeading.TabIndex = 3
        Me.lblNewOrderHeading.Text = "New/Amend Order"
        Me.lblNewOrderHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.tcNewOrder)
        Me.pMain.Controls.Add(Me.lblORDERNO)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 24)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(968, 616)
        Me.pMain.TabIndex = 30
        '
        'tcNewOrder
        '
        Me.tcNewOrder.Controls.Add(Me.tpOrders)
        Me.tcNewOrder.Controls.Add(Me.tpCustDetails)
        Me.tcNewOrder.Controls.Add(Me.tpDelivery)
        Me.tcNewOrder.Controls.Add(Me.tpOrderInfo)
        Me.tcNewOrder.Controls.Add(Me.tpOrderDetails)
        Me.tcNewOrder.Controls.Add(Me.tpPricing)
        Me.tcNewOrder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcNewOrder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcNewOrder.Location = New System.Drawing.Point(0, 18)
        Me.tcNewOrder.Name = "tcNewOrder"
        Me.tcNewOrder.SelectedIndex = 0
        Me.tcNewOrder.Size = New System.Drawing.Size(966, 596)
        Me.tcNewOrder.TabIndex = 0
        Me.tcNewOrder.TabStop = False
        '
        'tpOrders
        '
        Me.tpOrders.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.tpOrders.Controls.Add(Me.pSOrds)
        Me.tpOrders.Controls.Add(Me.Splitter3)
        Me.tpOrders.Controls.Add(Me.pSOSummary)
        Me.tpOrders.Controls.Add(Me.Splitter2)
        Me.tpOrders.Controls.Add(Me.pSOFilter)
        Me.tpOrders.Location = New System.Drawing.Point(4, 22)
        Me.tpOrders.Name = "tpOrders"
        Me.tpOrders.Size = New System.Drawing.Size(958, 570)
        Me.tpOrders.TabIndex = 4
        Me.tpOrders.Text = "Sales Order List"
        Me.tpOrders.UseVisualStyleBackColor = True
        '
        'pSOrds
        '
        Me.pSOrds.Controls.Add(Me.pCopy)
        Me.pSOrds.Controls.Add(Me.pErrors)
        Me.pSOrds.Controls.Add(Me.dgOrders)
        Me.pSOrds.Controls.Add(Me.lblSOOrderCount)
        Me.pSOrds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pSOrds.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pSOrds.Location = New System.Drawing.Point(220, 0)
        Me.pSOrds.Name = "pSOrds"
        Me.pSOrds.Size = New System.Drawing.Size(738, 487)
        Me.pSOrds.TabIndex = 305
        '
        'pCopy
        '
        Me.pCopy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pCopy.Controls.Add(Me.tbDefDrawerCopy)
        Me.pCopy.Controls.Add(Me.btDefDrawerCopy)
        Me.pCopy.Controls.Add(Me.Label129)
        Me.pCopy.Controls.Add(Me.tbDefDoorCopy)
        Me.pCopy.Controls.Add(Me.btDefDoorCopy)
        Me.pCopy.Controls.Add(Me.Label128)
        Me.pCopy.Controls.Add(Me.tbWtopCopy)
        Me.pCopy.Controls.Add(Me.btWtopCopy)
        Me.pCopy.Controls.Add(Me.Label127)
        Me.pCopy.Controls.Add(Me.btnCancelCopy)
        Me.pCopy.Controls.Add(Me.tbCarcCopy)
        Me.pCopy.Controls.Add(Me.Button1)
        Me.pCopy.Controls.Add(Me.btCarcCopy)
        Me.pCopy.Controls.Add(Me.Label123)
        Me.pCopy.Controls.Add(Me.tbCopyOrder)
        Me.pCopy.Controls.Add(Me.TextBox2)
        Me.pCopy.Controls.Add(Me.tbRangeCopy)
        Me.pCopy.Controls.Add(Me.Label124)
        Me.pCopy.Controls.Add(Me.Label125)
        Me.pCopy.Controls.Add(Me.btRangeCopy)
        Me.pCopy.Controls.Add(Me.btFindOrder)
        Me.pCopy.Location = New System.Drawing.Point(256, 128)
        Me.pCopy.Name = "pCopy"
        Me.pCopy.Size = New System.Drawing.Size(288, 200)
        Me.pCopy.TabIndex = 473
        Me.pCopy.Visible = False
        '
        'tbDefDrawerCopy
        '
        Me.tbDefDrawerCopy.BackColor = System.Drawing.Color.Honeydew
        Me.tbDefDrawerCopy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDefDrawerCopy.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbDefDrawerCopy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbDefDrawerCopy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbDefDrawerCopy.Location = New System.Drawing.Point(123, 128)
        Me.tbDefDrawerCopy.MaxLength = 30
        Me.tbDefDrawerCopy.Name = "tbDefDrawerCopy"
        Me.tbDefDrawerCopy.Size = New System.Drawing.Size(126, 21)
        Me.tbDefDrawerCopy.TabIndex = 338
        Me.tbDefDrawerCopy.Tag = ""
        '
        'btDefDrawerCopy
        '
        Me.btDefDrawerCopy.BackColor = System.Drawing.Color.White
        Me.btDefDrawerCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btDefDrawerCopy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDefDrawerCopy.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btDefDrawerCopy.Location = New System.Drawing.Point(248, 128)
        Me.btDefDrawerCopy.Name = "btDefDrawerCopy"
        Me.btDefDrawerCopy.Size = New System.Drawing.Size(25, 21)
        Me.btDefDrawerCopy.TabIndex = 339
        Me.btDefDrawerCopy.TabStop = False
        Me.btDefDrawerCopy.Text = "..."
        Me.btDefDrawerCopy.UseVisualStyleBackColor = False
        '
        'Label129
        '
        Me.Label129.BackColor = System.Drawing.Color.Transparent
        Me.Label129.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label129.ForeColor = System.Drawing.Color.Navy
        Me.Label129.Location = New System.Drawing.Point(0, 128)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(120, 21)
        Me.Label129.TabIndex = 337
        Me.Label129.Text = "Def Drawer Handle"
        Me.Label129.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbDefDoorCopy
        '
        Me.tbDefDoorCopy.BackColor = System.Drawing.Color.Honeydew
        Me.tbDefDoorCopy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDefDoorCopy.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbDefDoorCopy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbDefDoorCopy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbDefDoorCopy.Location = New System.Drawing.Point(123, 104)
        Me.tbDefDoorCopy.MaxLength = 30
        Me.tbDefDoorCopy.Name = "tbDefDoorCopy"
        Me.tbDefDoorCopy.Size = New System.Drawing.Size(126, 21)
        Me.tbDefDoorCopy.TabIndex = 335
        Me.tbDefDoorCopy.Tag = ""
        '
        'btDefDoorCopy
        '
        Me.btDefDoorCopy.BackColor = System.Drawing.Color.White
        Me.btDefDoorCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btDefDoorCopy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDefDoorCopy.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btDefDoorCopy.Location = New System.Drawing.Point(248, 104)
        Me.btDefDoorCopy.Name = "btDefDoorCopy"
        Me.btDefDoorCopy.Size = New System.Drawing.Size(25, 21)
        Me.btDefDoorCopy.TabIndex = 336
        Me.btDefDoorCopy.TabStop = False
        Me.btDefDoorCopy.Text = "..."
        Me.btDefDoorCopy.UseVisualStyleBackColor = False
        '
        'Label128
        '
        Me.Label128.BackColor = System.Drawing.Color.Transparent
        Me.Label128.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label128.ForeColor = System.Drawing.Color.Navy
        Me.Label128.Location = New System.Drawing.Point(0, 104)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(120, 21)
        Me.Label128.TabIndex = 334
        Me.Label128.Text = "Def Door Handle"
        Me.Label128.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbWtopCopy
        '
        Me.tbWtopCopy.BackColor = System.Drawing.Color.Honeydew
        Me.tbWtopCopy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWtopCopy.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbWtopCopy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWtopCopy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbWtopCopy.Location = New System.Drawing.Point(123, 80)
        Me.tbWtopCopy.MaxLength = 30
        Me.tbWtopCopy.Name = "tbWtopCopy"
        Me.tbWtopCopy.Size = New System.Drawing.Size(126, 21)
        Me.tbWtopCopy.TabIndex = 332
        Me.tbWtopCopy.Tag = ""
        '
        'btWtopCopy
        '
        Me.btWtopCopy.BackColor = System.Drawing.Color.White
        Me.btWtopCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btWtopCopy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btWtopCopy.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btWtopCopy.Location = New System.Drawing.Point(248, 80)
        Me.btWtopCopy.Name = "btWtopCopy"
        Me.btWtopCopy.Size = New System.Drawing.Size(25, 21)
        Me.btWtopCopy.TabIndex = 333
        Me.btWtopCopy.TabStop = False
        Me.btWtopCopy.Text = "..."
        Me.btWtopCopy.UseVisualStyleBackColor = False
        '
        'Label127
        '
        Me.Label127.BackColor = System.Drawing.Color.Transparent
        Me.Label127.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label127.ForeColor = System.Drawing.Color.Navy
        Me.Label127.Location = New System.Drawing.Point(32, 80)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(88, 21)
        Me.Label127.TabIndex = 331
        Me.Label127.Text = "Def WorkTop"
        Me.Label127.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancelCopy
        '
        Me.btnCancelCopy.BackColor = System.Drawing.Color.White
        Me.btnCancelCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelCopy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelCopy.Image = CType(resources.GetObject("btnCancelCopy.Image"), System.Drawing.Image)
        Me.btnCancelCopy.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelCopy.Location = New System.Drawing.Point(184, 160)
        Me.btnCancelCopy.Name = "btnCancelCopy"
        Me.btnCancelCopy.Size = New System.Drawing.Size(88, 32)
        Me.btnCancelCopy.TabIndex = 330
        Me.btnCancelCopy.TabStop = False
        Me.btnCancelCopy.Text = "Cancel"
        Me.btnCancelCopy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelCopy.UseVisualStyleBackColor = False
        '
        'tbCarcCopy
        '
        Me.tbCarcCopy.BackColor = System.Drawing.Color.Honeydew
        Me.tbCarcCopy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCarcCopy.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbCarcCopy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCarcCopy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCarcCopy.Location = New System.Drawing.Point(123, 56)
        Me.tbCarcCopy.MaxLength = 30
        Me.tbCarcCopy.Name = "tbCarcCopy"
        Me.tbCarcCopy.Size = New System.Drawing.Size(126, 21)
        Me.tbCarcCopy.TabIndex = 328
        Me.tbCarcCopy.Tag = ""
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(16, 160)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 31)
        Me.Button1.TabIndex = 309
        Me.Button1.TabStop = False
        Me.Button1.Text = "Copy Order"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btCarcCopy
        '
        Me.btCarcCopy.BackColor = System.Drawing.Color.White
        Me.btCarcCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCarcCopy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCarcCopy.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCarcCopy.Location = New System.Drawing.Point(248, 56)
        Me.btCarcCopy.Name = "btCarcCopy"
        Me.btCarcCopy.Size = New System.Drawing.Size(25, 21)
        Me.btCarcCopy.TabIndex = 329
        Me.btCarcCopy.TabStop = False
        Me.btCarcCopy.Text = "..."
        Me.btCarcCopy.UseVisualStyleBackColor = False
        '
        'Label123
        '
        Me.Label123.BackColor = System.Drawing.Color.Transparent
        Me.Label123.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.ForeColor = System.Drawing.Color.Navy
        Me.Label123.Location = New System.Drawing.Point(48, 8)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(70, 21)
        Me.Label123.TabIndex = 300
        Me.Label123.Text = "Order No"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbCopyOrder
        '
        Me.tbCopyOrder.BackColor = System.Drawing.Color.Honeydew
        Me.tbCopyOrder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCopyOrder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCopyOrder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCopyOrder.Location = New System.Drawing.Point(144, 8)
        Me.tbCopyOrder.MaxLength = 12
        Me.tbCopyOrder.Name = "tbCopyOrder"
        Me.tbCopyOrder.Size = New System.Drawing.Size(105, 21)
        Me.tbCopyOrder.TabIndex = 326
        Me.tbCopyOrder.Tag = ""
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.Honeydew
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox2.Location = New System.Drawing.Point(123, 8)
        Me.TextBox2.MaxLength = 25
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(22, 21)
        Me.TextBox2.TabIndex = 325
        Me.TextBox2.TabStop = False
        Me.TextBox2.Tag = ""
        Me.TextBox2.Text = "SO"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbRangeCopy
        '
        Me.tbRangeCopy.BackColor = System.Drawing.Color.Honeydew
        Me.tbRangeCopy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbRangeCopy.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbRangeCopy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbRangeCopy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbRangeCopy.Location = New System.Drawing.Point(123, 32)
        Me.tbRangeCopy.MaxLength = 30
        Me.tbRangeCopy.Name = "tbRangeCopy"
        Me.tbRangeCopy.Size = New System.Drawing.Size(126, 21)
        Me.tbRangeCopy.TabIndex = 328
        Me.tbRangeCopy.Tag = ""
        '
        'Label124
        '
        Me.Label124.BackColor = System.Drawing.Color.Transparent
        Me.Label124.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label124.ForeColor = System.Drawing.Color.Navy
        Me.Label124.Location = New System.Drawing.Point(64, 32)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(52, 17)
        Me.Label124.TabIndex = 327
        Me.Label124.Text = "Range"
        Me.Label124.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label125
        '
        Me.Label125.BackColor = System.Drawing.Color.Transparent
        Me.Label125.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
        Me.InitializeComponentPart8()
        Me.InitializeComponentPart9()

    End Sub

#End Region

End Class
