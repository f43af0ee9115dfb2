Partial Class frmManuCutList
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'NOTE: It can be modified using the Windows Form Designer.  
    'NOTE: Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmManuCutList))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pTop = New System.Windows.Forms.Panel()
        Me.GroupCombo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Splitter4 = New System.Windows.Forms.Splitter()
        Me.ilSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.pMain = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.HiddenGroupDefault = New DevExpress.XtraEditors.ListBoxControl()
        Me.HiddenGroupIDlist = New DevExpress.XtraEditors.ListBoxControl()
        Me.Hiddentypelist = New DevExpress.XtraEditors.ListBoxControl()
        Me.hiddenSawToSendList = New DevExpress.XtraEditors.ListBoxControl()
        Me.HiddenPlanForSawList = New DevExpress.XtraEditors.ListBoxControl()
        Me.lvOrders = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeselectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvertSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CountUnitsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.btExplodeOrders = New System.Windows.Forms.Button()
        Me.pb1 = New System.Windows.Forms.ProgressBar()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lvMatlist = New System.Windows.Forms.ListView()
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvBatchOrders = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.tbremove = New System.Windows.Forms.TextBox()
        Me.btRemove = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.lvCutList = New System.Windows.Forms.ListView()
        Me.Colour = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Code = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ORDERNO = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.QTY = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.X = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Y = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Z = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colRange = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cbBatchAll = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.lvMissing = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnDelMissing = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.dgvStockList = New System.Windows.Forms.DataGridView()
        Me.cbKBB2 = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cbWeeks = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblDefWeeks = New System.Windows.Forms.Label()
        Me.SawToSendDropDown = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.planForSawDropDown = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lvTemp = New System.Windows.Forms.ListView()
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader25 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cbHold = New System.Windows.Forms.CheckBox()
        Me.cbSAWSend = New System.Windows.Forms.ComboBox()
        Me.cbMatSys = New System.Windows.Forms.ComboBox()
        Me.cbKBB = New System.Windows.Forms.ComboBox()
        Me.cbMatType = New System.Windows.Forms.ComboBox()
        Me.btWCFWD = New System.Windows.Forms.Button()
        Me.btWCBack = New System.Windows.Forms.Button()
        Me.btOptimiser = New System.Windows.Forms.Button()
        Me.btRefresh = New System.Windows.Forms.Button()
        Me.btBin = New System.Windows.Forms.Button()
        Me.btSendMissing = New System.Windows.Forms.Button()
        Me.tbSendToSaw = New System.Windows.Forms.Button()
        Me.tbTotalListSize = New System.Windows.Forms.TextBox()
        Me.tbMonm6 = New System.Windows.Forms.TextBox()
        Me.tbMonm4 = New System.Windows.Forms.TextBox()
        Me.tbMonm5 = New System.Windows.Forms.TextBox()
        Me.tbMonm3 = New System.Windows.Forms.TextBox()
        Me.cbI6 = New System.Windows.Forms.CheckBox()
        Me.cbI5 = New System.Windows.Forms.CheckBox()
        Me.cbI4 = New System.Windows.Forms.CheckBox()
        Me.cbI3 = New System.Windows.Forms.CheckBox()
        Me.cbI2 = New System.Windows.Forms.CheckBox()
        Me.cbI1 = New System.Windows.Forms.CheckBox()
        Me.cbType = New System.Windows.Forms.ComboBox()
        Me.cbSaw = New System.Windows.Forms.ComboBox()
        Me.cbDay = New System.Windows.Forms.ComboBox()
        Me.tbMon6Perc = New System.Windows.Forms.TextBox()
        Me.tbMon5Perc = New System.Windows.Forms.TextBox()
        Me.tbMon4Perc = New System.Windows.Forms.TextBox()
        Me.tbMon3Perc = New System.Windows.Forms.TextBox()
        Me.tbMon2Perc = New System.Windows.Forms.TextBox()
        Me.tbMon1Perc = New System.Windows.Forms.TextBox()
        Me.tbCV6 = New System.Windows.Forms.TextBox()
        Me.tbGT6 = New System.Windows.Forms.TextBox()
        Me.tbCV4 = New System.Windows.Forms.TextBox()
        Me.tbGT4 = New System.Windows.Forms.TextBox()
        Me.tbCV5 = New System.Windows.Forms.TextBox()
        Me.tbGT5 = New System.Windows.Forms.TextBox()
        Me.tbCV3 = New System.Windows.Forms.TextBox()
        Me.tbGT3 = New System.Windows.Forms.TextBox()
        Me.tbCV2 = New System.Windows.Forms.TextBox()
        Me.tbGT2 = New System.Windows.Forms.TextBox()
        Me.tbCV1 = New System.Windows.Forms.TextBox()
        Me.tbGT1 = New System.Windows.Forms.TextBox()
        Me.tbPlanTot = New System.Windows.Forms.TextBox()
        Me.tbWeek = New System.Windows.Forms.TextBox()
        Me.tbMon6 = New System.Windows.Forms.TextBox()
        Me.tbMon3 = New System.Windows.Forms.TextBox()
        Me.tbMon5 = New System.Windows.Forms.TextBox()
        Me.tbMon2 = New System.Windows.Forms.TextBox()
        Me.tbMonm2 = New System.Windows.Forms.TextBox()
        Me.tbMonm1 = New System.Windows.Forms.TextBox()
        Me.tbMon4 = New System.Windows.Forms.TextBox()
        Me.tbMon1 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.pTop.SuspendLayout()
        CType(Me.GroupCombo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pMain.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.HiddenGroupDefault, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HiddenGroupIDlist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Hiddentypelist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hiddenSawToSendList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HiddenPlanForSawList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lvOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.dgvStockList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.SawToSendDropDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.planForSawDropDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.GroupCombo)
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(960, 20)
        Me.pTop.TabIndex = 3
        '
        'GroupCombo
        '
        Me.GroupCombo.Location = New System.Drawing.Point(779, 0)
        Me.GroupCombo.Name = "GroupCombo"
        Me.GroupCombo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GroupCombo.Size = New System.Drawing.Size(174, 20)
        Me.GroupCombo.TabIndex = 4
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
        Me.Label1.Size = New System.Drawing.Size(958, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Process List - Generation "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(960, 4)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'ilSmall
        '
        Me.ilSmall.ImageStream = CType(resources.GetObject("ilSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilSmall.Images.SetKeyName(0, "ARW06LT.ICO")
        Me.ilSmall.Images.SetKeyName(1, "ARW06RT.ICO")
        Me.ilSmall.Images.SetKeyName(2, "DISK.ICO")
        Me.ilSmall.Images.SetKeyName(3, "Delete.bmp")
        Me.ilSmall.Images.SetKeyName(4, "Refresh.bmp")
        '
        'pMain
        '
        Me.pMain.AllowDrop = True
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.Panel1)
        Me.pMain.Controls.Add(Me.cbKBB2)
        Me.pMain.Controls.Add(Me.Panel2)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 24)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(960, 594)
        Me.pMain.TabIndex = 31
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Controls.Add(Me.dgvStockList)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(333, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(625, 592)
        Me.Panel1.TabIndex = 450
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(625, 592)
        Me.TabControl1.TabIndex = 520
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.HiddenGroupDefault)
        Me.TabPage1.Controls.Add(Me.HiddenGroupIDlist)
        Me.TabPage1.Controls.Add(Me.Hiddentypelist)
        Me.TabPage1.Controls.Add(Me.hiddenSawToSendList)
        Me.TabPage1.Controls.Add(Me.HiddenPlanForSawList)
        Me.TabPage1.Controls.Add(Me.lvOrders)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.btExplodeOrders)
        Me.TabPage1.Controls.Add(Me.pb1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(617, 566)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Orders"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'HiddenGroupDefault
        '
        Me.HiddenGroupDefault.Location = New System.Drawing.Point(179, 208)
        Me.HiddenGroupDefault.Name = "HiddenGroupDefault"
        Me.HiddenGroupDefault.Size = New System.Drawing.Size(143, 118)
        Me.HiddenGroupDefault.TabIndex = 477
        Me.HiddenGroupDefault.Visible = False
        '
        'HiddenGroupIDlist
        '
        Me.HiddenGroupIDlist.Location = New System.Drawing.Point(329, 208)
        Me.HiddenGroupIDlist.Name = "HiddenGroupIDlist"
        Me.HiddenGroupIDlist.Size = New System.Drawing.Size(143, 118)
        Me.HiddenGroupIDlist.TabIndex = 476
        Me.HiddenGroupIDlist.Visible = False
        '
        'Hiddentypelist
        '
        Me.Hiddentypelist.Location = New System.Drawing.Point(289, 449)
        Me.Hiddentypelist.Name = "Hiddentypelist"
        Me.Hiddentypelist.Size = New System.Drawing.Size(69, 50)
        Me.Hiddentypelist.TabIndex = 475
        Me.Hiddentypelist.Visible = False
        '
        'hiddenSawToSendList
        '
        Me.hiddenSawToSendList.Location = New System.Drawing.Point(441, 448)
        Me.hiddenSawToSendList.Name = "hiddenSawToSendList"
        Me.hiddenSawToSendList.Size = New System.Drawing.Size(69, 49)
        Me.hiddenSawToSendList.TabIndex = 474
        Me.hiddenSawToSendList.Visible = False
        '
        'HiddenPlanForSawList
        '
        Me.HiddenPlanForSawList.Location = New System.Drawing.Point(364, 448)
        Me.HiddenPlanForSawList.Name = "HiddenPlanForSawList"
        Me.HiddenPlanForSawList.Size = New System.Drawing.Size(69, 50)
        Me.HiddenPlanForSawList.TabIndex = 473
        Me.HiddenPlanForSawList.Visible = False
        '
        'lvOrders
        '
        Me.lvOrders.AllowUserToAddRows = False
        Me.lvOrders.AllowUserToDeleteRows = False
        Me.lvOrders.AllowUserToOrderColumns = True
        Me.lvOrders.BackgroundColor = System.Drawing.Color.MistyRose
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.ActiveBorder
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.ControlDark
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.lvOrders.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.lvOrders.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.lvOrders.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.MistyRose
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.lvOrders.DefaultCellStyle = DataGridViewCellStyle2
        Me.lvOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvOrders.Location = New System.Drawing.Point(3, 24)
        Me.lvOrders.Name = "lvOrders"
        Me.lvOrders.ReadOnly = True
        Me.lvOrders.RowHeadersVisible = False
        Me.lvOrders.RowTemplate.Height = 16
        Me.lvOrders.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.lvOrders.Size = New System.Drawing.Size(611, 489)
        Me.lvOrders.TabIndex = 471
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectAllToolStripMenuItem, Me.DeselectAllToolStripMenuItem, Me.InvertSelectionToolStripMenuItem, Me.CountUnitsToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(156, 92)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'DeselectAllToolStripMenuItem
        '
        Me.DeselectAllToolStripMenuItem.Name = "DeselectAllToolStripMenuItem"
        Me.DeselectAllToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.DeselectAllToolStripMenuItem.Text = "Deselect All"
        '
        'InvertSelectionToolStripMenuItem
        '
        Me.InvertSelectionToolStripMenuItem.Name = "InvertSelectionToolStripMenuItem"
        Me.InvertSelectionToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.InvertSelectionToolStripMenuItem.Text = "Invert Selection"
        '
        'CountUnitsToolStripMenuItem
        '
        Me.CountUnitsToolStripMenuItem.Name = "CountUnitsToolStripMenuItem"
        Me.CountUnitsToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.CountUnitsToolStripMenuItem.Text = "Count Units"
        '
        'Label23
        '
        Me.Label23.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(3, 3)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(611, 21)
        Me.Label23.TabIndex = 472
        Me.Label23.Text = "Orders for cutting"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btExplodeOrders
        '
        Me.btExplodeOrders.BackColor = System.Drawing.Color.White
        Me.btExplodeOrders.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btExplodeOrders.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btExplodeOrders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExplodeOrders.Image = CType(resources.GetObject("btExplodeOrders.Image"), System.Drawing.Image)
        Me.btExplodeOrders.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btExplodeOrders.Location = New System.Drawing.Point(3, 513)
        Me.btExplodeOrders.Name = "btExplodeOrders"
        Me.btExplodeOrders.Size = New System.Drawing.Size(611, 24)
        Me.btExplodeOrders.TabIndex = 447
        Me.btExplodeOrders.TabStop = False
        Me.btExplodeOrders.Text = "Explode orders to manufactured BOM (checking for spare stock before reorder)"
        Me.btExplodeOrders.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btExplodeOrders.UseVisualStyleBackColor = False
        '
        'pb1
        '
        Me.pb1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pb1.Location = New System.Drawing.Point(3, 537)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(611, 26)
        Me.pb1.TabIndex = 449
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.SplitContainer1)
        Me.TabPage2.Controls.Add(Me.tbremove)
        Me.TabPage2.Controls.Add(Me.btRemove)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(617, 566)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Material Batches"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 24)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lvMatlist)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.lvBatchOrders)
        Me.SplitContainer1.Size = New System.Drawing.Size(611, 539)
        Me.SplitContainer1.SplitterDistance = 382
        Me.SplitContainer1.TabIndex = 507
        '
        'lvMatlist
        '
        Me.lvMatlist.BackColor = System.Drawing.Color.MistyRose
        Me.lvMatlist.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvMatlist.CheckBoxes = True
        Me.lvMatlist.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14})
        Me.lvMatlist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvMatlist.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvMatlist.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvMatlist.FullRowSelect = True
        Me.lvMatlist.GridLines = True
        Me.lvMatlist.HideSelection = False
        Me.lvMatlist.Location = New System.Drawing.Point(0, 0)
        Me.lvMatlist.MultiSelect = False
        Me.lvMatlist.Name = "lvMatlist"
        Me.lvMatlist.Size = New System.Drawing.Size(611, 382)
        Me.lvMatlist.TabIndex = 451
        Me.lvMatlist.TabStop = False
        Me.lvMatlist.UseCompatibleStateImageBehavior = False
        Me.lvMatlist.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Width = 0
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Colour"
        Me.ColumnHeader12.Width = 120
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Material Type"
        Me.ColumnHeader13.Width = 146
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Parts"
        '
        'lvBatchOrders
        '
        Me.lvBatchOrders.BackColor = System.Drawing.Color.MistyRose
        Me.lvBatchOrders.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvBatchOrders.CheckBoxes = True
        Me.lvBatchOrders.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lvBatchOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvBatchOrders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvBatchOrders.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvBatchOrders.FullRowSelect = True
        Me.lvBatchOrders.GridLines = True
        Me.lvBatchOrders.HideSelection = False
        Me.lvBatchOrders.Location = New System.Drawing.Point(0, 0)
        Me.lvBatchOrders.MultiSelect = False
        Me.lvBatchOrders.Name = "lvBatchOrders"
        Me.lvBatchOrders.Size = New System.Drawing.Size(611, 153)
        Me.lvBatchOrders.TabIndex = 452
        Me.lvBatchOrders.TabStop = False
        Me.lvBatchOrders.UseCompatibleStateImageBehavior = False
        Me.lvBatchOrders.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Order No"
        Me.ColumnHeader2.Width = 120
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Colour"
        Me.ColumnHeader3.Width = 146
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Parts"
        '
        'tbremove
        '
        Me.tbremove.BackColor = System.Drawing.Color.Honeydew
        Me.tbremove.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbremove.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbremove.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbremove.Location = New System.Drawing.Point(397, 3)
        Me.tbremove.MaxLength = 9
        Me.tbremove.Name = "tbremove"
        Me.tbremove.ReadOnly = True
        Me.tbremove.Size = New System.Drawing.Size(107, 21)
        Me.tbremove.TabIndex = 451
        '
        'btRemove
        '
        Me.btRemove.BackColor = System.Drawing.Color.White
        Me.btRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRemove.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRemove.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btRemove.Location = New System.Drawing.Point(510, 3)
        Me.btRemove.Name = "btRemove"
        Me.btRemove.Size = New System.Drawing.Size(100, 22)
        Me.btRemove.TabIndex = 506
        Me.btRemove.TabStop = False
        Me.btRemove.Text = "Remove Order"
        Me.btRemove.UseVisualStyleBackColor = False
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(375, 3)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(23, 18)
        Me.Label25.TabIndex = 463
        Me.Label25.Text = "SO"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(282, 3)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(99, 18)
        Me.Label26.TabIndex = 463
        Me.Label26.Text = "Order Number"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(3, 3)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(611, 21)
        Me.Label18.TabIndex = 465
        Me.Label18.Text = "Material types left on batch"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.lvCutList)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Controls.Add(Me.cbBatchAll)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(617, 566)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Cutting Lists"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'lvCutList
        '
        Me.lvCutList.BackColor = System.Drawing.Color.MistyRose
        Me.lvCutList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvCutList.CheckBoxes = True
        Me.lvCutList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Colour, Me.Code, Me.ORDERNO, Me.QTY, Me.X, Me.Y, Me.Z, Me.colRange})
        Me.lvCutList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvCutList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvCutList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvCutList.FullRowSelect = True
        Me.lvCutList.GridLines = True
        Me.lvCutList.HideSelection = False
        Me.lvCutList.Location = New System.Drawing.Point(3, 24)
        Me.lvCutList.MultiSelect = False
        Me.lvCutList.Name = "lvCutList"
        Me.lvCutList.Size = New System.Drawing.Size(611, 518)
        Me.lvCutList.TabIndex = 450
        Me.lvCutList.TabStop = False
        Me.lvCutList.UseCompatibleStateImageBehavior = False
        Me.lvCutList.View = System.Windows.Forms.View.Details
        '
        'Colour
        '
        Me.Colour.Text = "Colour"
        Me.Colour.Width = 130
        '
        'Code
        '
        Me.Code.Text = "Code"
        Me.Code.Width = 65
        '
        'ORDERNO
        '
        Me.ORDERNO.Text = "Material"
        '
        'QTY
        '
        Me.QTY.Text = "QTY"
        '
        'X
        '
        Me.X.Text = "X"
        '
        'Y
        '
        Me.Y.Text = "Y"
        '
        'Z
        '
        Me.Z.Text = "Z"
        '
        'colRange
        '
        Me.colRange.Text = "Range"
        '
        'Label24
        '
        Me.Label24.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(3, 542)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(611, 21)
        Me.Label24.TabIndex = 519
        Me.Label24.Text = "Total Parts On List"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbBatchAll
        '
        Me.cbBatchAll.AutoSize = True
        Me.cbBatchAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbBatchAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBatchAll.ForeColor = System.Drawing.Color.Navy
        Me.cbBatchAll.Location = New System.Drawing.Point(185, 6)
        Me.cbBatchAll.Name = "cbBatchAll"
        Me.cbBatchAll.Size = New System.Drawing.Size(72, 17)
        Me.cbBatchAll.TabIndex = 518
        Me.cbBatchAll.Text = "Batch All"
        Me.cbBatchAll.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(3, 3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(611, 21)
        Me.Label19.TabIndex = 466
        Me.Label19.Text = "Selected Cutting List"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.lvMissing)
        Me.TabPage4.Controls.Add(Me.btnDelMissing)
        Me.TabPage4.Controls.Add(Me.Label21)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(617, 566)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Missing Parts List"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'lvMissing
        '
        Me.lvMissing.BackColor = System.Drawing.Color.MistyRose
        Me.lvMissing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvMissing.CheckBoxes = True
        Me.lvMissing.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader5})
        Me.lvMissing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvMissing.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvMissing.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvMissing.FullRowSelect = True
        Me.lvMissing.GridLines = True
        Me.lvMissing.HideSelection = False
        Me.lvMissing.Location = New System.Drawing.Point(3, 24)
        Me.lvMissing.MultiSelect = False
        Me.lvMissing.Name = "lvMissing"
        Me.lvMissing.Size = New System.Drawing.Size(611, 506)
        Me.lvMissing.TabIndex = 467
        Me.lvMissing.TabStop = False
        Me.lvMissing.UseCompatibleStateImageBehavior = False
        Me.lvMissing.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Colour"
        Me.ColumnHeader7.Width = 130
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Code"
        Me.ColumnHeader8.Width = 65
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Material"
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "QTY"
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "X"
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Y"
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Z"
        '
        'btnDelMissing
        '
        Me.btnDelMissing.BackColor = System.Drawing.Color.White
        Me.btnDelMissing.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDelMissing.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelMissing.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelMissing.Location = New System.Drawing.Point(3, 530)
        Me.btnDelMissing.Name = "btnDelMissing"
        Me.btnDelMissing.Size = New System.Drawing.Size(611, 33)
        Me.btnDelMissing.TabIndex = 506
        Me.btnDelMissing.TabStop = False
        Me.btnDelMissing.Text = "Delete Ticked Missing Parts"
        Me.btnDelMissing.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(3, 3)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(611, 21)
        Me.Label21.TabIndex = 469
        Me.Label21.Text = "Missing Parts List"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvStockList
        '
        Me.dgvStockList.AllowUserToAddRows = False
        Me.dgvStockList.AllowUserToDeleteRows = False
        Me.dgvStockList.AllowUserToOrderColumns = True
        Me.dgvStockList.BackgroundColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Orange
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvStockList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvStockList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Moccasin
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.DarkRed
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvStockList.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvStockList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvStockList.Location = New System.Drawing.Point(0, 0)
        Me.dgvStockList.Name = "dgvStockList"
        Me.dgvStockList.ReadOnly = True
        Me.dgvStockList.Size = New System.Drawing.Size(625, 592)
        Me.dgvStockList.TabIndex = 470
        '
        'cbKBB2
        '
        Me.cbKBB2.BackColor = System.Drawing.Color.Honeydew
        Me.cbKBB2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKBB2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbKBB2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbKBB2.FormattingEnabled = True
        Me.cbKBB2.Items.AddRange(New Object() {"Kitchen", "Bedroom", "Bathroom", "Other"})
        Me.cbKBB2.Location = New System.Drawing.Point(502, 437)
        Me.cbKBB2.Name = "cbKBB2"
        Me.cbKBB2.Size = New System.Drawing.Size(157, 22)
        Me.cbKBB2.TabIndex = 445
        Me.cbKBB2.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cbWeeks)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.lblDefWeeks)
        Me.Panel2.Controls.Add(Me.SawToSendDropDown)
        Me.Panel2.Controls.Add(Me.planForSawDropDown)
        Me.Panel2.Controls.Add(Me.lvTemp)
        Me.Panel2.Controls.Add(Me.cbHold)
        Me.Panel2.Controls.Add(Me.cbSAWSend)
        Me.Panel2.Controls.Add(Me.cbMatSys)
        Me.Panel2.Controls.Add(Me.cbKBB)
        Me.Panel2.Controls.Add(Me.cbMatType)
        Me.Panel2.Controls.Add(Me.btWCFWD)
        Me.Panel2.Controls.Add(Me.btWCBack)
        Me.Panel2.Controls.Add(Me.btOptimiser)
        Me.Panel2.Controls.Add(Me.btRefresh)
        Me.Panel2.Controls.Add(Me.btBin)
        Me.Panel2.Controls.Add(Me.btSendMissing)
        Me.Panel2.Controls.Add(Me.tbSendToSaw)
        Me.Panel2.Controls.Add(Me.tbTotalListSize)
        Me.Panel2.Controls.Add(Me.tbMonm6)
        Me.Panel2.Controls.Add(Me.tbMonm4)
        Me.Panel2.Controls.Add(Me.tbMonm5)
        Me.Panel2.Controls.Add(Me.tbMonm3)
        Me.Panel2.Controls.Add(Me.cbI6)
        Me.Panel2.Controls.Add(Me.cbI5)
        Me.Panel2.Controls.Add(Me.cbI4)
        Me.Panel2.Controls.Add(Me.cbI3)
        Me.Panel2.Controls.Add(Me.cbI2)
        Me.Panel2.Controls.Add(Me.cbI1)
        Me.Panel2.Controls.Add(Me.cbType)
        Me.Panel2.Controls.Add(Me.cbSaw)
        Me.Panel2.Controls.Add(Me.cbDay)
        Me.Panel2.Controls.Add(Me.tbMon6Perc)
        Me.Panel2.Controls.Add(Me.tbMon5Perc)
        Me.Panel2.Controls.Add(Me.tbMon4Perc)
        Me.Panel2.Controls.Add(Me.tbMon3Perc)
        Me.Panel2.Controls.Add(Me.tbMon2Perc)
        Me.Panel2.Controls.Add(Me.tbMon1Perc)
        Me.Panel2.Controls.Add(Me.tbCV6)
        Me.Panel2.Controls.Add(Me.tbGT6)
        Me.Panel2.Controls.Add(Me.tbCV4)
        Me.Panel2.Controls.Add(Me.tbGT4)
        Me.Panel2.Controls.Add(Me.tbCV5)
        Me.Panel2.Controls.Add(Me.tbGT5)
        Me.Panel2.Controls.Add(Me.tbCV3)
        Me.Panel2.Controls.Add(Me.tbGT3)
        Me.Panel2.Controls.Add(Me.tbCV2)
        Me.Panel2.Controls.Add(Me.tbGT2)
        Me.Panel2.Controls.Add(Me.tbCV1)
        Me.Panel2.Controls.Add(Me.tbGT1)
        Me.Panel2.Controls.Add(Me.tbPlanTot)
        Me.Panel2.Controls.Add(Me.tbWeek)
        Me.Panel2.Controls.Add(Me.tbMon6)
        Me.Panel2.Controls.Add(Me.tbMon3)
        Me.Panel2.Controls.Add(Me.tbMon5)
        Me.Panel2.Controls.Add(Me.tbMon2)
        Me.Panel2.Controls.Add(Me.tbMonm2)
        Me.Panel2.Controls.Add(Me.tbMonm1)
        Me.Panel2.Controls.Add(Me.tbMon4)
        Me.Panel2.Controls.Add(Me.tbMon1)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(333, 592)
        Me.Panel2.TabIndex = 451
        '
        'cbWeeks
        '
        Me.cbWeeks.BackColor = System.Drawing.Color.Honeydew
        Me.cbWeeks.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbWeeks.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbWeeks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbWeeks.FormattingEnabled = True
        Me.cbWeeks.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50"})
        Me.cbWeeks.Location = New System.Drawing.Point(187, 79)
        Me.cbWeeks.Name = "cbWeeks"
        Me.cbWeeks.Size = New System.Drawing.Size(139, 21)
        Me.cbWeeks.TabIndex = 494
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(161, 76)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(20, 24)
        Me.Label27.TabIndex = 523
        Me.Label27.Text = "+"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDefWeeks
        '
        Me.lblDefWeeks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefWeeks.ForeColor = System.Drawing.Color.Navy
        Me.lblDefWeeks.Location = New System.Drawing.Point(141, 76)
        Me.lblDefWeeks.Name = "lblDefWeeks"
        Me.lblDefWeeks.Size = New System.Drawing.Size(24, 24)
        Me.lblDefWeeks.TabIndex = 522
        Me.lblDefWeeks.Text = "0"
        Me.lblDefWeeks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SawToSendDropDown
        '
        Me.SawToSendDropDown.Location = New System.Drawing.Point(151, 382)
        Me.SawToSendDropDown.Name = "SawToSendDropDown"
        Me.SawToSendDropDown.Properties.Appearance.BackColor = System.Drawing.Color.Honeydew
        Me.SawToSendDropDown.Properties.Appearance.Options.UseBackColor = True
        Me.SawToSendDropDown.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SawToSendDropDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SawToSendDropDown.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SawToSendDropDown.Size = New System.Drawing.Size(171, 18)
        Me.SawToSendDropDown.TabIndex = 521
        '
        'planForSawDropDown
        '
        Me.planForSawDropDown.Location = New System.Drawing.Point(137, 129)
        Me.planForSawDropDown.Name = "planForSawDropDown"
        Me.planForSawDropDown.Properties.Appearance.BackColor = System.Drawing.Color.Honeydew
        Me.planForSawDropDown.Properties.Appearance.Options.UseBackColor = True
        Me.planForSawDropDown.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.planForSawDropDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing)})
        Me.planForSawDropDown.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.planForSawDropDown.Size = New System.Drawing.Size(190, 18)
        Me.planForSawDropDown.TabIndex = 520
        '
        'lvTemp
        '
        Me.lvTemp.BackColor = System.Drawing.Color.MistyRose
        Me.lvTemp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvTemp.CheckBoxes = True
        Me.lvTemp.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader1})
        Me.lvTemp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvTemp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvTemp.FullRowSelect = True
        Me.lvTemp.GridLines = True
        Me.lvTemp.HideSelection = False
        Me.lvTemp.Location = New System.Drawing.Point(8, 208)
        Me.lvTemp.MultiSelect = False
        Me.lvTemp.Name = "lvTemp"
        Me.lvTemp.Size = New System.Drawing.Size(144, 124)
        Me.lvTemp.TabIndex = 519
        Me.lvTemp.TabStop = False
        Me.lvTemp.UseCompatibleStateImageBehavior = False
        Me.lvTemp.View = System.Windows.Forms.View.Details
        Me.lvTemp.Visible = False
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "PARTID"
        Me.ColumnHeader24.Width = 80
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "QTY"
        Me.ColumnHeader25.Width = 50
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "COLOURID"
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "ORDERID"
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "RANGEID"
        '
        'cbHold
        '
        Me.cbHold.AutoSize = True
        Me.cbHold.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbHold.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbHold.ForeColor = System.Drawing.Color.Navy
        Me.cbHold.Location = New System.Drawing.Point(216, 568)
        Me.cbHold.Name = "cbHold"
        Me.cbHold.Size = New System.Drawing.Size(95, 17)
        Me.cbHold.TabIndex = 518
        Me.cbHold.Text = "Hold Refresh"
        Me.cbHold.UseVisualStyleBackColor = True
        '
        'cbSAWSend
        '
        Me.cbSAWSend.BackColor = System.Drawing.Color.Honeydew
        Me.cbSAWSend.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSAWSend.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSAWSend.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSAWSend.FormattingEnabled = True
        Me.cbSAWSend.Items.AddRange(New Object() {"Schelling One", "Schelling Two", "Schelling Three"})
        Me.cbSAWSend.Location = New System.Drawing.Point(137, 380)
        Me.cbSAWSend.Name = "cbSAWSend"
        Me.cbSAWSend.Size = New System.Drawing.Size(185, 22)
        Me.cbSAWSend.TabIndex = 517
        Me.cbSAWSend.Visible = False
        '
        'cbMatSys
        '
        Me.cbMatSys.BackColor = System.Drawing.Color.Honeydew
        Me.cbMatSys.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMatSys.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbMatSys.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMatSys.FormattingEnabled = True
        Me.cbMatSys.Items.AddRange(New Object() {"Monday", "Tuesday", "Wednesday", "Thursday", "Friday"})
        Me.cbMatSys.Location = New System.Drawing.Point(333, 436)
        Me.cbMatSys.Name = "cbMatSys"
        Me.cbMatSys.Size = New System.Drawing.Size(157, 22)
        Me.cbMatSys.TabIndex = 507
        Me.cbMatSys.Visible = False
        '
        'cbKBB
        '
        Me.cbKBB.BackColor = System.Drawing.Color.Honeydew
        Me.cbKBB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKBB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbKBB.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbKBB.FormattingEnabled = True
        Me.cbKBB.Items.AddRange(New Object() {"Kitchen", "Bedroom", "Bathroom", "Other"})
        Me.cbKBB.Location = New System.Drawing.Point(138, 31)
        Me.cbKBB.Name = "cbKBB"
        Me.cbKBB.Size = New System.Drawing.Size(189, 21)
        Me.cbKBB.TabIndex = 508
        '
        'cbMatType
        '
        Me.cbMatType.BackColor = System.Drawing.Color.Honeydew
        Me.cbMatType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMatType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbMatType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMatType.FormattingEnabled = True
        Me.cbMatType.Items.AddRange(New Object() {"Monday", "Tuesday", "Wednesday", "Thursday", "Friday"})
        Me.cbMatType.Location = New System.Drawing.Point(138, 151)
        Me.cbMatType.Name = "cbMatType"
        Me.cbMatType.Size = New System.Drawing.Size(189, 21)
        Me.cbMatType.TabIndex = 509
        '
        'btWCFWD
        '
        Me.btWCFWD.BackColor = System.Drawing.Color.White
        Me.btWCFWD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btWCFWD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btWCFWD.Image = CType(resources.GetObject("btWCFWD.Image"), System.Drawing.Image)
        Me.btWCFWD.Location = New System.Drawing.Point(305, 5)
        Me.btWCFWD.Name = "btWCFWD"
        Me.btWCFWD.Size = New System.Drawing.Size(21, 21)
        Me.btWCFWD.TabIndex = 503
        Me.btWCFWD.TabStop = False
        Me.btWCFWD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btWCFWD.UseVisualStyleBackColor = False
        '
        'btWCBack
        '
        Me.btWCBack.BackColor = System.Drawing.Color.White
        Me.btWCBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btWCBack.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btWCBack.Image = CType(resources.GetObject("btWCBack.Image"), System.Drawing.Image)
        Me.btWCBack.Location = New System.Drawing.Point(137, 4)
        Me.btWCBack.Name = "btWCBack"
        Me.btWCBack.Size = New System.Drawing.Size(21, 21)
        Me.btWCBack.TabIndex = 502
        Me.btWCBack.TabStop = False
        Me.btWCBack.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btWCBack.UseVisualStyleBackColor = False
        '
        'btOptimiser
        '
        Me.btOptimiser.BackColor = System.Drawing.Color.White
        Me.btOptimiser.Enabled = False
        Me.btOptimiser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btOptimiser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btOptimiser.Image = CType(resources.GetObject("btOptimiser.Image"), System.Drawing.Image)
        Me.btOptimiser.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btOptimiser.Location = New System.Drawing.Point(216, 536)
        Me.btOptimiser.Name = "btOptimiser"
        Me.btOptimiser.Size = New System.Drawing.Size(107, 26)
        Me.btOptimiser.TabIndex = 504
        Me.btOptimiser.TabStop = False
        Me.btOptimiser.Text = "Optimiser"
        Me.btOptimiser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btOptimiser.UseVisualStyleBackColor = False
        '
        'btRefresh
        '
        Me.btRefresh.BackColor = System.Drawing.Color.White
        Me.btRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRefresh.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRefresh.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btRefresh.Location = New System.Drawing.Point(271, 353)
        Me.btRefresh.Name = "btRefresh"
        Me.btRefresh.Size = New System.Drawing.Size(52, 22)
        Me.btRefresh.TabIndex = 506
        Me.btRefresh.TabStop = False
        Me.btRefresh.Text = "Refresh"
        Me.btRefresh.UseVisualStyleBackColor = False
        '
        'btBin
        '
        Me.btBin.BackColor = System.Drawing.Color.White
        Me.btBin.Enabled = False
        Me.btBin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btBin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btBin.Image = CType(resources.GetObject("btBin.Image"), System.Drawing.Image)
        Me.btBin.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btBin.Location = New System.Drawing.Point(216, 496)
        Me.btBin.Name = "btBin"
        Me.btBin.Size = New System.Drawing.Size(108, 33)
        Me.btBin.TabIndex = 505
        Me.btBin.TabStop = False
        Me.btBin.Text = "Send to Bin"
        Me.btBin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btBin.UseVisualStyleBackColor = False
        '
        'btSendMissing
        '
        Me.btSendMissing.BackColor = System.Drawing.Color.White
        Me.btSendMissing.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSendMissing.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSendMissing.Image = CType(resources.GetObject("btSendMissing.Image"), System.Drawing.Image)
        Me.btSendMissing.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btSendMissing.Location = New System.Drawing.Point(215, 451)
        Me.btSendMissing.Name = "btSendMissing"
        Me.btSendMissing.Size = New System.Drawing.Size(107, 37)
        Me.btSendMissing.TabIndex = 505
        Me.btSendMissing.TabStop = False
        Me.btSendMissing.Text = "Send Ticked Missing"
        Me.btSendMissing.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btSendMissing.UseVisualStyleBackColor = False
        '
        'tbSendToSaw
        '
        Me.tbSendToSaw.BackColor = System.Drawing.Color.White
        Me.tbSendToSaw.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tbSendToSaw.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSendToSaw.Image = CType(resources.GetObject("tbSendToSaw.Image"), System.Drawing.Image)
        Me.tbSendToSaw.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tbSendToSaw.Location = New System.Drawing.Point(216, 408)
        Me.tbSendToSaw.Name = "tbSendToSaw"
        Me.tbSendToSaw.Size = New System.Drawing.Size(107, 39)
        Me.tbSendToSaw.TabIndex = 505
        Me.tbSendToSaw.TabStop = False
        Me.tbSendToSaw.Text = "Send to Machine"
        Me.tbSendToSaw.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbSendToSaw.UseVisualStyleBackColor = False
        '
        'tbTotalListSize
        '
        Me.tbTotalListSize.BackColor = System.Drawing.Color.MistyRose
        Me.tbTotalListSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTotalListSize.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTotalListSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbTotalListSize.Location = New System.Drawing.Point(218, 353)
        Me.tbTotalListSize.MaxLength = 3
        Me.tbTotalListSize.Name = "tbTotalListSize"
        Me.tbTotalListSize.ReadOnly = True
        Me.tbTotalListSize.Size = New System.Drawing.Size(49, 21)
        Me.tbTotalListSize.TabIndex = 501
        Me.tbTotalListSize.TabStop = False
        Me.tbTotalListSize.Text = "0"
        '
        'tbMonm6
        '
        Me.tbMonm6.AllowDrop = True
        Me.tbMonm6.BackColor = System.Drawing.Color.Black
        Me.tbMonm6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMonm6.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMonm6.ForeColor = System.Drawing.Color.Navy
        Me.tbMonm6.Location = New System.Drawing.Point(3, 527)
        Me.tbMonm6.MaximumSize = New System.Drawing.Size(132, 18)
        Me.tbMonm6.MaxLength = 20
        Me.tbMonm6.MinimumSize = New System.Drawing.Size(132, 18)
        Me.tbMonm6.Name = "tbMonm6"
        Me.tbMonm6.ReadOnly = True
        Me.tbMonm6.Size = New System.Drawing.Size(132, 18)
        Me.tbMonm6.TabIndex = 474
        Me.tbMonm6.TabStop = False
        Me.tbMonm6.Text = "Empty"
        Me.tbMonm6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbMonm4
        '
        Me.tbMonm4.AllowDrop = True
        Me.tbMonm4.BackColor = System.Drawing.Color.Black
        Me.tbMonm4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMonm4.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMonm4.ForeColor = System.Drawing.Color.Navy
        Me.tbMonm4.Location = New System.Drawing.Point(3, 479)
        Me.tbMonm4.MaximumSize = New System.Drawing.Size(132, 18)
        Me.tbMonm4.MaxLength = 20
        Me.tbMonm4.MinimumSize = New System.Drawing.Size(132, 18)
        Me.tbMonm4.Name = "tbMonm4"
        Me.tbMonm4.ReadOnly = True
        Me.tbMonm4.Size = New System.Drawing.Size(132, 18)
        Me.tbMonm4.TabIndex = 475
        Me.tbMonm4.TabStop = False
        Me.tbMonm4.Text = "Empty"
        Me.tbMonm4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbMonm5
        '
        Me.tbMonm5.AllowDrop = True
        Me.tbMonm5.BackColor = System.Drawing.Color.Black
        Me.tbMonm5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMonm5.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMonm5.ForeColor = System.Drawing.Color.Navy
        Me.tbMonm5.Location = New System.Drawing.Point(3, 503)
        Me.tbMonm5.MaximumSize = New System.Drawing.Size(132, 18)
        Me.tbMonm5.MaxLength = 20
        Me.tbMonm5.MinimumSize = New System.Drawing.Size(132, 18)
        Me.tbMonm5.Name = "tbMonm5"
        Me.tbMonm5.ReadOnly = True
        Me.tbMonm5.Size = New System.Drawing.Size(132, 18)
        Me.tbMonm5.TabIndex = 472
        Me.tbMonm5.TabStop = False
        Me.tbMonm5.Text = "Empty"
        Me.tbMonm5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbMonm3
        '
        Me.tbMonm3.AllowDrop = True
        Me.tbMonm3.BackColor = System.Drawing.Color.Black
        Me.tbMonm3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMonm3.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMonm3.ForeColor = System.Drawing.Color.Navy
        Me.tbMonm3.Location = New System.Drawing.Point(3, 455)
        Me.tbMonm3.MaximumSize = New System.Drawing.Size(132, 18)
        Me.tbMonm3.MaxLength = 20
        Me.tbMonm3.MinimumSize = New System.Drawing.Size(132, 18)
        Me.tbMonm3.Name = "tbMonm3"
        Me.tbMonm3.ReadOnly = True
        Me.tbMonm3.Size = New System.Drawing.Size(132, 18)
        Me.tbMonm3.TabIndex = 473
        Me.tbMonm3.TabStop = False
        Me.tbMonm3.Text = "Empty"
        Me.tbMonm3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbI6
        '
        Me.cbI6.AutoSize = True
        Me.cbI6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbI6.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbI6.ForeColor = System.Drawing.Color.Navy
        Me.cbI6.Location = New System.Drawing.Point(273, 330)
        Me.cbI6.Name = "cbI6"
        Me.cbI6.Size = New System.Drawing.Size(45, 15)
        Me.cbI6.TabIndex = 497
        Me.cbI6.Text = "Use?"
        Me.cbI6.UseVisualStyleBackColor = True
        '
        'cbI5
        '
        Me.cbI5.AutoSize = True
        Me.cbI5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbI5.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbI5.ForeColor = System.Drawing.Color.Navy
        Me.cbI5.Location = New System.Drawing.Point(273, 303)
        Me.cbI5.Name = "cbI5"
        Me.cbI5.Size = New System.Drawing.Size(45, 15)
        Me.cbI5.TabIndex = 496
        Me.cbI5.Text = "Use?"
        Me.cbI5.UseVisualStyleBackColor = True
        '
        'cbI4
        '
        Me.cbI4.AutoSize = True
        Me.cbI4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbI4.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbI4.ForeColor = System.Drawing.Color.Navy
        Me.cbI4.Location = New System.Drawing.Point(273, 276)
        Me.cbI4.Name = "cbI4"
        Me.cbI4.Size = New System.Drawing.Size(45, 15)
        Me.cbI4.TabIndex = 495
        Me.cbI4.Text = "Use?"
        Me.cbI4.UseVisualStyleBackColor = True
        '
        'cbI3
        '
        Me.cbI3.AutoSize = True
        Me.cbI3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbI3.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbI3.ForeColor = System.Drawing.Color.Navy
        Me.cbI3.Location = New System.Drawing.Point(273, 249)
        Me.cbI3.Name = "cbI3"
        Me.cbI3.Size = New System.Drawing.Size(45, 15)
        Me.cbI3.TabIndex = 500
        Me.cbI3.Text = "Use?"
        Me.cbI3.UseVisualStyleBackColor = True
        '
        'cbI2
        '
        Me.cbI2.AutoSize = True
        Me.cbI2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbI2.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbI2.ForeColor = System.Drawing.Color.Navy
        Me.cbI2.Location = New System.Drawing.Point(273, 222)
        Me.cbI2.Name = "cbI2"
        Me.cbI2.Size = New System.Drawing.Size(45, 15)
        Me.cbI2.TabIndex = 499
        Me.cbI2.Text = "Use?"
        Me.cbI2.UseVisualStyleBackColor = True
        '
        'cbI1
        '
        Me.cbI1.AutoSize = True
        Me.cbI1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbI1.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbI1.ForeColor = System.Drawing.Color.Navy
        Me.cbI1.Location = New System.Drawing.Point(273, 192)
        Me.cbI1.Name = "cbI1"
        Me.cbI1.Size = New System.Drawing.Size(45, 15)
        Me.cbI1.TabIndex = 498
        Me.cbI1.Text = "Use?"
        Me.cbI1.UseVisualStyleBackColor = True
        '
        'cbType
        '
        Me.cbType.BackColor = System.Drawing.Color.Honeydew
        Me.cbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbType.FormattingEnabled = True
        Me.cbType.Location = New System.Drawing.Point(138, 55)
        Me.cbType.Name = "cbType"
        Me.cbType.Size = New System.Drawing.Size(189, 21)
        Me.cbType.TabIndex = 494
        '
        'cbSaw
        '
        Me.cbSaw.BackColor = System.Drawing.Color.Honeydew
        Me.cbSaw.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSaw.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSaw.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSaw.FormattingEnabled = True
        Me.cbSaw.Items.AddRange(New Object() {"Schelling One", "Schelling Two", "Schelling Three"})
        Me.cbSaw.Location = New System.Drawing.Point(138, 127)
        Me.cbSaw.Name = "cbSaw"
        Me.cbSaw.Size = New System.Drawing.Size(189, 21)
        Me.cbSaw.TabIndex = 492
        Me.cbSaw.Visible = False
        '
        'cbDay
        '
        Me.cbDay.BackColor = System.Drawing.Color.Honeydew
        Me.cbDay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbDay.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDay.FormattingEnabled = True
        Me.cbDay.Items.AddRange(New Object() {"Monday", "Tuesday", "Wednesday", "Thursday", "Friday"})
        Me.cbDay.Location = New System.Drawing.Point(138, 103)
        Me.cbDay.Name = "cbDay"
        Me.cbDay.Size = New System.Drawing.Size(189, 21)
        Me.cbDay.TabIndex = 493
        '
        'tbMon6Perc
        '
        Me.tbMon6Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbMon6Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon6Perc.Enabled = False
        Me.tbMon6Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon6Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbMon6Perc.Location = New System.Drawing.Point(164, 326)
        Me.tbMon6Perc.MaxLength = 3
        Me.tbMon6Perc.Name = "tbMon6Perc"
        Me.tbMon6Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbMon6Perc.TabIndex = 456
        Me.tbMon6Perc.Text = "0"
        '
        'tbMon5Perc
        '
        Me.tbMon5Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbMon5Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon5Perc.Enabled = False
        Me.tbMon5Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon5Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbMon5Perc.Location = New System.Drawing.Point(164, 299)
        Me.tbMon5Perc.MaxLength = 3
        Me.tbMon5Perc.Name = "tbMon5Perc"
        Me.tbMon5Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbMon5Perc.TabIndex = 455
        Me.tbMon5Perc.Text = "0"
        '
        'tbMon4Perc
        '
        Me.tbMon4Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbMon4Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon4Perc.Enabled = False
        Me.tbMon4Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon4Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbMon4Perc.Location = New System.Drawing.Point(164, 272)
        Me.tbMon4Perc.MaxLength = 3
        Me.tbMon4Perc.Name = "tbMon4Perc"
        Me.tbMon4Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbMon4Perc.TabIndex = 454
        Me.tbMon4Perc.Text = "0"
        '
        'tbMon3Perc
        '
        Me.tbMon3Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbMon3Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon3Perc.Enabled = False
        Me.tbMon3Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon3Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbMon3Perc.Location = New System.Drawing.Point(164, 246)
        Me.tbMon3Perc.MaxLength = 3
        Me.tbMon3Perc.Name = "tbMon3Perc"
        Me.tbMon3Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbMon3Perc.TabIndex = 453
        Me.tbMon3Perc.Text = "0"
        '
        'tbMon2Perc
        '
        Me.tbMon2Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbMon2Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon2Perc.Enabled = False
        Me.tbMon2Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon2Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbMon2Perc.Location = New System.Drawing.Point(164, 219)
        Me.tbMon2Perc.MaxLength = 3
        Me.tbMon2Perc.Name = "tbMon2Perc"
        Me.tbMon2Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbMon2Perc.TabIndex = 452
        Me.tbMon2Perc.Text = "0"
        '
        'tbMon1Perc
        '
        Me.tbMon1Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbMon1Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon1Perc.Enabled = False
        Me.tbMon1Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon1Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbMon1Perc.Location = New System.Drawing.Point(164, 192)
        Me.tbMon1Perc.MaxLength = 3
        Me.tbMon1Perc.Name = "tbMon1Perc"
        Me.tbMon1Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbMon1Perc.TabIndex = 451
        Me.tbMon1Perc.Text = "0"
        '
        'tbCV6
        '
        Me.tbCV6.BackColor = System.Drawing.Color.MistyRose
        Me.tbCV6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCV6.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCV6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCV6.Location = New System.Drawing.Point(139, 527)
        Me.tbCV6.MaxLength = 3
        Me.tbCV6.Name = "tbCV6"
        Me.tbCV6.ReadOnly = True
        Me.tbCV6.Size = New System.Drawing.Size(35, 18)
        Me.tbCV6.TabIndex = 488
        Me.tbCV6.TabStop = False
        Me.tbCV6.Text = "0"
        '
        'tbGT6
        '
        Me.tbGT6.BackColor = System.Drawing.Color.MistyRose
        Me.tbGT6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbGT6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbGT6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbGT6.Location = New System.Drawing.Point(219, 326)
        Me.tbGT6.MaxLength = 3
        Me.tbGT6.Name = "tbGT6"
        Me.tbGT6.ReadOnly = True
        Me.tbGT6.Size = New System.Drawing.Size(49, 21)
        Me.tbGT6.TabIndex = 487
        Me.tbGT6.TabStop = False
        Me.tbGT6.Text = "0"
        '
        'tbCV4
        '
        Me.tbCV4.BackColor = System.Drawing.Color.MistyRose
        Me.tbCV4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCV4.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCV4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCV4.Location = New System.Drawing.Point(138, 479)
        Me.tbCV4.MaxLength = 3
        Me.tbCV4.Name = "tbCV4"
        Me.tbCV4.ReadOnly = True
        Me.tbCV4.Size = New System.Drawing.Size(35, 18)
        Me.tbCV4.TabIndex = 486
        Me.tbCV4.TabStop = False
        Me.tbCV4.Text = "0"
        '
        'tbGT4
        '
        Me.tbGT4.BackColor = System.Drawing.Color.MistyRose
        Me.tbGT4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbGT4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbGT4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbGT4.Location = New System.Drawing.Point(218, 272)
        Me.tbGT4.MaxLength = 3
        Me.tbGT4.Name = "tbGT4"
        Me.tbGT4.ReadOnly = True
        Me.tbGT4.Size = New System.Drawing.Size(49, 21)
        Me.tbGT4.TabIndex = 491
        Me.tbGT4.TabStop = False
        Me.tbGT4.Text = "0"
        '
        'tbCV5
        '
        Me.tbCV5.BackColor = System.Drawing.Color.MistyRose
        Me.tbCV5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCV5.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCV5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCV5.Location = New System.Drawing.Point(138, 503)
        Me.tbCV5.MaxLength = 3
        Me.tbCV5.Name = "tbCV5"
        Me.tbCV5.ReadOnly = True
        Me.tbCV5.Size = New System.Drawing.Size(35, 18)
        Me.tbCV5.TabIndex = 490
        Me.tbCV5.TabStop = False
        Me.tbCV5.Text = "0"
        '
        'tbGT5
        '
        Me.tbGT5.BackColor = System.Drawing.Color.MistyRose
        Me.tbGT5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbGT5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbGT5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbGT5.Location = New System.Drawing.Point(218, 299)
        Me.tbGT5.MaxLength = 3
        Me.tbGT5.Name = "tbGT5"
        Me.tbGT5.ReadOnly = True
        Me.tbGT5.Size = New System.Drawing.Size(49, 21)
        Me.tbGT5.TabIndex = 489
        Me.tbGT5.TabStop = False
        Me.tbGT5.Text = "0"
        '
        'tbCV3
        '
        Me.tbCV3.BackColor = System.Drawing.Color.MistyRose
        Me.tbCV3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCV3.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCV3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCV3.Location = New System.Drawing.Point(138, 455)
        Me.tbCV3.MaxLength = 3
        Me.tbCV3.Name = "tbCV3"
        Me.tbCV3.ReadOnly = True
        Me.tbCV3.Size = New System.Drawing.Size(35, 18)
        Me.tbCV3.TabIndex = 485
        Me.tbCV3.TabStop = False
        Me.tbCV3.Text = "0"
        '
        'tbGT3
        '
        Me.tbGT3.BackColor = System.Drawing.Color.MistyRose
        Me.tbGT3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbGT3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbGT3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbGT3.Location = New System.Drawing.Point(218, 246)
        Me.tbGT3.MaxLength = 3
        Me.tbGT3.Name = "tbGT3"
        Me.tbGT3.ReadOnly = True
        Me.tbGT3.Size = New System.Drawing.Size(49, 21)
        Me.tbGT3.TabIndex = 481
        Me.tbGT3.TabStop = False
        Me.tbGT3.Text = "0"
        '
        'tbCV2
        '
        Me.tbCV2.BackColor = System.Drawing.Color.MistyRose
        Me.tbCV2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCV2.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCV2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCV2.Location = New System.Drawing.Point(138, 431)
        Me.tbCV2.MaxLength = 3
        Me.tbCV2.Name = "tbCV2"
        Me.tbCV2.ReadOnly = True
        Me.tbCV2.Size = New System.Drawing.Size(35, 18)
        Me.tbCV2.TabIndex = 480
        Me.tbCV2.TabStop = False
        Me.tbCV2.Text = "0"
        '
        'tbGT2
        '
        Me.tbGT2.BackColor = System.Drawing.Color.MistyRose
        Me.tbGT2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbGT2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbGT2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbGT2.Location = New System.Drawing.Point(219, 219)
        Me.tbGT2.MaxLength = 3
        Me.tbGT2.Name = "tbGT2"
        Me.tbGT2.ReadOnly = True
        Me.tbGT2.Size = New System.Drawing.Size(49, 21)
        Me.tbGT2.TabIndex = 479
        Me.tbGT2.TabStop = False
        Me.tbGT2.Text = "0"
        '
        'tbCV1
        '
        Me.tbCV1.BackColor = System.Drawing.Color.MistyRose
        Me.tbCV1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCV1.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCV1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCV1.Location = New System.Drawing.Point(138, 407)
        Me.tbCV1.MaxLength = 3
        Me.tbCV1.Name = "tbCV1"
        Me.tbCV1.ReadOnly = True
        Me.tbCV1.Size = New System.Drawing.Size(35, 18)
        Me.tbCV1.TabIndex = 484
        Me.tbCV1.TabStop = False
        Me.tbCV1.Text = "0"
        '
        'tbGT1
        '
        Me.tbGT1.BackColor = System.Drawing.Color.MistyRose
        Me.tbGT1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbGT1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbGT1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbGT1.Location = New System.Drawing.Point(219, 192)
        Me.tbGT1.MaxLength = 3
        Me.tbGT1.Name = "tbGT1"
        Me.tbGT1.ReadOnly = True
        Me.tbGT1.Size = New System.Drawing.Size(49, 21)
        Me.tbGT1.TabIndex = 483
        Me.tbGT1.TabStop = False
        Me.tbGT1.Text = "0"
        '
        'tbPlanTot
        '
        Me.tbPlanTot.BackColor = System.Drawing.Color.Honeydew
        Me.tbPlanTot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPlanTot.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPlanTot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbPlanTot.Location = New System.Drawing.Point(164, 353)
        Me.tbPlanTot.MaxLength = 3
        Me.tbPlanTot.Name = "tbPlanTot"
        Me.tbPlanTot.Size = New System.Drawing.Size(49, 21)
        Me.tbPlanTot.TabIndex = 450
        Me.tbPlanTot.Text = "0"
        '
        'tbWeek
        '
        Me.tbWeek.BackColor = System.Drawing.Color.MistyRose
        Me.tbWeek.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWeek.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWeek.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbWeek.Location = New System.Drawing.Point(164, 5)
        Me.tbWeek.MaxLength = 3
        Me.tbWeek.Name = "tbWeek"
        Me.tbWeek.ReadOnly = True
        Me.tbWeek.Size = New System.Drawing.Size(135, 21)
        Me.tbWeek.TabIndex = 482
        Me.tbWeek.TabStop = False
        Me.tbWeek.Text = "0"
        Me.tbWeek.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbMon6
        '
        Me.tbMon6.AllowDrop = True
        Me.tbMon6.BackColor = System.Drawing.Color.Black
        Me.tbMon6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon6.ForeColor = System.Drawing.Color.Navy
        Me.tbMon6.Location = New System.Drawing.Point(1, 327)
        Me.tbMon6.MaximumSize = New System.Drawing.Size(132, 18)
        Me.tbMon6.MaxLength = 20
        Me.tbMon6.MinimumSize = New System.Drawing.Size(132, 18)
        Me.tbMon6.Name = "tbMon6"
        Me.tbMon6.ReadOnly = True
        Me.tbMon6.Size = New System.Drawing.Size(132, 18)
        Me.tbMon6.TabIndex = 467
        Me.tbMon6.TabStop = False
        Me.tbMon6.Text = "Empty"
        Me.tbMon6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbMon3
        '
        Me.tbMon3.AllowDrop = True
        Me.tbMon3.BackColor = System.Drawing.Color.Black
        Me.tbMon3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon3.ForeColor = System.Drawing.Color.Navy
        Me.tbMon3.Location = New System.Drawing.Point(1, 246)
        Me.tbMon3.MaximumSize = New System.Drawing.Size(132, 18)
        Me.tbMon3.MaxLength = 20
        Me.tbMon3.MinimumSize = New System.Drawing.Size(132, 18)
        Me.tbMon3.Name = "tbMon3"
        Me.tbMon3.ReadOnly = True
        Me.tbMon3.Size = New System.Drawing.Size(132, 18)
        Me.tbMon3.TabIndex = 478
        Me.tbMon3.TabStop = False
        Me.tbMon3.Text = "Empty"
        Me.tbMon3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbMon5
        '
        Me.tbMon5.AllowDrop = True
        Me.tbMon5.BackColor = System.Drawing.Color.Black
        Me.tbMon5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon5.ForeColor = System.Drawing.Color.Navy
        Me.tbMon5.Location = New System.Drawing.Point(1, 300)
        Me.tbMon5.MaximumSize = New System.Drawing.Size(132, 18)
        Me.tbMon5.MaxLength = 20
        Me.tbMon5.MinimumSize = New System.Drawing.Size(132, 18)
        Me.tbMon5.Name = "tbMon5"
        Me.tbMon5.ReadOnly = True
        Me.tbMon5.Size = New System.Drawing.Size(132, 18)
        Me.tbMon5.TabIndex = 468
        Me.tbMon5.TabStop = False
        Me.tbMon5.Text = "Empty"
        Me.tbMon5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbMon2
        '
        Me.tbMon2.AllowDrop = True
        Me.tbMon2.BackColor = System.Drawing.Color.Black
        Me.tbMon2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon2.ForeColor = System.Drawing.Color.Navy
        Me.tbMon2.Location = New System.Drawing.Point(1, 218)
        Me.tbMon2.MaximumSize = New System.Drawing.Size(132, 18)
        Me.tbMon2.MaxLength = 20
        Me.tbMon2.MinimumSize = New System.Drawing.Size(132, 18)
        Me.tbMon2.Name = "tbMon2"
        Me.tbMon2.ReadOnly = True
        Me.tbMon2.Size = New System.Drawing.Size(132, 18)
        Me.tbMon2.TabIndex = 477
        Me.tbMon2.TabStop = False
        Me.tbMon2.Text = "Empty"
        Me.tbMon2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbMonm2
        '
        Me.tbMonm2.AllowDrop = True
        Me.tbMonm2.BackColor = System.Drawing.Color.Black
        Me.tbMonm2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMonm2.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMonm2.ForeColor = System.Drawing.Color.Navy
        Me.tbMonm2.Location = New System.Drawing.Point(3, 431)
        Me.tbMonm2.MaximumSize = New System.Drawing.Size(132, 18)
        Me.tbMonm2.MaxLength = 20
        Me.tbMonm2.MinimumSize = New System.Drawing.Size(132, 18)
        Me.tbMonm2.Name = "tbMonm2"
        Me.tbMonm2.ReadOnly = True
        Me.tbMonm2.Size = New System.Drawing.Size(132, 18)
        Me.tbMonm2.TabIndex = 476
        Me.tbMonm2.TabStop = False
        Me.tbMonm2.Text = "Empty"
        Me.tbMonm2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbMonm1
        '
        Me.tbMonm1.AllowDrop = True
        Me.tbMonm1.BackColor = System.Drawing.Color.Black
        Me.tbMonm1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMonm1.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMonm1.ForeColor = System.Drawing.Color.Navy
        Me.tbMonm1.Location = New System.Drawing.Point(3, 407)
        Me.tbMonm1.MaximumSize = New System.Drawing.Size(132, 18)
        Me.tbMonm1.MaxLength = 20
        Me.tbMonm1.MinimumSize = New System.Drawing.Size(132, 18)
        Me.tbMonm1.Name = "tbMonm1"
        Me.tbMonm1.ReadOnly = True
        Me.tbMonm1.Size = New System.Drawing.Size(132, 18)
        Me.tbMonm1.TabIndex = 471
        Me.tbMonm1.TabStop = False
        Me.tbMonm1.Text = "Empty"
        Me.tbMonm1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbMon4
        '
        Me.tbMon4.AllowDrop = True
        Me.tbMon4.BackColor = System.Drawing.Color.Black
        Me.tbMon4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon4.ForeColor = System.Drawing.Color.Navy
        Me.tbMon4.Location = New System.Drawing.Point(1, 273)
        Me.tbMon4.MaximumSize = New System.Drawing.Size(132, 18)
        Me.tbMon4.MaxLength = 20
        Me.tbMon4.MinimumSize = New System.Drawing.Size(132, 18)
        Me.tbMon4.Name = "tbMon4"
        Me.tbMon4.ReadOnly = True
        Me.tbMon4.Size = New System.Drawing.Size(132, 18)
        Me.tbMon4.TabIndex = 469
        Me.tbMon4.TabStop = False
        Me.tbMon4.Text = "Empty"
        Me.tbMon4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbMon1
        '
        Me.tbMon1.AllowDrop = True
        Me.tbMon1.BackColor = System.Drawing.Color.Black
        Me.tbMon1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon1.ForeColor = System.Drawing.Color.Navy
        Me.tbMon1.Location = New System.Drawing.Point(1, 192)
        Me.tbMon1.MaximumSize = New System.Drawing.Size(132, 18)
        Me.tbMon1.MaxLength = 20
        Me.tbMon1.MinimumSize = New System.Drawing.Size(132, 18)
        Me.tbMon1.Name = "tbMon1"
        Me.tbMon1.ReadOnly = True
        Me.tbMon1.Size = New System.Drawing.Size(132, 18)
        Me.tbMon1.TabIndex = 470
        Me.tbMon1.TabStop = False
        Me.tbMon1.Text = "Empty"
        Me.tbMon1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(1, 378)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(156, 24)
        Me.Label17.TabIndex = 457
        Me.Label17.Text = "Machine to send to"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(3, 125)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(156, 24)
        Me.Label15.TabIndex = 457
        Me.Label15.Text = "Plan for Machine"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(3, 101)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(156, 24)
        Me.Label14.TabIndex = 458
        Me.Label14.Text = "Plan for day"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(4, 149)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(156, 24)
        Me.Label13.TabIndex = 464
        Me.Label13.Text = "Material Type"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(2, 29)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(156, 24)
        Me.Label11.TabIndex = 463
        Me.Label11.Text = "Batch Type"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(2, 53)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(157, 24)
        Me.Label22.TabIndex = 465
        Me.Label22.Text = "Type of Order"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(156, 24)
        Me.Label12.TabIndex = 466
        Me.Label12.Text = "Week Commencing"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(2, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 24)
        Me.Label4.TabIndex = 465
        Me.Label4.Text = "Weeks to pull forward"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(218, 177)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 13)
        Me.Label8.TabIndex = 460
        Me.Label8.Text = "Actual"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(1, 171)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(159, 24)
        Me.Label16.TabIndex = 459
        Me.Label16.Text = "Colours from plan"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(-10, 351)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(173, 24)
        Me.Label3.TabIndex = 462
        Me.Label3.Text = "Totals (planned and Actual)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(164, 171)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 24)
        Me.Label20.TabIndex = 461
        Me.Label20.Text = "Planned"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(33, 527)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(164, 18)
        Me.Label10.TabIndex = 514
        Me.Label10.Text = "m2"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(32, 503)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(164, 18)
        Me.Label9.TabIndex = 515
        Me.Label9.Text = "m2"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(32, 479)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(164, 18)
        Me.Label7.TabIndex = 513
        Me.Label7.Text = "m2"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(32, 455)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(164, 18)
        Me.Label6.TabIndex = 510
        Me.Label6.Text = "m2"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(32, 431)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(164, 18)
        Me.Label5.TabIndex = 511
        Me.Label5.Text = "m2"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(32, 402)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(164, 18)
        Me.Label2.TabIndex = 512
        Me.Label2.Text = "m2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 60000
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Range"
        '
        'frmManuCutList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(960, 618)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmManuCutList"
        Me.Text = "frmDispSched"
        Me.pTop.ResumeLayout(False)
        CType(Me.GroupCombo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pMain.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.HiddenGroupDefault, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HiddenGroupIDlist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hiddentypelist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hiddenSawToSendList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HiddenPlanForSawList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lvOrders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.dgvStockList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.SawToSendDropDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.planForSawDropDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
