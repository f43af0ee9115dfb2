Partial Class frmExpectedDels
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExpectedDels))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.pSched = New System.Windows.Forms.Panel
        Me.pPONO = New System.Windows.Forms.Panel
        Me.btnCancelPO = New System.Windows.Forms.Button
        Me.btnOkPO = New System.Windows.Forms.Button
        Me.lvPONo = New System.Windows.Forms.ListView
        Me.ColumnHeader36 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Label18 = New System.Windows.Forms.Label
        Me.pMiss = New System.Windows.Forms.Panel
        Me.txtMissQty = New System.Windows.Forms.TextBox
        Me.lblRec = New System.Windows.Forms.Label
        Me.txtOutStanding = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtPrvRec = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtQtyOrdered = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblMissStat = New System.Windows.Forms.Label
        Me.lblMissTVName = New System.Windows.Forms.Label
        Me.lblMissItem = New System.Windows.Forms.Label
        Me.btnMissCancel = New System.Windows.Forms.Button
        Me.lblHowMany = New System.Windows.Forms.Label
        Me.btnMissOK = New System.Windows.Forms.Button
        Me.pDelNo = New System.Windows.Forms.Panel
        Me.lblDelPO = New System.Windows.Forms.Label
        Me.txtDelNo = New System.Windows.Forms.TextBox
        Me.btnCancelDelNo = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnOKDelNo = New System.Windows.Forms.Button
        Me.pNewDate = New System.Windows.Forms.Panel
        Me.dtpNewDate = New System.Windows.Forms.DateTimePicker
        Me.lblDateOrdNo = New System.Windows.Forms.Label
        Me.lblItem = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblDateExp = New System.Windows.Forms.Label
        Me.btnSetNew = New System.Windows.Forms.Button
        Me.pSun = New System.Windows.Forms.Panel
        Me.tvSun = New System.Windows.Forms.TreeView
        Me.cmsTV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExplodeOrdersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CollapseAllNodesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearAllTicksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TickAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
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
        Me.lbDates = New System.Windows.Forms.ListBox
        Me.pOpts = New System.Windows.Forms.Panel
        Me.chkboxLabels = New System.Windows.Forms.CheckBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnRec = New System.Windows.Forms.Button
        Me.lFont = New System.Windows.Forms.Label
        Me.lFont2 = New System.Windows.Forms.Label
        Me.Barcode1 = New IDAutomation.Windows.Forms.LinearBarCode.Barcode
        Me.btnCreateGRN = New System.Windows.Forms.Button
        Me.chkboxRec = New System.Windows.Forms.CheckBox
        Me.chkboxRecUnCheck = New System.Windows.Forms.CheckBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.chkboxCreateFO = New System.Windows.Forms.CheckBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblPONO = New System.Windows.Forms.Label
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnThisWeek = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cboxSearchOpt = New System.Windows.Forms.ComboBox
        Me.chkboxBought = New System.Windows.Forms.CheckBox
        Me.cboxOrdType = New System.Windows.Forms.ComboBox
        Me.chkboxStock = New System.Windows.Forms.CheckBox
        Me.chkboxAppl = New System.Windows.Forms.CheckBox
        Me.txtFindSO = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.lblItemID = New System.Windows.Forms.Label
        Me.lblROUTEID = New System.Windows.Forms.Label
        Me.lblStartDate = New System.Windows.Forms.Label
        Me.lblNodeCount = New System.Windows.Forms.Label
        Me.btnBack = New System.Windows.Forms.Button
        Me.btnForward = New System.Windows.Forms.Button
        Me.txtSelRoute = New System.Windows.Forms.TextBox
        Me.txtSelDay = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.cmsItem = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SetItemAsMissingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SetItemAsDamagedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SetItemAsReceivedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsPO = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowAllPOsForToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowNewExpectedDelDatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pSched.SuspendLayout()
        Me.pPONO.SuspendLayout()
        Me.pMiss.SuspendLayout()
        Me.pDelNo.SuspendLayout()
        Me.pNewDate.SuspendLayout()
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
        Me.GroupBox1.SuspendLayout()
        Me.cmsItem.SuspendLayout()
        Me.cmsPO.SuspendLayout()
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
        Me.Label1.Text = "Expected/Overdue Deliveries"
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
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.Splitter2)
        Me.pMain.Controls.Add(Me.pSched)
        Me.pMain.Controls.Add(Me.pLeft)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 26)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(968, 614)
        Me.pMain.TabIndex = 30
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Enabled = False
        Me.Splitter2.Location = New System.Drawing.Point(0, 136)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Splitter2.Size = New System.Drawing.Size(966, 4)
        Me.Splitter2.TabIndex = 305
        Me.Splitter2.TabStop = False
        '
        'pSched
        '
        Me.pSched.Controls.Add(Me.pPONO)
        Me.pSched.Controls.Add(Me.pMiss)
        Me.pSched.Controls.Add(Me.pDelNo)
        Me.pSched.Controls.Add(Me.pNewDate)
        Me.pSched.Controls.Add(Me.pSun)
        Me.pSched.Controls.Add(Me.pSat)
        Me.pSched.Controls.Add(Me.pFri)
        Me.pSched.Controls.Add(Me.pThu)
        Me.pSched.Controls.Add(Me.pWed)
        Me.pSched.Controls.Add(Me.pTue)
        Me.pSched.Controls.Add(Me.pMon)
        Me.pSched.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pSched.Location = New System.Drawing.Point(0, 136)
        Me.pSched.Name = "pSched"
        Me.pSched.Size = New System.Drawing.Size(966, 476)
        Me.pSched.TabIndex = 1
        '
        'pPONO
        '
        Me.pPONO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pPONO.Controls.Add(Me.btnCancelPO)
        Me.pPONO.Controls.Add(Me.btnOkPO)
        Me.pPONO.Controls.Add(Me.lvPONo)
        Me.pPONO.Controls.Add(Me.Label18)
        Me.pPONO.Location = New System.Drawing.Point(712, 320)
        Me.pPONO.Name = "pPONO"
        Me.pPONO.Size = New System.Drawing.Size(192, 136)
        Me.pPONO.TabIndex = 307
        Me.pPONO.Tag = "1"
        Me.pPONO.Visible = False
        '
        'btnCancelPO
        '
        Me.btnCancelPO.BackColor = System.Drawing.Color.White
        Me.btnCancelPO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelPO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelPO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelPO.Location = New System.Drawing.Point(96, 96)
        Me.btnCancelPO.Name = "btnCancelPO"
        Me.btnCancelPO.Size = New System.Drawing.Size(88, 29)
        Me.btnCancelPO.TabIndex = 348
        Me.btnCancelPO.TabStop = False
        Me.btnCancelPO.Text = "Cancel"
        Me.btnCancelPO.UseVisualStyleBackColor = False
        '
        'btnOkPO
        '
        Me.btnOkPO.BackColor = System.Drawing.Color.White
        Me.btnOkPO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOkPO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOkPO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOkPO.Location = New System.Drawing.Point(8, 96)
        Me.btnOkPO.Name = "btnOkPO"
        Me.btnOkPO.Size = New System.Drawing.Size(80, 29)
        Me.btnOkPO.TabIndex = 347
        Me.btnOkPO.TabStop = False
        Me.btnOkPO.Text = "Find"
        Me.btnOkPO.UseVisualStyleBackColor = False
        '
        'lvPONo
        '
        Me.lvPONo.BackColor = System.Drawing.Color.MistyRose
        Me.lvPONo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvPONo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader36, Me.ColumnHeader1})
        Me.lvPONo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvPONo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvPONo.FullRowSelect = True
        Me.lvPONo.GridLines = True
        Me.lvPONo.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvPONo.HideSelection = False
        Me.lvPONo.Location = New System.Drawing.Point(0, 16)
        Me.lvPONo.MultiSelect = False
        Me.lvPONo.Name = "lvPONo"
        Me.lvPONo.Size = New System.Drawing.Size(192, 72)
        Me.lvPONo.TabIndex = 346
        Me.lvPONo.UseCompatibleStateImageBehavior = False
        Me.lvPONo.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader36
        '
        Me.ColumnHeader36.Text = "PO"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(0, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(190, 16)
        Me.Label18.TabIndex = 345
        Me.Label18.Text = "Select a PO No from Below"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pMiss
        '
        Me.pMiss.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMiss.Controls.Add(Me.txtMissQty)
        Me.pMiss.Controls.Add(Me.lblRec)
        Me.pMiss.Controls.Add(Me.txtOutStanding)
        Me.pMiss.Controls.Add(Me.Label16)
        Me.pMiss.Controls.Add(Me.txtPrvRec)
        Me.pMiss.Controls.Add(Me.Label15)
        Me.pMiss.Controls.Add(Me.txtQtyOrdered)
        Me.pMiss.Controls.Add(Me.Label14)
        Me.pMiss.Controls.Add(Me.lblMissStat)
        Me.pMiss.Controls.Add(Me.lblMissTVName)
        Me.pMiss.Controls.Add(Me.lblMissItem)
        Me.pMiss.Controls.Add(Me.btnMissCancel)
        Me.pMiss.Controls.Add(Me.lblHowMany)
        Me.pMiss.Controls.Add(Me.btnMissOK)
        Me.pMiss.Location = New System.Drawing.Point(760, 136)
        Me.pMiss.Name = "pMiss"
        Me.pMiss.Size = New System.Drawing.Size(199, 175)
        Me.pMiss.TabIndex = 11
        Me.pMiss.Tag = "1"
        Me.pMiss.Visible = False
        '
        'txtMissQty
        '
        Me.txtMissQty.BackColor = System.Drawing.Color.Honeydew
        Me.txtMissQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMissQty.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMissQty.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMissQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtMissQty.Location = New System.Drawing.Point(80, 112)
        Me.txtMissQty.MaxLength = 7
        Me.txtMissQty.Name = "txtMissQty"
        Me.txtMissQty.Size = New System.Drawing.Size(56, 21)
        Me.txtMissQty.TabIndex = 324
        '
        'lblRec
        '
        Me.lblRec.BackColor = System.Drawing.Color.Transparent
        Me.lblRec.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRec.ForeColor = System.Drawing.Color.Navy
        Me.lblRec.Location = New System.Drawing.Point(0, 112)
        Me.lblRec.Name = "lblRec"
        Me.lblRec.Size = New System.Drawing.Size(74, 16)
        Me.lblRec.TabIndex = 356
        Me.lblRec.Text = "Missing"
        Me.lblRec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOutStanding
        '
        Me.txtOutStanding.BackColor = System.Drawing.Color.MistyRose
        Me.txtOutStanding.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOutStanding.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutStanding.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOutStanding.Location = New System.Drawing.Point(80, 88)
        Me.txtOutStanding.MaxLength = 12
        Me.txtOutStanding.Name = "txtOutStanding"
        Me.txtOutStanding.ReadOnly = True
        Me.txtOutStanding.Size = New System.Drawing.Size(56, 21)
        Me.txtOutStanding.TabIndex = 354
        Me.txtOutStanding.TabStop = False
        Me.txtOutStanding.Tag = ""
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(0, 88)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(74, 16)
        Me.Label16.TabIndex = 355
        Me.Label16.Text = "OutStanding"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPrvRec
        '
        Me.txtPrvRec.BackColor = System.Drawing.Color.MistyRose
        Me.txtPrvRec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrvRec.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrvRec.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPrvRec.Location = New System.Drawing.Point(80, 64)
        Me.txtPrvRec.MaxLength = 12
        Me.txtPrvRec.Name = "txtPrvRec"
        Me.txtPrvRec.ReadOnly = True
        Me.txtPrvRec.Size = New System.Drawing.Size(56, 21)
        Me.txtPrvRec.TabIndex = 352
        Me.txtPrvRec.TabStop = False
        Me.txtPrvRec.Tag = ""
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(0, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(74, 16)
        Me.Label15.TabIndex = 353
        Me.Label15.Text = "Prv Received"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtQtyOrdered
        '
        Me.txtQtyOrdered.BackColor = System.Drawing.Color.MistyRose
        Me.txtQtyOrdered.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQtyOrdered.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtyOrdered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtQtyOrdered.Location = New System.Drawing.Point(80, 40)
        Me.txtQtyOrdered.MaxLength = 12
        Me.txtQtyOrdered.Name = "txtQtyOrdered"
        Me.txtQtyOrdered.ReadOnly = True
        Me.txtQtyOrdered.Size = New System.Drawing.Size(56, 21)
        Me.txtQtyOrdered.TabIndex = 348
        Me.txtQtyOrdered.TabStop = False
        Me.txtQtyOrdered.Tag = ""
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(0, 40)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(74, 16)
        Me.Label14.TabIndex = 351
        Me.Label14.Text = "Qty Ordered"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMissStat
        '
        Me.lblMissStat.BackColor = System.Drawing.Color.Transparent
        Me.lblMissStat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMissStat.ForeColor = System.Drawing.Color.Navy
        Me.lblMissStat.Location = New System.Drawing.Point(120, 40)
        Me.lblMissStat.Name = "lblMissStat"
        Me.lblMissStat.Size = New System.Drawing.Size(56, 16)
        Me.lblMissStat.TabIndex = 350
        Me.lblMissStat.Text = "MissStat"
        Me.lblMissStat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMissStat.Visible = False
        '
        'lblMissTVName
        '
        Me.lblMissTVName.BackColor = System.Drawing.Color.Transparent
        Me.lblMissTVName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMissTVName.ForeColor = System.Drawing.Color.Navy
        Me.lblMissTVName.Location = New System.Drawing.Point(128, 56)
        Me.lblMissTVName.Name = "lblMissTVName"
        Me.lblMissTVName.Size = New System.Drawing.Size(56, 16)
        Me.lblMissTVName.TabIndex = 349
        Me.lblMissTVName.Text = "tvName"
        Me.lblMissTVName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMissTVName.Visible = False
        '
        'lblMissItem
        '
        Me.lblMissItem.BackColor = System.Drawing.Color.Transparent
        Me.lblMissItem.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblMissItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMissItem.ForeColor = System.Drawing.Color.Navy
        Me.lblMissItem.Location = New System.Drawing.Point(0, 16)
        Me.lblMissItem.Name = "lblMissItem"
        Me.lblMissItem.Size = New System.Drawing.Size(197, 24)
        Me.lblMissItem.TabIndex = 347
        Me.lblMissItem.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnMissCancel
        '
        Me.btnMissCancel.BackColor = System.Drawing.Color.White
        Me.btnMissCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMissCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMissCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMissCancel.Location = New System.Drawing.Point(104, 136)
        Me.btnMissCancel.Name = "btnMissCancel"
        Me.btnMissCancel.Size = New System.Drawing.Size(88, 29)
        Me.btnMissCancel.TabIndex = 346
        Me.btnMissCancel.TabStop = False
        Me.btnMissCancel.Text = "Cancel"
        Me.btnMissCancel.UseVisualStyleBackColor = False
        '
        'lblHowMany
        '
        Me.lblHowMany.BackColor = System.Drawing.Color.Transparent
        Me.lblHowMany.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHowMany.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHowMany.ForeColor = System.Drawing.Color.Navy
        Me.lblHowMany.Location = New System.Drawing.Point(0, 0)
        Me.lblHowMany.Name = "lblHowMany"
        Me.lblHowMany.Size = New System.Drawing.Size(197, 16)
        Me.lblHowMany.TabIndex = 344
        Me.lblHowMany.Text = "How many are "
        Me.lblHowMany.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnMissOK
        '
        Me.btnMissOK.BackColor = System.Drawing.Color.White
        Me.btnMissOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMissOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMissOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMissOK.Location = New System.Drawing.Point(8, 136)
        Me.btnMissOK.Name = "btnMissOK"
        Me.btnMissOK.Size = New System.Drawing.Size(80, 29)
        Me.btnMissOK.TabIndex = 345
        Me.btnMissOK.TabStop = False
        Me.btnMissOK.Text = "Ok"
        Me.btnMissOK.UseVisualStyleBackColor = False
        '
        'pDelNo
        '
        Me.pDelNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pDelNo.Controls.Add(Me.lblDelPO)
        Me.pDelNo.Controls.Add(Me.txtDelNo)
        Me.pDelNo.Controls.Add(Me.btnCancelDelNo)
        Me.pDelNo.Controls.Add(Me.Label6)
        Me.pDelNo.Controls.Add(Me.btnOKDelNo)
        Me.pDelNo.Location = New System.Drawing.Point(704, 136)
        Me.pDelNo.Name = "pDelNo"
        Me.pDelNo.Size = New System.Drawing.Size(191, 103)
        Me.pDelNo.TabIndex = 10
        Me.pDelNo.Tag = "1"
        Me.pDelNo.Visible = False
        '
        'lblDelPO
        '
        Me.lblDelPO.BackColor = System.Drawing.Color.Transparent
        Me.lblDelPO.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblDelPO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDelPO.ForeColor = System.Drawing.Color.Navy
        Me.lblDelPO.Location = New System.Drawing.Point(0, 16)
        Me.lblDelPO.Name = "lblDelPO"
        Me.lblDelPO.Size = New System.Drawing.Size(189, 16)
        Me.lblDelPO.TabIndex = 347
        Me.lblDelPO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDelNo
        '
        Me.txtDelNo.BackColor = System.Drawing.Color.Honeydew
        Me.txtDelNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDelNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDelNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDelNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDelNo.Location = New System.Drawing.Point(8, 40)
        Me.txtDelNo.MaxLength = 50
        Me.txtDelNo.Name = "txtDelNo"
        Me.txtDelNo.Size = New System.Drawing.Size(176, 21)
        Me.txtDelNo.TabIndex = 324
        '
        'btnCancelDelNo
        '
        Me.btnCancelDelNo.BackColor = System.Drawing.Color.White
        Me.btnCancelDelNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelDelNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelDelNo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelDelNo.Location = New System.Drawing.Point(96, 64)
        Me.btnCancelDelNo.Name = "btnCancelDelNo"
        Me.btnCancelDelNo.Size = New System.Drawing.Size(88, 29)
        Me.btnCancelDelNo.TabIndex = 346
        Me.btnCancelDelNo.TabStop = False
        Me.btnCancelDelNo.Text = "Cancel"
        Me.btnCancelDelNo.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(189, 16)
        Me.Label6.TabIndex = 344
        Me.Label6.Text = "Enter Delivery Note No"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOKDelNo
        '
        Me.btnOKDelNo.BackColor = System.Drawing.Color.White
        Me.btnOKDelNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOKDelNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOKDelNo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOKDelNo.Location = New System.Drawing.Point(8, 64)
        Me.btnOKDelNo.Name = "btnOKDelNo"
        Me.btnOKDelNo.Size = New System.Drawing.Size(80, 29)
        Me.btnOKDelNo.TabIndex = 345
        Me.btnOKDelNo.TabStop = False
        Me.btnOKDelNo.Text = "Ok"
        Me.btnOKDelNo.UseVisualStyleBackColor = False
        '
        'pNewDate
        '
        Me.pNewDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pNewDate.Controls.Add(Me.dtpNewDate)
        Me.pNewDate.Controls.Add(Me.lblDateOrdNo)
        Me.pNewDate.Controls.Add(Me.lblItem)
        Me.pNewDate.Controls.Add(Me.btnCancel)
        Me.pNewDate.Controls.Add(Me.lblDateExp)
        Me.pNewDate.Controls.Add(Me.btnSetNew)
        Me.pNewDate.Location = New System.Drawing.Point(744, 8)
        Me.pNewDate.Name = "pNewDate"
        Me.pNewDate.Size = New System.Drawing.Size(215, 121)
        Me.pNewDate.TabIndex = 9
        Me.pNewDate.Tag = "1"
        Me.pNewDate.Visible = False
        '
        'dtpNewDate
        '
        Me.dtpNewDate.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpNewDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpNewDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpNewDate.Location = New System.Drawing.Point(56, 48)
        Me.dtpNewDate.Name = "dtpNewDate"
        Me.dtpNewDate.Size = New System.Drawing.Size(96, 21)
        Me.dtpNewDate.TabIndex = 331
        Me.dtpNewDate.TabStop = False
        '
        'lblDateOrdNo
        '
        Me.lblDateOrdNo.BackColor = System.Drawing.Color.Transparent
        Me.lblDateOrdNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateOrdNo.ForeColor = System.Drawing.Color.Navy
        Me.lblDateOrdNo.Location = New System.Drawing.Point(8, 64)
        Me.lblDateOrdNo.Name = "lblDateOrdNo"
        Me.lblDateOrdNo.Size = New System.Drawing.Size(80, 16)
        Me.lblDateOrdNo.TabIndex = 347
        Me.lblDateOrdNo.Text = "0"
        Me.lblDateOrdNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDateOrdNo.Visible = False
        '
        'lblItem
        '
        Me.lblItem.BackColor = System.Drawing.Color.Transparent
        Me.lblItem.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem.ForeColor = System.Drawing.Color.Navy
        Me.lblItem.Location = New System.Drawing.Point(0, 32)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(213, 32)
        Me.lblItem.TabIndex = 346
        Me.lblItem.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblItem.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.White
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(112, 80)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 29)
        Me.btnCancel.TabIndex = 345
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'lblDateExp
        '
        Me.lblDateExp.BackColor = System.Drawing.Color.Transparent
        Me.lblDateExp.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblDateExp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateExp.ForeColor = System.Drawing.Color.Navy
        Me.lblDateExp.Location = New System.Drawing.Point(0, 0)
        Me.lblDateExp.Name = "lblDateExp"
        Me.lblDateExp.Size = New System.Drawing.Size(213, 32)
        Me.lblDateExp.TabIndex = 344
        Me.lblDateExp.Text = "Set the New Expected Del Date"
        Me.lblDateExp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSetNew
        '
        Me.btnSetNew.BackColor = System.Drawing.Color.White
        Me.btnSetNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSetNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSetNew.Location = New System.Drawing.Point(8, 80)
        Me.btnSetNew.Name = "btnSetNew"
        Me.btnSetNew.Size = New System.Drawing.Size(96, 29)
        Me.btnSetNew.TabIndex = 324
        Me.btnSetNew.TabStop = False
        Me.btnSetNew.Text = "Set New Date"
        Me.btnSetNew.UseVisualStyleBackColor = False
        '
        'pSun
        '
        Me.pSun.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pSun.Controls.Add(Me.tvSun)
        Me.pSun.Controls.Add(Me.Panel5)
        Me.pSun.Dock = System.Windows.Forms.DockStyle.Left
        Me.pSun.Location = New System.Drawing.Point(588, 0)
        Me.pSun.Name = "pSun"
        Me.pSun.Size = New System.Drawing.Size(98, 476)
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
        Me.tvSun.Size = New System.Drawing.Size(96, 434)
        Me.tvSun.TabIndex = 1
        Me.tvSun.TabStop = False
        '
        'cmsTV
        '
        Me.cmsTV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExplodeOrdersToolStripMenuItem, Me.CollapseAllNodesToolStripMenuItem, Me.ClearAllTicksToolStripMenuItem, Me.TickAllToolStripMenuItem, Me.ToolStripMenuItem2, Me.RefreshSelectedDayToolStripMenuItem})
        Me.cmsTV.Name = "cmsTV"
        Me.cmsTV.Size = New System.Drawing.Size(184, 120)
        '
        'ExplodeOrdersToolStripMenuItem
        '
        Me.ExplodeOrdersToolStripMenuItem.Name = "ExplodeOrdersToolStripMenuItem"
        Me.ExplodeOrdersToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.ExplodeOrdersToolStripMenuItem.Text = "Expand All Nodes"
        '
        'CollapseAllNodesToolStripMenuItem
        '
        Me.CollapseAllNodesToolStripMenuItem.Name = "CollapseAllNodesToolStripMenuItem"
        Me.CollapseAllNodesToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.CollapseAllNodesToolStripMenuItem.Text = "Collapse All Nodes"
        '
        'ClearAllTicksToolStripMenuItem
        '
        Me.ClearAllTicksToolStripMenuItem.Name = "ClearAllTicksToolStripMenuItem"
        Me.ClearAllTicksToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.ClearAllTicksToolStripMenuItem.Text = "Clear All Ticks"
        '
        'TickAllToolStripMenuItem
        '
        Me.TickAllToolStripMenuItem.Name = "TickAllToolStripMenuItem"
        Me.TickAllToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.TickAllToolStripMenuItem.Text = "Tick All"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(180, 6)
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
        Me.ilSmall.Images.SetKeyName(3, "logon_32.ico")
        Me.ilSmall.Images.SetKeyName(4, "User-1.ico")
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.lblSunDate)
        Me.Panel5.Controls.Add(Me.lblSun)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(96, 40)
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
        Me.lblSunDate.Size = New System.Drawing.Size(96, 18)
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
        Me.lblSun.Size = New System.Drawing.Size(96, 18)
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
        Me.pSat.Location = New System.Drawing.Point(490, 0)
        Me.pSat.Name = "pSat"
        Me.pSat.Size = New System.Drawing.Size(98, 476)
        Me.pSat.TabIndex = 6
        Me.pSat.Visible = False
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
        Me.tvSat.Size = New System.Drawing.Size(96, 434)
        Me.tvSat.TabIndex = 2
        Me.tvSat.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lblSatDate)
        Me.Panel4.Controls.Add(Me.lblSat)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(96, 40)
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
        Me.lblSatDate.Size = New System.Drawing.Size(96, 18)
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
        Me.lblSat.Size = New System.Drawing.Size(96, 18)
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
        Me.pFri.Location = New System.Drawing.Point(392, 0)
        Me.pFri.Name = "pFri"
        Me.pFri.Size = New System.Drawing.Size(98, 476)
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
        Me.tvFri.Size = New System.Drawing.Size(96, 434)
        Me.tvFri.TabIndex = 3
        Me.tvFri.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblFriDate)
        Me.Panel3.Controls.Add(Me.lblFri)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(96, 40)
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
        Me.lblFriDate.Size = New System.Drawing.Size(96, 18)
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
        Me.lblFri.Size = New System.Drawing.Size(96, 18)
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
        Me.pThu.Location = New System.Drawing.Point(294, 0)
        Me.pThu.Name = "pThu"
        Me.pThu.Size = New System.Drawing.Size(98, 476)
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
        Me.tvThu.Size = New System.Drawing.Size(96, 434)
        Me.tvThu.TabIndex = 4
        Me.tvThu.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblThuDate)
        Me.Panel2.Controls.Add(Me.lblThu)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(96, 40)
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
        Me.lblThuDate.Size = New System.Drawing.Size(96, 18)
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
        Me.lblThu.Size = New System.Drawing.Size(96, 18)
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
        Me.pWed.Location = New System.Drawing.Point(196, 0)
        Me.pWed.Name = "pWed"
        Me.pWed.Size = New System.Drawing.Size(98, 476)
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
        Me.tvWed.Size = New System.Drawing.Size(96, 434)
        Me.tvWed.TabIndex = 5
        Me.tvWed.TabStop = False
        '
        'pWedTop
        '
        Me.pWedTop.Controls.Add(Me.lblWedDate)
        Me.pWedTop.Controls.Add(Me.lblWed)
        Me.pWedTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pWedTop.Location = New System.Drawing.Point(0, 0)
        Me.pWedTop.Name = "pWedTop"
        Me.pWedTop.Size = New System.Drawing.Size(96, 40)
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
        Me.lblWedDate.Size = New System.Drawing.Size(96, 18)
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
        Me.lblWed.Size = New System.Drawing.Size(96, 18)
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
        Me.pTue.Location = New System.Drawing.Point(98, 0)
        Me.pTue.Name = "pTue"
        Me.pTue.Size = New System.Drawing.Size(98, 476)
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
        Me.tvTue.Size = New System.Drawing.Size(96, 434)
        Me.tvTue.TabIndex = 6
        Me.tvTue.TabStop = False
        '
        'pTueTop
        '
        Me.pTueTop.Controls.Add(Me.lblTueDate)
        Me.pTueTop.Controls.Add(Me.lblTue)
        Me.pTueTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTueTop.Location = New System.Drawing.Point(0, 0)
        Me.pTueTop.Name = "pTueTop"
        Me.pTueTop.Size = New System.Drawing.Size(96, 40)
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
        Me.lblTueDate.Size = New System.Drawing.Size(96, 18)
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
        Me.lblTue.Size = New System.Drawing.Size(96, 18)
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
        Me.pMon.Size = New System.Drawing.Size(98, 476)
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
        Me.tvMon.Size = New System.Drawing.Size(96, 434)
        Me.tvMon.TabIndex = 7
        Me.tvMon.TabStop = False
        '
        'pMonTop
        '
        Me.pMonTop.Controls.Add(Me.lblMonDate)
        Me.pMonTop.Controls.Add(Me.lblMon)
        Me.pMonTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pMonTop.Location = New System.Drawing.Point(0, 0)
        Me.pMonTop.Name = "pMonTop"
        Me.pMonTop.Size = New System.Drawing.Size(96, 40)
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
        Me.lblMonDate.Size = New System.Drawing.Size(96, 18)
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
        Me.lblMon.Size = New System.Drawing.Size(96, 18)
        Me.lblMon.TabIndex = 0
        Me.lblMon.Text = "Monday"
        Me.lblMon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pLeft
        '
        Me.pLeft.Controls.Add(Me.lbDates)
        Me.pLeft.Controls.Add(Me.pOpts)
        Me.pLeft.Controls.Add(Me.lblPONO)
        Me.pLeft.Controls.Add(Me.btnRefresh)
        Me.pLeft.Controls.Add(Me.btnThisWeek)
        Me.pLeft.Controls.Add(Me.GroupBox1)
        Me.pLeft.Controls.Add(Me.lblItemID)
        Me.pLeft.Controls.Add(Me.lblROUTEID)
        Me.pLeft.Controls.Add(Me.lblStartDate)
        Me.pLeft.Controls.Add(Me.lblNodeCount)
        Me.pLeft.Controls.Add(Me.btnBack)
        Me.pLeft.Controls.Add(Me.btnForward)
        Me.pLeft.Controls.Add(Me.txtSelRoute)
        Me.pLeft.Controls.Add(Me.txtSelDay)
        Me.pLeft.Controls.Add(Me.Label2)
        Me.pLeft.Controls.Add(Me.Label68)
        Me.pLeft.Dock = System.Windows.Forms.DockStyle.Top
        Me.pLeft.Location = New System.Drawing.Point(0, 0)
        Me.pLeft.Name = "pLeft"
        Me.pLeft.Size = New System.Drawing.Size(966, 136)
        Me.pLeft.TabIndex = 0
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
        'pOpts
        '
        Me.pOpts.Controls.Add(Me.chkboxLabels)
        Me.pOpts.Controls.Add(Me.Label17)
        Me.pOpts.Controls.Add(Me.Label3)
        Me.pOpts.Controls.Add(Me.btnPrint)
        Me.pOpts.Controls.Add(Me.btnRec)
        Me.pOpts.Controls.Add(Me.lFont)
        Me.pOpts.Controls.Add(Me.lFont2)
        Me.pOpts.Controls.Add(Me.Barcode1)
        Me.pOpts.Controls.Add(Me.btnCreateGRN)
        Me.pOpts.Controls.Add(Me.chkboxRec)
        Me.pOpts.Controls.Add(Me.chkboxRecUnCheck)
        Me.pOpts.Controls.Add(Me.Label12)
        Me.pOpts.Controls.Add(Me.Label7)
        Me.pOpts.Controls.Add(Me.Label9)
        Me.pOpts.Controls.Add(Me.Label11)
        Me.pOpts.Controls.Add(Me.chkboxCreateFO)
        Me.pOpts.Controls.Add(Me.Label10)
        Me.pOpts.Controls.Add(Me.Label8)
        Me.pOpts.Controls.Add(Me.Label5)
        Me.pOpts.Controls.Add(Me.Label4)
        Me.pOpts.Dock = System.Windows.Forms.DockStyle.Right
        Me.pOpts.Location = New System.Drawing.Point(424, 0)
        Me.pOpts.Name = "pOpts"
        Me.pOpts.Size = New System.Drawing.Size(542, 136)
        Me.pOpts.TabIndex = 326
        '
        'chkboxLabels
        '
        Me.chkboxLabels.AutoSize = True
        Me.chkboxLabels.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxLabels.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxLabels.ForeColor = System.Drawing.Color.Navy
        Me.chkboxLabels.Location = New System.Drawing.Point(224, 120)
        Me.chkboxLabels.Name = "chkboxLabels"
        Me.chkboxLabels.Size = New System.Drawing.Size(225, 17)
        Me.chkboxLabels.TabIndex = 357
        Me.chkboxLabels.Text = "On GRN Create Print Labels NOT GRN"
        Me.chkboxLabels.UseMnemonic = False
        Me.chkboxLabels.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Black
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label17.ImageIndex = 1
        Me.Label17.ImageList = Me.ilSmall
        Me.Label17.Location = New System.Drawing.Point(0, 48)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(216, 16)
        Me.Label17.TabIndex = 356
        Me.Label17.Text = "PO New Expected Del Date Overdue"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.ImageIndex = 1
        Me.Label3.ImageList = Me.ilSmall
        Me.Label3.Location = New System.Drawing.Point(0, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(224, 16)
        Me.Label3.TabIndex = 345
        Me.Label3.Text = "PO's in Blue - New Expected Del Date"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.White
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(384, 40)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(152, 32)
        Me.btnPrint.TabIndex = 355
        Me.btnPrint.TabStop = False
        Me.btnPrint.Text = "Print Labels for Received Ticked Items"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrint.UseMnemonic = False
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnRec
        '
        Me.btnRec.BackColor = System.Drawing.Color.White
        Me.btnRec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRec.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRec.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRec.Location = New System.Drawing.Point(432, 4)
        Me.btnRec.Name = "btnRec"
        Me.btnRec.Size = New System.Drawing.Size(104, 32)
        Me.btnRec.TabIndex = 354
        Me.btnRec.TabStop = False
        Me.btnRec.Text = "Receive Ticked Items"
        Me.btnRec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRec.UseMnemonic = False
        Me.btnRec.UseVisualStyleBackColor = False
        '
        'lFont
        '
        Me.lFont.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lFont.Location = New System.Drawing.Point(408, 16)
        Me.lFont.Name = "lFont"
        Me.lFont.Size = New System.Drawing.Size(100, 23)
        Me.lFont.TabIndex = 353
        Me.lFont.Visible = False
        '
        'lFont2
        '
        Me.lFont2.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lFont2.Location = New System.Drawing.Point(408, 40)
        Me.lFont2.Name = "lFont2"
        Me.lFont2.Size = New System.Drawing.Size(100, 23)
        Me.lFont2.TabIndex = 352
        Me.lFont2.Visible = False
        '
        'Barcode1
        '
        Me.Barcode1.ApplyTilde = True
        Me.Barcode1.BackColor = System.Drawing.Color.White
        Me.Barcode1.BarHeightCM = "1.000"
        Me.Barcode1.CaptionAbove = ""
        Me.Barcode1.CaptionBelow = ""
        Me.Barcode1.CaptionBottomAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode1.CaptionBottomColor = System.Drawing.Color.Black
        Me.Barcode1.CaptionBottomSpace = "0.10"
        Me.Barcode1.CaptionFontAbove = CType(New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel), System.Drawing.Font)
        Me.Barcode1.CaptionFontBelow = CType(New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel), System.Drawing.Font)
        Me.Barcode1.CaptionTopAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode1.CaptionTopColor = System.Drawing.Color.Black
        Me.Barcode1.CaptionTopSpace = "0.10"
        Me.Barcode1.CheckCharacter = True
        Me.Barcode1.CheckCharacterInText = False
        Me.Barcode1.CODABARStartChar = "A"
        Me.Barcode1.CODABARStopChar = "B"
        Me.Barcode1.Code128Set = CType(0, IDAutomation.Windows.Forms.LinearBarCode.Barcode.Code128CharacterSets)
        Me.Barcode1.DataToEncode = "1234567890"
        Me.Barcode1.DoPaint = True
        Me.Barcode1.FitControlToBarcode = True
        Me.Barcode1.ForeColor = System.Drawing.Color.Black
        Me.Barcode1.LeftMarginCM = "0.200"
        Me.Barcode1.Location = New System.Drawing.Point(400, 0)
        Me.Barcode1.Name = "Barcode1"
        Me.Barcode1.NarrowToWideRatio = "2.0"
        Me.Barcode1.PostnetHeightShort = "0.1270"
        Me.Barcode1.PostnetHeightTall = "0.3226"
        Me.Barcode1.PostnetSpacing = "0.066"
        Me.Barcode1.Resolution = CType(2, IDAutomation.Windows.Forms.LinearBarCode.Barcode.Resolutions)
        Me.Barcode1.ResolutionCustomDPI = "200.00"
        Me.Barcode1.ResolutionPrinterToUse = ""
        Me.Barcode1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Barcode1.RotationAngle = CType(0, IDAutomation.Windows.Forms.LinearBarCode.Barcode.RotationAngles)
        Me.Barcode1.ShowText = True
        Me.Barcode1.ShowTextLocation = CType(0, IDAutomation.Windows.Forms.LinearBarCode.Barcode.HRTextPositions)
        Me.Barcode1.Size = New System.Drawing.Size(105, 55)
        Me.Barcode1.SuppSeparationCM = "0.350"
        Me.Barcode1.SymbologyID = CType(2, IDAutomation.Windows.Forms.LinearBarCode.Barcode.Symbologies)
        Me.Barcode1.TabIndex = 351
        Me.Barcode1.TextFontColor = System.Drawing.Color.Black
        Me.Barcode1.TextMarginCM = "0.000"
        Me.Barcode1.TopMarginCM = "0.000"
        Me.Barcode1.UPCESystem = "1"
        Me.Barcode1.Visible = False
        Me.Barcode1.XDimensionCM = "0.0260"
        Me.Barcode1.XDimensionMILS = "10.2362"
        '
        'btnCreateGRN
        '
        Me.btnCreateGRN.BackColor = System.Drawing.Color.White
        Me.btnCreateGRN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCreateGRN.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreateGRN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCreateGRN.Location = New System.Drawing.Point(224, 40)
        Me.btnCreateGRN.Name = "btnCreateGRN"
        Me.btnCreateGRN.Size = New System.Drawing.Size(152, 32)
        Me.btnCreateGRN.TabIndex = 345
        Me.btnCreateGRN.TabStop = False
        Me.btnCreateGRN.Text = "Create & Print GRN's from Ticked PO's"
        Me.btnCreateGRN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCreateGRN.UseMnemonic = False
        Me.btnCreateGRN.UseVisualStyleBackColor = False
        '
        'chkboxRec
        '
        Me.chkboxRec.AutoSize = True
        Me.chkboxRec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxRec.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxRec.ForeColor = System.Drawing.Color.Navy
        Me.chkboxRec.Location = New System.Drawing.Point(224, 72)
        Me.chkboxRec.Name = "chkboxRec"
        Me.chkboxRec.Size = New System.Drawing.Size(222, 17)
        Me.chkboxRec.TabIndex = 349
        Me.chkboxRec.Text = "On GRN Create Set PO as 'Received'"
        Me.chkboxRec.UseMnemonic = False
        Me.chkboxRec.UseVisualStyleBackColor = True
        '
        'chkboxRecUnCheck
        '
        Me.chkboxRecUnCheck.AutoSize = True
        Me.chkboxRecUnCheck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxRecUnCheck.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxRecUnCheck.ForeColor = System.Drawing.Color.Navy
        Me.chkboxRecUnCheck.Location = New System.Drawing.Point(224, 88)
        Me.chkboxRecUnCheck.Name = "chkboxRecUnCheck"
        Me.chkboxRecUnCheck.Size = New System.Drawing.Size(300, 17)
        Me.chkboxRecUnCheck.TabIndex = 350
        Me.chkboxRecUnCheck.Text = "On GRN Create Set PO as 'Received & UnChecked'"
        Me.chkboxRecUnCheck.UseMnemonic = False
        Me.chkboxRecUnCheck.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Orange
        Me.Label12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label12.ImageList = Me.ilSmall
        Me.Label12.Location = New System.Drawing.Point(0, 112)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(152, 16)
        Me.Label12.TabIndex = 332
        Me.Label12.Text = "Orange Item - Other Status"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Purple
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.ImageList = Me.ilSmall
        Me.Label7.Location = New System.Drawing.Point(0, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(184, 16)
        Me.Label7.TabIndex = 350
        Me.Label7.Text = "Purple Item - Received UnChecked"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.ImageIndex = 1
        Me.Label9.ImageList = Me.ilSmall
        Me.Label9.Location = New System.Drawing.Point(200, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(136, 16)
        Me.Label9.TabIndex = 329
        Me.Label9.Text = "PO Items Overdue"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.ImageList = Me.ilSmall
        Me.Label11.Location = New System.Drawing.Point(0, 96)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(176, 16)
        Me.Label11.TabIndex = 331
        Me.Label11.Text = "Red Item - On Order"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkboxCreateFO
        '
        Me.chkboxCreateFO.AutoSize = True
        Me.chkboxCreateFO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxCreateFO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxCreateFO.ForeColor = System.Drawing.Color.Navy
        Me.chkboxCreateFO.Location = New System.Drawing.Point(224, 104)
        Me.chkboxCreateFO.Name = "chkboxCreateFO"
        Me.chkboxCreateFO.Size = New System.Drawing.Size(184, 17)
        Me.chkboxCreateFO.TabIndex = 346
        Me.chkboxCreateFO.Text = "Print Factory Order with GRN"
        Me.chkboxCreateFO.UseMnemonic = False
        Me.chkboxCreateFO.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Green
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label10.ImageList = Me.ilSmall
        Me.Label10.Location = New System.Drawing.Point(0, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(184, 16)
        Me.Label10.TabIndex = 330
        Me.Label10.Text = "Green Item - Received"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.ImageIndex = 1
        Me.Label8.ImageList = Me.ilSmall
        Me.Label8.Location = New System.Drawing.Point(0, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(216, 16)
        Me.Label8.TabIndex = 328
        Me.Label8.Text = "PO's in Black - Unknown Order Type"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.ImageIndex = 1
        Me.Label5.ImageList = Me.ilSmall
        Me.Label5.Location = New System.Drawing.Point(200, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(200, 16)
        Me.Label5.TabIndex = 325
        Me.Label5.Text = "PO's in Red - Service Order Type"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Green
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.ImageIndex = 1
        Me.Label4.ImageList = Me.ilSmall
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(208, 16)
        Me.Label4.TabIndex = 324
        Me.Label4.Text = "PO's in Green - Normal Order Type"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPONO
        '
        Me.lblPONO.BackColor = System.Drawing.Color.Transparent
        Me.lblPONO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPONO.ForeColor = System.Drawing.Color.Navy
        Me.lblPONO.Location = New System.Drawing.Point(280, 32)
        Me.lblPONO.Name = "lblPONO"
        Me.lblPONO.Size = New System.Drawing.Size(88, 16)
        Me.lblPONO.TabIndex = 349
        Me.lblPONO.Text = "0"
        Me.lblPONO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPONO.Visible = False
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboxSearchOpt)
        Me.GroupBox1.Controls.Add(Me.chkboxBought)
        Me.GroupBox1.Controls.Add(Me.cboxOrdType)
        Me.GroupBox1.Controls.Add(Me.chkboxStock)
        Me.GroupBox1.Controls.Add(Me.chkboxAppl)
        Me.GroupBox1.Controls.Add(Me.txtFindSO)
        Me.GroupBox1.Controls.Add(Me.Label57)
        Me.GroupBox1.Controls.Add(Me.Label69)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox1.Location = New System.Drawing.Point(8, 56)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(416, 64)
        Me.GroupBox1.TabIndex = 348
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "PO Filters"
        '
        'cboxSearchOpt
        '
        Me.cboxSearchOpt.BackColor = System.Drawing.Color.Honeydew
        Me.cboxSearchOpt.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxSearchOpt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxSearchOpt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxSearchOpt.ItemHeight = 13
        Me.cboxSearchOpt.Items.AddRange(New Object() {"PO", "SO"})
        Me.cboxSearchOpt.Location = New System.Drawing.Point(40, 40)
        Me.cboxSearchOpt.MaxLength = 25
        Me.cboxSearchOpt.Name = "cboxSearchOpt"
        Me.cboxSearchOpt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cboxSearchOpt.Size = New System.Drawing.Size(40, 21)
        Me.cboxSearchOpt.TabIndex = 349
        Me.cboxSearchOpt.TabStop = False
        Me.cboxSearchOpt.Text = "PO"
        '
        'chkboxBought
        '
        Me.chkboxBought.AutoSize = True
        Me.chkboxBought.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxBought.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxBought.ForeColor = System.Drawing.Color.Navy
        Me.chkboxBought.Location = New System.Drawing.Point(216, 46)
        Me.chkboxBought.Name = "chkboxBought"
        Me.chkboxBought.Size = New System.Drawing.Size(200, 17)
        Me.chkboxBought.TabIndex = 348
        Me.chkboxBought.Text = "Just Show Bought to Order PO's"
        Me.chkboxBought.UseMnemonic = False
        Me.chkboxBought.UseVisualStyleBackColor = True
        '
        'cboxOrdType
        '
        Me.cboxOrdType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxOrdType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxOrdType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxOrdType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxOrdType.ItemHeight = 13
        Me.cboxOrdType.Location = New System.Drawing.Point(80, 16)
        Me.cboxOrdType.MaxLength = 25
        Me.cboxOrdType.Name = "cboxOrdType"
        Me.cboxOrdType.Size = New System.Drawing.Size(128, 21)
        Me.cboxOrdType.TabIndex = 342
        Me.cboxOrdType.TabStop = False
        Me.cboxOrdType.Text = "ALL"
        '
        'chkboxStock
        '
        Me.chkboxStock.AutoSize = True
        Me.chkboxStock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxStock.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxStock.ForeColor = System.Drawing.Color.Navy
        Me.chkboxStock.Location = New System.Drawing.Point(216, 28)
        Me.chkboxStock.Name = "chkboxStock"
        Me.chkboxStock.Size = New System.Drawing.Size(142, 17)
        Me.chkboxStock.TabIndex = 347
        Me.chkboxStock.Text = "Just Show Stock PO's"
        Me.chkboxStock.UseMnemonic = False
        Me.chkboxStock.UseVisualStyleBackColor = True
        '
        'chkboxAppl
        '
        Me.chkboxAppl.AutoSize = True
        Me.chkboxAppl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxAppl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxAppl.ForeColor = System.Drawing.Color.Navy
        Me.chkboxAppl.Location = New System.Drawing.Point(216, 10)
        Me.chkboxAppl.Name = "chkboxAppl"
        Me.chkboxAppl.Size = New System.Drawing.Size(165, 17)
        Me.chkboxAppl.TabIndex = 344
        Me.chkboxAppl.Text = "Just Show Appliance PO's"
        Me.chkboxAppl.UseMnemonic = False
        Me.chkboxAppl.UseVisualStyleBackColor = True
        '
        'txtFindSO
        '
        Me.txtFindSO.BackColor = System.Drawing.Color.Honeydew
        Me.txtFindSO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindSO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindSO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindSO.Location = New System.Drawing.Point(79, 40)
        Me.txtFindSO.MaxLength = 12
        Me.txtFindSO.Name = "txtFindSO"
        Me.txtFindSO.Size = New System.Drawing.Size(88, 21)
        Me.txtFindSO.TabIndex = 0
        Me.txtFindSO.Tag = ""
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Navy
        Me.Label57.Location = New System.Drawing.Point(0, 40)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(40, 16)
        Me.Label57.TabIndex = 340
        Me.Label57.Text = "Find"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Navy
        Me.Label69.Location = New System.Drawing.Point(8, 16)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(80, 16)
        Me.Label69.TabIndex = 343
        Me.Label69.Text = "Order Type"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblItemID
        '
        Me.lblItemID.BackColor = System.Drawing.Color.Transparent
        Me.lblItemID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemID.ForeColor = System.Drawing.Color.Navy
        Me.lblItemID.Location = New System.Drawing.Point(376, 32)
        Me.lblItemID.Name = "lblItemID"
        Me.lblItemID.Size = New System.Drawing.Size(88, 16)
        Me.lblItemID.TabIndex = 344
        Me.lblItemID.Text = "0"
        Me.lblItemID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblItemID.Visible = False
        '
        'lblROUTEID
        '
        Me.lblROUTEID.BackColor = System.Drawing.Color.Transparent
        Me.lblROUTEID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblROUTEID.ForeColor = System.Drawing.Color.Navy
        Me.lblROUTEID.Location = New System.Drawing.Point(376, 0)
        Me.lblROUTEID.Name = "lblROUTEID"
        Me.lblROUTEID.Size = New System.Drawing.Size(88, 16)
        Me.lblROUTEID.TabIndex = 328
        Me.lblROUTEID.Text = "0"
        Me.lblROUTEID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblROUTEID.Visible = False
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
        'lblNodeCount
        '
        Me.lblNodeCount.BackColor = System.Drawing.Color.Transparent
        Me.lblNodeCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNodeCount.ForeColor = System.Drawing.Color.Navy
        Me.lblNodeCount.Location = New System.Drawing.Point(376, 16)
        Me.lblNodeCount.Name = "lblNodeCount"
        Me.lblNodeCount.Size = New System.Drawing.Size(88, 16)
        Me.lblNodeCount.TabIndex = 329
        Me.lblNodeCount.Text = "0"
        Me.lblNodeCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNodeCount.Visible = False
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
        Me.txtSelRoute.Location = New System.Drawing.Point(368, 0)
        Me.txtSelRoute.MaxLength = 12
        Me.txtSelRoute.Name = "txtSelRoute"
        Me.txtSelRoute.ReadOnly = True
        Me.txtSelRoute.Size = New System.Drawing.Size(32, 21)
        Me.txtSelRoute.TabIndex = 317
        Me.txtSelRoute.TabStop = False
        Me.txtSelRoute.Tag = ""
        Me.txtSelRoute.Visible = False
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
        'cmsItem
        '
        Me.cmsItem.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.SetItemAsMissingToolStripMenuItem, Me.SetItemAsDamagedToolStripMenuItem, Me.SetItemAsReceivedToolStripMenuItem})
        Me.cmsItem.Name = "cmsTV"
        Me.cmsItem.Size = New System.Drawing.Size(240, 92)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(239, 22)
        Me.ToolStripMenuItem1.Text = "Set New Expected Delivery Date"
        '
        'SetItemAsMissingToolStripMenuItem
        '
        Me.SetItemAsMissingToolStripMenuItem.Name = "SetItemAsMissingToolStripMenuItem"
        Me.SetItemAsMissingToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.SetItemAsMissingToolStripMenuItem.Text = "Set Item as Missing"
        '
        'SetItemAsDamagedToolStripMenuItem
        '
        Me.SetItemAsDamagedToolStripMenuItem.Name = "SetItemAsDamagedToolStripMenuItem"
        Me.SetItemAsDamagedToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.SetItemAsDamagedToolStripMenuItem.Text = "Set Item as Damaged"
        '
        'SetItemAsReceivedToolStripMenuItem
        '
        Me.SetItemAsReceivedToolStripMenuItem.Name = "SetItemAsReceivedToolStripMenuItem"
        Me.SetItemAsReceivedToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.SetItemAsReceivedToolStripMenuItem.Text = "Set Item as Received"
        '
        'cmsPO
        '
        Me.cmsPO.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowAllPOsForToolStripMenuItem, Me.ShowNewExpectedDelDatesToolStripMenuItem})
        Me.cmsPO.Name = "cmsPO"
        Me.cmsPO.Size = New System.Drawing.Size(233, 48)
        '
        'ShowAllPOsForToolStripMenuItem
        '
        Me.ShowAllPOsForToolStripMenuItem.Name = "ShowAllPOsForToolStripMenuItem"
        Me.ShowAllPOsForToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.ShowAllPOsForToolStripMenuItem.Text = "Show All PO's for"
        '
        'ShowNewExpectedDelDatesToolStripMenuItem
        '
        Me.ShowNewExpectedDelDatesToolStripMenuItem.Name = "ShowNewExpectedDelDatesToolStripMenuItem"
        Me.ShowNewExpectedDelDatesToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.ShowNewExpectedDelDatesToolStripMenuItem.Text = "Show New Expected Del Dates"
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Supplier"
        Me.ColumnHeader1.Width = 120
        '
        'frmExpectedDels
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(968, 640)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmExpectedDels"
        Me.Text = "frmDispNotes"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pSched.ResumeLayout(False)
        Me.pPONO.ResumeLayout(False)
        Me.pMiss.ResumeLayout(False)
        Me.pMiss.PerformLayout()
        Me.pDelNo.ResumeLayout(False)
        Me.pDelNo.PerformLayout()
        Me.pNewDate.ResumeLayout(False)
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
        Me.pOpts.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.cmsItem.ResumeLayout(False)
        Me.cmsPO.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
