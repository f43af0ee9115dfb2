Partial Class frmDispNotes
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDispNotes))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.pSched = New System.Windows.Forms.Panel
        Me.pSun = New System.Windows.Forms.Panel
        Me.tvSun = New System.Windows.Forms.TreeView
        Me.cmsTV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExplodeOrdersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CollapseAllNodesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.TickAllOrderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnTickToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RefreshSelectedDayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ilSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.lblSunDate = New System.Windows.Forms.Label
        Me.lblSun = New System.Windows.Forms.Label
        Me.pSat = New System.Windows.Forms.Panel
        Me.tvSat = New System.Windows.Forms.TreeView
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.lblSatDate = New System.Windows.Forms.Label
        Me.lblSat = New System.Windows.Forms.Label
        Me.pFri = New System.Windows.Forms.Panel
        Me.tvFri = New System.Windows.Forms.TreeView
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblFriDate = New System.Windows.Forms.Label
        Me.lblFri = New System.Windows.Forms.Label
        Me.pThu = New System.Windows.Forms.Panel
        Me.tvThu = New System.Windows.Forms.TreeView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblThuDate = New System.Windows.Forms.Label
        Me.lblThu = New System.Windows.Forms.Label
        Me.pWed = New System.Windows.Forms.Panel
        Me.tvWed = New System.Windows.Forms.TreeView
        Me.pWedTop = New System.Windows.Forms.Panel
        Me.lblWedDate = New System.Windows.Forms.Label
        Me.lblWed = New System.Windows.Forms.Label
        Me.pTue = New System.Windows.Forms.Panel
        Me.tvTue = New System.Windows.Forms.TreeView
        Me.pTueTop = New System.Windows.Forms.Panel
        Me.lblTueDate = New System.Windows.Forms.Label
        Me.lblTue = New System.Windows.Forms.Label
        Me.pMon = New System.Windows.Forms.Panel
        Me.tvMon = New System.Windows.Forms.TreeView
        Me.pMonTop = New System.Windows.Forms.Panel
        Me.lblMonDate = New System.Windows.Forms.Label
        Me.lblMon = New System.Windows.Forms.Label
        Me.pLeft = New System.Windows.Forms.Panel
        Me.Label57 = New System.Windows.Forms.Label
        Me.btnViewColKey = New System.Windows.Forms.Button
        Me.pOpts = New System.Windows.Forms.Panel
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnPrintDelNotes = New System.Windows.Forms.Button
        Me.btnDelNotesDay = New System.Windows.Forms.Button
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.nCopies = New System.Windows.Forms.NumericUpDown
        Me.btnDespatchItems = New System.Windows.Forms.Button
        Me.txtSO = New System.Windows.Forms.TextBox
        Me.btnPrintPreDelNotes = New System.Windows.Forms.Button
        Me.chkboxRepOpt = New System.Windows.Forms.CheckBox
        Me.txtFindSO = New System.Windows.Forms.TextBox
        Me.btnPrintColNotes = New System.Windows.Forms.Button
        Me.btnPrintDelSchedDay = New System.Windows.Forms.Button
        Me.lbDates = New System.Windows.Forms.ListBox
        Me.btnThisWeek = New System.Windows.Forms.Button
        Me.lblStartDate = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.lblNodeCount = New System.Windows.Forms.Label
        Me.lblROUTEID = New System.Windows.Forms.Label
        Me.btnPrintToFollows = New System.Windows.Forms.Button
        Me.btnPrintDelSched = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnBack = New System.Windows.Forms.Button
        Me.btnForward = New System.Windows.Forms.Button
        Me.txtSelRoute = New System.Windows.Forms.TextBox
        Me.txtSelDay = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.cmsOrder = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RefreshItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowDeliveryAddressToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pSched.SuspendLayout()
        Me.pSun.SuspendLayout()
        Me.cmsTV.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.pSat.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.pFri.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pThu.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pWed.SuspendLayout()
        Me.pWedTop.SuspendLayout()
        Me.pTue.SuspendLayout()
        Me.pTueTop.SuspendLayout()
        Me.pMon.SuspendLayout()
        Me.pMonTop.SuspendLayout()
        Me.pLeft.SuspendLayout()
        Me.pOpts.SuspendLayout()
        CType(Me.nCopies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsOrder.SuspendLayout()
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
        Me.Label1.Text = "Delivery/To Follows and Collection Notes"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(968, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.Splitter2)
        Me.pMain.Controls.Add(Me.pSched)
        Me.pMain.Controls.Add(Me.pLeft)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(968, 612)
        Me.pMain.TabIndex = 30
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Enabled = False
        Me.Splitter2.Location = New System.Drawing.Point(0, 128)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Splitter2.Size = New System.Drawing.Size(966, 4)
        Me.Splitter2.TabIndex = 305
        Me.Splitter2.TabStop = False
        '
        'pSched
        '
        Me.pSched.Controls.Add(Me.pSun)
        Me.pSched.Controls.Add(Me.pSat)
        Me.pSched.Controls.Add(Me.pFri)
        Me.pSched.Controls.Add(Me.pThu)
        Me.pSched.Controls.Add(Me.pWed)
        Me.pSched.Controls.Add(Me.pTue)
        Me.pSched.Controls.Add(Me.pMon)
        Me.pSched.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pSched.Location = New System.Drawing.Point(0, 128)
        Me.pSched.Name = "pSched"
        Me.pSched.Size = New System.Drawing.Size(966, 482)
        Me.pSched.TabIndex = 1
        '
        'pSun
        '
        Me.pSun.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pSun.Controls.Add(Me.tvSun)
        Me.pSun.Controls.Add(Me.Panel5)
        Me.pSun.Dock = System.Windows.Forms.DockStyle.Left
        Me.pSun.Location = New System.Drawing.Point(672, 0)
        Me.pSun.Name = "pSun"
        Me.pSun.Size = New System.Drawing.Size(112, 482)
        Me.pSun.TabIndex = 7
        Me.pSun.Visible = False
        '
        'tvSun
        '
        Me.tvSun.BackColor = System.Drawing.Color.MistyRose
        Me.tvSun.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvSun.CheckBoxes = True
        Me.tvSun.ContextMenuStrip = Me.cmsTV
        Me.tvSun.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvSun.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvSun.ForeColor = System.Drawing.Color.Black
        Me.tvSun.FullRowSelect = True
        Me.tvSun.ImageIndex = 0
        Me.tvSun.ImageList = Me.ilSmall
        Me.tvSun.Indent = 20
        Me.tvSun.Location = New System.Drawing.Point(0, 40)
        Me.tvSun.Name = "tvSun"
        Me.tvSun.SelectedImageIndex = 0
        Me.tvSun.ShowNodeToolTips = True
        Me.tvSun.Size = New System.Drawing.Size(110, 440)
        Me.tvSun.TabIndex = 307
        Me.tvSun.TabStop = False
        '
        'cmsTV
        '
        Me.cmsTV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExplodeOrdersToolStripMenuItem, Me.CollapseAllNodesToolStripMenuItem, Me.ToolStripMenuItem1, Me.TickAllOrderToolStripMenuItem, Me.UnTickToolStripMenuItem, Me.RefreshSelectedDayToolStripMenuItem})
        Me.cmsTV.Name = "cmsTV"
        Me.cmsTV.Size = New System.Drawing.Size(184, 120)
        '
        'ExplodeOrdersToolStripMenuItem
        '
        Me.ExplodeOrdersToolStripMenuItem.Name = "ExplodeOrdersToolStripMenuItem"
        Me.ExplodeOrdersToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.ExplodeOrdersToolStripMenuItem.Text = "Explode All Nodes"
        '
        'CollapseAllNodesToolStripMenuItem
        '
        Me.CollapseAllNodesToolStripMenuItem.Name = "CollapseAllNodesToolStripMenuItem"
        Me.CollapseAllNodesToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.CollapseAllNodesToolStripMenuItem.Text = "Collapse All Nodes"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(180, 6)
        '
        'TickAllOrderToolStripMenuItem
        '
        Me.TickAllOrderToolStripMenuItem.Name = "TickAllOrderToolStripMenuItem"
        Me.TickAllOrderToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.TickAllOrderToolStripMenuItem.Text = "Tick All Orders"
        '
        'UnTickToolStripMenuItem
        '
        Me.UnTickToolStripMenuItem.Name = "UnTickToolStripMenuItem"
        Me.UnTickToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.UnTickToolStripMenuItem.Text = "Un-Tick All Orders"
        '
        'RefreshSelectedDayToolStripMenuItem
        '
        Me.RefreshSelectedDayToolStripMenuItem.Name = "RefreshSelectedDayToolStripMenuItem"
        Me.RefreshSelectedDayToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.RefreshSelectedDayToolStripMenuItem.Text = "Refresh Selected Day"
        '
        'ilSmall
        '
        Me.ilSmall.ImageStream = CType(resources.GetObject("ilSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilSmall.Images.SetKeyName(0, "Truck.ico")
        Me.ilSmall.Images.SetKeyName(1, "greenPen.ico")
        Me.ilSmall.Images.SetKeyName(2, "29-4.ico")
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.lblSunDate)
        Me.Panel5.Controls.Add(Me.lblSun)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(110, 40)
        Me.Panel5.TabIndex = 2
        '
        'lblSunDate
        '
        Me.lblSunDate.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lblSunDate.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSunDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSunDate.ForeColor = System.Drawing.Color.Olive
        Me.lblSunDate.Location = New System.Drawing.Point(0, 18)
        Me.lblSunDate.Name = "lblSunDate"
        Me.lblSunDate.Size = New System.Drawing.Size(110, 18)
        Me.lblSunDate.TabIndex = 1
        Me.lblSunDate.Tag = "7"
        Me.lblSunDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSun
        '
        Me.lblSun.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSun.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSun.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSun.ForeColor = System.Drawing.Color.Navy
        Me.lblSun.Location = New System.Drawing.Point(0, 0)
        Me.lblSun.Name = "lblSun"
        Me.lblSun.Size = New System.Drawing.Size(110, 18)
        Me.lblSun.TabIndex = 0
        Me.lblSun.Text = "Sunday"
        Me.lblSun.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pSat
        '
        Me.pSat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pSat.Controls.Add(Me.tvSat)
        Me.pSat.Controls.Add(Me.Panel4)
        Me.pSat.Dock = System.Windows.Forms.DockStyle.Left
        Me.pSat.Location = New System.Drawing.Point(560, 0)
        Me.pSat.Name = "pSat"
        Me.pSat.Size = New System.Drawing.Size(112, 482)
        Me.pSat.TabIndex = 6
        '
        'tvSat
        '
        Me.tvSat.BackColor = System.Drawing.Color.MistyRose
        Me.tvSat.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvSat.CheckBoxes = True
        Me.tvSat.ContextMenuStrip = Me.cmsTV
        Me.tvSat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvSat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvSat.ForeColor = System.Drawing.Color.Black
        Me.tvSat.FullRowSelect = True
        Me.tvSat.ImageIndex = 0
        Me.tvSat.ImageList = Me.ilSmall
        Me.tvSat.Indent = 20
        Me.tvSat.Location = New System.Drawing.Point(0, 40)
        Me.tvSat.Name = "tvSat"
        Me.tvSat.SelectedImageIndex = 0
        Me.tvSat.ShowNodeToolTips = True
        Me.tvSat.Size = New System.Drawing.Size(110, 440)
        Me.tvSat.TabIndex = 307
        Me.tvSat.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lblSatDate)
        Me.Panel4.Controls.Add(Me.lblSat)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(110, 40)
        Me.Panel4.TabIndex = 2
        '
        'lblSatDate
        '
        Me.lblSatDate.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lblSatDate.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSatDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSatDate.ForeColor = System.Drawing.Color.Olive
        Me.lblSatDate.Location = New System.Drawing.Point(0, 18)
        Me.lblSatDate.Name = "lblSatDate"
        Me.lblSatDate.Size = New System.Drawing.Size(110, 18)
        Me.lblSatDate.TabIndex = 1
        Me.lblSatDate.Tag = "6"
        Me.lblSatDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSat
        '
        Me.lblSat.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSat.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSat.ForeColor = System.Drawing.Color.Navy
        Me.lblSat.Location = New System.Drawing.Point(0, 0)
        Me.lblSat.Name = "lblSat"
        Me.lblSat.Size = New System.Drawing.Size(110, 18)
        Me.lblSat.TabIndex = 0
        Me.lblSat.Text = "Saturday"
        Me.lblSat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pFri
        '
        Me.pFri.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pFri.Controls.Add(Me.tvFri)
        Me.pFri.Controls.Add(Me.Panel3)
        Me.pFri.Dock = System.Windows.Forms.DockStyle.Left
        Me.pFri.Location = New System.Drawing.Point(448, 0)
        Me.pFri.Name = "pFri"
        Me.pFri.Size = New System.Drawing.Size(112, 482)
        Me.pFri.TabIndex = 5
        '
        'tvFri
        '
        Me.tvFri.BackColor = System.Drawing.Color.Honeydew
        Me.tvFri.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvFri.CheckBoxes = True
        Me.tvFri.ContextMenuStrip = Me.cmsTV
        Me.tvFri.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvFri.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvFri.ForeColor = System.Drawing.Color.Black
        Me.tvFri.FullRowSelect = True
        Me.tvFri.ImageIndex = 0
        Me.tvFri.ImageList = Me.ilSmall
        Me.tvFri.Indent = 20
        Me.tvFri.Location = New System.Drawing.Point(0, 40)
        Me.tvFri.Name = "tvFri"
        Me.tvFri.SelectedImageIndex = 0
        Me.tvFri.ShowNodeToolTips = True
        Me.tvFri.Size = New System.Drawing.Size(110, 440)
        Me.tvFri.TabIndex = 306
        Me.tvFri.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblFriDate)
        Me.Panel3.Controls.Add(Me.lblFri)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(110, 40)
        Me.Panel3.TabIndex = 2
        '
        'lblFriDate
        '
        Me.lblFriDate.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lblFriDate.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblFriDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFriDate.ForeColor = System.Drawing.Color.Olive
        Me.lblFriDate.Location = New System.Drawing.Point(0, 18)
        Me.lblFriDate.Name = "lblFriDate"
        Me.lblFriDate.Size = New System.Drawing.Size(110, 18)
        Me.lblFriDate.TabIndex = 1
        Me.lblFriDate.Tag = "5"
        Me.lblFriDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFri
        '
        Me.lblFri.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblFri.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblFri.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFri.ForeColor = System.Drawing.Color.Navy
        Me.lblFri.Location = New System.Drawing.Point(0, 0)
        Me.lblFri.Name = "lblFri"
        Me.lblFri.Size = New System.Drawing.Size(110, 18)
        Me.lblFri.TabIndex = 0
        Me.lblFri.Text = "Friday"
        Me.lblFri.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pThu
        '
        Me.pThu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pThu.Controls.Add(Me.tvThu)
        Me.pThu.Controls.Add(Me.Panel2)
        Me.pThu.Dock = System.Windows.Forms.DockStyle.Left
        Me.pThu.Location = New System.Drawing.Point(336, 0)
        Me.pThu.Name = "pThu"
        Me.pThu.Size = New System.Drawing.Size(112, 482)
        Me.pThu.TabIndex = 4
        '
        'tvThu
        '
        Me.tvThu.BackColor = System.Drawing.Color.Honeydew
        Me.tvThu.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvThu.CheckBoxes = True
        Me.tvThu.ContextMenuStrip = Me.cmsTV
        Me.tvThu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvThu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvThu.ForeColor = System.Drawing.Color.Black
        Me.tvThu.FullRowSelect = True
        Me.tvThu.ImageIndex = 0
        Me.tvThu.ImageList = Me.ilSmall
        Me.tvThu.Indent = 20
        Me.tvThu.Location = New System.Drawing.Point(0, 40)
        Me.tvThu.Name = "tvThu"
        Me.tvThu.SelectedImageIndex = 0
        Me.tvThu.ShowNodeToolTips = True
        Me.tvThu.Size = New System.Drawing.Size(110, 440)
        Me.tvThu.TabIndex = 306
        Me.tvThu.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblThuDate)
        Me.Panel2.Controls.Add(Me.lblThu)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(110, 40)
        Me.Panel2.TabIndex = 2
        '
        'lblThuDate
        '
        Me.lblThuDate.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lblThuDate.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblThuDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThuDate.ForeColor = System.Drawing.Color.Olive
        Me.lblThuDate.Location = New System.Drawing.Point(0, 18)
        Me.lblThuDate.Name = "lblThuDate"
        Me.lblThuDate.Size = New System.Drawing.Size(110, 18)
        Me.lblThuDate.TabIndex = 1
        Me.lblThuDate.Tag = "4"
        Me.lblThuDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblThu
        '
        Me.lblThu.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblThu.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblThu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThu.ForeColor = System.Drawing.Color.Navy
        Me.lblThu.Location = New System.Drawing.Point(0, 0)
        Me.lblThu.Name = "lblThu"
        Me.lblThu.Size = New System.Drawing.Size(110, 18)
        Me.lblThu.TabIndex = 0
        Me.lblThu.Text = "Thursday"
        Me.lblThu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pWed
        '
        Me.pWed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pWed.Controls.Add(Me.tvWed)
        Me.pWed.Controls.Add(Me.pWedTop)
        Me.pWed.Dock = System.Windows.Forms.DockStyle.Left
        Me.pWed.Location = New System.Drawing.Point(224, 0)
        Me.pWed.Name = "pWed"
        Me.pWed.Size = New System.Drawing.Size(112, 482)
        Me.pWed.TabIndex = 3
        '
        'tvWed
        '
        Me.tvWed.BackColor = System.Drawing.Color.Honeydew
        Me.tvWed.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvWed.CheckBoxes = True
        Me.tvWed.ContextMenuStrip = Me.cmsTV
        Me.tvWed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvWed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvWed.ForeColor = System.Drawing.Color.Black
        Me.tvWed.FullRowSelect = True
        Me.tvWed.ImageIndex = 0
        Me.tvWed.ImageList = Me.ilSmall
        Me.tvWed.Indent = 20
        Me.tvWed.Location = New System.Drawing.Point(0, 40)
        Me.tvWed.Name = "tvWed"
        Me.tvWed.SelectedImageIndex = 0
        Me.tvWed.ShowNodeToolTips = True
        Me.tvWed.Size = New System.Drawing.Size(110, 440)
        Me.tvWed.TabIndex = 306
        Me.tvWed.TabStop = False
        '
        'pWedTop
        '
        Me.pWedTop.Controls.Add(Me.lblWedDate)
        Me.pWedTop.Controls.Add(Me.lblWed)
        Me.pWedTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pWedTop.Location = New System.Drawing.Point(0, 0)
        Me.pWedTop.Name = "pWedTop"
        Me.pWedTop.Size = New System.Drawing.Size(110, 40)
        Me.pWedTop.TabIndex = 2
        '
        'lblWedDate
        '
        Me.lblWedDate.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lblWedDate.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblWedDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWedDate.ForeColor = System.Drawing.Color.Olive
        Me.lblWedDate.Location = New System.Drawing.Point(0, 18)
        Me.lblWedDate.Name = "lblWedDate"
        Me.lblWedDate.Size = New System.Drawing.Size(110, 18)
        Me.lblWedDate.TabIndex = 1
        Me.lblWedDate.Tag = "3"
        Me.lblWedDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWed
        '
        Me.lblWed.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblWed.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblWed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWed.ForeColor = System.Drawing.Color.Navy
        Me.lblWed.Location = New System.Drawing.Point(0, 0)
        Me.lblWed.Name = "lblWed"
        Me.lblWed.Size = New System.Drawing.Size(110, 18)
        Me.lblWed.TabIndex = 0
        Me.lblWed.Text = "Wednesday"
        Me.lblWed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pTue
        '
        Me.pTue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTue.Controls.Add(Me.tvTue)
        Me.pTue.Controls.Add(Me.pTueTop)
        Me.pTue.Dock = System.Windows.Forms.DockStyle.Left
        Me.pTue.Location = New System.Drawing.Point(112, 0)
        Me.pTue.Name = "pTue"
        Me.pTue.Size = New System.Drawing.Size(112, 482)
        Me.pTue.TabIndex = 2
        '
        'tvTue
        '
        Me.tvTue.BackColor = System.Drawing.Color.Honeydew
        Me.tvTue.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvTue.CheckBoxes = True
        Me.tvTue.ContextMenuStrip = Me.cmsTV
        Me.tvTue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvTue.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvTue.ForeColor = System.Drawing.Color.Black
        Me.tvTue.FullRowSelect = True
        Me.tvTue.ImageIndex = 0
        Me.tvTue.ImageList = Me.ilSmall
        Me.tvTue.Indent = 20
        Me.tvTue.Location = New System.Drawing.Point(0, 40)
        Me.tvTue.Name = "tvTue"
        Me.tvTue.SelectedImageIndex = 0
        Me.tvTue.ShowNodeToolTips = True
        Me.tvTue.Size = New System.Drawing.Size(110, 440)
        Me.tvTue.TabIndex = 306
        Me.tvTue.TabStop = False
        '
        'pTueTop
        '
        Me.pTueTop.Controls.Add(Me.lblTueDate)
        Me.pTueTop.Controls.Add(Me.lblTue)
        Me.pTueTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTueTop.Location = New System.Drawing.Point(0, 0)
        Me.pTueTop.Name = "pTueTop"
        Me.pTueTop.Size = New System.Drawing.Size(110, 40)
        Me.pTueTop.TabIndex = 1
        '
        'lblTueDate
        '
        Me.lblTueDate.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lblTueDate.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTueDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTueDate.ForeColor = System.Drawing.Color.Olive
        Me.lblTueDate.Location = New System.Drawing.Point(0, 18)
        Me.lblTueDate.Name = "lblTueDate"
        Me.lblTueDate.Size = New System.Drawing.Size(110, 18)
        Me.lblTueDate.TabIndex = 1
        Me.lblTueDate.Tag = "2"
        Me.lblTueDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTue
        '
        Me.lblTue.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTue.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTue.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTue.ForeColor = System.Drawing.Color.Navy
        Me.lblTue.Location = New System.Drawing.Point(0, 0)
        Me.lblTue.Name = "lblTue"
        Me.lblTue.Size = New System.Drawing.Size(110, 18)
        Me.lblTue.TabIndex = 0
        Me.lblTue.Text = "Tuesday"
        Me.lblTue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pMon
        '
        Me.pMon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMon.Controls.Add(Me.tvMon)
        Me.pMon.Controls.Add(Me.pMonTop)
        Me.pMon.Dock = System.Windows.Forms.DockStyle.Left
        Me.pMon.Location = New System.Drawing.Point(0, 0)
        Me.pMon.Name = "pMon"
        Me.pMon.Size = New System.Drawing.Size(112, 482)
        Me.pMon.TabIndex = 1
        '
        'tvMon
        '
        Me.tvMon.BackColor = System.Drawing.Color.Honeydew
        Me.tvMon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvMon.CheckBoxes = True
        Me.tvMon.ContextMenuStrip = Me.cmsTV
        Me.tvMon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvMon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvMon.ForeColor = System.Drawing.Color.Black
        Me.tvMon.FullRowSelect = True
        Me.tvMon.ImageIndex = 0
        Me.tvMon.ImageList = Me.ilSmall
        Me.tvMon.Indent = 20
        Me.tvMon.Location = New System.Drawing.Point(0, 40)
        Me.tvMon.Name = "tvMon"
        Me.tvMon.SelectedImageIndex = 0
        Me.tvMon.ShowNodeToolTips = True
        Me.tvMon.Size = New System.Drawing.Size(110, 440)
        Me.tvMon.TabIndex = 305
        Me.tvMon.TabStop = False
        '
        'pMonTop
        '
        Me.pMonTop.Controls.Add(Me.lblMonDate)
        Me.pMonTop.Controls.Add(Me.lblMon)
        Me.pMonTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pMonTop.Location = New System.Drawing.Point(0, 0)
        Me.pMonTop.Name = "pMonTop"
        Me.pMonTop.Size = New System.Drawing.Size(110, 40)
        Me.pMonTop.TabIndex = 0
        '
        'lblMonDate
        '
        Me.lblMonDate.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lblMonDate.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblMonDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonDate.ForeColor = System.Drawing.Color.Olive
        Me.lblMonDate.Location = New System.Drawing.Point(0, 18)
        Me.lblMonDate.Name = "lblMonDate"
        Me.lblMonDate.Size = New System.Drawing.Size(110, 18)
        Me.lblMonDate.TabIndex = 1
        Me.lblMonDate.Tag = "1"
        Me.lblMonDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMon
        '
        Me.lblMon.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblMon.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblMon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMon.ForeColor = System.Drawing.Color.Navy
        Me.lblMon.Location = New System.Drawing.Point(0, 0)
        Me.lblMon.Name = "lblMon"
        Me.lblMon.Size = New System.Drawing.Size(110, 18)
        Me.lblMon.TabIndex = 0
        Me.lblMon.Text = "Monday"
        Me.lblMon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pLeft
        '
        Me.pLeft.Controls.Add(Me.Label57)
        Me.pLeft.Controls.Add(Me.btnViewColKey)
        Me.pLeft.Controls.Add(Me.pOpts)
        Me.pLeft.Controls.Add(Me.Label12)
        Me.pLeft.Controls.Add(Me.nCopies)
        Me.pLeft.Controls.Add(Me.btnDespatchItems)
        Me.pLeft.Controls.Add(Me.txtSO)
        Me.pLeft.Controls.Add(Me.btnPrintPreDelNotes)
        Me.pLeft.Controls.Add(Me.chkboxRepOpt)
        Me.pLeft.Controls.Add(Me.txtFindSO)
        Me.pLeft.Controls.Add(Me.btnPrintColNotes)
        Me.pLeft.Controls.Add(Me.btnPrintDelSchedDay)
        Me.pLeft.Controls.Add(Me.lbDates)
        Me.pLeft.Controls.Add(Me.btnThisWeek)
        Me.pLeft.Controls.Add(Me.lblStartDate)
        Me.pLeft.Controls.Add(Me.Label7)
        Me.pLeft.Controls.Add(Me.Label6)
        Me.pLeft.Controls.Add(Me.dtpTo)
        Me.pLeft.Controls.Add(Me.dtpFrom)
        Me.pLeft.Controls.Add(Me.lblNodeCount)
        Me.pLeft.Controls.Add(Me.lblROUTEID)
        Me.pLeft.Controls.Add(Me.btnPrintToFollows)
        Me.pLeft.Controls.Add(Me.btnPrintDelSched)
        Me.pLeft.Controls.Add(Me.btnRefresh)
        Me.pLeft.Controls.Add(Me.btnBack)
        Me.pLeft.Controls.Add(Me.btnForward)
        Me.pLeft.Controls.Add(Me.txtSelRoute)
        Me.pLeft.Controls.Add(Me.txtSelDay)
        Me.pLeft.Controls.Add(Me.Label3)
        Me.pLeft.Controls.Add(Me.Label2)
        Me.pLeft.Controls.Add(Me.Label68)
        Me.pLeft.Dock = System.Windows.Forms.DockStyle.Top
        Me.pLeft.Location = New System.Drawing.Point(0, 0)
        Me.pLeft.Name = "pLeft"
        Me.pLeft.Size = New System.Drawing.Size(966, 128)
        Me.pLeft.TabIndex = 0
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Navy
        Me.Label57.Location = New System.Drawing.Point(606, 78)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(37, 16)
        Me.Label57.TabIndex = 340
        Me.Label57.Text = "Find"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnViewColKey
        '
        Me.btnViewColKey.BackColor = System.Drawing.Color.White
        Me.btnViewColKey.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewColKey.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewColKey.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnViewColKey.Location = New System.Drawing.Point(606, 38)
        Me.btnViewColKey.Name = "btnViewColKey"
        Me.btnViewColKey.Size = New System.Drawing.Size(112, 32)
        Me.btnViewColKey.TabIndex = 346
        Me.btnViewColKey.TabStop = False
        Me.btnViewColKey.Text = "View Colour Key"
        Me.btnViewColKey.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnViewColKey.UseVisualStyleBackColor = False
        '
        'pOpts
        '
        Me.pOpts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pOpts.Controls.Add(Me.Label13)
        Me.pOpts.Controls.Add(Me.Label11)
        Me.pOpts.Controls.Add(Me.Label10)
        Me.pOpts.Controls.Add(Me.btnPrintDelNotes)
        Me.pOpts.Controls.Add(Me.btnDelNotesDay)
        Me.pOpts.Controls.Add(Me.Label31)
        Me.pOpts.Controls.Add(Me.Label35)
        Me.pOpts.Controls.Add(Me.Label9)
        Me.pOpts.Controls.Add(Me.Label8)
        Me.pOpts.Controls.Add(Me.Label29)
        Me.pOpts.Controls.Add(Me.Label22)
        Me.pOpts.Controls.Add(Me.Label5)
        Me.pOpts.Controls.Add(Me.Label30)
        Me.pOpts.Controls.Add(Me.Label4)
        Me.pOpts.Controls.Add(Me.Label26)
        Me.pOpts.Controls.Add(Me.Label25)
        Me.pOpts.Controls.Add(Me.Label23)
        Me.pOpts.Controls.Add(Me.Label24)
        Me.pOpts.Location = New System.Drawing.Point(126, 0)
        Me.pOpts.Name = "pOpts"
        Me.pOpts.Size = New System.Drawing.Size(326, 128)
        Me.pOpts.TabIndex = 326
        Me.pOpts.Visible = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.SkyBlue
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Green
        Me.Label13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label13.ImageIndex = 1
        Me.Label13.ImageList = Me.ilSmall
        Me.Label13.Location = New System.Drawing.Point(0, 96)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 27)
        Me.Label13.TabIndex = 344
        Me.Label13.Text = "Orders added to schedule today"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Yellow
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Green
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.ImageIndex = 1
        Me.Label11.ImageList = Me.ilSmall
        Me.Label11.Location = New System.Drawing.Point(0, 80)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 16)
        Me.Label11.TabIndex = 343
        Me.Label11.Text = "In Storage Orders"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Black
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label10.ImageIndex = 1
        Me.Label10.ImageList = Me.ilSmall
        Me.Label10.Location = New System.Drawing.Point(0, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 16)
        Me.Label10.TabIndex = 342
        Me.Label10.Text = "To Follow Orders"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnPrintDelNotes
        '
        Me.btnPrintDelNotes.BackColor = System.Drawing.Color.White
        Me.btnPrintDelNotes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintDelNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintDelNotes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintDelNotes.Location = New System.Drawing.Point(200, 88)
        Me.btnPrintDelNotes.Name = "btnPrintDelNotes"
        Me.btnPrintDelNotes.Size = New System.Drawing.Size(120, 32)
        Me.btnPrintDelNotes.TabIndex = 318
        Me.btnPrintDelNotes.TabStop = False
        Me.btnPrintDelNotes.Text = "Print Del Notes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for Ticked Orders"
        Me.btnPrintDelNotes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrintDelNotes.UseVisualStyleBackColor = False
        Me.btnPrintDelNotes.Visible = False
        '
        'btnDelNotesDay
        '
        Me.btnDelNotesDay.BackColor = System.Drawing.Color.White
        Me.btnDelNotesDay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelNotesDay.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelNotesDay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelNotesDay.Location = New System.Drawing.Point(200, 64)
        Me.btnDelNotesDay.Name = "btnDelNotesDay"
        Me.btnDelNotesDay.Size = New System.Drawing.Size(112, 32)
        Me.btnDelNotesDay.TabIndex = 319
        Me.btnDelNotesDay.TabStop = False
        Me.btnDelNotesDay.Text = "Print Del Notes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for Selected Day"
        Me.btnDelNotesDay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelNotesDay.UseVisualStyleBackColor = False
        Me.btnDelNotesDay.Visible = False
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.DarkGray
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(200, 48)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(128, 14)
        Me.Label31.TabIndex = 331
        Me.Label31.Text = "Missing/Damaged"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.YellowGreen
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(72, 48)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(128, 14)
        Me.Label35.TabIndex = 191
        Me.Label35.Text = "Item In Bay"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Magenta
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.ImageIndex = 1
        Me.Label9.ImageList = Me.ilSmall
        Me.Label9.Location = New System.Drawing.Point(144, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(184, 16)
        Me.Label9.TabIndex = 329
        Me.Label9.Text = "Orders in Purple - Collections"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.ImageIndex = 1
        Me.Label8.ImageList = Me.ilSmall
        Me.Label8.Location = New System.Drawing.Point(144, 96)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(192, 16)
        Me.Label8.TabIndex = 328
        Me.Label8.Text = "Orders in Blue - Replacements"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(200, 16)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(128, 16)
        Me.Label29.TabIndex = 327
        Me.Label29.Text = "Item Despatched"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.MistyRose
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(200, 32)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(128, 16)
        Me.Label22.TabIndex = 183
        Me.Label22.Text = "Item No Status"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.ImageIndex = 1
        Me.Label5.ImageList = Me.ilSmall
        Me.Label5.Location = New System.Drawing.Point(144, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(176, 16)
        Me.Label5.TabIndex = 325
        Me.Label5.Text = "Orders in Red - Items to Follow"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.LightBlue
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(200, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(128, 16)
        Me.Label30.TabIndex = 326
        Me.Label30.Text = "Item Awaiting Del"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Green
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.ImageIndex = 1
        Me.Label4.ImageList = Me.ilSmall
        Me.Label4.Location = New System.Drawing.Point(144, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(126, 16)
        Me.Label4.TabIndex = 324
        Me.Label4.Text = "Orders in Green - Ok"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(0, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(72, 32)
        Me.Label26.TabIndex = 184
        Me.Label26.Text = "Item Colour Key"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Red
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(72, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(128, 16)
        Me.Label25.TabIndex = 180
        Me.Label25.Text = "Item Picked"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.LimeGreen
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(72, 32)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(128, 16)
        Me.Label23.TabIndex = 182
        Me.Label23.Text = "Item Packed"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Orange
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(72, 16)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(128, 16)
        Me.Label24.TabIndex = 181
        Me.Label24.Text = "Item Assembled"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(16, 108)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(104, 16)
        Me.Label12.TabIndex = 345
        Me.Label12.Text = "Del Note Copies"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nCopies
        '
        Me.nCopies.BackColor = System.Drawing.Color.Honeydew
        Me.nCopies.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nCopies.Location = New System.Drawing.Point(120, 104)
        Me.nCopies.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nCopies.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nCopies.Name = "nCopies"
        Me.nCopies.Size = New System.Drawing.Size(40, 21)
        Me.nCopies.TabIndex = 8
        Me.nCopies.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'btnDespatchItems
        '
        Me.btnDespatchItems.BackColor = System.Drawing.Color.White
        Me.btnDespatchItems.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDespatchItems.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDespatchItems.ForeColor = System.Drawing.Color.Red
        Me.btnDespatchItems.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDespatchItems.Location = New System.Drawing.Point(168, 88)
        Me.btnDespatchItems.Name = "btnDespatchItems"
        Me.btnDespatchItems.Size = New System.Drawing.Size(144, 34)
        Me.btnDespatchItems.TabIndex = 344
        Me.btnDespatchItems.TabStop = False
        Me.btnDespatchItems.Text = "Mark all Ticked Items as Despatched"
        Me.btnDespatchItems.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDespatchItems.UseVisualStyleBackColor = False
        '
        'txtSO
        '
        Me.txtSO.BackColor = System.Drawing.Color.Honeydew
        Me.txtSO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSO.Location = New System.Drawing.Point(609, 97)
        Me.txtSO.MaxLength = 25
        Me.txtSO.Name = "txtSO"
        Me.txtSO.ReadOnly = True
        Me.txtSO.Size = New System.Drawing.Size(22, 21)
        Me.txtSO.TabIndex = 339
        Me.txtSO.TabStop = False
        Me.txtSO.Tag = ""
        Me.txtSO.Text = "SO"
        Me.txtSO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnPrintPreDelNotes
        '
        Me.btnPrintPreDelNotes.BackColor = System.Drawing.Color.White
        Me.btnPrintPreDelNotes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintPreDelNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintPreDelNotes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintPreDelNotes.Location = New System.Drawing.Point(168, 40)
        Me.btnPrintPreDelNotes.Name = "btnPrintPreDelNotes"
        Me.btnPrintPreDelNotes.Size = New System.Drawing.Size(144, 32)
        Me.btnPrintPreDelNotes.TabIndex = 343
        Me.btnPrintPreDelNotes.TabStop = False
        Me.btnPrintPreDelNotes.Text = "Print Del Notes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for Ticked Orders"
        Me.btnPrintPreDelNotes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrintPreDelNotes.UseVisualStyleBackColor = False
        '
        'chkboxRepOpt
        '
        Me.chkboxRepOpt.Checked = True
        Me.chkboxRepOpt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkboxRepOpt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxRepOpt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxRepOpt.ForeColor = System.Drawing.Color.Navy
        Me.chkboxRepOpt.Location = New System.Drawing.Point(472, 70)
        Me.chkboxRepOpt.Name = "chkboxRepOpt"
        Me.chkboxRepOpt.Size = New System.Drawing.Size(156, 18)
        Me.chkboxRepOpt.TabIndex = 342
        Me.chkboxRepOpt.Text = "Use Grouped Report"
        Me.chkboxRepOpt.UseVisualStyleBackColor = True
        '
        'txtFindSO
        '
        Me.txtFindSO.BackColor = System.Drawing.Color.Honeydew
        Me.txtFindSO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindSO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindSO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindSO.Location = New System.Drawing.Point(630, 97)
        Me.txtFindSO.MaxLength = 12
        Me.txtFindSO.Name = "txtFindSO"
        Me.txtFindSO.Size = New System.Drawing.Size(88, 21)
        Me.txtFindSO.TabIndex = 341
        Me.txtFindSO.Tag = ""
        '
        'btnPrintColNotes
        '
        Me.btnPrintColNotes.BackColor = System.Drawing.Color.White
        Me.btnPrintColNotes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintColNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintColNotes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintColNotes.Location = New System.Drawing.Point(320, 40)
        Me.btnPrintColNotes.Name = "btnPrintColNotes"
        Me.btnPrintColNotes.Size = New System.Drawing.Size(144, 32)
        Me.btnPrintColNotes.TabIndex = 338
        Me.btnPrintColNotes.TabStop = False
        Me.btnPrintColNotes.Text = "Print Collection Notes for Ticked Orders"
        Me.btnPrintColNotes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrintColNotes.UseVisualStyleBackColor = False
        '
        'btnPrintDelSchedDay
        '
        Me.btnPrintDelSchedDay.BackColor = System.Drawing.Color.White
        Me.btnPrintDelSchedDay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintDelSchedDay.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintDelSchedDay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintDelSchedDay.Location = New System.Drawing.Point(472, 38)
        Me.btnPrintDelSchedDay.Name = "btnPrintDelSchedDay"
        Me.btnPrintDelSchedDay.Size = New System.Drawing.Size(128, 32)
        Me.btnPrintDelSchedDay.TabIndex = 337
        Me.btnPrintDelSchedDay.TabStop = False
        Me.btnPrintDelSchedDay.Text = "Print Del Schedule" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for Selected Day"
        Me.btnPrintDelSchedDay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrintDelSchedDay.UseVisualStyleBackColor = False
        '
        'lbDates
        '
        Me.lbDates.BackColor = System.Drawing.Color.MistyRose
        Me.lbDates.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbDates.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDates.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbDates.FormattingEnabled = True
        Me.lbDates.Location = New System.Drawing.Point(272, 0)
        Me.lbDates.Name = "lbDates"
        Me.lbDates.Size = New System.Drawing.Size(96, 15)
        Me.lbDates.TabIndex = 336
        Me.lbDates.Visible = False
        '
        'btnThisWeek
        '
        Me.btnThisWeek.BackColor = System.Drawing.Color.White
        Me.btnThisWeek.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnThisWeek.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnThisWeek.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnThisWeek.Location = New System.Drawing.Point(10, 36)
        Me.btnThisWeek.Name = "btnThisWeek"
        Me.btnThisWeek.Size = New System.Drawing.Size(87, 21)
        Me.btnThisWeek.TabIndex = 335
        Me.btnThisWeek.TabStop = False
        Me.btnThisWeek.Text = "This Week"
        Me.btnThisWeek.UseVisualStyleBackColor = False
        '
        'lblStartDate
        '
        Me.lblStartDate.BackColor = System.Drawing.Color.MistyRose
        Me.lblStartDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStartDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblStartDate.Location = New System.Drawing.Point(32, 16)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(105, 21)
        Me.lblStartDate.TabIndex = 334
        Me.lblStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(8, 82)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 16)
        Me.Label7.TabIndex = 333
        Me.Label7.Text = "To"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(8, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 16)
        Me.Label6.TabIndex = 332
        Me.Label6.Text = "From"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpTo
        '
        Me.dtpTo.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTo.Location = New System.Drawing.Point(64, 82)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(96, 21)
        Me.dtpTo.TabIndex = 331
        Me.dtpTo.TabStop = False
        '
        'dtpFrom
        '
        Me.dtpFrom.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFrom.Location = New System.Drawing.Point(64, 60)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(96, 21)
        Me.dtpFrom.TabIndex = 330
        Me.dtpFrom.TabStop = False
        '
        'lblNodeCount
        '
        Me.lblNodeCount.BackColor = System.Drawing.Color.Transparent
        Me.lblNodeCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNodeCount.ForeColor = System.Drawing.Color.Navy
        Me.lblNodeCount.Location = New System.Drawing.Point(576, 0)
        Me.lblNodeCount.Name = "lblNodeCount"
        Me.lblNodeCount.Size = New System.Drawing.Size(49, 16)
        Me.lblNodeCount.TabIndex = 329
        Me.lblNodeCount.Text = "0"
        Me.lblNodeCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNodeCount.Visible = False
        '
        'lblROUTEID
        '
        Me.lblROUTEID.BackColor = System.Drawing.Color.Transparent
        Me.lblROUTEID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblROUTEID.ForeColor = System.Drawing.Color.Navy
        Me.lblROUTEID.Location = New System.Drawing.Point(488, 0)
        Me.lblROUTEID.Name = "lblROUTEID"
        Me.lblROUTEID.Size = New System.Drawing.Size(120, 16)
        Me.lblROUTEID.TabIndex = 328
        Me.lblROUTEID.Text = "0"
        Me.lblROUTEID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblROUTEID.Visible = False
        '
        'btnPrintToFollows
        '
        Me.btnPrintToFollows.BackColor = System.Drawing.Color.White
        Me.btnPrintToFollows.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintToFollows.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintToFollows.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintToFollows.Location = New System.Drawing.Point(320, 88)
        Me.btnPrintToFollows.Name = "btnPrintToFollows"
        Me.btnPrintToFollows.Size = New System.Drawing.Size(144, 34)
        Me.btnPrintToFollows.TabIndex = 327
        Me.btnPrintToFollows.TabStop = False
        Me.btnPrintToFollows.Text = "Print To Follows Between Dates"
        Me.btnPrintToFollows.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrintToFollows.UseVisualStyleBackColor = False
        '
        'btnPrintDelSched
        '
        Me.btnPrintDelSched.BackColor = System.Drawing.Color.White
        Me.btnPrintDelSched.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintDelSched.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintDelSched.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintDelSched.Location = New System.Drawing.Point(472, 88)
        Me.btnPrintDelSched.Name = "btnPrintDelSched"
        Me.btnPrintDelSched.Size = New System.Drawing.Size(128, 32)
        Me.btnPrintDelSched.TabIndex = 319
        Me.btnPrintDelSched.TabStop = False
        Me.btnPrintDelSched.Text = "Print Del Schedule" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for Selected Route"
        Me.btnPrintDelSched.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrintDelSched.UseVisualStyleBackColor = False
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.White
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.Location = New System.Drawing.Point(96, 36)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(64, 21)
        Me.btnRefresh.TabIndex = 323
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'btnBack
        '
        Me.btnBack.BackColor = System.Drawing.Color.White
        Me.btnBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBack.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBack.Location = New System.Drawing.Point(10, 16)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(24, 21)
        Me.btnBack.TabIndex = 322
        Me.btnBack.TabStop = False
        Me.btnBack.Text = "<"
        Me.btnBack.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBack.UseVisualStyleBackColor = False
        '
        'btnForward
        '
        Me.btnForward.BackColor = System.Drawing.Color.White
        Me.btnForward.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForward.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnForward.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnForward.Location = New System.Drawing.Point(136, 16)
        Me.btnForward.Name = "btnForward"
        Me.btnForward.Size = New System.Drawing.Size(24, 21)
        Me.btnForward.TabIndex = 321
        Me.btnForward.TabStop = False
        Me.btnForward.Text = ">"
        Me.btnForward.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnForward.UseVisualStyleBackColor = False
        '
        'txtSelRoute
        '
        Me.txtSelRoute.BackColor = System.Drawing.Color.MistyRose
        Me.txtSelRoute.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSelRoute.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSelRoute.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSelRoute.Location = New System.Drawing.Point(376, 16)
        Me.txtSelRoute.MaxLength = 12
        Me.txtSelRoute.Name = "txtSelRoute"
        Me.txtSelRoute.ReadOnly = True
        Me.txtSelRoute.Size = New System.Drawing.Size(200, 21)
        Me.txtSelRoute.TabIndex = 317
        Me.txtSelRoute.TabStop = False
        Me.txtSelRoute.Tag = ""
        '
        'txtSelDay
        '
        Me.txtSelDay.BackColor = System.Drawing.Color.MistyRose
        Me.txtSelDay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSelDay.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSelDay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSelDay.Location = New System.Drawing.Point(168, 16)
        Me.txtSelDay.MaxLength = 12
        Me.txtSelDay.Name = "txtSelDay"
        Me.txtSelDay.ReadOnly = True
        Me.txtSelDay.Size = New System.Drawing.Size(200, 21)
        Me.txtSelDay.TabIndex = 316
        Me.txtSelDay.TabStop = False
        Me.txtSelDay.Tag = ""
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(376, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 16)
        Me.Label3.TabIndex = 312
        Me.Label3.Text = "Selected Route"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(168, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 16)
        Me.Label2.TabIndex = 311
        Me.Label2.Text = "Selected Day"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Navy
        Me.Label68.Location = New System.Drawing.Point(24, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(120, 16)
        Me.Label68.TabIndex = 310
        Me.Label68.Text = "Week Commencing"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmsOrder
        '
        Me.cmsOrder.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshItemsToolStripMenuItem, Me.ShowDeliveryAddressToolStripMenuItem})
        Me.cmsOrder.Name = "cmsOrder"
        Me.cmsOrder.Size = New System.Drawing.Size(194, 48)
        '
        'RefreshItemsToolStripMenuItem
        '
        Me.RefreshItemsToolStripMenuItem.Name = "RefreshItemsToolStripMenuItem"
        Me.RefreshItemsToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.RefreshItemsToolStripMenuItem.Text = "Refresh Items"
        '
        'ShowDeliveryAddressToolStripMenuItem
        '
        Me.ShowDeliveryAddressToolStripMenuItem.Name = "ShowDeliveryAddressToolStripMenuItem"
        Me.ShowDeliveryAddressToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ShowDeliveryAddressToolStripMenuItem.Text = "Show Delivery Address"
        '
        'frmDispNotes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(968, 640)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDispNotes"
        Me.Text = "frmDispNotes"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pSched.ResumeLayout(False)
        Me.pSun.ResumeLayout(False)
        Me.cmsTV.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.pSat.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.pFri.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.pThu.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pWed.ResumeLayout(False)
        Me.pWedTop.ResumeLayout(False)
        Me.pTue.ResumeLayout(False)
        Me.pTueTop.ResumeLayout(False)
        Me.pMon.ResumeLayout(False)
        Me.pMonTop.ResumeLayout(False)
        Me.pLeft.ResumeLayout(False)
        Me.pLeft.PerformLayout()
        Me.pOpts.ResumeLayout(False)
        CType(Me.nCopies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsOrder.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
