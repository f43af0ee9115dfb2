Partial Class frmFactOrders2SF
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFactOrders2SF))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.tcFactOrders = New System.Windows.Forms.TabControl
        Me.cmsTabs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseAllTabsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tpOrderNo = New System.Windows.Forms.TabPage
        Me.pItems = New System.Windows.Forms.Panel
        Me.lblBatch = New System.Windows.Forms.Label
        Me.pMissingParts = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblMissingParts = New System.Windows.Forms.Label
        Me.btnCancelMissing = New System.Windows.Forms.Button
        Me.btnSendMissing = New System.Windows.Forms.Button
        Me.lviewMissingParts = New System.Windows.Forms.ListView
        Me.mpCODE = New System.Windows.Forms.ColumnHeader
        Me.mpDESC = New System.Windows.Forms.ColumnHeader
        Me.mpSYSID = New System.Windows.Forms.ColumnHeader
        Me.mpSTOCKID = New System.Windows.Forms.ColumnHeader
        Me.mpCOLORID = New System.Windows.Forms.ColumnHeader
        Me.mpQTY = New System.Windows.Forms.ColumnHeader
        Me.mpORDERID = New System.Windows.Forms.ColumnHeader
        Me.cmsMissingParts = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TickAllPartsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnTickAllPartsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Barcode3 = New IDAutomation.Windows.Forms.LinearBarCode.Barcode
        Me.lblFont = New System.Windows.Forms.Label
        Me.Barcode2 = New IDAutomation.Windows.Forms.LinearBarCode.Barcode
        Me.lviewItems = New System.Windows.Forms.ListView
        Me.Qty = New System.Windows.Forms.ColumnHeader
        Me.StockID = New System.Windows.Forms.ColumnHeader
        Me.Code = New System.Windows.Forms.ColumnHeader
        Me.Description = New System.Windows.Forms.ColumnHeader
        Me.X = New System.Windows.Forms.ColumnHeader
        Me.Y = New System.Windows.Forms.ColumnHeader
        Me.Z = New System.Windows.Forms.ColumnHeader
        Me.Handing = New System.Windows.Forms.ColumnHeader
        Me.iHandle = New System.Windows.Forms.ColumnHeader
        Me.Carcass = New System.Windows.Forms.ColumnHeader
        Me.Range = New System.Windows.Forms.ColumnHeader
        Me.DecorHand = New System.Windows.Forms.ColumnHeader
        Me.DecorCode = New System.Windows.Forms.ColumnHeader
        Me.Tagged = New System.Windows.Forms.ColumnHeader
        Me.SYSID = New System.Windows.Forms.ColumnHeader
        Me.DetProg = New System.Windows.Forms.ColumnHeader
        Me.TypeCode = New System.Windows.Forms.ColumnHeader
        Me.MadeIn = New System.Windows.Forms.ColumnHeader
        Me.BomItem = New System.Windows.Forms.ColumnHeader
        Me.cmsItems = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewBoms = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ChangeItemToPickedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChangeItemStatusToAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChangeItemStatusToPackedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsAwaitDel = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsDesp = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.cmsAllPicked = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsAllAssembly = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsAllPacked = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsAllAwaitDel = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsAllDesp = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsAllDelNotSigned = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.cmsItemPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsAllItemsPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.tsPrintAllWtops = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.cmsSendMissingParts = New System.Windows.Forms.ToolStripMenuItem
        Me.RemoveItemAndDemandToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SplitQuantityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.txtItemNotes = New System.Windows.Forms.TextBox
        Me.lbBatch = New System.Windows.Forms.Label
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.pOrderNo = New System.Windows.Forms.Panel
        Me.btnDispPhantom = New System.Windows.Forms.Button
        Me.ilBig = New System.Windows.Forms.ImageList(Me.components)
        Me.btnExplode = New System.Windows.Forms.Button
        Me.lblDef = New System.Windows.Forms.Label
        Me.chkHoldRef = New System.Windows.Forms.CheckBox
        Me.gbSplit = New System.Windows.Forms.GroupBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.btSplit = New System.Windows.Forms.Button
        Me.tbAct = New System.Windows.Forms.TextBox
        Me.tbNew2 = New System.Windows.Forms.TextBox
        Me.tbNew1 = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblfont2 = New System.Windows.Forms.Label
        Me.btnPrintFactOrd = New System.Windows.Forms.Button
        Me.chkLblonPack = New System.Windows.Forms.CheckBox
        Me.lblDelSYSID = New System.Windows.Forms.Label
        Me.txtDelName = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.lblUnitsLeft = New System.Windows.Forms.Label
        Me.lblTotUnits = New System.Windows.Forms.Label
        Me.txtCustName = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtOrdProgress = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtOrdStatus = New System.Windows.Forms.TextBox
        Me.txtCustRef = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtOrdDate = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.txtActWkNo = New System.Windows.Forms.TextBox
        Me.txtActDelDate = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtShowroomNo = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.tpExplode = New System.Windows.Forms.TabPage
        Me.btnPrintExploded = New System.Windows.Forms.Button
        Me.pOther = New System.Windows.Forms.Panel
        Me.lvOther = New System.Windows.Forms.ListView
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader
        Me.cmsTickItems = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsTickAll = New System.Windows.Forms.ToolStripMenuItem
        Me.tsUnTickAll = New System.Windows.Forms.ToolStripMenuItem
        Me.lblOther = New System.Windows.Forms.Label
        Me.pHandles = New System.Windows.Forms.Panel
        Me.lvHandles = New System.Windows.Forms.ListView
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader
        Me.lblHandles = New System.Windows.Forms.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pFactOrders = New System.Windows.Forms.Panel
        Me.pList = New System.Windows.Forms.Panel
        Me.lviewFactOrders = New System.Windows.Forms.ListView
        Me.OrderNo = New System.Windows.Forms.ColumnHeader
        Me.Colour = New System.Windows.Forms.ColumnHeader
        Me.Units = New System.Windows.Forms.ColumnHeader
        Me.TagUnits = New System.Windows.Forms.ColumnHeader
        Me.ActDelDate = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.cmsOrders = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.printAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.cancelmenu = New System.Windows.Forms.ToolStripMenuItem
        Me.lblOrderCount = New System.Windows.Forms.Label
        Me.Splitter5 = New System.Windows.Forms.Splitter
        Me.pOpts = New System.Windows.Forms.Panel
        Me.cbWorktops = New System.Windows.Forms.CheckBox
        Me.pColourKey = New System.Windows.Forms.Panel
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.btnPrintAppl = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboxMainType = New System.Windows.Forms.ComboBox
        Me.btnColourKey = New System.Windows.Forms.Button
        Me.txtFindOrder = New System.Windows.Forms.TextBox
        Me.txtSO = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.cboxOrdType = New System.Windows.Forms.ComboBox
        Me.btnPrintOneBarCode = New System.Windows.Forms.Button
        Me.btnPrintBarCodes = New System.Windows.Forms.Button
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.btnRefreshList = New System.Windows.Forms.Button
        Me.ilSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.tRefreshItems = New System.Windows.Forms.Timer(Me.components)
        Me.tRefreshDates = New System.Windows.Forms.Timer(Me.components)
        Me.txtCustTypeNotes = New DevExpress.XtraEditors.MemoEdit
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.tcFactOrders.SuspendLayout()
        Me.cmsTabs.SuspendLayout()
        Me.tpOrderNo.SuspendLayout()
        Me.pItems.SuspendLayout()
        Me.pMissingParts.SuspendLayout()
        Me.cmsMissingParts.SuspendLayout()
        Me.cmsItems.SuspendLayout()
        Me.pOrderNo.SuspendLayout()
        Me.gbSplit.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tpExplode.SuspendLayout()
        Me.pOther.SuspendLayout()
        Me.cmsTickItems.SuspendLayout()
        Me.pHandles.SuspendLayout()
        Me.pFactOrders.SuspendLayout()
        Me.pList.SuspendLayout()
        Me.cmsOrders.SuspendLayout()
        Me.pOpts.SuspendLayout()
        Me.pColourKey.SuspendLayout()
        CType(Me.txtCustTypeNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(928, 20)
        Me.pTop.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(926, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Factory Orders Shop Floor"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(928, 4)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.tcFactOrders)
        Me.pMain.Controls.Add(Me.Splitter1)
        Me.pMain.Controls.Add(Me.pFactOrders)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 24)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(928, 568)
        Me.pMain.TabIndex = 30
        '
        'tcFactOrders
        '
        Me.tcFactOrders.ContextMenuStrip = Me.cmsTabs
        Me.tcFactOrders.Controls.Add(Me.tpOrderNo)
        Me.tcFactOrders.Controls.Add(Me.tpExplode)
        Me.tcFactOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcFactOrders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcFactOrders.Location = New System.Drawing.Point(260, 0)
        Me.tcFactOrders.Name = "tcFactOrders"
        Me.tcFactOrders.SelectedIndex = 0
        Me.tcFactOrders.Size = New System.Drawing.Size(666, 566)
        Me.tcFactOrders.TabIndex = 1
        '
        'cmsTabs
        '
        Me.cmsTabs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.CloseAllTabsToolStripMenuItem})
        Me.cmsTabs.Name = "cmsOrders"
        Me.cmsTabs.Size = New System.Drawing.Size(163, 48)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(162, 22)
        Me.ToolStripMenuItem2.Text = "Close Active Tab"
        '
        'CloseAllTabsToolStripMenuItem
        '
        Me.CloseAllTabsToolStripMenuItem.Name = "CloseAllTabsToolStripMenuItem"
        Me.CloseAllTabsToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.CloseAllTabsToolStripMenuItem.Text = "Close All Tabs"
        '
        'tpOrderNo
        '
        Me.tpOrderNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.tpOrderNo.Controls.Add(Me.pItems)
        Me.tpOrderNo.Controls.Add(Me.Splitter2)
        Me.tpOrderNo.Controls.Add(Me.pOrderNo)
        Me.tpOrderNo.Location = New System.Drawing.Point(4, 22)
        Me.tpOrderNo.Name = "tpOrderNo"
        Me.tpOrderNo.Size = New System.Drawing.Size(658, 540)
        Me.tpOrderNo.TabIndex = 0
        Me.tpOrderNo.Text = "Order No."
        Me.tpOrderNo.UseVisualStyleBackColor = True
        '
        'pItems
        '
        Me.pItems.Controls.Add(Me.lblBatch)
        Me.pItems.Controls.Add(Me.Barcode3)
        Me.pItems.Controls.Add(Me.lblFont)
        Me.pItems.Controls.Add(Me.Barcode2)
        Me.pItems.Controls.Add(Me.lviewItems)
        Me.pItems.Controls.Add(Me.txtCustTypeNotes)
        Me.pItems.Controls.Add(Me.pMissingParts)
        Me.pItems.Controls.Add(Me.txtItemNotes)
        Me.pItems.Controls.Add(Me.lbBatch)
        Me.pItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pItems.Location = New System.Drawing.Point(0, 202)
        Me.pItems.Name = "pItems"
        Me.pItems.Size = New System.Drawing.Size(658, 338)
        Me.pItems.TabIndex = 1
        Me.pItems.Visible = False
        '
        'lblBatch
        '
        Me.lblBatch.AutoSize = True
        Me.lblBatch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBatch.Location = New System.Drawing.Point(452, 99)
        Me.lblBatch.Name = "lblBatch"
        Me.lblBatch.Size = New System.Drawing.Size(43, 14)
        Me.lblBatch.TabIndex = 453
        Me.lblBatch.Text = "         "
        Me.lblBatch.Visible = False
        '
        'pMissingParts
        '
        Me.pMissingParts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMissingParts.Controls.Add(Me.Label11)
        Me.pMissingParts.Controls.Add(Me.lblMissingParts)
        Me.pMissingParts.Controls.Add(Me.btnCancelMissing)
        Me.pMissingParts.Controls.Add(Me.btnSendMissing)
        Me.pMissingParts.Controls.Add(Me.lviewMissingParts)
        Me.pMissingParts.Location = New System.Drawing.Point(48, 88)
        Me.pMissingParts.Name = "pMissingParts"
        Me.pMissingParts.Size = New System.Drawing.Size(344, 200)
        Me.pMissingParts.TabIndex = 451
        Me.pMissingParts.Visible = False
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(0, 152)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(344, 16)
        Me.Label11.TabIndex = 329
        Me.Label11.Text = "Tick Missing/Damaged Parts To Send"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMissingParts
        '
        Me.lblMissingParts.BackColor = System.Drawing.SystemColors.Control
        Me.lblMissingParts.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblMissingParts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMissingParts.ForeColor = System.Drawing.Color.Navy
        Me.lblMissingParts.Location = New System.Drawing.Point(0, 0)
        Me.lblMissingParts.Name = "lblMissingParts"
        Me.lblMissingParts.Size = New System.Drawing.Size(342, 16)
        Me.lblMissingParts.TabIndex = 328
        Me.lblMissingParts.Text = "BOMs For a"
        Me.lblMissingParts.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancelMissing
        '
        Me.btnCancelMissing.BackColor = System.Drawing.Color.White
        Me.btnCancelMissing.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelMissing.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelMissing.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelMissing.ImageKey = "(none)"
        Me.btnCancelMissing.Location = New System.Drawing.Point(192, 168)
        Me.btnCancelMissing.Name = "btnCancelMissing"
        Me.btnCancelMissing.Size = New System.Drawing.Size(72, 24)
        Me.btnCancelMissing.TabIndex = 327
        Me.btnCancelMissing.TabStop = False
        Me.btnCancelMissing.Text = "Cancel"
        Me.btnCancelMissing.UseVisualStyleBackColor = False
        '
        'btnSendMissing
        '
        Me.btnSendMissing.BackColor = System.Drawing.Color.White
        Me.btnSendMissing.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSendMissing.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendMissing.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSendMissing.ImageKey = "(none)"
        Me.btnSendMissing.Location = New System.Drawing.Point(80, 168)
        Me.btnSendMissing.Name = "btnSendMissing"
        Me.btnSendMissing.Size = New System.Drawing.Size(72, 24)
        Me.btnSendMissing.TabIndex = 326
        Me.btnSendMissing.TabStop = False
        Me.btnSendMissing.Text = "Send"
        Me.btnSendMissing.UseVisualStyleBackColor = False
        '
        'lviewMissingParts
        '
        Me.lviewMissingParts.BackColor = System.Drawing.Color.MistyRose
        Me.lviewMissingParts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewMissingParts.CheckBoxes = True
        Me.lviewMissingParts.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.mpCODE, Me.mpDESC, Me.mpSYSID, Me.mpSTOCKID, Me.mpCOLORID, Me.mpQTY, Me.mpORDERID})
        Me.lviewMissingParts.ContextMenuStrip = Me.cmsMissingParts
        Me.lviewMissingParts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewMissingParts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewMissingParts.GridLines = True
        Me.lviewMissingParts.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewMissingParts.HideSelection = False
        Me.lviewMissingParts.Location = New System.Drawing.Point(0, 16)
        Me.lviewMissingParts.MultiSelect = False
        Me.lviewMissingParts.Name = "lviewMissingParts"
        Me.lviewMissingParts.Size = New System.Drawing.Size(344, 136)
        Me.lviewMissingParts.TabIndex = 145
        Me.lviewMissingParts.TabStop = False
        Me.lviewMissingParts.UseCompatibleStateImageBehavior = False
        Me.lviewMissingParts.View = System.Windows.Forms.View.Details
        '
        'mpCODE
        '
        Me.mpCODE.Text = "Code"
        Me.mpCODE.Width = 100
        '
        'mpDESC
        '
        Me.mpDESC.Text = "Description"
        Me.mpDESC.Width = 180
        '
        'mpSYSID
        '
        Me.mpSYSID.Text = "SYSID"
        Me.mpSYSID.Width = 0
        '
        'mpSTOCKID
        '
        Me.mpSTOCKID.Text = "STOCKID"
        Me.mpSTOCKID.Width = 0
        '
        'mpCOLORID
        '
        Me.mpCOLORID.Text = "COLORID"
        Me.mpCOLORID.Width = 0
        '
        'mpQTY
        '
        Me.mpQTY.Text = "Qty"
        Me.mpQTY.Width = 40
        '
        'mpORDERID
        '
        Me.mpORDERID.Text = "ORDERID"
        Me.mpORDERID.Width = 0
        '
        'cmsMissingParts
        '
        Me.cmsMissingParts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TickAllPartsToolStripMenuItem, Me.UnTickAllPartsToolStripMenuItem})
        Me.cmsMissingParts.Name = "cmsMissingParts"
        Me.cmsMissingParts.Size = New System.Drawing.Size(161, 48)
        '
        'TickAllPartsToolStripMenuItem
        '
        Me.TickAllPartsToolStripMenuItem.Name = "TickAllPartsToolStripMenuItem"
        Me.TickAllPartsToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.TickAllPartsToolStripMenuItem.Text = "Tick All Parts"
        '
        'UnTickAllPartsToolStripMenuItem
        '
        Me.UnTickAllPartsToolStripMenuItem.Name = "UnTickAllPartsToolStripMenuItem"
        Me.UnTickAllPartsToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.UnTickAllPartsToolStripMenuItem.Text = "Un Tick All Parts"
        '
        'Barcode3
        '
        Me.Barcode3.ApplyTilde = True
        Me.Barcode3.BackColor = System.Drawing.Color.White
        Me.Barcode3.BarHeightCM = "0.500"
        Me.Barcode3.CaptionAbove = ""
        Me.Barcode3.CaptionBelow = ""
        Me.Barcode3.CaptionBottomAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode3.CaptionBottomColor = System.Drawing.Color.Black
        Me.Barcode3.CaptionBottomSpace = "0.10"
        Me.Barcode3.CaptionFontAbove = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode3.CaptionFontBelow = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode3.CaptionTopAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode3.CaptionTopColor = System.Drawing.Color.Black
        Me.Barcode3.CaptionTopSpace = "0.10"
        Me.Barcode3.CheckCharacter = True
        Me.Barcode3.CheckCharacterInText = False
        Me.Barcode3.CODABARStartChar = "A"
        Me.Barcode3.CODABARStopChar = "B"
        Me.Barcode3.Code128Set = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Code128CharacterSets.CharSetB
        Me.Barcode3.DataToEncode = "1234567890"
        Me.Barcode3.DoPaint = True
        Me.Barcode3.FitControlToBarcode = True
        Me.Barcode3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Barcode3.ForeColor = System.Drawing.Color.Black
        Me.Barcode3.LeftMarginCM = "0.100"
        Me.Barcode3.Location = New System.Drawing.Point(560, 80)
        Me.Barcode3.Name = "Barcode3"
        Me.Barcode3.NarrowToWideRatio = "1.1"
        Me.Barcode3.PostnetHeightShort = "0.1270"
        Me.Barcode3.PostnetHeightTall = "0.3226"
        Me.Barcode3.PostnetSpacing = "0.066"
        Me.Barcode3.Resolution = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Resolutions.R200
        Me.Barcode3.ResolutionCustomDPI = "200.00"
        Me.Barcode3.ResolutionPrinterToUse = ""
        Me.Barcode3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Barcode3.RotationAngle = IDAutomation.Windows.Forms.LinearBarCode.Barcode.RotationAngles.RotateNoneClockwise
        Me.Barcode3.ShowText = False
        Me.Barcode3.ShowTextLocation = IDAutomation.Windows.Forms.LinearBarCode.Barcode.HRTextPositions.Bottom
        Me.Barcode3.Size = New System.Drawing.Size(97, 32)
        Me.Barcode3.SuppSeparationCM = "0.350"
        Me.Barcode3.SymbologyID = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Symbologies.CodeUPCA
        Me.Barcode3.TabIndex = 450
        Me.Barcode3.TextFontColor = System.Drawing.Color.Black
        Me.Barcode3.TextMarginCM = "0.100"
        Me.Barcode3.TopMarginCM = "0.200"
        Me.Barcode3.UPCESystem = "1"
        Me.Barcode3.Visible = False
        Me.Barcode3.XDimensionCM = "0.0010"
        Me.Barcode3.XDimensionMILS = "0.4000"
        '
        'lblFont
        '
        Me.lblFont.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFont.ForeColor = System.Drawing.Color.Navy
        Me.lblFont.Location = New System.Drawing.Point(392, 88)
        Me.lblFont.Name = "lblFont"
        Me.lblFont.Size = New System.Drawing.Size(56, 24)
        Me.lblFont.TabIndex = 165
        Me.lblFont.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblFont.Visible = False
        '
        'Barcode2
        '
        Me.Barcode2.ApplyTilde = True
        Me.Barcode2.BackColor = System.Drawing.Color.White
        Me.Barcode2.BarHeightCM = "0.500"
        Me.Barcode2.CaptionAbove = ""
        Me.Barcode2.CaptionBelow = ""
        Me.Barcode2.CaptionBottomAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode2.CaptionBottomColor = System.Drawing.Color.Black
        Me.Barcode2.CaptionBottomSpace = "0.10"
        Me.Barcode2.CaptionFontAbove = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode2.CaptionFontBelow = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode2.CaptionTopAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode2.CaptionTopColor = System.Drawing.Color.Black
        Me.Barcode2.CaptionTopSpace = "0.10"
        Me.Barcode2.CheckCharacter = True
        Me.Barcode2.CheckCharacterInText = False
        Me.Barcode2.CODABARStartChar = "A"
        Me.Barcode2.CODABARStopChar = "B"
        Me.Barcode2.Code128Set = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Code128CharacterSets.CharSetB
        Me.Barcode2.DataToEncode = "1234567890"
        Me.Barcode2.DoPaint = True
        Me.Barcode2.FitControlToBarcode = True
        Me.Barcode2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Barcode2.ForeColor = System.Drawing.Color.Black
        Me.Barcode2.LeftMarginCM = "0.100"
        Me.Barcode2.Location = New System.Drawing.Point(560, 120)
        Me.Barcode2.Name = "Barcode2"
        Me.Barcode2.NarrowToWideRatio = "1.1"
        Me.Barcode2.PostnetHeightShort = "0.1270"
        Me.Barcode2.PostnetHeightTall = "0.3226"
        Me.Barcode2.PostnetSpacing = "0.066"
        Me.Barcode2.Resolution = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Resolutions.R200
        Me.Barcode2.ResolutionCustomDPI = "200.00"
        Me.Barcode2.ResolutionPrinterToUse = ""
        Me.Barcode2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Barcode2.RotationAngle = IDAutomation.Windows.Forms.LinearBarCode.Barcode.RotationAngles.RotateNoneClockwise
        Me.Barcode2.ShowText = False
        Me.Barcode2.ShowTextLocation = IDAutomation.Windows.Forms.LinearBarCode.Barcode.HRTextPositions.Bottom
        Me.Barcode2.Size = New System.Drawing.Size(97, 32)
        Me.Barcode2.SuppSeparationCM = "0.350"
        Me.Barcode2.SymbologyID = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Symbologies.CodeUPCA
        Me.Barcode2.TabIndex = 449
        Me.Barcode2.TextFontColor = System.Drawing.Color.Black
        Me.Barcode2.TextMarginCM = "0.100"
        Me.Barcode2.TopMarginCM = "0.200"
        Me.Barcode2.UPCESystem = "1"
        Me.Barcode2.Visible = False
        Me.Barcode2.XDimensionCM = "0.0010"
        Me.Barcode2.XDimensionMILS = "0.4000"
        '
        'lviewItems
        '
        Me.lviewItems.AutoArrange = False
        Me.lviewItems.BackColor = System.Drawing.Color.MistyRose
        Me.lviewItems.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lviewItems.CheckBoxes = True
        Me.lviewItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Qty, Me.StockID, Me.Code, Me.Description, Me.X, Me.Y, Me.Z, Me.Handing, Me.iHandle, Me.Carcass, Me.Range, Me.DecorHand, Me.DecorCode, Me.Tagged, Me.SYSID, Me.DetProg, Me.TypeCode, Me.MadeIn, Me.BomItem})
        Me.lviewItems.ContextMenuStrip = Me.cmsItems
        Me.lviewItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewItems.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewItems.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewItems.FullRowSelect = True
        Me.lviewItems.GridLines = True
        Me.lviewItems.HideSelection = False
        Me.lviewItems.Location = New System.Drawing.Point(0, 48)
        Me.lviewItems.MultiSelect = False
        Me.lviewItems.Name = "lviewItems"
        Me.lviewItems.Size = New System.Drawing.Size(658, 240)
        Me.lviewItems.TabIndex = 145
        Me.lviewItems.TabStop = False
        Me.lviewItems.UseCompatibleStateImageBehavior = False
        Me.lviewItems.View = System.Windows.Forms.View.Details
        '
        'Qty
        '
        Me.Qty.Text = "DM/Qty"
        Me.Qty.Width = 65
        '
        'StockID
        '
        Me.StockID.Text = "StockID"
        Me.StockID.Width = 0
        '
        'Code
        '
        Me.Code.DisplayIndex = 3
        Me.Code.Text = "Code"
        Me.Code.Width = 100
        '
        'Description
        '
        Me.Description.DisplayIndex = 4
        Me.Description.Text = "Description"
        Me.Description.Width = 120
        '
        'X
        '
        Me.X.DisplayIndex = 5
        Me.X.Text = "X (W)"
        Me.X.Width = 55
        '
        'Y
        '
        Me.Y.DisplayIndex = 6
        Me.Y.Text = "Y (L)"
        Me.Y.Width = 55
        '
        'Z
        '
        Me.Z.DisplayIndex = 7
        Me.Z.Text = "Z (D)"
        Me.Z.Width = 55
        '
        'Handing
        '
        Me.Handing.DisplayIndex = 8
        Me.Handing.Text = "Hand"
        Me.Handing.Width = 45
        '
        'iHandle
        '
        Me.iHandle.DisplayIndex = 9
        Me.iHandle.Text = "Handle"
        '
        'Carcass
        '
        Me.Carcass.DisplayIndex = 10
        Me.Carcass.Text = "Carcass"
        Me.Carcass.Width = 100
        '
        'Range
        '
        Me.Range.DisplayIndex = 11
        Me.Range.Text = "Range"
        Me.Range.Width = 100
        '
        'DecorHand
        '
        Me.DecorHand.DisplayIndex = 12
        Me.DecorHand.Text = "DecHand"
        Me.DecorHand.Width = 70
        '
        'DecorCode
        '
        Me.DecorCode.DisplayIndex = 13
        Me.DecorCode.Text = "DecCode"
        Me.DecorCode.Width = 70
        '
        'Tagged
        '
        Me.Tagged.DisplayIndex = 14
        Me.Tagged.Text = "Tagged"
        Me.Tagged.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Tagged.Width = 0
        '
        'SYSID
        '
        Me.SYSID.DisplayIndex = 15
        Me.SYSID.Text = "SYSID"
        Me.SYSID.Width = 0
        '
        'DetProg
        '
        Me.DetProg.DisplayIndex = 16
        Me.DetProg.Text = "DETPROG"
        Me.DetProg.Width = 0
        '
        'TypeCode
        '
        Me.TypeCode.DisplayIndex = 17
        Me.TypeCode.Text = "TypeCode"
        Me.TypeCode.Width = 0
        '
        'MadeIn
        '
        Me.MadeIn.DisplayIndex = 18
        Me.MadeIn.Text = "MadeIn"
        Me.MadeIn.Width = 0
        '
        'BomItem
        '
        Me.BomItem.DisplayIndex = 2
        Me.BomItem.Text = "BOM"
        Me.BomItem.Width = 40
        '
        'cmsItems
        '
        Me.cmsItems.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewBoms, Me.ToolStripMenuItem1, Me.ChangeItemToPickedToolStripMenuItem, Me.ChangeItemStatusToAsToolStripMenuItem, Me.ChangeItemStatusToPackedToolStripMenuItem, Me.ToolStripMenuItem5, Me.cmsAwaitDel, Me.cmsDesp, Me.ToolStripMenuItem4, Me.cmsAllPicked, Me.cmsAllAssembly, Me.cmsAllPacked, Me.cmsAllAwaitDel, Me.cmsAllDesp, Me.cmsAllDelNotSigned, Me.ToolStripSeparator1, Me.cmsItemPrint, Me.cmsAllItemsPrint, Me.tsPrintAllWtops, Me.ToolStripMenuItem3, Me.cmsSendMissingParts, Me.RemoveItemAndDemandToolStripMenuItem, Me.SplitQuantityToolStripMenuItem})
        Me.cmsItems.Name = "cmsOrders"
        Me.cmsItems.Size = New System.Drawing.Size(334, 446)
        '
        'ViewBoms
        '
        Me.ViewBoms.Name = "ViewBoms"
        Me.ViewBoms.Size = New System.Drawing.Size(333, 22)
        Me.ViewBoms.Tag = "1"
        Me.ViewBoms.Text = "View Boms For a "
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(330, 6)
        Me.ToolStripMenuItem1.Tag = "1"
        '
        'ChangeItemToPickedToolStripMenuItem
        '
        Me.ChangeItemToPickedToolStripMenuItem.Name = "ChangeItemToPickedToolStripMenuItem"
        Me.ChangeItemToPickedToolStripMenuItem.Size = New System.Drawing.Size(333, 22)
        Me.ChangeItemToPickedToolStripMenuItem.Tag = ""
        Me.ChangeItemToPickedToolStripMenuItem.Text = "Change Item Status to 'Picked'"
        '
        'ChangeItemStatusToAsToolStripMenuItem
        '
        Me.ChangeItemStatusToAsToolStripMenuItem.Name = "ChangeItemStatusToAsToolStripMenuItem"
        Me.ChangeItemStatusToAsToolStripMenuItem.Size = New System.Drawing.Size(333, 22)
        Me.ChangeItemStatusToAsToolStripMenuItem.Text = "Change Item Status to 'Assembly'"
        '
        'ChangeItemStatusToPackedToolStripMenuItem
        '
        Me.ChangeItemStatusToPackedToolStripMenuItem.Name = "ChangeItemStatusToPackedToolStripMenuItem"
        Me.ChangeItemStatusToPackedToolStripMenuItem.Size = New System.Drawing.Size(333, 22)
        Me.ChangeItemStatusToPackedToolStripMenuItem.Text = "Change Item Status to 'Packed'"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(333, 22)
        Me.ToolStripMenuItem5.Text = "Change Item Status to 'Missing/Damaged'"
        '
        'cmsAwaitDel
        '
        Me.cmsAwaitDel.Name = "cmsAwaitDel"
        Me.cmsAwaitDel.Size = New System.Drawing.Size(333, 22)
        Me.cmsAwaitDel.Text = "Change Item Status to 'Awaiting Delivery'"
        '
        'cmsDesp
        '
        Me.cmsDesp.Name = "cmsDesp"
        Me.cmsDesp.Size = New System.Drawing.Size(333, 22)
        Me.cmsDesp.Text = "Change Item Status to 'Despatched'"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(330, 6)
        Me.ToolStripMenuItem4.Tag = "1"
        '
        'cmsAllPicked
        '
        Me.cmsAllPicked.Name = "cmsAllPicked"
        Me.cmsAllPicked.Size = New System.Drawing.Size(333, 22)
        Me.cmsAllPicked.Tag = ""
        Me.cmsAllPicked.Text = "Change All Items to Status 'Picked'"
        '
        'cmsAllAssembly
        '
        Me.cmsAllAssembly.Name = "cmsAllAssembly"
        Me.cmsAllAssembly.Size = New System.Drawing.Size(333, 22)
        Me.cmsAllAssembly.Text = "Change All Items to Status 'Assembly'"
        '
        'cmsAllPacked
        '
        Me.cmsAllPacked.Name = "cmsAllPacked"
        Me.cmsAllPacked.Size = New System.Drawing.Size(333, 22)
        Me.cmsAllPacked.Text = "Change All Items to Status 'Packed'"
        '
        'cmsAllAwaitDel
        '
        Me.cmsAllAwaitDel.Name = "cmsAllAwaitDel"
        Me.cmsAllAwaitDel.Size = New System.Drawing.Size(333, 22)
        Me.cmsAllAwaitDel.Text = "Change All Items to Status 'Awaiting Delivery'"
        '
        'cmsAllDesp
        '
        Me.cmsAllDesp.Name = "cmsAllDesp"
        Me.cmsAllDesp.Size = New System.Drawing.Size(333, 22)
        Me.cmsAllDesp.Text = "Change All Items to Status 'Despatched'"
        '
        'cmsAllDelNotSigned
        '
        Me.cmsAllDelNotSigned.Name = "cmsAllDelNotSigned"
        Me.cmsAllDelNotSigned.Size = New System.Drawing.Size(333, 22)
        Me.cmsAllDelNotSigned.Text = "Change All Items to Status 'Delivered Not Signed'"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(330, 6)
        Me.ToolStripSeparator1.Tag = "1"
        '
        'cmsItemPrint
        '
        Me.cmsItemPrint.Name = "cmsItemPrint"
        Me.cmsItemPrint.Size = New System.Drawing.Size(333, 22)
        Me.cmsItemPrint.Tag = "1"
        Me.cmsItemPrint.Text = "Print Label For a"
        '
        'cmsAllItemsPrint
        '
        Me.cmsAllItemsPrint.Name = "cmsAllItemsPrint"
        Me.cmsAllItemsPrint.Size = New System.Drawing.Size(333, 22)
        Me.cmsAllItemsPrint.Tag = "1"
        Me.cmsAllItemsPrint.Text = "Print Labels For All Items"
        '
        'tsPrintAllWtops
        '
        Me.tsPrintAllWtops.Name = "tsPrintAllWtops"
        Me.tsPrintAllWtops.Size = New System.Drawing.Size(333, 22)
        Me.tsPrintAllWtops.Tag = "1"
        Me.tsPrintAllWtops.Text = "Print Labels For All Worktops"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(330, 6)
        Me.ToolStripMenuItem3.Tag = "1"
        '
        'cmsSendMissingParts
        '
        Me.cmsSendMissingParts.Name = "cmsSendMissingParts"
        Me.cmsSendMissingParts.Size = New System.Drawing.Size(333, 22)
        Me.cmsSendMissingParts.Text = "Send Missing/Damaged Parts For a"
        '
        'RemoveItemAndDemandToolStripMenuItem
        '
        Me.RemoveItemAndDemandToolStripMenuItem.Name = "RemoveItemAndDemandToolStripMenuItem"
        Me.RemoveItemAndDemandToolStripMenuItem.Size = New System.Drawing.Size(333, 22)
        Me.RemoveItemAndDemandToolStripMenuItem.Text = "Remove Item and Demand"
        '
        'SplitQuantityToolStripMenuItem
        '
        Me.SplitQuantityToolStripMenuItem.Name = "SplitQuantityToolStripMenuItem"
        Me.SplitQuantityToolStripMenuItem.Size = New System.Drawing.Size(333, 22)
        Me.SplitQuantityToolStripMenuItem.Text = "Split Quantity"
        '
        'txtItemNotes
        '
        Me.txtItemNotes.BackColor = System.Drawing.Color.MistyRose
        Me.txtItemNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemNotes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtItemNotes.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtItemNotes.Location = New System.Drawing.Point(0, 288)
        Me.txtItemNotes.MaxLength = 10
        Me.txtItemNotes.Multiline = True
        Me.txtItemNotes.Name = "txtItemNotes"
        Me.txtItemNotes.ReadOnly = True
        Me.txtItemNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtItemNotes.Size = New System.Drawing.Size(658, 32)
        Me.txtItemNotes.TabIndex = 148
        '
        'lbBatch
        '
        Me.lbBatch.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lbBatch.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbBatch.ForeColor = System.Drawing.Color.Navy
        Me.lbBatch.Location = New System.Drawing.Point(0, 320)
        Me.lbBatch.Name = "lbBatch"
        Me.lbBatch.Size = New System.Drawing.Size(658, 18)
        Me.lbBatch.TabIndex = 452
        Me.lbBatch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbBatch.UseCompatibleTextRendering = True
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(0, 198)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(658, 4)
        Me.Splitter2.TabIndex = 2
        Me.Splitter2.TabStop = False
        '
        'pOrderNo
        '
        Me.pOrderNo.BackColor = System.Drawing.Color.Transparent
        Me.pOrderNo.Controls.Add(Me.btnDispPhantom)
        Me.pOrderNo.Controls.Add(Me.btnExplode)
        Me.pOrderNo.Controls.Add(Me.lblDef)
        Me.pOrderNo.Controls.Add(Me.chkHoldRef)
        Me.pOrderNo.Controls.Add(Me.gbSplit)
        Me.pOrderNo.Controls.Add(Me.GroupBox1)
        Me.pOrderNo.Controls.Add(Me.lblfont2)
        Me.pOrderNo.Controls.Add(Me.btnPrintFactOrd)
        Me.pOrderNo.Controls.Add(Me.chkLblonPack)
        Me.pOrderNo.Controls.Add(Me.lblDelSYSID)
        Me.pOrderNo.Controls.Add(Me.txtDelName)
        Me.pOrderNo.Controls.Add(Me.Label15)
        Me.pOrderNo.Controls.Add(Me.lblUnitsLeft)
        Me.pOrderNo.Controls.Add(Me.lblTotUnits)
        Me.pOrderNo.Controls.Add(Me.txtCustName)
        Me.pOrderNo.Controls.Add(Me.Label7)
        Me.pOrderNo.Controls.Add(Me.txtOrdProgress)
        Me.pOrderNo.Controls.Add(Me.Label16)
        Me.pOrderNo.Controls.Add(Me.txtOrdStatus)
        Me.pOrderNo.Controls.Add(Me.txtCustRef)
        Me.pOrderNo.Controls.Add(Me.Label17)
        Me.pOrderNo.Controls.Add(Me.txtOrdDate)
        Me.pOrderNo.Controls.Add(Me.Label14)
        Me.pOrderNo.Controls.Add(Me.txtNotes)
        Me.pOrderNo.Controls.Add(Me.txtActWkNo)
        Me.pOrderNo.Controls.Add(Me.txtActDelDate)
        Me.pOrderNo.Controls.Add(Me.Label10)
        Me.pOrderNo.Controls.Add(Me.txtShowroomNo)
        Me.pOrderNo.Controls.Add(Me.Label5)
        Me.pOrderNo.Controls.Add(Me.Label19)
        Me.pOrderNo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pOrderNo.Location = New System.Drawing.Point(0, 0)
        Me.pOrderNo.Name = "pOrderNo"
        Me.pOrderNo.Size = New System.Drawing.Size(658, 198)
        Me.pOrderNo.TabIndex = 0
        Me.pOrderNo.Visible = False
        '
        'btnDispPhantom
        '
        Me.btnDispPhantom.BackColor = System.Drawing.Color.White
        Me.btnDispPhantom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDispPhantom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDispPhantom.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDispPhantom.ImageList = Me.ilBig
        Me.btnDispPhantom.Location = New System.Drawing.Point(160, 148)
        Me.btnDispPhantom.Name = "btnDispPhantom"
        Me.btnDispPhantom.Size = New System.Drawing.Size(112, 36)
        Me.btnDispPhantom.TabIndex = 262
        Me.btnDispPhantom.TabStop = False
        Me.btnDispPhantom.Text = "Deliver Phantom Items"
        Me.btnDispPhantom.UseVisualStyleBackColor = False
        '
        'ilBig
        '
        Me.ilBig.ImageStream = CType(resources.GetObject("ilBig.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilBig.TransparentColor = System.Drawing.Color.Transparent
        Me.ilBig.Images.SetKeyName(0, "Refresh.bmp")
        Me.ilBig.Images.SetKeyName(1, "barcode.ico")
        Me.ilBig.Images.SetKeyName(2, "103-27.ico")
        Me.ilBig.Images.SetKeyName(3, "SystemSpoolerControl_32.ico")
        Me.ilBig.Images.SetKeyName(4, "420-4.ico")
        '
        'btnExplode
        '
        Me.btnExplode.BackColor = System.Drawing.Color.White
        Me.btnExplode.Enabled = False
        Me.btnExplode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExplode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExplode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExplode.ImageList = Me.ilBig
        Me.btnExplode.Location = New System.Drawing.Point(8, 148)
        Me.btnExplode.Name = "btnExplode"
        Me.btnExplode.Size = New System.Drawing.Size(144, 36)
        Me.btnExplode.TabIndex = 261
        Me.btnExplode.TabStop = False
        Me.btnExplode.Text = "Explode Items for Picking"
        Me.btnExplode.UseMnemonic = False
        Me.btnExplode.UseVisualStyleBackColor = False
        '
        'lblDef
        '
        Me.lblDef.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDef.ForeColor = System.Drawing.Color.Black
        Me.lblDef.Location = New System.Drawing.Point(8, 182)
        Me.lblDef.Name = "lblDef"
        Me.lblDef.Size = New System.Drawing.Size(264, 16)
        Me.lblDef.TabIndex = 266
        Me.lblDef.Text = "This is a Deferred for Storage Order"
        Me.lblDef.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkHoldRef
        '
        Me.chkHoldRef.AutoSize = True
        Me.chkHoldRef.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkHoldRef.ForeColor = System.Drawing.Color.Red
        Me.chkHoldRef.Location = New System.Drawing.Point(280, 168)
        Me.chkHoldRef.Name = "chkHoldRef"
        Me.chkHoldRef.Size = New System.Drawing.Size(96, 17)
        Me.chkHoldRef.TabIndex = 265
        Me.chkHoldRef.Text = "Hold Refresh"
        Me.chkHoldRef.UseVisualStyleBackColor = True
        '
        'gbSplit
        '
        Me.gbSplit.Controls.Add(Me.Button2)
        Me.gbSplit.Controls.Add(Me.btSplit)
        Me.gbSplit.Controls.Add(Me.tbAct)
        Me.gbSplit.Controls.Add(Me.tbNew2)
        Me.gbSplit.Controls.Add(Me.tbNew1)
        Me.gbSplit.Controls.Add(Me.Label34)
        Me.gbSplit.Controls.Add(Me.Label33)
        Me.gbSplit.Controls.Add(Me.Label32)
        Me.gbSplit.ForeColor = System.Drawing.Color.Navy
        Me.gbSplit.Location = New System.Drawing.Point(376, 82)
        Me.gbSplit.Name = "gbSplit"
        Me.gbSplit.Size = New System.Drawing.Size(272, 114)
        Me.gbSplit.TabIndex = 264
        Me.gbSplit.TabStop = False
        Me.gbSplit.Visible = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(129, 62)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(112, 36)
        Me.Button2.TabIndex = 263
        Me.Button2.TabStop = False
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'btSplit
        '
        Me.btSplit.BackColor = System.Drawing.Color.White
        Me.btSplit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSplit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSplit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btSplit.ImageList = Me.ilBig
        Me.btSplit.Location = New System.Drawing.Point(11, 62)
        Me.btSplit.Name = "btSplit"
        Me.btSplit.Size = New System.Drawing.Size(112, 36)
        Me.btSplit.TabIndex = 263
        Me.btSplit.TabStop = False
        Me.btSplit.Text = "Split Quantity"
        Me.btSplit.UseVisualStyleBackColor = False
        '
        'tbAct
        '
        Me.tbAct.BackColor = System.Drawing.Color.MistyRose
        Me.tbAct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbAct.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAct.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbAct.Location = New System.Drawing.Point(179, 12)
        Me.tbAct.MaxLength = 10
        Me.tbAct.Name = "tbAct"
        Me.tbAct.ReadOnly = True
        Me.tbAct.Size = New System.Drawing.Size(69, 21)
        Me.tbAct.TabIndex = 135
        Me.tbAct.Visible = False
        '
        'tbNew2
        '
        Me.tbNew2.BackColor = System.Drawing.Color.MistyRose
        Me.tbNew2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbNew2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbNew2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbNew2.Location = New System.Drawing.Point(172, 36)
        Me.tbNew2.MaxLength = 10
        Me.tbNew2.Name = "tbNew2"
        Me.tbNew2.ReadOnly = True
        Me.tbNew2.Size = New System.Drawing.Size(69, 21)
        Me.tbNew2.TabIndex = 135
        '
        'tbNew1
        '
        Me.tbNew1.BackColor = System.Drawing.Color.Honeydew
        Me.tbNew1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbNew1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbNew1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbNew1.Location = New System.Drawing.Point(54, 36)
        Me.tbNew1.MaxLength = 10
        Me.tbNew1.Name = "tbNew1"
        Me.tbNew1.Size = New System.Drawing.Size(69, 21)
        Me.tbNew1.TabIndex = 135
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(129, 41)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(40, 13)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "Line 2"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(11, 41)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(40, 13)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "Line 1"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(11, 17)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(93, 14)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Split Quantity"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox1.Location = New System.Drawing.Point(384, 82)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(264, 114)
        Me.GroupBox1.TabIndex = 186
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Key to Items"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(16, 96)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(136, 14)
        Me.Label36.TabIndex = 191
        Me.Label36.Text = "Delivered Not Signed"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.YellowGreen
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(160, 68)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(96, 14)
        Me.Label35.TabIndex = 190
        Me.Label35.Text = "In Bay"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.DarkGray
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(16, 82)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(136, 14)
        Me.Label31.TabIndex = 189
        Me.Label31.Text = "Missing/Damaged"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(160, 96)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(96, 14)
        Me.Label28.TabIndex = 188
        Me.Label28.Text = "Despatched"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.LightBlue
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(160, 82)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(96, 14)
        Me.Label27.TabIndex = 187
        Me.Label27.Text = "Awaiting Del"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label9.Location = New System.Drawing.Point(8, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(152, 16)
        Me.Label9.TabIndex = 186
        Me.Label9.Text = "Blue Text=Bought In"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(8, 14)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(152, 16)
        Me.Label20.TabIndex = 185
        Me.Label20.Text = "Black Text=Tagged"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Black
        Me.CheckBox1.Location = New System.Drawing.Point(31, 46)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox1.TabIndex = 184
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.MistyRose
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(160, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 14)
        Me.Label6.TabIndex = 179
        Me.Label6.Text = "No Status"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(8, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(144, 32)
        Me.Label8.TabIndex = 183
        Me.Label8.Text = "DM     =Drawers Made/" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              Doors Drilled"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Red
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(160, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 14)
        Me.Label12.TabIndex = 175
        Me.Label12.Text = "Picked"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Orange
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(160, 38)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 14)
        Me.Label13.TabIndex = 176
        Me.Label13.Text = "Assembly"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.LimeGreen
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(160, 54)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(96, 14)
        Me.Label18.TabIndex = 177
        Me.Label18.Text = "Packed"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblfont2
        '
        Me.lblfont2.AutoSize = True
        Me.lblfont2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblfont2.Location = New System.Drawing.Point(0, 0)
        Me.lblfont2.Name = "lblfont2"
        Me.lblfont2.Size = New System.Drawing.Size(48, 14)
        Me.lblfont2.TabIndex = 264
        Me.lblfont2.Text = "lblfont2"
        Me.lblfont2.Visible = False
        '
        'btnPrintFactOrd
        '
        Me.btnPrintFactOrd.BackColor = System.Drawing.Color.White
        Me.btnPrintFactOrd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintFactOrd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintFactOrd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintFactOrd.ImageIndex = 4
        Me.btnPrintFactOrd.ImageList = Me.ilBig
        Me.btnPrintFactOrd.Location = New System.Drawing.Point(528, 32)
        Me.btnPrintFactOrd.Name = "btnPrintFactOrd"
        Me.btnPrintFactOrd.Size = New System.Drawing.Size(120, 32)
        Me.btnPrintFactOrd.TabIndex = 259
        Me.btnPrintFactOrd.TabStop = False
        Me.btnPrintFactOrd.Text = "Print Factory Order"
        Me.btnPrintFactOrd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrintFactOrd.UseVisualStyleBackColor = False
        '
        'chkLblonPack
        '
        Me.chkLblonPack.AutoSize = True
        Me.chkLblonPack.Checked = True
        Me.chkLblonPack.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLblonPack.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkLblonPack.ForeColor = System.Drawing.Color.Navy
        Me.chkLblonPack.Location = New System.Drawing.Point(504, 64)
        Me.chkLblonPack.Name = "chkLblonPack"
        Me.chkLblonPack.Size = New System.Drawing.Size(151, 17)
        Me.chkLblonPack.TabIndex = 263
        Me.chkLblonPack.Text = "Print Labels on Packed"
        Me.chkLblonPack.UseVisualStyleBackColor = True
        '
        'lblDelSYSID
        '
        Me.lblDelSYSID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDelSYSID.ForeColor = System.Drawing.Color.Navy
        Me.lblDelSYSID.Location = New System.Drawing.Point(560, 28)
        Me.lblDelSYSID.Name = "lblDelSYSID"
        Me.lblDelSYSID.Size = New System.Drawing.Size(88, 16)
        Me.lblDelSYSID.TabIndex = 260
        Me.lblDelSYSID.Text = "0"
        Me.lblDelSYSID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDelSYSID.Visible = False
        '
        'txtDelName
        '
        Me.txtDelName.BackColor = System.Drawing.Color.MistyRose
        Me.txtDelName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDelName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDelName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDelName.Location = New System.Drawing.Point(272, 34)
        Me.txtDelName.MaxLength = 10
        Me.txtDelName.Multiline = True
        Me.txtDelName.Name = "txtDelName"
        Me.txtDelName.ReadOnly = True
        Me.txtDelName.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDelName.Size = New System.Drawing.Size(184, 40)
        Me.txtDelName.TabIndex = 182
        Me.txtDelName.Visible = False
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(8, 56)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(56, 32)
        Me.Label15.TabIndex = 166
        Me.Label15.Text = "Order Status"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUnitsLeft
        '
        Me.lblUnitsLeft.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitsLeft.ForeColor = System.Drawing.Color.Navy
        Me.lblUnitsLeft.Location = New System.Drawing.Point(280, 128)
        Me.lblUnitsLeft.Name = "lblUnitsLeft"
        Me.lblUnitsLeft.Size = New System.Drawing.Size(104, 32)
        Me.lblUnitsLeft.TabIndex = 188
        Me.lblUnitsLeft.Text = "Units Left to Assemble:"
        Me.lblUnitsLeft.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUnitsLeft.UseCompatibleTextRendering = True
        '
        'lblTotUnits
        '
        Me.lblTotUnits.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotUnits.ForeColor = System.Drawing.Color.Navy
        Me.lblTotUnits.Location = New System.Drawing.Point(280, 104)
        Me.lblTotUnits.Name = "lblTotUnits"
        Me.lblTotUnits.Size = New System.Drawing.Size(104, 16)
        Me.lblTotUnits.TabIndex = 187
        Me.lblTotUnits.Text = "Tot Units :"
        Me.lblTotUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTotUnits.UseCompatibleTextRendering = True
        '
        'txtCustName
        '
        Me.txtCustName.BackColor = System.Drawing.Color.MistyRose
        Me.txtCustName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustName.Location = New System.Drawing.Point(104, 32)
        Me.txtCustName.MaxLength = 10
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.ReadOnly = True
        Me.txtCustName.Size = New System.Drawing.Size(136, 21)
        Me.txtCustName.TabIndex = 181
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(0, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 24)
        Me.Label7.TabIndex = 180
        Me.Label7.Text = "Customer Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOrdProgress
        '
        Me.txtOrdProgress.BackColor = System.Drawing.Color.MistyRose
        Me.txtOrdProgress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrdProgress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdProgress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrdProgress.Location = New System.Drawing.Point(312, 56)
        Me.txtOrdProgress.MaxLength = 10
        Me.txtOrdProgress.Name = "txtOrdProgress"
        Me.txtOrdProgress.ReadOnly = True
        Me.txtOrdProgress.Size = New System.Drawing.Size(184, 21)
        Me.txtOrdProgress.TabIndex = 169
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(248, 56)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 32)
        Me.Label16.TabIndex = 168
        Me.Label16.Text = "Order Progress"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOrdStatus
        '
        Me.txtOrdStatus.BackColor = System.Drawing.Color.MistyRose
        Me.txtOrdStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrdStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrdStatus.Location = New System.Drawing.Point(64, 56)
        Me.txtOrdStatus.MaxLength = 10
        Me.txtOrdStatus.Name = "txtOrdStatus"
        Me.txtOrdStatus.ReadOnly = True
        Me.txtOrdStatus.Size = New System.Drawing.Size(184, 21)
        Me.txtOrdStatus.TabIndex = 167
        '
        'txtCustRef
        '
        Me.txtCustRef.BackColor = System.Drawing.Color.MistyRose
        Me.txtCustRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustRef.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustRef.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustRef.Location = New System.Drawing.Point(328, 8)
        Me.txtCustRef.MaxLength = 10
        Me.txtCustRef.Name = "txtCustRef"
        Me.txtCustRef.ReadOnly = True
        Me.txtCustRef.Size = New System.Drawing.Size(136, 21)
        Me.txtCustRef.TabIndex = 161
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(240, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(88, 24)
        Me.Label17.TabIndex = 160
        Me.Label17.Text = "Customer Ref"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOrdDate
        '
        Me.txtOrdDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtOrdDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrdDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrdDate.Location = New System.Drawing.Point(520, 8)
        Me.txtOrdDate.MaxLength = 10
        Me.txtOrdDate.Name = "txtOrdDate"
        Me.txtOrdDate.ReadOnly = True
        Me.txtOrdDate.Size = New System.Drawing.Size(128, 21)
        Me.txtOrdDate.TabIndex = 155
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(472, 1)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 31)
        Me.Label14.TabIndex = 154
        Me.Label14.Text = "Order Date"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.Color.MistyRose
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNotes.Location = New System.Drawing.Point(8, 96)
        Me.txtNotes.MaxLength = 10
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ReadOnly = True
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNotes.Size = New System.Drawing.Size(264, 48)
        Me.txtNotes.TabIndex = 147
        '
        'txtActWkNo
        '
        Me.txtActWkNo.BackColor = System.Drawing.Color.MistyRose
        Me.txtActWkNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtActWkNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActWkNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtActWkNo.Location = New System.Drawing.Point(407, 32)
        Me.txtActWkNo.MaxLength = 10
        Me.txtActWkNo.Name = "txtActWkNo"
        Me.txtActWkNo.ReadOnly = True
        Me.txtActWkNo.Size = New System.Drawing.Size(25, 21)
        Me.txtActWkNo.TabIndex = 146
        Me.txtActWkNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtActDelDate
        '
        Me.txtActDelDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtActDelDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtActDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActDelDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtActDelDate.Location = New System.Drawing.Point(328, 32)
        Me.txtActDelDate.MaxLength = 10
        Me.txtActDelDate.Name = "txtActDelDate"
        Me.txtActDelDate.ReadOnly = True
        Me.txtActDelDate.Size = New System.Drawing.Size(80, 21)
        Me.txtActDelDate.TabIndex = 144
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(264, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 24)
        Me.Label10.TabIndex = 143
        Me.Label10.Text = "Del Date"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtShowroomNo
        '
        Me.txtShowroomNo.BackColor = System.Drawing.Color.MistyRose
        Me.txtShowroomNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtShowroomNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShowroomNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtShowroomNo.Location = New System.Drawing.Point(104, 8)
        Me.txtShowroomNo.MaxLength = 10
        Me.txtShowroomNo.Name = "txtShowroomNo"
        Me.txtShowroomNo.ReadOnly = True
        Me.txtShowroomNo.Size = New System.Drawing.Size(136, 21)
        Me.txtShowroomNo.TabIndex = 134
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(16, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 24)
        Me.Label5.TabIndex = 133
        Me.Label5.Text = "Customer No"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(8, 80)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(264, 16)
        Me.Label19.TabIndex = 164
        Me.Label19.Text = "Order Notes"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tpExplode
        '
        Me.tpExplode.Controls.Add(Me.btnPrintExploded)
        Me.tpExplode.Controls.Add(Me.pOther)
        Me.tpExplode.Controls.Add(Me.pHandles)
        Me.tpExplode.Location = New System.Drawing.Point(4, 22)
        Me.tpExplode.Name = "tpExplode"
        Me.tpExplode.Size = New System.Drawing.Size(658, 540)
        Me.tpExplode.TabIndex = 1
        Me.tpExplode.Text = "Exploded Items"
        Me.tpExplode.UseVisualStyleBackColor = True
        '
        'btnPrintExploded
        '
        Me.btnPrintExploded.BackColor = System.Drawing.Color.White
        Me.btnPrintExploded.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintExploded.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintExploded.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintExploded.ImageIndex = 4
        Me.btnPrintExploded.ImageList = Me.ilBig
        Me.btnPrintExploded.Location = New System.Drawing.Point(8, 488)
        Me.btnPrintExploded.Name = "btnPrintExploded"
        Me.btnPrintExploded.Size = New System.Drawing.Size(144, 40)
        Me.btnPrintExploded.TabIndex = 260
        Me.btnPrintExploded.TabStop = False
        Me.btnPrintExploded.Text = "Print Labels for All Ticked Items"
        Me.btnPrintExploded.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrintExploded.UseVisualStyleBackColor = False
        '
        'pOther
        '
        Me.pOther.Controls.Add(Me.lvOther)
        Me.pOther.Controls.Add(Me.lblOther)
        Me.pOther.Dock = System.Windows.Forms.DockStyle.Top
        Me.pOther.Location = New System.Drawing.Point(0, 248)
        Me.pOther.Name = "pOther"
        Me.pOther.Size = New System.Drawing.Size(658, 232)
        Me.pOther.TabIndex = 191
        '
        'lvOther
        '
        Me.lvOther.BackColor = System.Drawing.Color.MistyRose
        Me.lvOther.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvOther.CheckBoxes = True
        Me.lvOther.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24})
        Me.lvOther.ContextMenuStrip = Me.cmsTickItems
        Me.lvOther.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvOther.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvOther.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvOther.FullRowSelect = True
        Me.lvOther.GridLines = True
        Me.lvOther.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvOther.HideSelection = False
        Me.lvOther.Location = New System.Drawing.Point(0, 16)
        Me.lvOther.MultiSelect = False
        Me.lvOther.Name = "lvOther"
        Me.lvOther.Size = New System.Drawing.Size(658, 216)
        Me.lvOther.TabIndex = 145
        Me.lvOther.TabStop = False
        Me.lvOther.UseCompatibleStateImageBehavior = False
        Me.lvOther.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Qty"
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Code"
        Me.ColumnHeader20.Width = 90
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Description"
        Me.ColumnHeader21.Width = 110
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "Range"
        Me.ColumnHeader22.Width = 80
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Colour"
        Me.ColumnHeader23.Width = 70
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "ID"
        Me.ColumnHeader24.Width = 0
        '
        'cmsTickItems
        '
        Me.cmsTickItems.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsTickAll, Me.tsUnTickAll})
        Me.cmsTickItems.Name = "cmsOrders"
        Me.cmsTickItems.Size = New System.Drawing.Size(166, 48)
        '
        'tsTickAll
        '
        Me.tsTickAll.Name = "tsTickAll"
        Me.tsTickAll.Size = New System.Drawing.Size(165, 22)
        Me.tsTickAll.Text = "Tick All Items"
        '
        'tsUnTickAll
        '
        Me.tsUnTickAll.Name = "tsUnTickAll"
        Me.tsUnTickAll.Size = New System.Drawing.Size(165, 22)
        Me.tsUnTickAll.Text = "Un-Tick All Items"
        '
        'lblOther
        '
        Me.lblOther.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblOther.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOther.ForeColor = System.Drawing.Color.Navy
        Me.lblOther.Location = New System.Drawing.Point(0, 0)
        Me.lblOther.Name = "lblOther"
        Me.lblOther.Size = New System.Drawing.Size(658, 16)
        Me.lblOther.TabIndex = 189
        Me.lblOther.Text = "Other"
        Me.lblOther.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblOther.UseCompatibleTextRendering = True
        '
        'pHandles
        '
        Me.pHandles.Controls.Add(Me.lvHandles)
        Me.pHandles.Controls.Add(Me.lblHandles)
        Me.pHandles.Dock = System.Windows.Forms.DockStyle.Top
        Me.pHandles.Location = New System.Drawing.Point(0, 0)
        Me.pHandles.Name = "pHandles"
        Me.pHandles.Size = New System.Drawing.Size(658, 248)
        Me.pHandles.TabIndex = 190
        '
        'lvHandles
        '
        Me.lvHandles.BackColor = System.Drawing.Color.MistyRose
        Me.lvHandles.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvHandles.CheckBoxes = True
        Me.lvHandles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18})
        Me.lvHandles.ContextMenuStrip = Me.cmsTickItems
        Me.lvHandles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvHandles.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvHandles.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvHandles.FullRowSelect = True
        Me.lvHandles.GridLines = True
        Me.lvHandles.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvHandles.HideSelection = False
        Me.lvHandles.Location = New System.Drawing.Point(0, 16)
        Me.lvHandles.MultiSelect = False
        Me.lvHandles.Name = "lvHandles"
        Me.lvHandles.Size = New System.Drawing.Size(658, 232)
        Me.lvHandles.TabIndex = 145
        Me.lvHandles.TabStop = False
        Me.lvHandles.UseCompatibleStateImageBehavior = False
        Me.lvHandles.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Qty"
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Code"
        Me.ColumnHeader14.Width = 90
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Description"
        Me.ColumnHeader15.Width = 110
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Range"
        Me.ColumnHeader16.Width = 80
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Colour"
        Me.ColumnHeader17.Width = 70
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "ID"
        Me.ColumnHeader18.Width = 0
        '
        'lblHandles
        '
        Me.lblHandles.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHandles.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHandles.ForeColor = System.Drawing.Color.Navy
        Me.lblHandles.Location = New System.Drawing.Point(0, 0)
        Me.lblHandles.Name = "lblHandles"
        Me.lblHandles.Size = New System.Drawing.Size(658, 16)
        Me.lblHandles.TabIndex = 189
        Me.lblHandles.Text = "Handles"
        Me.lblHandles.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHandles.UseCompatibleTextRendering = True
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter1.Location = New System.Drawing.Point(256, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(4, 566)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        '
        'pFactOrders
        '
        Me.pFactOrders.Controls.Add(Me.pList)
        Me.pFactOrders.Controls.Add(Me.Splitter5)
        Me.pFactOrders.Controls.Add(Me.pOpts)
        Me.pFactOrders.Dock = System.Windows.Forms.DockStyle.Left
        Me.pFactOrders.Location = New System.Drawing.Point(0, 0)
        Me.pFactOrders.Name = "pFactOrders"
        Me.pFactOrders.Size = New System.Drawing.Size(256, 566)
        Me.pFactOrders.TabIndex = 0
        '
        'pList
        '
        Me.pList.Controls.Add(Me.lviewFactOrders)
        Me.pList.Controls.Add(Me.lblOrderCount)
        Me.pList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pList.Location = New System.Drawing.Point(0, 240)
        Me.pList.Name = "pList"
        Me.pList.Size = New System.Drawing.Size(256, 326)
        Me.pList.TabIndex = 145
        '
        'lviewFactOrders
        '
        Me.lviewFactOrders.BackColor = System.Drawing.Color.MistyRose
        Me.lviewFactOrders.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewFactOrders.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.OrderNo, Me.Colour, Me.Units, Me.TagUnits, Me.ActDelDate, Me.ColumnHeader1})
        Me.lviewFactOrders.ContextMenuStrip = Me.cmsOrders
        Me.lviewFactOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewFactOrders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewFactOrders.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewFactOrders.FullRowSelect = True
        Me.lviewFactOrders.GridLines = True
        Me.lviewFactOrders.HideSelection = False
        Me.lviewFactOrders.Location = New System.Drawing.Point(0, 16)
        Me.lviewFactOrders.MultiSelect = False
        Me.lviewFactOrders.Name = "lviewFactOrders"
        Me.lviewFactOrders.Size = New System.Drawing.Size(256, 310)
        Me.lviewFactOrders.TabIndex = 144
        Me.lviewFactOrders.TabStop = False
        Me.lviewFactOrders.UseCompatibleStateImageBehavior = False
        Me.lviewFactOrders.View = System.Windows.Forms.View.Details
        '
        'OrderNo
        '
        Me.OrderNo.Text = "Order No"
        Me.OrderNo.Width = 80
        '
        'Colour
        '
        Me.Colour.Text = "Colour"
        Me.Colour.Width = 85
        '
        'Units
        '
        Me.Units.Text = "Units"
        Me.Units.Width = 36
        '
        'TagUnits
        '
        Me.TagUnits.Text = "Tag Units"
        '
        'ActDelDate
        '
        Me.ActDelDate.Text = "Del Date"
        Me.ActDelDate.Width = 80
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Range"
        Me.ColumnHeader1.Width = 80
        '
        'cmsOrders
        '
        Me.cmsOrders.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.printAll, Me.ToolStripSeparator2, Me.cancelmenu})
        Me.cmsOrders.Name = "cmsOrders"
        Me.cmsOrders.Size = New System.Drawing.Size(287, 54)
        '
        'printAll
        '
        Me.printAll.Name = "printAll"
        Me.printAll.Size = New System.Drawing.Size(286, 22)
        Me.printAll.Text = "Print Factory Orders for All Orders in List"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(283, 6)
        '
        'cancelmenu
        '
        Me.cancelmenu.Name = "cancelmenu"
        Me.cancelmenu.Size = New System.Drawing.Size(286, 22)
        Me.cancelmenu.Text = "Cancel"
        '
        'lblOrderCount
        '
        Me.lblOrderCount.BackColor = System.Drawing.SystemColors.Control
        Me.lblOrderCount.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblOrderCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderCount.ForeColor = System.Drawing.Color.Navy
        Me.lblOrderCount.Location = New System.Drawing.Point(0, 0)
        Me.lblOrderCount.Name = "lblOrderCount"
        Me.lblOrderCount.Size = New System.Drawing.Size(256, 16)
        Me.lblOrderCount.TabIndex = 145
        Me.lblOrderCount.Text = "0 Order(s)"
        Me.lblOrderCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter5
        '
        Me.Splitter5.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter5.Location = New System.Drawing.Point(0, 236)
        Me.Splitter5.Name = "Splitter5"
        Me.Splitter5.Size = New System.Drawing.Size(256, 4)
        Me.Splitter5.TabIndex = 147
        Me.Splitter5.TabStop = False
        '
        'pOpts
        '
        Me.pOpts.Controls.Add(Me.cbWorktops)
        Me.pOpts.Controls.Add(Me.pColourKey)
        Me.pOpts.Controls.Add(Me.btnPrintAppl)
        Me.pOpts.Controls.Add(Me.Label3)
        Me.pOpts.Controls.Add(Me.cboxMainType)
        Me.pOpts.Controls.Add(Me.btnColourKey)
        Me.pOpts.Controls.Add(Me.txtFindOrder)
        Me.pOpts.Controls.Add(Me.txtSO)
        Me.pOpts.Controls.Add(Me.Label21)
        Me.pOpts.Controls.Add(Me.Label47)
        Me.pOpts.Controls.Add(Me.cboxOrdType)
        Me.pOpts.Controls.Add(Me.btnPrintOneBarCode)
        Me.pOpts.Controls.Add(Me.btnPrintBarCodes)
        Me.pOpts.Controls.Add(Me.dtpTo)
        Me.pOpts.Controls.Add(Me.dtpFrom)
        Me.pOpts.Controls.Add(Me.btnRefreshList)
        Me.pOpts.Controls.Add(Me.Label2)
        Me.pOpts.Controls.Add(Me.Label4)
        Me.pOpts.Dock = System.Windows.Forms.DockStyle.Top
        Me.pOpts.Location = New System.Drawing.Point(0, 0)
        Me.pOpts.Name = "pOpts"
        Me.pOpts.Size = New System.Drawing.Size(256, 236)
        Me.pOpts.TabIndex = 146
        '
        'cbWorktops
        '
        Me.cbWorktops.AutoSize = True
        Me.cbWorktops.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbWorktops.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbWorktops.ForeColor = System.Drawing.Color.Navy
        Me.cbWorktops.Location = New System.Drawing.Point(8, 219)
        Me.cbWorktops.Name = "cbWorktops"
        Me.cbWorktops.Size = New System.Drawing.Size(204, 17)
        Me.cbWorktops.TabIndex = 331
        Me.cbWorktops.Text = "Show only orders with worktops"
        Me.cbWorktops.UseVisualStyleBackColor = True
        '
        'pColourKey
        '
        Me.pColourKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pColourKey.Controls.Add(Me.Label29)
        Me.pColourKey.Controls.Add(Me.Label30)
        Me.pColourKey.Controls.Add(Me.btnClose)
        Me.pColourKey.Controls.Add(Me.Label26)
        Me.pColourKey.Controls.Add(Me.Label22)
        Me.pColourKey.Controls.Add(Me.Label23)
        Me.pColourKey.Controls.Add(Me.Label24)
        Me.pColourKey.Controls.Add(Me.Label25)
        Me.pColourKey.Location = New System.Drawing.Point(28, 50)
        Me.pColourKey.Name = "pColourKey"
        Me.pColourKey.Size = New System.Drawing.Size(184, 146)
        Me.pColourKey.TabIndex = 327
        Me.pColourKey.Visible = False
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(0, 78)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(184, 14)
        Me.Label29.TabIndex = 327
        Me.Label29.Text = "Part of Fully Despatched"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.LightBlue
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(0, 64)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(184, 14)
        Me.Label30.TabIndex = 326
        Me.Label30.Text = "Part of Fully Awaiting Del"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.White
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.ImageKey = "(none)"
        Me.btnClose.Location = New System.Drawing.Point(56, 112)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(72, 24)
        Me.btnClose.TabIndex = 325
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'Label26
        '
        Me.Label26.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(0, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(182, 16)
        Me.Label26.TabIndex = 184
        Me.Label26.Text = "Order Colour Key"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.MistyRose
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(0, 92)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(184, 16)
        Me.Label22.TabIndex = 183
        Me.Label22.Text = "No Status"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.LimeGreen
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(0, 48)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(184, 16)
        Me.Label23.TabIndex = 182
        Me.Label23.Text = "Part or Fully Packed"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Orange
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(0, 32)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(184, 16)
        Me.Label24.TabIndex = 181
        Me.Label24.Text = "Part or Fully Assembled"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Red
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(0, 16)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(184, 16)
        Me.Label25.TabIndex = 180
        Me.Label25.Text = "Part or Fully Picked"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPrintAppl
        '
        Me.btnPrintAppl.BackColor = System.Drawing.Color.White
        Me.btnPrintAppl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintAppl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintAppl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintAppl.ImageIndex = 4
        Me.btnPrintAppl.ImageList = Me.ilBig
        Me.btnPrintAppl.Location = New System.Drawing.Point(8, 184)
        Me.btnPrintAppl.Name = "btnPrintAppl"
        Me.btnPrintAppl.Size = New System.Drawing.Size(240, 34)
        Me.btnPrintAppl.TabIndex = 330
        Me.btnPrintAppl.TabStop = False
        Me.btnPrintAppl.Text = "Print Appliance/Sink & Tap" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Labels for Orders Below"
        Me.btnPrintAppl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrintAppl.UseMnemonic = False
        Me.btnPrintAppl.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(0, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 24)
        Me.Label3.TabIndex = 329
        Me.Label3.Text = "Main Order Type"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboxMainType
        '
        Me.cboxMainType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxMainType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxMainType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxMainType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxMainType.Location = New System.Drawing.Point(104, 40)
        Me.cboxMainType.MaxLength = 25
        Me.cboxMainType.Name = "cboxMainType"
        Me.cboxMainType.Size = New System.Drawing.Size(144, 21)
        Me.cboxMainType.TabIndex = 328
        Me.cboxMainType.Text = "ALL"
        '
        'btnColourKey
        '
        Me.btnColourKey.BackColor = System.Drawing.Color.White
        Me.btnColourKey.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColourKey.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnColourKey.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnColourKey.ImageKey = "(none)"
        Me.btnColourKey.Location = New System.Drawing.Point(160, 88)
        Me.btnColourKey.Name = "btnColourKey"
        Me.btnColourKey.Size = New System.Drawing.Size(84, 32)
        Me.btnColourKey.TabIndex = 327
        Me.btnColourKey.TabStop = False
        Me.btnColourKey.Text = "View Orders Colour Key"
        Me.btnColourKey.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnColourKey.UseVisualStyleBackColor = False
        '
        'txtFindOrder
        '
        Me.txtFindOrder.BackColor = System.Drawing.Color.Honeydew
        Me.txtFindOrder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindOrder.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFindOrder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindOrder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindOrder.Location = New System.Drawing.Point(112, 124)
        Me.txtFindOrder.MaxLength = 12
        Me.txtFindOrder.Name = "txtFindOrder"
        Me.txtFindOrder.Size = New System.Drawing.Size(128, 21)
        Me.txtFindOrder.TabIndex = 324
        '
        'txtSO
        '
        Me.txtSO.BackColor = System.Drawing.Color.Honeydew
        Me.txtSO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSO.Location = New System.Drawing.Point(95, 124)
        Me.txtSO.MaxLength = 0
        Me.txtSO.Name = "txtSO"
        Me.txtSO.ReadOnly = True
        Me.txtSO.Size = New System.Drawing.Size(20, 21)
        Me.txtSO.TabIndex = 325
        Me.txtSO.TabStop = False
        Me.txtSO.Text = "SO"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(8, 124)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(88, 16)
        Me.Label21.TabIndex = 326
        Me.Label21.Text = "Find Order No"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Navy
        Me.Label47.Location = New System.Drawing.Point(8, 64)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(96, 24)
        Me.Label47.TabIndex = 260
        Me.Label47.Text = "Order Type"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboxOrdType
        '
        Me.cboxOrdType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxOrdType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxOrdType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxOrdType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxOrdType.Location = New System.Drawing.Point(104, 64)
        Me.cboxOrdType.MaxLength = 25
        Me.cboxOrdType.Name = "cboxOrdType"
        Me.cboxOrdType.Size = New System.Drawing.Size(144, 21)
        Me.cboxOrdType.TabIndex = 259
        '
        'btnPrintOneBarCode
        '
        Me.btnPrintOneBarCode.BackColor = System.Drawing.Color.White
        Me.btnPrintOneBarCode.Enabled = False
        Me.btnPrintOneBarCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintOneBarCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintOneBarCode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintOneBarCode.ImageIndex = 4
        Me.btnPrintOneBarCode.ImageList = Me.ilBig
        Me.btnPrintOneBarCode.Location = New System.Drawing.Point(120, 148)
        Me.btnPrintOneBarCode.Name = "btnPrintOneBarCode"
        Me.btnPrintOneBarCode.Size = New System.Drawing.Size(128, 32)
        Me.btnPrintOneBarCode.TabIndex = 258
        Me.btnPrintOneBarCode.TabStop = False
        Me.btnPrintOneBarCode.Text = "    Print Bar Code For Order No"
        Me.btnPrintOneBarCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrintOneBarCode.UseVisualStyleBackColor = False
        '
        'btnPrintBarCodes
        '
        Me.btnPrintBarCodes.BackColor = System.Drawing.Color.White
        Me.btnPrintBarCodes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintBarCodes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintBarCodes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintBarCodes.ImageIndex = 4
        Me.btnPrintBarCodes.ImageList = Me.ilBig
        Me.btnPrintBarCodes.Location = New System.Drawing.Point(10, 146)
        Me.btnPrintBarCodes.Name = "btnPrintBarCodes"
        Me.btnPrintBarCodes.Size = New System.Drawing.Size(104, 32)
        Me.btnPrintBarCodes.TabIndex = 257
        Me.btnPrintBarCodes.TabStop = False
        Me.btnPrintBarCodes.Text = "         Print All Bar Codes"
        Me.btnPrintBarCodes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrintBarCodes.UseVisualStyleBackColor = False
        '
        'dtpTo
        '
        Me.dtpTo.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTo.Location = New System.Drawing.Point(132, 16)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(106, 21)
        Me.dtpTo.TabIndex = 233
        Me.dtpTo.TabStop = False
        '
        'dtpFrom
        '
        Me.dtpFrom.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.CustomFormat = ""
        Me.dtpFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFrom.Location = New System.Drawing.Point(16, 16)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(104, 21)
        Me.dtpFrom.TabIndex = 231
        Me.dtpFrom.TabStop = False
        '
        'btnRefreshList
        '
        Me.btnRefreshList.BackColor = System.Drawing.Color.White
        Me.btnRefreshList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshList.ImageIndex = 0
        Me.btnRefreshList.ImageList = Me.ilSmall
        Me.btnRefreshList.Location = New System.Drawing.Point(16, 88)
        Me.btnRefreshList.Name = "btnRefreshList"
        Me.btnRefreshList.Size = New System.Drawing.Size(136, 32)
        Me.btnRefreshList.TabIndex = 256
        Me.btnRefreshList.TabStop = False
        Me.btnRefreshList.Text = "Refresh List"
        Me.btnRefreshList.UseVisualStyleBackColor = False
        '
        'ilSmall
        '
        Me.ilSmall.ImageStream = CType(resources.GetObject("ilSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilSmall.Images.SetKeyName(0, "Refresh.bmp")
        Me.ilSmall.Images.SetKeyName(1, "barcode.ico")
        Me.ilSmall.Images.SetKeyName(2, "103-27.ico")
        Me.ilSmall.Images.SetKeyName(3, "SystemSpoolerControl_32.ico")
        Me.ilSmall.Images.SetKeyName(4, "420-4.ico")
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(144, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 234
        Me.Label2.Text = "Del Date To"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(16, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 16)
        Me.Label4.TabIndex = 232
        Me.Label4.Text = "Del Date From"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tRefresh
        '
        Me.tRefresh.Enabled = True
        Me.tRefresh.Interval = 450000
        '
        'tRefreshItems
        '
        Me.tRefreshItems.Interval = 450000
        '
        'tRefreshDates
        '
        Me.tRefreshDates.Interval = 3600000
        '
        'txtCustTypeNotes
        '
        Me.txtCustTypeNotes.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtCustTypeNotes.EditValue = ""
        Me.txtCustTypeNotes.Location = New System.Drawing.Point(0, 0)
        Me.txtCustTypeNotes.Name = "txtCustTypeNotes"
        Me.txtCustTypeNotes.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustTypeNotes.Properties.Appearance.Options.UseFont = True
        Me.txtCustTypeNotes.Properties.ReadOnly = True
        Me.txtCustTypeNotes.Size = New System.Drawing.Size(658, 48)
        Me.txtCustTypeNotes.TabIndex = 454
        '
        'frmFactOrders2SF
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(928, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmFactOrders2SF"
        Me.Text = "frmFactOrdersSF"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.tcFactOrders.ResumeLayout(False)
        Me.cmsTabs.ResumeLayout(False)
        Me.tpOrderNo.ResumeLayout(False)
        Me.pItems.ResumeLayout(False)
        Me.pItems.PerformLayout()
        Me.pMissingParts.ResumeLayout(False)
        Me.cmsMissingParts.ResumeLayout(False)
        Me.cmsItems.ResumeLayout(False)
        Me.pOrderNo.ResumeLayout(False)
        Me.pOrderNo.PerformLayout()
        Me.gbSplit.ResumeLayout(False)
        Me.gbSplit.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tpExplode.ResumeLayout(False)
        Me.pOther.ResumeLayout(False)
        Me.cmsTickItems.ResumeLayout(False)
        Me.pHandles.ResumeLayout(False)
        Me.pFactOrders.ResumeLayout(False)
        Me.pList.ResumeLayout(False)
        Me.cmsOrders.ResumeLayout(False)
        Me.pOpts.ResumeLayout(False)
        Me.pOpts.PerformLayout()
        Me.pColourKey.ResumeLayout(False)
        CType(Me.txtCustTypeNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
