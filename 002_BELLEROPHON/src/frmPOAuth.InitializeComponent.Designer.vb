Partial Public Class frmPOAuth
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPOAuth))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.pPOItems = New System.Windows.Forms.Panel
        Me.lviewItems = New System.Windows.Forms.ListView
        Me.ItemMenu = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.lblPOItemHeading = New System.Windows.Forms.Label
        Me.pPOMain = New System.Windows.Forms.Panel
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblAuthByUser = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtPass2 = New System.Windows.Forms.TextBox
        Me.lblLetter2 = New System.Windows.Forms.Label
        Me.lblLetter1 = New System.Windows.Forms.Label
        Me.txtPass1 = New System.Windows.Forms.TextBox
        Me.ltimer = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.pAuth = New System.Windows.Forms.Panel
        Me.rbAuth = New System.Windows.Forms.RadioButton
        Me.rbPartAuth = New System.Windows.Forms.RadioButton
        Me.rbNotAuth = New System.Windows.Forms.RadioButton
        Me.btnViewMode = New System.Windows.Forms.Button
        Me.ilistSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.btnEditMode = New System.Windows.Forms.Button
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
        Me.pLimits = New System.Windows.Forms.Panel
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblBuyersAvailSpend = New System.Windows.Forms.Label
        Me.lblBuyerBalPeriod = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.lblBuyerBal = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.lblBuyerAnnAllow = New System.Windows.Forms.Label
        Me.lblBuyerLimit = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.lblAvailPeriodSpend = New System.Windows.Forms.Label
        Me.lblAvailSpend = New System.Windows.Forms.Label
        Me.lblPeriodSpend = New System.Windows.Forms.Label
        Me.lblCurrentBal = New System.Windows.Forms.Label
        Me.lblAnnualAllowance = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblCreditDetails = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblCreditLimit = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.lblBuyersPAllow = New System.Windows.Forms.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pPOList = New System.Windows.Forms.Panel
        Me.lviewPOList = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.lblListHead = New System.Windows.Forms.Label
        Me.pPOSearch = New System.Windows.Forms.Panel
        Me.Label26 = New System.Windows.Forms.Label
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtFindPO = New System.Windows.Forms.TextBox
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tTimeOut = New System.Windows.Forms.Timer(Me.components)
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pPOItems.SuspendLayout()
        Me.pPOMain.SuspendLayout()
        Me.pAuth.SuspendLayout()
        Me.pLimits.SuspendLayout()
        Me.pPOList.SuspendLayout()
        Me.pPOSearch.SuspendLayout()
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
        Me.Label1.Text = "Authorise P.O.'s"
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
        Me.pMain.Controls.Add(Me.pLimits)
        Me.pMain.Controls.Add(Me.Splitter1)
        Me.pMain.Controls.Add(Me.pPOList)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(928, 564)
        Me.pMain.TabIndex = 30
        '
        'pPOItems
        '
        Me.pPOItems.Controls.Add(Me.lviewItems)
        Me.pPOItems.Controls.Add(Me.lblPOItemHeading)
        Me.pPOItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pPOItems.Location = New System.Drawing.Point(196, 296)
        Me.pPOItems.Name = "pPOItems"
        Me.pPOItems.Size = New System.Drawing.Size(730, 266)
        Me.pPOItems.TabIndex = 2
        '
        'lviewItems
        '
        Me.lviewItems.BackColor = System.Drawing.Color.MistyRose
        Me.lviewItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewItems.CheckBoxes = True
        Me.lviewItems.ContextMenu = Me.ItemMenu
        Me.lviewItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewItems.Enabled = False
        Me.lviewItems.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewItems.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewItems.FullRowSelect = True
        Me.lviewItems.GridLines = True
        Me.lviewItems.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewItems.Location = New System.Drawing.Point(0, 16)
        Me.lviewItems.MultiSelect = False
        Me.lviewItems.Name = "lviewItems"
        Me.lviewItems.Size = New System.Drawing.Size(730, 250)
        Me.lviewItems.TabIndex = 103
        Me.lviewItems.TabStop = False
        Me.lviewItems.UseCompatibleStateImageBehavior = False
        Me.lviewItems.View = System.Windows.Forms.View.Details
        '
        'ItemMenu
        '
        Me.ItemMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Change All Items to Authorised"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "Change All Items to Not Authorised"
        '
        'lblPOItemHeading
        '
        Me.lblPOItemHeading.BackColor = System.Drawing.Color.White
        Me.lblPOItemHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPOItemHeading.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPOItemHeading.ForeColor = System.Drawing.Color.Black
        Me.lblPOItemHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblPOItemHeading.Name = "lblPOItemHeading"
        Me.lblPOItemHeading.Size = New System.Drawing.Size(730, 16)
        Me.lblPOItemHeading.TabIndex = 102
        Me.lblPOItemHeading.Text = "P.O. Items"
        Me.lblPOItemHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pPOMain
        '
        Me.pPOMain.Controls.Add(Me.Label13)
        Me.pPOMain.Controls.Add(Me.lblAuthByUser)
        Me.pPOMain.Controls.Add(Me.Label19)
        Me.pPOMain.Controls.Add(Me.Label18)
        Me.pPOMain.Controls.Add(Me.txtPass2)
        Me.pPOMain.Controls.Add(Me.lblLetter2)
        Me.pPOMain.Controls.Add(Me.lblLetter1)
        Me.pPOMain.Controls.Add(Me.txtPass1)
        Me.pPOMain.Controls.Add(Me.ltimer)
        Me.pPOMain.Controls.Add(Me.lblStatus)
        Me.pPOMain.Controls.Add(Me.pAuth)
        Me.pPOMain.Controls.Add(Me.btnViewMode)
        Me.pPOMain.Controls.Add(Me.btnEditMode)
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
        Me.pPOMain.Location = New System.Drawing.Point(196, 120)
        Me.pPOMain.Name = "pPOMain"
        Me.pPOMain.Size = New System.Drawing.Size(730, 176)
        Me.pPOMain.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(472, 96)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 16)
        Me.Label13.TabIndex = 168
        Me.Label13.Text = "Auth By You £"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label13.Visible = False
        '
        'lblAuthByUser
        '
        Me.lblAuthByUser.BackColor = System.Drawing.Color.MistyRose
        Me.lblAuthByUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAuthByUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAuthByUser.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAuthByUser.Location = New System.Drawing.Point(480, 112)
        Me.lblAuthByUser.Name = "lblAuthByUser"
        Me.lblAuthByUser.Size = New System.Drawing.Size(80, 24)
        Me.lblAuthByUser.TabIndex = 167
        Me.lblAuthByUser.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAuthByUser.Visible = False
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(472, 152)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(96, 8)
        Me.Label19.TabIndex = 153
        Me.Label19.Text = "You are now in"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(0, 142)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(152, 8)
        Me.Label18.TabIndex = 152
        Me.Label18.Text = "Enter Password Letters"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPass2
        '
        Me.txtPass2.BackColor = System.Drawing.Color.Honeydew
        Me.txtPass2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPass2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPass2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPass2.Location = New System.Drawing.Point(88, 152)
        Me.txtPass2.MaxLength = 1
        Me.txtPass2.Name = "txtPass2"
        Me.txtPass2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass2.Size = New System.Drawing.Size(30, 21)
        Me.txtPass2.TabIndex = 151
        Me.txtPass2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblLetter2
        '
        Me.lblLetter2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLetter2.ForeColor = System.Drawing.Color.Navy
        Me.lblLetter2.Location = New System.Drawing.Point(64, 160)
        Me.lblLetter2.Name = "lblLetter2"
        Me.lblLetter2.Size = New System.Drawing.Size(24, 8)
        Me.lblLetter2.TabIndex = 150
        Me.lblLetter2.Text = "2"
        Me.lblLetter2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLetter1
        '
        Me.lblLetter1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLetter1.ForeColor = System.Drawing.Color.Navy
        Me.lblLetter1.Location = New System.Drawing.Point(8, 160)
        Me.lblLetter1.Name = "lblLetter1"
        Me.lblLetter1.Size = New System.Drawing.Size(24, 8)
        Me.lblLetter1.TabIndex = 149
        Me.lblLetter1.Text = "1"
        Me.lblLetter1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPass1
        '
        Me.txtPass1.BackColor = System.Drawing.Color.Honeydew
        Me.txtPass1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPass1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPass1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPass1.Location = New System.Drawing.Point(32, 152)
        Me.txtPass1.MaxLength = 1
        Me.txtPass1.Name = "txtPass1"
        Me.txtPass1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass1.Size = New System.Drawing.Size(30, 21)
        Me.txtPass1.TabIndex = 148
        Me.txtPass1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ltimer
        '
        Me.ltimer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ltimer.ForeColor = System.Drawing.Color.Navy
        Me.ltimer.Location = New System.Drawing.Point(504, 136)
        Me.ltimer.Name = "ltimer"
        Me.ltimer.Size = New System.Drawing.Size(56, 8)
        Me.ltimer.TabIndex = 146
        Me.ltimer.Text = "timer"
        Me.ltimer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ltimer.Visible = False
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.MistyRose
        Me.lblStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Maroon
        Me.lblStatus.Location = New System.Drawing.Point(568, 144)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(152, 24)
        Me.lblStatus.TabIndex = 145
        Me.lblStatus.Text = "View Mode"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pAuth
        '
        Me.pAuth.BackColor = System.Drawing.Color.Transparent
        Me.pAuth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pAuth.Controls.Add(Me.rbAuth)
        Me.pAuth.Controls.Add(Me.rbPartAuth)
        Me.pAuth.Controls.Add(Me.rbNotAuth)
        Me.pAuth.Location = New System.Drawing.Point(88, 80)
        Me.pAuth.Name = "pAuth"
        Me.pAuth.Size = New System.Drawing.Size(384, 24)
        Me.pAuth.TabIndex = 140
        '
        'rbAuth
        '
        Me.rbAuth.Enabled = False
        Me.rbAuth.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbAuth.ForeColor = System.Drawing.Color.Green
        Me.rbAuth.Location = New System.Drawing.Point(16, 4)
        Me.rbAuth.Name = "rbAuth"
        Me.rbAuth.Size = New System.Drawing.Size(96, 16)
        Me.rbAuth.TabIndex = 129
        Me.rbAuth.Text = "Authorised"
        '
        'rbPartAuth
        '
        Me.rbPartAuth.Enabled = False
        Me.rbPartAuth.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPartAuth.ForeColor = System.Drawing.Color.Blue
        Me.rbPartAuth.Location = New System.Drawing.Point(120, 4)
        Me.rbPartAuth.Name = "rbPartAuth"
        Me.rbPartAuth.Size = New System.Drawing.Size(128, 16)
        Me.rbPartAuth.TabIndex = 131
        Me.rbPartAuth.Text = "Part Authorised"
        '
        'rbNotAuth
        '
        Me.rbNotAuth.Enabled = False
        Me.rbNotAuth.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNotAuth.ForeColor = System.Drawing.Color.Firebrick
        Me.rbNotAuth.Location = New System.Drawing.Point(256, 4)
        Me.rbNotAuth.Name = "rbNotAuth"
        Me.rbNotAuth.Size = New System.Drawing.Size(128, 16)
        Me.rbNotAuth.TabIndex = 130
        Me.rbNotAuth.Text = "Not Authorised"
        '
        'btnViewMode
        '
        Me.btnViewMode.BackColor = System.Drawing.Color.White
        Me.btnViewMode.Enabled = False
        Me.btnViewMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewMode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewMode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnViewMode.ImageIndex = 4
        Me.btnViewMode.ImageList = Me.ilistSmall
        Me.btnViewMode.Location = New System.Drawing.Point(320, 144)
        Me.btnViewMode.Name = "btnViewMode"
        Me.btnViewMode.Size = New System.Drawing.Size(152, 24)
        Me.btnViewMode.TabIndex = 139
        Me.btnViewMode.TabStop = False
        Me.btnViewMode.Text = "Switch to View Mode"
        Me.btnViewMode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnViewMode.UseVisualStyleBackColor = False
        '
        'ilistSmall
        '
        Me.ilistSmall.ImageStream = CType(resources.GetObject("ilistSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilistSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilistSmall.Images.SetKeyName(0, "")
        Me.ilistSmall.Images.SetKeyName(1, "")
        Me.ilistSmall.Images.SetKeyName(2, "")
        Me.ilistSmall.Images.SetKeyName(3, "")
        Me.ilistSmall.Images.SetKeyName(4, "")
        Me.ilistSmall.Images.SetKeyName(5, "")
        '
        'btnEditMode
        '
        Me.btnEditMode.BackColor = System.Drawing.Color.White
        Me.btnEditMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditMode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditMode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEditMode.ImageIndex = 3
        Me.btnEditMode.ImageList = Me.ilistSmall
        Me.btnEditMode.Location = New System.Drawing.Point(160, 144)
        Me.btnEditMode.Name = "btnEditMode"
        Me.btnEditMode.Size = New System.Drawing.Size(152, 24)
        Me.btnEditMode.TabIndex = 138
        Me.btnEditMode.TabStop = False
        Me.btnEditMode.Text = "Switch to Edit Mode"
        Me.btnEditMode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEditMode.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(264, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 8)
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
        Me.lblAuthTime.Location = New System.Drawing.Point(304, 112)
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
        Me.lblAuthDate.Location = New System.Drawing.Point(392, 112)
        Me.lblAuthDate.Name = "lblAuthDate"
        Me.lblAuthDate.Size = New System.Drawing.Size(80, 24)
        Me.lblAuthDate.TabIndex = 135
        Me.lblAuthDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(352, 120)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 8)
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
        Me.lblAuthBy.Location = New System.Drawing.Point(88, 112)
        Me.lblAuthBy.Name = "lblAuthBy"
        Me.lblAuthBy.Size = New System.Drawing.Size(176, 24)
        Me.lblAuthBy.TabIndex = 133
        Me.lblAuthBy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(0, 118)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(88, 16)
        Me.Label17.TabIndex = 132
        Me.Label17.Text = "Authorised By"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(264, 56)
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
        Me.lblTime.Location = New System.Drawing.Point(304, 48)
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
        Me.lblVAT.Location = New System.Drawing.Point(640, 80)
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
        Me.lblDate.Location = New System.Drawing.Point(392, 48)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(80, 24)
        Me.lblDate.TabIndex = 121
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(352, 56)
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
        Me.lblOrderNo.Location = New System.Drawing.Point(640, 16)
        Me.lblOrderNo.Name = "lblOrderNo"
        Me.lblOrderNo.Size = New System.Drawing.Size(80, 24)
        Me.lblOrderNo.TabIndex = 119
        Me.lblOrderNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(592, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 16)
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
        Me.lblTotal.Location = New System.Drawing.Point(640, 112)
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
        Me.lblTotalExVAT.Location = New System.Drawing.Point(640, 48)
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
        Me.Label9.Location = New System.Drawing.Point(584, 112)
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
        Me.Label11.Location = New System.Drawing.Point(584, 80)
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
        Me.Label12.Location = New System.Drawing.Point(552, 48)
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
        Me.lblOrderedBy.Location = New System.Drawing.Point(88, 48)
        Me.lblOrderedBy.Name = "lblOrderedBy"
        Me.lblOrderedBy.Size = New System.Drawing.Size(176, 24)
        Me.lblOrderedBy.TabIndex = 110
        Me.lblOrderedBy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(16, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 24)
        Me.Label7.TabIndex = 109
        Me.Label7.Text = "Authorised Status"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(8, 48)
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
        Me.Label5.Location = New System.Drawing.Point(296, 16)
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
        Me.Label14.Location = New System.Drawing.Point(8, 16)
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
        Me.lblCustName.Location = New System.Drawing.Point(360, 16)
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
        Me.lblSuppName.Location = New System.Drawing.Point(64, 16)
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
        Me.lblPOMainHeading.Size = New System.Drawing.Size(730, 16)
        Me.lblPOMainHeading.TabIndex = 103
        Me.lblPOMainHeading.Text = "P.O. Main Details"
        Me.lblPOMainHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pLimits
        '
        Me.pLimits.Controls.Add(Me.Label20)
        Me.pLimits.Controls.Add(Me.lblBuyersAvailSpend)
        Me.pLimits.Controls.Add(Me.lblBuyerBalPeriod)
        Me.pLimits.Controls.Add(Me.Label43)
        Me.pLimits.Controls.Add(Me.lblBuyerBal)
        Me.pLimits.Controls.Add(Me.Label41)
        Me.pLimits.Controls.Add(Me.Label39)
        Me.pLimits.Controls.Add(Me.lblBuyerAnnAllow)
        Me.pLimits.Controls.Add(Me.lblBuyerLimit)
        Me.pLimits.Controls.Add(Me.Label35)
        Me.pLimits.Controls.Add(Me.lblAvailPeriodSpend)
        Me.pLimits.Controls.Add(Me.lblAvailSpend)
        Me.pLimits.Controls.Add(Me.lblPeriodSpend)
        Me.pLimits.Controls.Add(Me.lblCurrentBal)
        Me.pLimits.Controls.Add(Me.lblAnnualAllowance)
        Me.pLimits.Controls.Add(Me.Label24)
        Me.pLimits.Controls.Add(Me.Label23)
        Me.pLimits.Controls.Add(Me.Label22)
        Me.pLimits.Controls.Add(Me.Label21)
        Me.pLimits.Controls.Add(Me.Label16)
        Me.pLimits.Controls.Add(Me.lblCreditDetails)
        Me.pLimits.Controls.Add(Me.Label4)
        Me.pLimits.Controls.Add(Me.lblCreditLimit)
        Me.pLimits.Controls.Add(Me.Label40)
        Me.pLimits.Controls.Add(Me.lblBuyersPAllow)
        Me.pLimits.Dock = System.Windows.Forms.DockStyle.Top
        Me.pLimits.Location = New System.Drawing.Point(196, 0)
        Me.pLimits.Name = "pLimits"
        Me.pLimits.Size = New System.Drawing.Size(730, 120)
        Me.pLimits.TabIndex = 3
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(536, 56)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(104, 24)
        Me.Label20.TabIndex = 170
        Me.Label20.Text = "Buyers Available To Spend £"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBuyersAvailSpend
        '
        Me.lblBuyersAvailSpend.BackColor = System.Drawing.Color.MistyRose
        Me.lblBuyersAvailSpend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBuyersAvailSpend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyersAvailSpend.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblBuyersAvailSpend.Location = New System.Drawing.Point(640, 62)
        Me.lblBuyersAvailSpend.Name = "lblBuyersAvailSpend"
        Me.lblBuyersAvailSpend.Size = New System.Drawing.Size(80, 20)
        Me.lblBuyersAvailSpend.TabIndex = 169
        Me.lblBuyersAvailSpend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBuyerBalPeriod
        '
        Me.lblBuyerBalPeriod.BackColor = System.Drawing.Color.MistyRose
        Me.lblBuyerBalPeriod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBuyerBalPeriod.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyerBalPeriod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblBuyerBalPeriod.Location = New System.Drawing.Point(640, 26)
        Me.lblBuyerBalPeriod.Name = "lblBuyerBalPeriod"
        Me.lblBuyerBalPeriod.Size = New System.Drawing.Size(80, 20)
        Me.lblBuyerBalPeriod.TabIndex = 168
        Me.lblBuyerBalPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Navy
        Me.Label43.Location = New System.Drawing.Point(544, 20)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(96, 24)
        Me.Label43.TabIndex = 167
        Me.Label43.Text = "Buyers Balance For Period £"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBuyerBal
        '
        Me.lblBuyerBal.BackColor = System.Drawing.Color.MistyRose
        Me.lblBuyerBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBuyerBal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyerBal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblBuyerBal.Location = New System.Drawing.Point(456, 94)
        Me.lblBuyerBal.Name = "lblBuyerBal"
        Me.lblBuyerBal.Size = New System.Drawing.Size(80, 20)
        Me.lblBuyerBal.TabIndex = 166
        Me.lblBuyerBal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Navy
        Me.Label41.Location = New System.Drawing.Point(384, 88)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(72, 24)
        Me.Label41.TabIndex = 165
        Me.Label41.Text = "Buyers Balance £"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Navy
        Me.Label39.Location = New System.Drawing.Point(368, 54)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(88, 24)
        Me.Label39.TabIndex = 163
        Me.Label39.Text = "Buyers Annual Allowance £"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBuyerAnnAllow
        '
        Me.lblBuyerAnnAllow.BackColor = System.Drawing.Color.MistyRose
        Me.lblBuyerAnnAllow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBuyerAnnAllow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyerAnnAllow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblBuyerAnnAllow.Location = New System.Drawing.Point(456, 60)
        Me.lblBuyerAnnAllow.Name = "lblBuyerAnnAllow"
        Me.lblBuyerAnnAllow.Size = New System.Drawing.Size(80, 20)
        Me.lblBuyerAnnAllow.TabIndex = 161
        Me.lblBuyerAnnAllow.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBuyerLimit
        '
        Me.lblBuyerLimit.BackColor = System.Drawing.Color.MistyRose
        Me.lblBuyerLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBuyerLimit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyerLimit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblBuyerLimit.Location = New System.Drawing.Point(456, 24)
        Me.lblBuyerLimit.Name = "lblBuyerLimit"
        Me.lblBuyerLimit.Size = New System.Drawing.Size(80, 20)
        Me.lblBuyerLimit.TabIndex = 160
        Me.lblBuyerLimit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Navy
        Me.Label35.Location = New System.Drawing.Point(368, 26)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(88, 16)
        Me.Label35.TabIndex = 159
        Me.Label35.Text = "Buyers Limit £"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAvailPeriodSpend
        '
        Me.lblAvailPeriodSpend.BackColor = System.Drawing.Color.MistyRose
        Me.lblAvailPeriodSpend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAvailPeriodSpend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvailPeriodSpend.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAvailPeriodSpend.Location = New System.Drawing.Point(280, 94)
        Me.lblAvailPeriodSpend.Name = "lblAvailPeriodSpend"
        Me.lblAvailPeriodSpend.Size = New System.Drawing.Size(80, 20)
        Me.lblAvailPeriodSpend.TabIndex = 154
        Me.lblAvailPeriodSpend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAvailSpend
        '
        Me.lblAvailSpend.BackColor = System.Drawing.Color.MistyRose
        Me.lblAvailSpend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAvailSpend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvailSpend.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAvailSpend.Location = New System.Drawing.Point(280, 60)
        Me.lblAvailSpend.Name = "lblAvailSpend"
        Me.lblAvailSpend.Size = New System.Drawing.Size(80, 20)
        Me.lblAvailSpend.TabIndex = 153
        Me.lblAvailSpend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPeriodSpend
        '
        Me.lblPeriodSpend.BackColor = System.Drawing.Color.MistyRose
        Me.lblPeriodSpend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPeriodSpend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriodSpend.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPeriodSpend.Location = New System.Drawing.Point(280, 26)
        Me.lblPeriodSpend.Name = "lblPeriodSpend"
        Me.lblPeriodSpend.Size = New System.Drawing.Size(80, 20)
        Me.lblPeriodSpend.TabIndex = 152
        Me.lblPeriodSpend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCurrentBal
        '
        Me.lblCurrentBal.BackColor = System.Drawing.Color.MistyRose
        Me.lblCurrentBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrentBal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentBal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblCurrentBal.Location = New System.Drawing.Point(80, 94)
        Me.lblCurrentBal.Name = "lblCurrentBal"
        Me.lblCurrentBal.Size = New System.Drawing.Size(80, 20)
        Me.lblCurrentBal.TabIndex = 151
        Me.lblCurrentBal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAnnualAllowance
        '
        Me.lblAnnualAllowance.BackColor = System.Drawing.Color.MistyRose
        Me.lblAnnualAllowance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAnnualAllowance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnnualAllowance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAnnualAllowance.Location = New System.Drawing.Point(80, 56)
        Me.lblAnnualAllowance.Name = "lblAnnualAllowance"
        Me.lblAnnualAllowance.Size = New System.Drawing.Size(80, 20)
        Me.lblAnnualAllowance.TabIndex = 150
        Me.lblAnnualAllowance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(168, 80)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(112, 40)
        Me.Label24.TabIndex = 149
        Me.Label24.Text = "Available To Spend This Period £"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(208, 54)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(72, 24)
        Me.Label23.TabIndex = 148
        Me.Label23.Text = "Available To Spend £"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(192, 18)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(88, 24)
        Me.Label22.TabIndex = 147
        Me.Label22.Text = "Current Spend This Period £"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(16, 88)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(64, 24)
        Me.Label21.TabIndex = 146
        Me.Label21.Text = "Current Balance £"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(0, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 24)
        Me.Label16.TabIndex = 145
        Me.Label16.Text = "Annual Allowance £"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCreditDetails
        '
        Me.lblCreditDetails.BackColor = System.Drawing.Color.White
        Me.lblCreditDetails.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblCreditDetails.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditDetails.ForeColor = System.Drawing.Color.Black
        Me.lblCreditDetails.Location = New System.Drawing.Point(0, 0)
        Me.lblCreditDetails.Name = "lblCreditDetails"
        Me.lblCreditDetails.Size = New System.Drawing.Size(730, 16)
        Me.lblCreditDetails.TabIndex = 101
        Me.lblCreditDetails.Text = "Credit Details"
        Me.lblCreditDetails.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(-8, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 16)
        Me.Label4.TabIndex = 143
        Me.Label4.Text = "Credit Limit £"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCreditLimit
        '
        Me.lblCreditLimit.BackColor = System.Drawing.Color.MistyRose
        Me.lblCreditLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCreditLimit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditLimit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblCreditLimit.Location = New System.Drawing.Point(80, 16)
        Me.lblCreditLimit.Name = "lblCreditLimit"
        Me.lblCreditLimit.Size = New System.Drawing.Size(80, 20)
        Me.lblCreditLimit.TabIndex = 144
        Me.lblCreditLimit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Navy
        Me.Label40.Location = New System.Drawing.Point(552, 88)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(88, 24)
        Me.Label40.TabIndex = 164
        Me.Label40.Text = "Buyers Period Allowance £"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBuyersPAllow
        '
        Me.lblBuyersPAllow.BackColor = System.Drawing.Color.MistyRose
        Me.lblBuyersPAllow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBuyersPAllow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyersPAllow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblBuyersPAllow.Location = New System.Drawing.Point(640, 94)
        Me.lblBuyersPAllow.Name = "lblBuyersPAllow"
        Me.lblBuyersPAllow.Size = New System.Drawing.Size(80, 20)
        Me.lblBuyersPAllow.TabIndex = 162
        Me.lblBuyersPAllow.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter1.Enabled = False
        Me.Splitter1.Location = New System.Drawing.Point(192, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(4, 562)
        Me.Splitter1.TabIndex = 4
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
        Me.pPOList.Size = New System.Drawing.Size(192, 562)
        Me.pPOList.TabIndex = 0
        '
        'lviewPOList
        '
        Me.lviewPOList.BackColor = System.Drawing.Color.MistyRose
        Me.lviewPOList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewPOList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lviewPOList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewPOList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewPOList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewPOList.FullRowSelect = True
        Me.lviewPOList.GridLines = True
        Me.lviewPOList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewPOList.HideSelection = False
        Me.lviewPOList.Location = New System.Drawing.Point(0, 128)
        Me.lviewPOList.MultiSelect = False
        Me.lviewPOList.Name = "lviewPOList"
        Me.lviewPOList.Size = New System.Drawing.Size(192, 434)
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
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Authorised Status"
        Me.ColumnHeader2.Width = 105
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Ordered"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 55
        '
        'lblListHead
        '
        Me.lblListHead.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lblListHead.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblListHead.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListHead.ForeColor = System.Drawing.Color.Navy
        Me.lblListHead.Location = New System.Drawing.Point(0, 112)
        Me.lblListHead.Name = "lblListHead"
        Me.lblListHead.Size = New System.Drawing.Size(192, 16)
        Me.lblListHead.TabIndex = 141
        Me.lblListHead.Text = "0 P.O.'s"
        Me.lblListHead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pPOSearch
        '
        Me.pPOSearch.Controls.Add(Me.Label26)
        Me.pPOSearch.Controls.Add(Me.btnRefresh)
        Me.pPOSearch.Controls.Add(Me.Label25)
        Me.pPOSearch.Controls.Add(Me.txtFindPO)
        Me.pPOSearch.Controls.Add(Me.dtpTo)
        Me.pPOSearch.Controls.Add(Me.dtpFrom)
        Me.pPOSearch.Controls.Add(Me.Label27)
        Me.pPOSearch.Controls.Add(Me.Label2)
        Me.pPOSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.pPOSearch.Location = New System.Drawing.Point(0, 0)
        Me.pPOSearch.Name = "pPOSearch"
        Me.pPOSearch.Size = New System.Drawing.Size(192, 112)
        Me.pPOSearch.TabIndex = 0
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(0, 40)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(88, 24)
        Me.Label26.TabIndex = 331
        Me.Label26.Text = "Created Date To"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.White
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.ImageIndex = 5
        Me.btnRefresh.ImageList = Me.ilistSmall
        Me.btnRefresh.Location = New System.Drawing.Point(0, 88)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(192, 24)
        Me.btnRefresh.TabIndex = 330
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh List"
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(0, 66)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(88, 16)
        Me.Label25.TabIndex = 329
        Me.Label25.Text = "Find P.O. No"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFindPO
        '
        Me.txtFindPO.BackColor = System.Drawing.Color.Honeydew
        Me.txtFindPO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindPO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFindPO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindPO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindPO.Location = New System.Drawing.Point(88, 64)
        Me.txtFindPO.MaxLength = 12
        Me.txtFindPO.Name = "txtFindPO"
        Me.txtFindPO.Size = New System.Drawing.Size(96, 21)
        Me.txtFindPO.TabIndex = 328
        '
        'dtpTo
        '
        Me.dtpTo.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.CustomFormat = ""
        Me.dtpTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTo.Location = New System.Drawing.Point(88, 40)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(96, 21)
        Me.dtpTo.TabIndex = 326
        Me.dtpTo.TabStop = False
        '
        'dtpFrom
        '
        Me.dtpFrom.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.CustomFormat = ""
        Me.dtpFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFrom.Location = New System.Drawing.Point(88, 16)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(96, 21)
        Me.dtpFrom.TabIndex = 324
        Me.dtpFrom.TabStop = False
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(0, 16)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 24)
        Me.Label27.TabIndex = 325
        Me.Label27.Text = "Created Date From"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(192, 16)
        Me.Label2.TabIndex = 101
        Me.Label2.Text = "P.O. List"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tTimeOut
        '
        Me.tTimeOut.Interval = 1000
        '
        'frmPOAuth
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(928, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPOAuth"
        Me.Text = "frmBlank"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pPOItems.ResumeLayout(False)
        Me.pPOMain.ResumeLayout(False)
        Me.pPOMain.PerformLayout()
        Me.pAuth.ResumeLayout(False)
        Me.pLimits.ResumeLayout(False)
        Me.pPOList.ResumeLayout(False)
        Me.pPOSearch.ResumeLayout(False)
        Me.pPOSearch.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
