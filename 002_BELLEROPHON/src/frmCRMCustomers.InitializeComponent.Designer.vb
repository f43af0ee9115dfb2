Partial Class frmCRMCustomers
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCRMCustomers))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.tcCustomers = New System.Windows.Forms.TabControl
        Me.tpCustDetails = New System.Windows.Forms.TabPage
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pRight = New System.Windows.Forms.Panel
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.pCustView = New System.Windows.Forms.Panel
        Me.pnlCntGrid = New DevExpress.XtraEditors.PanelControl
        Me.btnCalender = New System.Windows.Forms.Button
        Me.btnAssTasks = New System.Windows.Forms.Button
        Me.grdRoles = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnCustTasks = New System.Windows.Forms.Button
        Me.btnReassignRole = New System.Windows.Forms.Button
        Me.pnlContTxtBox = New DevExpress.XtraEditors.PanelControl
        Me.TextEdit1 = New DevExpress.XtraEditors.MemoEdit
        Me.lviewCustNames = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.lblRecCount = New System.Windows.Forms.Label
        Me.pOpts = New System.Windows.Forms.Panel
        Me.cboxFuzzy = New System.Windows.Forms.CheckBox
        Me.txtFind = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboxFindBy = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnFind = New System.Windows.Forms.Button
        Me.ilSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.pCustomers = New System.Windows.Forms.Panel
        Me.cbForce = New System.Windows.Forms.CheckBox
        Me.chkExcludeMail = New System.Windows.Forms.CheckBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboxCredCode = New System.Windows.Forms.ComboBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.pControls = New System.Windows.Forms.Panel
        Me.lblCustCount = New System.Windows.Forms.Label
        Me.btnDel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnPrevious = New System.Windows.Forms.Button
        Me.btnFindPCode = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.pAddTypes = New System.Windows.Forms.Panel
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.cboxInvoice = New System.Windows.Forms.ComboBox
        Me.cboxDelivery = New System.Windows.Forms.ComboBox
        Me.cboxHeadOffice = New System.Windows.Forms.ComboBox
        Me.cboxCountryCode = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.cboxManagerCode = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.btnAddAddress = New System.Windows.Forms.Button
        Me.lblADDSYSID = New System.Windows.Forms.Label
        Me.pMoreCusts = New System.Windows.Forms.Panel
        Me.lviewMoreAddresses = New System.Windows.Forms.ListView
        Me.SYSID = New System.Windows.Forms.ColumnHeader
        Me.AddType = New System.Windows.Forms.ColumnHeader
        Me.cboxSourceDetail = New System.Windows.Forms.ComboBox
        Me.cboxSourceMaster = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.cboxCustType = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblTime2 = New System.Windows.Forms.Label
        Me.lblTime1 = New System.Windows.Forms.Label
        Me.lblDate2 = New System.Windows.Forms.Label
        Me.lblDate1 = New System.Windows.Forms.Label
        Me.lblUpdateBy = New System.Windows.Forms.Label
        Me.lblAddedBy = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.cboxOutlet = New System.Windows.Forms.ComboBox
        Me.txtPostCode = New System.Windows.Forms.TextBox
        Me.cboxStatus = New System.Windows.Forms.ComboBox
        Me.txtAdd5 = New System.Windows.Forms.TextBox
        Me.txtAdd4 = New System.Windows.Forms.TextBox
        Me.txtAdd3 = New System.Windows.Forms.TextBox
        Me.txtAdd2 = New System.Windows.Forms.TextBox
        Me.txtAdd1 = New System.Windows.Forms.TextBox
        Me.txtCustNo = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtCreditLimit = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblCUSTNO = New System.Windows.Forms.Label
        Me.lblSYSID = New System.Windows.Forms.Label
        Me.txtTelno = New System.Windows.Forms.TextBox
        Me.txtAccNo = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboxTitle = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtContactS = New System.Windows.Forms.TextBox
        Me.txtContactF = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtMobile = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtCustName = New System.Windows.Forms.TextBox
        Me.txtWeb = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtFaxno = New System.Windows.Forms.TextBox
        Me.tpCustDisc = New System.Windows.Forms.TabPage
        Me.pDisc = New System.Windows.Forms.Panel
        Me.pDiscounts = New System.Windows.Forms.Panel
        Me.lviewDiscounts = New System.Windows.Forms.ListView
        Me.Disc = New System.Windows.Forms.ColumnHeader
        Me.TimeLimitDisc = New System.Windows.Forms.ColumnHeader
        Me.StartDate = New System.Windows.Forms.ColumnHeader
        Me.EndDate = New System.Windows.Forms.ColumnHeader
        Me.OrderTypeDisc = New System.Windows.Forms.ColumnHeader
        Me.OrderType = New System.Windows.Forms.ColumnHeader
        Me.OrdTypeID = New System.Windows.Forms.ColumnHeader
        Me.ProdTypeDisc = New System.Windows.Forms.ColumnHeader
        Me.ProdType = New System.Windows.Forms.ColumnHeader
        Me.ProdTypeID = New System.Windows.Forms.ColumnHeader
        Me.Range = New System.Windows.Forms.ColumnHeader
        Me.RangeName = New System.Windows.Forms.ColumnHeader
        Me.RangeID = New System.Windows.Forms.ColumnHeader
        Me.UserIdAdd = New System.Windows.Forms.ColumnHeader
        Me.UserIDLM = New System.Windows.Forms.ColumnHeader
        Me.AddDate = New System.Windows.Forms.ColumnHeader
        Me.LMDate = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.pExclusions = New System.Windows.Forms.Panel
        Me.Splitter3 = New System.Windows.Forms.Splitter
        Me.lviewExclusions = New System.Windows.Forms.ListView
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.btnRemoveExclusions = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.txtDiscModDate = New System.Windows.Forms.TextBox
        Me.txtDiscAddedBy = New System.Windows.Forms.TextBox
        Me.txtDiscModBy = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtDiscAddedDate = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtDisc = New System.Windows.Forms.TextBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.lviewProdTypes = New System.Windows.Forms.ListView
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.chkboxExclude = New System.Windows.Forms.CheckBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.chkboxProdType = New System.Windows.Forms.CheckBox
        Me.pProdTypes = New System.Windows.Forms.Panel
        Me.lblProdTypeDesc = New System.Windows.Forms.Label
        Me.cboxProdType = New System.Windows.Forms.ComboBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.btnSaveDisc = New System.Windows.Forms.Button
        Me.pCopyDiscs = New System.Windows.Forms.Panel
        Me.chkboxReplace = New System.Windows.Forms.CheckBox
        Me.cboxCustTypeDisc = New System.Windows.Forms.ComboBox
        Me.pb1 = New System.Windows.Forms.ProgressBar
        Me.btnCopyDiscToAll = New System.Windows.Forms.Button
        Me.lviewCustResults = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.btnFindCust = New System.Windows.Forms.Button
        Me.btnCopyDiscToCust = New System.Windows.Forms.Button
        Me.txtCustSearch = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.chkboxTimeLimit = New System.Windows.Forms.CheckBox
        Me.pDiscDates = New System.Windows.Forms.Panel
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnUpdateDisc = New System.Windows.Forms.Button
        Me.btnRemoveDisc = New System.Windows.Forms.Button
        Me.btnAddDisc = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.chkboxRange = New System.Windows.Forms.CheckBox
        Me.pRange = New System.Windows.Forms.Panel
        Me.cboxRange = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkboxOrderType = New System.Windows.Forms.CheckBox
        Me.pOrdTypes = New System.Windows.Forms.Panel
        Me.Label35 = New System.Windows.Forms.Label
        Me.cboxOrdType = New System.Windows.Forms.ComboBox
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.tcCustomers.SuspendLayout()
        Me.tpCustDetails.SuspendLayout()
        Me.pRight.SuspendLayout()
        Me.pCustView.SuspendLayout()
        CType(Me.pnlCntGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCntGrid.SuspendLayout()
        CType(Me.grdRoles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlContTxtBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlContTxtBox.SuspendLayout()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pOpts.SuspendLayout()
        Me.pCustomers.SuspendLayout()
        Me.pControls.SuspendLayout()
        Me.pAddTypes.SuspendLayout()
        Me.pMoreCusts.SuspendLayout()
        Me.tpCustDisc.SuspendLayout()
        Me.pDisc.SuspendLayout()
        Me.pDiscounts.SuspendLayout()
        Me.pExclusions.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pProdTypes.SuspendLayout()
        Me.pCopyDiscs.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pDiscDates.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.pRange.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pOrdTypes.SuspendLayout()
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
        Me.Label1.Text = "Customers"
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
        Me.pMain.Controls.Add(Me.tcCustomers)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(968, 612)
        Me.pMain.TabIndex = 30
        '
        'tcCustomers
        '
        Me.tcCustomers.Controls.Add(Me.tpCustDetails)
        Me.tcCustomers.Controls.Add(Me.tpCustDisc)
        Me.tcCustomers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcCustomers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcCustomers.Location = New System.Drawing.Point(0, 0)
        Me.tcCustomers.Name = "tcCustomers"
        Me.tcCustomers.SelectedIndex = 0
        Me.tcCustomers.Size = New System.Drawing.Size(966, 610)
        Me.tcCustomers.TabIndex = 3
        '
        'tpCustDetails
        '
        Me.tpCustDetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.tpCustDetails.Controls.Add(Me.Splitter1)
        Me.tpCustDetails.Controls.Add(Me.pRight)
        Me.tpCustDetails.Controls.Add(Me.pCustomers)
        Me.tpCustDetails.Location = New System.Drawing.Point(4, 22)
        Me.tpCustDetails.Name = "tpCustDetails"
        Me.tpCustDetails.Size = New System.Drawing.Size(958, 584)
        Me.tpCustDetails.TabIndex = 0
        Me.tpCustDetails.Text = "Customer Details"
        Me.tpCustDetails.UseVisualStyleBackColor = True
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.RoyalBlue
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter1.Location = New System.Drawing.Point(690, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(4, 584)
        Me.Splitter1.TabIndex = 6
        Me.Splitter1.TabStop = False
        '
        'pRight
        '
        Me.pRight.Controls.Add(Me.Splitter2)
        Me.pRight.Controls.Add(Me.pCustView)
        Me.pRight.Controls.Add(Me.pOpts)
        Me.pRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.pRight.Location = New System.Drawing.Point(694, 0)
        Me.pRight.Name = "pRight"
        Me.pRight.Size = New System.Drawing.Size(264, 584)
        Me.pRight.TabIndex = 1
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.RoyalBlue
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(0, 88)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(264, 4)
        Me.Splitter2.TabIndex = 149
        Me.Splitter2.TabStop = False
        '
        'pCustView
        '
        Me.pCustView.Controls.Add(Me.pnlCntGrid)
        Me.pCustView.Controls.Add(Me.pnlContTxtBox)
        Me.pCustView.Controls.Add(Me.lviewCustNames)
        Me.pCustView.Controls.Add(Me.lblRecCount)
        Me.pCustView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pCustView.Location = New System.Drawing.Point(0, 88)
        Me.pCustView.Name = "pCustView"
        Me.pCustView.Size = New System.Drawing.Size(264, 496)
        Me.pCustView.TabIndex = 140
        '
        'pnlCntGrid
        '
        Me.pnlCntGrid.Controls.Add(Me.btnCalender)
        Me.pnlCntGrid.Controls.Add(Me.btnAssTasks)
        Me.pnlCntGrid.Controls.Add(Me.grdRoles)
        Me.pnlCntGrid.Controls.Add(Me.btnCustTasks)
        Me.pnlCntGrid.Controls.Add(Me.btnReassignRole)
        Me.pnlCntGrid.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlCntGrid.Location = New System.Drawing.Point(0, 253)
        Me.pnlCntGrid.Name = "pnlCntGrid"
        Me.pnlCntGrid.Size = New System.Drawing.Size(264, 243)
        Me.pnlCntGrid.TabIndex = 296
        Me.pnlCntGrid.Visible = False
        '
        'btnCalender
        '
        Me.btnCalender.Location = New System.Drawing.Point(166, 0)
        Me.btnCalender.Name = "btnCalender"
        Me.btnCalender.Size = New System.Drawing.Size(88, 23)
        Me.btnCalender.TabIndex = 290
        Me.btnCalender.Text = "Calender"
        Me.btnCalender.UseVisualStyleBackColor = True
        '
        'btnAssTasks
        '
        Me.btnAssTasks.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAssTasks.Location = New System.Drawing.Point(165, 26)
        Me.btnAssTasks.Name = "btnAssTasks"
        Me.btnAssTasks.Size = New System.Drawing.Size(95, 23)
        Me.btnAssTasks.TabIndex = 297
        Me.btnAssTasks.Text = "Assign Task"
        Me.btnAssTasks.UseVisualStyleBackColor = True
        '
        'grdRoles
        '
        Me.grdRoles.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'grdRoles.EmbeddedNavigator
        '
        Me.grdRoles.EmbeddedNavigator.Name = ""
        Me.grdRoles.Location = New System.Drawing.Point(3, 55)
        Me.grdRoles.MainView = Me.GridView1
        Me.grdRoles.Name = "grdRoles"
        Me.grdRoles.Size = New System.Drawing.Size(258, 185)
        Me.grdRoles.TabIndex = 296
        Me.grdRoles.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1, Me.GridView2})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.grdRoles
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.grdRoles
        Me.GridView2.Name = "GridView2"
        '
        'btnCustTasks
        '
        Me.btnCustTasks.Location = New System.Drawing.Point(3, 26)
        Me.btnCustTasks.Name = "btnCustTasks"
        Me.btnCustTasks.Size = New System.Drawing.Size(95, 23)
        Me.btnCustTasks.TabIndex = 294
        Me.btnCustTasks.Text = "View Tasks"
        Me.btnCustTasks.UseVisualStyleBackColor = True
        '
        'btnReassignRole
        '
        Me.btnReassignRole.Location = New System.Drawing.Point(3, 3)
        Me.btnReassignRole.Name = "btnReassignRole"
        Me.btnReassignRole.Size = New System.Drawing.Size(157, 23)
        Me.btnReassignRole.TabIndex = 295
        Me.btnReassignRole.Text = "Assign/Reassign Role"
        Me.btnReassignRole.UseVisualStyleBackColor = True
        '
        'pnlContTxtBox
        '
        Me.pnlContTxtBox.Controls.Add(Me.TextEdit1)
        Me.pnlContTxtBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlContTxtBox.Location = New System.Drawing.Point(0, 192)
        Me.pnlContTxtBox.Name = "pnlContTxtBox"
        Me.pnlContTxtBox.Size = New System.Drawing.Size(264, 64)
        Me.pnlContTxtBox.TabIndex = 297
        Me.pnlContTxtBox.Visible = False
        '
        'TextEdit1
        '
        Me.TextEdit1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit1.Location = New System.Drawing.Point(3, 3)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(258, 58)
        Me.TextEdit1.TabIndex = 298
        '
        'lviewCustNames
        '
        Me.lviewCustNames.BackColor = System.Drawing.Color.MistyRose
        Me.lviewCustNames.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewCustNames.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lviewCustNames.Dock = System.Windows.Forms.DockStyle.Top
        Me.lviewCustNames.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewCustNames.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewCustNames.FullRowSelect = True
        Me.lviewCustNames.GridLines = True
        Me.lviewCustNames.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewCustNames.HideSelection = False
        Me.lviewCustNames.Location = New System.Drawing.Point(0, 24)
        Me.lviewCustNames.MultiSelect = False
        Me.lviewCustNames.Name = "lviewCustNames"
        Me.lviewCustNames.Size = New System.Drawing.Size(264, 168)
        Me.lviewCustNames.TabIndex = 143
        Me.lviewCustNames.TabStop = False
        Me.lviewCustNames.UseCompatibleStateImageBehavior = False
        Me.lviewCustNames.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "SYSID"
        Me.ColumnHeader3.Width = 0
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Customer No"
        Me.ColumnHeader4.Width = 75
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Customer Name"
        Me.ColumnHeader5.Width = 160
        '
        'lblRecCount
        '
        Me.lblRecCount.BackColor = System.Drawing.SystemColors.Control
        Me.lblRecCount.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblRecCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecCount.ForeColor = System.Drawing.Color.Navy
        Me.lblRecCount.Location = New System.Drawing.Point(0, 0)
        Me.lblRecCount.Name = "lblRecCount"
        Me.lblRecCount.Size = New System.Drawing.Size(264, 24)
        Me.lblRecCount.TabIndex = 144
        Me.lblRecCount.Text = "Customers Found (0)"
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
        Me.pOpts.Size = New System.Drawing.Size(264, 88)
        Me.pOpts.TabIndex = 147
        '
        'cboxFuzzy
        '
        Me.cboxFuzzy.BackColor = System.Drawing.Color.Transparent
        Me.cboxFuzzy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxFuzzy.ForeColor = System.Drawing.Color.Navy
        Me.cboxFuzzy.Location = New System.Drawing.Point(48, 64)
        Me.cboxFuzzy.Name = "cboxFuzzy"
        Me.cboxFuzzy.Size = New System.Drawing.Size(128, 24)
        Me.cboxFuzzy.TabIndex = 147
        Me.cboxFuzzy.TabStop = False
        Me.cboxFuzzy.Text = "Use Fuzzy Search"
        Me.cboxFuzzy.UseVisualStyleBackColor = False
        Me.cboxFuzzy.Visible = False
        '
        'txtFind
        '
        Me.txtFind.BackColor = System.Drawing.Color.Honeydew
        Me.txtFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFind.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFind.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFind.Location = New System.Drawing.Point(49, 40)
        Me.txtFind.MaxLength = 50
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(144, 21)
        Me.txtFind.TabIndex = 151
        Me.txtFind.TabStop = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(9, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 24)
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
        Me.cboxFindBy.Items.AddRange(New Object() {"Customer No", "Customer Name", "Account No"})
        Me.cboxFindBy.Location = New System.Drawing.Point(113, 8)
        Me.cboxFindBy.MaxLength = 25
        Me.cboxFindBy.Name = "cboxFindBy"
        Me.cboxFindBy.Size = New System.Drawing.Size(144, 21)
        Me.cboxFindBy.TabIndex = 149
        Me.cboxFindBy.TabStop = False
        Me.cboxFindBy.Text = "Customer No"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(9, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 24)
        Me.Label7.TabIndex = 148
        Me.Label7.Text = "Find Customer By"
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
        Me.btnFind.Location = New System.Drawing.Point(192, 40)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(62, 21)
        Me.btnFind.TabIndex = 135
        Me.btnFind.TabStop = False
        Me.btnFind.Text = "Find"
        Me.btnFind.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFind.UseVisualStyleBackColor = False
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
        Me.ilSmall.Images.SetKeyName(7, "")
        Me.ilSmall.Images.SetKeyName(8, "")
        Me.ilSmall.Images.SetKeyName(9, "")
        '
        'pCustomers
        '
        Me.pCustomers.BackColor = System.Drawing.Color.Transparent
        Me.pCustomers.Controls.Add(Me.cbForce)
        Me.pCustomers.Controls.Add(Me.chkExcludeMail)
        Me.pCustomers.Controls.Add(Me.Label45)
        Me.pCustomers.Controls.Add(Me.Label42)
        Me.pCustomers.Controls.Add(Me.Label43)
        Me.pCustomers.Controls.Add(Me.Label44)
        Me.pCustomers.Controls.Add(Me.Label9)
        Me.pCustomers.Controls.Add(Me.cboxCredCode)
        Me.pCustomers.Controls.Add(Me.Label41)
        Me.pCustomers.Controls.Add(Me.Label11)
        Me.pCustomers.Controls.Add(Me.pControls)
        Me.pCustomers.Controls.Add(Me.btnFindPCode)
        Me.pCustomers.Controls.Add(Me.Label5)
        Me.pCustomers.Controls.Add(Me.pAddTypes)
        Me.pCustomers.Controls.Add(Me.cboxCountryCode)
        Me.pCustomers.Controls.Add(Me.Label39)
        Me.pCustomers.Controls.Add(Me.cboxManagerCode)
        Me.pCustomers.Controls.Add(Me.Label38)
        Me.pCustomers.Controls.Add(Me.Label32)
        Me.pCustomers.Controls.Add(Me.btnAddAddress)
        Me.pCustomers.Controls.Add(Me.lblADDSYSID)
        Me.pCustomers.Controls.Add(Me.pMoreCusts)
        Me.pCustomers.Controls.Add(Me.cboxSourceDetail)
        Me.pCustomers.Controls.Add(Me.cboxSourceMaster)
        Me.pCustomers.Controls.Add(Me.Label20)
        Me.pCustomers.Controls.Add(Me.cboxCustType)
        Me.pCustomers.Controls.Add(Me.Label19)
        Me.pCustomers.Controls.Add(Me.lblTime2)
        Me.pCustomers.Controls.Add(Me.lblTime1)
        Me.pCustomers.Controls.Add(Me.lblDate2)
        Me.pCustomers.Controls.Add(Me.lblDate1)
        Me.pCustomers.Controls.Add(Me.lblUpdateBy)
        Me.pCustomers.Controls.Add(Me.lblAddedBy)
        Me.pCustomers.Controls.Add(Me.Label18)
        Me.pCustomers.Controls.Add(Me.Label17)
        Me.pCustomers.Controls.Add(Me.cboxOutlet)
        Me.pCustomers.Controls.Add(Me.txtPostCode)
        Me.pCustomers.Controls.Add(Me.cboxStatus)
        Me.pCustomers.Controls.Add(Me.txtAdd5)
        Me.pCustomers.Controls.Add(Me.txtAdd4)
        Me.pCustomers.Controls.Add(Me.txtAdd3)
        Me.pCustomers.Controls.Add(Me.txtAdd2)
        Me.pCustomers.Controls.Add(Me.txtAdd1)
        Me.pCustomers.Controls.Add(Me.txtCustNo)
        Me.pCustomers.Controls.Add(Me.Label16)
        Me.pCustomers.Controls.Add(Me.Label12)
        Me.pCustomers.Controls.Add(Me.Label13)
        Me.pCustomers.Controls.Add(Me.txtCreditLimit)
        Me.pCustomers.Controls.Add(Me.Label10)
        Me.pCustomers.Controls.Add(Me.lblCUSTNO)
        Me.pCustomers.Controls.Add(Me.lblSYSID)
        Me.pCustomers.Controls.Add(Me.txtTelno)
        Me.pCustomers.Controls.Add(Me.txtAccNo)
        Me.pCustomers.Controls.Add(Me.Label29)
        Me.pCustomers.Controls.Add(Me.Label28)
        Me.pCustomers.Controls.Add(Me.Label2)
        Me.pCustomers.Controls.Add(Me.Label6)
        Me.pCustomers.Controls.Add(Me.Label3)
        Me.pCustomers.Controls.Add(Me.cboxTitle)
        Me.pCustomers.Controls.Add(Me.Label26)
        Me.pCustomers.Controls.Add(Me.txtContactS)
        Me.pCustomers.Controls.Add(Me.txtContactF)
        Me.pCustomers.Controls.Add(Me.Label25)
        Me.pCustomers.Controls.Add(Me.txtMobile)
        Me.pCustomers.Controls.Add(Me.Label21)
        Me.pCustomers.Controls.Add(Me.txtCustName)
        Me.pCustomers.Controls.Add(Me.txtWeb)
        Me.pCustomers.Controls.Add(Me.Label15)
        Me.pCustomers.Controls.Add(Me.txtEmail)
        Me.pCustomers.Controls.Add(Me.Label14)
        Me.pCustomers.Controls.Add(Me.txtFaxno)
        Me.pCustomers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pCustomers.Location = New System.Drawing.Point(0, 0)
        Me.pCustomers.Name = "pCustomers"
        Me.pCustomers.Size = New System.Drawing.Size(958, 584)
        Me.pCustomers.TabIndex = 2
        '
        'cbForce
        '
        Me.cbForce.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cbForce.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbForce.ForeColor = System.Drawing.Color.Navy
        Me.cbForce.Location = New System.Drawing.Point(291, 251)
        Me.cbForce.Name = "cbForce"
        Me.cbForce.Size = New System.Drawing.Size(87, 47)
        Me.cbForce.TabIndex = 289
        Me.cbForce.Text = "Force onto forced routes"
        Me.cbForce.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbForce.UseVisualStyleBackColor = True
        '
        'chkExcludeMail
        '
        Me.chkExcludeMail.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkExcludeMail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkExcludeMail.ForeColor = System.Drawing.Color.Navy
        Me.chkExcludeMail.Location = New System.Drawing.Point(17, 233)
        Me.chkExcludeMail.Name = "chkExcludeMail"
        Me.chkExcludeMail.Size = New System.Drawing.Size(87, 47)
        Me.chkExcludeMail.TabIndex = 289
        Me.chkExcludeMail.Text = "Exclude from MailShots"
        Me.chkExcludeMail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkExcludeMail.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Navy
        Me.Label45.Location = New System.Drawing.Point(200, 88)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(80, 13)
        Me.Label45.TabIndex = 288
        Me.Label45.Text = "Credit Code"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Navy
        Me.Label42.Location = New System.Drawing.Point(368, 56)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(56, 24)
        Me.Label42.TabIndex = 285
        Me.Label42.Text = "Locality"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label43.Location = New System.Drawing.Point(360, 104)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(64, 24)
        Me.Label43.TabIndex = 287
        Me.Label43.Text = "County"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Navy
        Me.Label44.Location = New System.Drawing.Point(360, 80)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(64, 24)
        Me.Label44.TabIndex = 286
        Me.Label44.Text = "Town"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(288, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 13)
        Me.Label9.TabIndex = 135
        Me.Label9.Text = "Credit Limit"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboxCredCode
        '
        Me.cboxCredCode.BackColor = System.Drawing.Color.Honeydew
        Me.cboxCredCode.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxCredCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxCredCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxCredCode.Location = New System.Drawing.Point(280, 80)
        Me.cboxCredCode.MaxLength = 25
        Me.cboxCredCode.Name = "cboxCredCode"
        Me.cboxCredCode.Size = New System.Drawing.Size(80, 21)
        Me.cboxCredCode.TabIndex = 3
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Navy
        Me.Label41.Location = New System.Drawing.Point(360, 32)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(64, 24)
        Me.Label41.TabIndex = 284
        Me.Label41.Text = "Street"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(360, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 24)
        Me.Label11.TabIndex = 283
        Me.Label11.Text = "Property"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pControls
        '
        Me.pControls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pControls.Controls.Add(Me.lblCustCount)
        Me.pControls.Controls.Add(Me.btnDel)
        Me.pControls.Controls.Add(Me.btnSave)
        Me.pControls.Controls.Add(Me.btnNew)
        Me.pControls.Controls.Add(Me.btnCancel)
        Me.pControls.Controls.Add(Me.btnUpdate)
        Me.pControls.Controls.Add(Me.btnNext)
        Me.pControls.Controls.Add(Me.btnPrevious)
        Me.pControls.Location = New System.Drawing.Point(8, 352)
        Me.pControls.Name = "pControls"
        Me.pControls.Size = New System.Drawing.Size(677, 56)
        Me.pControls.TabIndex = 212
        '
        'lblCustCount
        '
        Me.lblCustCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustCount.ForeColor = System.Drawing.Color.Navy
        Me.lblCustCount.Location = New System.Drawing.Point(480, 40)
        Me.lblCustCount.Name = "lblCustCount"
        Me.lblCustCount.Size = New System.Drawing.Size(192, 16)
        Me.lblCustCount.TabIndex = 279
        Me.lblCustCount.Text = "0"
        Me.lblCustCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnDel
        '
        Me.btnDel.BackColor = System.Drawing.Color.White
        Me.btnDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDel.ImageIndex = 1
        Me.btnDel.ImageList = Me.ilSmall
        Me.btnDel.Location = New System.Drawing.Point(332, 8)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(96, 32)
        Me.btnDel.TabIndex = 205
        Me.btnDel.TabStop = False
        Me.btnDel.Text = "Delete"
        Me.btnDel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDel.UseVisualStyleBackColor = False
        Me.btnDel.Visible = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.White
        Me.btnSave.Enabled = False
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.ImageIndex = 0
        Me.btnSave.ImageList = Me.ilSmall
        Me.btnSave.Location = New System.Drawing.Point(224, 8)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(96, 32)
        Me.btnSave.TabIndex = 195
        Me.btnSave.TabStop = False
        Me.btnSave.Text = "Save New"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.Color.White
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNew.ImageIndex = 5
        Me.btnNew.ImageList = Me.ilSmall
        Me.btnNew.Location = New System.Drawing.Point(9, 8)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(96, 32)
        Me.btnNew.TabIndex = 197
        Me.btnNew.TabStop = False
        Me.btnNew.Text = "New"
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.White
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.ImageIndex = 6
        Me.btnCancel.ImageList = Me.ilSmall
        Me.btnCancel.Location = New System.Drawing.Point(112, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 32)
        Me.btnCancel.TabIndex = 198
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.UseVisualStyleBackColor = False
        Me.btnCancel.Visible = False
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.White
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdate.ImageIndex = 0
        Me.btnUpdate.ImageList = Me.ilSmall
        Me.btnUpdate.Location = New System.Drawing.Point(112, 8)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(96, 32)
        Me.btnUpdate.TabIndex = 196
        Me.btnUpdate.TabStop = False
        Me.btnUpdate.Text = "Update"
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
        Me.btnNext.Location = New System.Drawing.Point(576, 8)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(96, 32)
        Me.btnNext.TabIndex = 124
        Me.btnNext.TabStop = False
        Me.btnNext.Text = "Next"
        Me.btnNext.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNext.UseVisualStyleBackColor = False
        '
        'btnPrevious
        '
        Me.btnPrevious.BackColor = System.Drawing.Color.White
        Me.btnPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevious.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrevious.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrevious.ImageIndex = 2
        Me.btnPrevious.ImageList = Me.ilSmall
        Me.btnPrevious.Location = New System.Drawing.Point(472, 8)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(96, 32)
        Me.btnPrevious.TabIndex = 125
        Me.btnPrevious.TabStop = False
        Me.btnPrevious.Text = "Previous"
        Me.btnPrevious.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrevious.UseVisualStyleBackColor = False
        '
        'btnFindPCode
        '
        Me.btnFindPCode.BackColor = System.Drawing.Color.White
        Me.btnFindPCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindPCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindPCode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFindPCode.Location = New System.Drawing.Point(503, 128)
        Me.btnFindPCode.Name = "btnFindPCode"
        Me.btnFindPCode.Size = New System.Drawing.Size(25, 21)
        Me.btnFindPCode.TabIndex = 278
        Me.btnFindPCode.TabStop = False
        Me.btnFindPCode.Text = "..."
        Me.btnFindPCode.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(504, 248)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 24)
        Me.Label5.TabIndex = 220
        Me.Label5.Text = "SurName"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pAddTypes
        '
        Me.pAddTypes.Controls.Add(Me.Label23)
        Me.pAddTypes.Controls.Add(Me.Label22)
        Me.pAddTypes.Controls.Add(Me.Label24)
        Me.pAddTypes.Controls.Add(Me.cboxInvoice)
        Me.pAddTypes.Controls.Add(Me.cboxDelivery)
        Me.pAddTypes.Controls.Add(Me.cboxHeadOffice)
        Me.pAddTypes.Location = New System.Drawing.Point(432, 272)
        Me.pAddTypes.Name = "pAddTypes"
        Me.pAddTypes.Size = New System.Drawing.Size(120, 80)
        Me.pAddTypes.TabIndex = 219
        Me.pAddTypes.Visible = False
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(0, 24)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(72, 24)
        Me.Label23.TabIndex = 186
        Me.Label23.Text = "Delivery"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(0, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(72, 24)
        Me.Label22.TabIndex = 185
        Me.Label22.Text = "Invoice"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(0, 48)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(72, 24)
        Me.Label24.TabIndex = 187
        Me.Label24.Text = "Head Office"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboxInvoice
        '
        Me.cboxInvoice.BackColor = System.Drawing.Color.Honeydew
        Me.cboxInvoice.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxInvoice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxInvoice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxInvoice.Items.AddRange(New Object() {"Y", "N"})
        Me.cboxInvoice.Location = New System.Drawing.Point(72, 0)
        Me.cboxInvoice.MaxLength = 25
        Me.cboxInvoice.Name = "cboxInvoice"
        Me.cboxInvoice.Size = New System.Drawing.Size(48, 21)
        Me.cboxInvoice.TabIndex = 22
        '
        'cboxDelivery
        '
        Me.cboxDelivery.BackColor = System.Drawing.Color.Honeydew
        Me.cboxDelivery.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxDelivery.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxDelivery.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxDelivery.Items.AddRange(New Object() {"Y", "N"})
        Me.cboxDelivery.Location = New System.Drawing.Point(72, 24)
        Me.cboxDelivery.MaxLength = 25
        Me.cboxDelivery.Name = "cboxDelivery"
        Me.cboxDelivery.Size = New System.Drawing.Size(48, 21)
        Me.cboxDelivery.TabIndex = 23
        '
        'cboxHeadOffice
        '
        Me.cboxHeadOffice.BackColor = System.Drawing.Color.Honeydew
        Me.cboxHeadOffice.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxHeadOffice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxHeadOffice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxHeadOffice.Items.AddRange(New Object() {"Y", "N"})
        Me.cboxHeadOffice.Location = New System.Drawing.Point(72, 48)
        Me.cboxHeadOffice.MaxLength = 25
        Me.cboxHeadOffice.Name = "cboxHeadOffice"
        Me.cboxHeadOffice.Size = New System.Drawing.Size(48, 21)
        Me.cboxHeadOffice.TabIndex = 24
        '
        'cboxCountryCode
        '
        Me.cboxCountryCode.BackColor = System.Drawing.Color.Honeydew
        Me.cboxCountryCode.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxCountryCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxCountryCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxCountryCode.Location = New System.Drawing.Point(264, 152)
        Me.cboxCountryCode.MaxLength = 25
        Me.cboxCountryCode.Name = "cboxCountryCode"
        Me.cboxCountryCode.Size = New System.Drawing.Size(72, 21)
        Me.cboxCountryCode.TabIndex = 8
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Navy
        Me.Label39.Location = New System.Drawing.Point(176, 152)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(88, 24)
        Me.Label39.TabIndex = 217
        Me.Label39.Text = "Country Code"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboxManagerCode
        '
        Me.cboxManagerCode.BackColor = System.Drawing.Color.Honeydew
        Me.cboxManagerCode.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxManagerCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxManagerCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxManagerCode.Location = New System.Drawing.Point(104, 152)
        Me.cboxManagerCode.MaxLength = 25
        Me.cboxManagerCode.Name = "cboxManagerCode"
        Me.cboxManagerCode.Size = New System.Drawing.Size(72, 21)
        Me.cboxManagerCode.TabIndex = 7
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Navy
        Me.Label38.Location = New System.Drawing.Point(8, 152)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(96, 24)
        Me.Label38.TabIndex = 215
        Me.Label38.Text = "Manager Code"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(264, 56)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(16, 24)
        Me.Label32.TabIndex = 214
        Me.Label32.Text = "£"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnAddAddress
        '
        Me.btnAddAddress.BackColor = System.Drawing.Color.White
        Me.btnAddAddress.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddAddress.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddAddress.ImageIndex = 0
        Me.btnAddAddress.ImageList = Me.ilSmall
        Me.btnAddAddress.Location = New System.Drawing.Point(560, 272)
        Me.btnAddAddress.Name = "btnAddAddress"
        Me.btnAddAddress.Size = New System.Drawing.Size(128, 40)
        Me.btnAddAddress.TabIndex = 211
        Me.btnAddAddress.TabStop = False
        Me.btnAddAddress.Text = "Add Address As New Delivery"
        Me.btnAddAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddAddress.UseVisualStyleBackColor = False
        '
        'lblADDSYSID
        '
        Me.lblADDSYSID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblADDSYSID.ForeColor = System.Drawing.Color.Firebrick
        Me.lblADDSYSID.Location = New System.Drawing.Point(392, 248)
        Me.lblADDSYSID.Name = "lblADDSYSID"
        Me.lblADDSYSID.Size = New System.Drawing.Size(115, 16)
        Me.lblADDSYSID.TabIndex = 210
        Me.lblADDSYSID.Text = "ADDSYSID"
        Me.lblADDSYSID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblADDSYSID.Visible = False
        '
        'pMoreCusts
        '
        Me.pMoreCusts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMoreCusts.Controls.Add(Me.lviewMoreAddresses)
        Me.pMoreCusts.Location = New System.Drawing.Point(104, 224)
        Me.pMoreCusts.Name = "pMoreCusts"
        Me.pMoreCusts.Size = New System.Drawing.Size(184, 73)
        Me.pMoreCusts.TabIndex = 209
        Me.pMoreCusts.Visible = False
        '
        'lviewMoreAddresses
        '
        Me.lviewMoreAddresses.BackColor = System.Drawing.Color.MistyRose
        Me.lviewMoreAddresses.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewMoreAddresses.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.SYSID, Me.AddType})
        Me.lviewMoreAddresses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewMoreAddresses.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewMoreAddresses.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewMoreAddresses.FullRowSelect = True
        Me.lviewMoreAddresses.GridLines = True
        Me.lviewMoreAddresses.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewMoreAddresses.HideSelection = False
        Me.lviewMoreAddresses.Location = New System.Drawing.Point(0, 0)
        Me.lviewMoreAddresses.MultiSelect = False
        Me.lviewMoreAddresses.Name = "lviewMoreAddresses"
        Me.lviewMoreAddresses.Size = New System.Drawing.Size(182, 71)
        Me.lviewMoreAddresses.TabIndex = 208
        Me.lviewMoreAddresses.TabStop = False
        Me.lviewMoreAddresses.UseCompatibleStateImageBehavior = False
        Me.lviewMoreAddresses.View = System.Windows.Forms.View.Details
        '
        'SYSID
        '
        Me.SYSID.Text = "SYSID"
        Me.SYSID.Width = 0
        '
        'AddType
        '
        Me.AddType.Text = "Customer Address Types"
        Me.AddType.Width = 160
        '
        'cboxSourceDetail
        '
        Me.cboxSourceDetail.BackColor = System.Drawing.Color.Honeydew
        Me.cboxSourceDetail.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxSourceDetail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxSourceDetail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxSourceDetail.Location = New System.Drawing.Point(104, 200)
        Me.cboxSourceDetail.Name = "cboxSourceDetail"
        Me.cboxSourceDetail.Size = New System.Drawing.Size(184, 21)
        Me.cboxSourceDetail.TabIndex = 10
        '
        'cboxSourceMaster
        '
        Me.cboxSourceMaster.BackColor = System.Drawing.Color.Honeydew
        Me.cboxSourceMaster.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxSourceMaster.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxSourceMaster.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxSourceMaster.Location = New System.Drawing.Point(104, 176)
        Me.cboxSourceMaster.Name = "cboxSourceMaster"
        Me.cboxSourceMaster.Size = New System.Drawing.Size(184, 21)
        Me.cboxSourceMaster.TabIndex = 9
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(8, 128)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(96, 24)
        Me.Label20.TabIndex = 173
        Me.Label20.Text = "Sales Outlet"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboxCustType
        '
        Me.cboxCustType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxCustType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxCustType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxCustType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxCustType.Location = New System.Drawing.Point(104, 104)
        Me.cboxCustType.MaxLength = 25
        Me.cboxCustType.Name = "cboxCustType"
        Me.cboxCustType.Size = New System.Drawing.Size(184, 21)
        Me.cboxCustType.TabIndex = 5
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(8, 104)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(96, 24)
        Me.Label19.TabIndex = 171
        Me.Label19.Text = "Customer Type"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTime2
        '
        Me.lblTime2.BackColor = System.Drawing.Color.MistyRose
        Me.lblTime2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTime2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTime2.Location = New System.Drawing.Point(384, 328)
        Me.lblTime2.Name = "lblTime2"
        Me.lblTime2.Size = New System.Drawing.Size(48, 21)
        Me.lblTime2.TabIndex = 170
        Me.lblTime2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTime1
        '
        Me.lblTime1.BackColor = System.Drawing.Color.MistyRose
        Me.lblTime1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTime1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTime1.Location = New System.Drawing.Point(384, 304)
        Me.lblTime1.Name = "lblTime1"
        Me.lblTime1.Size = New System.Drawing.Size(48, 21)
        Me.lblTime1.TabIndex = 169
        Me.lblTime1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDate2
        '
        Me.lblDate2.BackColor = System.Drawing.Color.MistyRose
        Me.lblDate2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDate2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDate2.Location = New System.Drawing.Point(290, 327)
        Me.lblDate2.Name = "lblDate2"
        Me.lblDate2.Size = New System.Drawing.Size(88, 21)
        Me.lblDate2.TabIndex = 168
        Me.lblDate2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDate1
        '
        Me.lblDate1.BackColor = System.Drawing.Color.MistyRose
        Me.lblDate1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDate1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDate1.Location = New System.Drawing.Point(290, 304)
        Me.lblDate1.Name = "lblDate1"
        Me.lblDate1.Size = New System.Drawing.Size(88, 21)
        Me.lblDate1.TabIndex = 167
        Me.lblDate1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUpdateBy
        '
        Me.lblUpdateBy.BackColor = System.Drawing.Color.MistyRose
        Me.lblUpdateBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUpdateBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdateBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblUpdateBy.Location = New System.Drawing.Point(100, 327)
        Me.lblUpdateBy.Name = "lblUpdateBy"
        Me.lblUpdateBy.Size = New System.Drawing.Size(184, 21)
        Me.lblUpdateBy.TabIndex = 166
        Me.lblUpdateBy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddedBy
        '
        Me.lblAddedBy.BackColor = System.Drawing.Color.MistyRose
        Me.lblAddedBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAddedBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddedBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAddedBy.Location = New System.Drawing.Point(100, 304)
        Me.lblAddedBy.Name = "lblAddedBy"
        Me.lblAddedBy.Size = New System.Drawing.Size(184, 21)
        Me.lblAddedBy.TabIndex = 165
        Me.lblAddedBy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(4, 325)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(96, 24)
        Me.Label18.TabIndex = 164
        Me.Label18.Text = "Last Update By"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(36, 301)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(64, 24)
        Me.Label17.TabIndex = 163
        Me.Label17.Text = "Added By"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboxOutlet
        '
        Me.cboxOutlet.BackColor = System.Drawing.Color.Honeydew
        Me.cboxOutlet.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxOutlet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxOutlet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxOutlet.Location = New System.Drawing.Point(104, 128)
        Me.cboxOutlet.MaxLength = 25
        Me.cboxOutlet.Name = "cboxOutlet"
        Me.cboxOutlet.Size = New System.Drawing.Size(184, 21)
        Me.cboxOutlet.TabIndex = 6
        '
        'txtPostCode
        '
        Me.txtPostCode.BackColor = System.Drawing.Color.Honeydew
        Me.txtPostCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPostCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPostCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPostCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPostCode.Location = New System.Drawing.Point(424, 128)
        Me.txtPostCode.MaxLength = 10
        Me.txtPostCode.Name = "txtPostCode"
        Me.txtPostCode.Size = New System.Drawing.Size(80, 21)
        Me.txtPostCode.TabIndex = 16
        '
        'cboxStatus
        '
        Me.cboxStatus.BackColor = System.Drawing.Color.Honeydew
        Me.cboxStatus.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxStatus.Location = New System.Drawing.Point(104, 80)
        Me.cboxStatus.MaxLength = 25
        Me.cboxStatus.Name = "cboxStatus"
        Me.cboxStatus.Size = New System.Drawing.Size(96, 21)
        Me.cboxStatus.TabIndex = 4
        '
        'txtAdd5
        '
        Me.txtAdd5.BackColor = System.Drawing.Color.Honeydew
        Me.txtAdd5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdd5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdd5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAdd5.Location = New System.Drawing.Point(424, 104)
        Me.txtAdd5.MaxLength = 50
        Me.txtAdd5.Name = "txtAdd5"
        Me.txtAdd5.Size = New System.Drawing.Size(264, 21)
        Me.txtAdd5.TabIndex = 15
        '
        'txtAdd4
        '
        Me.txtAdd4.BackColor = System.Drawing.Color.Honeydew
        Me.txtAdd4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdd4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdd4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAdd4.Location = New System.Drawing.Point(424, 80)
        Me.txtAdd4.MaxLength = 50
        Me.txtAdd4.Name = "txtAdd4"
        Me.txtAdd4.Size = New System.Drawing.Size(264, 21)
        Me.txtAdd4.TabIndex = 14
        '
        'txtAdd3
        '
        Me.txtAdd3.BackColor = System.Drawing.Color.Honeydew
        Me.txtAdd3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdd3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdd3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAdd3.Location = New System.Drawing.Point(424, 56)
        Me.txtAdd3.MaxLength = 50
        Me.txtAdd3.Name = "txtAdd3"
        Me.txtAdd3.Size = New System.Drawing.Size(264, 21)
        Me.txtAdd3.TabIndex = 13
        '
        'txtAdd2
        '
        Me.txtAdd2.BackColor = System.Drawing.Color.Honeydew
        Me.txtAdd2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdd2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdd2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAdd2.Location = New System.Drawing.Point(424, 32)
        Me.txtAdd2.MaxLength = 50
        Me.txtAdd2.Name = "txtAdd2"
        Me.txtAdd2.Size = New System.Drawing.Size(264, 21)
        Me.txtAdd2.TabIndex = 12
        '
        'txtAdd1
        '
        Me.txtAdd1.BackColor = System.Drawing.Color.Honeydew
        Me.txtAdd1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdd1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdd1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAdd1.Location = New System.Drawing.Point(424, 8)
        Me.txtAdd1.MaxLength = 50
        Me.txtAdd1.Name = "txtAdd1"
        Me.txtAdd1.Size = New System.Drawing.Size(264, 21)
        Me.txtAdd1.TabIndex = 11
        '
        'txtCustNo
        '
        Me.txtCustNo.BackColor = System.Drawing.Color.MistyRose
        Me.txtCustNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustNo.Location = New System.Drawing.Point(104, 32)
        Me.txtCustNo.MaxLength = 10
        Me.txtCustNo.Name = "txtCustNo"
        Me.txtCustNo.ReadOnly = True
        Me.txtCustNo.Size = New System.Drawing.Size(112, 21)
        Me.txtCustNo.TabIndex = 1
        Me.txtCustNo.TabStop = False
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(352, 128)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 24)
        Me.Label16.TabIndex = 156
        Me.Label16.Text = "Post Code"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(544, 128)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 24)
        Me.Label12.TabIndex = 175
        Me.Label12.Text = "Tel No"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label13.Location = New System.Drawing.Point(374, 152)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 24)
        Me.Label13.TabIndex = 176
        Me.Label13.Text = "Fax No"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCreditLimit
        '
        Me.txtCreditLimit.BackColor = System.Drawing.Color.Honeydew
        Me.txtCreditLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCreditLimit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCreditLimit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCreditLimit.Location = New System.Drawing.Point(280, 56)
        Me.txtCreditLimit.MaxLength = 9
        Me.txtCreditLimit.Name = "txtCreditLimit"
        Me.txtCreditLimit.Size = New System.Drawing.Size(80, 21)
        Me.txtCreditLimit.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(8, 80)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 24)
        Me.Label10.TabIndex = 136
        Me.Label10.Text = "Status"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCUSTNO
        '
        Me.lblCUSTNO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCUSTNO.ForeColor = System.Drawing.Color.Firebrick
        Me.lblCUSTNO.Location = New System.Drawing.Point(569, 433)
        Me.lblCUSTNO.Name = "lblCUSTNO"
        Me.lblCUSTNO.Size = New System.Drawing.Size(115, 16)
        Me.lblCUSTNO.TabIndex = 133
        Me.lblCUSTNO.Text = "0"
        Me.lblCUSTNO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCUSTNO.Visible = False
        '
        'lblSYSID
        '
        Me.lblSYSID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSYSID.ForeColor = System.Drawing.Color.Firebrick
        Me.lblSYSID.Location = New System.Drawing.Point(569, 417)
        Me.lblSYSID.Name = "lblSYSID"
        Me.lblSYSID.Size = New System.Drawing.Size(115, 16)
        Me.lblSYSID.TabIndex = 132
        Me.lblSYSID.Text = "0"
        Me.lblSYSID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSYSID.Visible = False
        '
        'txtTelno
        '
        Me.txtTelno.BackColor = System.Drawing.Color.Honeydew
        Me.txtTelno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTelno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTelno.Location = New System.Drawing.Point(592, 128)
        Me.txtTelno.MaxLength = 15
        Me.txtTelno.Name = "txtTelno"
        Me.txtTelno.Size = New System.Drawing.Size(96, 21)
        Me.txtTelno.TabIndex = 17
        '
        'txtAccNo
        '
        Me.txtAccNo.BackColor = System.Drawing.Color.Honeydew
        Me.txtAccNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAccNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAccNo.Location = New System.Drawing.Point(104, 56)
        Me.txtAccNo.MaxLength = 25
        Me.txtAccNo.Name = "txtAccNo"
        Me.txtAccNo.Size = New System.Drawing.Size(112, 21)
        Me.txtAccNo.TabIndex = 1
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label29.Location = New System.Drawing.Point(8, 200)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(96, 24)
        Me.Label29.TabIndex = 203
        Me.Label29.Text = "Source Detail"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label28.Location = New System.Drawing.Point(8, 176)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(96, 24)
        Me.Label28.TabIndex = 202
        Me.Label28.Text = "Source Master"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(8, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 24)
        Me.Label2.TabIndex = 128
        Me.Label2.Text = "Customer No"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(8, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 24)
        Me.Label6.TabIndex = 127
        Me.Label6.Text = "Customer Name"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(8, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 24)
        Me.Label3.TabIndex = 129
        Me.Label3.Text = "Account No"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboxTitle
        '
        Me.cboxTitle.BackColor = System.Drawing.Color.Honeydew
        Me.cboxTitle.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxTitle.ItemHeight = 13
        Me.cboxTitle.Location = New System.Drawing.Point(424, 224)
        Me.cboxTitle.MaxLength = 25
        Me.cboxTitle.Name = "cboxTitle"
        Me.cboxTitle.Size = New System.Drawing.Size(80, 21)
        Me.cboxTitle.TabIndex = 22
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(336, 224)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(88, 24)
        Me.Label26.TabIndex = 199
        Me.Label26.Text = "Contact Title"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContactS
        '
        Me.txtContactS.BackColor = System.Drawing.Color.Honeydew
        Me.txtContactS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContactS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtContactS.Location = New System.Drawing.Point(576, 248)
        Me.txtContactS.MaxLength = 25
        Me.txtContactS.Name = "txtContactS"
        Me.txtContactS.Size = New System.Drawing.Size(112, 21)
        Me.txtContactS.TabIndex = 24
        '
        'txtContactF
        '
        Me.txtContactF.BackColor = System.Drawing.Color.Honeydew
        Me.txtContactF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContactF.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtContactF.Location = New System.Drawing.Point(576, 224)
        Me.txtContactF.MaxLength = 25
        Me.txtContactF.Name = "txtContactF"
        Me.txtContactF.Size = New System.Drawing.Size(112, 21)
        Me.txtContactF.TabIndex = 23
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(504, 224)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(72, 24)
        Me.Label25.TabIndex = 188
        Me.Label25.Text = "ForeName"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMobile
        '
        Me.txtMobile.BackColor = System.Drawing.Color.Honeydew
        Me.txtMobile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMobile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtMobile.Location = New System.Drawing.Point(592, 152)
        Me.txtMobile.MaxLength = 15
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(96, 21)
        Me.txtMobile.TabIndex = 19
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label21.Location = New System.Drawing.Point(532, 152)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(60, 24)
        Me.Label21.TabIndex = 183
        Me.Label21.Text = "Mobile"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustName
        '
        Me.txtCustName.BackColor = System.Drawing.Color.Honeydew
        Me.txtCustName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustName.Location = New System.Drawing.Point(104, 8)
        Me.txtCustName.MaxLength = 50
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.Size = New System.Drawing.Size(256, 21)
        Me.txtCustName.TabIndex = 0
        '
        'txtWeb
        '
        Me.txtWeb.BackColor = System.Drawing.Color.Honeydew
        Me.txtWeb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWeb.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtWeb.Location = New System.Drawing.Point(424, 200)
        Me.txtWeb.MaxLength = 50
        Me.txtWeb.Name = "txtWeb"
        Me.txtWeb.Size = New System.Drawing.Size(264, 21)
        Me.txtWeb.TabIndex = 21
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label15.Location = New System.Drawing.Point(352, 200)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 24)
        Me.Label15.TabIndex = 181
        Me.Label15.Text = "Website"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.Color.Honeydew
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtEmail.Location = New System.Drawing.Point(424, 176)
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(264, 21)
        Me.txtEmail.TabIndex = 20
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label14.Location = New System.Drawing.Point(352, 176)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 24)
        Me.Label14.TabIndex = 179
        Me.Label14.Text = "Email"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFaxno
        '
        Me.txtFaxno.BackColor = System.Drawing.Color.Honeydew
        Me.txtFaxno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFaxno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFaxno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFaxno.Location = New System.Drawing.Point(424, 152)
        Me.txtFaxno.MaxLength = 15
        Me.txtFaxno.Name = "txtFaxno"
        Me.txtFaxno.Size = New System.Drawing.Size(96, 21)
        Me.txtFaxno.TabIndex = 18
        '
        'tpCustDisc
        '
        Me.tpCustDisc.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.tpCustDisc.Controls.Add(Me.pDisc)
        Me.tpCustDisc.Location = New System.Drawing.Point(4, 22)
        Me.tpCustDisc.Name = "tpCustDisc"
        Me.tpCustDisc.Size = New System.Drawing.Size(958, 584)
        Me.tpCustDisc.TabIndex = 1
        Me.tpCustDisc.Text = "Customer Discounts"
        Me.tpCustDisc.UseVisualStyleBackColor = True
        '
        'pDisc
        '
        Me.pDisc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pDisc.Controls.Add(Me.pDiscounts)
        Me.pDisc.Controls.Add(Me.pExclusions)
        Me.pDisc.Controls.Add(Me.Panel5)
        Me.pDisc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pDisc.Location = New System.Drawing.Point(0, 0)
        Me.pDisc.Name = "pDisc"
        Me.pDisc.Size = New System.Drawing.Size(958, 584)
        Me.pDisc.TabIndex = 239
        '
        'pDiscounts
        '
        Me.pDiscounts.Controls.Add(Me.lviewDiscounts)
        Me.pDiscounts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pDiscounts.Location = New System.Drawing.Point(0, 296)
        Me.pDiscounts.Name = "pDiscounts"
        Me.pDiscounts.Size = New System.Drawing.Size(752, 286)
        Me.pDiscounts.TabIndex = 268
        '
        'lviewDiscounts
        '
        Me.lviewDiscounts.BackColor = System.Drawing.Color.MistyRose
        Me.lviewDiscounts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewDiscounts.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Disc, Me.TimeLimitDisc, Me.StartDate, Me.EndDate, Me.OrderTypeDisc, Me.OrderType, Me.OrdTypeID, Me.ProdTypeDisc, Me.ProdType, Me.ProdTypeID, Me.Range, Me.RangeName, Me.RangeID, Me.UserIdAdd, Me.UserIDLM, Me.AddDate, Me.LMDate, Me.ColumnHeader12})
        Me.lviewDiscounts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewDiscounts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewDiscounts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewDiscounts.FullRowSelect = True
        Me.lviewDiscounts.GridLines = True
        Me.lviewDiscounts.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewDiscounts.HideSelection = False
        Me.lviewDiscounts.Location = New System.Drawing.Point(0, 0)
        Me.lviewDiscounts.MultiSelect = False
        Me.lviewDiscounts.Name = "lviewDiscounts"
        Me.lviewDiscounts.Size = New System.Drawing.Size(752, 286)
        Me.lviewDiscounts.TabIndex = 260
        Me.lviewDiscounts.TabStop = False
        Me.lviewDiscounts.UseCompatibleStateImageBehavior = False
        Me.lviewDiscounts.View = System.Windows.Forms.View.Details
        '
        'Disc
        '
        Me.Disc.Text = "Disc%"
        Me.Disc.Width = 50
        '
        'TimeLimitDisc
        '
        Me.TimeLimitDisc.Text = "Time Limit Disc?"
        Me.TimeLimitDisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TimeLimitDisc.Width = 85
        '
        'StartDate
        '
        Me.StartDate.Text = "StartDate"
        Me.StartDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.StartDate.Width = 70
        '
        'EndDate
        '
        Me.EndDate.Text = "EndDate"
        Me.EndDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.EndDate.Width = 70
        '
        'OrderTypeDisc
        '
        Me.OrderTypeDisc.Text = "Order Type Disc?"
        Me.OrderTypeDisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OrderTypeDisc.Width = 95
        '
        'OrderType
        '
        Me.OrderType.Text = "Order Type"
        Me.OrderType.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.OrderType.Width = 80
        '
        'OrdTypeID
        '
        Me.OrdTypeID.Text = "OrdTypeID"
        Me.OrdTypeID.Width = 0
        '
        'ProdTypeDisc
        '
        Me.ProdTypeDisc.Text = "Prod Type Disc?"
        Me.ProdTypeDisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ProdTypeDisc.Width = 90
        '
        'ProdType
        '
        Me.ProdType.Text = "Prod Type"
        Me.ProdType.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ProdType.Width = 65
        '
        'ProdTypeID
        '
        Me.ProdTypeID.Text = "ProdTypeID"
        Me.ProdTypeID.Width = 0
        '
        'Range
        '
        Me.Range.Text = "Range Disc?"
        Me.Range.Width = 70
        '
        'RangeName
        '
        Me.RangeName.Text = "Range"
        '
        'RangeID
        '
        Me.RangeID.Text = "RangeID"
        Me.RangeID.Width = 0
        '
        'UserIdAdd
        '
        Me.UserIdAdd.Text = "UserIDAdd"
        Me.UserIdAdd.Width = 0
        '
        'UserIDLM
        '
        Me.UserIDLM.Text = "UserIDLM"
        Me.UserIDLM.Width = 0
        '
        'AddDate
        '
        Me.AddDate.Text = "AddDate"
        Me.AddDate.Width = 0
        '
        'LMDate
        '
        Me.LMDate.Text = "LMDate"
        Me.LMDate.Width = 0
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "ID"
        Me.ColumnHeader12.Width = 0
        '
        'pExclusions
        '
        Me.pExclusions.Controls.Add(Me.Splitter3)
        Me.pExclusions.Controls.Add(Me.lviewExclusions)
        Me.pExclusions.Controls.Add(Me.btnRemoveExclusions)
        Me.pExclusions.Dock = System.Windows.Forms.DockStyle.Right
        Me.pExclusions.Location = New System.Drawing.Point(752, 296)
        Me.pExclusions.Name = "pExclusions"
        Me.pExclusions.Size = New System.Drawing.Size(204, 286)
        Me.pExclusions.TabIndex = 269
        '
        'Splitter3
        '
        Me.Splitter3.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter3.Location = New System.Drawing.Point(0, 0)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(4, 262)
        Me.Splitter3.TabIndex = 272
        Me.Splitter3.TabStop = False
        '
        'lviewExclusions
        '
        Me.lviewExclusions.BackColor = System.Drawing.Color.MistyRose
        Me.lviewExclusions.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewExclusions.CheckBoxes = True
        Me.lviewExclusions.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader10, Me.ColumnHeader11})
        Me.lviewExclusions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewExclusions.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewExclusions.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewExclusions.FullRowSelect = True
        Me.lviewExclusions.GridLines = True
        Me.lviewExclusions.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewExclusions.HideSelection = False
        Me.lviewExclusions.Location = New System.Drawing.Point(0, 0)
        Me.lviewExclusions.MultiSelect = False
        Me.lviewExclusions.Name = "lviewExclusions"
        Me.lviewExclusions.Size = New System.Drawing.Size(204, 262)
        Me.lviewExclusions.TabIndex = 269
        Me.lviewExclusions.TabStop = False
        Me.lviewExclusions.UseCompatibleStateImageBehavior = False
        Me.lviewExclusions.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Type Code"
        Me.ColumnHeader6.Width = 65
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Description"
        Me.ColumnHeader10.Width = 120
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "ID"
        Me.ColumnHeader11.Width = 0
        '
        'btnRemoveExclusions
        '
        Me.btnRemoveExclusions.BackColor = System.Drawing.Color.White
        Me.btnRemoveExclusions.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRemoveExclusions.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveExclusions.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveExclusions.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRemoveExclusions.ImageIndex = 8
        Me.btnRemoveExclusions.ImageList = Me.ilSmall
        Me.btnRemoveExclusions.Location = New System.Drawing.Point(0, 262)
        Me.btnRemoveExclusions.Name = "btnRemoveExclusions"
        Me.btnRemoveExclusions.Size = New System.Drawing.Size(204, 24)
        Me.btnRemoveExclusions.TabIndex = 271
        Me.btnRemoveExclusions.TabStop = False
        Me.btnRemoveExclusions.Text = "Remove Checked Exclusions"
        Me.btnRemoveExclusions.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemoveExclusions.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.txtDiscModDate)
        Me.Panel5.Controls.Add(Me.txtDiscAddedBy)
        Me.Panel5.Controls.Add(Me.txtDiscModBy)
        Me.Panel5.Controls.Add(Me.Label37)
        Me.Panel5.Controls.Add(Me.txtDiscAddedDate)
        Me.Panel5.Controls.Add(Me.Label36)
        Me.Panel5.Controls.Add(Me.txtDisc)
        Me.Panel5.Controls.Add(Me.Panel7)
        Me.Panel5.Controls.Add(Me.Panel2)
        Me.Panel5.Controls.Add(Me.btnSaveDisc)
        Me.Panel5.Controls.Add(Me.pCopyDiscs)
        Me.Panel5.Controls.Add(Me.Panel3)
        Me.Panel5.Controls.Add(Me.btnUpdateDisc)
        Me.Panel5.Controls.Add(Me.btnRemoveDisc)
        Me.Panel5.Controls.Add(Me.btnAddDisc)
        Me.Panel5.Controls.Add(Me.Panel4)
        Me.Panel5.Controls.Add(Me.Label27)
        Me.Panel5.Controls.Add(Me.Panel1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(956, 296)
        Me.Panel5.TabIndex = 267
        '
        'txtDiscModDate
        '
        Me.txtDiscModDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtDiscModDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDiscModDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiscModDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDiscModDate.Location = New System.Drawing.Point(656, 272)
        Me.txtDiscModDate.MaxLength = 50
        Me.txtDiscModDate.Name = "txtDiscModDate"
        Me.txtDiscModDate.ReadOnly = True
        Me.txtDiscModDate.Size = New System.Drawing.Size(116, 21)
        Me.txtDiscModDate.TabIndex = 261
        Me.txtDiscModDate.TabStop = False
        '
        'txtDiscAddedBy
        '
        Me.txtDiscAddedBy.BackColor = System.Drawing.Color.MistyRose
        Me.txtDiscAddedBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDiscAddedBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiscAddedBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDiscAddedBy.Location = New System.Drawing.Point(80, 272)
        Me.txtDiscAddedBy.MaxLength = 50
        Me.txtDiscAddedBy.Name = "txtDiscAddedBy"
        Me.txtDiscAddedBy.ReadOnly = True
        Me.txtDiscAddedBy.Size = New System.Drawing.Size(165, 21)
        Me.txtDiscAddedBy.TabIndex = 257
        Me.txtDiscAddedBy.TabStop = False
        '
        'txtDiscModBy
        '
        Me.txtDiscModBy.BackColor = System.Drawing.Color.MistyRose
        Me.txtDiscModBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDiscModBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiscModBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDiscModBy.Location = New System.Drawing.Point(488, 272)
        Me.txtDiscModBy.MaxLength = 50
        Me.txtDiscModBy.Name = "txtDiscModBy"
        Me.txtDiscModBy.ReadOnly = True
        Me.txtDiscModBy.Size = New System.Drawing.Size(165, 21)
        Me.txtDiscModBy.TabIndex = 260
        Me.txtDiscModBy.TabStop = False
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Navy
        Me.Label37.Location = New System.Drawing.Point(384, 276)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(104, 16)
        Me.Label37.TabIndex = 259
        Me.Label37.Text = "Last Modified By"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDiscAddedDate
        '
        Me.txtDiscAddedDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtDiscAddedDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDiscAddedDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiscAddedDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDiscAddedDate.Location = New System.Drawing.Point(248, 272)
        Me.txtDiscAddedDate.MaxLength = 50
        Me.txtDiscAddedDate.Name = "txtDiscAddedDate"
        Me.txtDiscAddedDate.ReadOnly = True
        Me.txtDiscAddedDate.Size = New System.Drawing.Size(116, 21)
        Me.txtDiscAddedDate.TabIndex = 258
        Me.txtDiscAddedDate.TabStop = False
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Navy
        Me.Label36.Location = New System.Drawing.Point(16, 276)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(64, 16)
        Me.Label36.TabIndex = 140
        Me.Label36.Text = "Added By"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDisc
        '
        Me.txtDisc.BackColor = System.Drawing.Color.Honeydew
        Me.txtDisc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDisc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDisc.Location = New System.Drawing.Point(16, 16)
        Me.txtDisc.MaxLength = 5
        Me.txtDisc.Name = "txtDisc"
        Me.txtDisc.Size = New System.Drawing.Size(50, 21)
        Me.txtDisc.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.lviewProdTypes)
        Me.Panel7.Controls.Add(Me.chkboxExclude)
        Me.Panel7.Location = New System.Drawing.Point(80, 143)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(550, 90)
        Me.Panel7.TabIndex = 267
        '
        'lviewProdTypes
        '
        Me.lviewProdTypes.BackColor = System.Drawing.Color.MistyRose
        Me.lviewProdTypes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewProdTypes.CheckBoxes = True
        Me.lviewProdTypes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9})
        Me.lviewProdTypes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewProdTypes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewProdTypes.FullRowSelect = True
        Me.lviewProdTypes.GridLines = True
        Me.lviewProdTypes.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewProdTypes.HideSelection = False
        Me.lviewProdTypes.Location = New System.Drawing.Point(168, 0)
        Me.lviewProdTypes.MultiSelect = False
        Me.lviewProdTypes.Name = "lviewProdTypes"
        Me.lviewProdTypes.Size = New System.Drawing.Size(368, 85)
        Me.lviewProdTypes.TabIndex = 268
        Me.lviewProdTypes.TabStop = False
        Me.lviewProdTypes.UseCompatibleStateImageBehavior = False
        Me.lviewProdTypes.View = System.Windows.Forms.View.Details
        Me.lviewProdTypes.Visible = False
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Type Code"
        Me.ColumnHeader7.Width = 65
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Description"
        Me.ColumnHeader8.Width = 150
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "ID"
        Me.ColumnHeader9.Width = 0
        '
        'chkboxExclude
        '
        Me.chkboxExclude.BackColor = System.Drawing.Color.Transparent
        Me.chkboxExclude.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkboxExclude.ForeColor = System.Drawing.Color.Firebrick
        Me.chkboxExclude.Location = New System.Drawing.Point(8, 0)
        Me.chkboxExclude.Name = "chkboxExclude"
        Me.chkboxExclude.Size = New System.Drawing.Size(154, 24)
        Me.chkboxExclude.TabIndex = 268
        Me.chkboxExclude.Text = "Exclude Product Types"
        Me.chkboxExclude.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkboxExclude.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.chkboxProdType)
        Me.Panel2.Controls.Add(Me.pProdTypes)
        Me.Panel2.Location = New System.Drawing.Point(80, 73)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(550, 34)
        Me.Panel2.TabIndex = 258
        '
        'chkboxProdType
        '
        Me.chkboxProdType.BackColor = System.Drawing.Color.Transparent
        Me.chkboxProdType.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkboxProdType.Location = New System.Drawing.Point(0, 0)
        Me.chkboxProdType.Name = "chkboxProdType"
        Me.chkboxProdType.Size = New System.Drawing.Size(162, 22)
        Me.chkboxProdType.TabIndex = 249
        Me.chkboxProdType.Text = "Product Type Discount?"
        Me.chkboxProdType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkboxProdType.UseVisualStyleBackColor = False
        '
        'pProdTypes
        '
        Me.pProdTypes.Controls.Add(Me.lblProdTypeDesc)
        Me.pProdTypes.Controls.Add(Me.cboxProdType)
        Me.pProdTypes.Controls.Add(Me.Label33)
        Me.pProdTypes.Location = New System.Drawing.Point(168, 0)
        Me.pProdTypes.Name = "pProdTypes"
        Me.pProdTypes.Size = New System.Drawing.Size(377, 30)
        Me.pProdTypes.TabIndex = 251
        Me.pProdTypes.Visible = False
        '
        'lblProdTypeDesc
        '
        Me.lblProdTypeDesc.BackColor = System.Drawing.Color.MistyRose
        Me.lblProdTypeDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblProdTypeDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProdTypeDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblProdTypeDesc.Location = New System.Drawing.Point(149, 3)
        Me.lblProdTypeDesc.Name = "lblProdTypeDesc"
        Me.lblProdTypeDesc.Size = New System.Drawing.Size(219, 22)
        Me.lblProdTypeDesc.TabIndex = 248
        Me.lblProdTypeDesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboxProdType
        '
        Me.cboxProdType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxProdType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxProdType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxProdType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxProdType.Location = New System.Drawing.Point(96, 3)
        Me.cboxProdType.MaxLength = 25
        Me.cboxProdType.Name = "cboxProdType"
        Me.cboxProdType.Size = New System.Drawing.Size(52, 21)
        Me.cboxProdType.TabIndex = 4
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Navy
        Me.Label33.Location = New System.Drawing.Point(9, 4)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(85, 21)
        Me.Label33.TabIndex = 138
        Me.Label33.Text = "Product Type"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSaveDisc
        '
        Me.btnSaveDisc.BackColor = System.Drawing.Color.White
        Me.btnSaveDisc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveDisc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveDisc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveDisc.ImageIndex = 0
        Me.btnSaveDisc.ImageList = Me.ilSmall
        Me.btnSaveDisc.Location = New System.Drawing.Point(512, 232)
        Me.btnSaveDisc.Name = "btnSaveDisc"
        Me.btnSaveDisc.Size = New System.Drawing.Size(70, 32)
        Me.btnSaveDisc.TabIndex = 261
        Me.btnSaveDisc.TabStop = False
        Me.btnSaveDisc.Text = "Save Discount Changes"
        Me.btnSaveDisc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveDisc.UseVisualStyleBackColor = False
        Me.btnSaveDisc.Visible = False
        '
        'pCopyDiscs
        '
        Me.pCopyDiscs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pCopyDiscs.Controls.Add(Me.chkboxReplace)
        Me.pCopyDiscs.Controls.Add(Me.cboxCustTypeDisc)
        Me.pCopyDiscs.Controls.Add(Me.pb1)
        Me.pCopyDiscs.Controls.Add(Me.btnCopyDiscToAll)
        Me.pCopyDiscs.Controls.Add(Me.lviewCustResults)
        Me.pCopyDiscs.Controls.Add(Me.btnFindCust)
        Me.pCopyDiscs.Controls.Add(Me.btnCopyDiscToCust)
        Me.pCopyDiscs.Controls.Add(Me.txtCustSearch)
        Me.pCopyDiscs.Controls.Add(Me.Label30)
        Me.pCopyDiscs.Location = New System.Drawing.Point(632, 8)
        Me.pCopyDiscs.Name = "pCopyDiscs"
        Me.pCopyDiscs.Size = New System.Drawing.Size(324, 256)
        Me.pCopyDiscs.TabIndex = 266
        '
        'chkboxReplace
        '
        Me.chkboxReplace.AutoSize = True
        Me.chkboxReplace.BackColor = System.Drawing.Color.Transparent
        Me.chkboxReplace.Location = New System.Drawing.Point(8, 232)
        Me.chkboxReplace.Name = "chkboxReplace"
        Me.chkboxReplace.Size = New System.Drawing.Size(129, 17)
        Me.chkboxReplace.TabIndex = 275
        Me.chkboxReplace.Text = "Replace Discounts"
        Me.chkboxReplace.UseVisualStyleBackColor = False
        '
        'cboxCustTypeDisc
        '
        Me.cboxCustTypeDisc.BackColor = System.Drawing.Color.Honeydew
        Me.cboxCustTypeDisc.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxCustTypeDisc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxCustTypeDisc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxCustTypeDisc.Location = New System.Drawing.Point(152, 232)
        Me.cboxCustTypeDisc.MaxLength = 25
        Me.cboxCustTypeDisc.Name = "cboxCustTypeDisc"
        Me.cboxCustTypeDisc.Size = New System.Drawing.Size(168, 21)
        Me.cboxCustTypeDisc.TabIndex = 274
        '
        'pb1
        '
        Me.pb1.Cursor = System.Windows.Forms.Cursors.Default
        Me.pb1.Location = New System.Drawing.Point(0, 160)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(320, 15)
        Me.pb1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pb1.TabIndex = 273
        Me.pb1.Visible = False
        '
        'btnCopyDiscToAll
        '
        Me.btnCopyDiscToAll.BackColor = System.Drawing.Color.White
        Me.btnCopyDiscToAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyDiscToAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyDiscToAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCopyDiscToAll.Location = New System.Drawing.Point(152, 176)
        Me.btnCopyDiscToAll.Name = "btnCopyDiscToAll"
        Me.btnCopyDiscToAll.Size = New System.Drawing.Size(168, 48)
        Me.btnCopyDiscToAll.TabIndex = 272
        Me.btnCopyDiscToAll.TabStop = False
        Me.btnCopyDiscToAll.Text = "Add Discount Structure to Customer Type"
        Me.btnCopyDiscToAll.UseVisualStyleBackColor = False
        '
        'lviewCustResults
        '
        Me.lviewCustResults.BackColor = System.Drawing.Color.MistyRose
        Me.lviewCustResults.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewCustResults.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lviewCustResults.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewCustResults.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewCustResults.FullRowSelect = True
        Me.lviewCustResults.GridLines = True
        Me.lviewCustResults.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewCustResults.HideSelection = False
        Me.lviewCustResults.Location = New System.Drawing.Point(0, 30)
        Me.lviewCustResults.MultiSelect = False
        Me.lviewCustResults.Name = "lviewCustResults"
        Me.lviewCustResults.Size = New System.Drawing.Size(320, 130)
        Me.lviewCustResults.TabIndex = 265
        Me.lviewCustResults.TabStop = False
        Me.lviewCustResults.UseCompatibleStateImageBehavior = False
        Me.lviewCustResults.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "SYSID"
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Customer Name"
        Me.ColumnHeader2.Width = 280
        '
        'btnFindCust
        '
        Me.btnFindCust.BackColor = System.Drawing.Color.White
        Me.btnFindCust.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindCust.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindCust.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFindCust.ImageIndex = 4
        Me.btnFindCust.ImageList = Me.ilSmall
        Me.btnFindCust.Location = New System.Drawing.Point(239, 6)
        Me.btnFindCust.Name = "btnFindCust"
        Me.btnFindCust.Size = New System.Drawing.Size(62, 21)
        Me.btnFindCust.TabIndex = 268
        Me.btnFindCust.TabStop = False
        Me.btnFindCust.Text = "Find"
        Me.btnFindCust.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFindCust.UseVisualStyleBackColor = False
        '
        'btnCopyDiscToCust
        '
        Me.btnCopyDiscToCust.BackColor = System.Drawing.Color.White
        Me.btnCopyDiscToCust.Enabled = False
        Me.btnCopyDiscToCust.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyDiscToCust.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyDiscToCust.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCopyDiscToCust.Location = New System.Drawing.Point(0, 176)
        Me.btnCopyDiscToCust.Name = "btnCopyDiscToCust"
        Me.btnCopyDiscToCust.Size = New System.Drawing.Size(146, 48)
        Me.btnCopyDiscToCust.TabIndex = 264
        Me.btnCopyDiscToCust.TabStop = False
        Me.btnCopyDiscToCust.Text = "Add Discount Structure to Customer"
        Me.btnCopyDiscToCust.UseVisualStyleBackColor = False
        '
        'txtCustSearch
        '
        Me.txtCustSearch.BackColor = System.Drawing.Color.Honeydew
        Me.txtCustSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustSearch.Location = New System.Drawing.Point(74, 6)
        Me.txtCustSearch.MaxLength = 50
        Me.txtCustSearch.Name = "txtCustSearch"
        Me.txtCustSearch.Size = New System.Drawing.Size(166, 21)
        Me.txtCustSearch.TabIndex = 266
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Navy
        Me.Label30.Location = New System.Drawing.Point(3, 7)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(69, 20)
        Me.Label30.TabIndex = 267
        Me.Label30.Text = "Customer"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.chkboxTimeLimit)
        Me.Panel3.Controls.Add(Me.pDiscDates)
        Me.Panel3.Location = New System.Drawing.Point(80, 8)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(550, 31)
        Me.Panel3.TabIndex = 259
        '
        'chkboxTimeLimit
        '
        Me.chkboxTimeLimit.BackColor = System.Drawing.Color.Transparent
        Me.chkboxTimeLimit.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkboxTimeLimit.Location = New System.Drawing.Point(17, 0)
        Me.chkboxTimeLimit.Name = "chkboxTimeLimit"
        Me.chkboxTimeLimit.Size = New System.Drawing.Size(145, 21)
        Me.chkboxTimeLimit.TabIndex = 239
        Me.chkboxTimeLimit.Text = "Time Limit Discount?"
        Me.chkboxTimeLimit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkboxTimeLimit.UseVisualStyleBackColor = False
        '
        'pDiscDates
        '
        Me.pDiscDates.Controls.Add(Me.dtpStartDate)
        Me.pDiscDates.Controls.Add(Me.dtpEndDate)
        Me.pDiscDates.Controls.Add(Me.Label31)
        Me.pDiscDates.Controls.Add(Me.Label4)
        Me.pDiscDates.Location = New System.Drawing.Point(168, 0)
        Me.pDiscDates.Name = "pDiscDates"
        Me.pDiscDates.Size = New System.Drawing.Size(377, 26)
        Me.pDiscDates.TabIndex = 241
        Me.pDiscDates.Visible = False
        '
        'dtpStartDate
        '
        Me.dtpStartDate.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpStartDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpStartDate.Location = New System.Drawing.Point(72, 0)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.Size = New System.Drawing.Size(96, 21)
        Me.dtpStartDate.TabIndex = 1
        Me.dtpStartDate.TabStop = False
        '
        'dtpEndDate
        '
        Me.dtpEndDate.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpEndDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEndDate.Location = New System.Drawing.Point(240, 0)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.Size = New System.Drawing.Size(96, 21)
        Me.dtpEndDate.TabIndex = 2
        Me.dtpEndDate.TabStop = False
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(176, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(64, 16)
        Me.Label31.TabIndex = 232
        Me.Label31.Text = "End Date"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(3, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 13)
        Me.Label4.TabIndex = 230
        Me.Label4.Text = "Start Date"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnUpdateDisc
        '
        Me.btnUpdateDisc.BackColor = System.Drawing.Color.White
        Me.btnUpdateDisc.Enabled = False
        Me.btnUpdateDisc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdateDisc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateDisc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdateDisc.ImageIndex = 9
        Me.btnUpdateDisc.ImageList = Me.ilSmall
        Me.btnUpdateDisc.Location = New System.Drawing.Point(207, 236)
        Me.btnUpdateDisc.Name = "btnUpdateDisc"
        Me.btnUpdateDisc.Size = New System.Drawing.Size(128, 32)
        Me.btnUpdateDisc.TabIndex = 255
        Me.btnUpdateDisc.TabStop = False
        Me.btnUpdateDisc.Text = "Update Discount"
        Me.btnUpdateDisc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdateDisc.UseVisualStyleBackColor = False
        '
        'btnRemoveDisc
        '
        Me.btnRemoveDisc.BackColor = System.Drawing.Color.White
        Me.btnRemoveDisc.Enabled = False
        Me.btnRemoveDisc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveDisc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveDisc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRemoveDisc.ImageIndex = 8
        Me.btnRemoveDisc.ImageList = Me.ilSmall
        Me.btnRemoveDisc.Location = New System.Drawing.Point(344, 236)
        Me.btnRemoveDisc.Name = "btnRemoveDisc"
        Me.btnRemoveDisc.Size = New System.Drawing.Size(150, 32)
        Me.btnRemoveDisc.TabIndex = 253
        Me.btnRemoveDisc.TabStop = False
        Me.btnRemoveDisc.Text = "Remove Selected Discount"
        Me.btnRemoveDisc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemoveDisc.UseVisualStyleBackColor = False
        '
        'btnAddDisc
        '
        Me.btnAddDisc.BackColor = System.Drawing.Color.White
        Me.btnAddDisc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddDisc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddDisc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddDisc.ImageIndex = 7
        Me.btnAddDisc.ImageList = Me.ilSmall
        Me.btnAddDisc.Location = New System.Drawing.Point(79, 236)
        Me.btnAddDisc.Name = "btnAddDisc"
        Me.btnAddDisc.Size = New System.Drawing.Size(116, 32)
        Me.btnAddDisc.TabIndex = 252
        Me.btnAddDisc.TabStop = False
        Me.btnAddDisc.Text = "Add Discount"
        Me.btnAddDisc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddDisc.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.chkboxRange)
        Me.Panel4.Controls.Add(Me.pRange)
        Me.Panel4.Location = New System.Drawing.Point(80, 106)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(550, 38)
        Me.Panel4.TabIndex = 263
        '
        'chkboxRange
        '
        Me.chkboxRange.BackColor = System.Drawing.Color.Transparent
        Me.chkboxRange.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkboxRange.Location = New System.Drawing.Point(40, 0)
        Me.chkboxRange.Name = "chkboxRange"
        Me.chkboxRange.Size = New System.Drawing.Size(122, 22)
        Me.chkboxRange.TabIndex = 249
        Me.chkboxRange.Text = "Range Discount?"
        Me.chkboxRange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkboxRange.UseVisualStyleBackColor = False
        '
        'pRange
        '
        Me.pRange.Controls.Add(Me.cboxRange)
        Me.pRange.Controls.Add(Me.Label40)
        Me.pRange.Location = New System.Drawing.Point(168, 0)
        Me.pRange.Name = "pRange"
        Me.pRange.Size = New System.Drawing.Size(377, 30)
        Me.pRange.TabIndex = 251
        Me.pRange.Visible = False
        '
        'cboxRange
        '
        Me.cboxRange.BackColor = System.Drawing.Color.Honeydew
        Me.cboxRange.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxRange.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxRange.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxRange.Location = New System.Drawing.Point(96, 3)
        Me.cboxRange.MaxLength = 25
        Me.cboxRange.Name = "cboxRange"
        Me.cboxRange.Size = New System.Drawing.Size(272, 21)
        Me.cboxRange.TabIndex = 4
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Navy
        Me.Label40.Location = New System.Drawing.Point(9, 4)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(85, 21)
        Me.Label40.TabIndex = 138
        Me.Label40.Text = "Range"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(0, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(77, 20)
        Me.Label27.TabIndex = 203
        Me.Label27.Text = "Discount %"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.chkboxOrderType)
        Me.Panel1.Controls.Add(Me.pOrdTypes)
        Me.Panel1.Location = New System.Drawing.Point(80, 38)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(550, 36)
        Me.Panel1.TabIndex = 257
        '
        'chkboxOrderType
        '
        Me.chkboxOrderType.BackColor = System.Drawing.Color.Transparent
        Me.chkboxOrderType.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkboxOrderType.Location = New System.Drawing.Point(9, 0)
        Me.chkboxOrderType.Name = "chkboxOrderType"
        Me.chkboxOrderType.Size = New System.Drawing.Size(153, 22)
        Me.chkboxOrderType.TabIndex = 248
        Me.chkboxOrderType.Text = "Order Type Discount?"
        Me.chkboxOrderType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkboxOrderType.UseVisualStyleBackColor = False
        '
        'pOrdTypes
        '
        Me.pOrdTypes.Controls.Add(Me.Label35)
        Me.pOrdTypes.Controls.Add(Me.cboxOrdType)
        Me.pOrdTypes.Location = New System.Drawing.Point(168, 0)
        Me.pOrdTypes.Name = "pOrdTypes"
        Me.pOrdTypes.Size = New System.Drawing.Size(377, 30)
        Me.pOrdTypes.TabIndex = 250
        Me.pOrdTypes.Visible = False
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Navy
        Me.Label35.Location = New System.Drawing.Point(9, 4)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(84, 21)
        Me.Label35.TabIndex = 139
        Me.Label35.Text = "Order Type"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboxOrdType
        '
        Me.cboxOrdType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxOrdType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxOrdType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxOrdType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxOrdType.Location = New System.Drawing.Point(96, 4)
        Me.cboxOrdType.MaxLength = 25
        Me.cboxOrdType.Name = "cboxOrdType"
        Me.cboxOrdType.Size = New System.Drawing.Size(137, 21)
        Me.cboxOrdType.TabIndex = 3
        '
        'frmCRMCustomers
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(968, 640)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCRMCustomers"
        Me.Text = "frmCustomers"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.tcCustomers.ResumeLayout(False)
        Me.tpCustDetails.ResumeLayout(False)
        Me.pRight.ResumeLayout(False)
        Me.pCustView.ResumeLayout(False)
        CType(Me.pnlCntGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCntGrid.ResumeLayout(False)
        CType(Me.grdRoles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlContTxtBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlContTxtBox.ResumeLayout(False)
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pOpts.ResumeLayout(False)
        Me.pOpts.PerformLayout()
        Me.pCustomers.ResumeLayout(False)
        Me.pCustomers.PerformLayout()
        Me.pControls.ResumeLayout(False)
        Me.pAddTypes.ResumeLayout(False)
        Me.pMoreCusts.ResumeLayout(False)
        Me.tpCustDisc.ResumeLayout(False)
        Me.pDisc.ResumeLayout(False)
        Me.pDiscounts.ResumeLayout(False)
        Me.pExclusions.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pProdTypes.ResumeLayout(False)
        Me.pCopyDiscs.ResumeLayout(False)
        Me.pCopyDiscs.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.pDiscDates.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.pRange.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pOrdTypes.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
