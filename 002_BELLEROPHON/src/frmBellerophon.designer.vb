Partial Class frmBellerophon
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBellerophon))
        Me.ribsMain = New DevExpress.XtraBars.Ribbon.RibbonStatusBar
        Me.bsiMsg = New DevExpress.XtraBars.BarStaticItem
        Me.ribcMain = New DevExpress.XtraBars.Ribbon.RibbonControl
        Me.ApplicationMenu1 = New DevExpress.XtraBars.Ribbon.ApplicationMenu(Me.components)
        Me.bbiSystemOptions = New DevExpress.XtraBars.BarButtonItem
        Me.bbiCloseAllTab = New DevExpress.XtraBars.BarButtonItem
        Me.bbiCloseAllButCurTab = New DevExpress.XtraBars.BarButtonItem
        Me.bbiCloseCurTab = New DevExpress.XtraBars.BarButtonItem
        Me.bbiSwitchUser = New DevExpress.XtraBars.BarButtonItem
        Me.BarCheckItem1 = New DevExpress.XtraBars.BarCheckItem
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.bbiUserOptions = New DevExpress.XtraBars.BarButtonItem
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.xtcMain = New DevExpress.XtraTab.XtraTabControl
        Me.icMainSmall = New DevExpress.Utils.ImageCollection(Me.components)
        Me.xtpWelcome = New DevExpress.XtraTab.XtraTabPage
        Me.pWelcome = New System.Windows.Forms.Panel
        Me.desktopMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.showShortcuts = New System.Windows.Forms.ToolStripMenuItem
        Me.HideShortcuts = New System.Windows.Forms.ToolStripMenuItem
        Me.openMyShortcuts = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.cancelbtn = New System.Windows.Forms.ToolStripMenuItem
        Me.picCRM = New DevExpress.XtraEditors.PictureEdit
        Me.picHD = New DevExpress.XtraEditors.PictureEdit
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.lbluser = New System.Windows.Forms.Label
        Me.lvMessageQueUe = New System.Windows.Forms.ListView
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.nbcMain = New DevExpress.XtraNavBar.NavBarControl
        Me.nbHelpDesk = New DevExpress.XtraNavBar.NavBarGroup
        Me.nbiHelpDesk = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiCustomers = New DevExpress.XtraNavBar.NavBarItem
        Me.nbUserOpts = New DevExpress.XtraNavBar.NavBarGroup
        Me.nbiMyCust = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiMySysAlerts = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiMyCRMAlerts = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiMyUserInt = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiMyShortcuts = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiHelpMe = New DevExpress.XtraNavBar.NavBarItem
        Me.nbManufacturing = New DevExpress.XtraNavBar.NavBarGroup
        Me.nbiProdPlanning = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiCuttingLists = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiMachines = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiSawQueues = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiQualityControl = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiOrdsAwaitingCut = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiMillMissParts = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiFactOrds = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiFactOrdsSF = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiMultiLabels = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiBatchSched = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiBatchLists = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiVeneers = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiWorktops1 = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiCapForecast = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiMachManage = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiProcessPlan = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiMachProcList = New DevExpress.XtraNavBar.NavBarItem
        Me.nbAnalysis = New DevExpress.XtraNavBar.NavBarGroup
        Me.nbiIntakeAna = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiSalesAna = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiGeographAna = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiSalesPerf = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiPerfTargets = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiAnaRelations = New DevExpress.XtraNavBar.NavBarItem
        Me.nbCRM = New DevExpress.XtraNavBar.NavBarGroup
        Me.nbiCRM = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiCRMCampaign = New DevExpress.XtraNavBar.NavBarItem
        Me.nbDispatch = New DevExpress.XtraNavBar.NavBarGroup
        Me.nbiManageRoutes = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiRouteSched = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiAssignOrdsRoutes = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiFactOrdColl = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiDelColNotes = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiFactOrdColl1 = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiDispTypes = New DevExpress.XtraNavBar.NavBarItem
        Me.nbFinance = New DevExpress.XtraNavBar.NavBarGroup
        Me.nbiPurchasing = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiSalesOrders = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiInvoices = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiCreditNotes = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiPOInv = New DevExpress.XtraNavBar.NavBarItem
        Me.nbStock = New DevExpress.XtraNavBar.NavBarGroup
        Me.nbiStockRec = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiStockTypes = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiStockTake = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiStockVals = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiStockTrans = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiLocations = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiSuppliers = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiRanges = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiColours = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiMRP = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiRoutes = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiUpdateProds = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiStockExport = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiSuppStockImport = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiroutesnew = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiroutetypes = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiStockBookInOut = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiStockCustBlock = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiStockTexture = New DevExpress.XtraNavBar.NavBarItem
        Me.nbCustomerService = New DevExpress.XtraNavBar.NavBarGroup
        Me.nbiCustServLog = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiCustServLogMaint = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiCustServLogSched = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiCustServManage = New DevExpress.XtraNavBar.NavBarItem
        Me.nbHR = New DevExpress.XtraNavBar.NavBarGroup
        Me.nbiHR = New DevExpress.XtraNavBar.NavBarItem
        Me.nbGoodsIn = New DevExpress.XtraNavBar.NavBarGroup
        Me.nbiDelNotes = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiExpectDels = New DevExpress.XtraNavBar.NavBarItem
        Me.nbReports = New DevExpress.XtraNavBar.NavBarGroup
        Me.nbiShowReports = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiRepTool = New DevExpress.XtraNavBar.NavBarItem
        Me.nbIT = New DevExpress.XtraNavBar.NavBarGroup
        Me.nbiITHelp = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiITHelpMaint = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiITHelpSched = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiITHelpManage = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiSecCodes = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiWorktops = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiGoodsIn = New DevExpress.XtraNavBar.NavBarItem
        Me.nbiMyInternet = New DevExpress.XtraNavBar.NavBarItem
        Me.icMain24x24 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.mTimer = New System.Windows.Forms.Timer(Me.components)
        Me.tMinimize = New System.Windows.Forms.Timer(Me.components)
        Me.ImageCollection = New DevExpress.Utils.ImageCollection(Me.components)
        Me.HelpTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.ApplicationMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xtcMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcMain.SuspendLayout()
        CType(Me.icMainSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpWelcome.SuspendLayout()
        Me.pWelcome.SuspendLayout()
        Me.desktopMenu.SuspendLayout()
        CType(Me.picCRM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nbcMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icMain24x24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ribsMain
        '
        Me.ribsMain.ItemLinks.Add(Me.bsiMsg)
        Me.ribsMain.Location = New System.Drawing.Point(0, 644)
        Me.ribsMain.Name = "ribsMain"
        Me.ribsMain.Ribbon = Me.ribcMain
        Me.ribsMain.Size = New System.Drawing.Size(910, 23)
        '
        'bsiMsg
        '
        Me.bsiMsg.Caption = "0 Message(s):"
        Me.bsiMsg.Id = 15
        Me.bsiMsg.Name = "bsiMsg"
        Me.bsiMsg.Tag = ""
        Me.bsiMsg.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'ribcMain
        '
        Me.ribcMain.ApplicationButtonDropDownControl = Me.ApplicationMenu1
        Me.ribcMain.ApplicationCaption = "BELLEROPHON - Enterprise Management System"
        Me.ribcMain.ApplicationIcon = CType(resources.GetObject("ribcMain.ApplicationIcon"), System.Drawing.Bitmap)
        Me.ribcMain.Controller = Me.BarAndDockingController1
        Me.ribcMain.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bbiUserOptions, Me.bbiSystemOptions, Me.bsiMsg, Me.bbiCloseAllTab, Me.bbiCloseAllButCurTab, Me.bbiCloseCurTab, Me.bbiSwitchUser, Me.BarCheckItem1})
        Me.ribcMain.Location = New System.Drawing.Point(0, 0)
        Me.ribcMain.MaxItemId = 36
        Me.ribcMain.Name = "ribcMain"
        Me.ribcMain.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit1})
        Me.ribcMain.ShowToolbarCustomizeItem = False
        Me.ribcMain.Size = New System.Drawing.Size(910, 53)
        Me.ribcMain.StatusBar = Me.ribsMain
        Me.ribcMain.Toolbar.ShowCustomizeItem = False
        Me.ribcMain.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Above
        '
        'ApplicationMenu1
        '
        Me.ApplicationMenu1.BottomPaneControlContainer = Nothing
        Me.ApplicationMenu1.ItemLinks.Add(Me.bbiSystemOptions)
        Me.ApplicationMenu1.ItemLinks.Add(Me.bbiCloseAllTab)
        Me.ApplicationMenu1.ItemLinks.Add(Me.bbiCloseAllButCurTab)
        Me.ApplicationMenu1.ItemLinks.Add(Me.bbiCloseCurTab)
        Me.ApplicationMenu1.ItemLinks.Add(Me.bbiSwitchUser)
        Me.ApplicationMenu1.ItemLinks.Add(Me.BarCheckItem1)
        Me.ApplicationMenu1.MenuAppearance.Menu.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplicationMenu1.MenuAppearance.Menu.Options.UseFont = True
        Me.ApplicationMenu1.MenuAppearance.MenuBar.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplicationMenu1.MenuAppearance.MenuBar.Options.UseFont = True
        Me.ApplicationMenu1.MenuAppearance.SideStrip.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplicationMenu1.MenuAppearance.SideStrip.Options.UseFont = True
        Me.ApplicationMenu1.MenuAppearance.SideStripNonRecent.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplicationMenu1.MenuAppearance.SideStripNonRecent.Options.UseFont = True
        Me.ApplicationMenu1.Name = "ApplicationMenu1"
        Me.ApplicationMenu1.Ribbon = Me.ribcMain
        Me.ApplicationMenu1.RightPaneControlContainer = Nothing
        '
        'bbiSystemOptions
        '
        Me.bbiSystemOptions.Caption = "System Options"
        Me.bbiSystemOptions.Glyph = CType(resources.GetObject("bbiSystemOptions.Glyph"), System.Drawing.Image)
        Me.bbiSystemOptions.Id = 11
        Me.bbiSystemOptions.Name = "bbiSystemOptions"
        '
        'bbiCloseAllTab
        '
        Me.bbiCloseAllTab.Caption = "Close All Main Tabs"
        Me.bbiCloseAllTab.Glyph = CType(resources.GetObject("bbiCloseAllTab.Glyph"), System.Drawing.Image)
        Me.bbiCloseAllTab.Id = 29
        Me.bbiCloseAllTab.Name = "bbiCloseAllTab"
        '
        'bbiCloseAllButCurTab
        '
        Me.bbiCloseAllButCurTab.Caption = "Close All But Current Main Tab"
        Me.bbiCloseAllButCurTab.Glyph = CType(resources.GetObject("bbiCloseAllButCurTab.Glyph"), System.Drawing.Image)
        Me.bbiCloseAllButCurTab.Id = 30
        Me.bbiCloseAllButCurTab.Name = "bbiCloseAllButCurTab"
        '
        'bbiCloseCurTab
        '
        Me.bbiCloseCurTab.Caption = "Close Current Main Tab"
        Me.bbiCloseCurTab.Glyph = CType(resources.GetObject("bbiCloseCurTab.Glyph"), System.Drawing.Image)
        Me.bbiCloseCurTab.Id = 31
        Me.bbiCloseCurTab.Name = "bbiCloseCurTab"
        '
        'bbiSwitchUser
        '
        Me.bbiSwitchUser.Caption = "Switch User..."
        Me.bbiSwitchUser.Glyph = CType(resources.GetObject("bbiSwitchUser.Glyph"), System.Drawing.Image)
        Me.bbiSwitchUser.Id = 33
        Me.bbiSwitchUser.Name = "bbiSwitchUser"
        '
        'BarCheckItem1
        '
        Me.BarCheckItem1.Caption = "Toggle Show Help"
        Me.BarCheckItem1.Id = 34
        Me.BarCheckItem1.Name = "BarCheckItem1"
        '
        'BarAndDockingController1
        '
        Me.BarAndDockingController1.PropertiesBar.AllowLinkLighting = False
        '
        'bbiUserOptions
        '
        Me.bbiUserOptions.Caption = "User Options"
        Me.bbiUserOptions.Glyph = CType(resources.GetObject("bbiUserOptions.Glyph"), System.Drawing.Image)
        Me.bbiUserOptions.Id = 10
        Me.bbiUserOptions.Name = "bbiUserOptions"
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'xtcMain
        '
        Me.xtcMain.Appearance.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtcMain.Appearance.Options.UseFont = True
        Me.xtcMain.AppearancePage.HeaderActive.BackColor = System.Drawing.Color.White
        Me.xtcMain.AppearancePage.HeaderActive.BackColor2 = System.Drawing.Color.White
        Me.xtcMain.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtcMain.AppearancePage.HeaderActive.Options.UseBackColor = True
        Me.xtcMain.AppearancePage.HeaderActive.Options.UseFont = True
        Me.xtcMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.xtcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcMain.Images = Me.icMainSmall
        Me.xtcMain.Location = New System.Drawing.Point(150, 3)
        Me.xtcMain.Name = "xtcMain"
        Me.xtcMain.SelectedTabPage = Me.xtpWelcome
        Me.xtcMain.Size = New System.Drawing.Size(757, 585)
        Me.xtcMain.TabIndex = 0
        Me.xtcMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpWelcome})
        '
        'icMainSmall
        '
        Me.icMainSmall.ImageStream = CType(resources.GetObject("icMainSmall.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'xtpWelcome
        '
        Me.xtpWelcome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.xtpWelcome.Controls.Add(Me.pWelcome)
        Me.xtpWelcome.Name = "xtpWelcome"
        Me.xtpWelcome.Size = New System.Drawing.Size(748, 555)
        Me.xtpWelcome.Tag = "1"
        Me.xtpWelcome.Text = "Welcome Page"
        '
        'pWelcome
        '
        Me.pWelcome.BackgroundImage = CType(resources.GetObject("pWelcome.BackgroundImage"), System.Drawing.Image)
        Me.pWelcome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pWelcome.ContextMenuStrip = Me.desktopMenu
        Me.pWelcome.Controls.Add(Me.picCRM)
        Me.pWelcome.Controls.Add(Me.picHD)
        Me.pWelcome.Controls.Add(Me.FlowLayoutPanel1)
        Me.pWelcome.Controls.Add(Me.lbluser)
        Me.pWelcome.Controls.Add(Me.lvMessageQueUe)
        Me.pWelcome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pWelcome.Location = New System.Drawing.Point(0, 0)
        Me.pWelcome.Name = "pWelcome"
        Me.pWelcome.Size = New System.Drawing.Size(748, 555)
        Me.pWelcome.TabIndex = 10
        '
        'desktopMenu
        '
        Me.desktopMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.showShortcuts, Me.HideShortcuts, Me.openMyShortcuts, Me.ToolStripSeparator1, Me.cancelbtn})
        Me.desktopMenu.Name = "desktopMenu"
        Me.desktopMenu.Size = New System.Drawing.Size(190, 98)
        '
        'showShortcuts
        '
        Me.showShortcuts.Name = "showShortcuts"
        Me.showShortcuts.Size = New System.Drawing.Size(189, 22)
        Me.showShortcuts.Text = "Show shortcuts"
        '
        'HideShortcuts
        '
        Me.HideShortcuts.Name = "HideShortcuts"
        Me.HideShortcuts.Size = New System.Drawing.Size(189, 22)
        Me.HideShortcuts.Text = "Hide shortcuts"
        '
        'openMyShortcuts
        '
        Me.openMyShortcuts.Name = "openMyShortcuts"
        Me.openMyShortcuts.Size = New System.Drawing.Size(189, 22)
        Me.openMyShortcuts.Text = "Open ""My Shortcuts"" "
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(186, 6)
        '
        'cancelbtn
        '
        Me.cancelbtn.Name = "cancelbtn"
        Me.cancelbtn.Size = New System.Drawing.Size(189, 22)
        Me.cancelbtn.Text = "Cancel"
        '
        'picCRM
        '
        Me.picCRM.EditValue = resources.GetObject("picCRM.EditValue")
        Me.picCRM.Location = New System.Drawing.Point(458, 18)
        Me.picCRM.Name = "picCRM"
        Me.picCRM.Size = New System.Drawing.Size(95, 38)
        Me.picCRM.TabIndex = 5
        Me.picCRM.Visible = False
        '
        'picHD
        '
        Me.picHD.EditValue = resources.GetObject("picHD.EditValue")
        Me.picHD.Location = New System.Drawing.Point(598, 18)
        Me.picHD.Name = "picHD"
        Me.picHD.Size = New System.Drawing.Size(95, 38)
        Me.picHD.TabIndex = 4
        Me.picHD.Visible = False
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.ContextMenuStrip = Me.desktopMenu
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(748, 555)
        Me.FlowLayoutPanel1.TabIndex = 3
        '
        'lbluser
        '
        Me.lbluser.AutoSize = True
        Me.lbluser.Location = New System.Drawing.Point(8, 536)
        Me.lbluser.Name = "lbluser"
        Me.lbluser.Size = New System.Drawing.Size(39, 13)
        Me.lbluser.TabIndex = 2
        Me.lbluser.Text = "lblUser"
        Me.lbluser.Visible = False
        '
        'lvMessageQueUe
        '
        Me.lvMessageQueUe.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.lvMessageQueUe.Location = New System.Drawing.Point(385, 287)
        Me.lvMessageQueUe.Name = "lvMessageQueUe"
        Me.lvMessageQueUe.Size = New System.Drawing.Size(308, 150)
        Me.lvMessageQueUe.TabIndex = 1
        Me.lvMessageQueUe.UseCompatibleStateImageBehavior = False
        Me.lvMessageQueUe.View = System.Windows.Forms.View.Details
        Me.lvMessageQueUe.Visible = False
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Money Twins"
        '
        'nbcMain
        '
        Me.nbcMain.ActiveGroup = Me.nbHelpDesk
        Me.nbcMain.ContentButtonHint = Nothing
        Me.nbcMain.Dock = System.Windows.Forms.DockStyle.Left
        Me.nbcMain.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbcMain.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.nbUserOpts, Me.nbManufacturing, Me.nbAnalysis, Me.nbCRM, Me.nbDispatch, Me.nbFinance, Me.nbStock, Me.nbCustomerService, Me.nbHR, Me.nbGoodsIn, Me.nbReports, Me.nbIT, Me.nbHelpDesk})
        Me.nbcMain.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.nbiPurchasing, Me.nbiSalesOrders, Me.nbiSecCodes, Me.nbiInvoices, Me.nbiCreditNotes, Me.nbiProdPlanning, Me.nbiCuttingLists, Me.nbiSawQueues, Me.nbiOrdsAwaitingCut, Me.nbiMillMissParts, Me.nbiFactOrds, Me.nbiFactOrdsSF, Me.nbiMultiLabels, Me.nbiBatchSched, Me.nbiVeneers, Me.nbiBatchLists, Me.nbiWorktops, Me.nbiCapForecast, Me.nbiStockRec, Me.nbiStockTake, Me.nbiStockVals, Me.nbiLocations, Me.nbiSuppliers, Me.nbiRanges, Me.nbiColours, Me.nbiMRP, Me.nbiRoutes, Me.nbiUpdateProds, Me.nbiStockExport, Me.nbiManageRoutes, Me.nbiRouteSched, Me.nbiAssignOrdsRoutes, Me.nbiGoodsIn, Me.nbiFactOrdColl, Me.nbiDelColNotes, Me.nbiSalesAna, Me.nbiGeographAna, Me.nbiSalesPerf, Me.nbiPerfTargets, Me.nbiAnaRelations, Me.nbiITHelp, Me.nbiITHelpMaint, Me.nbiITHelpSched, Me.nbiITHelpManage, Me.nbiCustServLog, Me.nbiCustServLogMaint, Me.nbiCustServLogSched, Me.nbiCustServManage, Me.nbiDelNotes, Me.nbiExpectDels, Me.nbiWorktops1, Me.nbiSuppStockImport, Me.nbiShowReports, Me.nbiHelpDesk, Me.nbiIntakeAna, Me.nbiCRM, Me.nbiHR, Me.nbiMyCust, Me.nbiMySysAlerts, Me.nbiMyCRMAlerts, Me.nbiMyUserInt, Me.nbiMyInternet, Me.nbiHelpMe, Me.nbiMyShortcuts, Me.nbiMachines, Me.nbiMachManage, Me.nbiFactOrdColl1, Me.nbiMachProcList, Me.nbiRepTool, Me.nbiStockTypes, Me.nbiStockTrans, Me.nbiroutesnew, Me.nbiroutetypes, Me.nbiDispTypes, Me.nbiCustomers, Me.nbiQualityControl, Me.nbiStockBookInOut, Me.nbiStockCustBlock, Me.nbiCRMCampaign, Me.nbiStockTexture, Me.nbiPOInv, Me.nbiProcessPlan})
        Me.nbcMain.LargeImages = Me.icMain24x24
        Me.nbcMain.Location = New System.Drawing.Point(3, 3)
        Me.nbcMain.LookAndFeel.SkinName = "Money Twins"
        Me.nbcMain.Name = "nbcMain"
        Me.nbcMain.OptionsNavPane.ExpandedWidth = 142
        Me.nbcMain.Size = New System.Drawing.Size(147, 585)
        Me.nbcMain.SmallImages = Me.icMainSmall
        Me.nbcMain.TabIndex = 0
        Me.nbcMain.Text = "NavBarControl1"
        Me.nbcMain.View = New DevExpress.XtraNavBar.ViewInfo.StandardSkinNavigationPaneViewInfoRegistrator("Money Twins")
        '
        'nbHelpDesk
        '
        Me.nbHelpDesk.Caption = "Help Desk"
        Me.nbHelpDesk.Expanded = True
        Me.nbHelpDesk.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiHelpDesk), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiCustomers)})
        Me.nbHelpDesk.Name = "nbHelpDesk"
        Me.nbHelpDesk.SmallImage = CType(resources.GetObject("nbHelpDesk.SmallImage"), System.Drawing.Image)
        '
        'nbiHelpDesk
        '
        Me.nbiHelpDesk.Caption = "Help Desk"
        Me.nbiHelpDesk.Name = "nbiHelpDesk"
        Me.nbiHelpDesk.SmallImageIndex = 22
        '
        'nbiCustomers
        '
        Me.nbiCustomers.Caption = "Customers"
        Me.nbiCustomers.Name = "nbiCustomers"
        Me.nbiCustomers.SmallImageIndex = 48
        '
        'nbUserOpts
        '
        Me.nbUserOpts.Caption = "User Options"
        Me.nbUserOpts.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiMyCust), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiMySysAlerts), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiMyCRMAlerts), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiMyUserInt), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiMyShortcuts), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiHelpMe)})
        Me.nbUserOpts.LargeImageIndex = 7
        Me.nbUserOpts.Name = "nbUserOpts"
        '
        'nbiMyCust
        '
        Me.nbiMyCust.Caption = "My Customisation"
        Me.nbiMyCust.Name = "nbiMyCust"
        Me.nbiMyCust.SmallImageIndex = 25
        '
        'nbiMySysAlerts
        '
        Me.nbiMySysAlerts.Caption = "My System Alerts"
        Me.nbiMySysAlerts.Name = "nbiMySysAlerts"
        Me.nbiMySysAlerts.SmallImageIndex = 28
        '
        'nbiMyCRMAlerts
        '
        Me.nbiMyCRMAlerts.Caption = "My CRM Alerts"
        Me.nbiMyCRMAlerts.Name = "nbiMyCRMAlerts"
        Me.nbiMyCRMAlerts.SmallImageIndex = 27
        '
        'nbiMyUserInt
        '
        Me.nbiMyUserInt.Caption = "My User Interaction"
        Me.nbiMyUserInt.Name = "nbiMyUserInt"
        Me.nbiMyUserInt.SmallImageIndex = 26
        '
        'nbiMyShortcuts
        '
        Me.nbiMyShortcuts.Caption = "My Shortcuts"
        Me.nbiMyShortcuts.Name = "nbiMyShortcuts"
        Me.nbiMyShortcuts.SmallImageIndex = 29
        '
        'nbiHelpMe
        '
        Me.nbiHelpMe.Caption = "Help Me"
        Me.nbiHelpMe.Name = "nbiHelpMe"
        Me.nbiHelpMe.SmallImageIndex = 24
        '
        'nbManufacturing
        '
        Me.nbManufacturing.Appearance.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbManufacturing.Appearance.Options.UseFont = True
        Me.nbManufacturing.Caption = "Manufacturing"
        Me.nbManufacturing.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiProdPlanning), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiCuttingLists), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiMachines), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiSawQueues), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiQualityControl), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiOrdsAwaitingCut), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiMillMissParts), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiFactOrds), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiFactOrdsSF), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiMultiLabels), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiBatchSched), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiBatchLists), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiVeneers), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiWorktops1), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiCapForecast), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiMachManage), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiProcessPlan), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiMachProcList)})
        Me.nbManufacturing.Name = "nbManufacturing"
        Me.nbManufacturing.SmallImage = CType(resources.GetObject("nbManufacturing.SmallImage"), System.Drawing.Image)
        '
        'nbiProdPlanning
        '
        Me.nbiProdPlanning.Caption = "Process Planning"
        Me.nbiProdPlanning.Name = "nbiProdPlanning"
        Me.nbiProdPlanning.SmallImageIndex = 31
        '
        'nbiCuttingLists
        '
        Me.nbiCuttingLists.Caption = "Process Lists"
        Me.nbiCuttingLists.Name = "nbiCuttingLists"
        Me.nbiCuttingLists.SmallImageIndex = 32
        '
        'nbiMachines
        '
        Me.nbiMachines.Caption = "Machine Lists"
        Me.nbiMachines.Name = "nbiMachines"
        Me.nbiMachines.SmallImageIndex = 15
        '
        'nbiSawQueues
        '
        Me.nbiSawQueues.Caption = "Machine Queues"
        Me.nbiSawQueues.Name = "nbiSawQueues"
        Me.nbiSawQueues.SmallImageIndex = 36
        '
        'nbiQualityControl
        '
        Me.nbiQualityControl.Caption = "Quality Control"
        Me.nbiQualityControl.Name = "nbiQualityControl"
        Me.nbiQualityControl.SmallImageIndex = 8
        '
        'nbiOrdsAwaitingCut
        '
        Me.nbiOrdsAwaitingCut.Caption = "Orders Awaiting Processing"
        Me.nbiOrdsAwaitingCut.Hint = "Orders Awaiting Processing"
        Me.nbiOrdsAwaitingCut.Name = "nbiOrdsAwaitingCut"
        Me.nbiOrdsAwaitingCut.SmallImageIndex = 34
        '
        'nbiMillMissParts
        '
        Me.nbiMillMissParts.Caption = "Missing Parts"
        Me.nbiMillMissParts.Name = "nbiMillMissParts"
        Me.nbiMillMissParts.SmallImageIndex = 35
        '
        'nbiFactOrds
        '
        Me.nbiFactOrds.Caption = "Factory Orders"
        Me.nbiFactOrds.Name = "nbiFactOrds"
        Me.nbiFactOrds.SmallImageIndex = 33
        '
        'nbiFactOrdsSF
        '
        Me.nbiFactOrdsSF.Caption = "Factory Orders Shop Floor"
        Me.nbiFactOrdsSF.Hint = "Factory Orders Shop Floor"
        Me.nbiFactOrdsSF.Name = "nbiFactOrdsSF"
        Me.nbiFactOrdsSF.SmallImageIndex = 37
        '
        'nbiMultiLabels
        '
        Me.nbiMultiLabels.Caption = "Multi Labels"
        Me.nbiMultiLabels.Name = "nbiMultiLabels"
        Me.nbiMultiLabels.SmallImageIndex = 38
        '
        'nbiBatchSched
        '
        Me.nbiBatchSched.Caption = "Batch Schedule"
        Me.nbiBatchSched.Name = "nbiBatchSched"
        Me.nbiBatchSched.SmallImageIndex = 39
        '
        'nbiBatchLists
        '
        Me.nbiBatchLists.Caption = "Batch Lists"
        Me.nbiBatchLists.Name = "nbiBatchLists"
        Me.nbiBatchLists.SmallImageIndex = 12
        '
        'nbiVeneers
        '
        Me.nbiVeneers.Caption = "Veneers, Mullions, Specials & Sprayshop"
        Me.nbiVeneers.Hint = "Veneers, Mullions, Specials & Sprayshop"
        Me.nbiVeneers.Name = "nbiVeneers"
        Me.nbiVeneers.SmallImageIndex = 40
        '
        'nbiWorktops1
        '
        Me.nbiWorktops1.Caption = "Worktops"
        Me.nbiWorktops1.Name = "nbiWorktops1"
        Me.nbiWorktops1.SmallImageIndex = 41
        '
        'nbiCapForecast
        '
        Me.nbiCapForecast.Caption = "Capacity Forecast"
        Me.nbiCapForecast.Name = "nbiCapForecast"
        Me.nbiCapForecast.SmallImageIndex = 16
        '
        'nbiMachManage
        '
        Me.nbiMachManage.Caption = "Machine Management"
        Me.nbiMachManage.Name = "nbiMachManage"
        Me.nbiMachManage.SmallImageIndex = 52
        '
        'nbiProcessPlan
        '
        Me.nbiProcessPlan.Caption = "New Process Planning"
        Me.nbiProcessPlan.Name = "nbiProcessPlan"
        Me.nbiProcessPlan.SmallImageIndex = 31
        '
        'nbiMachProcList
        '
        Me.nbiMachProcList.Caption = "New Process List"
        Me.nbiMachProcList.Name = "nbiMachProcList"
        Me.nbiMachProcList.SmallImageIndex = 32
        '
        'nbAnalysis
        '
        Me.nbAnalysis.Appearance.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbAnalysis.Appearance.Options.UseFont = True
        Me.nbAnalysis.Caption = "Analysis"
        Me.nbAnalysis.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiIntakeAna), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiSalesAna), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiGeographAna), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiSalesPerf), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiPerfTargets), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiAnaRelations)})
        Me.nbAnalysis.Name = "nbAnalysis"
        Me.nbAnalysis.SmallImage = CType(resources.GetObject("nbAnalysis.SmallImage"), System.Drawing.Image)
        '
        'nbiIntakeAna
        '
        Me.nbiIntakeAna.Caption = "Intake Analysis"
        Me.nbiIntakeAna.Name = "nbiIntakeAna"
        Me.nbiIntakeAna.SmallImageIndex = 21
        '
        'nbiSalesAna
        '
        Me.nbiSalesAna.Caption = "Sales Analysis"
        Me.nbiSalesAna.Name = "nbiSalesAna"
        Me.nbiSalesAna.SmallImageIndex = 16
        Me.nbiSalesAna.Visible = False
        '
        'nbiGeographAna
        '
        Me.nbiGeographAna.Caption = "Geographical Analysis"
        Me.nbiGeographAna.Name = "nbiGeographAna"
        Me.nbiGeographAna.SmallImageIndex = 18
        Me.nbiGeographAna.Visible = False
        '
        'nbiSalesPerf
        '
        Me.nbiSalesPerf.Caption = "Sales Performance"
        Me.nbiSalesPerf.Name = "nbiSalesPerf"
        Me.nbiSalesPerf.SmallImageIndex = 17
        Me.nbiSalesPerf.Visible = False
        '
        'nbiPerfTargets
        '
        Me.nbiPerfTargets.Caption = "Performance Targets"
        Me.nbiPerfTargets.Name = "nbiPerfTargets"
        Me.nbiPerfTargets.SmallImageIndex = 20
        Me.nbiPerfTargets.Visible = False
        '
        'nbiAnaRelations
        '
        Me.nbiAnaRelations.Caption = "Analysis Relationships"
        Me.nbiAnaRelations.Name = "nbiAnaRelations"
        Me.nbiAnaRelations.SmallImageIndex = 19
        Me.nbiAnaRelations.Visible = False
        '
        'nbCRM
        '
        Me.nbCRM.Caption = "C.R.M"
        Me.nbCRM.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiCRM), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiCRMCampaign)})
        Me.nbCRM.Name = "nbCRM"
        Me.nbCRM.SmallImage = CType(resources.GetObject("nbCRM.SmallImage"), System.Drawing.Image)
        '
        'nbiCRM
        '
        Me.nbiCRM.Caption = "CRM Customers"
        Me.nbiCRM.Name = "nbiCRM"
        Me.nbiCRM.SmallImageIndex = 23
        '
        'nbiCRMCampaign
        '
        Me.nbiCRMCampaign.Caption = "Campaigns"
        Me.nbiCRMCampaign.Name = "nbiCRMCampaign"
        Me.nbiCRMCampaign.SmallImageIndex = 30
        '
        'nbDispatch
        '
        Me.nbDispatch.Appearance.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbDispatch.Appearance.Options.UseFont = True
        Me.nbDispatch.Caption = "Dispatch"
        Me.nbDispatch.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiManageRoutes), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiRouteSched), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiAssignOrdsRoutes), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiFactOrdColl), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiDelColNotes), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiFactOrdColl1), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiDispTypes)})
        Me.nbDispatch.Name = "nbDispatch"
        Me.nbDispatch.SmallImage = CType(resources.GetObject("nbDispatch.SmallImage"), System.Drawing.Image)
        '
        'nbiManageRoutes
        '
        Me.nbiManageRoutes.Caption = "Manage Routes"
        Me.nbiManageRoutes.Name = "nbiManageRoutes"
        Me.nbiManageRoutes.SmallImageIndex = 52
        '
        'nbiRouteSched
        '
        Me.nbiRouteSched.Caption = "Route Schedules"
        Me.nbiRouteSched.Name = "nbiRouteSched"
        Me.nbiRouteSched.SmallImageIndex = 49
        '
        'nbiAssignOrdsRoutes
        '
        Me.nbiAssignOrdsRoutes.Caption = "Assign Orders to Routes"
        Me.nbiAssignOrdsRoutes.Hint = "Assign Orders to Routes"
        Me.nbiAssignOrdsRoutes.Name = "nbiAssignOrdsRoutes"
        Me.nbiAssignOrdsRoutes.SmallImageIndex = 51
        '
        'nbiFactOrdColl
        '
        Me.nbiFactOrdColl.Caption = "Factory Order Line Collation"
        Me.nbiFactOrdColl.Hint = "Factory Order Line Collation"
        Me.nbiFactOrdColl.Name = "nbiFactOrdColl"
        Me.nbiFactOrdColl.SmallImageIndex = 53
        '
        'nbiDelColNotes
        '
        Me.nbiDelColNotes.Caption = "Deliveries/To Follows and Collection Notes"
        Me.nbiDelColNotes.Hint = "Deliveries/To Follows and Collection Notes"
        Me.nbiDelColNotes.Name = "nbiDelColNotes"
        Me.nbiDelColNotes.SmallImageIndex = 50
        '
        'nbiFactOrdColl1
        '
        Me.nbiFactOrdColl1.Caption = "New Factory Order Line Collation"
        Me.nbiFactOrdColl1.Hint = "New Factory Order Line Collation"
        Me.nbiFactOrdColl1.Name = "nbiFactOrdColl1"
        Me.nbiFactOrdColl1.SmallImageIndex = 53
        Me.nbiFactOrdColl1.Visible = False
        '
        'nbiDispTypes
        '
        Me.nbiDispTypes.Caption = "Dispatch Types"
        Me.nbiDispTypes.Name = "nbiDispTypes"
        Me.nbiDispTypes.SmallImageIndex = 52
        '
        'nbFinance
        '
        Me.nbFinance.Appearance.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbFinance.Appearance.Options.UseFont = True
        Me.nbFinance.Caption = "Finance"
        Me.nbFinance.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiPurchasing), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiSalesOrders), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiCustomers), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiInvoices), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiCreditNotes), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiPOInv)})
        Me.nbFinance.Name = "nbFinance"
        Me.nbFinance.SmallImage = CType(resources.GetObject("nbFinance.SmallImage"), System.Drawing.Image)
        '
        'nbiPurchasing
        '
        Me.nbiPurchasing.Appearance.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbiPurchasing.Appearance.Options.UseFont = True
        Me.nbiPurchasing.Caption = "Purchasing"
        Me.nbiPurchasing.Name = "nbiPurchasing"
        Me.nbiPurchasing.SmallImageIndex = 4
        '
        'nbiSalesOrders
        '
        Me.nbiSalesOrders.Appearance.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbiSalesOrders.Appearance.Options.UseFont = True
        Me.nbiSalesOrders.Caption = "Sales Orders"
        Me.nbiSalesOrders.Name = "nbiSalesOrders"
        Me.nbiSalesOrders.SmallImageIndex = 3
        '
        'nbiInvoices
        '
        Me.nbiInvoices.Appearance.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbiInvoices.Appearance.Options.UseFont = True
        Me.nbiInvoices.Caption = "Invoices"
        Me.nbiInvoices.Name = "nbiInvoices"
        Me.nbiInvoices.SmallImageIndex = 0
        '
        'nbiCreditNotes
        '
        Me.nbiCreditNotes.Appearance.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbiCreditNotes.Appearance.Options.UseFont = True
        Me.nbiCreditNotes.Caption = "Credit Notes"
        Me.nbiCreditNotes.Name = "nbiCreditNotes"
        Me.nbiCreditNotes.SmallImageIndex = 1
        '
        'nbiPOInv
        '
        Me.nbiPOInv.Caption = "PO Invoicing"
        Me.nbiPOInv.Name = "nbiPOInv"
        Me.nbiPOInv.SmallImageIndex = 8
        '
        'nbStock
        '
        Me.nbStock.Appearance.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbStock.Appearance.Options.UseFont = True
        Me.nbStock.Caption = "Stock & M.R.P"
        Me.nbStock.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiStockRec), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiStockTypes), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiStockTake), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiStockVals), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiStockTrans), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiLocations), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiSuppliers), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiRanges), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiColours), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiMRP), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiRoutes), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiUpdateProds), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiStockExport), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiSuppStockImport), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiroutesnew), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiroutetypes), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiStockBookInOut), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiStockCustBlock), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiStockTexture)})
        Me.nbStock.Name = "nbStock"
        Me.nbStock.SmallImage = CType(resources.GetObject("nbStock.SmallImage"), System.Drawing.Image)
        Me.nbStock.TopVisibleLinkIndex = 15
        '
        'nbiStockRec
        '
        Me.nbiStockRec.Caption = "Stock Records"
        Me.nbiStockRec.Name = "nbiStockRec"
        Me.nbiStockRec.SmallImageIndex = 7
        '
        'nbiStockTypes
        '
        Me.nbiStockTypes.Caption = "Stock Types"
        Me.nbiStockTypes.Name = "nbiStockTypes"
        Me.nbiStockTypes.SmallImageIndex = 37
        '
        'nbiStockTake
        '
        Me.nbiStockTake.Caption = "Stock Take"
        Me.nbiStockTake.Name = "nbiStockTake"
        Me.nbiStockTake.SmallImageIndex = 8
        '
        'nbiStockVals
        '
        Me.nbiStockVals.Caption = "Stock Valuations"
        Me.nbiStockVals.Name = "nbiStockVals"
        Me.nbiStockVals.SmallImageIndex = 42
        '
        'nbiStockTrans
        '
        Me.nbiStockTrans.Caption = "Stock Transactions"
        Me.nbiStockTrans.Name = "nbiStockTrans"
        Me.nbiStockTrans.SmallImageIndex = 53
        '
        'nbiLocations
        '
        Me.nbiLocations.Caption = "Locations"
        Me.nbiLocations.Name = "nbiLocations"
        Me.nbiLocations.SmallImageIndex = 3
        '
        'nbiSuppliers
        '
        Me.nbiSuppliers.Caption = "Suppliers"
        Me.nbiSuppliers.Name = "nbiSuppliers"
        Me.nbiSuppliers.SmallImageIndex = 23
        '
        'nbiRanges
        '
        Me.nbiRanges.Caption = "Ranges"
        Me.nbiRanges.Name = "nbiRanges"
        Me.nbiRanges.SmallImageIndex = 43
        '
        'nbiColours
        '
        Me.nbiColours.Caption = "Colours"
        Me.nbiColours.Name = "nbiColours"
        Me.nbiColours.SmallImageIndex = 25
        '
        'nbiMRP
        '
        Me.nbiMRP.Caption = "M.R.P"
        Me.nbiMRP.Name = "nbiMRP"
        Me.nbiMRP.SmallImageIndex = 44
        '
        'nbiRoutes
        '
        Me.nbiRoutes.Caption = "Routes"
        Me.nbiRoutes.Name = "nbiRoutes"
        Me.nbiRoutes.SmallImageIndex = 45
        '
        'nbiUpdateProds
        '
        Me.nbiUpdateProds.Caption = "Update Products"
        Me.nbiUpdateProds.Name = "nbiUpdateProds"
        Me.nbiUpdateProds.SmallImageIndex = 47
        '
        'nbiStockExport
        '
        Me.nbiStockExport.Caption = "Stock Export"
        Me.nbiStockExport.Name = "nbiStockExport"
        Me.nbiStockExport.SmallImageIndex = 46
        '
        'nbiSuppStockImport
        '
        Me.nbiSuppStockImport.Caption = "Supplier Stock Import"
        Me.nbiSuppStockImport.Name = "nbiSuppStockImport"
        Me.nbiSuppStockImport.SmallImageIndex = 48
        '
        'nbiroutesnew
        '
        Me.nbiroutesnew.Caption = "Routes New"
        Me.nbiroutesnew.Name = "nbiroutesnew"
        Me.nbiroutesnew.SmallImageIndex = 3
        '
        'nbiroutetypes
        '
        Me.nbiroutetypes.Caption = "Route Maintenance"
        Me.nbiroutetypes.Name = "nbiroutetypes"
        Me.nbiroutetypes.SmallImageIndex = 15
        '
        'nbiStockBookInOut
        '
        Me.nbiStockBookInOut.Caption = "Stock Book In/Out"
        Me.nbiStockBookInOut.Name = "nbiStockBookInOut"
        Me.nbiStockBookInOut.SmallImageIndex = 10
        '
        'nbiStockCustBlock
        '
        Me.nbiStockCustBlock.Caption = "Stock Blocking"
        Me.nbiStockCustBlock.Name = "nbiStockCustBlock"
        Me.nbiStockCustBlock.SmallImageIndex = 48
        '
        'nbiStockTexture
        '
        Me.nbiStockTexture.Caption = "Stock Texture"
        Me.nbiStockTexture.Name = "nbiStockTexture"
        Me.nbiStockTexture.SmallImageIndex = 25
        '
        'nbCustomerService
        '
        Me.nbCustomerService.Appearance.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbCustomerService.Appearance.Options.UseFont = True
        Me.nbCustomerService.Caption = "Customer Services"
        Me.nbCustomerService.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiCustServLog), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiCustServLogMaint), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiCustServLogSched), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiCustServManage)})
        Me.nbCustomerService.Name = "nbCustomerService"
        Me.nbCustomerService.SmallImage = CType(resources.GetObject("nbCustomerService.SmallImage"), System.Drawing.Image)
        Me.nbCustomerService.Visible = False
        '
        'nbiCustServLog
        '
        Me.nbiCustServLog.Caption = "Log"
        Me.nbiCustServLog.Name = "nbiCustServLog"
        Me.nbiCustServLog.SmallImageIndex = 10
        '
        'nbiCustServLogMaint
        '
        Me.nbiCustServLogMaint.Caption = "Log Maintenance"
        Me.nbiCustServLogMaint.Name = "nbiCustServLogMaint"
        Me.nbiCustServLogMaint.SmallImageIndex = 11
        '
        'nbiCustServLogSched
        '
        Me.nbiCustServLogSched.Caption = "Log Scheduler"
        Me.nbiCustServLogSched.Name = "nbiCustServLogSched"
        Me.nbiCustServLogSched.SmallImageIndex = 9
        '
        'nbiCustServManage
        '
        Me.nbiCustServManage.Caption = "Log Management"
        Me.nbiCustServManage.Name = "nbiCustServManage"
        Me.nbiCustServManage.SmallImageIndex = 12
        '
        'nbHR
        '
        Me.nbHR.Appearance.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbHR.Appearance.Options.UseFont = True
        Me.nbHR.Caption = "HR & Training"
        Me.nbHR.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiHR)})
        Me.nbHR.Name = "nbHR"
        Me.nbHR.SmallImage = CType(resources.GetObject("nbHR.SmallImage"), System.Drawing.Image)
        Me.nbHR.SmallImageIndex = 0
        '
        'nbiHR
        '
        Me.nbiHR.Caption = "HR"
        Me.nbiHR.Name = "nbiHR"
        Me.nbiHR.SmallImageIndex = 30
        '
        'nbGoodsIn
        '
        Me.nbGoodsIn.Appearance.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbGoodsIn.Appearance.Options.UseFont = True
        Me.nbGoodsIn.Caption = "Goods In"
        Me.nbGoodsIn.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiDelNotes), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiExpectDels)})
        Me.nbGoodsIn.Name = "nbGoodsIn"
        Me.nbGoodsIn.SmallImage = CType(resources.GetObject("nbGoodsIn.SmallImage"), System.Drawing.Image)
        '
        'nbiDelNotes
        '
        Me.nbiDelNotes.Caption = "Delivery Notes"
        Me.nbiDelNotes.Name = "nbiDelNotes"
        Me.nbiDelNotes.SmallImageIndex = 8
        '
        'nbiExpectDels
        '
        Me.nbiExpectDels.Caption = "Expected/Overdue Deliveries"
        Me.nbiExpectDels.Hint = "Expected/Overdue Deliveries"
        Me.nbiExpectDels.Name = "nbiExpectDels"
        Me.nbiExpectDels.SmallImageIndex = 9
        '
        'nbReports
        '
        Me.nbReports.Appearance.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbReports.Appearance.Options.UseFont = True
        Me.nbReports.Caption = "Reporting"
        Me.nbReports.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiShowReports), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiRepTool)})
        Me.nbReports.Name = "nbReports"
        Me.nbReports.SmallImage = CType(resources.GetObject("nbReports.SmallImage"), System.Drawing.Image)
        '
        'nbiShowReports
        '
        Me.nbiShowReports.Caption = "Show Reports"
        Me.nbiShowReports.Name = "nbiShowReports"
        Me.nbiShowReports.SmallImageIndex = 7
        '
        'nbiRepTool
        '
        Me.nbiRepTool.Caption = "Report Creation Tool"
        Me.nbiRepTool.Name = "nbiRepTool"
        Me.nbiRepTool.SmallImageIndex = 47
        '
        'nbIT
        '
        Me.nbIT.Appearance.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbIT.Appearance.Options.UseFont = True
        Me.nbIT.Caption = "I.T."
        Me.nbIT.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.SmallIconsText
        Me.nbIT.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiITHelp), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiITHelpMaint), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiITHelpSched), New DevExpress.XtraNavBar.NavBarItemLink(Me.nbiITHelpManage)})
        Me.nbIT.Name = "nbIT"
        Me.nbIT.SmallImage = CType(resources.GetObject("nbIT.SmallImage"), System.Drawing.Image)
        Me.nbIT.Visible = False
        '
        'nbiITHelp
        '
        Me.nbiITHelp.Caption = "HelpDesk"
        Me.nbiITHelp.Name = "nbiITHelp"
        Me.nbiITHelp.SmallImageIndex = 13
        '
        'nbiITHelpMaint
        '
        Me.nbiITHelpMaint.Caption = "HelpDesk Maintenance"
        Me.nbiITHelpMaint.Hint = "HelpDesk Maintenance"
        Me.nbiITHelpMaint.Name = "nbiITHelpMaint"
        Me.nbiITHelpMaint.SmallImageIndex = 14
        '
        'nbiITHelpSched
        '
        Me.nbiITHelpSched.Caption = "HelpDesk Scheduler"
        Me.nbiITHelpSched.Name = "nbiITHelpSched"
        Me.nbiITHelpSched.SmallImageIndex = 9
        '
        'nbiITHelpManage
        '
        Me.nbiITHelpManage.Caption = "HelpDesk Management"
        Me.nbiITHelpManage.Hint = "HelpDesk Management"
        Me.nbiITHelpManage.Name = "nbiITHelpManage"
        Me.nbiITHelpManage.SmallImageIndex = 12
        '
        'nbiSecCodes
        '
        Me.nbiSecCodes.Appearance.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbiSecCodes.Appearance.Options.UseFont = True
        Me.nbiSecCodes.Caption = "Security Codes"
        Me.nbiSecCodes.Name = "nbiSecCodes"
        Me.nbiSecCodes.SmallImageIndex = 2
        '
        'nbiWorktops
        '
        Me.nbiWorktops.Caption = "Worktops"
        Me.nbiWorktops.Name = "nbiWorktops"
        '
        'nbiGoodsIn
        '
        Me.nbiGoodsIn.Caption = "Goods In"
        Me.nbiGoodsIn.Name = "nbiGoodsIn"
        '
        'nbiMyInternet
        '
        Me.nbiMyInternet.Caption = "My Internet"
        Me.nbiMyInternet.Name = "nbiMyInternet"
        '
        'icMain24x24
        '
        Me.icMain24x24.ImageSize = New System.Drawing.Size(24, 24)
        Me.icMain24x24.ImageStream = CType(resources.GetObject("icMain24x24.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.xtcMain)
        Me.PanelControl1.Controls.Add(Me.nbcMain)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 53)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(910, 591)
        Me.PanelControl1.TabIndex = 8
        '
        'mTimer
        '
        Me.mTimer.Interval = 5000
        '
        'tMinimize
        '
        Me.tMinimize.Interval = 1000
        '
        'ImageCollection
        '
        Me.ImageCollection.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageCollection.ImageStream = CType(resources.GetObject("ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'HelpTimer
        '
        Me.HelpTimer.Interval = 1000
        '
        'frmBellerophon
        '
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(910, 667)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.ribsMain)
        Me.Controls.Add(Me.ribcMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(600, 500)
        Me.Name = "frmBellerophon"
        Me.Ribbon = Me.ribcMain
        Me.StatusBar = Me.ribsMain
        Me.Text = "BELLEROPHON - Enterprise Management System"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.ApplicationMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xtcMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcMain.ResumeLayout(False)
        CType(Me.icMainSmall, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpWelcome.ResumeLayout(False)
        Me.pWelcome.ResumeLayout(False)
        Me.pWelcome.PerformLayout()
        Me.desktopMenu.ResumeLayout(False)
        CType(Me.picCRM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nbcMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icMain24x24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
