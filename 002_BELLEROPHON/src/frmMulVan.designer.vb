Partial Class frmMulVan
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.tcMullVan = New System.Windows.Forms.TabControl
        Me.tpVen = New System.Windows.Forms.TabPage
        Me.pVenCut = New System.Windows.Forms.Panel
        Me.lvVenDone = New System.Windows.Forms.ListView
        Me.ColumnHeader37 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader38 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader39 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader40 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader41 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader42 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader43 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader44 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader45 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader46 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.cmsCopy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TickAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnTickAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.dtpVen = New System.Windows.Forms.DateTimePicker
        Me.btnUndoVen = New System.Windows.Forms.Button
        Me.pVenToCut = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnVenCut = New System.Windows.Forms.Button
        Me.btnVenDone = New System.Windows.Forms.Button
        Me.btnRefVen = New System.Windows.Forms.Button
        Me.lvVen = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader57 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.cmsCopyandBOM = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsViewBOM = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TickAllToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.UnTickAllToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Label5 = New System.Windows.Forms.Label
        Me.tpMull = New System.Windows.Forms.TabPage
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.lvMullDone = New System.Windows.Forms.ListView
        Me.ColumnHeader72 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader73 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader74 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader75 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader76 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader77 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader78 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader80 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.pMullBot = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.dtpMullions = New System.Windows.Forms.DateTimePicker
        Me.btnUndoMull = New System.Windows.Forms.Button
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.lvMull = New System.Windows.Forms.ListView
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader36 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader79 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.btnAddMulls = New System.Windows.Forms.Button
        Me.btnMullCut = New System.Windows.Forms.Button
        Me.btnRefMull = New System.Windows.Forms.Button
        Me.btnMullDone = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.tpSpecials = New System.Windows.Forms.TabPage
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.lvSpecialsDone = New System.Windows.Forms.ListView
        Me.ColumnHeader59 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader60 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader61 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader62 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader63 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader64 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader65 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader66 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader67 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader69 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader71 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.pSpecBot = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.dtpSpecials = New System.Windows.Forms.DateTimePicker
        Me.btnUndoSpec = New System.Windows.Forms.Button
        Me.pSpecialsToCut = New System.Windows.Forms.Panel
        Me.lvSpecials = New System.Windows.Forms.ListView
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader25 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader26 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader27 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader28 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader29 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader30 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader31 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader32 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader68 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader70 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.btnRefSpec = New System.Windows.Forms.Button
        Me.btnSpecCut = New System.Windows.Forms.Button
        Me.btnSpecDone = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.tpSpray = New System.Windows.Forms.TabPage
        Me.lvSprayDone = New System.Windows.Forms.ListView
        Me.ColumnHeader47 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader48 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader49 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader50 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader51 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader52 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader53 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader54 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader55 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader56 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.dtpSpray = New System.Windows.Forms.DateTimePicker
        Me.btnUndoSpray = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lvSpray = New System.Windows.Forms.ListView
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader33 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader34 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader35 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader58 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.pSprayBot = New System.Windows.Forms.Panel
        Me.btnSprayCut = New System.Windows.Forms.Button
        Me.btnSprayDone = New System.Windows.Forms.Button
        Me.btnRefSpray = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.pLeft = New System.Windows.Forms.Panel
        Me.pList = New System.Windows.Forms.Panel
        Me.lviewFactOrders = New System.Windows.Forms.ListView
        Me.OrderNo = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colour = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ActDelDate = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.btnCreate = New System.Windows.Forms.Button
        Me.lblOrderCount = New System.Windows.Forms.Label
        Me.pOpts = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboxMainType = New System.Windows.Forms.ComboBox
        Me.txtFindOrder = New System.Windows.Forms.TextBox
        Me.txtSO = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.cboxOrdType = New System.Windows.Forms.ComboBox
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.btnRefreshList = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.tcMullVan.SuspendLayout()
        Me.tpVen.SuspendLayout()
        Me.pVenCut.SuspendLayout()
        Me.cmsCopy.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pVenToCut.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.cmsCopyandBOM.SuspendLayout()
        Me.tpMull.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.pMullBot.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.tpSpecials.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.pSpecBot.SuspendLayout()
        Me.pSpecialsToCut.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.tpSpray.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pSprayBot.SuspendLayout()
        Me.pLeft.SuspendLayout()
        Me.pList.SuspendLayout()
        Me.pOpts.SuspendLayout()
        Me.SuspendLayout()
        'pTop
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(928, 20)
        Me.pTop.TabIndex = 3
        'Label1
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(926, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Veneers, Mullions, Specials & SprayShop"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.UseMnemonic = False
        'Splitter4
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(928, 4)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        'pMain
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.Splitter1)
        Me.pMain.Controls.Add(Me.tcMullVan)
        Me.pMain.Controls.Add(Me.pLeft)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 24)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(928, 568)
        Me.pMain.TabIndex = 30
        'Splitter1
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter1.Location = New System.Drawing.Point(256, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(4, 566)
        Me.Splitter1.TabIndex = 3
        Me.Splitter1.TabStop = False
        'tcMullVan
        Me.tcMullVan.Controls.Add(Me.tpVen)
        Me.tcMullVan.Controls.Add(Me.tpMull)
        Me.tcMullVan.Controls.Add(Me.tpSpecials)
        Me.tcMullVan.Controls.Add(Me.tpSpray)
        Me.tcMullVan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcMullVan.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcMullVan.Location = New System.Drawing.Point(256, 0)
        Me.tcMullVan.Name = "tcMullVan"
        Me.tcMullVan.SelectedIndex = 0
        Me.tcMullVan.Size = New System.Drawing.Size(670, 566)
        Me.tcMullVan.TabIndex = 1
        'tpVen
        Me.tpVen.Controls.Add(Me.pVenCut)
        Me.tpVen.Controls.Add(Me.pVenToCut)
        Me.tpVen.Controls.Add(Me.Label5)
        Me.tpVen.Location = New System.Drawing.Point(4, 22)
        Me.tpVen.Name = "tpVen"
        Me.tpVen.Padding = New System.Windows.Forms.Padding(3)
        Me.tpVen.Size = New System.Drawing.Size(662, 540)
        Me.tpVen.TabIndex = 0
        Me.tpVen.Text = "Veneers"
        Me.tpVen.UseVisualStyleBackColor = True
        'pVenCut
        Me.pVenCut.Controls.Add(Me.lvVenDone)
        Me.pVenCut.Controls.Add(Me.Panel2)
        Me.pVenCut.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pVenCut.Location = New System.Drawing.Point(3, 280)
        Me.pVenCut.Name = "pVenCut"
        Me.pVenCut.Size = New System.Drawing.Size(656, 257)
        Me.pVenCut.TabIndex = 259
        'lvVenDone
        Me.lvVenDone.BackColor = System.Drawing.Color.White
        Me.lvVenDone.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvVenDone.CheckBoxes = True
        Me.lvVenDone.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader37, Me.ColumnHeader38, Me.ColumnHeader39, Me.ColumnHeader40, Me.ColumnHeader41, Me.ColumnHeader42, Me.ColumnHeader43, Me.ColumnHeader44, Me.ColumnHeader45, Me.ColumnHeader46})
        Me.lvVenDone.ContextMenuStrip = Me.cmsCopy
        Me.lvVenDone.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvVenDone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvVenDone.ForeColor = System.Drawing.Color.Black
        Me.lvVenDone.FullRowSelect = True
        Me.lvVenDone.GridLines = True
        Me.lvVenDone.HideSelection = False
        Me.lvVenDone.Location = New System.Drawing.Point(0, 0)
        Me.lvVenDone.MultiSelect = False
        Me.lvVenDone.Name = "lvVenDone"
        Me.lvVenDone.Size = New System.Drawing.Size(656, 225)
        Me.lvVenDone.TabIndex = 148
        Me.lvVenDone.TabStop = False
        Me.lvVenDone.UseCompatibleStateImageBehavior = False
        Me.lvVenDone.View = System.Windows.Forms.View.Details
        'ColumnHeader37
        Me.ColumnHeader37.Text = "Order No"
        Me.ColumnHeader37.Width = 90
        'ColumnHeader38
        Me.ColumnHeader38.Text = "Range"
        Me.ColumnHeader38.Width = 90
        'ColumnHeader39
        Me.ColumnHeader39.Text = "Colour"
        Me.ColumnHeader39.Width = 90
        'ColumnHeader40
        Me.ColumnHeader40.Text = "Product Code"
        Me.ColumnHeader40.Width = 80
        'ColumnHeader41
        Me.ColumnHeader41.Text = "Height"
        Me.ColumnHeader41.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader41.Width = 50
        'ColumnHeader42
        Me.ColumnHeader42.Text = "Depth"
        Me.ColumnHeader42.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader42.Width = 50
        'ColumnHeader43
        Me.ColumnHeader43.Text = "Qty"
        Me.ColumnHeader43.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader43.Width = 40
        'ColumnHeader44
        Me.ColumnHeader44.Text = "Dec Code"
        'ColumnHeader45
        Me.ColumnHeader45.Text = "Dec Hand"
        'ColumnHeader46
        Me.ColumnHeader46.Text = "ID"
        Me.ColumnHeader46.Width = 0
        'cmsCopy
        Me.cmsCopy.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.TickAllToolStripMenuItem, Me.UnTickAllToolStripMenuItem})
        Me.cmsCopy.Name = "cmsSOFilter"
        Me.cmsCopy.Size = New System.Drawing.Size(190, 70)
        'ToolStripMenuItem2
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(189, 22)
        Me.ToolStripMenuItem2.Text = "Copy List Information"
        'TickAllToolStripMenuItem
        Me.TickAllToolStripMenuItem.Name = "TickAllToolStripMenuItem"
        Me.TickAllToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.TickAllToolStripMenuItem.Text = "Tick All"
        'UnTickAllToolStripMenuItem
        Me.UnTickAllToolStripMenuItem.Name = "UnTickAllToolStripMenuItem"
        Me.UnTickAllToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.UnTickAllToolStripMenuItem.Text = "Un-Tick All"
        'Panel2
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.dtpVen)
        Me.Panel2.Controls.Add(Me.btnUndoVen)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 225)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(656, 32)
        Me.Panel2.TabIndex = 147
        'Label9
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(176, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(148, 16)
        Me.Label9.TabIndex = 334
        Me.Label9.Text = "See what was done on"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'dtpVen
        Me.dtpVen.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpVen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpVen.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpVen.Location = New System.Drawing.Point(328, 5)
        Me.dtpVen.Name = "dtpVen"
        Me.dtpVen.Size = New System.Drawing.Size(96, 21)
        Me.dtpVen.TabIndex = 333
        Me.dtpVen.TabStop = False
        'btnUndoVen
        Me.btnUndoVen.BackColor = System.Drawing.Color.White
        Me.btnUndoVen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUndoVen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUndoVen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUndoVen.ImageIndex = 0
        Me.btnUndoVen.Location = New System.Drawing.Point(0, 0)
        Me.btnUndoVen.Name = "btnUndoVen"
        Me.btnUndoVen.Size = New System.Drawing.Size(176, 32)
        Me.btnUndoVen.TabIndex = 258
        Me.btnUndoVen.TabStop = False
        Me.btnUndoVen.Text = "Undo Ticked Items as Done"
        Me.btnUndoVen.UseVisualStyleBackColor = False
        'pVenToCut
        Me.pVenToCut.Controls.Add(Me.Panel1)
        Me.pVenToCut.Controls.Add(Me.lvVen)
        Me.pVenToCut.Dock = System.Windows.Forms.DockStyle.Top
        Me.pVenToCut.Location = New System.Drawing.Point(3, 24)
        Me.pVenToCut.Name = "pVenToCut"
        Me.pVenToCut.Size = New System.Drawing.Size(656, 256)
        Me.pVenToCut.TabIndex = 331
        'Panel1
        Me.Panel1.Controls.Add(Me.btnVenCut)
        Me.Panel1.Controls.Add(Me.btnVenDone)
        Me.Panel1.Controls.Add(Me.btnRefVen)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 224)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(656, 32)
        Me.Panel1.TabIndex = 146
        'btnVenCut
        Me.btnVenCut.BackColor = System.Drawing.Color.White
        Me.btnVenCut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVenCut.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVenCut.ForeColor = System.Drawing.Color.Green
        Me.btnVenCut.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVenCut.ImageIndex = 0
        Me.btnVenCut.Location = New System.Drawing.Point(176, 0)
        Me.btnVenCut.Name = "btnVenCut"
        Me.btnVenCut.Size = New System.Drawing.Size(176, 32)
        Me.btnVenCut.TabIndex = 259
        Me.btnVenCut.TabStop = False
        Me.btnVenCut.Text = "Mark Ticked Items as Cut"
        Me.btnVenCut.UseVisualStyleBackColor = False
        'btnVenDone
        Me.btnVenDone.BackColor = System.Drawing.Color.White
        Me.btnVenDone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVenDone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVenDone.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVenDone.ImageIndex = 0
        Me.btnVenDone.Location = New System.Drawing.Point(368, 0)
        Me.btnVenDone.Name = "btnVenDone"
        Me.btnVenDone.Size = New System.Drawing.Size(176, 32)
        Me.btnVenDone.TabIndex = 258
        Me.btnVenDone.TabStop = False
        Me.btnVenDone.Text = "Mark Ticked Items as Done"
        Me.btnVenDone.UseVisualStyleBackColor = False
        'btnRefVen
        Me.btnRefVen.BackColor = System.Drawing.Color.White
        Me.btnRefVen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefVen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefVen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefVen.ImageIndex = 0
        Me.btnRefVen.Location = New System.Drawing.Point(0, 0)
        Me.btnRefVen.Name = "btnRefVen"
        Me.btnRefVen.Size = New System.Drawing.Size(163, 32)
        Me.btnRefVen.TabIndex = 257
        Me.btnRefVen.TabStop = False
        Me.btnRefVen.Text = "Refresh Veneer List"
        Me.btnRefVen.UseVisualStyleBackColor = False
        'lvVen
        Me.lvVen.BackColor = System.Drawing.Color.MistyRose
        Me.lvVen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvVen.CheckBoxes = True
        Me.lvVen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader9, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader10, Me.ColumnHeader57})
        Me.lvVen.ContextMenuStrip = Me.cmsCopyandBOM
        Me.lvVen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvVen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvVen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvVen.FullRowSelect = True
        Me.lvVen.GridLines = True
        Me.lvVen.HideSelection = False
        Me.lvVen.Location = New System.Drawing.Point(0, 0)
        Me.lvVen.MultiSelect = False
        Me.lvVen.Name = "lvVen"
        Me.lvVen.Size = New System.Drawing.Size(656, 256)
        Me.lvVen.TabIndex = 145
        Me.lvVen.TabStop = False
        Me.lvVen.UseCompatibleStateImageBehavior = False
        Me.lvVen.View = System.Windows.Forms.View.Details
        'ColumnHeader1
        Me.ColumnHeader1.Text = "Order No"
        Me.ColumnHeader1.Width = 90
        'ColumnHeader2
        Me.ColumnHeader2.Text = "Range"
        Me.ColumnHeader2.Width = 90
        'ColumnHeader9
        Me.ColumnHeader9.Text = "Colour"
        Me.ColumnHeader9.Width = 90
        'ColumnHeader3
        Me.ColumnHeader3.Text = "Product Code"
        Me.ColumnHeader3.Width = 80
        'ColumnHeader4
        Me.ColumnHeader4.Text = "Height"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 50
        'ColumnHeader5
        Me.ColumnHeader5.Text = "Depth"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader5.Width = 50
        'ColumnHeader6
        Me.ColumnHeader6.Text = "Qty"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader6.Width = 40
        'ColumnHeader7
        Me.ColumnHeader7.Text = "Dec Code"
        'ColumnHeader8
        Me.ColumnHeader8.Text = "Dec Hand"
        'ColumnHeader10
        Me.ColumnHeader10.Text = "ID"
        Me.ColumnHeader10.Width = 0
        'ColumnHeader57
        Me.ColumnHeader57.Text = "STOCKID"
        Me.ColumnHeader57.Width = 0
        'cmsCopyandBOM
        Me.cmsCopyandBOM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsViewBOM, Me.ToolStripMenuItem1, Me.TickAllToolStripMenuItem1, Me.UnTickAllToolStripMenuItem1})
        Me.cmsCopyandBOM.Name = "cmsSOFilter"
        Me.cmsCopyandBOM.Size = New System.Drawing.Size(195, 92)
        'tsViewBOM
        Me.tsViewBOM.Name = "tsViewBOM"
        Me.tsViewBOM.Size = New System.Drawing.Size(194, 22)
        Me.tsViewBOM.Text = "View BOM for Selected"
        'ToolStripMenuItem1
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem1.Text = "Copy List Information"
        'TickAllToolStripMenuItem1
        Me.TickAllToolStripMenuItem1.Name = "TickAllToolStripMenuItem1"
        Me.TickAllToolStripMenuItem1.Size = New System.Drawing.Size(194, 22)
        Me.TickAllToolStripMenuItem1.Text = "Tick All"
        'UnTickAllToolStripMenuItem1
        Me.UnTickAllToolStripMenuItem1.Name = "UnTickAllToolStripMenuItem1"
        Me.UnTickAllToolStripMenuItem1.Size = New System.Drawing.Size(194, 22)
        Me.UnTickAllToolStripMenuItem1.Text = "Un-Tick All"
        'Label5
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(3, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(656, 21)
        Me.Label5.TabIndex = 330
        Me.Label5.Text = "Veneers"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'tpMull
        Me.tpMull.Controls.Add(Me.Panel9)
        Me.tpMull.Controls.Add(Me.Panel7)
        Me.tpMull.Controls.Add(Me.Label6)
        Me.tpMull.Location = New System.Drawing.Point(4, 22)
        Me.tpMull.Name = "tpMull"
        Me.tpMull.Size = New System.Drawing.Size(662, 540)
        Me.tpMull.TabIndex = 1
        Me.tpMull.Text = "Mullions"
        Me.tpMull.UseVisualStyleBackColor = True
        'Panel9
        Me.Panel9.Controls.Add(Me.lvMullDone)
        Me.Panel9.Controls.Add(Me.pMullBot)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(0, 280)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(662, 260)
        Me.Panel9.TabIndex = 333
        'lvMullDone
        Me.lvMullDone.BackColor = System.Drawing.Color.White
        Me.lvMullDone.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvMullDone.CheckBoxes = True
        Me.lvMullDone.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader72, Me.ColumnHeader73, Me.ColumnHeader74, Me.ColumnHeader75, Me.ColumnHeader76, Me.ColumnHeader77, Me.ColumnHeader78, Me.ColumnHeader80})
        Me.lvMullDone.ContextMenuStrip = Me.cmsCopy
        Me.lvMullDone.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvMullDone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvMullDone.ForeColor = System.Drawing.Color.Black
        Me.lvMullDone.FullRowSelect = True
        Me.lvMullDone.GridLines = True
        Me.lvMullDone.HideSelection = False
        Me.lvMullDone.Location = New System.Drawing.Point(0, 0)
        Me.lvMullDone.MultiSelect = False
        Me.lvMullDone.Name = "lvMullDone"
        Me.lvMullDone.Size = New System.Drawing.Size(662, 224)
        Me.lvMullDone.TabIndex = 262
        Me.lvMullDone.TabStop = False
        Me.lvMullDone.UseCompatibleStateImageBehavior = False
        Me.lvMullDone.View = System.Windows.Forms.View.Details
        'ColumnHeader72
        Me.ColumnHeader72.Text = "Code"
        Me.ColumnHeader72.Width = 90
        'ColumnHeader73
        Me.ColumnHeader73.Text = "Description"
        Me.ColumnHeader73.Width = 120
        'ColumnHeader74
        Me.ColumnHeader74.Text = "Colour"
        Me.ColumnHeader74.Width = 120
        'ColumnHeader75
        Me.ColumnHeader75.Text = "Qty"
        Me.ColumnHeader75.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader75.Width = 50
        'ColumnHeader76
        Me.ColumnHeader76.Text = "Width"
        Me.ColumnHeader76.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader76.Width = 50
        'ColumnHeader77
        Me.ColumnHeader77.Text = "Length"
        Me.ColumnHeader77.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader77.Width = 50
        'ColumnHeader78
        Me.ColumnHeader78.Text = "Made In"
        Me.ColumnHeader78.Width = 55
        'ColumnHeader80
        Me.ColumnHeader80.Text = "ID"
        Me.ColumnHeader80.Width = 0
        'pMullBot
        Me.pMullBot.Controls.Add(Me.Label12)
        Me.pMullBot.Controls.Add(Me.dtpMullions)
        Me.pMullBot.Controls.Add(Me.btnUndoMull)
        Me.pMullBot.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pMullBot.Location = New System.Drawing.Point(0, 224)
        Me.pMullBot.Name = "pMullBot"
        Me.pMullBot.Size = New System.Drawing.Size(662, 36)
        Me.pMullBot.TabIndex = 260
        'Label12
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(176, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(148, 16)
        Me.Label12.TabIndex = 340
        Me.Label12.Text = "See what was done on"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'dtpMullions
        Me.dtpMullions.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMullions.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMullions.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMullions.Location = New System.Drawing.Point(328, 5)
        Me.dtpMullions.Name = "dtpMullions"
        Me.dtpMullions.Size = New System.Drawing.Size(96, 21)
        Me.dtpMullions.TabIndex = 339
        Me.dtpMullions.TabStop = False
        'btnUndoMull
        Me.btnUndoMull.BackColor = System.Drawing.Color.White
        Me.btnUndoMull.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUndoMull.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUndoMull.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUndoMull.ImageIndex = 0
        Me.btnUndoMull.Location = New System.Drawing.Point(0, 0)
        Me.btnUndoMull.Name = "btnUndoMull"
        Me.btnUndoMull.Size = New System.Drawing.Size(176, 32)
        Me.btnUndoMull.TabIndex = 338
        Me.btnUndoMull.TabStop = False
        Me.btnUndoMull.Text = "Undo Ticked Items as Done"
        Me.btnUndoMull.UseVisualStyleBackColor = False
        'Panel7
        Me.Panel7.Controls.Add(Me.lvMull)
        Me.Panel7.Controls.Add(Me.Panel8)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 21)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(662, 259)
        Me.Panel7.TabIndex = 332
        'lvMull
        Me.lvMull.BackColor = System.Drawing.Color.MistyRose
        Me.lvMull.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvMull.CheckBoxes = True
        Me.lvMull.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader36, Me.ColumnHeader79})
        Me.lvMull.ContextMenuStrip = Me.cmsCopy
        Me.lvMull.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvMull.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvMull.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvMull.FullRowSelect = True
        Me.lvMull.GridLines = True
        Me.lvMull.HideSelection = False
        Me.lvMull.Location = New System.Drawing.Point(0, 0)
        Me.lvMull.MultiSelect = False
        Me.lvMull.Name = "lvMull"
        Me.lvMull.Size = New System.Drawing.Size(662, 227)
        Me.lvMull.TabIndex = 261
        Me.lvMull.TabStop = False
        Me.lvMull.UseCompatibleStateImageBehavior = False
        Me.lvMull.View = System.Windows.Forms.View.Details
        'ColumnHeader11
        Me.ColumnHeader11.Text = "Code"
        Me.ColumnHeader11.Width = 90
        'ColumnHeader12
        Me.ColumnHeader12.Text = "Description"
        Me.ColumnHeader12.Width = 120
        'ColumnHeader13
        Me.ColumnHeader13.Text = "Colour"
        Me.ColumnHeader13.Width = 120
        'ColumnHeader14
        Me.ColumnHeader14.Text = "Qty"
        Me.ColumnHeader14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader14.Width = 50
        'ColumnHeader15
        Me.ColumnHeader15.Text = "Width"
        Me.ColumnHeader15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader15.Width = 50
        'ColumnHeader16
        Me.ColumnHeader16.Text = "Length"
        Me.ColumnHeader16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader16.Width = 50
        'ColumnHeader36
        Me.ColumnHeader36.Text = "Made In"
        Me.ColumnHeader36.Width = 55
        'ColumnHeader79
        Me.ColumnHeader79.Text = "ID"
        Me.ColumnHeader79.Width = 0
        'Panel8
        Me.Panel8.Controls.Add(Me.btnAddMulls)
        Me.Panel8.Controls.Add(Me.btnMullCut)
        Me.Panel8.Controls.Add(Me.btnRefMull)
        Me.Panel8.Controls.Add(Me.btnMullDone)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 227)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(662, 32)
        Me.Panel8.TabIndex = 263
        'btnAddMulls
        Me.btnAddMulls.BackColor = System.Drawing.Color.White
        Me.btnAddMulls.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddMulls.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddMulls.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddMulls.ImageIndex = 0
        Me.btnAddMulls.Location = New System.Drawing.Point(560, 0)
        Me.btnAddMulls.Name = "btnAddMulls"
        Me.btnAddMulls.Size = New System.Drawing.Size(105, 32)
        Me.btnAddMulls.TabIndex = 261
        Me.btnAddMulls.TabStop = False
        Me.btnAddMulls.Text = "Add Mullions"
        Me.btnAddMulls.UseVisualStyleBackColor = False
        'btnMullCut
        Me.btnMullCut.BackColor = System.Drawing.Color.White
        Me.btnMullCut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMullCut.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMullCut.ForeColor = System.Drawing.Color.Green
        Me.btnMullCut.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMullCut.ImageIndex = 0
        Me.btnMullCut.Location = New System.Drawing.Point(184, 0)
        Me.btnMullCut.Name = "btnMullCut"
        Me.btnMullCut.Size = New System.Drawing.Size(176, 32)
        Me.btnMullCut.TabIndex = 260
        Me.btnMullCut.TabStop = False
        Me.btnMullCut.Text = "Mark Ticked Items as Cut"
        Me.btnMullCut.UseVisualStyleBackColor = False
        'btnRefMull
        Me.btnRefMull.BackColor = System.Drawing.Color.White
        Me.btnRefMull.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefMull.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefMull.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefMull.ImageIndex = 0
        Me.btnRefMull.Location = New System.Drawing.Point(0, 0)
        Me.btnRefMull.Name = "btnRefMull"
        Me.btnRefMull.Size = New System.Drawing.Size(168, 32)
        Me.btnRefMull.TabIndex = 257
        Me.btnRefMull.TabStop = False
        Me.btnRefMull.Text = "Refresh Mullions List"
        Me.btnRefMull.UseVisualStyleBackColor = False
        'btnMullDone
        Me.btnMullDone.BackColor = System.Drawing.Color.White
        Me.btnMullDone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMullDone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMullDone.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMullDone.ImageIndex = 0
        Me.btnMullDone.Location = New System.Drawing.Point(376, 0)
        Me.btnMullDone.Name = "btnMullDone"
        Me.btnMullDone.Size = New System.Drawing.Size(176, 32)
        Me.btnMullDone.TabIndex = 259
        Me.btnMullDone.TabStop = False
        Me.btnMullDone.Text = "Mark Ticked Items as Done"
        Me.btnMullDone.UseVisualStyleBackColor = False
        'Label6
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(662, 21)
        Me.Label6.TabIndex = 331
        Me.Label6.Text = "Mullions"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'tpSpecials
        Me.tpSpecials.Controls.Add(Me.Panel5)
        Me.tpSpecials.Controls.Add(Me.pSpecialsToCut)
        Me.tpSpecials.Controls.Add(Me.Label7)
        Me.tpSpecials.Location = New System.Drawing.Point(4, 22)
        Me.tpSpecials.Name = "tpSpecials"
        Me.tpSpecials.Size = New System.Drawing.Size(662, 540)
        Me.tpSpecials.TabIndex = 2
        Me.tpSpecials.Text = "Specials"
        Me.tpSpecials.UseVisualStyleBackColor = True
        'Panel5
        Me.Panel5.Controls.Add(Me.lvSpecialsDone)
        Me.Panel5.Controls.Add(Me.pSpecBot)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 280)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(662, 260)
        Me.Panel5.TabIndex = 335
        'lvSpecialsDone
        Me.lvSpecialsDone.BackColor = System.Drawing.Color.White
        Me.lvSpecialsDone.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvSpecialsDone.CheckBoxes = True
        Me.lvSpecialsDone.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader59, Me.ColumnHeader60, Me.ColumnHeader61, Me.ColumnHeader62, Me.ColumnHeader63, Me.ColumnHeader64, Me.ColumnHeader65, Me.ColumnHeader66, Me.ColumnHeader67, Me.ColumnHeader69, Me.ColumnHeader71})
        Me.lvSpecialsDone.ContextMenuStrip = Me.cmsCopy
        Me.lvSpecialsDone.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvSpecialsDone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvSpecialsDone.ForeColor = System.Drawing.Color.Black
        Me.lvSpecialsDone.FullRowSelect = True
        Me.lvSpecialsDone.GridLines = True
        Me.lvSpecialsDone.HideSelection = False
        Me.lvSpecialsDone.Location = New System.Drawing.Point(0, 0)
        Me.lvSpecialsDone.MultiSelect = False
        Me.lvSpecialsDone.Name = "lvSpecialsDone"
        Me.lvSpecialsDone.Size = New System.Drawing.Size(662, 224)
        Me.lvSpecialsDone.TabIndex = 334
        Me.lvSpecialsDone.TabStop = False
        Me.lvSpecialsDone.UseCompatibleStateImageBehavior = False
        Me.lvSpecialsDone.View = System.Windows.Forms.View.Details
        'ColumnHeader59
        Me.ColumnHeader59.Text = "Order No"
        Me.ColumnHeader59.Width = 80
        'ColumnHeader60
        Me.ColumnHeader60.Text = "Code"
        Me.ColumnHeader60.Width = 70
        'ColumnHeader61
        Me.ColumnHeader61.Text = "Description"
        Me.ColumnHeader61.Width = 120
        'ColumnHeader62
        Me.ColumnHeader62.Text = "Hand"
        Me.ColumnHeader62.Width = 40
        'ColumnHeader63
        Me.ColumnHeader63.Text = "Range"
        Me.ColumnHeader63.Width = 100
        'ColumnHeader64
        Me.ColumnHeader64.Text = "Colour"
        Me.ColumnHeader64.Width = 100
        'ColumnHeader65
        Me.ColumnHeader65.Text = "Width"
        Me.ColumnHeader65.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader65.Width = 50
        'ColumnHeader66
        Me.ColumnHeader66.Text = "Length"
        Me.ColumnHeader66.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader66.Width = 50
        'ColumnHeader67
        Me.ColumnHeader67.Text = "Qty"
        Me.ColumnHeader67.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader67.Width = 40
        'ColumnHeader69
        Me.ColumnHeader69.Text = "ID"
        Me.ColumnHeader69.Width = 0
        'ColumnHeader71
        Me.ColumnHeader71.Text = "STOCKID"
        Me.ColumnHeader71.Width = 0
        'pSpecBot
        Me.pSpecBot.Controls.Add(Me.Label11)
        Me.pSpecBot.Controls.Add(Me.dtpSpecials)
        Me.pSpecBot.Controls.Add(Me.btnUndoSpec)
        Me.pSpecBot.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pSpecBot.Location = New System.Drawing.Point(0, 224)
        Me.pSpecBot.Name = "pSpecBot"
        Me.pSpecBot.Size = New System.Drawing.Size(662, 36)
        Me.pSpecBot.TabIndex = 261
        'Label11
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(176, 11)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(148, 16)
        Me.Label11.TabIndex = 337
        Me.Label11.Text = "See what was done on"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'dtpSpecials
        Me.dtpSpecials.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpSpecials.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpSpecials.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpSpecials.Location = New System.Drawing.Point(328, 8)
        Me.dtpSpecials.Name = "dtpSpecials"
        Me.dtpSpecials.Size = New System.Drawing.Size(96, 21)
        Me.dtpSpecials.TabIndex = 336
        Me.dtpSpecials.TabStop = False
        'btnUndoSpec
        Me.btnUndoSpec.BackColor = System.Drawing.Color.White
        Me.btnUndoSpec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUndoSpec.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUndoSpec.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUndoSpec.ImageIndex = 0
        Me.btnUndoSpec.Location = New System.Drawing.Point(0, 0)
        Me.btnUndoSpec.Name = "btnUndoSpec"
        Me.btnUndoSpec.Size = New System.Drawing.Size(176, 32)
        Me.btnUndoSpec.TabIndex = 335
        Me.btnUndoSpec.TabStop = False
        Me.btnUndoSpec.Text = "Undo Ticked Items as Done"
        Me.btnUndoSpec.UseVisualStyleBackColor = False
        'pSpecialsToCut
        Me.pSpecialsToCut.Controls.Add(Me.lvSpecials)
        Me.pSpecialsToCut.Controls.Add(Me.Panel6)
        Me.pSpecialsToCut.Dock = System.Windows.Forms.DockStyle.Top
        Me.pSpecialsToCut.Location = New System.Drawing.Point(0, 21)
        Me.pSpecialsToCut.Name = "pSpecialsToCut"
        Me.pSpecialsToCut.Size = New System.Drawing.Size(662, 259)
        Me.pSpecialsToCut.TabIndex = 334
        'lvSpecials
        Me.lvSpecials.BackColor = System.Drawing.Color.MistyRose
        Me.lvSpecials.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvSpecials.CheckBoxes = True
        Me.lvSpecials.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader23, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader29, Me.ColumnHeader30, Me.ColumnHeader31, Me.ColumnHeader32, Me.ColumnHeader68, Me.ColumnHeader70})
        Me.lvSpecials.ContextMenuStrip = Me.cmsCopy
        Me.lvSpecials.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvSpecials.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvSpecials.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvSpecials.FullRowSelect = True
        Me.lvSpecials.GridLines = True
        Me.lvSpecials.HideSelection = False
        Me.lvSpecials.Location = New System.Drawing.Point(0, 0)
        Me.lvSpecials.MultiSelect = False
        Me.lvSpecials.Name = "lvSpecials"
        Me.lvSpecials.Size = New System.Drawing.Size(662, 227)
        Me.lvSpecials.TabIndex = 333
        Me.lvSpecials.TabStop = False
        Me.lvSpecials.UseCompatibleStateImageBehavior = False
        Me.lvSpecials.View = System.Windows.Forms.View.Details
        'ColumnHeader23
        Me.ColumnHeader23.Text = "Order No"
        Me.ColumnHeader23.Width = 80
        'ColumnHeader25
        Me.ColumnHeader25.Text = "Code"
        Me.ColumnHeader25.Width = 70
        'ColumnHeader26
        Me.ColumnHeader26.Text = "Description"
        Me.ColumnHeader26.Width = 120
        'ColumnHeader27
        Me.ColumnHeader27.Text = "Hand"
        Me.ColumnHeader27.Width = 40
        'ColumnHeader28
        Me.ColumnHeader28.Text = "Range"
        Me.ColumnHeader28.Width = 100
        'ColumnHeader29
        Me.ColumnHeader29.Text = "Colour"
        Me.ColumnHeader29.Width = 100
        'ColumnHeader30
        Me.ColumnHeader30.Text = "Width"
        Me.ColumnHeader30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader30.Width = 50
        'ColumnHeader31
        Me.ColumnHeader31.Text = "Length"
        Me.ColumnHeader31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader31.Width = 50
        'ColumnHeader32
        Me.ColumnHeader32.Text = "Qty"
        Me.ColumnHeader32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader32.Width = 40
        'ColumnHeader68
        Me.ColumnHeader68.Text = "ID"
        Me.ColumnHeader68.Width = 0
        'ColumnHeader70
        Me.ColumnHeader70.Text = "STOCKID"
        Me.ColumnHeader70.Width = 0
        'Panel6
        Me.Panel6.Controls.Add(Me.btnRefSpec)
        Me.Panel6.Controls.Add(Me.btnSpecCut)
        Me.Panel6.Controls.Add(Me.btnSpecDone)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 227)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(662, 32)
        Me.Panel6.TabIndex = 334
        'btnRefSpec
        Me.btnRefSpec.BackColor = System.Drawing.Color.White
        Me.btnRefSpec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefSpec.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefSpec.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefSpec.ImageIndex = 0
        Me.btnRefSpec.Location = New System.Drawing.Point(0, 0)
        Me.btnRefSpec.Name = "btnRefSpec"
        Me.btnRefSpec.Size = New System.Drawing.Size(155, 32)
        Me.btnRefSpec.TabIndex = 257
        Me.btnRefSpec.TabStop = False
        Me.btnRefSpec.Text = "Refresh Specials List"
        Me.btnRefSpec.UseVisualStyleBackColor = False
        'btnSpecCut
        Me.btnSpecCut.BackColor = System.Drawing.Color.White
        Me.btnSpecCut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSpecCut.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSpecCut.ForeColor = System.Drawing.Color.Green
        Me.btnSpecCut.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSpecCut.ImageIndex = 0
        Me.btnSpecCut.Location = New System.Drawing.Point(168, 0)
        Me.btnSpecCut.Name = "btnSpecCut"
        Me.btnSpecCut.Size = New System.Drawing.Size(176, 32)
        Me.btnSpecCut.TabIndex = 259
        Me.btnSpecCut.TabStop = False
        Me.btnSpecCut.Text = "Mark Ticked Items as Cut"
        Me.btnSpecCut.UseVisualStyleBackColor = False
        'btnSpecDone
        Me.btnSpecDone.BackColor = System.Drawing.Color.White
        Me.btnSpecDone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSpecDone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSpecDone.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSpecDone.ImageIndex = 0
        Me.btnSpecDone.Location = New System.Drawing.Point(360, 0)
        Me.btnSpecDone.Name = "btnSpecDone"
        Me.btnSpecDone.Size = New System.Drawing.Size(176, 32)
        Me.btnSpecDone.TabIndex = 258
        Me.btnSpecDone.TabStop = False
        Me.btnSpecDone.Text = "Mark Ticked Items as Done"
        Me.btnSpecDone.UseVisualStyleBackColor = False
        'Label7
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(662, 21)
        Me.Label7.TabIndex = 332
        Me.Label7.Text = "Specials"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'tpSpray
        Me.tpSpray.Controls.Add(Me.lvSprayDone)
        Me.tpSpray.Controls.Add(Me.Panel4)
        Me.tpSpray.Controls.Add(Me.Panel3)
        Me.tpSpray.Controls.Add(Me.Label8)
        Me.tpSpray.Location = New System.Drawing.Point(4, 22)
        Me.tpSpray.Name = "tpSpray"
        Me.tpSpray.Size = New System.Drawing.Size(662, 540)
        Me.tpSpray.TabIndex = 3
        Me.tpSpray.Text = "SprayShop"
        Me.tpSpray.UseVisualStyleBackColor = True
        'lvSprayDone
        Me.lvSprayDone.BackColor = System.Drawing.Color.White
        Me.lvSprayDone.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvSprayDone.CheckBoxes = True
        Me.lvSprayDone.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader47, Me.ColumnHeader48, Me.ColumnHeader49, Me.ColumnHeader50, Me.ColumnHeader51, Me.ColumnHeader52, Me.ColumnHeader53, Me.ColumnHeader54, Me.ColumnHeader55, Me.ColumnHeader56})
        Me.lvSprayDone.ContextMenuStrip = Me.cmsCopy
        Me.lvSprayDone.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvSprayDone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvSprayDone.ForeColor = System.Drawing.Color.Black
        Me.lvSprayDone.FullRowSelect = True
        Me.lvSprayDone.GridLines = True
        Me.lvSprayDone.HideSelection = False
        Me.lvSprayDone.Location = New System.Drawing.Point(0, 280)
        Me.lvSprayDone.MultiSelect = False
        Me.lvSprayDone.Name = "lvSprayDone"
        Me.lvSprayDone.Size = New System.Drawing.Size(662, 228)
        Me.lvSprayDone.TabIndex = 337
        Me.lvSprayDone.TabStop = False
        Me.lvSprayDone.UseCompatibleStateImageBehavior = False
        Me.lvSprayDone.View = System.Windows.Forms.View.Details
        'ColumnHeader47
        Me.ColumnHeader47.Text = "Order No"
        Me.ColumnHeader47.Width = 80
        'ColumnHeader48
        Me.ColumnHeader48.Text = "Code"
        Me.ColumnHeader48.Width = 70
        'ColumnHeader49
        Me.ColumnHeader49.Text = "Description"
        Me.ColumnHeader49.Width = 120
        'ColumnHeader50
        Me.ColumnHeader50.Text = "Hand"
        Me.ColumnHeader50.Width = 40
        'ColumnHeader51
        Me.ColumnHeader51.Text = "Range"
        Me.ColumnHeader51.Width = 100
        'ColumnHeader52
        Me.ColumnHeader52.Text = "Colour"
        Me.ColumnHeader52.Width = 100
        'ColumnHeader53
        Me.ColumnHeader53.Text = "Width"
        Me.ColumnHeader53.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader53.Width = 50
        'ColumnHeader54
        Me.ColumnHeader54.Text = "Length"
        Me.ColumnHeader54.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader54.Width = 50
        'ColumnHeader55
        Me.ColumnHeader55.Text = "Qty"
        Me.ColumnHeader55.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader55.Width = 40
        'ColumnHeader56
        Me.ColumnHeader56.Text = "ID"
        Me.ColumnHeader56.Width = 0
        'Panel4
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.dtpSpray)
        Me.Panel4.Controls.Add(Me.btnUndoSpray)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 508)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(662, 32)
        Me.Panel4.TabIndex = 336
        'Label10
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(176, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(148, 16)
        Me.Label10.TabIndex = 337
        Me.Label10.Text = "See what was done on"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'dtpSpray
        Me.dtpSpray.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpSpray.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpSpray.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpSpray.Location = New System.Drawing.Point(328, 5)
        Me.dtpSpray.Name = "dtpSpray"
        Me.dtpSpray.Size = New System.Drawing.Size(96, 21)
        Me.dtpSpray.TabIndex = 336
        Me.dtpSpray.TabStop = False
        'btnUndoSpray
        Me.btnUndoSpray.BackColor = System.Drawing.Color.White
        Me.btnUndoSpray.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUndoSpray.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUndoSpray.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUndoSpray.ImageIndex = 0
        Me.btnUndoSpray.Location = New System.Drawing.Point(0, 0)
        Me.btnUndoSpray.Name = "btnUndoSpray"
        Me.btnUndoSpray.Size = New System.Drawing.Size(176, 32)
        Me.btnUndoSpray.TabIndex = 335
        Me.btnUndoSpray.TabStop = False
        Me.btnUndoSpray.Text = "Undo Ticked Items as Done"
        Me.btnUndoSpray.UseVisualStyleBackColor = False
        'Panel3
        Me.Panel3.Controls.Add(Me.lvSpray)
        Me.Panel3.Controls.Add(Me.pSprayBot)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 21)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(662, 259)
        Me.Panel3.TabIndex = 335
        'lvSpray
        Me.lvSpray.BackColor = System.Drawing.Color.MistyRose
        Me.lvSpray.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvSpray.CheckBoxes = True
        Me.lvSpray.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader24, Me.ColumnHeader33, Me.ColumnHeader34, Me.ColumnHeader35, Me.ColumnHeader58})
        Me.lvSpray.ContextMenuStrip = Me.cmsCopyandBOM
        Me.lvSpray.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvSpray.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvSpray.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvSpray.FullRowSelect = True
        Me.lvSpray.GridLines = True
        Me.lvSpray.HideSelection = False
        Me.lvSpray.Location = New System.Drawing.Point(0, 0)
        Me.lvSpray.MultiSelect = False
        Me.lvSpray.Name = "lvSpray"
        Me.lvSpray.Size = New System.Drawing.Size(662, 227)
        Me.lvSpray.TabIndex = 334
        Me.lvSpray.TabStop = False
        Me.lvSpray.UseCompatibleStateImageBehavior = False
        Me.lvSpray.View = System.Windows.Forms.View.Details
        'ColumnHeader17
        Me.ColumnHeader17.Text = "Order No"
        Me.ColumnHeader17.Width = 80
        'ColumnHeader18
        Me.ColumnHeader18.Text = "Code"
        Me.ColumnHeader18.Width = 70
        'ColumnHeader19
        Me.ColumnHeader19.Text = "Description"
        Me.ColumnHeader19.Width = 120
        'ColumnHeader20
        Me.ColumnHeader20.Text = "Hand"
        Me.ColumnHeader20.Width = 40
        'ColumnHeader21
        Me.ColumnHeader21.Text = "Range"
        Me.ColumnHeader21.Width = 100
        'ColumnHeader22
        Me.ColumnHeader22.Text = "Colour"
        Me.ColumnHeader22.Width = 100
        'ColumnHeader24
        Me.ColumnHeader24.Text = "Width"
        Me.ColumnHeader24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader24.Width = 50
        'ColumnHeader33
        Me.ColumnHeader33.Text = "Length"
        Me.ColumnHeader33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader33.Width = 50
        'ColumnHeader34
        Me.ColumnHeader34.Text = "Qty"
        Me.ColumnHeader34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader34.Width = 40
        'ColumnHeader35
        Me.ColumnHeader35.Text = "ID"
        Me.ColumnHeader35.Width = 0
        'ColumnHeader58
        Me.ColumnHeader58.Text = "STOCKID"
        Me.ColumnHeader58.Width = 0
        'pSprayBot
        Me.pSprayBot.Controls.Add(Me.btnSprayCut)
        Me.pSprayBot.Controls.Add(Me.btnSprayDone)
        Me.pSprayBot.Controls.Add(Me.btnRefSpray)
        Me.pSprayBot.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pSprayBot.Location = New System.Drawing.Point(0, 227)
        Me.pSprayBot.Name = "pSprayBot"
        Me.pSprayBot.Size = New System.Drawing.Size(662, 32)
        Me.pSprayBot.TabIndex = 262
        'btnSprayCut
        Me.btnSprayCut.BackColor = System.Drawing.Color.White
        Me.btnSprayCut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSprayCut.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSprayCut.ForeColor = System.Drawing.Color.Green
        Me.btnSprayCut.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSprayCut.ImageIndex = 0
        Me.btnSprayCut.Location = New System.Drawing.Point(184, 0)
        Me.btnSprayCut.Name = "btnSprayCut"
        Me.btnSprayCut.Size = New System.Drawing.Size(192, 32)
        Me.btnSprayCut.TabIndex = 261
        Me.btnSprayCut.TabStop = False
        Me.btnSprayCut.Text = "Mark Ticked Items as Sprayed"
        Me.btnSprayCut.UseVisualStyleBackColor = False
        'btnSprayDone
        Me.btnSprayDone.BackColor = System.Drawing.Color.White
        Me.btnSprayDone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSprayDone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSprayDone.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSprayDone.ImageIndex = 0
        Me.btnSprayDone.Location = New System.Drawing.Point(392, 0)
        Me.btnSprayDone.Name = "btnSprayDone"
        Me.btnSprayDone.Size = New System.Drawing.Size(176, 32)
        Me.btnSprayDone.TabIndex = 259
        Me.btnSprayDone.TabStop = False
        Me.btnSprayDone.Text = "Mark Ticked Items as Dry"
        Me.btnSprayDone.UseVisualStyleBackColor = False
        'btnRefSpray
        Me.btnRefSpray.BackColor = System.Drawing.Color.White
        Me.btnRefSpray.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefSpray.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefSpray.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefSpray.ImageIndex = 0
        Me.btnRefSpray.Location = New System.Drawing.Point(0, 0)
        Me.btnRefSpray.Name = "btnRefSpray"
        Me.btnRefSpray.Size = New System.Drawing.Size(168, 32)
        Me.btnRefSpray.TabIndex = 257
        Me.btnRefSpray.TabStop = False
        Me.btnRefSpray.Text = "Refresh SprayShop List"
        Me.btnRefSpray.UseVisualStyleBackColor = False
        'Label8
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(662, 21)
        Me.Label8.TabIndex = 333
        Me.Label8.Text = "SprayShop"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pLeft
        Me.pLeft.Controls.Add(Me.pList)
        Me.pLeft.Controls.Add(Me.pOpts)
        Me.pLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pLeft.Location = New System.Drawing.Point(0, 0)
        Me.pLeft.Name = "pLeft"
        Me.pLeft.Size = New System.Drawing.Size(256, 566)
        Me.pLeft.TabIndex = 0
        'pList
        Me.pList.Controls.Add(Me.lviewFactOrders)
        Me.pList.Controls.Add(Me.btnCreate)
        Me.pList.Controls.Add(Me.lblOrderCount)
        Me.pList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pList.Location = New System.Drawing.Point(0, 160)
        Me.pList.Name = "pList"
        Me.pList.Size = New System.Drawing.Size(256, 406)
        Me.pList.TabIndex = 148
        'lviewFactOrders
        Me.lviewFactOrders.BackColor = System.Drawing.Color.MistyRose
        Me.lviewFactOrders.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewFactOrders.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.OrderNo, Me.Colour, Me.ActDelDate})
        Me.lviewFactOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewFactOrders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewFactOrders.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewFactOrders.FullRowSelect = True
        Me.lviewFactOrders.GridLines = True
        Me.lviewFactOrders.HideSelection = False
        Me.lviewFactOrders.Location = New System.Drawing.Point(0, 16)
        Me.lviewFactOrders.MultiSelect = False
        Me.lviewFactOrders.Name = "lviewFactOrders"
        Me.lviewFactOrders.Size = New System.Drawing.Size(256, 352)
        Me.lviewFactOrders.TabIndex = 144
        Me.lviewFactOrders.TabStop = False
        Me.lviewFactOrders.UseCompatibleStateImageBehavior = False
        Me.lviewFactOrders.View = System.Windows.Forms.View.Details
        'OrderNo
        Me.OrderNo.Text = "Order No"
        Me.OrderNo.Width = 90
        'Colour
        Me.Colour.Text = "Colour"
        Me.Colour.Width = 85
        'ActDelDate
        Me.ActDelDate.Text = "Del Date"
        Me.ActDelDate.Width = 80
        'btnCreate
        Me.btnCreate.BackColor = System.Drawing.Color.White
        Me.btnCreate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCreate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCreate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCreate.ImageIndex = 0
        Me.btnCreate.Location = New System.Drawing.Point(0, 368)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.Size = New System.Drawing.Size(256, 38)
        Me.btnCreate.TabIndex = 257
        Me.btnCreate.TabStop = False
        Me.btnCreate.Text = "Add Items to Veneers, Specials and SprayShop from Orders"
        Me.btnCreate.UseVisualStyleBackColor = False
        'lblOrderCount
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
        'pOpts
        Me.pOpts.Controls.Add(Me.Label3)
        Me.pOpts.Controls.Add(Me.cboxMainType)
        Me.pOpts.Controls.Add(Me.txtFindOrder)
        Me.pOpts.Controls.Add(Me.txtSO)
        Me.pOpts.Controls.Add(Me.Label21)
        Me.pOpts.Controls.Add(Me.Label47)
        Me.pOpts.Controls.Add(Me.cboxOrdType)
        Me.pOpts.Controls.Add(Me.dtpTo)
        Me.pOpts.Controls.Add(Me.dtpFrom)
        Me.pOpts.Controls.Add(Me.btnRefreshList)
        Me.pOpts.Controls.Add(Me.Label2)
        Me.pOpts.Controls.Add(Me.Label4)
        Me.pOpts.Dock = System.Windows.Forms.DockStyle.Top
        Me.pOpts.Location = New System.Drawing.Point(0, 0)
        Me.pOpts.Name = "pOpts"
        Me.pOpts.Size = New System.Drawing.Size(256, 160)
        Me.pOpts.TabIndex = 147
        'Label3
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(0, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 24)
        Me.Label3.TabIndex = 329
        Me.Label3.Text = "Main Order Type"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cboxMainType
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
        'txtFindOrder
        Me.txtFindOrder.BackColor = System.Drawing.Color.Honeydew
        Me.txtFindOrder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindOrder.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFindOrder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindOrder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindOrder.Location = New System.Drawing.Point(112, 128)
        Me.txtFindOrder.MaxLength = 12
        Me.txtFindOrder.Name = "txtFindOrder"
        Me.txtFindOrder.Size = New System.Drawing.Size(128, 21)
        Me.txtFindOrder.TabIndex = 324
        'txtSO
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
        Me.txtSO.TabIndex = 325
        Me.txtSO.TabStop = False
        Me.txtSO.Text = "SO"
        'Label21
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(8, 128)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(88, 16)
        Me.Label21.TabIndex = 326
        Me.Label21.Text = "Find Order No"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label47
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Navy
        Me.Label47.Location = New System.Drawing.Point(8, 64)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(96, 24)
        Me.Label47.TabIndex = 260
        Me.Label47.Text = "Order Type"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cboxOrdType
        Me.cboxOrdType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxOrdType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxOrdType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxOrdType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxOrdType.Location = New System.Drawing.Point(104, 64)
        Me.cboxOrdType.MaxLength = 25
        Me.cboxOrdType.Name = "cboxOrdType"
        Me.cboxOrdType.Size = New System.Drawing.Size(144, 21)
        Me.cboxOrdType.TabIndex = 259
        'dtpTo
        Me.dtpTo.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTo.Location = New System.Drawing.Point(132, 16)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(106, 21)
        Me.dtpTo.TabIndex = 233
        Me.dtpTo.TabStop = False
        'dtpFrom
        Me.dtpFrom.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.CustomFormat = ""
        Me.dtpFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFrom.Location = New System.Drawing.Point(16, 16)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(104, 21)
        Me.dtpFrom.TabIndex = 231
        Me.dtpFrom.TabStop = False
        'btnRefreshList
        Me.btnRefreshList.BackColor = System.Drawing.Color.White
        Me.btnRefreshList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshList.ImageIndex = 0
        Me.btnRefreshList.Location = New System.Drawing.Point(16, 88)
        Me.btnRefreshList.Name = "btnRefreshList"
        Me.btnRefreshList.Size = New System.Drawing.Size(232, 32)
        Me.btnRefreshList.TabIndex = 256
        Me.btnRefreshList.TabStop = False
        Me.btnRefreshList.Text = "Refresh List"
        Me.btnRefreshList.UseVisualStyleBackColor = False
        'Label2
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(144, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 234
        Me.Label2.Text = "Del Date To"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label4
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(16, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 16)
        Me.Label4.TabIndex = 232
        Me.Label4.Text = "Del Date From"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'frmMulVan
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(928, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMulVan"
        Me.Text = "frmBlank"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.tcMullVan.ResumeLayout(False)
        Me.tpVen.ResumeLayout(False)
        Me.pVenCut.ResumeLayout(False)
        Me.cmsCopy.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pVenToCut.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.cmsCopyandBOM.ResumeLayout(False)
        Me.tpMull.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.pMullBot.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.tpSpecials.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.pSpecBot.ResumeLayout(False)
        Me.pSpecialsToCut.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.tpSpray.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.pSprayBot.ResumeLayout(False)
        Me.pLeft.ResumeLayout(False)
        Me.pList.ResumeLayout(False)
        Me.pOpts.ResumeLayout(False)
        Me.pOpts.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader30 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader31 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader32 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader33 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader34 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader35 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader36 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader37 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader38 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader39 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader40 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader41 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader42 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader43 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader44 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader45 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader46 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader47 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader48 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader49 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader50 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader51 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader52 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader53 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader54 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader55 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader56 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader57 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader58 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader59 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader60 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader61 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader62 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader63 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader64 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader65 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader66 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader67 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader68 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader69 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader70 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader71 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader72 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader73 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader74 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader75 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader76 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader77 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader78 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader79 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader80 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents TickAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TickAllToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnTickAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnTickAllToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMullCut As System.Windows.Forms.Button
    Friend WithEvents btnMullDone As System.Windows.Forms.Button
    Friend WithEvents btnSpecCut As System.Windows.Forms.Button
    Friend WithEvents btnSpecDone As System.Windows.Forms.Button
    Friend WithEvents btnSprayCut As System.Windows.Forms.Button
    Friend WithEvents btnSprayDone As System.Windows.Forms.Button
    Friend WithEvents btnUndoMull As System.Windows.Forms.Button
    Friend WithEvents btnUndoSpec As System.Windows.Forms.Button
    Friend WithEvents btnUndoSpray As System.Windows.Forms.Button
    Friend WithEvents btnUndoVen As System.Windows.Forms.Button
    Friend WithEvents btnVenCut As System.Windows.Forms.Button
    Friend WithEvents btnVenDone As System.Windows.Forms.Button
    Friend WithEvents pMullBot As System.Windows.Forms.Panel
    Friend WithEvents pSpecBot As System.Windows.Forms.Panel
    Friend WithEvents pSpecialsToCut As System.Windows.Forms.Panel
    Friend WithEvents pSprayBot As System.Windows.Forms.Panel
    Friend WithEvents pVenCut As System.Windows.Forms.Panel
    Friend WithEvents pVenToCut As System.Windows.Forms.Panel
    Friend WithEvents tpSpecials As System.Windows.Forms.TabPage
    Friend WithEvents tpSpray As System.Windows.Forms.TabPage
    Friend WithEvents tsViewBOM As System.Windows.Forms.ToolStripMenuItem
End Class
