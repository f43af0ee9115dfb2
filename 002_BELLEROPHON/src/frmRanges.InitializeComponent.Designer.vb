Partial Class frmRanges
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRanges))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.pSuppChanges = New System.Windows.Forms.Panel
        Me.lvChanges = New System.Windows.Forms.ListView
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.btnCopyList = New System.Windows.Forms.Button
        Me.btnCloseChanges = New System.Windows.Forms.Button
        Me.btAddSupplier = New System.Windows.Forms.Button
        Me.btDeleteSuppliers = New System.Windows.Forms.Button
        Me.lvRangeSuppliers = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.btUpdateRange = New System.Windows.Forms.Button
        Me.btnDelType = New System.Windows.Forms.Button
        Me.btnAddType = New System.Windows.Forms.Button
        Me.cboxTypes = New System.Windows.Forms.ComboBox
        Me.btnReplace = New System.Windows.Forms.Button
        Me.lboxProdTypes = New System.Windows.Forms.ListBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.btnExport = New System.Windows.Forms.Button
        Me.lblCatTypeID = New System.Windows.Forms.Label
        Me.btLUCatType = New System.Windows.Forms.Button
        Me.txtCatType = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.btDefault = New System.Windows.Forms.Button
        Me.lblCOLOURID = New System.Windows.Forms.Label
        Me.btLUColours = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtColour = New System.Windows.Forms.TextBox
        Me.btAddColour = New System.Windows.Forms.Button
        Me.btDeleteColours = New System.Windows.Forms.Button
        Me.lvRangeColours = New System.Windows.Forms.ListView
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.lblRangeColours = New System.Windows.Forms.Label
        Me.lNoImage = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.pbStaffImage = New System.Windows.Forms.PictureBox
        Me.btRemoveImage = New System.Windows.Forms.Button
        Me.btAddImage = New System.Windows.Forms.Button
        Me.txtAvailBy = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtAddBy = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtRepLeadTime = New System.Windows.Forms.TextBox
        Me.cbRepLeadTime = New System.Windows.Forms.CheckBox
        Me.cbIgnoreUnPub = New System.Windows.Forms.CheckBox
        Me.btnAddCode = New System.Windows.Forms.Button
        Me.btnRemoveCode = New System.Windows.Forms.Button
        Me.txtAddIgnoreCode = New System.Windows.Forms.TextBox
        Me.lbIgnoreCodes = New System.Windows.Forms.ListBox
        Me.cbIgnoreCodes = New System.Windows.Forms.CheckBox
        Me.lblSUPPCOPYID = New System.Windows.Forms.Label
        Me.btnLUSuppCopy = New System.Windows.Forms.Button
        Me.txtSuppCopy = New System.Windows.Forms.TextBox
        Me.txtAddtoCode = New System.Windows.Forms.TextBox
        Me.cbAddtoCode = New System.Windows.Forms.CheckBox
        Me.cbRound = New System.Windows.Forms.CheckBox
        Me.rbRight = New System.Windows.Forms.RadioButton
        Me.rbLeft = New System.Windows.Forms.RadioButton
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtReplace = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtFind = New System.Windows.Forms.TextBox
        Me.pb1 = New System.Windows.Forms.ProgressBar
        Me.Label5 = New System.Windows.Forms.Label
        Me.cbBoughtIn = New System.Windows.Forms.CheckBox
        Me.cbMadeIn = New System.Windows.Forms.CheckBox
        Me.btAddRangetoProd = New System.Windows.Forms.Button
        Me.NumPercent = New System.Windows.Forms.NumericUpDown
        Me.Label74 = New System.Windows.Forms.Label
        Me.cbDrop = New System.Windows.Forms.CheckBox
        Me.cbLift = New System.Windows.Forms.CheckBox
        Me.cbAvail = New System.Windows.Forms.CheckBox
        Me.txtRangeSearch = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.btLUSuppliers = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtSupplier = New System.Windows.Forms.TextBox
        Me.lblSUPPID = New System.Windows.Forms.Label
        Me.lblPGID = New System.Windows.Forms.Label
        Me.btAddRange = New System.Windows.Forms.Button
        Me.btDeleteRanges = New System.Windows.Forms.Button
        Me.btLUPriceGroup = New System.Windows.Forms.Button
        Me.btRefreshRanges = New System.Windows.Forms.Button
        Me.txtPG = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtRangeName = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblRangeSuppliers = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.lvRanges = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.tcRanges = New System.Windows.Forms.TabControl
        Me.tpRangeMaint = New System.Windows.Forms.TabPage
        Me.tpRangeAssign = New System.Windows.Forms.TabPage
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.xtcCustOpt = New DevExpress.XtraTab.XtraTabControl
        Me.xtpCustType = New DevExpress.XtraTab.XtraTabPage
        Me.gcCustTypes = New DevExpress.XtraGrid.GridControl
        Me.gvCustTypes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnAddNewCustType = New DevExpress.XtraEditors.SimpleButton
        Me.xtpCusts = New DevExpress.XtraTab.XtraTabPage
        Me.btnAddNewCust = New DevExpress.XtraEditors.SimpleButton
        Me.lblCustID = New DevExpress.XtraEditors.LabelControl
        Me.txtCustName = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.gcBlocked = New DevExpress.XtraGrid.GridControl
        Me.gvBlocked = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnDelBlock = New DevExpress.XtraEditors.SimpleButton
        Me.btnRefreshCurrCusts = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.gcCurrent = New DevExpress.XtraGrid.GridControl
        Me.gvCurrent = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.radGrpRanges = New DevExpress.XtraEditors.RadioGroup
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.bbiTickAll = New DevExpress.XtraBars.BarButtonItem
        Me.bbiUnTickAll = New DevExpress.XtraBars.BarButtonItem
        Me.bbiInvertTicks = New DevExpress.XtraBars.BarButtonItem
        Me.btnRemoveRange = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.tabContRanges = New DevExpress.XtraTab.XtraTabControl
        Me.tabPgRanges = New DevExpress.XtraTab.XtraTabPage
        Me.GridRanges = New DevExpress.XtraGrid.GridControl
        Me.GridViewRanges = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.tabPgRangeCat = New DevExpress.XtraTab.XtraTabPage
        Me.GridRangeCat = New DevExpress.XtraGrid.GridControl
        Me.grdViewRangeCat = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.tabPgCat0 = New DevExpress.XtraTab.XtraTabPage
        Me.gridCat0 = New DevExpress.XtraGrid.GridControl
        Me.grdViewCat0 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.chOverWrite = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.chSetDates = New DevExpress.XtraEditors.CheckEdit
        Me.dtExpDate = New DevExpress.XtraEditors.DateEdit
        Me.dtPubDate = New DevExpress.XtraEditors.DateEdit
        Me.btnAssignRange = New DevExpress.XtraEditors.SimpleButton
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton
        Me.chkHideUnAvail = New DevExpress.XtraEditors.CheckEdit
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl10 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl
        Me.GCSub = New DevExpress.XtraGrid.GridControl
        Me.GVSub = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl
        Me.BTNUnsub = New DevExpress.XtraEditors.SimpleButton
        Me.BTNsub = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.GCStock = New DevExpress.XtraGrid.GridControl
        Me.GVStock = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl
        Me.BTNunstock = New DevExpress.XtraEditors.SimpleButton
        Me.btnstock = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl9 = New DevExpress.XtraEditors.PanelControl
        Me.BTNCancel = New DevExpress.XtraEditors.SimpleButton
        Me.BTNSaveChanges = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl11 = New DevExpress.XtraEditors.PanelControl
        Me.GCRanges = New DevExpress.XtraGrid.GridControl
        Me.GVRanges = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl12 = New DevExpress.XtraEditors.PanelControl
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.BTNUnrange = New DevExpress.XtraEditors.SimpleButton
        Me.btnranges = New DevExpress.XtraEditors.SimpleButton
        Me.tpRangeAlias = New System.Windows.Forms.TabPage
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pSuppChanges.SuspendLayout()
        CType(Me.pbStaffImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.NumPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcRanges.SuspendLayout()
        Me.tpRangeMaint.SuspendLayout()
        Me.tpRangeAssign.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.xtcCustOpt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcCustOpt.SuspendLayout()
        Me.xtpCustType.SuspendLayout()
        CType(Me.gcCustTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvCustTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpCusts.SuspendLayout()
        CType(Me.txtCustName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.gcBlocked, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvBlocked, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.gcCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.radGrpRanges.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.tabContRanges, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabContRanges.SuspendLayout()
        Me.tabPgRanges.SuspendLayout()
        CType(Me.GridRanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewRanges, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPgRangeCat.SuspendLayout()
        CType(Me.GridRangeCat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewRangeCat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPgCat0.SuspendLayout()
        CType(Me.gridCat0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewCat0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.chOverWrite.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chSetDates.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtExpDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtExpDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtPubDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtPubDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHideUnAvail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl10.SuspendLayout()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        CType(Me.GCSub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GVSub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl8.SuspendLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.GCStock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GVStock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl9.SuspendLayout()
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl11.SuspendLayout()
        CType(Me.GCRanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GVRanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl12.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        Me.tpRangeAlias.SuspendLayout()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(968, 20)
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
        Me.Label1.Size = New System.Drawing.Size(966, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Ranges"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(968, 6)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.Controls.Add(Me.pSuppChanges)
        Me.pMain.Controls.Add(Me.btAddSupplier)
        Me.pMain.Controls.Add(Me.btDeleteSuppliers)
        Me.pMain.Controls.Add(Me.lvRangeSuppliers)
        Me.pMain.Controls.Add(Me.btUpdateRange)
        Me.pMain.Controls.Add(Me.btnDelType)
        Me.pMain.Controls.Add(Me.btnAddType)
        Me.pMain.Controls.Add(Me.cboxTypes)
        Me.pMain.Controls.Add(Me.btnReplace)
        Me.pMain.Controls.Add(Me.lboxProdTypes)
        Me.pMain.Controls.Add(Me.Label16)
        Me.pMain.Controls.Add(Me.btnExport)
        Me.pMain.Controls.Add(Me.lblCatTypeID)
        Me.pMain.Controls.Add(Me.btLUCatType)
        Me.pMain.Controls.Add(Me.txtCatType)
        Me.pMain.Controls.Add(Me.Label11)
        Me.pMain.Controls.Add(Me.btDefault)
        Me.pMain.Controls.Add(Me.lblCOLOURID)
        Me.pMain.Controls.Add(Me.btLUColours)
        Me.pMain.Controls.Add(Me.Label10)
        Me.pMain.Controls.Add(Me.txtColour)
        Me.pMain.Controls.Add(Me.btAddColour)
        Me.pMain.Controls.Add(Me.btDeleteColours)
        Me.pMain.Controls.Add(Me.lvRangeColours)
        Me.pMain.Controls.Add(Me.lblRangeColours)
        Me.pMain.Controls.Add(Me.lNoImage)
        Me.pMain.Controls.Add(Me.Label9)
        Me.pMain.Controls.Add(Me.pbStaffImage)
        Me.pMain.Controls.Add(Me.btRemoveImage)
        Me.pMain.Controls.Add(Me.btAddImage)
        Me.pMain.Controls.Add(Me.txtAvailBy)
        Me.pMain.Controls.Add(Me.Label8)
        Me.pMain.Controls.Add(Me.txtAddBy)
        Me.pMain.Controls.Add(Me.Label6)
        Me.pMain.Controls.Add(Me.Panel1)
        Me.pMain.Controls.Add(Me.cbAvail)
        Me.pMain.Controls.Add(Me.txtRangeSearch)
        Me.pMain.Controls.Add(Me.Label4)
        Me.pMain.Controls.Add(Me.btLUSuppliers)
        Me.pMain.Controls.Add(Me.Label3)
        Me.pMain.Controls.Add(Me.txtSupplier)
        Me.pMain.Controls.Add(Me.lblSUPPID)
        Me.pMain.Controls.Add(Me.lblPGID)
        Me.pMain.Controls.Add(Me.btAddRange)
        Me.pMain.Controls.Add(Me.btDeleteRanges)
        Me.pMain.Controls.Add(Me.btLUPriceGroup)
        Me.pMain.Controls.Add(Me.btRefreshRanges)
        Me.pMain.Controls.Add(Me.txtPG)
        Me.pMain.Controls.Add(Me.Label2)
        Me.pMain.Controls.Add(Me.txtRangeName)
        Me.pMain.Controls.Add(Me.Label7)
        Me.pMain.Controls.Add(Me.lblRangeSuppliers)
        Me.pMain.Controls.Add(Me.Label37)
        Me.pMain.Controls.Add(Me.lvRanges)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(3, 3)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(954, 582)
        Me.pMain.TabIndex = 30
        '
        'pSuppChanges
        '
        Me.pSuppChanges.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pSuppChanges.Controls.Add(Me.lvChanges)
        Me.pSuppChanges.Controls.Add(Me.btnCopyList)
        Me.pSuppChanges.Controls.Add(Me.btnCloseChanges)
        Me.pSuppChanges.Location = New System.Drawing.Point(375, 334)
        Me.pSuppChanges.Name = "pSuppChanges"
        Me.pSuppChanges.Size = New System.Drawing.Size(424, 248)
        Me.pSuppChanges.TabIndex = 335
        Me.pSuppChanges.Visible = False
        '
        'lvChanges
        '
        Me.lvChanges.BackColor = System.Drawing.Color.MistyRose
        Me.lvChanges.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvChanges.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader14})
        Me.lvChanges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvChanges.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvChanges.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvChanges.FullRowSelect = True
        Me.lvChanges.GridLines = True
        Me.lvChanges.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvChanges.HideSelection = False
        Me.lvChanges.Location = New System.Drawing.Point(0, 0)
        Me.lvChanges.MultiSelect = False
        Me.lvChanges.Name = "lvChanges"
        Me.lvChanges.Size = New System.Drawing.Size(422, 184)
        Me.lvChanges.TabIndex = 337
        Me.lvChanges.TabStop = False
        Me.lvChanges.UseCompatibleStateImageBehavior = False
        Me.lvChanges.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = ""
        Me.ColumnHeader14.Width = 380
        '
        'btnCopyList
        '
        Me.btnCopyList.BackColor = System.Drawing.Color.White
        Me.btnCopyList.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCopyList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCopyList.Location = New System.Drawing.Point(0, 184)
        Me.btnCopyList.Name = "btnCopyList"
        Me.btnCopyList.Size = New System.Drawing.Size(422, 31)
        Me.btnCopyList.TabIndex = 338
        Me.btnCopyList.TabStop = False
        Me.btnCopyList.Text = "Copy List to Clipboard"
        Me.btnCopyList.UseVisualStyleBackColor = False
        '
        'btnCloseChanges
        '
        Me.btnCloseChanges.BackColor = System.Drawing.Color.White
        Me.btnCloseChanges.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCloseChanges.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseChanges.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseChanges.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCloseChanges.Location = New System.Drawing.Point(0, 215)
        Me.btnCloseChanges.Name = "btnCloseChanges"
        Me.btnCloseChanges.Size = New System.Drawing.Size(422, 31)
        Me.btnCloseChanges.TabIndex = 336
        Me.btnCloseChanges.TabStop = False
        Me.btnCloseChanges.Text = "Close"
        Me.btnCloseChanges.UseVisualStyleBackColor = False
        '
        'btAddSupplier
        '
        Me.btAddSupplier.BackColor = System.Drawing.Color.White
        Me.btAddSupplier.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddSupplier.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddSupplier.Image = CType(resources.GetObject("btAddSupplier.Image"), System.Drawing.Image)
        Me.btAddSupplier.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAddSupplier.Location = New System.Drawing.Point(368, 410)
        Me.btAddSupplier.Name = "btAddSupplier"
        Me.btAddSupplier.Size = New System.Drawing.Size(112, 31)
        Me.btAddSupplier.TabIndex = 131
        Me.btAddSupplier.TabStop = False
        Me.btAddSupplier.Text = "Add Supplier"
        Me.btAddSupplier.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAddSupplier.UseVisualStyleBackColor = False
        '
        'btDeleteSuppliers
        '
        Me.btDeleteSuppliers.BackColor = System.Drawing.Color.White
        Me.btDeleteSuppliers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btDeleteSuppliers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDeleteSuppliers.Image = CType(resources.GetObject("btDeleteSuppliers.Image"), System.Drawing.Image)
        Me.btDeleteSuppliers.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btDeleteSuppliers.Location = New System.Drawing.Point(488, 410)
        Me.btDeleteSuppliers.Name = "btDeleteSuppliers"
        Me.btDeleteSuppliers.Size = New System.Drawing.Size(136, 32)
        Me.btDeleteSuppliers.TabIndex = 130
        Me.btDeleteSuppliers.TabStop = False
        Me.btDeleteSuppliers.Text = "Delete Checked"
        Me.btDeleteSuppliers.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btDeleteSuppliers.UseVisualStyleBackColor = False
        '
        'lvRangeSuppliers
        '
        Me.lvRangeSuppliers.BackColor = System.Drawing.Color.MistyRose
        Me.lvRangeSuppliers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvRangeSuppliers.CheckBoxes = True
        Me.lvRangeSuppliers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader7})
        Me.lvRangeSuppliers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvRangeSuppliers.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvRangeSuppliers.FullRowSelect = True
        Me.lvRangeSuppliers.GridLines = True
        Me.lvRangeSuppliers.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvRangeSuppliers.HideSelection = False
        Me.lvRangeSuppliers.Location = New System.Drawing.Point(8, 346)
        Me.lvRangeSuppliers.MultiSelect = False
        Me.lvRangeSuppliers.Name = "lvRangeSuppliers"
        Me.lvRangeSuppliers.Size = New System.Drawing.Size(352, 96)
        Me.lvRangeSuppliers.TabIndex = 102
        Me.lvRangeSuppliers.TabStop = False
        Me.lvRangeSuppliers.UseCompatibleStateImageBehavior = False
        Me.lvRangeSuppliers.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Supplier Name"
        Me.ColumnHeader3.Width = 320
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "ID"
        Me.ColumnHeader7.Width = 0
        '
        'btUpdateRange
        '
        Me.btUpdateRange.BackColor = System.Drawing.Color.White
        Me.btUpdateRange.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btUpdateRange.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btUpdateRange.Image = CType(resources.GetObject("btUpdateRange.Image"), System.Drawing.Image)
        Me.btUpdateRange.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btUpdateRange.Location = New System.Drawing.Point(728, 112)
        Me.btUpdateRange.Name = "btUpdateRange"
        Me.btUpdateRange.Size = New System.Drawing.Size(136, 31)
        Me.btUpdateRange.TabIndex = 126
        Me.btUpdateRange.TabStop = False
        Me.btUpdateRange.Text = "Update Range"
        Me.btUpdateRange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btUpdateRange.UseVisualStyleBackColor = False
        '
        'btnDelType
        '
        Me.btnDelType.BackColor = System.Drawing.Color.White
        Me.btnDelType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelType.Image = CType(resources.GetObject("btnDelType.Image"), System.Drawing.Image)
        Me.btnDelType.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelType.Location = New System.Drawing.Point(336, 560)
        Me.btnDelType.Name = "btnDelType"
        Me.btnDelType.Size = New System.Drawing.Size(33, 21)
        Me.btnDelType.TabIndex = 352
        Me.btnDelType.TabStop = False
        Me.btnDelType.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDelType.UseVisualStyleBackColor = False
        '
        'btnAddType
        '
        Me.btnAddType.BackColor = System.Drawing.Color.White
        Me.btnAddType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddType.Image = CType(resources.GetObject("btnAddType.Image"), System.Drawing.Image)
        Me.btnAddType.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddType.Location = New System.Drawing.Point(272, 560)
        Me.btnAddType.Name = "btnAddType"
        Me.btnAddType.Size = New System.Drawing.Size(32, 21)
        Me.btnAddType.TabIndex = 351
        Me.btnAddType.TabStop = False
        Me.btnAddType.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAddType.UseVisualStyleBackColor = False
        '
        'cboxTypes
        '
        Me.cboxTypes.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboxTypes.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboxTypes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxTypes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboxTypes.FormattingEnabled = True
        Me.cboxTypes.Location = New System.Drawing.Point(216, 560)
        Me.cboxTypes.Name = "cboxTypes"
        Me.cboxTypes.Size = New System.Drawing.Size(56, 21)
        Me.cboxTypes.TabIndex = 349
        '
        'btnReplace
        '
        Me.btnReplace.BackColor = System.Drawing.Color.White
        Me.btnReplace.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReplace.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReplace.Image = CType(resources.GetObject("btnReplace.Image"), System.Drawing.Image)
        Me.btnReplace.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReplace.Location = New System.Drawing.Point(8, 544)
        Me.btnReplace.Name = "btnReplace"
        Me.btnReplace.Size = New System.Drawing.Size(201, 39)
        Me.btnReplace.TabIndex = 337
        Me.btnReplace.TabStop = False
        Me.btnReplace.Text = "Replace Selected Range List Prices with the Ticked Range"
        Me.btnReplace.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnReplace.UseVisualStyleBackColor = False
        '
        'lboxProdTypes
        '
        Me.lboxProdTypes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lboxProdTypes.FormattingEnabled = True
        Me.lboxProdTypes.Location = New System.Drawing.Point(368, 544)
        Me.lboxProdTypes.Name = "lboxProdTypes"
        Me.lboxProdTypes.Size = New System.Drawing.Size(80, 41)
        Me.lboxProdTypes.TabIndex = 348
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(200, 544)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(120, 16)
        Me.Label16.TabIndex = 338
        Me.Label16.Text = "for Product Types"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExport
        '
        Me.btnExport.BackColor = System.Drawing.Color.White
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.Image = CType(resources.GetObject("btnExport.Image"), System.Drawing.Image)
        Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.Location = New System.Drawing.Point(728, 152)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(136, 42)
        Me.btnExport.TabIndex = 336
        Me.btnExport.TabStop = False
        Me.btnExport.Text = "Export Selected Range to CSV"
        Me.btnExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExport.UseVisualStyleBackColor = False
        '
        'lblCatTypeID
        '
        Me.lblCatTypeID.BackColor = System.Drawing.Color.Transparent
        Me.lblCatTypeID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCatTypeID.ForeColor = System.Drawing.Color.Navy
        Me.lblCatTypeID.Location = New System.Drawing.Point(848, 24)
        Me.lblCatTypeID.Name = "lblCatTypeID"
        Me.lblCatTypeID.Size = New System.Drawing.Size(96, 16)
        Me.lblCatTypeID.TabIndex = 334
        Me.lblCatTypeID.Text = "0"
        Me.lblCatTypeID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCatTypeID.Visible = False
        '
        'btLUCatType
        '
        Me.btLUCatType.BackColor = System.Drawing.Color.White
        Me.btLUCatType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btLUCatType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLUCatType.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btLUCatType.Location = New System.Drawing.Point(616, 128)
        Me.btLUCatType.Name = "btLUCatType"
        Me.btLUCatType.Size = New System.Drawing.Size(25, 21)
        Me.btLUCatType.TabIndex = 333
        Me.btLUCatType.TabStop = False
        Me.btLUCatType.Text = "..."
        Me.btLUCatType.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btLUCatType.UseVisualStyleBackColor = False
        '
        'txtCatType
        '
        Me.txtCatType.BackColor = System.Drawing.Color.Honeydew
        Me.txtCatType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCatType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCatType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCatType.Location = New System.Drawing.Point(569, 128)
        Me.txtCatType.MaxLength = 40
        Me.txtCatType.Name = "txtCatType"
        Me.txtCatType.ReadOnly = True
        Me.txtCatType.Size = New System.Drawing.Size(48, 21)
        Me.txtCatType.TabIndex = 331
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(569, 112)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 13)
        Me.Label11.TabIndex = 332
        Me.Label11.Text = "Cat Type"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btDefault
        '
        Me.btDefault.BackColor = System.Drawing.Color.White
        Me.btDefault.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btDefault.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDefault.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btDefault.Location = New System.Drawing.Point(488, 504)
        Me.btDefault.Name = "btDefault"
        Me.btDefault.Size = New System.Drawing.Size(64, 31)
        Me.btDefault.TabIndex = 330
        Me.btDefault.TabStop = False
        Me.btDefault.Text = "Default"
        Me.btDefault.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btDefault.UseVisualStyleBackColor = False
        '
        'lblCOLOURID
        '
        Me.lblCOLOURID.BackColor = System.Drawing.Color.Transparent
        Me.lblCOLOURID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCOLOURID.ForeColor = System.Drawing.Color.Navy
        Me.lblCOLOURID.Location = New System.Drawing.Point(592, 456)
        Me.lblCOLOURID.Name = "lblCOLOURID"
        Me.lblCOLOURID.Size = New System.Drawing.Size(96, 16)
        Me.lblCOLOURID.TabIndex = 329
        Me.lblCOLOURID.Text = "0"
        Me.lblCOLOURID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCOLOURID.Visible = False
        '
        'btLUColours
        '
        Me.btLUColours.BackColor = System.Drawing.Color.White
        Me.btLUColours.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btLUColours.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLUColours.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btLUColours.Location = New System.Drawing.Point(623, 480)
        Me.btLUColours.Name = "btLUColours"
        Me.btLUColours.Size = New System.Drawing.Size(25, 21)
        Me.btLUColours.TabIndex = 328
        Me.btLUColours.TabStop = False
        Me.btLUColours.Text = "..."
        Me.btLUColours.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btLUColours.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(368, 464)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(174, 13)
        Me.Label10.TabIndex = 327
        Me.Label10.Text = "Colour"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtColour
        '
        Me.txtColour.BackColor = System.Drawing.Color.MistyRose
        Me.txtColour.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtColour.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtColour.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColour.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtColour.Location = New System.Drawing.Point(368, 480)
        Me.txtColour.MaxLength = 40
        Me.txtColour.Name = "txtColour"
        Me.txtColour.ReadOnly = True
        Me.txtColour.Size = New System.Drawing.Size(256, 21)
        Me.txtColour.TabIndex = 326
        Me.txtColour.TabStop = False
        '
        'btAddColour
        '
        Me.btAddColour.BackColor = System.Drawing.Color.White
        Me.btAddColour.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddColour.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddColour.Image = CType(resources.GetObject("btAddColour.Image"), System.Drawing.Image)
        Me.btAddColour.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAddColour.Location = New System.Drawing.Point(368, 504)
        Me.btAddColour.Name = "btAddColour"
        Me.btAddColour.Size = New System.Drawing.Size(112, 32)
        Me.btAddColour.TabIndex = 325
        Me.btAddColour.TabStop = False
        Me.btAddColour.Text = "Add Colour"
        Me.btAddColour.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAddColour.UseVisualStyleBackColor = False
        '
        'btDeleteColours
        '
        Me.btDeleteColours.BackColor = System.Drawing.Color.White
        Me.btDeleteColours.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btDeleteColours.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDeleteColours.Image = CType(resources.GetObject("btDeleteColours.Image"), System.Drawing.Image)
        Me.btDeleteColours.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btDeleteColours.Location = New System.Drawing.Point(560, 504)
        Me.btDeleteColours.Name = "btDeleteColours"
        Me.btDeleteColours.Size = New System.Drawing.Size(136, 32)
        Me.btDeleteColours.TabIndex = 324
        Me.btDeleteColours.TabStop = False
        Me.btDeleteColours.Text = "Delete Checked"
        Me.btDeleteColours.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btDeleteColours.UseVisualStyleBackColor = False
        '
        'lvRangeColours
        '
        Me.lvRangeColours.BackColor = System.Drawing.Color.MistyRose
        Me.lvRangeColours.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvRangeColours.CheckBoxes = True
        Me.lvRangeColours.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader11, Me.ColumnHeader10})
        Me.lvRangeColours.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvRangeColours.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvRangeColours.FullRowSelect = True
        Me.lvRangeColours.GridLines = True
        Me.lvRangeColours.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvRangeColours.HideSelection = False
        Me.lvRangeColours.Location = New System.Drawing.Point(8, 456)
        Me.lvRangeColours.MultiSelect = False
        Me.lvRangeColours.Name = "lvRangeColours"
        Me.lvRangeColours.Size = New System.Drawing.Size(352, 80)
        Me.lvRangeColours.TabIndex = 323
        Me.lvRangeColours.TabStop = False
        Me.lvRangeColours.UseCompatibleStateImageBehavior = False
        Me.lvRangeColours.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Colour"
        Me.ColumnHeader9.Width = 250
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Default"
        Me.ColumnHeader11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader11.Width = 50
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "ID"
        Me.ColumnHeader10.Width = 0
        '
        'lblRangeColours
        '
        Me.lblRangeColours.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRangeColours.ForeColor = System.Drawing.Color.Navy
        Me.lblRangeColours.Location = New System.Drawing.Point(8, 440)
        Me.lblRangeColours.Name = "lblRangeColours"
        Me.lblRangeColours.Size = New System.Drawing.Size(624, 16)
        Me.lblRangeColours.TabIndex = 322
        Me.lblRangeColours.Text = "Recommended Colours for Range"
        Me.lblRangeColours.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lNoImage
        '
        Me.lNoImage.BackColor = System.Drawing.Color.White
        Me.lNoImage.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lNoImage.ForeColor = System.Drawing.Color.DimGray
        Me.lNoImage.Location = New System.Drawing.Point(720, 411)
        Me.lNoImage.Name = "lNoImage"
        Me.lNoImage.Size = New System.Drawing.Size(136, 32)
        Me.lNoImage.TabIndex = 318
        Me.lNoImage.Text = "No Image Available"
        Me.lNoImage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lNoImage.Visible = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(709, 346)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(94, 13)
        Me.Label9.TabIndex = 321
        Me.Label9.Text = "Range Image"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pbStaffImage
        '
        Me.pbStaffImage.BackColor = System.Drawing.Color.White
        Me.pbStaffImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbStaffImage.InitialImage = Nothing
        Me.pbStaffImage.Location = New System.Drawing.Point(712, 363)
        Me.pbStaffImage.Name = "pbStaffImage"
        Me.pbStaffImage.Size = New System.Drawing.Size(150, 138)
        Me.pbStaffImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbStaffImage.TabIndex = 317
        Me.pbStaffImage.TabStop = False
        '
        'btRemoveImage
        '
        Me.btRemoveImage.BackColor = System.Drawing.Color.White
        Me.btRemoveImage.Enabled = False
        Me.btRemoveImage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRemoveImage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRemoveImage.Image = CType(resources.GetObject("btRemoveImage.Image"), System.Drawing.Image)
        Me.btRemoveImage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRemoveImage.Location = New System.Drawing.Point(712, 544)
        Me.btRemoveImage.Name = "btRemoveImage"
        Me.btRemoveImage.Size = New System.Drawing.Size(152, 32)
        Me.btRemoveImage.TabIndex = 320
        Me.btRemoveImage.TabStop = False
        Me.btRemoveImage.Text = "Remove Image"
        Me.btRemoveImage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRemoveImage.UseVisualStyleBackColor = False
        '
        'btAddImage
        '
        Me.btAddImage.BackColor = System.Drawing.Color.White
        Me.btAddImage.Enabled = False
        Me.btAddImage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddImage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddImage.Image = CType(resources.GetObject("btAddImage.Image"), System.Drawing.Image)
        Me.btAddImage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAddImage.Location = New System.Drawing.Point(712, 504)
        Me.btAddImage.Name = "btAddImage"
        Me.btAddImage.Size = New System.Drawing.Size(152, 32)
        Me.btAddImage.TabIndex = 319
        Me.btAddImage.TabStop = False
        Me.btAddImage.Text = "Add/Change Image..."
        Me.btAddImage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAddImage.UseVisualStyleBackColor = False
        '
        'txtAvailBy
        '
        Me.txtAvailBy.BackColor = System.Drawing.Color.MistyRose
        Me.txtAvailBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAvailBy.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAvailBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAvailBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAvailBy.Location = New System.Drawing.Point(552, 196)
        Me.txtAvailBy.MaxLength = 0
        Me.txtAvailBy.Name = "txtAvailBy"
        Me.txtAvailBy.ReadOnly = True
        Me.txtAvailBy.Size = New System.Drawing.Size(312, 21)
        Me.txtAvailBy.TabIndex = 151
        Me.txtAvailBy.TabStop = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(400, 200)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(152, 13)
        Me.Label8.TabIndex = 150
        Me.Label8.Text = "Available/Unavailable By"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAddBy
        '
        Me.txtAddBy.BackColor = System.Drawing.Color.MistyRose
        Me.txtAddBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddBy.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAddBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAddBy.Location = New System.Drawing.Point(72, 196)
        Me.txtAddBy.MaxLength = 0
        Me.txtAddBy.Name = "txtAddBy"
        Me.txtAddBy.ReadOnly = True
        Me.txtAddBy.Size = New System.Drawing.Size(312, 21)
        Me.txtAddBy.TabIndex = 149
        Me.txtAddBy.TabStop = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(8, 200)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 13)
        Me.Label6.TabIndex = 148
        Me.Label6.Text = "Added By"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txtRepLeadTime)
        Me.Panel1.Controls.Add(Me.cbRepLeadTime)
        Me.Panel1.Controls.Add(Me.cbIgnoreUnPub)
        Me.Panel1.Controls.Add(Me.btnAddCode)
        Me.Panel1.Controls.Add(Me.btnRemoveCode)
        Me.Panel1.Controls.Add(Me.txtAddIgnoreCode)
        Me.Panel1.Controls.Add(Me.lbIgnoreCodes)
        Me.Panel1.Controls.Add(Me.cbIgnoreCodes)
        Me.Panel1.Controls.Add(Me.lblSUPPCOPYID)
        Me.Panel1.Controls.Add(Me.btnLUSuppCopy)
        Me.Panel1.Controls.Add(Me.txtSuppCopy)
        Me.Panel1.Controls.Add(Me.txtAddtoCode)
        Me.Panel1.Controls.Add(Me.cbAddtoCode)
        Me.Panel1.Controls.Add(Me.cbRound)
        Me.Panel1.Controls.Add(Me.rbRight)
        Me.Panel1.Controls.Add(Me.rbLeft)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.txtReplace)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.txtFind)
        Me.Panel1.Controls.Add(Me.pb1)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.cbBoughtIn)
        Me.Panel1.Controls.Add(Me.cbMadeIn)
        Me.Panel1.Controls.Add(Me.btAddRangetoProd)
        Me.Panel1.Controls.Add(Me.NumPercent)
        Me.Panel1.Controls.Add(Me.Label74)
        Me.Panel1.Controls.Add(Me.cbDrop)
        Me.Panel1.Controls.Add(Me.cbLift)
        Me.Panel1.Location = New System.Drawing.Point(8, 224)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(944, 106)
        Me.Panel1.TabIndex = 147
        '
        'txtRepLeadTime
        '
        Me.txtRepLeadTime.BackColor = System.Drawing.Color.Honeydew
        Me.txtRepLeadTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRepLeadTime.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRepLeadTime.Enabled = False
        Me.txtRepLeadTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRepLeadTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtRepLeadTime.Location = New System.Drawing.Point(432, 81)
        Me.txtRepLeadTime.MaxLength = 3
        Me.txtRepLeadTime.Name = "txtRepLeadTime"
        Me.txtRepLeadTime.Size = New System.Drawing.Size(32, 21)
        Me.txtRepLeadTime.TabIndex = 353
        Me.txtRepLeadTime.Text = "0"
        '
        'cbRepLeadTime
        '
        Me.cbRepLeadTime.AutoSize = True
        Me.cbRepLeadTime.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbRepLeadTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRepLeadTime.ForeColor = System.Drawing.Color.Navy
        Me.cbRepLeadTime.Location = New System.Drawing.Point(280, 81)
        Me.cbRepLeadTime.Name = "cbRepLeadTime"
        Me.cbRepLeadTime.Size = New System.Drawing.Size(156, 17)
        Me.cbRepLeadTime.TabIndex = 352
        Me.cbRepLeadTime.Text = "Replace Lead Time with"
        Me.cbRepLeadTime.UseVisualStyleBackColor = True
        '
        'cbIgnoreUnPub
        '
        Me.cbIgnoreUnPub.Checked = True
        Me.cbIgnoreUnPub.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbIgnoreUnPub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbIgnoreUnPub.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbIgnoreUnPub.ForeColor = System.Drawing.Color.Navy
        Me.cbIgnoreUnPub.Location = New System.Drawing.Point(496, 40)
        Me.cbIgnoreUnPub.Name = "cbIgnoreUnPub"
        Me.cbIgnoreUnPub.Size = New System.Drawing.Size(96, 48)
        Me.cbIgnoreUnPub.TabIndex = 351
        Me.cbIgnoreUnPub.Text = "Ignore UnPublished Codes"
        Me.cbIgnoreUnPub.UseVisualStyleBackColor = True
        '
        'btnAddCode
        '
        Me.btnAddCode.BackColor = System.Drawing.Color.White
        Me.btnAddCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddCode.Image = CType(resources.GetObject("btnAddCode.Image"), System.Drawing.Image)
        Me.btnAddCode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddCode.Location = New System.Drawing.Point(824, 40)
        Me.btnAddCode.Name = "btnAddCode"
        Me.btnAddCode.Size = New System.Drawing.Size(33, 21)
        Me.btnAddCode.TabIndex = 350
        Me.btnAddCode.TabStop = False
        Me.btnAddCode.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAddCode.UseVisualStyleBackColor = False
        '
        'btnRemoveCode
        '
        Me.btnRemoveCode.BackColor = System.Drawing.Color.White
        Me.btnRemoveCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveCode.Image = CType(resources.GetObject("btnRemoveCode.Image"), System.Drawing.Image)
        Me.btnRemoveCode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRemoveCode.Location = New System.Drawing.Point(824, 64)
        Me.btnRemoveCode.Name = "btnRemoveCode"
        Me.btnRemoveCode.Size = New System.Drawing.Size(32, 21)
        Me.btnRemoveCode.TabIndex = 349
        Me.btnRemoveCode.TabStop = False
        Me.btnRemoveCode.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnRemoveCode.UseVisualStyleBackColor = False
        '
        'txtAddIgnoreCode
        '
        Me.txtAddIgnoreCode.BackColor = System.Drawing.Color.Honeydew
        Me.txtAddIgnoreCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddIgnoreCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAddIgnoreCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddIgnoreCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAddIgnoreCode.Location = New System.Drawing.Point(856, 40)
        Me.txtAddIgnoreCode.MaxLength = 10
        Me.txtAddIgnoreCode.Name = "txtAddIgnoreCode"
        Me.txtAddIgnoreCode.Size = New System.Drawing.Size(80, 21)
        Me.txtAddIgnoreCode.TabIndex = 348
        '
        'lbIgnoreCodes
        '
        Me.lbIgnoreCodes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbIgnoreCodes.FormattingEnabled = True
        Me.lbIgnoreCodes.Items.AddRange(New Object() {"JH", "MG", "#"})
        Me.lbIgnoreCodes.Location = New System.Drawing.Point(736, 40)
        Me.lbIgnoreCodes.Name = "lbIgnoreCodes"
        Me.lbIgnoreCodes.Size = New System.Drawing.Size(80, 41)
        Me.lbIgnoreCodes.TabIndex = 347
        '
        'cbIgnoreCodes
        '
        Me.cbIgnoreCodes.Checked = True
        Me.cbIgnoreCodes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbIgnoreCodes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbIgnoreCodes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbIgnoreCodes.ForeColor = System.Drawing.Color.Navy
        Me.cbIgnoreCodes.Location = New System.Drawing.Point(608, 48)
        Me.cbIgnoreCodes.Name = "cbIgnoreCodes"
        Me.cbIgnoreCodes.Size = New System.Drawing.Size(128, 32)
        Me.cbIgnoreCodes.TabIndex = 346
        Me.cbIgnoreCodes.Text = "and Ignore Codes that Start With"
        Me.cbIgnoreCodes.UseVisualStyleBackColor = True
        '
        'lblSUPPCOPYID
        '
        Me.lblSUPPCOPYID.BackColor = System.Drawing.Color.Transparent
        Me.lblSUPPCOPYID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSUPPCOPYID.ForeColor = System.Drawing.Color.Navy
        Me.lblSUPPCOPYID.Location = New System.Drawing.Point(832, 0)
        Me.lblSUPPCOPYID.Name = "lblSUPPCOPYID"
        Me.lblSUPPCOPYID.Size = New System.Drawing.Size(101, 16)
        Me.lblSUPPCOPYID.TabIndex = 338
        Me.lblSUPPCOPYID.Text = "0"
        Me.lblSUPPCOPYID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSUPPCOPYID.Visible = False
        '
        'btnLUSuppCopy
        '
        Me.btnLUSuppCopy.BackColor = System.Drawing.Color.White
        Me.btnLUSuppCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUSuppCopy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUSuppCopy.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUSuppCopy.Location = New System.Drawing.Point(912, 16)
        Me.btnLUSuppCopy.Name = "btnLUSuppCopy"
        Me.btnLUSuppCopy.Size = New System.Drawing.Size(25, 21)
        Me.btnLUSuppCopy.TabIndex = 338
        Me.btnLUSuppCopy.TabStop = False
        Me.btnLUSuppCopy.Text = "..."
        Me.btnLUSuppCopy.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnLUSuppCopy.UseVisualStyleBackColor = False
        '
        'txtSuppCopy
        '
        Me.txtSuppCopy.BackColor = System.Drawing.Color.MistyRose
        Me.txtSuppCopy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSuppCopy.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSuppCopy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSuppCopy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSuppCopy.Location = New System.Drawing.Point(736, 16)
        Me.txtSuppCopy.MaxLength = 40
        Me.txtSuppCopy.Name = "txtSuppCopy"
        Me.txtSuppCopy.ReadOnly = True
        Me.txtSuppCopy.Size = New System.Drawing.Size(177, 21)
        Me.txtSuppCopy.TabIndex = 345
        Me.txtSuppCopy.TabStop = False
        '
        'txtAddtoCode
        '
        Me.txtAddtoCode.BackColor = System.Drawing.Color.Honeydew
        Me.txtAddtoCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddtoCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAddtoCode.Enabled = False
        Me.txtAddtoCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddtoCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAddtoCode.Location = New System.Drawing.Point(648, 16)
        Me.txtAddtoCode.MaxLength = 10
        Me.txtAddtoCode.Name = "txtAddtoCode"
        Me.txtAddtoCode.Size = New System.Drawing.Size(80, 21)
        Me.txtAddtoCode.TabIndex = 344
        '
        'cbAddtoCode
        '
        Me.cbAddtoCode.AutoSize = True
        Me.cbAddtoCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAddtoCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAddtoCode.ForeColor = System.Drawing.Color.Navy
        Me.cbAddtoCode.Location = New System.Drawing.Point(640, 0)
        Me.cbAddtoCode.Name = "cbAddtoCode"
        Me.cbAddtoCode.Size = New System.Drawing.Size(91, 17)
        Me.cbAddtoCode.TabIndex = 343
        Me.cbAddtoCode.Text = "Add to Code"
        Me.cbAddtoCode.UseVisualStyleBackColor = True
        '
        'cbRound
        '
        Me.cbRound.AutoSize = True
        Me.cbRound.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbRound.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRound.ForeColor = System.Drawing.Color.Navy
        Me.cbRound.Location = New System.Drawing.Point(280, 64)
        Me.cbRound.Name = "cbRound"
        Me.cbRound.Size = New System.Drawing.Size(83, 17)
        Me.cbRound.TabIndex = 342
        Me.cbRound.Text = "and Round"
        Me.cbRound.UseVisualStyleBackColor = True
        '
        'rbRight
        '
        Me.rbRight.AutoSize = True
        Me.rbRight.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbRight.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRight.ForeColor = System.Drawing.Color.Navy
        Me.rbRight.Location = New System.Drawing.Point(518, 24)
        Me.rbRight.Name = "rbRight"
        Me.rbRight.Size = New System.Drawing.Size(117, 17)
        Me.rbRight.TabIndex = 341
        Me.rbRight.Text = "right of the code"
        Me.rbRight.UseVisualStyleBackColor = True
        '
        'rbLeft
        '
        Me.rbLeft.AutoSize = True
        Me.rbLeft.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbLeft.Checked = True
        Me.rbLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbLeft.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbLeft.ForeColor = System.Drawing.Color.Navy
        Me.rbLeft.Location = New System.Drawing.Point(526, 8)
        Me.rbLeft.Name = "rbLeft"
        Me.rbLeft.Size = New System.Drawing.Size(109, 17)
        Me.rbLeft.TabIndex = 340
        Me.rbLeft.TabStop = True
        Me.rbLeft.Text = "left of the code"
        Me.rbLeft.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(488, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 16)
        Me.Label15.TabIndex = 339
        Me.Label15.Text = "at the"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReplace
        '
        Me.txtReplace.BackColor = System.Drawing.Color.Honeydew
        Me.txtReplace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReplace.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReplace.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplace.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtReplace.Location = New System.Drawing.Point(416, 8)
        Me.txtReplace.MaxLength = 10
        Me.txtReplace.Name = "txtReplace"
        Me.txtReplace.Size = New System.Drawing.Size(72, 21)
        Me.txtReplace.TabIndex = 336
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(736, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 16)
        Me.Label14.TabIndex = 337
        Me.Label14.Text = "for the Supplier"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(320, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(104, 16)
        Me.Label13.TabIndex = 335
        Me.Label13.Text = "in the Code with"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(152, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 16)
        Me.Label12.TabIndex = 335
        Me.Label12.Text = "On Add Replace"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFind
        '
        Me.txtFind.BackColor = System.Drawing.Color.Honeydew
        Me.txtFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFind.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFind.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFind.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFind.Location = New System.Drawing.Point(248, 8)
        Me.txtFind.MaxLength = 10
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(72, 21)
        Me.txtFind.TabIndex = 335
        '
        'pb1
        '
        Me.pb1.Location = New System.Drawing.Point(735, 87)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(208, 16)
        Me.pb1.TabIndex = 149
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(671, 87)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 148
        Me.Label5.Text = "Progress"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbBoughtIn
        '
        Me.cbBoughtIn.AutoSize = True
        Me.cbBoughtIn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbBoughtIn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBoughtIn.ForeColor = System.Drawing.Color.Navy
        Me.cbBoughtIn.Location = New System.Drawing.Point(152, 48)
        Me.cbBoughtIn.Name = "cbBoughtIn"
        Me.cbBoughtIn.Size = New System.Drawing.Size(123, 17)
        Me.cbBoughtIn.TabIndex = 148
        Me.cbBoughtIn.Text = "Include Bought In"
        Me.cbBoughtIn.UseVisualStyleBackColor = True
        '
        'cbMadeIn
        '
        Me.cbMadeIn.AutoSize = True
        Me.cbMadeIn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbMadeIn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMadeIn.ForeColor = System.Drawing.Color.Navy
        Me.cbMadeIn.Location = New System.Drawing.Point(152, 32)
        Me.cbMadeIn.Name = "cbMadeIn"
        Me.cbMadeIn.Size = New System.Drawing.Size(114, 17)
        Me.cbMadeIn.TabIndex = 147
        Me.cbMadeIn.Text = "Include Made In"
        Me.cbMadeIn.UseVisualStyleBackColor = True
        '
        'btAddRangetoProd
        '
        Me.btAddRangetoProd.BackColor = System.Drawing.Color.White
        Me.btAddRangetoProd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddRangetoProd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddRangetoProd.Image = CType(resources.GetObject("btAddRangetoProd.Image"), System.Drawing.Image)
        Me.btAddRangetoProd.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btAddRangetoProd.Location = New System.Drawing.Point(8, 8)
        Me.btAddRangetoProd.Name = "btAddRangetoProd"
        Me.btAddRangetoProd.Size = New System.Drawing.Size(136, 56)
        Me.btAddRangetoProd.TabIndex = 140
        Me.btAddRangetoProd.TabStop = False
        Me.btAddRangetoProd.Text = "Add Selected Range to Products Based On Ticked Range"
        Me.btAddRangetoProd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAddRangetoProd.UseVisualStyleBackColor = False
        '
        'NumPercent
        '
        Me.NumPercent.BackColor = System.Drawing.Color.Honeydew
        Me.NumPercent.DecimalPlaces = 2
        Me.NumPercent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumPercent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.NumPercent.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.NumPercent.Location = New System.Drawing.Point(400, 40)
        Me.NumPercent.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.NumPercent.Name = "NumPercent"
        Me.NumPercent.Size = New System.Drawing.Size(64, 21)
        Me.NumPercent.TabIndex = 143
        Me.NumPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.Navy
        Me.Label74.Location = New System.Drawing.Point(464, 42)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(24, 16)
        Me.Label74.TabIndex = 144
        Me.Label74.Text = "%"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbDrop
        '
        Me.cbDrop.AutoSize = True
        Me.cbDrop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbDrop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDrop.ForeColor = System.Drawing.Color.Navy
        Me.cbDrop.Location = New System.Drawing.Point(280, 48)
        Me.cbDrop.Name = "cbDrop"
        Me.cbDrop.Size = New System.Drawing.Size(121, 17)
        Me.cbDrop.TabIndex = 146
        Me.cbDrop.Text = "Drop List Price By"
        Me.cbDrop.UseVisualStyleBackColor = True
        '
        'cbLift
        '
        Me.cbLift.AutoSize = True
        Me.cbLift.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbLift.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbLift.ForeColor = System.Drawing.Color.Navy
        Me.cbLift.Location = New System.Drawing.Point(280, 32)
        Me.cbLift.Name = "cbLift"
        Me.cbLift.Size = New System.Drawing.Size(112, 17)
        Me.cbLift.TabIndex = 145
        Me.cbLift.Text = "Lift List Price By"
        Me.cbLift.UseVisualStyleBackColor = True
        '
        'cbAvail
        '
        Me.cbAvail.AutoSize = True
        Me.cbAvail.Checked = True
        Me.cbAvail.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbAvail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAvail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAvail.ForeColor = System.Drawing.Color.Navy
        Me.cbAvail.Location = New System.Drawing.Point(648, 128)
        Me.cbAvail.Name = "cbAvail"
        Me.cbAvail.Size = New System.Drawing.Size(75, 17)
        Me.cbAvail.TabIndex = 139
        Me.cbAvail.Text = "Available"
        Me.cbAvail.UseVisualStyleBackColor = True
        '
        'txtRangeSearch
        '
        Me.txtRangeSearch.BackColor = System.Drawing.Color.Honeydew
        Me.txtRangeSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRangeSearch.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRangeSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRangeSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtRangeSearch.Location = New System.Drawing.Point(232, 8)
        Me.txtRangeSearch.MaxLength = 40
        Me.txtRangeSearch.Name = "txtRangeSearch"
        Me.txtRangeSearch.Size = New System.Drawing.Size(328, 21)
        Me.txtRangeSearch.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(136, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 24)
        Me.Label4.TabIndex = 138
        Me.Label4.Text = "Find Range"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btLUSuppliers
        '
        Me.btLUSuppliers.BackColor = System.Drawing.Color.White
        Me.btLUSuppliers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btLUSuppliers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLUSuppliers.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btLUSuppliers.Location = New System.Drawing.Point(623, 386)
        Me.btLUSuppliers.Name = "btLUSuppliers"
        Me.btLUSuppliers.Size = New System.Drawing.Size(25, 21)
        Me.btLUSuppliers.TabIndex = 136
        Me.btLUSuppliers.TabStop = False
        Me.btLUSuppliers.Text = "..."
        Me.btLUSuppliers.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btLUSuppliers.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(368, 370)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(174, 13)
        Me.Label3.TabIndex = 135
        Me.Label3.Text = "Supplier Name"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSupplier
        '
        Me.txtSupplier.BackColor = System.Drawing.Color.MistyRose
        Me.txtSupplier.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSupplier.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSupplier.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupplier.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSupplier.Location = New System.Drawing.Point(368, 386)
        Me.txtSupplier.MaxLength = 40
        Me.txtSupplier.Name = "txtSupplier"
        Me.txtSupplier.ReadOnly = True
        Me.txtSupplier.Size = New System.Drawing.Size(256, 21)
        Me.txtSupplier.TabIndex = 134
        Me.txtSupplier.TabStop = False
        '
        'lblSUPPID
        '
        Me.lblSUPPID.BackColor = System.Drawing.Color.Transparent
        Me.lblSUPPID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSUPPID.ForeColor = System.Drawing.Color.Navy
        Me.lblSUPPID.Location = New System.Drawing.Point(592, 362)
        Me.lblSUPPID.Name = "lblSUPPID"
        Me.lblSUPPID.Size = New System.Drawing.Size(96, 16)
        Me.lblSUPPID.TabIndex = 132
        Me.lblSUPPID.Text = "0"
        Me.lblSUPPID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSUPPID.Visible = False
        '
        'lblPGID
        '
        Me.lblPGID.BackColor = System.Drawing.Color.Transparent
        Me.lblPGID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPGID.ForeColor = System.Drawing.Color.Navy
        Me.lblPGID.Location = New System.Drawing.Point(848, 8)
        Me.lblPGID.Name = "lblPGID"
        Me.lblPGID.Size = New System.Drawing.Size(96, 16)
        Me.lblPGID.TabIndex = 129
        Me.lblPGID.Text = "0"
        Me.lblPGID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPGID.Visible = False
        '
        'btAddRange
        '
        Me.btAddRange.BackColor = System.Drawing.Color.White
        Me.btAddRange.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddRange.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddRange.Image = CType(resources.GetObject("btAddRange.Image"), System.Drawing.Image)
        Me.btAddRange.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAddRange.Location = New System.Drawing.Point(728, 72)
        Me.btAddRange.Name = "btAddRange"
        Me.btAddRange.Size = New System.Drawing.Size(136, 31)
        Me.btAddRange.TabIndex = 128
        Me.btAddRange.TabStop = False
        Me.btAddRange.Text = "Add New Range"
        Me.btAddRange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAddRange.UseVisualStyleBackColor = False
        '
        'btDeleteRanges
        '
        Me.btDeleteRanges.BackColor = System.Drawing.Color.White
        Me.btDeleteRanges.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btDeleteRanges.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDeleteRanges.Image = CType(resources.GetObject("btDeleteRanges.Image"), System.Drawing.Image)
        Me.btDeleteRanges.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btDeleteRanges.Location = New System.Drawing.Point(760, 8)
        Me.btDeleteRanges.Name = "btDeleteRanges"
        Me.btDeleteRanges.Size = New System.Drawing.Size(80, 31)
        Me.btDeleteRanges.TabIndex = 127
        Me.btDeleteRanges.TabStop = False
        Me.btDeleteRanges.Text = "Delete Checked"
        Me.btDeleteRanges.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btDeleteRanges.UseVisualStyleBackColor = False
        Me.btDeleteRanges.Visible = False
        '
        'btLUPriceGroup
        '
        Me.btLUPriceGroup.BackColor = System.Drawing.Color.White
        Me.btLUPriceGroup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btLUPriceGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLUPriceGroup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btLUPriceGroup.Location = New System.Drawing.Point(616, 88)
        Me.btLUPriceGroup.Name = "btLUPriceGroup"
        Me.btLUPriceGroup.Size = New System.Drawing.Size(25, 21)
        Me.btLUPriceGroup.TabIndex = 125
        Me.btLUPriceGroup.TabStop = False
        Me.btLUPriceGroup.Text = "..."
        Me.btLUPriceGroup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btLUPriceGroup.UseVisualStyleBackColor = False
        '
        'btRefreshRanges
        '
        Me.btRefreshRanges.BackColor = System.Drawing.Color.White
        Me.btRefreshRanges.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRefreshRanges.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRefreshRanges.Image = CType(resources.GetObject("btRefreshRanges.Image"), System.Drawing.Image)
        Me.btRefreshRanges.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRefreshRanges.Location = New System.Drawing.Point(568, 160)
        Me.btRefreshRanges.Name = "btRefreshRanges"
        Me.btRefreshRanges.Size = New System.Drawing.Size(112, 32)
        Me.btRefreshRanges.TabIndex = 124
        Me.btRefreshRanges.TabStop = False
        Me.btRefreshRanges.Text = "Refresh List"
        Me.btRefreshRanges.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRefreshRanges.UseVisualStyleBackColor = False
        '
        'txtPG
        '
        Me.txtPG.BackColor = System.Drawing.Color.Honeydew
        Me.txtPG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPG.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPG.Location = New System.Drawing.Point(569, 88)
        Me.txtPG.MaxLength = 40
        Me.txtPG.Name = "txtPG"
        Me.txtPG.ReadOnly = True
        Me.txtPG.Size = New System.Drawing.Size(48, 21)
        Me.txtPG.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(569, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 13)
        Me.Label2.TabIndex = 118
        Me.Label2.Text = "Price Group"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRangeName
        '
        Me.txtRangeName.BackColor = System.Drawing.Color.Honeydew
        Me.txtRangeName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRangeName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRangeName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRangeName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtRangeName.Location = New System.Drawing.Point(568, 48)
        Me.txtRangeName.MaxLength = 40
        Me.txtRangeName.Name = "txtRangeName"
        Me.txtRangeName.Size = New System.Drawing.Size(296, 21)
        Me.txtRangeName.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(568, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(174, 13)
        Me.Label7.TabIndex = 116
        Me.Label7.Text = "Range Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRangeSuppliers
        '
        Me.lblRangeSuppliers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRangeSuppliers.ForeColor = System.Drawing.Color.Navy
        Me.lblRangeSuppliers.Location = New System.Drawing.Point(8, 330)
        Me.lblRangeSuppliers.Name = "lblRangeSuppliers"
        Me.lblRangeSuppliers.Size = New System.Drawing.Size(624, 16)
        Me.lblRangeSuppliers.TabIndex = 103
        Me.lblRangeSuppliers.Text = "Suppliers for Range"
        Me.lblRangeSuppliers.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Navy
        Me.Label37.Location = New System.Drawing.Point(8, 8)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(97, 24)
        Me.Label37.TabIndex = 101
        Me.Label37.Text = "Current Ranges"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lvRanges
        '
        Me.lvRanges.BackColor = System.Drawing.Color.MistyRose
        Me.lvRanges.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvRanges.CheckBoxes = True
        Me.lvRanges.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader8, Me.ColumnHeader12, Me.ColumnHeader13})
        Me.lvRanges.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvRanges.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvRanges.FullRowSelect = True
        Me.lvRanges.GridLines = True
        Me.lvRanges.HideSelection = False
        Me.lvRanges.Location = New System.Drawing.Point(8, 32)
        Me.lvRanges.MultiSelect = False
        Me.lvRanges.Name = "lvRanges"
        Me.lvRanges.Size = New System.Drawing.Size(552, 160)
        Me.lvRanges.TabIndex = 95
        Me.lvRanges.TabStop = False
        Me.lvRanges.UseCompatibleStateImageBehavior = False
        Me.lvRanges.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Range Name"
        Me.ColumnHeader1.Width = 320
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.DisplayIndex = 2
        Me.ColumnHeader2.Text = "PG"
        Me.ColumnHeader2.Width = 40
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.DisplayIndex = 3
        Me.ColumnHeader4.Text = "ID"
        Me.ColumnHeader4.Width = 0
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.DisplayIndex = 4
        Me.ColumnHeader5.Text = "SUPID"
        Me.ColumnHeader5.Width = 0
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.DisplayIndex = 5
        Me.ColumnHeader6.Text = "PGID"
        Me.ColumnHeader6.Width = 0
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.DisplayIndex = 1
        Me.ColumnHeader8.Text = "Available"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader8.Width = 55
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Cat Type"
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "CATTYPEID"
        Me.ColumnHeader13.Width = 0
        '
        'tcRanges
        '
        Me.tcRanges.Controls.Add(Me.tpRangeMaint)
        Me.tcRanges.Controls.Add(Me.tpRangeAssign)
        Me.tcRanges.Controls.Add(Me.TabPage1)
        Me.tcRanges.Controls.Add(Me.tpRangeAlias)
        Me.tcRanges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcRanges.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcRanges.Location = New System.Drawing.Point(0, 26)
        Me.tcRanges.Name = "tcRanges"
        Me.tcRanges.SelectedIndex = 0
        Me.tcRanges.Size = New System.Drawing.Size(968, 614)
        Me.tcRanges.TabIndex = 31
        '
        'tpRangeMaint
        '
        Me.tpRangeMaint.Controls.Add(Me.pMain)
        Me.tpRangeMaint.Location = New System.Drawing.Point(4, 22)
        Me.tpRangeMaint.Name = "tpRangeMaint"
        Me.tpRangeMaint.Padding = New System.Windows.Forms.Padding(3)
        Me.tpRangeMaint.Size = New System.Drawing.Size(960, 588)
        Me.tpRangeMaint.TabIndex = 0
        Me.tpRangeMaint.Text = "Range Maintenance"
        Me.tpRangeMaint.UseVisualStyleBackColor = True
        '
        'tpRangeAssign
        '
        Me.tpRangeAssign.Controls.Add(Me.PanelControl1)
        Me.tpRangeAssign.Location = New System.Drawing.Point(4, 22)
        Me.tpRangeAssign.Name = "tpRangeAssign"
        Me.tpRangeAssign.Padding = New System.Windows.Forms.Padding(3)
        Me.tpRangeAssign.Size = New System.Drawing.Size(960, 588)
        Me.tpRangeAssign.TabIndex = 1
        Me.tpRangeAssign.Text = "Range Customer Availability"
        Me.tpRangeAssign.UseVisualStyleBackColor = True
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.SplitContainerControl2)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(954, 582)
        Me.PanelControl1.TabIndex = 0
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Horizontal = False
        Me.SplitContainerControl2.Location = New System.Drawing.Point(2, 2)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.GroupControl5)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.SplitContainerControl1)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(950, 578)
        Me.SplitContainerControl2.SplitterPosition = 220
        Me.SplitContainerControl2.TabIndex = 29
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.xtcCustOpt)
        Me.GroupControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl5.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(950, 220)
        Me.GroupControl5.TabIndex = 5
        Me.GroupControl5.Text = "Add New Availability by Customer Type/Customer (If no customer/customer type is s" & _
            "etup then they have access to all Ranges)"
        '
        'xtcCustOpt
        '
        Me.xtcCustOpt.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtcCustOpt.AppearancePage.HeaderActive.Options.UseFont = True
        Me.xtcCustOpt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcCustOpt.Location = New System.Drawing.Point(2, 20)
        Me.xtcCustOpt.Name = "xtcCustOpt"
        Me.xtcCustOpt.SelectedTabPage = Me.xtpCustType
        Me.xtcCustOpt.Size = New System.Drawing.Size(946, 198)
        Me.xtcCustOpt.TabIndex = 3
        Me.xtcCustOpt.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpCustType, Me.xtpCusts})
        '
        'xtpCustType
        '
        Me.xtpCustType.Controls.Add(Me.gcCustTypes)
        Me.xtpCustType.Controls.Add(Me.btnAddNewCustType)
        Me.xtpCustType.Name = "xtpCustType"
        Me.xtpCustType.Size = New System.Drawing.Size(937, 167)
        Me.xtpCustType.Text = "By Customer Type"
        '
        'gcCustTypes
        '
        Me.gcCustTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcCustTypes.Location = New System.Drawing.Point(0, 0)
        Me.gcCustTypes.MainView = Me.gvCustTypes
        Me.gcCustTypes.Name = "gcCustTypes"
        Me.gcCustTypes.Size = New System.Drawing.Size(937, 141)
        Me.gcCustTypes.TabIndex = 12
        Me.gcCustTypes.TabStop = False
        Me.gcCustTypes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvCustTypes})
        '
        'gvCustTypes
        '
        Me.gvCustTypes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvCustTypes.GridControl = Me.gcCustTypes
        Me.gvCustTypes.Name = "gvCustTypes"
        Me.gvCustTypes.OptionsBehavior.Editable = False
        Me.gvCustTypes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvCustTypes.OptionsView.ColumnAutoWidth = False
        Me.gvCustTypes.OptionsView.ShowGroupPanel = False
        Me.gvCustTypes.OptionsView.ShowIndicator = False
        '
        'btnAddNewCustType
        '
        Me.btnAddNewCustType.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAddNewCustType.Location = New System.Drawing.Point(0, 141)
        Me.btnAddNewCustType.Name = "btnAddNewCustType"
        Me.btnAddNewCustType.Size = New System.Drawing.Size(937, 26)
        Me.btnAddNewCustType.TabIndex = 48
        Me.btnAddNewCustType.Text = "Add New Customer Type to Availability"
        '
        'xtpCusts
        '
        Me.xtpCusts.Controls.Add(Me.btnAddNewCust)
        Me.xtpCusts.Controls.Add(Me.lblCustID)
        Me.xtpCusts.Controls.Add(Me.txtCustName)
        Me.xtpCusts.Controls.Add(Me.LabelControl8)
        Me.xtpCusts.Name = "xtpCusts"
        Me.xtpCusts.Size = New System.Drawing.Size(937, 167)
        Me.xtpCusts.Text = "By Customer"
        '
        'btnAddNewCust
        '
        Me.btnAddNewCust.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAddNewCust.Location = New System.Drawing.Point(0, 141)
        Me.btnAddNewCust.Name = "btnAddNewCust"
        Me.btnAddNewCust.Size = New System.Drawing.Size(937, 26)
        Me.btnAddNewCust.TabIndex = 47
        Me.btnAddNewCust.Text = "Add New Customer to Availability"
        '
        'lblCustID
        '
        Me.lblCustID.Location = New System.Drawing.Point(246, 25)
        Me.lblCustID.Name = "lblCustID"
        Me.lblCustID.Size = New System.Drawing.Size(6, 13)
        Me.lblCustID.TabIndex = 46
        Me.lblCustID.Text = "0"
        Me.lblCustID.Visible = False
        '
        'txtCustName
        '
        Me.txtCustName.Location = New System.Drawing.Point(3, 22)
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtCustName.Size = New System.Drawing.Size(237, 20)
        Me.txtCustName.TabIndex = 44
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(3, 6)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(229, 13)
        Me.LabelControl8.TabIndex = 45
        Me.LabelControl8.Text = "Customer Search (By Name, Cust No or Acc No)"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GroupControl2)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GroupControl3)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GroupControl1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(950, 352)
        Me.SplitContainerControl1.SplitterPosition = 263
        Me.SplitContainerControl1.TabIndex = 28
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.gcBlocked)
        Me.GroupControl2.Controls.Add(Me.btnDelBlock)
        Me.GroupControl2.Controls.Add(Me.btnRefreshCurrCusts)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(263, 352)
        Me.GroupControl2.TabIndex = 18
        Me.GroupControl2.Text = "Current Customer Type/Customers with Availability"
        '
        'gcBlocked
        '
        Me.gcBlocked.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcBlocked.Location = New System.Drawing.Point(2, 20)
        Me.gcBlocked.MainView = Me.gvBlocked
        Me.gcBlocked.Name = "gcBlocked"
        Me.gcBlocked.Size = New System.Drawing.Size(259, 278)
        Me.gcBlocked.TabIndex = 13
        Me.gcBlocked.TabStop = False
        Me.gcBlocked.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvBlocked})
        '
        'gvBlocked
        '
        Me.gvBlocked.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvBlocked.GridControl = Me.gcBlocked
        Me.gvBlocked.Name = "gvBlocked"
        Me.gvBlocked.OptionsBehavior.Editable = False
        Me.gvBlocked.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvBlocked.OptionsView.ColumnAutoWidth = False
        Me.gvBlocked.OptionsView.ShowGroupPanel = False
        Me.gvBlocked.OptionsView.ShowIndicator = False
        '
        'btnDelBlock
        '
        Me.btnDelBlock.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDelBlock.Location = New System.Drawing.Point(2, 298)
        Me.btnDelBlock.Name = "btnDelBlock"
        Me.btnDelBlock.Size = New System.Drawing.Size(259, 26)
        Me.btnDelBlock.TabIndex = 16
        Me.btnDelBlock.TabStop = False
        Me.btnDelBlock.Text = "Remove Customer Type/Customer"
        '
        'btnRefreshCurrCusts
        '
        Me.btnRefreshCurrCusts.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefreshCurrCusts.Location = New System.Drawing.Point(2, 324)
        Me.btnRefreshCurrCusts.Name = "btnRefreshCurrCusts"
        Me.btnRefreshCurrCusts.Size = New System.Drawing.Size(259, 26)
        Me.btnRefreshCurrCusts.TabIndex = 15
        Me.btnRefreshCurrCusts.TabStop = False
        Me.btnRefreshCurrCusts.Text = "Refresh List"
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.gcCurrent)
        Me.GroupControl3.Controls.Add(Me.PanelControl3)
        Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl3.Location = New System.Drawing.Point(0, 199)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(681, 153)
        Me.GroupControl3.TabIndex = 28
        Me.GroupControl3.Text = "Ranges Available for Selected Customer Type/Customer"
        '
        'gcCurrent
        '
        Me.gcCurrent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcCurrent.Location = New System.Drawing.Point(181, 20)
        Me.gcCurrent.MainView = Me.gvCurrent
        Me.gcCurrent.Name = "gcCurrent"
        Me.gcCurrent.Size = New System.Drawing.Size(498, 131)
        Me.gcCurrent.TabIndex = 8
        Me.gcCurrent.TabStop = False
        Me.gcCurrent.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvCurrent})
        '
        'gvCurrent
        '
        Me.gvCurrent.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvCurrent.GridControl = Me.gcCurrent
        Me.gvCurrent.Name = "gvCurrent"
        Me.gvCurrent.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvCurrent.OptionsSelection.MultiSelect = True
        Me.gvCurrent.OptionsView.ColumnAutoWidth = False
        Me.gvCurrent.OptionsView.ShowGroupPanel = False
        Me.gvCurrent.OptionsView.ShowIndicator = False
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.radGrpRanges)
        Me.PanelControl3.Controls.Add(Me.btnRemoveRange)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl3.Location = New System.Drawing.Point(2, 20)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(179, 131)
        Me.PanelControl3.TabIndex = 18
        '
        'radGrpRanges
        '
        Me.radGrpRanges.Dock = System.Windows.Forms.DockStyle.Top
        Me.radGrpRanges.Location = New System.Drawing.Point(0, 0)
        Me.radGrpRanges.MenuManager = Me.BarManager1
        Me.radGrpRanges.Name = "radGrpRanges"
        Me.radGrpRanges.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.radGrpRanges.Properties.Appearance.Options.UseBackColor = True
        Me.radGrpRanges.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.radGrpRanges.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "View Ranges"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "View Range Catalogues"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Cat 0 Exclusions")})
        Me.radGrpRanges.Size = New System.Drawing.Size(179, 96)
        Me.radGrpRanges.TabIndex = 18
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bbiTickAll, Me.bbiUnTickAll, Me.bbiInvertTicks})
        Me.BarManager1.MaxItemId = 3
        '
        'bbiTickAll
        '
        Me.bbiTickAll.Caption = "Tick All"
        Me.bbiTickAll.Id = 0
        Me.bbiTickAll.Name = "bbiTickAll"
        '
        'bbiUnTickAll
        '
        Me.bbiUnTickAll.Caption = "UnTick All"
        Me.bbiUnTickAll.Id = 1
        Me.bbiUnTickAll.Name = "bbiUnTickAll"
        '
        'bbiInvertTicks
        '
        Me.bbiInvertTicks.Caption = "Invert Ticks"
        Me.bbiInvertTicks.Id = 2
        Me.bbiInvertTicks.Name = "bbiInvertTicks"
        '
        'btnRemoveRange
        '
        Me.btnRemoveRange.Appearance.Options.UseTextOptions = True
        Me.btnRemoveRange.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnRemoveRange.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnRemoveRange.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRemoveRange.ImageIndex = 7
        Me.btnRemoveRange.Location = New System.Drawing.Point(0, 105)
        Me.btnRemoveRange.Name = "btnRemoveRange"
        Me.btnRemoveRange.Size = New System.Drawing.Size(179, 26)
        Me.btnRemoveRange.TabIndex = 17
        Me.btnRemoveRange.TabStop = False
        Me.btnRemoveRange.Text = "Remove Ticked Ranges"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.tabContRanges)
        Me.GroupControl1.Controls.Add(Me.PanelControl2)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(681, 199)
        Me.GroupControl1.TabIndex = 26
        Me.GroupControl1.Text = "Current Ranges"
        '
        'tabContRanges
        '
        Me.tabContRanges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabContRanges.Location = New System.Drawing.Point(182, 20)
        Me.tabContRanges.Name = "tabContRanges"
        Me.tabContRanges.SelectedTabPage = Me.tabPgRanges
        Me.tabContRanges.Size = New System.Drawing.Size(497, 177)
        Me.tabContRanges.TabIndex = 20
        Me.tabContRanges.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabPgRanges, Me.tabPgRangeCat, Me.tabPgCat0})
        '
        'tabPgRanges
        '
        Me.tabPgRanges.Controls.Add(Me.GridRanges)
        Me.tabPgRanges.Name = "tabPgRanges"
        Me.tabPgRanges.Size = New System.Drawing.Size(488, 146)
        Me.tabPgRanges.Text = "Ranges"
        '
        'GridRanges
        '
        Me.GridRanges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridRanges.Location = New System.Drawing.Point(0, 0)
        Me.GridRanges.MainView = Me.GridViewRanges
        Me.GridRanges.Name = "GridRanges"
        Me.GridRanges.Size = New System.Drawing.Size(488, 146)
        Me.GridRanges.TabIndex = 8
        Me.GridRanges.TabStop = False
        Me.GridRanges.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewRanges})
        '
        'GridViewRanges
        '
        Me.GridViewRanges.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewRanges.GridControl = Me.GridRanges
        Me.GridViewRanges.Name = "GridViewRanges"
        Me.GridViewRanges.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewRanges.OptionsSelection.MultiSelect = True
        Me.GridViewRanges.OptionsView.ColumnAutoWidth = False
        Me.GridViewRanges.OptionsView.ShowGroupPanel = False
        Me.GridViewRanges.OptionsView.ShowIndicator = False
        '
        'tabPgRangeCat
        '
        Me.tabPgRangeCat.Controls.Add(Me.GridRangeCat)
        Me.tabPgRangeCat.Name = "tabPgRangeCat"
        Me.tabPgRangeCat.Size = New System.Drawing.Size(488, 146)
        Me.tabPgRangeCat.Text = "Range Catalogues"
        '
        'GridRangeCat
        '
        Me.GridRangeCat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridRangeCat.Location = New System.Drawing.Point(0, 0)
        Me.GridRangeCat.MainView = Me.grdViewRangeCat
        Me.GridRangeCat.Name = "GridRangeCat"
        Me.GridRangeCat.Size = New System.Drawing.Size(488, 146)
        Me.GridRangeCat.TabIndex = 19
        Me.GridRangeCat.TabStop = False
        Me.GridRangeCat.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewRangeCat})
        '
        'grdViewRangeCat
        '
        Me.grdViewRangeCat.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.grdViewRangeCat.GridControl = Me.GridRangeCat
        Me.grdViewRangeCat.Name = "grdViewRangeCat"
        Me.grdViewRangeCat.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.grdViewRangeCat.OptionsSelection.MultiSelect = True
        Me.grdViewRangeCat.OptionsView.ColumnAutoWidth = False
        Me.grdViewRangeCat.OptionsView.ShowGroupPanel = False
        Me.grdViewRangeCat.OptionsView.ShowIndicator = False
        '
        'tabPgCat0
        '
        Me.tabPgCat0.Controls.Add(Me.gridCat0)
        Me.tabPgCat0.Name = "tabPgCat0"
        Me.tabPgCat0.Size = New System.Drawing.Size(488, 146)
        Me.tabPgCat0.Text = "Catalogue 0 Exclusions"
        '
        'gridCat0
        '
        Me.gridCat0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridCat0.Location = New System.Drawing.Point(0, 0)
        Me.gridCat0.MainView = Me.grdViewCat0
        Me.gridCat0.Name = "gridCat0"
        Me.gridCat0.Size = New System.Drawing.Size(488, 146)
        Me.gridCat0.TabIndex = 20
        Me.gridCat0.TabStop = False
        Me.gridCat0.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewCat0})
        '
        'grdViewCat0
        '
        Me.grdViewCat0.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.grdViewCat0.GridControl = Me.gridCat0
        Me.grdViewCat0.Name = "grdViewCat0"
        Me.grdViewCat0.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.grdViewCat0.OptionsSelection.MultiSelect = True
        Me.grdViewCat0.OptionsView.ColumnAutoWidth = False
        Me.grdViewCat0.OptionsView.ShowGroupPanel = False
        Me.grdViewCat0.OptionsView.ShowIndicator = False
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.chOverWrite)
        Me.PanelControl2.Controls.Add(Me.LabelControl5)
        Me.PanelControl2.Controls.Add(Me.LabelControl4)
        Me.PanelControl2.Controls.Add(Me.chSetDates)
        Me.PanelControl2.Controls.Add(Me.dtExpDate)
        Me.PanelControl2.Controls.Add(Me.dtPubDate)
        Me.PanelControl2.Controls.Add(Me.btnAssignRange)
        Me.PanelControl2.Controls.Add(Me.btnRefresh)
        Me.PanelControl2.Controls.Add(Me.chkHideUnAvail)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl2.Location = New System.Drawing.Point(2, 20)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(180, 177)
        Me.PanelControl2.TabIndex = 18
        '
        'chOverWrite
        '
        Me.chOverWrite.Location = New System.Drawing.Point(99, 4)
        Me.chOverWrite.MenuManager = Me.BarManager1
        Me.chOverWrite.Name = "chOverWrite"
        Me.chOverWrite.Properties.Appearance.Options.UseTextOptions = True
        Me.chOverWrite.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chOverWrite.Properties.Caption = "Update Existing Ranges"
        Me.chOverWrite.Size = New System.Drawing.Size(75, 44)
        Me.chOverWrite.TabIndex = 24
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(5, 87)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl5.TabIndex = 23
        Me.LabelControl5.Text = "Expiry Date"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(5, 57)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl4.TabIndex = 22
        Me.LabelControl4.Text = "Publish Date"
        '
        'chSetDates
        '
        Me.chSetDates.Location = New System.Drawing.Point(3, 14)
        Me.chSetDates.MenuManager = Me.BarManager1
        Me.chSetDates.Name = "chSetDates"
        Me.chSetDates.Properties.Caption = "Set Dates"
        Me.chSetDates.Size = New System.Drawing.Size(75, 19)
        Me.chSetDates.TabIndex = 21
        '
        'dtExpDate
        '
        Me.dtExpDate.EditValue = Nothing
        Me.dtExpDate.Enabled = False
        Me.dtExpDate.Location = New System.Drawing.Point(70, 84)
        Me.dtExpDate.MenuManager = Me.BarManager1
        Me.dtExpDate.Name = "dtExpDate"
        Me.dtExpDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtExpDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtExpDate.Size = New System.Drawing.Size(100, 20)
        Me.dtExpDate.TabIndex = 20
        '
        'dtPubDate
        '
        Me.dtPubDate.EditValue = Nothing
        Me.dtPubDate.Enabled = False
        Me.dtPubDate.Location = New System.Drawing.Point(70, 54)
        Me.dtPubDate.MenuManager = Me.BarManager1
        Me.dtPubDate.Name = "dtPubDate"
        Me.dtPubDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtPubDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtPubDate.Size = New System.Drawing.Size(100, 20)
        Me.dtPubDate.TabIndex = 19
        '
        'btnAssignRange
        '
        Me.btnAssignRange.Appearance.Options.UseTextOptions = True
        Me.btnAssignRange.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnAssignRange.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnAssignRange.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAssignRange.ImageIndex = 7
        Me.btnAssignRange.Location = New System.Drawing.Point(0, 106)
        Me.btnAssignRange.Name = "btnAssignRange"
        Me.btnAssignRange.Size = New System.Drawing.Size(180, 26)
        Me.btnAssignRange.TabIndex = 17
        Me.btnAssignRange.TabStop = False
        Me.btnAssignRange.Text = "Add Ticked Ranges to Availability"
        '
        'btnRefresh
        '
        Me.btnRefresh.Appearance.Options.UseTextOptions = True
        Me.btnRefresh.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefresh.ImageIndex = 7
        Me.btnRefresh.Location = New System.Drawing.Point(0, 132)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(180, 26)
        Me.btnRefresh.TabIndex = 16
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh List"
        '
        'chkHideUnAvail
        '
        Me.chkHideUnAvail.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.chkHideUnAvail.EditValue = True
        Me.chkHideUnAvail.Location = New System.Drawing.Point(0, 158)
        Me.chkHideUnAvail.MenuManager = Me.BarManager1
        Me.chkHideUnAvail.Name = "chkHideUnAvail"
        Me.chkHideUnAvail.Properties.Caption = "Hide UnAvailable Ranges"
        Me.chkHideUnAvail.Size = New System.Drawing.Size(180, 19)
        Me.chkHideUnAvail.TabIndex = 18
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.PanelControl4)
        Me.TabPage1.Controls.Add(Me.PanelControl11)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(960, 588)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "Range Stock Type Availability"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'PanelControl4
        '
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Controls.Add(Me.PanelControl10)
        Me.PanelControl4.Controls.Add(Me.PanelControl9)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl4.Location = New System.Drawing.Point(419, 3)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(538, 582)
        Me.PanelControl4.TabIndex = 7
        '
        'PanelControl10
        '
        Me.PanelControl10.Controls.Add(Me.PanelControl7)
        Me.PanelControl10.Controls.Add(Me.PanelControl5)
        Me.PanelControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl10.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl10.Name = "PanelControl10"
        Me.PanelControl10.Size = New System.Drawing.Size(538, 545)
        Me.PanelControl10.TabIndex = 7
        '
        'PanelControl7
        '
        Me.PanelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl7.Controls.Add(Me.GCSub)
        Me.PanelControl7.Controls.Add(Me.PanelControl8)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl7.Location = New System.Drawing.Point(219, 2)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(221, 541)
        Me.PanelControl7.TabIndex = 8
        '
        'GCSub
        '
        Me.GCSub.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GCSub.Location = New System.Drawing.Point(0, 0)
        Me.GCSub.MainView = Me.GVSub
        Me.GCSub.Name = "GCSub"
        Me.GCSub.Size = New System.Drawing.Size(221, 507)
        Me.GCSub.TabIndex = 4
        Me.GCSub.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GVSub})
        '
        'GVSub
        '
        Me.GVSub.GridControl = Me.GCSub
        Me.GVSub.Name = "GVSub"
        Me.GVSub.OptionsBehavior.Editable = False
        Me.GVSub.OptionsCustomization.AllowColumnMoving = False
        Me.GVSub.OptionsCustomization.AllowColumnResizing = False
        Me.GVSub.OptionsCustomization.AllowFilter = False
        Me.GVSub.OptionsCustomization.AllowGroup = False
        Me.GVSub.OptionsMenu.EnableColumnMenu = False
        Me.GVSub.OptionsMenu.EnableFooterMenu = False
        Me.GVSub.OptionsMenu.EnableGroupPanelMenu = False
        Me.GVSub.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GVSub.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.GVSub.OptionsSelection.EnableAppearanceHideSelection = False
        Me.GVSub.OptionsView.ShowGroupPanel = False
        Me.GVSub.OptionsView.ShowIndicator = False
        '
        'PanelControl8
        '
        Me.PanelControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl8.Controls.Add(Me.BTNUnsub)
        Me.PanelControl8.Controls.Add(Me.BTNsub)
        Me.PanelControl8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl8.Location = New System.Drawing.Point(0, 507)
        Me.PanelControl8.Name = "PanelControl8"
        Me.PanelControl8.Size = New System.Drawing.Size(221, 34)
        Me.PanelControl8.TabIndex = 4
        '
        'BTNUnsub
        '
        Me.BTNUnsub.Location = New System.Drawing.Point(117, 6)
        Me.BTNUnsub.Name = "BTNUnsub"
        Me.BTNUnsub.Size = New System.Drawing.Size(82, 22)
        Me.BTNUnsub.TabIndex = 2
        Me.BTNUnsub.Text = "Uncheck all "
        '
        'BTNsub
        '
        Me.BTNsub.Location = New System.Drawing.Point(16, 6)
        Me.BTNsub.Name = "BTNsub"
        Me.BTNsub.Size = New System.Drawing.Size(71, 22)
        Me.BTNsub.TabIndex = 1
        Me.BTNsub.Text = "Check all"
        '
        'PanelControl5
        '
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl5.Controls.Add(Me.GCStock)
        Me.PanelControl5.Controls.Add(Me.PanelControl6)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl5.Location = New System.Drawing.Point(2, 2)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(217, 541)
        Me.PanelControl5.TabIndex = 7
        '
        'GCStock
        '
        Me.GCStock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GCStock.Location = New System.Drawing.Point(0, 0)
        Me.GCStock.MainView = Me.GVStock
        Me.GCStock.Name = "GCStock"
        Me.GCStock.Size = New System.Drawing.Size(217, 507)
        Me.GCStock.TabIndex = 3
        Me.GCStock.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GVStock})
        '
        'GVStock
        '
        Me.GVStock.GridControl = Me.GCStock
        Me.GVStock.Name = "GVStock"
        Me.GVStock.OptionsBehavior.Editable = False
        Me.GVStock.OptionsCustomization.AllowColumnMoving = False
        Me.GVStock.OptionsCustomization.AllowColumnResizing = False
        Me.GVStock.OptionsCustomization.AllowFilter = False
        Me.GVStock.OptionsCustomization.AllowGroup = False
        Me.GVStock.OptionsMenu.EnableColumnMenu = False
        Me.GVStock.OptionsMenu.EnableFooterMenu = False
        Me.GVStock.OptionsMenu.EnableGroupPanelMenu = False
        Me.GVStock.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GVStock.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.GVStock.OptionsSelection.EnableAppearanceHideSelection = False
        Me.GVStock.OptionsSelection.UseIndicatorForSelection = False
        Me.GVStock.OptionsView.ShowGroupPanel = False
        Me.GVStock.OptionsView.ShowIndicator = False
        '
        'PanelControl6
        '
        Me.PanelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl6.Controls.Add(Me.BTNunstock)
        Me.PanelControl6.Controls.Add(Me.btnstock)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl6.Location = New System.Drawing.Point(0, 507)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(217, 34)
        Me.PanelControl6.TabIndex = 4
        '
        'BTNunstock
        '
        Me.BTNunstock.Location = New System.Drawing.Point(113, 6)
        Me.BTNunstock.Name = "BTNunstock"
        Me.BTNunstock.Size = New System.Drawing.Size(83, 22)
        Me.BTNunstock.TabIndex = 2
        Me.BTNunstock.Text = "Uncheck all "
        '
        'btnstock
        '
        Me.btnstock.Location = New System.Drawing.Point(13, 6)
        Me.btnstock.Name = "btnstock"
        Me.btnstock.Size = New System.Drawing.Size(79, 22)
        Me.btnstock.TabIndex = 0
        Me.btnstock.Text = "Check all "
        '
        'PanelControl9
        '
        Me.PanelControl9.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl9.Controls.Add(Me.BTNCancel)
        Me.PanelControl9.Controls.Add(Me.BTNSaveChanges)
        Me.PanelControl9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl9.Location = New System.Drawing.Point(0, 545)
        Me.PanelControl9.Name = "PanelControl9"
        Me.PanelControl9.Size = New System.Drawing.Size(538, 37)
        Me.PanelControl9.TabIndex = 9
        '
        'BTNCancel
        '
        Me.BTNCancel.Location = New System.Drawing.Point(253, 2)
        Me.BTNCancel.Name = "BTNCancel"
        Me.BTNCancel.Size = New System.Drawing.Size(127, 33)
        Me.BTNCancel.TabIndex = 6
        Me.BTNCancel.Text = "Discard Changes"
        '
        'BTNSaveChanges
        '
        Me.BTNSaveChanges.Location = New System.Drawing.Point(53, 2)
        Me.BTNSaveChanges.Name = "BTNSaveChanges"
        Me.BTNSaveChanges.Size = New System.Drawing.Size(127, 33)
        Me.BTNSaveChanges.TabIndex = 5
        Me.BTNSaveChanges.Text = "Save Changes"
        '
        'PanelControl11
        '
        Me.PanelControl11.Controls.Add(Me.GCRanges)
        Me.PanelControl11.Controls.Add(Me.PanelControl12)
        Me.PanelControl11.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl11.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl11.Name = "PanelControl11"
        Me.PanelControl11.Size = New System.Drawing.Size(416, 582)
        Me.PanelControl11.TabIndex = 8
        '
        'GCRanges
        '
        Me.GCRanges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GCRanges.Location = New System.Drawing.Point(2, 2)
        Me.GCRanges.MainView = Me.GVRanges
        Me.GCRanges.Name = "GCRanges"
        Me.GCRanges.Size = New System.Drawing.Size(412, 507)
        Me.GCRanges.TabIndex = 0
        Me.GCRanges.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GVRanges})
        '
        'GVRanges
        '
        Me.GVRanges.GridControl = Me.GCRanges
        Me.GVRanges.Name = "GVRanges"
        Me.GVRanges.OptionsCustomization.AllowColumnMoving = False
        Me.GVRanges.OptionsCustomization.AllowColumnResizing = False
        Me.GVRanges.OptionsCustomization.AllowFilter = False
        Me.GVRanges.OptionsCustomization.AllowGroup = False
        Me.GVRanges.OptionsMenu.EnableColumnMenu = False
        Me.GVRanges.OptionsMenu.EnableFooterMenu = False
        Me.GVRanges.OptionsMenu.EnableGroupPanelMenu = False
        Me.GVRanges.OptionsView.RowAutoHeight = True
        Me.GVRanges.OptionsView.ShowGroupPanel = False
        Me.GVRanges.OptionsView.ShowIndicator = False
        '
        'PanelControl12
        '
        Me.PanelControl12.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl12.Controls.Add(Me.GroupControl4)
        Me.PanelControl12.Controls.Add(Me.BTNUnrange)
        Me.PanelControl12.Controls.Add(Me.btnranges)
        Me.PanelControl12.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl12.Location = New System.Drawing.Point(2, 509)
        Me.PanelControl12.Name = "PanelControl12"
        Me.PanelControl12.Size = New System.Drawing.Size(412, 71)
        Me.PanelControl12.TabIndex = 5
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.LabelControl2)
        Me.GroupControl4.Controls.Add(Me.LabelControl1)
        Me.GroupControl4.Location = New System.Drawing.Point(36, 5)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(114, 63)
        Me.GroupControl4.TabIndex = 4
        Me.GroupControl4.Text = "Key"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.LightSeaGreen
        Me.LabelControl2.Appearance.Options.UseBackColor = True
        Me.LabelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl2.Location = New System.Drawing.Point(7, 24)
        Me.LabelControl2.MinimumSize = New System.Drawing.Size(100, 15)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(100, 15)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "Active Ranges"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.LightGreen
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl1.Location = New System.Drawing.Point(7, 41)
        Me.LabelControl1.MinimumSize = New System.Drawing.Size(100, 15)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(100, 15)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "Ticked Rows"
        '
        'BTNUnrange
        '
        Me.BTNUnrange.Location = New System.Drawing.Point(202, 39)
        Me.BTNUnrange.Name = "BTNUnrange"
        Me.BTNUnrange.Size = New System.Drawing.Size(142, 22)
        Me.BTNUnrange.TabIndex = 1
        Me.BTNUnrange.Text = "Uncheck all "
        '
        'btnranges
        '
        Me.btnranges.Location = New System.Drawing.Point(202, 11)
        Me.btnranges.Name = "btnranges"
        Me.btnranges.Size = New System.Drawing.Size(142, 22)
        Me.btnranges.TabIndex = 0
        Me.btnranges.Text = "Check all "
        '
        'tpRangeAlias
        '
        Me.tpRangeAlias.Controls.Add(Me.LabelControl3)
        Me.tpRangeAlias.Location = New System.Drawing.Point(4, 22)
        Me.tpRangeAlias.Name = "tpRangeAlias"
        Me.tpRangeAlias.Size = New System.Drawing.Size(960, 588)
        Me.tpRangeAlias.TabIndex = 3
        Me.tpRangeAlias.Text = "Range Aliases"
        Me.tpRangeAlias.UseVisualStyleBackColor = True
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(23, 13)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(114, 13)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "this uses frmRangeAlias"
        Me.LabelControl3.Visible = False
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bbiTickAll), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiUnTickAll), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiInvertTicks)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'frmRanges
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(968, 640)
        Me.Controls.Add(Me.tcRanges)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmRanges"
        Me.Text = "frmRanges"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pMain.PerformLayout()
        Me.pSuppChanges.ResumeLayout(False)
        CType(Me.pbStaffImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.NumPercent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcRanges.ResumeLayout(False)
        Me.tpRangeMaint.ResumeLayout(False)
        Me.tpRangeAssign.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.xtcCustOpt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcCustOpt.ResumeLayout(False)
        Me.xtpCustType.ResumeLayout(False)
        CType(Me.gcCustTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvCustTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpCusts.ResumeLayout(False)
        Me.xtpCusts.PerformLayout()
        CType(Me.txtCustName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.gcBlocked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvBlocked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.gcCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.radGrpRanges.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.tabContRanges, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabContRanges.ResumeLayout(False)
        Me.tabPgRanges.ResumeLayout(False)
        CType(Me.GridRanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewRanges, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPgRangeCat.ResumeLayout(False)
        CType(Me.GridRangeCat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewRangeCat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPgCat0.ResumeLayout(False)
        CType(Me.gridCat0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewCat0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.chOverWrite.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chSetDates.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtExpDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtExpDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtPubDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtPubDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHideUnAvail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl10.ResumeLayout(False)
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        CType(Me.GCSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GVSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl8.ResumeLayout(False)
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        CType(Me.GCStock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GVStock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl9.ResumeLayout(False)
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl11.ResumeLayout(False)
        CType(Me.GCRanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GVRanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl12.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        Me.tpRangeAlias.ResumeLayout(False)
        Me.tpRangeAlias.PerformLayout()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
