Partial Public Class frmSuppliers
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSuppliers))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pCustomers = New System.Windows.Forms.Panel
        Me.chkInternal = New System.Windows.Forms.CheckBox
        Me.txtCreditLimit = New System.Windows.Forms.TextBox
        Me.txtTurnOverPeriod = New System.Windows.Forms.TextBox
        Me.chkBellToBell = New System.Windows.Forms.CheckBox
        Me.txtContact2Job = New System.Windows.Forms.TextBox
        Me.lblSYSID = New System.Windows.Forms.Label
        Me.chkVatable = New System.Windows.Forms.CheckBox
        Me.lblSUPPCODE = New System.Windows.Forms.Label
        Me.cboxCurrency = New System.Windows.Forms.ComboBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.chkPOCover = New System.Windows.Forms.CheckBox
        Me.txtMinOrdVal = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.btnFindPCode = New System.Windows.Forms.Button
        Me.Label31 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblUpdateBy = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblAddedBy = New System.Windows.Forms.Label
        Me.lblDate1 = New System.Windows.Forms.Label
        Me.lblDate2 = New System.Windows.Forms.Label
        Me.lblTime1 = New System.Windows.Forms.Label
        Me.lblTime2 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboxCountryCode = New System.Windows.Forms.ComboBox
        Me.pBtns = New System.Windows.Forms.Panel
        Me.lblSuppCount = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.ilSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnPrevious = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.txtTurnOverYTD = New System.Windows.Forms.TextBox
        Me.txtTurnOver = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.cboxTitle2 = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtContact2S = New System.Windows.Forms.TextBox
        Me.txtContact2F = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtContact1Job = New System.Windows.Forms.TextBox
        Me.cboxTitle1 = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtContact1S = New System.Windows.Forms.TextBox
        Me.txtContact1F = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtMobile = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtWeb = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtFaxno = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtAccNo = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtTelno = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtPostCode = New System.Windows.Forms.TextBox
        Me.txtAdd5 = New System.Windows.Forms.TextBox
        Me.txtAdd4 = New System.Windows.Forms.TextBox
        Me.txtAdd3 = New System.Windows.Forms.TextBox
        Me.txtAdd2 = New System.Windows.Forms.TextBox
        Me.txtAdd1 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtSuppCode = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSuppName = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.pRight = New System.Windows.Forms.Panel
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.pCustView = New System.Windows.Forms.Panel
        Me.lviewSuppNames = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.lblRecCount = New System.Windows.Forms.Label
        Me.pOpts = New System.Windows.Forms.Panel
        Me.cboxFuzzy = New System.Windows.Forms.CheckBox
        Me.txtFind = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboxFindBy = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnFind = New System.Windows.Forms.Button
        Me.tForward = New System.Windows.Forms.Timer(Me.components)
        Me.tBackWard = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pCustomers.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pBtns.SuspendLayout()
        Me.pRight.SuspendLayout()
        Me.pCustView.SuspendLayout()
        Me.pOpts.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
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
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(966, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Suppliers"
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
        Me.pMain.Controls.Add(Me.Splitter1)
        Me.pMain.Controls.Add(Me.pCustomers)
        Me.pMain.Controls.Add(Me.pRight)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(3, 3)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(954, 580)
        Me.pMain.TabIndex = 30
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter1.Location = New System.Drawing.Point(725, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(4, 578)
        Me.Splitter1.TabIndex = 5
        Me.Splitter1.TabStop = False
        '
        'pCustomers
        '
        Me.pCustomers.Controls.Add(Me.chkInternal)
        Me.pCustomers.Controls.Add(Me.txtCreditLimit)
        Me.pCustomers.Controls.Add(Me.txtTurnOverPeriod)
        Me.pCustomers.Controls.Add(Me.chkBellToBell)
        Me.pCustomers.Controls.Add(Me.txtContact2Job)
        Me.pCustomers.Controls.Add(Me.lblSYSID)
        Me.pCustomers.Controls.Add(Me.chkVatable)
        Me.pCustomers.Controls.Add(Me.lblSUPPCODE)
        Me.pCustomers.Controls.Add(Me.cboxCurrency)
        Me.pCustomers.Controls.Add(Me.Label35)
        Me.pCustomers.Controls.Add(Me.Label34)
        Me.pCustomers.Controls.Add(Me.Label33)
        Me.pCustomers.Controls.Add(Me.chkPOCover)
        Me.pCustomers.Controls.Add(Me.txtMinOrdVal)
        Me.pCustomers.Controls.Add(Me.Label32)
        Me.pCustomers.Controls.Add(Me.btnFindPCode)
        Me.pCustomers.Controls.Add(Me.Label31)
        Me.pCustomers.Controls.Add(Me.Panel1)
        Me.pCustomers.Controls.Add(Me.Label30)
        Me.pCustomers.Controls.Add(Me.Label29)
        Me.pCustomers.Controls.Add(Me.Label5)
        Me.pCustomers.Controls.Add(Me.Label4)
        Me.pCustomers.Controls.Add(Me.cboxCountryCode)
        Me.pCustomers.Controls.Add(Me.pBtns)
        Me.pCustomers.Controls.Add(Me.txtTurnOverYTD)
        Me.pCustomers.Controls.Add(Me.txtTurnOver)
        Me.pCustomers.Controls.Add(Me.Label28)
        Me.pCustomers.Controls.Add(Me.Label27)
        Me.pCustomers.Controls.Add(Me.Label20)
        Me.pCustomers.Controls.Add(Me.Label22)
        Me.pCustomers.Controls.Add(Me.cboxTitle2)
        Me.pCustomers.Controls.Add(Me.Label23)
        Me.pCustomers.Controls.Add(Me.txtContact2S)
        Me.pCustomers.Controls.Add(Me.txtContact2F)
        Me.pCustomers.Controls.Add(Me.Label24)
        Me.pCustomers.Controls.Add(Me.Label19)
        Me.pCustomers.Controls.Add(Me.Label10)
        Me.pCustomers.Controls.Add(Me.txtContact1Job)
        Me.pCustomers.Controls.Add(Me.cboxTitle1)
        Me.pCustomers.Controls.Add(Me.Label26)
        Me.pCustomers.Controls.Add(Me.txtContact1S)
        Me.pCustomers.Controls.Add(Me.txtContact1F)
        Me.pCustomers.Controls.Add(Me.Label25)
        Me.pCustomers.Controls.Add(Me.txtMobile)
        Me.pCustomers.Controls.Add(Me.Label21)
        Me.pCustomers.Controls.Add(Me.txtWeb)
        Me.pCustomers.Controls.Add(Me.Label15)
        Me.pCustomers.Controls.Add(Me.txtEmail)
        Me.pCustomers.Controls.Add(Me.Label14)
        Me.pCustomers.Controls.Add(Me.txtFaxno)
        Me.pCustomers.Controls.Add(Me.Label13)
        Me.pCustomers.Controls.Add(Me.Label9)
        Me.pCustomers.Controls.Add(Me.txtAccNo)
        Me.pCustomers.Controls.Add(Me.Label3)
        Me.pCustomers.Controls.Add(Me.txtTelno)
        Me.pCustomers.Controls.Add(Me.Label12)
        Me.pCustomers.Controls.Add(Me.txtPostCode)
        Me.pCustomers.Controls.Add(Me.txtAdd5)
        Me.pCustomers.Controls.Add(Me.txtAdd4)
        Me.pCustomers.Controls.Add(Me.txtAdd3)
        Me.pCustomers.Controls.Add(Me.txtAdd2)
        Me.pCustomers.Controls.Add(Me.txtAdd1)
        Me.pCustomers.Controls.Add(Me.Label16)
        Me.pCustomers.Controls.Add(Me.Label11)
        Me.pCustomers.Controls.Add(Me.txtSuppCode)
        Me.pCustomers.Controls.Add(Me.Label2)
        Me.pCustomers.Controls.Add(Me.txtSuppName)
        Me.pCustomers.Controls.Add(Me.Label6)
        Me.pCustomers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pCustomers.Location = New System.Drawing.Point(0, 0)
        Me.pCustomers.Name = "pCustomers"
        Me.pCustomers.Size = New System.Drawing.Size(729, 578)
        Me.pCustomers.TabIndex = 0
        '
        'chkInternal
        '
        Me.chkInternal.BackColor = System.Drawing.Color.Transparent
        Me.chkInternal.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkInternal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkInternal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInternal.ForeColor = System.Drawing.Color.RoyalBlue
        Me.chkInternal.Location = New System.Drawing.Point(452, 402)
        Me.chkInternal.Name = "chkInternal"
        Me.chkInternal.Size = New System.Drawing.Size(165, 21)
        Me.chkInternal.TabIndex = 28
        Me.chkInternal.Tag = "0"
        Me.chkInternal.Text = "Internal Supplier"
        Me.chkInternal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkInternal.UseVisualStyleBackColor = False
        '
        'txtCreditLimit
        '
        Me.txtCreditLimit.BackColor = System.Drawing.Color.Honeydew
        Me.txtCreditLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCreditLimit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCreditLimit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCreditLimit.Location = New System.Drawing.Point(527, 254)
        Me.txtCreditLimit.Name = "txtCreditLimit"
        Me.txtCreditLimit.Size = New System.Drawing.Size(90, 21)
        Me.txtCreditLimit.TabIndex = 23
        Me.txtCreditLimit.Tag = "0"
        '
        'txtTurnOverPeriod
        '
        Me.txtTurnOverPeriod.BackColor = System.Drawing.Color.MistyRose
        Me.txtTurnOverPeriod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTurnOverPeriod.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTurnOverPeriod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTurnOverPeriod.Location = New System.Drawing.Point(353, 312)
        Me.txtTurnOverPeriod.MaxLength = 20
        Me.txtTurnOverPeriod.Name = "txtTurnOverPeriod"
        Me.txtTurnOverPeriod.ReadOnly = True
        Me.txtTurnOverPeriod.Size = New System.Drawing.Size(90, 21)
        Me.txtTurnOverPeriod.TabIndex = 285
        Me.txtTurnOverPeriod.TabStop = False
        Me.txtTurnOverPeriod.Tag = "0"
        '
        'chkBellToBell
        '
        Me.chkBellToBell.BackColor = System.Drawing.Color.Transparent
        Me.chkBellToBell.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBellToBell.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkBellToBell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBellToBell.ForeColor = System.Drawing.Color.RoyalBlue
        Me.chkBellToBell.Location = New System.Drawing.Point(452, 364)
        Me.chkBellToBell.Name = "chkBellToBell"
        Me.chkBellToBell.Size = New System.Drawing.Size(165, 32)
        Me.chkBellToBell.TabIndex = 27
        Me.chkBellToBell.Tag = "0"
        Me.chkBellToBell.Text = "Bellerophon to Bellerophon Supplier"
        Me.chkBellToBell.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBellToBell.UseVisualStyleBackColor = False
        '
        'txtContact2Job
        '
        Me.txtContact2Job.BackColor = System.Drawing.Color.Honeydew
        Me.txtContact2Job.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContact2Job.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContact2Job.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtContact2Job.Location = New System.Drawing.Point(104, 264)
        Me.txtContact2Job.MaxLength = 20
        Me.txtContact2Job.Name = "txtContact2Job"
        Me.txtContact2Job.Size = New System.Drawing.Size(128, 21)
        Me.txtContact2Job.TabIndex = 10
        Me.txtContact2Job.Tag = "0"
        '
        'lblSYSID
        '
        Me.lblSYSID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSYSID.ForeColor = System.Drawing.Color.Firebrick
        Me.lblSYSID.Location = New System.Drawing.Point(207, 76)
        Me.lblSYSID.Name = "lblSYSID"
        Me.lblSYSID.Size = New System.Drawing.Size(104, 16)
        Me.lblSYSID.TabIndex = 132
        Me.lblSYSID.Text = "SYSID"
        Me.lblSYSID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSYSID.Visible = False
        '
        'chkVatable
        '
        Me.chkVatable.BackColor = System.Drawing.Color.Transparent
        Me.chkVatable.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVatable.Checked = True
        Me.chkVatable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVatable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkVatable.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVatable.ForeColor = System.Drawing.Color.RoyalBlue
        Me.chkVatable.Location = New System.Drawing.Point(486, 342)
        Me.chkVatable.Name = "chkVatable"
        Me.chkVatable.Size = New System.Drawing.Size(131, 19)
        Me.chkVatable.TabIndex = 26
        Me.chkVatable.Tag = "0"
        Me.chkVatable.Text = "Vatable Supplier"
        Me.chkVatable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVatable.UseVisualStyleBackColor = False
        '
        'lblSUPPCODE
        '
        Me.lblSUPPCODE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSUPPCODE.ForeColor = System.Drawing.Color.Firebrick
        Me.lblSUPPCODE.Location = New System.Drawing.Point(207, 92)
        Me.lblSUPPCODE.Name = "lblSUPPCODE"
        Me.lblSUPPCODE.Size = New System.Drawing.Size(104, 16)
        Me.lblSUPPCODE.TabIndex = 133
        Me.lblSUPPCODE.Text = "SUPPCODE"
        Me.lblSUPPCODE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSUPPCODE.Visible = False
        '
        'cboxCurrency
        '
        Me.cboxCurrency.BackColor = System.Drawing.Color.Honeydew
        Me.cboxCurrency.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxCurrency.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxCurrency.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxCurrency.ItemHeight = 13
        Me.cboxCurrency.Items.AddRange(New Object() {"Mr.", "Mrs.", "Miss."})
        Me.cboxCurrency.Location = New System.Drawing.Point(353, 176)
        Me.cboxCurrency.MaxLength = 25
        Me.cboxCurrency.Name = "cboxCurrency"
        Me.cboxCurrency.Size = New System.Drawing.Size(80, 21)
        Me.cboxCurrency.TabIndex = 287
        Me.cboxCurrency.Tag = "1"
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Navy
        Me.Label35.Location = New System.Drawing.Point(249, 176)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(104, 24)
        Me.Label35.TabIndex = 288
        Me.Label35.Text = "Currency Code"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label34.Location = New System.Drawing.Point(276, 306)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(80, 29)
        Me.Label34.TabIndex = 286
        Me.Label34.Text = "Turn Over " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This Period"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label33.Location = New System.Drawing.Point(449, 254)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(80, 21)
        Me.Label33.TabIndex = 284
        Me.Label33.Text = "Credit Limit"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkPOCover
        '
        Me.chkPOCover.BackColor = System.Drawing.Color.Transparent
        Me.chkPOCover.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPOCover.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkPOCover.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPOCover.ForeColor = System.Drawing.Color.RoyalBlue
        Me.chkPOCover.Location = New System.Drawing.Point(468, 304)
        Me.chkPOCover.Name = "chkPOCover"
        Me.chkPOCover.Size = New System.Drawing.Size(149, 32)
        Me.chkPOCover.TabIndex = 25
        Me.chkPOCover.Tag = "0"
        Me.chkPOCover.Text = "Require Continuous Master PO Cover Note"
        Me.chkPOCover.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPOCover.UseVisualStyleBackColor = False
        '
        'txtMinOrdVal
        '
        Me.txtMinOrdVal.BackColor = System.Drawing.Color.Honeydew
        Me.txtMinOrdVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMinOrdVal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinOrdVal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtMinOrdVal.Location = New System.Drawing.Point(527, 281)
        Me.txtMinOrdVal.MaxLength = 20
        Me.txtMinOrdVal.Name = "txtMinOrdVal"
        Me.txtMinOrdVal.Size = New System.Drawing.Size(90, 21)
        Me.txtMinOrdVal.TabIndex = 24
        Me.txtMinOrdVal.Tag = "1"
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(457, 273)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(72, 32)
        Me.Label32.TabIndex = 281
        Me.Label32.Text = "Min Order Value"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnFindPCode
        '
        Me.btnFindPCode.BackColor = System.Drawing.Color.White
        Me.btnFindPCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindPCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindPCode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFindPCode.Location = New System.Drawing.Point(432, 128)
        Me.btnFindPCode.Name = "btnFindPCode"
        Me.btnFindPCode.Size = New System.Drawing.Size(25, 21)
        Me.btnFindPCode.TabIndex = 279
        Me.btnFindPCode.TabStop = False
        Me.btnFindPCode.Text = "..."
        Me.btnFindPCode.UseVisualStyleBackColor = False
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Firebrick
        Me.Label31.Location = New System.Drawing.Point(2, 505)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(584, 72)
        Me.Label31.TabIndex = 229
        Me.Label31.Text = resources.GetString("Label31.Text")
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label31.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblUpdateBy)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.lblAddedBy)
        Me.Panel1.Controls.Add(Me.lblDate1)
        Me.Panel1.Controls.Add(Me.lblDate2)
        Me.Panel1.Controls.Add(Me.lblTime1)
        Me.Panel1.Controls.Add(Me.lblTime2)
        Me.Panel1.Location = New System.Drawing.Point(0, 378)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(433, 48)
        Me.Panel1.TabIndex = 228
        '
        'lblUpdateBy
        '
        Me.lblUpdateBy.BackColor = System.Drawing.Color.MistyRose
        Me.lblUpdateBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUpdateBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdateBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblUpdateBy.Location = New System.Drawing.Point(104, 24)
        Me.lblUpdateBy.Name = "lblUpdateBy"
        Me.lblUpdateBy.Size = New System.Drawing.Size(168, 21)
        Me.lblUpdateBy.TabIndex = 166
        Me.lblUpdateBy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(40, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(64, 24)
        Me.Label17.TabIndex = 163
        Me.Label17.Text = "Added By"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(8, 24)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(96, 24)
        Me.Label18.TabIndex = 164
        Me.Label18.Text = "Last Update By"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAddedBy
        '
        Me.lblAddedBy.BackColor = System.Drawing.Color.MistyRose
        Me.lblAddedBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAddedBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddedBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAddedBy.Location = New System.Drawing.Point(104, 0)
        Me.lblAddedBy.Name = "lblAddedBy"
        Me.lblAddedBy.Size = New System.Drawing.Size(168, 21)
        Me.lblAddedBy.TabIndex = 165
        Me.lblAddedBy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDate1
        '
        Me.lblDate1.BackColor = System.Drawing.Color.MistyRose
        Me.lblDate1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDate1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDate1.Location = New System.Drawing.Point(280, 0)
        Me.lblDate1.Name = "lblDate1"
        Me.lblDate1.Size = New System.Drawing.Size(88, 21)
        Me.lblDate1.TabIndex = 167
        Me.lblDate1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDate2
        '
        Me.lblDate2.BackColor = System.Drawing.Color.MistyRose
        Me.lblDate2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDate2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDate2.Location = New System.Drawing.Point(280, 24)
        Me.lblDate2.Name = "lblDate2"
        Me.lblDate2.Size = New System.Drawing.Size(88, 21)
        Me.lblDate2.TabIndex = 168
        Me.lblDate2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTime1
        '
        Me.lblTime1.BackColor = System.Drawing.Color.MistyRose
        Me.lblTime1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTime1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTime1.Location = New System.Drawing.Point(376, 0)
        Me.lblTime1.Name = "lblTime1"
        Me.lblTime1.Size = New System.Drawing.Size(48, 21)
        Me.lblTime1.TabIndex = 169
        Me.lblTime1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTime2
        '
        Me.lblTime2.BackColor = System.Drawing.Color.MistyRose
        Me.lblTime2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTime2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTime2.Location = New System.Drawing.Point(376, 24)
        Me.lblTime2.Name = "lblTime2"
        Me.lblTime2.Size = New System.Drawing.Size(48, 21)
        Me.lblTime2.TabIndex = 170
        Me.lblTime2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label30.Location = New System.Drawing.Point(289, 104)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(64, 24)
        Me.Label30.TabIndex = 227
        Me.Label30.Text = "County"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(289, 80)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(64, 24)
        Me.Label29.TabIndex = 226
        Me.Label29.Text = "Town"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(289, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 24)
        Me.Label5.TabIndex = 225
        Me.Label5.Text = "Locality"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(289, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 24)
        Me.Label4.TabIndex = 224
        Me.Label4.Text = "Street"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboxCountryCode
        '
        Me.cboxCountryCode.BackColor = System.Drawing.Color.Honeydew
        Me.cboxCountryCode.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxCountryCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxCountryCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxCountryCode.ItemHeight = 13
        Me.cboxCountryCode.Items.AddRange(New Object() {"Mr.", "Mrs.", "Miss."})
        Me.cboxCountryCode.Location = New System.Drawing.Point(353, 152)
        Me.cboxCountryCode.MaxLength = 25
        Me.cboxCountryCode.Name = "cboxCountryCode"
        Me.cboxCountryCode.Size = New System.Drawing.Size(80, 21)
        Me.cboxCountryCode.TabIndex = 17
        Me.cboxCountryCode.Tag = "1"
        '
        'pBtns
        '
        Me.pBtns.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pBtns.Controls.Add(Me.lblSuppCount)
        Me.pBtns.Controls.Add(Me.btnCancel)
        Me.pBtns.Controls.Add(Me.btnUpdate)
        Me.pBtns.Controls.Add(Me.btnNext)
        Me.pBtns.Controls.Add(Me.btnSave)
        Me.pBtns.Controls.Add(Me.btnPrevious)
        Me.pBtns.Controls.Add(Me.btnNew)
        Me.pBtns.Location = New System.Drawing.Point(8, 428)
        Me.pBtns.Name = "pBtns"
        Me.pBtns.Size = New System.Drawing.Size(609, 56)
        Me.pBtns.TabIndex = 222
        '
        'lblSuppCount
        '
        Me.lblSuppCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSuppCount.ForeColor = System.Drawing.Color.Navy
        Me.lblSuppCount.Location = New System.Drawing.Point(416, 35)
        Me.lblSuppCount.Name = "lblSuppCount"
        Me.lblSuppCount.Size = New System.Drawing.Size(192, 16)
        Me.lblSuppCount.TabIndex = 230
        Me.lblSuppCount.Text = "0"
        Me.lblSuppCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.White
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.ImageIndex = 6
        Me.btnCancel.ImageList = Me.ilSmall
        Me.btnCancel.Location = New System.Drawing.Point(312, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 32)
        Me.btnCancel.TabIndex = 31
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.UseVisualStyleBackColor = False
        Me.btnCancel.Visible = False
        '
        'ilSmall
        '
        Me.ilSmall.ImageStream = CType(resources.GetObject("ilSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilSmall.Images.SetKeyName(0, "")
        Me.ilSmall.Images.SetKeyName(1, "")
        Me.ilSmall.Images.SetKeyName(2, "")
        Me.ilSmall.Images.SetKeyName(3, "")
        Me.ilSmall.Images.SetKeyName(4, "")
        Me.ilSmall.Images.SetKeyName(5, "")
        Me.ilSmall.Images.SetKeyName(6, "")
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.White
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdate.ImageIndex = 0
        Me.btnUpdate.ImageList = Me.ilSmall
        Me.btnUpdate.Location = New System.Drawing.Point(152, 3)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(136, 32)
        Me.btnUpdate.TabIndex = 30
        Me.btnUpdate.Text = "Update  Supplier"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.White
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNext.ImageIndex = 3
        Me.btnNext.ImageList = Me.ilSmall
        Me.btnNext.Location = New System.Drawing.Point(524, 3)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(80, 32)
        Me.btnNext.TabIndex = 34
        Me.btnNext.TabStop = False
        Me.btnNext.Text = "Next"
        Me.btnNext.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNext.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.White
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.ImageIndex = 0
        Me.btnSave.ImageList = Me.ilSmall
        Me.btnSave.Location = New System.Drawing.Point(152, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(144, 32)
        Me.btnSave.TabIndex = 32
        Me.btnSave.Text = "Save New  Supplier"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = False
        Me.btnSave.Visible = False
        '
        'btnPrevious
        '
        Me.btnPrevious.BackColor = System.Drawing.Color.White
        Me.btnPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevious.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrevious.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrevious.ImageIndex = 2
        Me.btnPrevious.ImageList = Me.ilSmall
        Me.btnPrevious.Location = New System.Drawing.Point(428, 3)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(88, 32)
        Me.btnPrevious.TabIndex = 33
        Me.btnPrevious.TabStop = False
        Me.btnPrevious.Text = "Previous"
        Me.btnPrevious.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrevious.UseVisualStyleBackColor = False
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.Color.White
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNew.ImageIndex = 5
        Me.btnNew.ImageList = Me.ilSmall
        Me.btnNew.Location = New System.Drawing.Point(32, 3)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(112, 32)
        Me.btnNew.TabIndex = 29
        Me.btnNew.Text = "New Supplier"
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'txtTurnOverYTD
        '
        Me.txtTurnOverYTD.BackColor = System.Drawing.Color.MistyRose
        Me.txtTurnOverYTD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTurnOverYTD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTurnOverYTD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTurnOverYTD.Location = New System.Drawing.Point(353, 278)
        Me.txtTurnOverYTD.MaxLength = 20
        Me.txtTurnOverYTD.Name = "txtTurnOverYTD"
        Me.txtTurnOverYTD.ReadOnly = True
        Me.txtTurnOverYTD.Size = New System.Drawing.Size(90, 21)
        Me.txtTurnOverYTD.TabIndex = 24
        Me.txtTurnOverYTD.TabStop = False
        Me.txtTurnOverYTD.Tag = "0"
        '
        'txtTurnOver
        '
        Me.txtTurnOver.BackColor = System.Drawing.Color.MistyRose
        Me.txtTurnOver.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTurnOver.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTurnOver.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTurnOver.Location = New System.Drawing.Point(353, 255)
        Me.txtTurnOver.MaxLength = 20
        Me.txtTurnOver.Name = "txtTurnOver"
        Me.txtTurnOver.ReadOnly = True
        Me.txtTurnOver.Size = New System.Drawing.Size(90, 21)
        Me.txtTurnOver.TabIndex = 23
        Me.txtTurnOver.TabStop = False
        Me.txtTurnOver.Tag = "0"
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label28.Location = New System.Drawing.Point(244, 275)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(112, 24)
        Me.Label28.TabIndex = 217
        Me.Label28.Text = "Turn Over YTD"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label27.Location = New System.Drawing.Point(260, 252)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(96, 24)
        Me.Label27.TabIndex = 216
        Me.Label27.Text = "Turn Over"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label20.Location = New System.Drawing.Point(8, 264)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(96, 24)
        Me.Label20.TabIndex = 215
        Me.Label20.Text = "Job"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label22.Location = New System.Drawing.Point(8, 240)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(96, 24)
        Me.Label22.TabIndex = 214
        Me.Label22.Text = "SurName"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboxTitle2
        '
        Me.cboxTitle2.BackColor = System.Drawing.Color.Honeydew
        Me.cboxTitle2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxTitle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxTitle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxTitle2.ItemHeight = 13
        Me.cboxTitle2.Items.AddRange(New Object() {"Mr.", "Mrs.", "Miss."})
        Me.cboxTitle2.Location = New System.Drawing.Point(104, 192)
        Me.cboxTitle2.MaxLength = 25
        Me.cboxTitle2.Name = "cboxTitle2"
        Me.cboxTitle2.Size = New System.Drawing.Size(88, 21)
        Me.cboxTitle2.TabIndex = 7
        Me.cboxTitle2.Tag = "0"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label23.Location = New System.Drawing.Point(16, 192)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(88, 24)
        Me.Label23.TabIndex = 212
        Me.Label23.Text = "Contact2 Title"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContact2S
        '
        Me.txtContact2S.BackColor = System.Drawing.Color.Honeydew
        Me.txtContact2S.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContact2S.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContact2S.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtContact2S.Location = New System.Drawing.Point(104, 240)
        Me.txtContact2S.MaxLength = 20
        Me.txtContact2S.Name = "txtContact2S"
        Me.txtContact2S.Size = New System.Drawing.Size(128, 21)
        Me.txtContact2S.TabIndex = 9
        Me.txtContact2S.Tag = "0"
        '
        'txtContact2F
        '
        Me.txtContact2F.BackColor = System.Drawing.Color.Honeydew
        Me.txtContact2F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContact2F.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContact2F.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtContact2F.Location = New System.Drawing.Point(104, 216)
        Me.txtContact2F.MaxLength = 20
        Me.txtContact2F.Name = "txtContact2F"
        Me.txtContact2F.Size = New System.Drawing.Size(128, 21)
        Me.txtContact2F.TabIndex = 8
        Me.txtContact2F.Tag = "0"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label24.Location = New System.Drawing.Point(8, 216)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(96, 24)
        Me.Label24.TabIndex = 211
        Me.Label24.Text = "ForeName"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(8, 160)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(96, 24)
        Me.Label19.TabIndex = 207
        Me.Label19.Text = "Job"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(8, 136)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 24)
        Me.Label10.TabIndex = 206
        Me.Label10.Text = "SurName"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContact1Job
        '
        Me.txtContact1Job.BackColor = System.Drawing.Color.Honeydew
        Me.txtContact1Job.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContact1Job.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContact1Job.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtContact1Job.Location = New System.Drawing.Point(104, 160)
        Me.txtContact1Job.MaxLength = 20
        Me.txtContact1Job.Name = "txtContact1Job"
        Me.txtContact1Job.Size = New System.Drawing.Size(128, 21)
        Me.txtContact1Job.TabIndex = 6
        Me.txtContact1Job.Tag = "1"
        '
        'cboxTitle1
        '
        Me.cboxTitle1.BackColor = System.Drawing.Color.Honeydew
        Me.cboxTitle1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxTitle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxTitle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxTitle1.ItemHeight = 13
        Me.cboxTitle1.Items.AddRange(New Object() {"Mr.", "Mrs.", "Miss."})
        Me.cboxTitle1.Location = New System.Drawing.Point(104, 88)
        Me.cboxTitle1.MaxLength = 25
        Me.cboxTitle1.Name = "cboxTitle1"
        Me.cboxTitle1.Size = New System.Drawing.Size(88, 21)
        Me.cboxTitle1.TabIndex = 3
        Me.cboxTitle1.Tag = "1"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(16, 88)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(88, 24)
        Me.Label26.TabIndex = 204
        Me.Label26.Text = "Contact1 Title"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContact1S
        '
        Me.txtContact1S.BackColor = System.Drawing.Color.Honeydew
        Me.txtContact1S.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContact1S.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContact1S.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtContact1S.Location = New System.Drawing.Point(104, 136)
        Me.txtContact1S.MaxLength = 20
        Me.txtContact1S.Name = "txtContact1S"
        Me.txtContact1S.Size = New System.Drawing.Size(128, 21)
        Me.txtContact1S.TabIndex = 5
        Me.txtContact1S.Tag = "1"
        '
        'txtContact1F
        '
        Me.txtContact1F.BackColor = System.Drawing.Color.Honeydew
        Me.txtContact1F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContact1F.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContact1F.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtContact1F.Location = New System.Drawing.Point(104, 112)
        Me.txtContact1F.MaxLength = 20
        Me.txtContact1F.Name = "txtContact1F"
        Me.txtContact1F.Size = New System.Drawing.Size(128, 21)
        Me.txtContact1F.TabIndex = 4
        Me.txtContact1F.Tag = "1"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(8, 112)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(96, 24)
        Me.Label25.TabIndex = 203
        Me.Label25.Text = "ForeName"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMobile
        '
        Me.txtMobile.BackColor = System.Drawing.Color.Honeydew
        Me.txtMobile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMobile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtMobile.Location = New System.Drawing.Point(505, 176)
        Me.txtMobile.MaxLength = 15
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(112, 21)
        Me.txtMobile.TabIndex = 20
        Me.txtMobile.Tag = "0"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label21.Location = New System.Drawing.Point(429, 176)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(72, 24)
        Me.Label21.TabIndex = 197
        Me.Label21.Text = "Mobile"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWeb
        '
        Me.txtWeb.BackColor = System.Drawing.Color.Honeydew
        Me.txtWeb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWeb.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtWeb.Location = New System.Drawing.Point(353, 224)
        Me.txtWeb.MaxLength = 50
        Me.txtWeb.Name = "txtWeb"
        Me.txtWeb.Size = New System.Drawing.Size(264, 21)
        Me.txtWeb.TabIndex = 22
        Me.txtWeb.Tag = "0"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label15.Location = New System.Drawing.Point(281, 224)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 24)
        Me.Label15.TabIndex = 196
        Me.Label15.Text = "Website"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.Color.Honeydew
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtEmail.Location = New System.Drawing.Point(353, 200)
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(264, 21)
        Me.txtEmail.TabIndex = 21
        Me.txtEmail.Tag = "0"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label14.Location = New System.Drawing.Point(281, 200)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 24)
        Me.Label14.TabIndex = 195
        Me.Label14.Text = "Email"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFaxno
        '
        Me.txtFaxno.BackColor = System.Drawing.Color.Honeydew
        Me.txtFaxno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFaxno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFaxno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFaxno.Location = New System.Drawing.Point(505, 152)
        Me.txtFaxno.MaxLength = 15
        Me.txtFaxno.Name = "txtFaxno"
        Me.txtFaxno.Size = New System.Drawing.Size(112, 21)
        Me.txtFaxno.TabIndex = 19
        Me.txtFaxno.Tag = "1"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(457, 152)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 24)
        Me.Label13.TabIndex = 194
        Me.Label13.Text = "Fax No"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(249, 152)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 24)
        Me.Label9.TabIndex = 188
        Me.Label9.Text = "Country Code"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAccNo
        '
        Me.txtAccNo.BackColor = System.Drawing.Color.Honeydew
        Me.txtAccNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAccNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAccNo.Location = New System.Drawing.Point(104, 56)
        Me.txtAccNo.MaxLength = 14
        Me.txtAccNo.Name = "txtAccNo"
        Me.txtAccNo.Size = New System.Drawing.Size(112, 21)
        Me.txtAccNo.TabIndex = 2
        Me.txtAccNo.Tag = "0"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label3.Location = New System.Drawing.Point(8, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 24)
        Me.Label3.TabIndex = 187
        Me.Label3.Text = "Account No"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTelno
        '
        Me.txtTelno.BackColor = System.Drawing.Color.Honeydew
        Me.txtTelno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTelno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTelno.Location = New System.Drawing.Point(505, 128)
        Me.txtTelno.MaxLength = 15
        Me.txtTelno.Name = "txtTelno"
        Me.txtTelno.Size = New System.Drawing.Size(112, 21)
        Me.txtTelno.TabIndex = 18
        Me.txtTelno.Tag = "1"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(457, 128)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 24)
        Me.Label12.TabIndex = 185
        Me.Label12.Text = "Tel No"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPostCode
        '
        Me.txtPostCode.BackColor = System.Drawing.Color.Honeydew
        Me.txtPostCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPostCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPostCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPostCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPostCode.Location = New System.Drawing.Point(353, 128)
        Me.txtPostCode.MaxLength = 10
        Me.txtPostCode.Name = "txtPostCode"
        Me.txtPostCode.Size = New System.Drawing.Size(80, 21)
        Me.txtPostCode.TabIndex = 16
        Me.txtPostCode.Tag = "1"
        '
        'txtAdd5
        '
        Me.txtAdd5.BackColor = System.Drawing.Color.Honeydew
        Me.txtAdd5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdd5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdd5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAdd5.Location = New System.Drawing.Point(353, 104)
        Me.txtAdd5.MaxLength = 50
        Me.txtAdd5.Name = "txtAdd5"
        Me.txtAdd5.Size = New System.Drawing.Size(264, 21)
        Me.txtAdd5.TabIndex = 15
        Me.txtAdd5.Tag = "0"
        '
        'txtAdd4
        '
        Me.txtAdd4.BackColor = System.Drawing.Color.Honeydew
        Me.txtAdd4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdd4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdd4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAdd4.Location = New System.Drawing.Point(353, 80)
        Me.txtAdd4.MaxLength = 50
        Me.txtAdd4.Name = "txtAdd4"
        Me.txtAdd4.Size = New System.Drawing.Size(264, 21)
        Me.txtAdd4.TabIndex = 14
        Me.txtAdd4.Tag = "1"
        '
        'txtAdd3
        '
        Me.txtAdd3.BackColor = System.Drawing.Color.Honeydew
        Me.txtAdd3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdd3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdd3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAdd3.Location = New System.Drawing.Point(353, 56)
        Me.txtAdd3.MaxLength = 50
        Me.txtAdd3.Name = "txtAdd3"
        Me.txtAdd3.Size = New System.Drawing.Size(264, 21)
        Me.txtAdd3.TabIndex = 13
        Me.txtAdd3.Tag = "1"
        '
        'txtAdd2
        '
        Me.txtAdd2.BackColor = System.Drawing.Color.Honeydew
        Me.txtAdd2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdd2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdd2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAdd2.Location = New System.Drawing.Point(353, 32)
        Me.txtAdd2.MaxLength = 50
        Me.txtAdd2.Name = "txtAdd2"
        Me.txtAdd2.Size = New System.Drawing.Size(264, 21)
        Me.txtAdd2.TabIndex = 12
        Me.txtAdd2.Tag = "1"
        '
        'txtAdd1
        '
        Me.txtAdd1.BackColor = System.Drawing.Color.Honeydew
        Me.txtAdd1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdd1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdd1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAdd1.Location = New System.Drawing.Point(353, 8)
        Me.txtAdd1.MaxLength = 50
        Me.txtAdd1.Name = "txtAdd1"
        Me.txtAdd1.Size = New System.Drawing.Size(264, 21)
        Me.txtAdd1.TabIndex = 11
        Me.txtAdd1.Tag = "1"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(281, 128)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 24)
        Me.Label16.TabIndex = 184
        Me.Label16.Text = "Post Code"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(289, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 24)
        Me.Label11.TabIndex = 183
        Me.Label11.Text = "Property"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSuppCode
        '
        Me.txtSuppCode.BackColor = System.Drawing.Color.Honeydew
        Me.txtSuppCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSuppCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSuppCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSuppCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSuppCode.Location = New System.Drawing.Point(104, 32)
        Me.txtSuppCode.MaxLength = 14
        Me.txtSuppCode.Name = "txtSuppCode"
        Me.txtSuppCode.Size = New System.Drawing.Size(112, 21)
        Me.txtSuppCode.TabIndex = 1
        Me.txtSuppCode.Tag = "1"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(8, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 24)
        Me.Label2.TabIndex = 173
        Me.Label2.Text = "Supplier Code"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSuppName
        '
        Me.txtSuppName.BackColor = System.Drawing.Color.Honeydew
        Me.txtSuppName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSuppName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSuppName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSuppName.Location = New System.Drawing.Point(104, 8)
        Me.txtSuppName.MaxLength = 40
        Me.txtSuppName.Name = "txtSuppName"
        Me.txtSuppName.Size = New System.Drawing.Size(168, 21)
        Me.txtSuppName.TabIndex = 0
        Me.txtSuppName.Tag = "1"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(8, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 24)
        Me.Label6.TabIndex = 127
        Me.Label6.Text = "Supplier Name"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pRight
        '
        Me.pRight.Controls.Add(Me.Splitter2)
        Me.pRight.Controls.Add(Me.pCustView)
        Me.pRight.Controls.Add(Me.pOpts)
        Me.pRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.pRight.Location = New System.Drawing.Point(729, 0)
        Me.pRight.Name = "pRight"
        Me.pRight.Size = New System.Drawing.Size(223, 578)
        Me.pRight.TabIndex = 2
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(0, 88)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(223, 4)
        Me.Splitter2.TabIndex = 148
        Me.Splitter2.TabStop = False
        '
        'pCustView
        '
        Me.pCustView.Controls.Add(Me.lviewSuppNames)
        Me.pCustView.Controls.Add(Me.lblRecCount)
        Me.pCustView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pCustView.Location = New System.Drawing.Point(0, 88)
        Me.pCustView.Name = "pCustView"
        Me.pCustView.Size = New System.Drawing.Size(223, 490)
        Me.pCustView.TabIndex = 140
        '
        'lviewSuppNames
        '
        Me.lviewSuppNames.BackColor = System.Drawing.Color.MistyRose
        Me.lviewSuppNames.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewSuppNames.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lviewSuppNames.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewSuppNames.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewSuppNames.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewSuppNames.FullRowSelect = True
        Me.lviewSuppNames.GridLines = True
        Me.lviewSuppNames.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewSuppNames.HideSelection = False
        Me.lviewSuppNames.Location = New System.Drawing.Point(0, 24)
        Me.lviewSuppNames.MultiSelect = False
        Me.lviewSuppNames.Name = "lviewSuppNames"
        Me.lviewSuppNames.Size = New System.Drawing.Size(223, 466)
        Me.lviewSuppNames.TabIndex = 143
        Me.lviewSuppNames.TabStop = False
        Me.lviewSuppNames.UseCompatibleStateImageBehavior = False
        Me.lviewSuppNames.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "SYSID"
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Code"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Supplier Name"
        Me.ColumnHeader3.Width = 140
        '
        'lblRecCount
        '
        Me.lblRecCount.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lblRecCount.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblRecCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecCount.ForeColor = System.Drawing.Color.Navy
        Me.lblRecCount.Location = New System.Drawing.Point(0, 0)
        Me.lblRecCount.Name = "lblRecCount"
        Me.lblRecCount.Size = New System.Drawing.Size(223, 24)
        Me.lblRecCount.TabIndex = 144
        Me.lblRecCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pOpts
        '
        Me.pOpts.Controls.Add(Me.cboxFuzzy)
        Me.pOpts.Controls.Add(Me.txtFind)
        Me.pOpts.Controls.Add(Me.Label8)
        Me.pOpts.Controls.Add(Me.cboxFindBy)
        Me.pOpts.Controls.Add(Me.Label7)
        Me.pOpts.Controls.Add(Me.btnFind)
        Me.pOpts.Dock = System.Windows.Forms.DockStyle.Top
        Me.pOpts.Location = New System.Drawing.Point(0, 0)
        Me.pOpts.Name = "pOpts"
        Me.pOpts.Size = New System.Drawing.Size(223, 88)
        Me.pOpts.TabIndex = 147
        '
        'cboxFuzzy
        '
        Me.cboxFuzzy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxFuzzy.ForeColor = System.Drawing.Color.Navy
        Me.cboxFuzzy.Location = New System.Drawing.Point(36, 61)
        Me.cboxFuzzy.Name = "cboxFuzzy"
        Me.cboxFuzzy.Size = New System.Drawing.Size(128, 24)
        Me.cboxFuzzy.TabIndex = 147
        Me.cboxFuzzy.TabStop = False
        Me.cboxFuzzy.Text = "Use Fuzzy Search"
        '
        'txtFind
        '
        Me.txtFind.BackColor = System.Drawing.Color.Honeydew
        Me.txtFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFind.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFind.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFind.Location = New System.Drawing.Point(36, 37)
        Me.txtFind.MaxLength = 25
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(128, 21)
        Me.txtFind.TabIndex = 151
        Me.txtFind.TabStop = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(2, 37)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 24)
        Me.Label8.TabIndex = 150
        Me.Label8.Text = "Find"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboxFindBy
        '
        Me.cboxFindBy.BackColor = System.Drawing.Color.Honeydew
        Me.cboxFindBy.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxFindBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxFindBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxFindBy.Items.AddRange(New Object() {"Supplier Name", "Supplier Code"})
        Me.cboxFindBy.Location = New System.Drawing.Point(100, 5)
        Me.cboxFindBy.MaxLength = 25
        Me.cboxFindBy.Name = "cboxFindBy"
        Me.cboxFindBy.Size = New System.Drawing.Size(118, 21)
        Me.cboxFindBy.TabIndex = 149
        Me.cboxFindBy.TabStop = False
        Me.cboxFindBy.Text = "Supplier Name"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(-1, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(101, 24)
        Me.Label7.TabIndex = 148
        Me.Label7.Text = "Find Supplier By"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnFind
        '
        Me.btnFind.BackColor = System.Drawing.Color.White
        Me.btnFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFind.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFind.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFind.ImageIndex = 4
        Me.btnFind.ImageList = Me.ilSmall
        Me.btnFind.Location = New System.Drawing.Point(162, 37)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(56, 21)
        Me.btnFind.TabIndex = 135
        Me.btnFind.TabStop = False
        Me.btnFind.Text = "Find"
        Me.btnFind.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFind.UseVisualStyleBackColor = False
        '
        'tForward
        '
        Me.tForward.Interval = 500
        '
        'tBackWard
        '
        Me.tBackWard.Interval = 500
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(968, 612)
        Me.TabControl1.TabIndex = 31
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.pMain)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(960, 586)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Supplier Details"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(960, 586)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Supplier Documents"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'frmSuppliers
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(968, 640)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSuppliers"
        Me.Text = "frmSuppliers"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pCustomers.ResumeLayout(False)
        Me.pCustomers.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.pBtns.ResumeLayout(False)
        Me.pRight.ResumeLayout(False)
        Me.pCustView.ResumeLayout(False)
        Me.pOpts.ResumeLayout(False)
        Me.pOpts.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
