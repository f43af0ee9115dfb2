Partial Class frmStockRecords
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockRecords))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.pMain = New System.Windows.Forms.Panel
        Me.pZTabHolder = New System.Windows.Forms.Panel
        Me.lProductCode = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tcStock = New System.Windows.Forms.TabControl
        Me.tpStockRec = New System.Windows.Forms.TabPage
        Me.btnClearPubDate = New System.Windows.Forms.Button
        Me.lblPubDate = New System.Windows.Forms.Label
        Me.dePubDate = New DevExpress.XtraEditors.DateEdit
        Me.cbUsePub = New System.Windows.Forms.CheckBox
        Me.expChkBox = New System.Windows.Forms.CheckBox
        Me.expclear = New System.Windows.Forms.Button
        Me.explbl = New System.Windows.Forms.Label
        Me.ExpiryDate = New DevExpress.XtraEditors.DateEdit
        Me.pCollSetFreq = New System.Windows.Forms.Panel
        Me.btnLUCollSetFreq = New System.Windows.Forms.Button
        Me.lCollSetFreq = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.chkboxMadeIn = New System.Windows.Forms.CheckBox
        Me.cAvail = New System.Windows.Forms.CheckBox
        Me.lStockType = New System.Windows.Forms.Label
        Me.lShortDesc = New System.Windows.Forms.Label
        Me.lLongDesc = New System.Windows.Forms.Label
        Me.lType = New System.Windows.Forms.Label
        Me.Label127 = New System.Windows.Forms.Label
        Me.pDetailsHide = New System.Windows.Forms.Panel
        Me.btnReadOnlyAccess = New System.Windows.Forms.Button
        Me.cPub = New System.Windows.Forms.CheckBox
        Me.tbUserInfo = New System.Windows.Forms.TextBox
        Me.xl15 = New System.Windows.Forms.Label
        Me.chkboxTagged = New System.Windows.Forms.CheckBox
        Me.lValue = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.lXCode = New System.Windows.Forms.Label
        Me.lMCP = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lComDiscP = New System.Windows.Forms.Label
        Me.lRetDiscP = New System.Windows.Forms.Label
        Me.lComDiscM = New System.Windows.Forms.Label
        Me.lRetDiscM = New System.Windows.Forms.Label
        Me.lMRP = New System.Windows.Forms.Label
        Me.lMarkUpPerc = New System.Windows.Forms.Label
        Me.lMCM = New System.Windows.Forms.Label
        Me.lMRm = New System.Windows.Forms.Label
        Me.lMarkUp = New System.Windows.Forms.Label
        Me.lxm = New System.Windows.Forms.Label
        Me.lAvail = New System.Windows.Forms.Label
        Me.lRack = New System.Windows.Forms.Label
        Me.lCurrent = New System.Windows.Forms.Label
        Me.lAllocated = New System.Windows.Forms.Label
        Me.lMinLevel = New System.Windows.Forms.Label
        Me.xl9 = New System.Windows.Forms.Label
        Me.lMaxLevel = New System.Windows.Forms.Label
        Me.lBay = New System.Windows.Forms.Label
        Me.lRow = New System.Windows.Forms.Label
        Me.lLocation = New System.Windows.Forms.Label
        Me.lListPrice = New System.Windows.Forms.Label
        Me.lCostPrice = New System.Windows.Forms.Label
        Me.xl1 = New System.Windows.Forms.Label
        Me.xl11 = New System.Windows.Forms.Label
        Me.xl10 = New System.Windows.Forms.Label
        Me.xl8 = New System.Windows.Forms.Label
        Me.xl3 = New System.Windows.Forms.Label
        Me.xl7 = New System.Windows.Forms.Label
        Me.Rack = New System.Windows.Forms.Label
        Me.xl5 = New System.Windows.Forms.Label
        Me.xl4 = New System.Windows.Forms.Label
        Me.xl2 = New System.Windows.Forms.Label
        Me.kbb1 = New System.Windows.Forms.CheckBox
        Me.kbb2 = New System.Windows.Forms.CheckBox
        Me.kbb3 = New System.Windows.Forms.CheckBox
        Me.lTYPECODE = New System.Windows.Forms.Label
        Me.Label113 = New System.Windows.Forms.Label
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.tpColour = New System.Windows.Forms.TabPage
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.Barcode1 = New IDAutomation.Windows.Forms.LinearBarCode.Barcode
        Me.btUpdateColFromRanges = New System.Windows.Forms.Button
        Me.btRemoveSelCol = New System.Windows.Forms.Button
        Me.lcAvail = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.btAddColourSelection = New System.Windows.Forms.Button
        Me.btLabel = New System.Windows.Forms.Button
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.lcUnAlloc = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.btnDelColLoc = New System.Windows.Forms.Button
        Me.lcMax = New System.Windows.Forms.Label
        Me.lcMin = New System.Windows.Forms.Label
        Me.lcAllo = New System.Windows.Forms.Label
        Me.lcCurr = New System.Windows.Forms.Label
        Me.lLocN = New System.Windows.Forms.Label
        Me.lBase = New System.Windows.Forms.Label
        Me.lcOnOrd = New System.Windows.Forms.Label
        Me.lLocSYSID = New System.Windows.Forms.Label
        Me.Label126 = New System.Windows.Forms.Label
        Me.lcCost = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.btGetLocations = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnAddNewLoc = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.lLocLev = New System.Windows.Forms.Label
        Me.lCODECOLOUR = New System.Windows.Forms.Label
        Me.bNextS = New System.Windows.Forms.Button
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.bPrevS = New System.Windows.Forms.Button
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.lLocTot = New System.Windows.Forms.Label
        Me.lRowv = New System.Windows.Forms.Label
        Me.LBayv = New System.Windows.Forms.Label
        Me.lRackv = New System.Windows.Forms.Label
        Me.lvColours = New System.Windows.Forms.ListView
        Me.Colour = New System.Windows.Forms.ColumnHeader
        Me.SYSID1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader38 = New System.Windows.Forms.ColumnHeader
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.tpRange = New System.Windows.Forms.TabPage
        Me.Panel18 = New System.Windows.Forms.Panel
        Me.cboxRangeType = New System.Windows.Forms.ComboBox
        Me.btUpdateFromColours = New System.Windows.Forms.Button
        Me.btRemoveSelectedRanges = New System.Windows.Forms.Button
        Me.btAddRange = New System.Windows.Forms.Button
        Me.btCopyPricetoAllRanges = New System.Windows.Forms.Button
        Me.tbUpdateCode = New System.Windows.Forms.TextBox
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.lvRanges = New System.Windows.Forms.ListView
        Me.Range = New System.Windows.Forms.ColumnHeader
        Me.List = New System.Windows.Forms.ColumnHeader
        Me.LeadTime = New System.Windows.Forms.ColumnHeader
        Me.SYSID = New System.Windows.Forms.ColumnHeader
        Me.RangeID = New System.Windows.Forms.ColumnHeader
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.lSelectedRange = New System.Windows.Forms.Label
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.lCommCost1 = New System.Windows.Forms.Label
        Me.Label130 = New System.Windows.Forms.Label
        Me.lRetCost1 = New System.Windows.Forms.Label
        Me.Label128 = New System.Windows.Forms.Label
        Me.lblDefSupCount = New System.Windows.Forms.Label
        Me.Label122 = New System.Windows.Forms.Label
        Me.lvSupplierPrices = New System.Windows.Forms.ListView
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.cmsSuppCodes = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RemoveTickedCodesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lvSupps = New System.Windows.Forms.ListView
        Me.ColumnHeader36 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader37 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader39 = New System.Windows.Forms.ColumnHeader
        Me.cmsDefSupp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.RemoveCheckedSuppliersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RemoveDuplicateDefaultSupplierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChangeSupplierFromToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChangeDefSupplierForThisProductInAllRangesToToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lReqQty = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.tbNewSuppCode = New System.Windows.Forms.TextBox
        Me.btAddNewCode = New System.Windows.Forms.Button
        Me.tbNewSuppDesc = New System.Windows.Forms.TextBox
        Me.btGetPackTypes = New System.Windows.Forms.Button
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label119 = New System.Windows.Forms.Label
        Me.lblSuppPriceID = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.lPackType = New System.Windows.Forms.Label
        Me.btGetSuppliers = New System.Windows.Forms.Button
        Me.Label118 = New System.Windows.Forms.Label
        Me.btClearSupp = New System.Windows.Forms.Button
        Me.Label117 = New System.Windows.Forms.Label
        Me.lPackSize = New System.Windows.Forms.Label
        Me.lMinOrdQty = New System.Windows.Forms.Label
        Me.btClearPrices = New System.Windows.Forms.Button
        Me.lRetCost = New System.Windows.Forms.Label
        Me.lCommCost = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.lSuppDesc = New System.Windows.Forms.Label
        Me.lSuppCode = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.lLeadT = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtFindRangeR = New System.Windows.Forms.TextBox
        Me.Label111 = New System.Windows.Forms.Label
        Me.lLeadTime = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.lLpInR = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.btCopyCosttoAllRanges = New System.Windows.Forms.Button
        Me.tpStruct = New System.Windows.Forms.TabPage
        Me.lbl_GROOVE_4 = New System.Windows.Forms.Label
        Me.lbl_GROOVE_2 = New System.Windows.Forms.Label
        Me.lbl_GROOVE_1 = New System.Windows.Forms.Label
        Me.lbl_GROOVE_3 = New System.Windows.Forms.Label
        Me.lbl_EDGE_4 = New System.Windows.Forms.Label
        Me.lbl_EDGE_2 = New System.Windows.Forms.Label
        Me.lbl_EDGE_1 = New System.Windows.Forms.Label
        Me.lbl_EDGE_3 = New System.Windows.Forms.Label
        Me.Label129 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.lWeight = New System.Windows.Forms.Label
        Me.chkboxPostalItem = New System.Windows.Forms.CheckBox
        Me.lHanding = New System.Windows.Forms.Label
        Me.Label121 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbEach = New System.Windows.Forms.RadioButton
        Me.rbArea = New System.Windows.Forms.RadioButton
        Me.rbLengths = New System.Windows.Forms.RadioButton
        Me.btRemoveImage = New System.Windows.Forms.Button
        Me.lNoImage = New System.Windows.Forms.Label
        Me.btAddImage = New System.Windows.Forms.Button
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lzd = New System.Windows.Forms.Label
        Me.lyd = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lXd = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.cbG3 = New System.Windows.Forms.CheckBox
        Me.cbG2 = New System.Windows.Forms.CheckBox
        Me.cbG1 = New System.Windows.Forms.CheckBox
        Me.cbG4 = New System.Windows.Forms.CheckBox
        Me.cbE2 = New System.Windows.Forms.CheckBox
        Me.cbE3 = New System.Windows.Forms.CheckBox
        Me.cbE4 = New System.Windows.Forms.CheckBox
        Me.cbE1 = New System.Windows.Forms.CheckBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.pn4 = New System.Windows.Forms.Panel
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.lgz4 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.lgy4 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.lgx4 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.pn3 = New System.Windows.Forms.Panel
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.lgz3 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.lgy3 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.lgx3 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.pn2 = New System.Windows.Forms.Panel
        Me.lgy2 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.lgx2 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.lgz2 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.pn1 = New System.Windows.Forms.Panel
        Me.Label28 = New System.Windows.Forms.Label
        Me.lgz1 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.lgy1 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.lgx1 = New System.Windows.Forms.Label
        Me.lMatType = New System.Windows.Forms.Label
        Me.lMATTYPECODE = New System.Windows.Forms.Label
        Me.btLinks = New System.Windows.Forms.Button
        Me.pbDrawing = New System.Windows.Forms.PictureBox
        Me.pbRightGroove = New System.Windows.Forms.PictureBox
        Me.pbLeftGroove = New System.Windows.Forms.PictureBox
        Me.pbBottomGroove = New System.Windows.Forms.PictureBox
        Me.pbTopGroove = New System.Windows.Forms.PictureBox
        Me.pbRightEdge = New System.Windows.Forms.PictureBox
        Me.pbLeftEdge = New System.Windows.Forms.PictureBox
        Me.pbBottomEdge = New System.Windows.Forms.PictureBox
        Me.pbTopEdge = New System.Windows.Forms.PictureBox
        Me.pbGrooveWood = New System.Windows.Forms.PictureBox
        Me.pbEdgeWood = New System.Windows.Forms.PictureBox
        Me.pbEdge = New System.Windows.Forms.PictureBox
        Me.pbGroove = New System.Windows.Forms.PictureBox
        Me.tpBOM = New System.Windows.Forms.TabPage
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.cbSYSHAND = New System.Windows.Forms.ComboBox
        Me.cbHand = New System.Windows.Forms.ComboBox
        Me.Label120 = New System.Windows.Forms.Label
        Me.Label116 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.btCopySubFromProduct = New System.Windows.Forms.Button
        Me.btRemoveSelSub = New System.Windows.Forms.Button
        Me.btUpdate = New System.Windows.Forms.Button
        Me.btAddSubFromCode = New System.Windows.Forms.Button
        Me.tbAddCode = New System.Windows.Forms.TextBox
        Me.tbQTY = New System.Windows.Forms.TextBox
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.tvBom = New System.Windows.Forms.TreeView
        Me.lvBOM = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader34 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader35 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader40 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader41 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader42 = New System.Windows.Forms.ColumnHeader
        Me.cmAll = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeSelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.btnMoveBomDown = New System.Windows.Forms.Button
        Me.btnMoveBomUp = New System.Windows.Forms.Button
        Me.Panel19 = New System.Windows.Forms.Panel
        Me.tbSwapItemSearch = New System.Windows.Forms.TextBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.btnSetSwapItemAll = New System.Windows.Forms.Button
        Me.btnSwapItemSearch = New System.Windows.Forms.Button
        Me.btnSetSwapItem = New System.Windows.Forms.Button
        Me.btnMarkSwapItem = New System.Windows.Forms.Button
        Me.lShortDescBOM = New System.Windows.Forms.Label
        Me.tpSuppliers = New System.Windows.Forms.TabPage
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.lvRangeLevels = New System.Windows.Forms.ListView
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader
        Me.lCodeInRange = New System.Windows.Forms.Label
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.lrUnAlloc = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.btnDelLvlLoc = New System.Windows.Forms.Button
        Me.lrRack = New System.Windows.Forms.Label
        Me.lrOnOrd = New System.Windows.Forms.Label
        Me.Label115 = New System.Windows.Forms.Label
        Me.btrAddNewLoc = New System.Windows.Forms.Button
        Me.btrGetLocations = New System.Windows.Forms.Button
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.lrLocLev = New System.Windows.Forms.Label
        Me.btNextRLoc = New System.Windows.Forms.Button
        Me.Label85 = New System.Windows.Forms.Label
        Me.btPrevRLoc = New System.Windows.Forms.Button
        Me.Label86 = New System.Windows.Forms.Label
        Me.lrLocTot = New System.Windows.Forms.Label
        Me.lrLocN = New System.Windows.Forms.Label
        Me.lrBay = New System.Windows.Forms.Label
        Me.lrRow = New System.Windows.Forms.Label
        Me.lrBase = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.lrCur = New System.Windows.Forms.Label
        Me.lrAlloc = New System.Windows.Forms.Label
        Me.lrMin = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.lrMax = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.txtFindRangeLvl = New System.Windows.Forms.TextBox
        Me.Label114 = New System.Windows.Forms.Label
        Me.lrAvail = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.lrLOCSYSID = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.tpRoute = New System.Windows.Forms.TabPage
        Me.BtnDown = New System.Windows.Forms.Button
        Me.BtnUp = New System.Windows.Forms.Button
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer
        Me.lvRoutes = New System.Windows.Forms.ListView
        Me.rCode = New System.Windows.Forms.ColumnHeader
        Me.rRouting = New System.Windows.Forms.ColumnHeader
        Me.rDateTime = New System.Windows.Forms.ColumnHeader
        Me.rCost = New System.Windows.Forms.ColumnHeader
        Me.rID = New System.Windows.Forms.ColumnHeader
        Me.btnRemoveChkRoute = New System.Windows.Forms.Button
        Me.Label32 = New System.Windows.Forms.Label
        Me.lvRouteChoices = New System.Windows.Forms.ListView
        Me.rcCode = New System.Windows.Forms.ColumnHeader
        Me.rcRouting = New System.Windows.Forms.ColumnHeader
        Me.rcCost = New System.Windows.Forms.ColumnHeader
        Me.rcID = New System.Windows.Forms.ColumnHeader
        Me.btnAddChkChoices = New System.Windows.Forms.Button
        Me.Label35 = New System.Windows.Forms.Label
        Me.tpCosting = New System.Windows.Forms.TabPage
        Me.clbProdTypes = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.tbTotAv = New System.Windows.Forms.TextBox
        Me.tbTot = New System.Windows.Forms.TextBox
        Me.tbOver = New System.Windows.Forms.TextBox
        Me.tbLabour = New System.Windows.Forms.TextBox
        Me.pbBatch = New System.Windows.Forms.ProgressBar
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.cbRE = New System.Windows.Forms.CheckBox
        Me.cbOE = New System.Windows.Forms.CheckBox
        Me.rbWorst = New System.Windows.Forms.RadioButton
        Me.rbBest = New System.Windows.Forms.RadioButton
        Me.rbAv = New System.Windows.Forms.RadioButton
        Me.btGetParts = New System.Windows.Forms.Button
        Me.btOverhead = New System.Windows.Forms.Button
        Me.btLabour = New System.Windows.Forms.Button
        Me.btCostCurrent = New System.Windows.Forms.Button
        Me.btBatchRunCosting = New System.Windows.Forms.Button
        Me.cbBIN = New System.Windows.Forms.CheckBox
        Me.cbMatE = New System.Windows.Forms.CheckBox
        Me.cbLE = New System.Windows.Forms.CheckBox
        Me.tpDocs = New System.Windows.Forms.TabPage
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.lblSetTab = New System.Windows.Forms.Label
        Me.chkboxAllTabsNotDone = New System.Windows.Forms.CheckBox
        Me.chkboxAllTabsDone = New System.Windows.Forms.CheckBox
        Me.chkboxTabDone = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.lbSearchResults = New System.Windows.Forms.ListBox
        Me.lbSearchBACK = New System.Windows.Forms.ListBox
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.lblResults = New System.Windows.Forms.Label
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.chkUnpublish = New System.Windows.Forms.CheckBox
        Me.cboxSearchType = New System.Windows.Forms.ComboBox
        Me.Label125 = New System.Windows.Forms.Label
        Me.btBack = New System.Windows.Forms.Button
        Me.btSuppSearch = New System.Windows.Forms.Button
        Me.bCodeSearch = New System.Windows.Forms.Button
        Me.cbFuzzy = New System.Windows.Forms.CheckBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.bDescSearch = New System.Windows.Forms.Button
        Me.tbCode = New System.Windows.Forms.TextBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.lblTools = New System.Windows.Forms.Label
        Me.tcTools = New System.Windows.Forms.TabControl
        Me.tTDetails = New System.Windows.Forms.TabPage
        Me.tcDetails = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.lFont = New System.Windows.Forms.Label
        Me.lFont2 = New System.Windows.Forms.Label
        Me.tbDrawPower = New System.Windows.Forms.TextBox
        Me.tbNewItem = New System.Windows.Forms.TextBox
        Me.btJHCode = New System.Windows.Forms.Button
        Me.btImportDP = New System.Windows.Forms.Button
        Me.btAddNewItem = New System.Windows.Forms.Button
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.lblRepMat = New DevExpress.XtraEditors.LabelControl
        Me.lblRepProd = New DevExpress.XtraEditors.LabelControl
        Me.chkboxRepMat = New DevExpress.XtraEditors.CheckEdit
        Me.chkboxRepProd = New DevExpress.XtraEditors.CheckEdit
        Me.btnCopyResults = New System.Windows.Forms.Button
        Me.gcBulkCopy = New DevExpress.XtraGrid.GridControl
        Me.gvBulkCopy = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnStartBulkCopy = New System.Windows.Forms.Button
        Me.btnChooseFile = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.rbPer = New System.Windows.Forms.RadioButton
        Me.rbPound = New System.Windows.Forms.RadioButton
        Me.pbCopy = New DevExpress.XtraEditors.ProgressBarControl
        Me.btCopyCode = New System.Windows.Forms.Button
        Me.cbRound1 = New System.Windows.Forms.CheckBox
        Me.tbCopytoCode = New System.Windows.Forms.TextBox
        Me.tbCopytoDesc = New System.Windows.Forms.TextBox
        Me.nCopyUpDwn = New System.Windows.Forms.NumericUpDown
        Me.cbLift = New System.Windows.Forms.CheckBox
        Me.cbDrop = New System.Windows.Forms.CheckBox
        Me.tTColours = New System.Windows.Forms.TabPage
        Me.xtcColours = New DevExpress.XtraTab.XtraTabControl
        Me.xtpCol1 = New DevExpress.XtraTab.XtraTabPage
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.tbCopy3 = New System.Windows.Forms.TextBox
        Me.Label124 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Label23 = New System.Windows.Forms.Label
        Me.btCopy3 = New System.Windows.Forms.Button
        Me.btDefLoc = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button28 = New System.Windows.Forms.Button
        Me.Button32 = New System.Windows.Forms.Button
        Me.xtpCol2 = New DevExpress.XtraTab.XtraTabPage
        Me.btnCopyColours = New System.Windows.Forms.Button
        Me.pbcColours = New DevExpress.XtraEditors.ProgressBarControl
        Me.btnRemoveColours = New System.Windows.Forms.Button
        Me.xtcCols = New System.Windows.Forms.TabControl
        Me.xtpColFilter1 = New System.Windows.Forms.TabPage
        Me.clboxColSubTypes = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.btnColCopyTest = New System.Windows.Forms.Button
        Me.rgColCopyOpt = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.rgColCopyOpt1 = New DevExpress.XtraEditors.RadioGroup
        Me.pColMatTypes = New DevExpress.XtraEditors.PanelControl
        Me.clboxColMatTypes = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.pColProdTypes = New DevExpress.XtraEditors.PanelControl
        Me.clboxColProdTypes = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.xtpColFilter2 = New System.Windows.Forms.TabPage
        Me.btnCopyColResults = New System.Windows.Forms.Button
        Me.gcColourFile = New DevExpress.XtraGrid.GridControl
        Me.gvColourFile = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnOpenColFile = New System.Windows.Forms.Button
        Me.gcColours = New DevExpress.XtraGrid.GridControl
        Me.gvColours = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.tTRanges = New System.Windows.Forms.TabPage
        Me.tcRanges = New System.Windows.Forms.TabControl
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.cboxRangeType1 = New System.Windows.Forms.ComboBox
        Me.cbRound = New System.Windows.Forms.CheckBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.lvRangeSel = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.rbPerc = New System.Windows.Forms.RadioButton
        Me.rbPric = New System.Windows.Forms.RadioButton
        Me.rbDrop = New System.Windows.Forms.RadioButton
        Me.btRemoveRange = New System.Windows.Forms.Button
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.rbLift = New System.Windows.Forms.RadioButton
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar
        Me.Label22 = New System.Windows.Forms.Label
        Me.btAllProdType = New System.Windows.Forms.Button
        Me.btLiftList = New System.Windows.Forms.Button
        Me.btLiftCost = New System.Windows.Forms.Button
        Me.btClearRangeSel = New System.Windows.Forms.Button
        Me.btSelectRanges = New System.Windows.Forms.Button
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.tcRangesOpts = New System.Windows.Forms.TabControl
        Me.tpRangeByFilter = New System.Windows.Forms.TabPage
        Me.clboxSubTypes = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.btnRangeCopyTest = New System.Windows.Forms.Button
        Me.rgRangeCopyOpt = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.rgRangeCopyOpt1 = New DevExpress.XtraEditors.RadioGroup
        Me.pRangeMatTypes = New DevExpress.XtraEditors.PanelControl
        Me.clboxMatTypes = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.pRangeProdTypes = New DevExpress.XtraEditors.PanelControl
        Me.clboxProdTypes = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.tpRangeByFile = New System.Windows.Forms.TabPage
        Me.btnCopyRes = New System.Windows.Forms.Button
        Me.gcRangeFile = New DevExpress.XtraGrid.GridControl
        Me.gvRangeFile = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnOpenFile = New System.Windows.Forms.Button
        Me.pbcRanges = New DevExpress.XtraEditors.ProgressBarControl
        Me.btnRemoveRanges = New System.Windows.Forms.Button
        Me.btnCopyRanges = New System.Windows.Forms.Button
        Me.gcRanges = New DevExpress.XtraGrid.GridControl
        Me.gvRanges = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.tTStruct = New System.Windows.Forms.TabPage
        Me.tbCopy = New System.Windows.Forms.TextBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.btCopy = New System.Windows.Forms.Button
        Me.tTBOM = New System.Windows.Forms.TabPage
        Me.xtcBOM = New DevExpress.XtraTab.XtraTabControl
        Me.xtpBOM1 = New DevExpress.XtraTab.XtraTabPage
        Me.lvBOMSearch = New System.Windows.Forms.ListView
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader30 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader31 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader32 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader33 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.tbBOMCodeSearch = New System.Windows.Forms.TextBox
        Me.btFindComp = New System.Windows.Forms.Button
        Me.lBOMMatType = New System.Windows.Forms.Label
        Me.tbBOMY = New System.Windows.Forms.TextBox
        Me.bBOMCodeSearch = New System.Windows.Forms.Button
        Me.Label109 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label108 = New System.Windows.Forms.Label
        Me.lblBOMSearchResults = New System.Windows.Forms.Label
        Me.Label107 = New System.Windows.Forms.Label
        Me.bClearBOMMatType = New System.Windows.Forms.Button
        Me.tbBOMX = New System.Windows.Forms.TextBox
        Me.lBOMMatTypeID = New System.Windows.Forms.Label
        Me.xtpBOM2 = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.btnChooseProdFile = New DevExpress.XtraEditors.SimpleButton
        Me.btnCopyBomProds = New DevExpress.XtraEditors.SimpleButton
        Me.gcBOMProdFile = New DevExpress.XtraGrid.GridControl
        Me.gvBOMProdFile = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnChooseBOMFile = New DevExpress.XtraEditors.SimpleButton
        Me.btnCopyBomItems = New DevExpress.XtraEditors.SimpleButton
        Me.gcBOMBomFile = New DevExpress.XtraGrid.GridControl
        Me.gvBOMBomFile = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnStartBomRep = New DevExpress.XtraEditors.SimpleButton
        Me.pbcBomRep = New DevExpress.XtraEditors.ProgressBarControl
        Me.tTROUTING = New System.Windows.Forms.TabPage
        Me.tTSuppliers = New System.Windows.Forms.TabPage
        Me.tbCop2 = New System.Windows.Forms.TextBox
        Me.Label123 = New System.Windows.Forms.Label
        Me.btcop2 = New System.Windows.Forms.Button
        Me.tTCosting = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lbMode = New System.Windows.Forms.Label
        Me.bPrev = New System.Windows.Forms.Button
        Me.bNext = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.lRecCount = New System.Windows.Forms.Label
        Me.btEdit = New System.Windows.Forms.Button
        Me.btView = New System.Windows.Forms.Button
        Me.EditBox = New System.Windows.Forms.TextBox
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.tTimeOut = New System.Windows.Forms.Timer(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pZTabHolder.SuspendLayout()
        Me.tcStock.SuspendLayout()
        Me.tpStockRec.SuspendLayout()
        CType(Me.dePubDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dePubDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExpiryDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExpiryDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pCollSetFreq.SuspendLayout()
        Me.tpColour.SuspendLayout()
        Me.Panel17.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.tpRange.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.cmsSuppCodes.SuspendLayout()
        Me.cmsDefSupp.SuspendLayout()
        Me.tpStruct.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pn4.SuspendLayout()
        Me.pn3.SuspendLayout()
        Me.pn2.SuspendLayout()
        Me.pn1.SuspendLayout()
        CType(Me.pbDrawing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbRightGroove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbLeftGroove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBottomGroove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTopGroove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbRightEdge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbLeftEdge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBottomEdge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTopEdge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbGrooveWood, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEdgeWood, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEdge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbGroove, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpBOM.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.cmAll.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.tpSuppliers.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.tpRoute.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.tpCosting.SuspendLayout()
        CType(Me.clbProdTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpDocs.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel16.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.tcTools.SuspendLayout()
        Me.tTDetails.SuspendLayout()
        Me.tcDetails.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.chkboxRepMat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxRepProd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcBulkCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvBulkCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.pbCopy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nCopyUpDwn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tTColours.SuspendLayout()
        CType(Me.xtcColours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcColours.SuspendLayout()
        Me.xtpCol1.SuspendLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        Me.xtpCol2.SuspendLayout()
        CType(Me.pbcColours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcCols.SuspendLayout()
        Me.xtpColFilter1.SuspendLayout()
        CType(Me.clboxColSubTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgColCopyOpt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgColCopyOpt1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pColMatTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pColMatTypes.SuspendLayout()
        CType(Me.clboxColMatTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pColProdTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pColProdTypes.SuspendLayout()
        CType(Me.clboxColProdTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpColFilter2.SuspendLayout()
        CType(Me.gcColourFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvColourFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcColours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvColours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tTRanges.SuspendLayout()
        Me.tcRanges.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        Me.tcRangesOpts.SuspendLayout()
        Me.tpRangeByFilter.SuspendLayout()
        CType(Me.clboxSubTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgRangeCopyOpt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgRangeCopyOpt1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pRangeMatTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pRangeMatTypes.SuspendLayout()
        CType(Me.clboxMatTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pRangeProdTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pRangeProdTypes.SuspendLayout()
        CType(Me.clboxProdTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpRangeByFile.SuspendLayout()
        CType(Me.gcRangeFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvRangeFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbcRanges.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcRanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvRanges, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tTStruct.SuspendLayout()
        Me.tTBOM.SuspendLayout()
        CType(Me.xtcBOM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcBOM.SuspendLayout()
        Me.xtpBOM1.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        Me.xtpBOM2.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.gcBOMProdFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvBOMProdFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcBOMBomFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvBOMBomFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbcBomRep.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tTSuppliers.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(920, 20)
        Me.pTop.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(918, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Stock Records"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.pZTabHolder)
        Me.pMain.Controls.Add(Me.Panel1)
        Me.pMain.Controls.Add(Me.Panel2)
        Me.pMain.Controls.Add(Me.EditBox)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 20)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(920, 576)
        Me.pMain.TabIndex = 30
        '
        'pZTabHolder
        '
        Me.pZTabHolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pZTabHolder.Controls.Add(Me.lProductCode)
        Me.pZTabHolder.Controls.Add(Me.tcStock)
        Me.pZTabHolder.Controls.Add(Me.Panel6)
        Me.pZTabHolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pZTabHolder.Location = New System.Drawing.Point(0, 0)
        Me.pZTabHolder.Name = "pZTabHolder"
        Me.pZTabHolder.Size = New System.Drawing.Size(544, 534)
        Me.pZTabHolder.TabIndex = 32
        '
        'lProductCode
        '
        Me.lProductCode.BackColor = System.Drawing.Color.Honeydew
        Me.lProductCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lProductCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lProductCode.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lProductCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lProductCode.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lProductCode.ImageList = Me.ImageList1
        Me.lProductCode.Location = New System.Drawing.Point(12, 62)
        Me.lProductCode.Name = "lProductCode"
        Me.lProductCode.Size = New System.Drawing.Size(340, 32)
        Me.lProductCode.TabIndex = 36
        Me.lProductCode.Tag = "1"
        Me.lProductCode.Text = "B060H"
        Me.lProductCode.UseMnemonic = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        '
        'tcStock
        '
        Me.tcStock.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.tcStock.Controls.Add(Me.tpStockRec)
        Me.tcStock.Controls.Add(Me.tpColour)
        Me.tcStock.Controls.Add(Me.tpRange)
        Me.tcStock.Controls.Add(Me.tpStruct)
        Me.tcStock.Controls.Add(Me.tpBOM)
        Me.tcStock.Controls.Add(Me.tpSuppliers)
        Me.tcStock.Controls.Add(Me.tpRoute)
        Me.tcStock.Controls.Add(Me.tpCosting)
        Me.tcStock.Controls.Add(Me.tpDocs)
        Me.tcStock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcStock.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcStock.HotTrack = True
        Me.tcStock.ImageList = Me.ImageList1
        Me.tcStock.ItemSize = New System.Drawing.Size(0, 19)
        Me.tcStock.Location = New System.Drawing.Point(0, 32)
        Me.tcStock.Name = "tcStock"
        Me.tcStock.Padding = New System.Drawing.Point(0, 0)
        Me.tcStock.SelectedIndex = 0
        Me.tcStock.Size = New System.Drawing.Size(542, 500)
        Me.tcStock.TabIndex = 31
        '
        'tpStockRec
        '
        Me.tpStockRec.BackColor = System.Drawing.Color.Transparent
        Me.tpStockRec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpStockRec.Controls.Add(Me.btnClearPubDate)
        Me.tpStockRec.Controls.Add(Me.lblPubDate)
        Me.tpStockRec.Controls.Add(Me.dePubDate)
        Me.tpStockRec.Controls.Add(Me.cbUsePub)
        Me.tpStockRec.Controls.Add(Me.expChkBox)
        Me.tpStockRec.Controls.Add(Me.expclear)
        Me.tpStockRec.Controls.Add(Me.explbl)
        Me.tpStockRec.Controls.Add(Me.ExpiryDate)
        Me.tpStockRec.Controls.Add(Me.pCollSetFreq)
        Me.tpStockRec.Controls.Add(Me.chkboxMadeIn)
        Me.tpStockRec.Controls.Add(Me.cAvail)
        Me.tpStockRec.Controls.Add(Me.lStockType)
        Me.tpStockRec.Controls.Add(Me.lShortDesc)
        Me.tpStockRec.Controls.Add(Me.lLongDesc)
        Me.tpStockRec.Controls.Add(Me.lType)
        Me.tpStockRec.Controls.Add(Me.Label127)
        Me.tpStockRec.Controls.Add(Me.pDetailsHide)
        Me.tpStockRec.Controls.Add(Me.btnReadOnlyAccess)
        Me.tpStockRec.Controls.Add(Me.cPub)
        Me.tpStockRec.Controls.Add(Me.tbUserInfo)
        Me.tpStockRec.Controls.Add(Me.xl15)
        Me.tpStockRec.Controls.Add(Me.chkboxTagged)
        Me.tpStockRec.Controls.Add(Me.lValue)
        Me.tpStockRec.Controls.Add(Me.Label63)
        Me.tpStockRec.Controls.Add(Me.Label56)
        Me.tpStockRec.Controls.Add(Me.Label53)
        Me.tpStockRec.Controls.Add(Me.lXCode)
        Me.tpStockRec.Controls.Add(Me.lMCP)
        Me.tpStockRec.Controls.Add(Me.Label2)
        Me.tpStockRec.Controls.Add(Me.lComDiscP)
        Me.tpStockRec.Controls.Add(Me.lRetDiscP)
        Me.tpStockRec.Controls.Add(Me.lComDiscM)
        Me.tpStockRec.Controls.Add(Me.lRetDiscM)
        Me.tpStockRec.Controls.Add(Me.lMRP)
        Me.tpStockRec.Controls.Add(Me.lMarkUpPerc)
        Me.tpStockRec.Controls.Add(Me.lMCM)
        Me.tpStockRec.Controls.Add(Me.lMRm)
        Me.tpStockRec.Controls.Add(Me.lMarkUp)
        Me.tpStockRec.Controls.Add(Me.lxm)
        Me.tpStockRec.Controls.Add(Me.lAvail)
        Me.tpStockRec.Controls.Add(Me.lRack)
        Me.tpStockRec.Controls.Add(Me.lCurrent)
        Me.tpStockRec.Controls.Add(Me.lAllocated)
        Me.tpStockRec.Controls.Add(Me.lMinLevel)
        Me.tpStockRec.Controls.Add(Me.xl9)
        Me.tpStockRec.Controls.Add(Me.lMaxLevel)
        Me.tpStockRec.Controls.Add(Me.lBay)
        Me.tpStockRec.Controls.Add(Me.lRow)
        Me.tpStockRec.Controls.Add(Me.lLocation)
        Me.tpStockRec.Controls.Add(Me.lListPrice)
        Me.tpStockRec.Controls.Add(Me.lCostPrice)
        Me.tpStockRec.Controls.Add(Me.xl1)
        Me.tpStockRec.Controls.Add(Me.xl11)
        Me.tpStockRec.Controls.Add(Me.xl10)
        Me.tpStockRec.Controls.Add(Me.xl8)
        Me.tpStockRec.Controls.Add(Me.xl3)
        Me.tpStockRec.Controls.Add(Me.xl7)
        Me.tpStockRec.Controls.Add(Me.Rack)
        Me.tpStockRec.Controls.Add(Me.xl5)
        Me.tpStockRec.Controls.Add(Me.xl4)
        Me.tpStockRec.Controls.Add(Me.xl2)
        Me.tpStockRec.Controls.Add(Me.kbb1)
        Me.tpStockRec.Controls.Add(Me.kbb2)
        Me.tpStockRec.Controls.Add(Me.kbb3)
        Me.tpStockRec.Controls.Add(Me.lTYPECODE)
        Me.tpStockRec.Controls.Add(Me.Label113)
        Me.tpStockRec.Controls.Add(Me.Label112)
        Me.tpStockRec.Controls.Add(Me.Label10)
        Me.tpStockRec.Controls.Add(Me.Label101)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
        InitializeComponentPart10()
    End Sub
End Class
