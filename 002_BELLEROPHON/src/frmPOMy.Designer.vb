Partial Class frmPOMy
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPOMy))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.pPOItems = New System.Windows.Forms.Panel
        Me.pDoorCheck = New System.Windows.Forms.Panel
        Me.lvDoorCheck = New System.Windows.Forms.ListView
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblPO = New System.Windows.Forms.Label
        Me.lblSO = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.lviewItems = New System.Windows.Forms.ListView
        Me.lblPOItemHeading = New System.Windows.Forms.Label
        Me.pPOMain = New System.Windows.Forms.Panel
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.btnBatch = New System.Windows.Forms.Button
        Me.iListBig = New System.Windows.Forms.ImageList(Me.components)
        Me.btnOrderPO = New System.Windows.Forms.Button
        Me.btnRePrint = New System.Windows.Forms.Button
        Me.chkboxAlloc = New System.Windows.Forms.CheckBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.lblPOOrdBy = New System.Windows.Forms.Label
        Me.lblReqDelDate = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.lblOrderDateTime = New System.Windows.Forms.Label
        Me.lblUSEREMAIL = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.pPrintPoOpts = New System.Windows.Forms.Panel
        Me.lboxPrintOpts = New System.Windows.Forms.CheckedListBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.ilistSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.Label16 = New System.Windows.Forms.Label
        Me.lboxOrderOpts = New System.Windows.Forms.CheckedListBox
        Me.lblAuthStatus = New System.Windows.Forms.Label
        Me.lblcreditlimit = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblUserName = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblAuthTime = New System.Windows.Forms.Label
        Me.lblAuthDate = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lblAuthBy = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.lblTime = New System.Windows.Forms.Label
        Me.lblVAT = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblOrderNo = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblTotal = New System.Windows.Forms.Label
        Me.lblTotalExVAT = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblOrderedBy = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblCustName = New System.Windows.Forms.Label
        Me.lblSuppName = New System.Windows.Forms.Label
        Me.lblPOMainHeading = New System.Windows.Forms.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pPOList = New System.Windows.Forms.Panel
        Me.lviewPOList = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.cmsPOs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowDoorDrawerCheckForToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lblListHead = New System.Windows.Forms.Label
        Me.pPOSearch = New System.Windows.Forms.Panel
        Me.CBpoSearch = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtFindPO = New System.Windows.Forms.TextBox
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.Label23 = New System.Windows.Forms.Label
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tDelete = New System.Windows.Forms.Timer(Me.components)
        Me.Label27 = New System.Windows.Forms.Label
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pPOItems.SuspendLayout()
        Me.pDoorCheck.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pPOMain.SuspendLayout()
        Me.pPrintPoOpts.SuspendLayout()
        Me.pPOList.SuspendLayout()
        Me.cmsPOs.SuspendLayout()
        Me.pPOSearch.SuspendLayout()
        CType(Me.CBpoSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Label1.Text = "My P.O.'s"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(928, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.pPOItems)
        Me.pMain.Controls.Add(Me.pPOMain)
        Me.pMain.Controls.Add(Me.Splitter1)
        Me.pMain.Controls.Add(Me.pPOList)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(928, 564)
        Me.pMain.TabIndex = 30
        '
        'pPOItems
        '
        Me.pPOItems.Controls.Add(Me.pDoorCheck)
        Me.pPOItems.Controls.Add(Me.lviewItems)
        Me.pPOItems.Controls.Add(Me.lblPOItemHeading)
        Me.pPOItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pPOItems.Location = New System.Drawing.Point(236, 280)
        Me.pPOItems.Name = "pPOItems"
        Me.pPOItems.Size = New System.Drawing.Size(690, 282)
        Me.pPOItems.TabIndex = 5
        '
        'pDoorCheck
        '
        Me.pDoorCheck.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pDoorCheck.Controls.Add(Me.lvDoorCheck)
        Me.pDoorCheck.Controls.Add(Me.Panel1)
        Me.pDoorCheck.Controls.Add(Me.btnClose)
        Me.pDoorCheck.Location = New System.Drawing.Point(216, 0)
        Me.pDoorCheck.Name = "pDoorCheck"
        Me.pDoorCheck.Size = New System.Drawing.Size(336, 280)
        Me.pDoorCheck.TabIndex = 104
        Me.pDoorCheck.Visible = False
        '
        'lvDoorCheck
        '
        Me.lvDoorCheck.BackColor = System.Drawing.Color.MistyRose
        Me.lvDoorCheck.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvDoorCheck.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.lvDoorCheck.Dock = System.Windows.Forms.DockStyle.Top
        Me.lvDoorCheck.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvDoorCheck.ForeColor = System.Drawing.Color.Black
        Me.lvDoorCheck.FullRowSelect = True
        Me.lvDoorCheck.GridLines = True
        Me.lvDoorCheck.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvDoorCheck.Location = New System.Drawing.Point(0, 16)
        Me.lvDoorCheck.MultiSelect = False
        Me.lvDoorCheck.Name = "lvDoorCheck"
        Me.lvDoorCheck.ShowItemToolTips = True
        Me.lvDoorCheck.Size = New System.Drawing.Size(334, 208)
        Me.lvDoorCheck.TabIndex = 104
        Me.lvDoorCheck.TabStop = False
        Me.lvDoorCheck.UseCompatibleStateImageBehavior = False
        Me.lvDoorCheck.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Qty"
        Me.ColumnHeader4.Width = 30
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Code"
        Me.ColumnHeader5.Width = 70
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Description"
        Me.ColumnHeader6.Width = 110
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Qty"
        Me.ColumnHeader7.Width = 30
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Code"
        Me.ColumnHeader8.Width = 70
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblPO)
        Me.Panel1.Controls.Add(Me.lblSO)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(334, 16)
        Me.Panel1.TabIndex = 170
        '
        'lblPO
        '
        Me.lblPO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPO.ForeColor = System.Drawing.Color.Navy
        Me.lblPO.Location = New System.Drawing.Point(208, 0)
        Me.lblPO.Name = "lblPO"
        Me.lblPO.Size = New System.Drawing.Size(126, 16)
        Me.lblPO.TabIndex = 171
        Me.lblPO.Text = "PO"
        Me.lblPO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSO
        '
        Me.lblSO.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblSO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSO.ForeColor = System.Drawing.Color.Navy
        Me.lblSO.Location = New System.Drawing.Point(0, 0)
        Me.lblSO.Name = "lblSO"
        Me.lblSO.Size = New System.Drawing.Size(176, 16)
        Me.lblSO.TabIndex = 169
        Me.lblSO.Text = "SO"
        Me.lblSO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.White
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(128, 232)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(88, 32)
        Me.btnClose.TabIndex = 168
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'lviewItems
        '
        Me.lviewItems.BackColor = System.Drawing.Color.MistyRose
        Me.lviewItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewItems.CheckBoxes = True
        Me.lviewItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewItems.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewItems.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewItems.FullRowSelect = True
        Me.lviewItems.GridLines = True
        Me.lviewItems.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewItems.Location = New System.Drawing.Point(0, 16)
        Me.lviewItems.MultiSelect = False
        Me.lviewItems.Name = "lviewItems"
        Me.lviewItems.Size = New System.Drawing.Size(690, 266)
        Me.lviewItems.TabIndex = 103
        Me.lviewItems.TabStop = False
        Me.lviewItems.UseCompatibleStateImageBehavior = False
        Me.lviewItems.View = System.Windows.Forms.View.Details
        '
        'lblPOItemHeading
        '
        Me.lblPOItemHeading.BackColor = System.Drawing.Color.White
        Me.lblPOItemHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPOItemHeading.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPOItemHeading.ForeColor = System.Drawing.Color.Black
        Me.lblPOItemHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblPOItemHeading.Name = "lblPOItemHeading"
        Me.lblPOItemHeading.Size = New System.Drawing.Size(690, 16)
        Me.lblPOItemHeading.TabIndex = 102
        Me.lblPOItemHeading.Text = "P.O. Items"
        Me.lblPOItemHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pPOMain
        '
        Me.pPOMain.Controls.Add(Me.ListBox1)
        Me.pPOMain.Controls.Add(Me.btnBatch)
        Me.pPOMain.Controls.Add(Me.btnOrderPO)
        Me.pPOMain.Controls.Add(Me.btnRePrint)
        Me.pPOMain.Controls.Add(Me.chkboxAlloc)
        Me.pPOMain.Controls.Add(Me.Label26)
        Me.pPOMain.Controls.Add(Me.lblPOOrdBy)
        Me.pPOMain.Controls.Add(Me.lblReqDelDate)
        Me.pPOMain.Controls.Add(Me.Label25)
        Me.pPOMain.Controls.Add(Me.Label21)
        Me.pPOMain.Controls.Add(Me.lblOrderDateTime)
        Me.pPOMain.Controls.Add(Me.lblUSEREMAIL)
        Me.pPOMain.Controls.Add(Me.Label20)
        Me.pPOMain.Controls.Add(Me.Label19)
        Me.pPOMain.Controls.Add(Me.txtFax)
        Me.pPOMain.Controls.Add(Me.txtEmail)
        Me.pPOMain.Controls.Add(Me.pPrintPoOpts)
        Me.pPOMain.Controls.Add(Me.Label16)
        Me.pPOMain.Controls.Add(Me.lboxOrderOpts)
        Me.pPOMain.Controls.Add(Me.lblAuthStatus)
        Me.pPOMain.Controls.Add(Me.lblcreditlimit)
        Me.pPOMain.Controls.Add(Me.Label4)
        Me.pPOMain.Controls.Add(Me.Label13)
        Me.pPOMain.Controls.Add(Me.lblUserName)
        Me.pPOMain.Controls.Add(Me.Label3)
        Me.pPOMain.Controls.Add(Me.lblAuthTime)
        Me.pPOMain.Controls.Add(Me.lblAuthDate)
        Me.pPOMain.Controls.Add(Me.Label15)
        Me.pPOMain.Controls.Add(Me.lblAuthBy)
        Me.pPOMain.Controls.Add(Me.Label17)
        Me.pPOMain.Controls.Add(Me.Label34)
        Me.pPOMain.Controls.Add(Me.lblTime)
        Me.pPOMain.Controls.Add(Me.lblVAT)
        Me.pPOMain.Controls.Add(Me.lblDate)
        Me.pPOMain.Controls.Add(Me.Label10)
        Me.pPOMain.Controls.Add(Me.lblOrderNo)
        Me.pPOMain.Controls.Add(Me.Label8)
        Me.pPOMain.Controls.Add(Me.lblTotal)
        Me.pPOMain.Controls.Add(Me.lblTotalExVAT)
        Me.pPOMain.Controls.Add(Me.Label9)
        Me.pPOMain.Controls.Add(Me.Label11)
        Me.pPOMain.Controls.Add(Me.Label12)
        Me.pPOMain.Controls.Add(Me.lblOrderedBy)
        Me.pPOMain.Controls.Add(Me.Label7)
        Me.pPOMain.Controls.Add(Me.Label6)
        Me.pPOMain.Controls.Add(Me.Label5)
        Me.pPOMain.Controls.Add(Me.Label14)
        Me.pPOMain.Controls.Add(Me.lblCustName)
        Me.pPOMain.Controls.Add(Me.lblSuppName)
        Me.pPOMain.Controls.Add(Me.lblPOMainHeading)
        Me.pPOMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.pPOMain.Location = New System.Drawing.Point(236, 0)
        Me.pPOMain.Name = "pPOMain"
        Me.pPOMain.Size = New System.Drawing.Size(690, 280)
        Me.pPOMain.TabIndex = 4
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(520, 56)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(160, 173)
        Me.ListBox1.TabIndex = 170
        Me.ListBox1.Visible = False
        '
        'btnBatch
        '
        Me.btnBatch.BackColor = System.Drawing.Color.White
        Me.btnBatch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBatch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBatch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBatch.ImageIndex = 0
        Me.btnBatch.ImageList = Me.iListBig
        Me.btnBatch.Location = New System.Drawing.Point(520, 240)
        Me.btnBatch.Name = "btnBatch"
        Me.btnBatch.Size = New System.Drawing.Size(160, 32)
        Me.btnBatch.TabIndex = 169
        Me.btnBatch.TabStop = False
        Me.btnBatch.Text = "Batch Print"
        Me.btnBatch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBatch.UseVisualStyleBackColor = False
        Me.btnBatch.Visible = False
        '
        'iListBig
        '
        Me.iListBig.ImageStream = CType(resources.GetObject("iListBig.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.iListBig.TransparentColor = System.Drawing.Color.Transparent
        Me.iListBig.Images.SetKeyName(0, "")
        Me.iListBig.Images.SetKeyName(1, "")
        Me.iListBig.Images.SetKeyName(2, "")
        Me.iListBig.Images.SetKeyName(3, "")
        '
        'btnOrderPO
        '
        Me.btnOrderPO.BackColor = System.Drawing.Color.White
        Me.btnOrderPO.Enabled = False
        Me.btnOrderPO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOrderPO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOrderPO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOrderPO.ImageIndex = 2
        Me.btnOrderPO.ImageList = Me.iListBig
        Me.btnOrderPO.Location = New System.Drawing.Point(8, 192)
        Me.btnOrderPO.Name = "btnOrderPO"
        Me.btnOrderPO.Size = New System.Drawing.Size(128, 32)
        Me.btnOrderPO.TabIndex = 146
        Me.btnOrderPO.TabStop = False
        Me.btnOrderPO.Text = "Order This P.O."
        Me.btnOrderPO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOrderPO.UseVisualStyleBackColor = False
        '
        'btnRePrint
        '
        Me.btnRePrint.BackColor = System.Drawing.Color.White
        Me.btnRePrint.Enabled = False
        Me.btnRePrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRePrint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRePrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRePrint.ImageIndex = 0
        Me.btnRePrint.ImageList = Me.iListBig
        Me.btnRePrint.Location = New System.Drawing.Point(8, 240)
        Me.btnRePrint.Name = "btnRePrint"
        Me.btnRePrint.Size = New System.Drawing.Size(128, 32)
        Me.btnRePrint.TabIndex = 167
        Me.btnRePrint.TabStop = False
        Me.btnRePrint.Text = "Re-Print" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This P.O."
        Me.btnRePrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRePrint.UseVisualStyleBackColor = False
        '
        'chkboxAlloc
        '
        Me.chkboxAlloc.AutoSize = True
        Me.chkboxAlloc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxAlloc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxAlloc.ForeColor = System.Drawing.Color.Navy
        Me.chkboxAlloc.Location = New System.Drawing.Point(8, 222)
        Me.chkboxAlloc.Name = "chkboxAlloc"
        Me.chkboxAlloc.Size = New System.Drawing.Size(123, 17)
        Me.chkboxAlloc.TabIndex = 168
        Me.chkboxAlloc.Text = "And Set Allocated"
        Me.chkboxAlloc.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(520, 192)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(80, 16)
        Me.Label26.TabIndex = 166
        Me.Label26.Text = "Ordered by"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPOOrdBy
        '
        Me.lblPOOrdBy.BackColor = System.Drawing.Color.MistyRose
        Me.lblPOOrdBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPOOrdBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPOOrdBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPOOrdBy.Location = New System.Drawing.Point(520, 208)
        Me.lblPOOrdBy.Name = "lblPOOrdBy"
        Me.lblPOOrdBy.Size = New System.Drawing.Size(168, 24)
        Me.lblPOOrdBy.TabIndex = 165
        Me.lblPOOrdBy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblReqDelDate
        '
        Me.lblReqDelDate.BackColor = System.Drawing.Color.MistyRose
        Me.lblReqDelDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblReqDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReqDelDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblReqDelDate.Location = New System.Drawing.Point(608, 16)
        Me.lblReqDelDate.Name = "lblReqDelDate"
        Me.lblReqDelDate.Size = New System.Drawing.Size(80, 24)
        Me.lblReqDelDate.TabIndex = 164
        Me.lblReqDelDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(480, 24)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(128, 16)
        Me.Label25.TabIndex = 163
        Me.Label25.Text = "Requested Del Date"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(520, 232)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(80, 16)
        Me.Label21.TabIndex = 162
        Me.Label21.Text = "Ordered at"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOrderDateTime
        '
        Me.lblOrderDateTime.BackColor = System.Drawing.Color.MistyRose
        Me.lblOrderDateTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOrderDateTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderDateTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblOrderDateTime.Location = New System.Drawing.Point(520, 248)
        Me.lblOrderDateTime.Name = "lblOrderDateTime"
        Me.lblOrderDateTime.Size = New System.Drawing.Size(128, 24)
        Me.lblOrderDateTime.TabIndex = 160
        Me.lblOrderDateTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUSEREMAIL
        '
        Me.lblUSEREMAIL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUSEREMAIL.ForeColor = System.Drawing.Color.Navy
        Me.lblUSEREMAIL.Location = New System.Drawing.Point(344, 48)
        Me.lblUSEREMAIL.Name = "lblUSEREMAIL"
        Me.lblUSEREMAIL.Size = New System.Drawing.Size(152, 16)
        Me.lblUSEREMAIL.TabIndex = 158
        Me.lblUSEREMAIL.Text = "lblUSEREMAIL"
        Me.lblUSEREMAIL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUSEREMAIL.Visible = False
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(320, 78)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(48, 16)
        Me.Label20.TabIndex = 157
        Me.Label20.Text = "Fax"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(24, 78)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 16)
        Me.Label19.TabIndex = 156
        Me.Label19.Text = "Email"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFax
        '
        Me.txtFax.BackColor = System.Drawing.Color.MistyRose
        Me.txtFax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFax.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFax.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFax.Location = New System.Drawing.Point(368, 75)
        Me.txtFax.Multiline = True
        Me.txtFax.Name = "txtFax"
        Me.txtFax.ReadOnly = True
        Me.txtFax.Size = New System.Drawing.Size(120, 21)
        Me.txtFax.TabIndex = 155
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.Color.MistyRose
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtEmail.Location = New System.Drawing.Point(88, 75)
        Me.txtEmail.Multiline = True
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.ReadOnly = True
        Me.txtEmail.Size = New System.Drawing.Size(232, 21)
        Me.txtEmail.TabIndex = 154
        '
        'pPrintPoOpts
        '
        Me.pPrintPoOpts.Controls.Add(Me.lboxPrintOpts)
        Me.pPrintPoOpts.Controls.Add(Me.Label18)
        Me.pPrintPoOpts.Location = New System.Drawing.Point(336, 192)
        Me.pPrintPoOpts.Name = "pPrintPoOpts"
        Me.pPrintPoOpts.Size = New System.Drawing.Size(184, 88)
        Me.pPrintPoOpts.TabIndex = 153
        Me.pPrintPoOpts.Visible = False
        '
        'lboxPrintOpts
        '
        Me.lboxPrintOpts.BackColor = System.Drawing.Color.Honeydew
        Me.lboxPrintOpts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lboxPrintOpts.CheckOnClick = True
        Me.lboxPrintOpts.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lboxPrintOpts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lboxPrintOpts.Items.AddRange(New Object() {"Customer Copy", "Supplier Copy", "File Copy"})
        Me.lboxPrintOpts.Location = New System.Drawing.Point(8, 24)
        Me.lboxPrintOpts.Name = "lboxPrintOpts"
        Me.lboxPrintOpts.Size = New System.Drawing.Size(168, 56)
        Me.lboxPrintOpts.TabIndex = 149
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.White
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label18.ImageIndex = 3
        Me.Label18.ImageList = Me.ilistSmall
        Me.Label18.Location = New System.Drawing.Point(8, 5)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(168, 20)
        Me.Label18.TabIndex = 150
        Me.Label18.Text = "Print P.O. Options"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ilistSmall
        '
        Me.ilistSmall.ImageStream = CType(resources.GetObject("ilistSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilistSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilistSmall.Images.SetKeyName(0, "")
        Me.ilistSmall.Images.SetKeyName(1, "")
        Me.ilistSmall.Images.SetKeyName(2, "")
        Me.ilistSmall.Images.SetKeyName(3, "")
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label16.ImageIndex = 3
        Me.Label16.ImageList = Me.ilistSmall
        Me.Label16.Location = New System.Drawing.Point(152, 197)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(176, 20)
        Me.Label16.TabIndex = 152
        Me.Label16.Text = "Order This P.O. Options"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lboxOrderOpts
        '
        Me.lboxOrderOpts.BackColor = System.Drawing.Color.Honeydew
        Me.lboxOrderOpts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lboxOrderOpts.CheckOnClick = True
        Me.lboxOrderOpts.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lboxOrderOpts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lboxOrderOpts.Items.AddRange(New Object() {"Print P.O.", "Email P.O.", "Fax P.O."})
        Me.lboxOrderOpts.Location = New System.Drawing.Point(152, 216)
        Me.lboxOrderOpts.Name = "lboxOrderOpts"
        Me.lboxOrderOpts.Size = New System.Drawing.Size(176, 56)
        Me.lboxOrderOpts.TabIndex = 151
        '
        'lblAuthStatus
        '
        Me.lblAuthStatus.BackColor = System.Drawing.Color.MistyRose
        Me.lblAuthStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAuthStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAuthStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAuthStatus.Location = New System.Drawing.Point(88, 166)
        Me.lblAuthStatus.Name = "lblAuthStatus"
        Me.lblAuthStatus.Size = New System.Drawing.Size(128, 24)
        Me.lblAuthStatus.TabIndex = 145
        Me.lblAuthStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblcreditlimit
        '
        Me.lblcreditlimit.BackColor = System.Drawing.Color.MistyRose
        Me.lblcreditlimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblcreditlimit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcreditlimit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblcreditlimit.Location = New System.Drawing.Point(392, 16)
        Me.lblcreditlimit.Name = "lblcreditlimit"
        Me.lblcreditlimit.Size = New System.Drawing.Size(80, 24)
        Me.lblcreditlimit.TabIndex = 144
        Me.lblcreditlimit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(272, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 16)
        Me.Label4.TabIndex = 143
        Me.Label4.Text = "Your Credit Limit £"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(8, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 16)
        Me.Label13.TabIndex = 142
        Me.Label13.Text = "User Name"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUserName
        '
        Me.lblUserName.BackColor = System.Drawing.Color.MistyRose
        Me.lblUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUserName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblUserName.Location = New System.Drawing.Point(88, 16)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(176, 24)
        Me.lblUserName.TabIndex = 141
        Me.lblUserName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(472, 168)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 14)
        Me.Label3.TabIndex = 137
        Me.Label3.Text = "Time"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAuthTime
        '
        Me.lblAuthTime.BackColor = System.Drawing.Color.MistyRose
        Me.lblAuthTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAuthTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAuthTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAuthTime.Location = New System.Drawing.Point(512, 166)
        Me.lblAuthTime.Name = "lblAuthTime"
        Me.lblAuthTime.Size = New System.Drawing.Size(48, 24)
        Me.lblAuthTime.TabIndex = 136
        Me.lblAuthTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAuthDate
        '
        Me.lblAuthDate.BackColor = System.Drawing.Color.MistyRose
        Me.lblAuthDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAuthDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAuthDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAuthDate.Location = New System.Drawing.Point(608, 166)
        Me.lblAuthDate.Name = "lblAuthDate"
        Me.lblAuthDate.Size = New System.Drawing.Size(80, 24)
        Me.lblAuthDate.TabIndex = 135
        Me.lblAuthDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(568, 168)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 14)
        Me.Label15.TabIndex = 134
        Me.Label15.Text = "Date"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAuthBy
        '
        Me.lblAuthBy.BackColor = System.Drawing.Color.MistyRose
        Me.lblAuthBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAuthBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAuthBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAuthBy.Location = New System.Drawing.Point(296, 166)
        Me.lblAuthBy.Name = "lblAuthBy"
        Me.lblAuthBy.Size = New System.Drawing.Size(176, 24)
        Me.lblAuthBy.TabIndex = 133
        Me.lblAuthBy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(224, 166)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 24)
        Me.Label17.TabIndex = 132
        Me.Label17.Text = "Authorised By"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(272, 142)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(40, 8)
        Me.Label34.TabIndex = 127
        Me.Label34.Text = "Time"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTime
        '
        Me.lblTime.BackColor = System.Drawing.Color.MistyRose
        Me.lblTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTime.Location = New System.Drawing.Point(312, 134)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(48, 24)
        Me.lblTime.TabIndex = 126
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVAT
        '
        Me.lblVAT.BackColor = System.Drawing.Color.MistyRose
        Me.lblVAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVAT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblVAT.Location = New System.Drawing.Point(608, 104)
        Me.lblVAT.Name = "lblVAT"
        Me.lblVAT.Size = New System.Drawing.Size(80, 24)
        Me.lblVAT.TabIndex = 122
        Me.lblVAT.Text = "0.00"
        Me.lblVAT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.Color.MistyRose
        Me.lblDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDate.Location = New System.Drawing.Point(408, 134)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(80, 24)
        Me.lblDate.TabIndex = 121
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(368, 142)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 8)
        Me.Label10.TabIndex = 120
        Me.Label10.Text = "Date"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOrderNo
        '
        Me.lblOrderNo.BackColor = System.Drawing.Color.MistyRose
        Me.lblOrderNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOrderNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblOrderNo.Location = New System.Drawing.Point(608, 48)
        Me.lblOrderNo.Name = "lblOrderNo"
        Me.lblOrderNo.Size = New System.Drawing.Size(80, 24)
        Me.lblOrderNo.TabIndex = 119
        Me.lblOrderNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(552, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 16)
        Me.Label8.TabIndex = 118
        Me.Label8.Text = "P.O. No"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.Color.MistyRose
        Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTotal.Location = New System.Drawing.Point(608, 127)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(80, 24)
        Me.lblTotal.TabIndex = 116
        Me.lblTotal.Text = "0.00"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalExVAT
        '
        Me.lblTotalExVAT.BackColor = System.Drawing.Color.MistyRose
        Me.lblTotalExVAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalExVAT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalExVAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTotalExVAT.Location = New System.Drawing.Point(608, 81)
        Me.lblTotalExVAT.Name = "lblTotalExVAT"
        Me.lblTotalExVAT.Size = New System.Drawing.Size(80, 24)
        Me.lblTotalExVAT.TabIndex = 115
        Me.lblTotalExVAT.Text = "0.00"
        Me.lblTotalExVAT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(552, 128)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 24)
        Me.Label9.TabIndex = 114
        Me.Label9.Text = "Total £"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(552, 104)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 24)
        Me.Label11.TabIndex = 113
        Me.Label11.Text = "VAT £"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(520, 80)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 24)
        Me.Label12.TabIndex = 112
        Me.Label12.Text = "Total Ex VAT £"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOrderedBy
        '
        Me.lblOrderedBy.BackColor = System.Drawing.Color.MistyRose
        Me.lblOrderedBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOrderedBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderedBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblOrderedBy.Location = New System.Drawing.Point(88, 134)
        Me.lblOrderedBy.Name = "lblOrderedBy"
        Me.lblOrderedBy.Size = New System.Drawing.Size(176, 24)
        Me.lblOrderedBy.TabIndex = 110
        Me.lblOrderedBy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(16, 166)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 24)
        Me.Label7.TabIndex = 109
        Me.Label7.Text = "Authorised Status"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(8, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 22)
        Me.Label6.TabIndex = 108
        Me.Label6.Text = "P.O. Created By"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(24, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 24)
        Me.Label5.TabIndex = 107
        Me.Label5.Text = "Customer Name"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(32, 46)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 24)
        Me.Label14.TabIndex = 106
        Me.Label14.Text = "Supplier Name"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCustName
        '
        Me.lblCustName.BackColor = System.Drawing.Color.MistyRose
        Me.lblCustName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCustName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblCustName.Location = New System.Drawing.Point(88, 104)
        Me.lblCustName.Name = "lblCustName"
        Me.lblCustName.Size = New System.Drawing.Size(232, 24)
        Me.lblCustName.TabIndex = 105
        Me.lblCustName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCustName.UseMnemonic = False
        '
        'lblSuppName
        '
        Me.lblSuppName.BackColor = System.Drawing.Color.MistyRose
        Me.lblSuppName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSuppName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSuppName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSuppName.Location = New System.Drawing.Point(88, 46)
        Me.lblSuppName.Name = "lblSuppName"
        Me.lblSuppName.Size = New System.Drawing.Size(232, 24)
        Me.lblSuppName.TabIndex = 104
        Me.lblSuppName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSuppName.UseMnemonic = False
        '
        'lblPOMainHeading
        '
        Me.lblPOMainHeading.BackColor = System.Drawing.Color.White
        Me.lblPOMainHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPOMainHeading.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPOMainHeading.ForeColor = System.Drawing.Color.Black
        Me.lblPOMainHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblPOMainHeading.Name = "lblPOMainHeading"
        Me.lblPOMainHeading.Size = New System.Drawing.Size(690, 16)
        Me.lblPOMainHeading.TabIndex = 103
        Me.lblPOMainHeading.Text = "P.O. Main Details"
        Me.lblPOMainHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter1.Enabled = False
        Me.Splitter1.Location = New System.Drawing.Point(232, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(4, 562)
        Me.Splitter1.TabIndex = 6
        Me.Splitter1.TabStop = False
        '
        'pPOList
        '
        Me.pPOList.Controls.Add(Me.lviewPOList)
        Me.pPOList.Controls.Add(Me.lblListHead)
        Me.pPOList.Controls.Add(Me.pPOSearch)
        Me.pPOList.Dock = System.Windows.Forms.DockStyle.Left
        Me.pPOList.Location = New System.Drawing.Point(0, 0)
        Me.pPOList.Name = "pPOList"
        Me.pPOList.Size = New System.Drawing.Size(232, 562)
        Me.pPOList.TabIndex = 3
        '
        'lviewPOList
        '
        Me.lviewPOList.BackColor = System.Drawing.Color.MistyRose
        Me.lviewPOList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewPOList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader9, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lviewPOList.ContextMenuStrip = Me.cmsPOs
        Me.lviewPOList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewPOList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewPOList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewPOList.FullRowSelect = True
        Me.lviewPOList.GridLines = True
        Me.lviewPOList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewPOList.HideSelection = False
        Me.lviewPOList.Location = New System.Drawing.Point(0, 120)
        Me.lviewPOList.MultiSelect = False
        Me.lviewPOList.Name = "lviewPOList"
        Me.lviewPOList.Size = New System.Drawing.Size(232, 442)
        Me.lviewPOList.SmallImageList = Me.ilistSmall
        Me.lviewPOList.TabIndex = 102
        Me.lviewPOList.TabStop = False
        Me.lviewPOList.UseCompatibleStateImageBehavior = False
        Me.lviewPOList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "P.O. No"
        Me.ColumnHeader1.Width = 70
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "S.O. No"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Authorised Status"
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Ordered"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 55
        '
        'cmsPOs
        '
        Me.cmsPOs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowDoorDrawerCheckForToolStripMenuItem})
        Me.cmsPOs.Name = "cmsPOs"
        Me.cmsPOs.Size = New System.Drawing.Size(229, 26)
        '
        'ShowDoorDrawerCheckForToolStripMenuItem
        '
        Me.ShowDoorDrawerCheckForToolStripMenuItem.Name = "ShowDoorDrawerCheckForToolStripMenuItem"
        Me.ShowDoorDrawerCheckForToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.ShowDoorDrawerCheckForToolStripMenuItem.Text = "Show Door/Drawer Check for"
        '
        'lblListHead
        '
        Me.lblListHead.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lblListHead.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblListHead.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListHead.ForeColor = System.Drawing.Color.Navy
        Me.lblListHead.Location = New System.Drawing.Point(0, 104)
        Me.lblListHead.Name = "lblListHead"
        Me.lblListHead.Size = New System.Drawing.Size(232, 16)
        Me.lblListHead.TabIndex = 142
        Me.lblListHead.Text = "0 P.O.'s"
        Me.lblListHead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pPOSearch
        '
        Me.pPOSearch.Controls.Add(Me.Label27)
        Me.pPOSearch.Controls.Add(Me.CBpoSearch)
        Me.pPOSearch.Controls.Add(Me.Label24)
        Me.pPOSearch.Controls.Add(Me.txtFindPO)
        Me.pPOSearch.Controls.Add(Me.btnRefresh)
        Me.pPOSearch.Controls.Add(Me.dtpTo)
        Me.pPOSearch.Controls.Add(Me.Label23)
        Me.pPOSearch.Controls.Add(Me.dtpFrom)
        Me.pPOSearch.Controls.Add(Me.Label22)
        Me.pPOSearch.Controls.Add(Me.Label2)
        Me.pPOSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.pPOSearch.Location = New System.Drawing.Point(0, 0)
        Me.pPOSearch.Name = "pPOSearch"
        Me.pPOSearch.Size = New System.Drawing.Size(232, 104)
        Me.pPOSearch.TabIndex = 0
        '
        'CBpoSearch
        '
        Me.CBpoSearch.EditValue = "P.O."
        Me.CBpoSearch.Location = New System.Drawing.Point(45, 58)
        Me.CBpoSearch.Name = "CBpoSearch"
        Me.CBpoSearch.Properties.Appearance.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.CBpoSearch.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CBpoSearch.Properties.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.CBpoSearch.Properties.Appearance.Options.UseBackColor = True
        Me.CBpoSearch.Properties.Appearance.Options.UseFont = True
        Me.CBpoSearch.Properties.Appearance.Options.UseForeColor = True
        Me.CBpoSearch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CBpoSearch.Properties.Items.AddRange(New Object() {"P.O.", "S.O."})
        Me.CBpoSearch.Size = New System.Drawing.Size(46, 20)
        Me.CBpoSearch.TabIndex = 331
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(11, 58)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(43, 19)
        Me.Label24.TabIndex = 323
        Me.Label24.Text = "Find "
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFindPO
        '
        Me.txtFindPO.BackColor = System.Drawing.Color.Honeydew
        Me.txtFindPO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindPO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFindPO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindPO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindPO.Location = New System.Drawing.Point(120, 56)
        Me.txtFindPO.MaxLength = 12
        Me.txtFindPO.Name = "txtFindPO"
        Me.txtFindPO.Size = New System.Drawing.Size(104, 21)
        Me.txtFindPO.TabIndex = 322
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.White
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.ImageList = Me.ilistSmall
        Me.btnRefresh.Location = New System.Drawing.Point(0, 80)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(232, 24)
        Me.btnRefresh.TabIndex = 237
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh List"
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'dtpTo
        '
        Me.dtpTo.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.CustomFormat = ""
        Me.dtpTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTo.Location = New System.Drawing.Point(120, 32)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(104, 21)
        Me.dtpTo.TabIndex = 235
        Me.dtpTo.TabStop = False
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(120, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(104, 16)
        Me.Label23.TabIndex = 236
        Me.Label23.Text = "Created Date To"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpFrom
        '
        Me.dtpFrom.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.CustomFormat = ""
        Me.dtpFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFrom.Location = New System.Drawing.Point(8, 32)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(104, 21)
        Me.dtpFrom.TabIndex = 233
        Me.dtpFrom.TabStop = False
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(0, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 16)
        Me.Label22.TabIndex = 234
        Me.Label22.Text = "Created Date From"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(232, 16)
        Me.Label2.TabIndex = 101
        Me.Label2.Text = "My P.O. List"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tDelete
        '
        Me.tDelete.Interval = 5000
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(97, 58)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(23, 19)
        Me.Label27.TabIndex = 332
        Me.Label27.Text = "No"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmPOMy
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(928, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPOMy"
        Me.Text = "frmBlank"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pPOItems.ResumeLayout(False)
        Me.pDoorCheck.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pPOMain.ResumeLayout(False)
        Me.pPOMain.PerformLayout()
        Me.pPrintPoOpts.ResumeLayout(False)
        Me.pPOList.ResumeLayout(False)
        Me.cmsPOs.ResumeLayout(False)
        Me.pPOSearch.ResumeLayout(False)
        Me.pPOSearch.PerformLayout()
        CType(Me.CBpoSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
