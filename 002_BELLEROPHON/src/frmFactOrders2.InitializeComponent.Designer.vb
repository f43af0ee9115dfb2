Partial Class frmFactOrders2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFactOrders2))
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
        Me.lviewItems = New System.Windows.Forms.ListView
        Me.Qty = New System.Windows.Forms.ColumnHeader
        Me.StockID = New System.Windows.Forms.ColumnHeader
        Me.Code = New System.Windows.Forms.ColumnHeader
        Me.Handing = New System.Windows.Forms.ColumnHeader
        Me.DecorCode = New System.Windows.Forms.ColumnHeader
        Me.DecorHand = New System.Windows.Forms.ColumnHeader
        Me.iHandle = New System.Windows.Forms.ColumnHeader
        Me.Description = New System.Windows.Forms.ColumnHeader
        Me.Range = New System.Windows.Forms.ColumnHeader
        Me.Carcass = New System.Windows.Forms.ColumnHeader
        Me.X = New System.Windows.Forms.ColumnHeader
        Me.Y = New System.Windows.Forms.ColumnHeader
        Me.Z = New System.Windows.Forms.ColumnHeader
        Me.Tagged = New System.Windows.Forms.ColumnHeader
        Me.SYSID = New System.Windows.Forms.ColumnHeader
        Me.DrwHandle = New System.Windows.Forms.ColumnHeader
        Me.cmsItems = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewBoms = New System.Windows.Forms.ToolStripMenuItem
        Me.txtItemNotes = New System.Windows.Forms.TextBox
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.pOrderNo = New System.Windows.Forms.Panel
        Me.txtDefDrwHandle = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtOutlet = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnViewLinkOrder = New System.Windows.Forms.Button
        Me.txtShowroomAdd = New System.Windows.Forms.TextBox
        Me.txtActWkNo = New System.Windows.Forms.TextBox
        Me.txtActDelDate = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.lblOrderNo = New System.Windows.Forms.Label
        Me.btnViewSFOrd = New System.Windows.Forms.Button
        Me.ilBig = New System.Windows.Forms.ImageList(Me.components)
        Me.pbSig = New System.Windows.Forms.PictureBox
        Me.txtLinkOrder = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.txtFOC2 = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.txtFOC1 = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.lblFont = New System.Windows.Forms.Label
        Me.txtDefRange = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtDelName = New System.Windows.Forms.TextBox
        Me.txtCustRef = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtOrdProgress = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtOrdStatus = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtOrdDate = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtDefHandle = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtDefCarc = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtTakenBy = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtContact = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtShowroomAccNo = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtShowroomNo = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtOrderLevels = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pFactOrders = New System.Windows.Forms.Panel
        Me.pList = New System.Windows.Forms.Panel
        Me.lviewFactOrders = New System.Windows.Forms.ListView
        Me.OrderNo = New System.Windows.Forms.ColumnHeader
        Me.Colour = New System.Windows.Forms.ColumnHeader
        Me.Units = New System.Windows.Forms.ColumnHeader
        Me.ActDelDate = New System.Windows.Forms.ColumnHeader
        Me.lblOrderCount = New System.Windows.Forms.Label
        Me.Splitter5 = New System.Windows.Forms.Splitter
        Me.pOpts = New System.Windows.Forms.Panel
        Me.chkShowComp = New System.Windows.Forms.CheckBox
        Me.pColourKey = New System.Windows.Forms.Panel
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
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
        Me.txtTypedSig = New System.Windows.Forms.TextBox
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.tcFactOrders.SuspendLayout()
        Me.cmsTabs.SuspendLayout()
        Me.tpOrderNo.SuspendLayout()
        Me.pItems.SuspendLayout()
        Me.cmsItems.SuspendLayout()
        Me.pOrderNo.SuspendLayout()
        CType(Me.pbSig, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pFactOrders.SuspendLayout()
        Me.pList.SuspendLayout()
        Me.pOpts.SuspendLayout()
        Me.pColourKey.SuspendLayout()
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
        Me.Label1.Text = "Factory Orders"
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
        Me.pItems.Controls.Add(Me.lviewItems)
        Me.pItems.Controls.Add(Me.txtItemNotes)
        Me.pItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pItems.Location = New System.Drawing.Point(0, 357)
        Me.pItems.Name = "pItems"
        Me.pItems.Size = New System.Drawing.Size(658, 183)
        Me.pItems.TabIndex = 1
        Me.pItems.Visible = False
        '
        'lviewItems
        '
        Me.lviewItems.BackColor = System.Drawing.Color.MistyRose
        Me.lviewItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Qty, Me.StockID, Me.Code, Me.Handing, Me.DecorCode, Me.DecorHand, Me.iHandle, Me.Description, Me.Range, Me.Carcass, Me.X, Me.Y, Me.Z, Me.Tagged, Me.SYSID, Me.DrwHandle})
        Me.lviewItems.ContextMenuStrip = Me.cmsItems
        Me.lviewItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewItems.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewItems.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewItems.FullRowSelect = True
        Me.lviewItems.GridLines = True
        Me.lviewItems.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewItems.HideSelection = False
        Me.lviewItems.Location = New System.Drawing.Point(0, 0)
        Me.lviewItems.MultiSelect = False
        Me.lviewItems.Name = "lviewItems"
        Me.lviewItems.Size = New System.Drawing.Size(658, 135)
        Me.lviewItems.TabIndex = 145
        Me.lviewItems.TabStop = False
        Me.lviewItems.UseCompatibleStateImageBehavior = False
        Me.lviewItems.View = System.Windows.Forms.View.Details
        '
        'Qty
        '
        Me.Qty.Text = "Qty"
        Me.Qty.Width = 50
        '
        'StockID
        '
        Me.StockID.Text = "StockID"
        Me.StockID.Width = 0
        '
        'Code
        '
        Me.Code.Text = "Code"
        Me.Code.Width = 100
        '
        'Handing
        '
        Me.Handing.Text = "Hand"
        Me.Handing.Width = 40
        '
        'DecorCode
        '
        Me.DecorCode.Text = "DecCode"
        Me.DecorCode.Width = 55
        '
        'DecorHand
        '
        Me.DecorHand.Text = "DecHand"
        Me.DecorHand.Width = 55
        '
        'iHandle
        '
        Me.iHandle.Text = "Door Handle"
        Me.iHandle.Width = 75
        '
        'Description
        '
        Me.Description.DisplayIndex = 8
        Me.Description.Text = "Description"
        Me.Description.Width = 120
        '
        'Range
        '
        Me.Range.DisplayIndex = 9
        Me.Range.Text = "Range"
        Me.Range.Width = 100
        '
        'Carcass
        '
        Me.Carcass.DisplayIndex = 10
        Me.Carcass.Text = "Carcass"
        Me.Carcass.Width = 100
        '
        'X
        '
        Me.X.DisplayIndex = 11
        Me.X.Text = "X"
        Me.X.Width = 50
        '
        'Y
        '
        Me.Y.DisplayIndex = 12
        Me.Y.Text = "Y"
        Me.Y.Width = 50
        '
        'Z
        '
        Me.Z.DisplayIndex = 13
        Me.Z.Text = "Z"
        Me.Z.Width = 40
        '
        'Tagged
        '
        Me.Tagged.DisplayIndex = 14
        Me.Tagged.Text = "Tagged"
        Me.Tagged.Width = 0
        '
        'SYSID
        '
        Me.SYSID.DisplayIndex = 15
        Me.SYSID.Text = "SYSID"
        Me.SYSID.Width = 0
        '
        'DrwHandle
        '
        Me.DrwHandle.DisplayIndex = 7
        Me.DrwHandle.Text = "Drw Handle"
        Me.DrwHandle.Width = 70
        '
        'cmsItems
        '
        Me.cmsItems.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewBoms})
        Me.cmsItems.Name = "cmsOrders"
        Me.cmsItems.Size = New System.Drawing.Size(163, 26)
        '
        'ViewBoms
        '
        Me.ViewBoms.Name = "ViewBoms"
        Me.ViewBoms.Size = New System.Drawing.Size(162, 22)
        Me.ViewBoms.Text = "View Boms for a "
        '
        'txtItemNotes
        '
        Me.txtItemNotes.BackColor = System.Drawing.Color.MistyRose
        Me.txtItemNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemNotes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtItemNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtItemNotes.Location = New System.Drawing.Point(0, 135)
        Me.txtItemNotes.MaxLength = 10
        Me.txtItemNotes.Multiline = True
        Me.txtItemNotes.Name = "txtItemNotes"
        Me.txtItemNotes.ReadOnly = True
        Me.txtItemNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtItemNotes.Size = New System.Drawing.Size(658, 48)
        Me.txtItemNotes.TabIndex = 148
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(0, 353)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(658, 4)
        Me.Splitter2.TabIndex = 2
        Me.Splitter2.TabStop = False
        '
        'pOrderNo
        '
        Me.pOrderNo.BackColor = System.Drawing.Color.Transparent
        Me.pOrderNo.Controls.Add(Me.txtTypedSig)
        Me.pOrderNo.Controls.Add(Me.txtDefDrwHandle)
        Me.pOrderNo.Controls.Add(Me.Label30)
        Me.pOrderNo.Controls.Add(Me.txtOutlet)
        Me.pOrderNo.Controls.Add(Me.Label9)
        Me.pOrderNo.Controls.Add(Me.btnViewLinkOrder)
        Me.pOrderNo.Controls.Add(Me.txtShowroomAdd)
        Me.pOrderNo.Controls.Add(Me.txtActWkNo)
        Me.pOrderNo.Controls.Add(Me.txtActDelDate)
        Me.pOrderNo.Controls.Add(Me.Label29)
        Me.pOrderNo.Controls.Add(Me.Label28)
        Me.pOrderNo.Controls.Add(Me.lblOrderNo)
        Me.pOrderNo.Controls.Add(Me.btnViewSFOrd)
        Me.pOrderNo.Controls.Add(Me.pbSig)
        Me.pOrderNo.Controls.Add(Me.txtLinkOrder)
        Me.pOrderNo.Controls.Add(Me.Label50)
        Me.pOrderNo.Controls.Add(Me.txtFOC2)
        Me.pOrderNo.Controls.Add(Me.Label63)
        Me.pOrderNo.Controls.Add(Me.txtFOC1)
        Me.pOrderNo.Controls.Add(Me.Label56)
        Me.pOrderNo.Controls.Add(Me.lblFont)
        Me.pOrderNo.Controls.Add(Me.txtDefRange)
        Me.pOrderNo.Controls.Add(Me.Label20)
        Me.pOrderNo.Controls.Add(Me.Label19)
        Me.pOrderNo.Controls.Add(Me.Label18)
        Me.pOrderNo.Controls.Add(Me.txtDelName)
        Me.pOrderNo.Controls.Add(Me.txtCustRef)
        Me.pOrderNo.Controls.Add(Me.Label17)
        Me.pOrderNo.Controls.Add(Me.txtOrdProgress)
        Me.pOrderNo.Controls.Add(Me.Label16)
        Me.pOrderNo.Controls.Add(Me.txtOrdStatus)
        Me.pOrderNo.Controls.Add(Me.Label15)
        Me.pOrderNo.Controls.Add(Me.txtOrdDate)
        Me.pOrderNo.Controls.Add(Me.Label14)
        Me.pOrderNo.Controls.Add(Me.txtDefHandle)
        Me.pOrderNo.Controls.Add(Me.Label13)
        Me.pOrderNo.Controls.Add(Me.txtDefCarc)
        Me.pOrderNo.Controls.Add(Me.Label12)
        Me.pOrderNo.Controls.Add(Me.Label11)
        Me.pOrderNo.Controls.Add(Me.txtNotes)
        Me.pOrderNo.Controls.Add(Me.Label10)
        Me.pOrderNo.Controls.Add(Me.txtTakenBy)
        Me.pOrderNo.Controls.Add(Me.Label8)
        Me.pOrderNo.Controls.Add(Me.txtContact)
        Me.pOrderNo.Controls.Add(Me.Label7)
        Me.pOrderNo.Controls.Add(Me.txtShowroomAccNo)
        Me.pOrderNo.Controls.Add(Me.Label6)
        Me.pOrderNo.Controls.Add(Me.txtShowroomNo)
        Me.pOrderNo.Controls.Add(Me.Label5)
        Me.pOrderNo.Controls.Add(Me.txtOrderLevels)
        Me.pOrderNo.Controls.Add(Me.Label3)
        Me.pOrderNo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pOrderNo.Location = New System.Drawing.Point(0, 0)
        Me.pOrderNo.Name = "pOrderNo"
        Me.pOrderNo.Size = New System.Drawing.Size(658, 353)
        Me.pOrderNo.TabIndex = 0
        Me.pOrderNo.Visible = False
        '
        'txtDefDrwHandle
        '
        Me.txtDefDrwHandle.BackColor = System.Drawing.Color.MistyRose
        Me.txtDefDrwHandle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDefDrwHandle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefDrwHandle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDefDrwHandle.Location = New System.Drawing.Point(576, 216)
        Me.txtDefDrwHandle.MaxLength = 10
        Me.txtDefDrwHandle.Name = "txtDefDrwHandle"
        Me.txtDefDrwHandle.ReadOnly = True
        Me.txtDefDrwHandle.Size = New System.Drawing.Size(72, 21)
        Me.txtDefDrwHandle.TabIndex = 334
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Navy
        Me.Label30.Location = New System.Drawing.Point(520, 208)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(56, 32)
        Me.Label30.TabIndex = 333
        Me.Label30.Text = "Def Drw Handle"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOutlet
        '
        Me.txtOutlet.BackColor = System.Drawing.Color.MistyRose
        Me.txtOutlet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOutlet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutlet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOutlet.Location = New System.Drawing.Point(88, 208)
        Me.txtOutlet.MaxLength = 10
        Me.txtOutlet.Name = "txtOutlet"
        Me.txtOutlet.ReadOnly = True
        Me.txtOutlet.Size = New System.Drawing.Size(184, 21)
        Me.txtOutlet.TabIndex = 332
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(8, 208)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 24)
        Me.Label9.TabIndex = 331
        Me.Label9.Text = "Outlet"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnViewLinkOrder
        '
        Me.btnViewLinkOrder.BackColor = System.Drawing.Color.White
        Me.btnViewLinkOrder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewLinkOrder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewLinkOrder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnViewLinkOrder.ImageKey = "(none)"
        Me.btnViewLinkOrder.Location = New System.Drawing.Point(623, 288)
        Me.btnViewLinkOrder.Name = "btnViewLinkOrder"
        Me.btnViewLinkOrder.Size = New System.Drawing.Size(32, 21)
        Me.btnViewLinkOrder.TabIndex = 330
        Me.btnViewLinkOrder.TabStop = False
        Me.btnViewLinkOrder.Text = "..."
        Me.btnViewLinkOrder.UseVisualStyleBackColor = False
        '
        'txtShowroomAdd
        '
        Me.txtShowroomAdd.BackColor = System.Drawing.Color.MistyRose
        Me.txtShowroomAdd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtShowroomAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShowroomAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtShowroomAdd.Location = New System.Drawing.Point(88, 128)
        Me.txtShowroomAdd.MaxLength = 10
        Me.txtShowroomAdd.Multiline = True
        Me.txtShowroomAdd.Name = "txtShowroomAdd"
        Me.txtShowroomAdd.ReadOnly = True
        Me.txtShowroomAdd.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtShowroomAdd.Size = New System.Drawing.Size(184, 72)
        Me.txtShowroomAdd.TabIndex = 132
        '
        'txtActWkNo
        '
        Me.txtActWkNo.BackColor = System.Drawing.Color.MistyRose
        Me.txtActWkNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtActWkNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActWkNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtActWkNo.Location = New System.Drawing.Point(407, 112)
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
        Me.txtActDelDate.Location = New System.Drawing.Point(328, 112)
        Me.txtActDelDate.MaxLength = 10
        Me.txtActDelDate.Name = "txtActDelDate"
        Me.txtActDelDate.ReadOnly = True
        Me.txtActDelDate.Size = New System.Drawing.Size(80, 21)
        Me.txtActDelDate.TabIndex = 144
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Blue
        Me.Label29.Location = New System.Drawing.Point(160, 336)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(136, 16)
        Me.Label29.TabIndex = 329
        Me.Label29.Text = "Blue Text=Bought In"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(8, 336)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(120, 16)
        Me.Label28.TabIndex = 328
        Me.Label28.Text = "Black Text=Tagged"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOrderNo
        '
        Me.lblOrderNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderNo.ForeColor = System.Drawing.Color.Navy
        Me.lblOrderNo.Location = New System.Drawing.Point(8, 168)
        Me.lblOrderNo.Name = "lblOrderNo"
        Me.lblOrderNo.Size = New System.Drawing.Size(72, 24)
        Me.lblOrderNo.TabIndex = 327
        Me.lblOrderNo.Text = "lblOrderNo"
        Me.lblOrderNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblOrderNo.Visible = False
        '
        'btnViewSFOrd
        '
        Me.btnViewSFOrd.BackColor = System.Drawing.Color.White
        Me.btnViewSFOrd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewSFOrd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewSFOrd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnViewSFOrd.ImageIndex = 2
        Me.btnViewSFOrd.ImageList = Me.ilBig
        Me.btnViewSFOrd.Location = New System.Drawing.Point(512, 312)
        Me.btnViewSFOrd.Name = "btnViewSFOrd"
        Me.btnViewSFOrd.Size = New System.Drawing.Size(144, 32)
        Me.btnViewSFOrd.TabIndex = 326
        Me.btnViewSFOrd.TabStop = False
        Me.btnViewSFOrd.Text = "View Shop Floor Factory Order"
        Me.btnViewSFOrd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnViewSFOrd.UseVisualStyleBackColor = False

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
        'pbSig
        '
        Me.pbSig.BackColor = System.Drawing.Color.Cornsilk
        Me.pbSig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbSig.Location = New System.Drawing.Point(301, 248)
        Me.pbSig.Name = "pbSig"
        Me.pbSig.Size = New System.Drawing.Size(165, 85)
        Me.pbSig.TabIndex = 187
        Me.pbSig.TabStop = False

        '
        'txtLinkOrder
        '
        Me.txtLinkOrder.BackColor = System.Drawing.Color.MistyRose
        Me.txtLinkOrder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLinkOrder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLinkOrder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtLinkOrder.Location = New System.Drawing.Point(512, 288)
        Me.txtLinkOrder.MaxLength = 10
        Me.txtLinkOrder.Name = "txtLinkOrder"
        Me.txtLinkOrder.ReadOnly = True
        Me.txtLinkOrder.Size = New System.Drawing.Size(112, 21)
        Me.txtLinkOrder.TabIndex = 186
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Navy
        Me.Label50.Location = New System.Drawing.Point(464, 288)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(48, 32)
        Me.Label50.TabIndex = 185
        Me.Label50.Text = "Link Order"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFOC2
        '
        Me.txtFOC2.BackColor = System.Drawing.Color.MistyRose
        Me.txtFOC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFOC2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFOC2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFOC2.Location = New System.Drawing.Point(512, 264)
        Me.txtFOC2.MaxLength = 10
        Me.txtFOC2.Name = "txtFOC2"
        Me.txtFOC2.ReadOnly = True
        Me.txtFOC2.Size = New System.Drawing.Size(136, 21)
        Me.txtFOC2.TabIndex = 184
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Navy
        Me.Label63.Location = New System.Drawing.Point(472, 264)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(40, 24)
        Me.Label63.TabIndex = 183
        Me.Label63.Text = "FOC 2"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFOC1
        '
        Me.txtFOC1.BackColor = System.Drawing.Color.MistyRose
        Me.txtFOC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFOC1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFOC1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFOC1.Location = New System.Drawing.Point(512, 240)
        Me.txtFOC1.MaxLength = 10
        Me.txtFOC1.Name = "txtFOC1"
        Me.txtFOC1.ReadOnly = True
        Me.txtFOC1.Size = New System.Drawing.Size(136, 21)
        Me.txtFOC1.TabIndex = 182
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Navy
        Me.Label56.Location = New System.Drawing.Point(472, 240)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(40, 24)
        Me.Label56.TabIndex = 181
        Me.Label56.Text = "FOC 1"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFont
        '
        Me.lblFont.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFont.ForeColor = System.Drawing.Color.Navy
        Me.lblFont.Location = New System.Drawing.Point(8, 144)
        Me.lblFont.Name = "lblFont"
        Me.lblFont.Size = New System.Drawing.Size(56, 24)
        Me.lblFont.TabIndex = 165
        Me.lblFont.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDefRange
        '
        Me.txtDefRange.BackColor = System.Drawing.Color.MistyRose
        Me.txtDefRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDefRange.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefRange.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDefRange.Location = New System.Drawing.Point(328, 176)
        Me.txtDefRange.MaxLength = 10
        Me.txtDefRange.Name = "txtDefRange"
        Me.txtDefRange.ReadOnly = True
        Me.txtDefRange.Size = New System.Drawing.Size(192, 21)
        Me.txtDefRange.TabIndex = 149
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(298, 232)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(168, 13)
        Me.Label20.TabIndex = 164
        Me.Label20.Text = "Delivery Signature"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(8, 229)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(287, 16)
        Me.Label19.TabIndex = 164
        Me.Label19.Text = "Order Notes"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(352, 32)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(112, 16)
        Me.Label18.TabIndex = 163
        Me.Label18.Text = "Delivery Name"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDelName
        '
        Me.txtDelName.BackColor = System.Drawing.Color.MistyRose
        Me.txtDelName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDelName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDelName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDelName.Location = New System.Drawing.Point(464, 32)
        Me.txtDelName.MaxLength = 10
        Me.txtDelName.Multiline = True
        Me.txtDelName.Name = "txtDelName"
        Me.txtDelName.ReadOnly = True
        Me.txtDelName.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDelName.Size = New System.Drawing.Size(184, 88)
        Me.txtDelName.TabIndex = 162
        '
        'txtCustRef
        '
        Me.txtCustRef.BackColor = System.Drawing.Color.MistyRose
        Me.txtCustRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustRef.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustRef.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustRef.Location = New System.Drawing.Point(328, 56)
        Me.txtCustRef.MaxLength = 10
        Me.txtCustRef.Name = "txtCustRef"
        Me.txtCustRef.ReadOnly = True
        Me.txtCustRef.Size = New System.Drawing.Size(128, 21)
        Me.txtCustRef.TabIndex = 161
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(240, 56)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(88, 24)
        Me.Label17.TabIndex = 160
        Me.Label17.Text = "Customer Ref"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOrdProgress
        '
        Me.txtOrdProgress.BackColor = System.Drawing.Color.MistyRose
        Me.txtOrdProgress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrdProgress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdProgress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrdProgress.Location = New System.Drawing.Point(456, 152)
        Me.txtOrdProgress.MaxLength = 10
        Me.txtOrdProgress.Name = "txtOrdProgress"
        Me.txtOrdProgress.ReadOnly = True
        Me.txtOrdProgress.Size = New System.Drawing.Size(192, 21)
        Me.txtOrdProgress.TabIndex = 159
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(360, 152)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(96, 24)
        Me.Label16.TabIndex = 158
        Me.Label16.Text = "Order Progress"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOrdStatus
        '
        Me.txtOrdStatus.BackColor = System.Drawing.Color.MistyRose
        Me.txtOrdStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrdStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrdStatus.Location = New System.Drawing.Point(456, 128)
        Me.txtOrdStatus.MaxLength = 10
        Me.txtOrdStatus.Name = "txtOrdStatus"
        Me.txtOrdStatus.ReadOnly = True
        Me.txtOrdStatus.Size = New System.Drawing.Size(192, 21)
        Me.txtOrdStatus.TabIndex = 157
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(360, 128)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(96, 24)
        Me.Label15.TabIndex = 156
        Me.Label15.Text = "Order Status"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOrdDate
        '
        Me.txtOrdDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtOrdDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrdDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrdDate.Location = New System.Drawing.Point(328, 88)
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
        Me.Label14.Location = New System.Drawing.Point(288, 80)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 32)
        Me.Label14.TabIndex = 154
        Me.Label14.Text = "Order Date"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDefHandle
        '
        Me.txtDefHandle.BackColor = System.Drawing.Color.MistyRose
        Me.txtDefHandle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDefHandle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefHandle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDefHandle.Location = New System.Drawing.Point(576, 184)
        Me.txtDefHandle.MaxLength = 10
        Me.txtDefHandle.Name = "txtDefHandle"
        Me.txtDefHandle.ReadOnly = True
        Me.txtDefHandle.Size = New System.Drawing.Size(72, 21)
        Me.txtDefHandle.TabIndex = 153
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(520, 176)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 32)
        Me.Label13.TabIndex = 152
        Me.Label13.Text = "Def Door Handle"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDefCarc
        '
        Me.txtDefCarc.BackColor = System.Drawing.Color.MistyRose
        Me.txtDefCarc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDefCarc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefCarc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDefCarc.Location = New System.Drawing.Point(328, 208)
        Me.txtDefCarc.MaxLength = 10
        Me.txtDefCarc.Name = "txtDefCarc"
        Me.txtDefCarc.ReadOnly = True
        Me.txtDefCarc.Size = New System.Drawing.Size(192, 21)
        Me.txtDefCarc.TabIndex = 151
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(264, 200)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 32)
        Me.Label12.TabIndex = 150
        Me.Label12.Text = "Default Carcass"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(272, 168)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 32)
        Me.Label11.TabIndex = 148
        Me.Label11.Text = "Default Range"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.Color.MistyRose
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNotes.Location = New System.Drawing.Point(8, 248)
        Me.txtNotes.MaxLength = 10
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ReadOnly = True
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNotes.Size = New System.Drawing.Size(287, 88)
        Me.txtNotes.TabIndex = 147
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(272, 104)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 32)
        Me.Label10.TabIndex = 143
        Me.Label10.Text = "Del Date"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTakenBy
        '
        Me.txtTakenBy.BackColor = System.Drawing.Color.MistyRose
        Me.txtTakenBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTakenBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTakenBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTakenBy.Location = New System.Drawing.Point(88, 104)
        Me.txtTakenBy.MaxLength = 10
        Me.txtTakenBy.Name = "txtTakenBy"
        Me.txtTakenBy.ReadOnly = True
        Me.txtTakenBy.Size = New System.Drawing.Size(184, 21)
        Me.txtTakenBy.TabIndex = 140
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(8, 104)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 24)
        Me.Label8.TabIndex = 139
        Me.Label8.Text = "Taken By"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContact
        '
        Me.txtContact.BackColor = System.Drawing.Color.MistyRose
        Me.txtContact.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContact.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContact.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtContact.Location = New System.Drawing.Point(88, 80)
        Me.txtContact.MaxLength = 10
        Me.txtContact.Name = "txtContact"
        Me.txtContact.ReadOnly = True
        Me.txtContact.Size = New System.Drawing.Size(184, 21)
        Me.txtContact.TabIndex = 138
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(8, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 24)
        Me.Label7.TabIndex = 137
        Me.Label7.Text = "Contact"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtShowroomAccNo
        '
        Me.txtShowroomAccNo.BackColor = System.Drawing.Color.MistyRose
        Me.txtShowroomAccNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtShowroomAccNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShowroomAccNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtShowroomAccNo.Location = New System.Drawing.Point(88, 56)
        Me.txtShowroomAccNo.MaxLength = 10
        Me.txtShowroomAccNo.Name = "txtShowroomAccNo"
        Me.txtShowroomAccNo.ReadOnly = True
        Me.txtShowroomAccNo.Size = New System.Drawing.Size(136, 21)
        Me.txtShowroomAccNo.TabIndex = 136
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(16, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 24)
        Me.Label6.TabIndex = 135
        Me.Label6.Text = "Account No"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtShowroomNo
        '
        Me.txtShowroomNo.BackColor = System.Drawing.Color.MistyRose
        Me.txtShowroomNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtShowroomNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShowroomNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtShowroomNo.Location = New System.Drawing.Point(88, 32)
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
        Me.Label5.Location = New System.Drawing.Point(8, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 24)
        Me.Label5.TabIndex = 133
        Me.Label5.Text = "Customer No"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOrderLevels
        '
        Me.txtOrderLevels.BackColor = System.Drawing.Color.MistyRose
        Me.txtOrderLevels.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderLevels.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrderLevels.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrderLevels.Location = New System.Drawing.Point(88, 8)
        Me.txtOrderLevels.MaxLength = 10
        Me.txtOrderLevels.Name = "txtOrderLevels"
        Me.txtOrderLevels.ReadOnly = True
        Me.txtOrderLevels.Size = New System.Drawing.Size(560, 21)
        Me.txtOrderLevels.TabIndex = 129
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(8, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 24)
        Me.Label3.TabIndex = 130
        Me.Label3.Text = "Order Levels"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.pList.Location = New System.Drawing.Point(0, 212)
        Me.pList.Name = "pList"
        Me.pList.Size = New System.Drawing.Size(256, 354)
        Me.pList.TabIndex = 145
        '
        'lviewFactOrders
        '
        Me.lviewFactOrders.BackColor = System.Drawing.Color.MistyRose
        Me.lviewFactOrders.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewFactOrders.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.OrderNo, Me.Colour, Me.Units, Me.ActDelDate})
        Me.lviewFactOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewFactOrders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewFactOrders.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewFactOrders.FullRowSelect = True
        Me.lviewFactOrders.GridLines = True
        Me.lviewFactOrders.HideSelection = False
        Me.lviewFactOrders.Location = New System.Drawing.Point(0, 16)
        Me.lviewFactOrders.MultiSelect = False
        Me.lviewFactOrders.Name = "lviewFactOrders"
        Me.lviewFactOrders.Size = New System.Drawing.Size(256, 338)
        Me.lviewFactOrders.TabIndex = 144
        Me.lviewFactOrders.TabStop = False
        Me.lviewFactOrders.UseCompatibleStateImageBehavior = False
        Me.lviewFactOrders.View = System.Windows.Forms.View.Details
        '
        'OrderNo
        '
        Me.OrderNo.Text = "Order No"
        Me.OrderNo.Width = 90
        '
        'Colour
        '
        Me.Colour.Text = "Colour"
        Me.Colour.Width = 90
        '
        'Units
        '
        Me.Units.Text = "Units"
        Me.Units.Width = 40
        '
        'ActDelDate
        '
        Me.ActDelDate.Text = "Del Date"
        Me.ActDelDate.Width = 80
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
        Me.Splitter5.Location = New System.Drawing.Point(0, 208)
        Me.Splitter5.Name = "Splitter5"
        Me.Splitter5.Size = New System.Drawing.Size(256, 4)
        Me.Splitter5.TabIndex = 147
        Me.Splitter5.TabStop = False
        '
        'pOpts
        '
        Me.pOpts.Controls.Add(Me.chkShowComp)
        Me.pOpts.Controls.Add(Me.pColourKey)
        Me.pOpts.Controls.Add(Me.Label27)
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
        Me.pOpts.Size = New System.Drawing.Size(256, 208)
        Me.pOpts.TabIndex = 146
        '
        'chkShowComp
        '
        Me.chkShowComp.AutoSize = True
        Me.chkShowComp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowComp.ForeColor = System.Drawing.Color.Navy
        Me.chkShowComp.Location = New System.Drawing.Point(8, 184)
        Me.chkShowComp.Name = "chkShowComp"
        Me.chkShowComp.Size = New System.Drawing.Size(154, 17)
        Me.chkShowComp.TabIndex = 332
        Me.chkShowComp.Text = "Show Complete Orders"
        Me.chkShowComp.UseVisualStyleBackColor = True
        '
        'pColourKey
        '
        Me.pColourKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pColourKey.Controls.Add(Me.Label31)
        Me.pColourKey.Controls.Add(Me.Label32)
        Me.pColourKey.Controls.Add(Me.btnClose)
        Me.pColourKey.Controls.Add(Me.Label26)
        Me.pColourKey.Controls.Add(Me.Label22)
        Me.pColourKey.Controls.Add(Me.Label23)
        Me.pColourKey.Controls.Add(Me.Label24)
        Me.pColourKey.Controls.Add(Me.Label25)
        Me.pColourKey.Location = New System.Drawing.Point(40, 30)
        Me.pColourKey.Name = "pColourKey"
        Me.pColourKey.Size = New System.Drawing.Size(184, 146)
        Me.pColourKey.TabIndex = 188
        Me.pColourKey.Visible = False
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(0, 78)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(184, 14)
        Me.Label31.TabIndex = 329
        Me.Label31.Text = "Part or Fully Despatched"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.LightBlue
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(0, 64)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(184, 14)
        Me.Label32.TabIndex = 328
        Me.Label32.Text = "Part or Fully Awaiting Del"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(0, 40)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(104, 24)
        Me.Label27.TabIndex = 331
        Me.Label27.Text = "Main Order Type"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.cboxMainType.TabIndex = 330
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
        Me.btnColourKey.TabIndex = 324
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
        Me.txtFindOrder.Location = New System.Drawing.Point(112, 128)
        Me.txtFindOrder.MaxLength = 12
        Me.txtFindOrder.Name = "txtFindOrder"
        Me.txtFindOrder.Size = New System.Drawing.Size(128, 21)
        Me.txtFindOrder.TabIndex = 321
        '
        'txtSO
        '
        Me.txtSO.BackColor = System.Drawing.Color.Honeydew
        Me.txtSO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSO.Location = New System.Drawing.Point(95, 128)
        Me.txtSO.MaxLength = 0
        Me.txtSO.Name = "txtSO"
        Me.txtSO.ReadOnly = True
        Me.txtSO.Size = New System.Drawing.Size(20, 21)
        Me.txtSO.TabIndex = 322
        Me.txtSO.TabStop = False
        Me.txtSO.Text = "SO"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(8, 128)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(88, 16)
        Me.Label21.TabIndex = 323
        Me.Label21.Text = "Find Order No"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Navy
        Me.Label47.Location = New System.Drawing.Point(24, 64)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(80, 24)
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
        Me.btnPrintOneBarCode.Location = New System.Drawing.Point(120, 152)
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
        Me.btnPrintBarCodes.Location = New System.Drawing.Point(8, 152)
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
        Me.tRefresh.Interval = 600000
        '
        'txtTypedSig
        '
        Me.txtTypedSig.BackColor = System.Drawing.Color.MistyRose
        Me.txtTypedSig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTypedSig.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTypedSig.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTypedSig.Location = New System.Drawing.Point(301, 332)
        Me.txtTypedSig.MaxLength = 10
        Me.txtTypedSig.Name = "txtTypedSig"
        Me.txtTypedSig.ReadOnly = True
        Me.txtTypedSig.Size = New System.Drawing.Size(165, 21)
        Me.txtTypedSig.TabIndex = 335
        '
        'frmFactOrders2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(928, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmFactOrders2"
        Me.Text = "frmFactOrders"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.tcFactOrders.ResumeLayout(False)
        Me.cmsTabs.ResumeLayout(False)
        Me.tpOrderNo.ResumeLayout(False)
        Me.pItems.ResumeLayout(False)
        Me.pItems.PerformLayout()
        Me.cmsItems.ResumeLayout(False)
        Me.pOrderNo.ResumeLayout(False)
        Me.pOrderNo.PerformLayout()
        CType(Me.pbSig, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pFactOrders.ResumeLayout(False)
        Me.pList.ResumeLayout(False)
        Me.pOpts.ResumeLayout(False)
        Me.pOpts.PerformLayout()
        Me.pColourKey.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
