Imports BELLEROPHON
Partial Class frmSupps
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
Me.xtcSuppsMain = New DevExpress.XtraTab.XtraTabControl
Me.xtpSuppDetails = New DevExpress.XtraTab.XtraTabPage
Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
Me.xscMain = New DevExpress.XtraEditors.XtraScrollableControl
Me.txtMobile = New DevExpress.XtraEditors.TextEdit
Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl
Me.txtFaxNo = New DevExpress.XtraEditors.TextEdit
Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl
Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl
Me.txtTelNo = New DevExpress.XtraEditors.TextEdit
Me.txtWebsite = New DevExpress.XtraEditors.TextEdit
Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl
Me.txtEmail = New DevExpress.XtraEditors.TextEdit
Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl
Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl
Me.txtPostCode = New DevExpress.XtraEditors.ButtonEdit
Me.txtAdd5 = New DevExpress.XtraEditors.TextEdit
Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl
Me.txtAdd4 = New DevExpress.XtraEditors.TextEdit
Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
Me.txtAdd3 = New DevExpress.XtraEditors.TextEdit
Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
Me.txtAdd2 = New DevExpress.XtraEditors.TextEdit
Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
Me.txtAdd1 = New DevExpress.XtraEditors.TextEdit
Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
Me.lblSUPPCODE = New DevExpress.XtraEditors.LabelControl
Me.lblSYSID = New DevExpress.XtraEditors.LabelControl
Me.lblSuppCount = New DevExpress.XtraEditors.LabelControl
Me.txtUpdateByDT = New DevExpress.XtraEditors.TextEdit
Me.txtAddByDT = New DevExpress.XtraEditors.TextEdit
Me.txtUpdateBy = New DevExpress.XtraEditors.TextEdit
Me.txtAddBy = New DevExpress.XtraEditors.TextEdit
Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
Me.btnNext = New DevExpress.XtraEditors.SimpleButton
Me.btnPrevious = New DevExpress.XtraEditors.SimpleButton
Me.btnUpdate = New DevExpress.XtraEditors.SimpleButton
Me.btnAddNew = New DevExpress.XtraEditors.SimpleButton
Me.btnReset = New DevExpress.XtraEditors.SimpleButton
Me.clbSuppOpts = New DevExpress.XtraEditors.CheckedListBoxControl
Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
Me.txtMinOrdVal = New DevExpress.XtraEditors.TextEdit
Me.txtAccNo = New DevExpress.XtraEditors.TextEdit
Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
Me.txtSuppName = New DevExpress.XtraEditors.TextEdit
Me.txtCreditLimit = New DevExpress.XtraEditors.TextEdit
Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
Me.txtSuppCode = New DevExpress.XtraEditors.TextEdit
Me.txtTurnOverPeriod = New DevExpress.XtraEditors.TextEdit
Me.xtcContacts = New DevExpress.XtraTab.XtraTabControl
Me.xtpContact1 = New DevExpress.XtraTab.XtraTabPage
Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
Me.cboxTitle1 = New DevExpress.XtraEditors.ComboBoxEdit
Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
Me.txtContact1Job = New DevExpress.XtraEditors.TextEdit
Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
Me.txtContact1S = New DevExpress.XtraEditors.TextEdit
Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
Me.txtContact1F = New DevExpress.XtraEditors.TextEdit
Me.xtpContact2 = New DevExpress.XtraTab.XtraTabPage
Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
Me.txtContact2F = New DevExpress.XtraEditors.TextEdit
Me.cboxTitle2 = New DevExpress.XtraEditors.ComboBoxEdit
Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
Me.txtContact2S = New DevExpress.XtraEditors.TextEdit
Me.txtContact2Job = New DevExpress.XtraEditors.TextEdit
Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
Me.txtTurnOverYTD = New DevExpress.XtraEditors.TextEdit
Me.cboxCountryCode = New DevExpress.XtraEditors.ComboBoxEdit
Me.txtTurnOver = New DevExpress.XtraEditors.TextEdit
Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
Me.cboxCurrency = New DevExpress.XtraEditors.ComboBoxEdit
Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
Me.pRight = New DevExpress.XtraEditors.PanelControl
Me.pResults = New DevExpress.XtraEditors.PanelControl
Me.gcSuppRes = New DevExpress.XtraGrid.GridControl
Me.gvSuppRes = New DevExpress.XtraGrid.Views.Grid.GridView
Me.lblResults = New DevExpress.XtraEditors.LabelControl
Me.pSearch = New DevExpress.XtraEditors.PanelControl
Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl
Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl
Me.cboxFuzzy = New DevExpress.XtraEditors.CheckEdit
Me.txtSuppSearch = New DevExpress.XtraEditors.ButtonEdit
Me.xtpSuppDocs = New DevExpress.XtraTab.XtraTabPage
CType(Me.xtcSuppsMain, System.ComponentModel.ISupportInitialize).BeginInit()
Me.xtcSuppsMain.SuspendLayout()
Me.xtpSuppDetails.SuspendLayout()
CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SplitContainerControl1.SuspendLayout()
Me.xscMain.SuspendLayout()
CType(Me.txtMobile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtFaxNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtTelNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtWebsite.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtPostCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtAdd5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtAdd4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtAdd3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtAdd2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtAdd1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
Me.PanelControl2.SuspendLayout()
CType(Me.txtUpdateByDT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtAddByDT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtUpdateBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtAddBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
Me.PanelControl1.SuspendLayout()
CType(Me.clbSuppOpts, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtMinOrdVal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtAccNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtSuppName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtCreditLimit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtSuppCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtTurnOverPeriod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.xtcContacts, System.ComponentModel.ISupportInitialize).BeginInit()
Me.xtcContacts.SuspendLayout()
Me.xtpContact1.SuspendLayout()
CType(Me.cboxTitle1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtContact1Job.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtContact1S.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtContact1F.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
Me.xtpContact2.SuspendLayout()
CType(Me.txtContact2F.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.cboxTitle2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtContact2S.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtContact2Job.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtTurnOverYTD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.cboxCountryCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtTurnOver.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.cboxCurrency.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.pRight, System.ComponentModel.ISupportInitialize).BeginInit()
Me.pRight.SuspendLayout()
CType(Me.pResults, System.ComponentModel.ISupportInitialize).BeginInit()
Me.pResults.SuspendLayout()
CType(Me.gcSuppRes, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.gvSuppRes, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.pSearch, System.ComponentModel.ISupportInitialize).BeginInit()
Me.pSearch.SuspendLayout()
CType(Me.cboxFuzzy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtSuppSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'xtcSuppsMain
'
Me.xtcSuppsMain.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.xtcSuppsMain.AppearancePage.HeaderActive.Options.UseFont = True
Me.xtcSuppsMain.Dock = System.Windows.Forms.DockStyle.Fill
Me.xtcSuppsMain.Location = New System.Drawing.Point(0, 0)
Me.xtcSuppsMain.Name = "xtcSuppsMain"
Me.xtcSuppsMain.SelectedTabPage = Me.xtpSuppDetails
Me.xtcSuppsMain.Size = New System.Drawing.Size(868, 518)
Me.xtcSuppsMain.TabIndex = 0
Me.xtcSuppsMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpSuppDetails, Me.xtpSuppDocs})
'
'xtpSuppDetails
'
Me.xtpSuppDetails.Controls.Add(Me.SplitContainerControl1)
Me.xtpSuppDetails.Name = "xtpSuppDetails"
Me.xtpSuppDetails.Size = New System.Drawing.Size(859, 487)
Me.xtpSuppDetails.Text = "Supplier Details"
'
'SplitContainerControl1
'
Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
Me.SplitContainerControl1.Name = "SplitContainerControl1"
'
'SplitContainerControl1.Panel1
'
Me.SplitContainerControl1.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
Me.SplitContainerControl1.Panel1.Controls.Add(Me.xscMain)
Me.SplitContainerControl1.Panel1.Text = "Panel1"
'
'SplitContainerControl1.Panel2
'
Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
Me.SplitContainerControl1.Panel2.Controls.Add(Me.pRight)
Me.SplitContainerControl1.Panel2.MinSize = 226
Me.SplitContainerControl1.Panel2.Text = "Panel2"
Me.SplitContainerControl1.Size = New System.Drawing.Size(859, 487)
Me.SplitContainerControl1.SplitterPosition = 697
Me.SplitContainerControl1.TabIndex = 8
Me.SplitContainerControl1.Text = "SplitContainerControl1"
'
'xscMain
'
Me.xscMain.Controls.Add(Me.txtMobile)
Me.xscMain.Controls.Add(Me.LabelControl33)
Me.xscMain.Controls.Add(Me.txtFaxNo)
Me.xscMain.Controls.Add(Me.LabelControl29)
Me.xscMain.Controls.Add(Me.LabelControl32)
Me.xscMain.Controls.Add(Me.txtTelNo)
Me.xscMain.Controls.Add(Me.txtWebsite)
Me.xscMain.Controls.Add(Me.LabelControl27)
Me.xscMain.Controls.Add(Me.txtEmail)
Me.xscMain.Controls.Add(Me.LabelControl28)
Me.xscMain.Controls.Add(Me.LabelControl26)
Me.xscMain.Controls.Add(Me.txtPostCode)
Me.xscMain.Controls.Add(Me.txtAdd5)
Me.xscMain.Controls.Add(Me.LabelControl25)
Me.xscMain.Controls.Add(Me.txtAdd4)
Me.xscMain.Controls.Add(Me.LabelControl24)
Me.xscMain.Controls.Add(Me.txtAdd3)
Me.xscMain.Controls.Add(Me.LabelControl23)
Me.xscMain.Controls.Add(Me.txtAdd2)
Me.xscMain.Controls.Add(Me.LabelControl22)
Me.xscMain.Controls.Add(Me.txtAdd1)
Me.xscMain.Controls.Add(Me.LabelControl21)
Me.xscMain.Controls.Add(Me.PanelControl2)
Me.xscMain.Controls.Add(Me.PanelControl1)
Me.xscMain.Controls.Add(Me.clbSuppOpts)
Me.xscMain.Controls.Add(Me.LabelControl20)
Me.xscMain.Controls.Add(Me.txtMinOrdVal)
Me.xscMain.Controls.Add(Me.txtAccNo)
Me.xscMain.Controls.Add(Me.LabelControl19)
Me.xscMain.Controls.Add(Me.txtSuppName)
Me.xscMain.Controls.Add(Me.txtCreditLimit)
Me.xscMain.Controls.Add(Me.LabelControl1)
Me.xscMain.Controls.Add(Me.LabelControl18)
Me.xscMain.Controls.Add(Me.LabelControl2)
Me.xscMain.Controls.Add(Me.LabelControl17)
Me.xscMain.Controls.Add(Me.LabelControl3)
Me.xscMain.Controls.Add(Me.LabelControl16)
Me.xscMain.Controls.Add(Me.txtSuppCode)
Me.xscMain.Controls.Add(Me.txtTurnOverPeriod)
Me.xscMain.Controls.Add(Me.xtcContacts)
Me.xscMain.Controls.Add(Me.txtTurnOverYTD)
Me.xscMain.Controls.Add(Me.cboxCountryCode)
Me.xscMain.Controls.Add(Me.txtTurnOver)
Me.xscMain.Controls.Add(Me.LabelControl4)
Me.xscMain.Controls.Add(Me.cboxCurrency)
Me.xscMain.Controls.Add(Me.LabelControl5)
Me.xscMain.Dock = System.Windows.Forms.DockStyle.Fill
Me.xscMain.Location = New System.Drawing.Point(0, 0)
Me.xscMain.Name = "xscMain"
Me.xscMain.Size = New System.Drawing.Size(627, 487)
Me.xscMain.TabIndex = 0
'
'txtMobile
'
Me.txtMobile.Location = New System.Drawing.Point(218, 275)
Me.txtMobile.Name = "txtMobile"
Me.txtMobile.Properties.MaxLength = 15
Me.txtMobile.Size = New System.Drawing.Size(106, 20)
Me.txtMobile.TabIndex = 13
'
'LabelControl33
'
Me.LabelControl33.Location = New System.Drawing.Point(166, 278)
Me.LabelControl33.Name = "LabelControl33"
Me.LabelControl33.Size = New System.Drawing.Size(46, 13)
Me.LabelControl33.TabIndex = 105
Me.LabelControl33.Text = "Mobile No"
'
'txtFaxNo
'
Me.txtFaxNo.Location = New System.Drawing.Point(218, 249)
Me.txtFaxNo.Name = "txtFaxNo"
Me.txtFaxNo.Properties.MaxLength = 15
Me.txtFaxNo.Size = New System.Drawing.Size(106, 20)
Me.txtFaxNo.TabIndex = 12
'
'LabelControl29
'
Me.LabelControl29.Location = New System.Drawing.Point(182, 226)
Me.LabelControl29.Name = "LabelControl29"
Me.LabelControl29.Size = New System.Drawing.Size(30, 13)
Me.LabelControl29.TabIndex = 101
Me.LabelControl29.Text = "Tel No"
'
'LabelControl32
'
Me.LabelControl32.Location = New System.Drawing.Point(178, 252)
Me.LabelControl32.Name = "LabelControl32"
Me.LabelControl32.Size = New System.Drawing.Size(34, 13)
Me.LabelControl32.TabIndex = 102
Me.LabelControl32.Text = "Fax No"
'
'txtTelNo
'
Me.txtTelNo.Location = New System.Drawing.Point(218, 223)
Me.txtTelNo.Name = "txtTelNo"
Me.txtTelNo.Properties.MaxLength = 15
Me.txtTelNo.Size = New System.Drawing.Size(106, 20)
Me.txtTelNo.TabIndex = 11
'
'txtWebsite
'
Me.txtWebsite.Location = New System.Drawing.Point(83, 329)
Me.txtWebsite.Name = "txtWebsite"
Me.txtWebsite.Properties.MaxLength = 50
Me.txtWebsite.Size = New System.Drawing.Size(241, 20)
Me.txtWebsite.TabIndex = 15
'
'LabelControl27
'
Me.LabelControl27.Location = New System.Drawing.Point(38, 332)
Me.LabelControl27.Name = "LabelControl27"
Me.LabelControl27.Size = New System.Drawing.Size(39, 13)
Me.LabelControl27.TabIndex = 100
Me.LabelControl27.Text = "Website"
'
'txtEmail
'
Me.txtEmail.Location = New System.Drawing.Point(83, 303)
Me.txtEmail.Name = "txtEmail"
Me.txtEmail.Properties.MaxLength = 50
Me.txtEmail.Size = New System.Drawing.Size(241, 20)
Me.txtEmail.TabIndex = 14
'
'LabelControl28
'
Me.LabelControl28.Location = New System.Drawing.Point(51, 306)
Me.LabelControl28.Name = "LabelControl28"
Me.LabelControl28.Size = New System.Drawing.Size(24, 13)
Me.LabelControl28.TabIndex = 98
Me.LabelControl28.Text = "Email"
'
'LabelControl26
'
Me.LabelControl26.Appearance.Options.UseTextOptions = True
Me.LabelControl26.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.LabelControl26.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
Me.LabelControl26.Location = New System.Drawing.Point(4, 225)
Me.LabelControl26.Name = "LabelControl26"
Me.LabelControl26.Size = New System.Drawing.Size(73, 16)
Me.LabelControl26.TabIndex = 96
Me.LabelControl26.Text = "Post Code"
'
'txtPostCode
'
Me.txtPostCode.Location = New System.Drawing.Point(83, 223)
Me.txtPostCode.Name = "txtPostCode"
Me.txtPostCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
Me.txtPostCode.Properties.MaxLength = 10
Me.txtPostCode.Size = New System.Drawing.Size(82, 20)
Me.txtPostCode.TabIndex = 8
'
'txtAdd5
'
Me.txtAdd5.Location = New System.Drawing.Point(83, 197)
Me.txtAdd5.Name = "txtAdd5"
Me.txtAdd5.Properties.MaxLength = 50
Me.txtAdd5.Size = New System.Drawing.Size(241, 20)
Me.txtAdd5.TabIndex = 7
'
'LabelControl25
'
Me.LabelControl25.Location = New System.Drawing.Point(42, 200)
Me.LabelControl25.Name = "LabelControl25"
Me.LabelControl25.Size = New System.Drawing.Size(35, 13)
Me.LabelControl25.TabIndex = 33
Me.LabelControl25.Text = "County"
'
'txtAdd4
'
Me.txtAdd4.Location = New System.Drawing.Point(83, 171)
Me.txtAdd4.Name = "txtAdd4"
Me.txtAdd4.Properties.MaxLength = 50
Me.txtAdd4.Size = New System.Drawing.Size(241, 20)
Me.txtAdd4.TabIndex = 6
'
'LabelControl24
'
Me.LabelControl24.Location = New System.Drawing.Point(51, 174)
Me.LabelControl24.Name = "LabelControl24"
Me.LabelControl24.Size = New System.Drawing.Size(26, 13)
Me.LabelControl24.TabIndex = 31
Me.LabelControl24.Text = "Town"
'
'txtAdd3
'
Me.txtAdd3.Location = New System.Drawing.Point(83, 144)
Me.txtAdd3.Name = "txtAdd3"
Me.txtAdd3.Properties.MaxLength = 50
Me.txtAdd3.Size = New System.Drawing.Size(241, 20)
Me.txtAdd3.TabIndex = 5
'
'LabelControl23
'
Me.LabelControl23.Location = New System.Drawing.Point(41, 147)
Me.LabelControl23.Name = "LabelControl23"
Me.LabelControl23.Size = New System.Drawing.Size(36, 13)
Me.LabelControl23.TabIndex = 29
Me.LabelControl23.Text = "Locality"
'
'txtAdd2
'
Me.txtAdd2.Location = New System.Drawing.Point(83, 117)
Me.txtAdd2.Name = "txtAdd2"
Me.txtAdd2.Properties.MaxLength = 50
Me.txtAdd2.Size = New System.Drawing.Size(241, 20)
Me.txtAdd2.TabIndex = 4
'
'LabelControl22
'
Me.LabelControl22.Location = New System.Drawing.Point(45, 120)
Me.LabelControl22.Name = "LabelControl22"
Me.LabelControl22.Size = New System.Drawing.Size(30, 13)
Me.LabelControl22.TabIndex = 27
Me.LabelControl22.Text = "Street"
'
'txtAdd1
'
Me.txtAdd1.Location = New System.Drawing.Point(83, 92)
Me.txtAdd1.Name = "txtAdd1"
Me.txtAdd1.Properties.MaxLength = 50
Me.txtAdd1.Size = New System.Drawing.Size(241, 20)
Me.txtAdd1.TabIndex = 3
'
'LabelControl21
'
Me.LabelControl21.Location = New System.Drawing.Point(33, 95)
Me.LabelControl21.Name = "LabelControl21"
Me.LabelControl21.Size = New System.Drawing.Size(42, 13)
Me.LabelControl21.TabIndex = 25
Me.LabelControl21.Text = "Property"
'
'PanelControl2
'
Me.PanelControl2.Controls.Add(Me.lblSUPPCODE)
Me.PanelControl2.Controls.Add(Me.lblSYSID)
Me.PanelControl2.Controls.Add(Me.lblSuppCount)
Me.PanelControl2.Controls.Add(Me.txtUpdateByDT)
Me.PanelControl2.Controls.Add(Me.txtAddByDT)
Me.PanelControl2.Controls.Add(Me.txtUpdateBy)
Me.PanelControl2.Controls.Add(Me.txtAddBy)
Me.PanelControl2.Controls.Add(Me.LabelControl7)
Me.PanelControl2.Controls.Add(Me.LabelControl6)
Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Bottom
Me.PanelControl2.Location = New System.Drawing.Point(0, 402)
Me.PanelControl2.Name = "PanelControl2"
Me.PanelControl2.Size = New System.Drawing.Size(627, 53)
Me.PanelControl2.TabIndex = 12
'
'lblSUPPCODE
'
Me.lblSUPPCODE.Location = New System.Drawing.Point(465, 20)
Me.lblSUPPCODE.Name = "lblSUPPCODE"
Me.lblSUPPCODE.Size = New System.Drawing.Size(63, 13)
Me.lblSUPPCODE.TabIndex = 14
Me.lblSUPPCODE.Text = "lblSUPPCODE"
Me.lblSUPPCODE.Visible = False
'
'lblSYSID
'
Me.lblSYSID.Location = New System.Drawing.Point(465, 1)
Me.lblSYSID.Name = "lblSYSID"
Me.lblSYSID.Size = New System.Drawing.Size(39, 13)
Me.lblSYSID.TabIndex = 13
Me.lblSYSID.Text = "lblSYSID"
Me.lblSYSID.Visible = False
'
'lblSuppCount
'
Me.lblSuppCount.Location = New System.Drawing.Point(386, 34)
Me.lblSuppCount.Name = "lblSuppCount"
Me.lblSuppCount.Size = New System.Drawing.Size(52, 13)
Me.lblSuppCount.TabIndex = 11
Me.lblSuppCount.Text = "0 Suppliers"
'
'txtUpdateByDT
'
Me.txtUpdateByDT.Location = New System.Drawing.Point(274, 28)
Me.txtUpdateByDT.Name = "txtUpdateByDT"
Me.txtUpdateByDT.Properties.MaxLength = 40
Me.txtUpdateByDT.Properties.ReadOnly = True
Me.txtUpdateByDT.Size = New System.Drawing.Size(106, 20)
Me.txtUpdateByDT.TabIndex = 9
Me.txtUpdateByDT.TabStop = False
'
'txtAddByDT
'
Me.txtAddByDT.Location = New System.Drawing.Point(274, 2)
Me.txtAddByDT.Name = "txtAddByDT"
Me.txtAddByDT.Properties.MaxLength = 40
Me.txtAddByDT.Properties.ReadOnly = True
Me.txtAddByDT.Size = New System.Drawing.Size(106, 20)
Me.txtAddByDT.TabIndex = 8
Me.txtAddByDT.TabStop = False
'
'txtUpdateBy
'
Me.txtUpdateBy.Location = New System.Drawing.Point(83, 28)
Me.txtUpdateBy.Name = "txtUpdateBy"
Me.txtUpdateBy.Properties.MaxLength = 40
Me.txtUpdateBy.Properties.ReadOnly = True
Me.txtUpdateBy.Size = New System.Drawing.Size(185, 20)
Me.txtUpdateBy.TabIndex = 7
Me.txtUpdateBy.TabStop = False
'
'txtAddBy
'
Me.txtAddBy.Location = New System.Drawing.Point(83, 2)
Me.txtAddBy.Name = "txtAddBy"
Me.txtAddBy.Properties.MaxLength = 40
Me.txtAddBy.Properties.ReadOnly = True
Me.txtAddBy.Size = New System.Drawing.Size(185, 20)
Me.txtAddBy.TabIndex = 6
Me.txtAddBy.TabStop = False
'
'LabelControl7
'
Me.LabelControl7.Location = New System.Drawing.Point(5, 31)
Me.LabelControl7.Name = "LabelControl7"
Me.LabelControl7.Size = New System.Drawing.Size(73, 13)
Me.LabelControl7.TabIndex = 5
Me.LabelControl7.Text = "Last Update By"
'
'LabelControl6
'
Me.LabelControl6.Location = New System.Drawing.Point(32, 5)
Me.LabelControl6.Name = "LabelControl6"
Me.LabelControl6.Size = New System.Drawing.Size(46, 13)
Me.LabelControl6.TabIndex = 4
Me.LabelControl6.Text = "Added By"
'
'PanelControl1
'
Me.PanelControl1.Controls.Add(Me.btnNext)
Me.PanelControl1.Controls.Add(Me.btnPrevious)
Me.PanelControl1.Controls.Add(Me.btnUpdate)
Me.PanelControl1.Controls.Add(Me.btnAddNew)
Me.PanelControl1.Controls.Add(Me.btnReset)
Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
Me.PanelControl1.Location = New System.Drawing.Point(0, 455)
Me.PanelControl1.Name = "PanelControl1"
Me.PanelControl1.Size = New System.Drawing.Size(627, 32)
Me.PanelControl1.TabIndex = 20
'
'btnNext
'
Me.btnNext.Location = New System.Drawing.Point(482, 3)
Me.btnNext.Name = "btnNext"
Me.btnNext.Size = New System.Drawing.Size(93, 26)
Me.btnNext.TabIndex = 25
Me.btnNext.Text = "Move Next >"
'
'btnPrevious
'
Me.btnPrevious.Location = New System.Drawing.Point(383, 3)
Me.btnPrevious.Name = "btnPrevious"
Me.btnPrevious.Size = New System.Drawing.Size(93, 26)
Me.btnPrevious.TabIndex = 24
Me.btnPrevious.Text = "< Move Previous"
'
'btnUpdate
'
Me.btnUpdate.Location = New System.Drawing.Point(136, 3)
Me.btnUpdate.Name = "btnUpdate"
Me.btnUpdate.Size = New System.Drawing.Size(132, 26)
Me.btnUpdate.TabIndex = 22
Me.btnUpdate.Text = "Update Current Supplier"
'
'btnAddNew
'
Me.btnAddNew.Location = New System.Drawing.Point(0, 3)
Me.btnAddNew.Name = "btnAddNew"
Me.btnAddNew.Size = New System.Drawing.Size(132, 26)
Me.btnAddNew.TabIndex = 21
Me.btnAddNew.Text = "Add as New Supplier"
'
'btnReset
'
Me.btnReset.Location = New System.Drawing.Point(274, 3)
Me.btnReset.Name = "btnReset"
Me.btnReset.Size = New System.Drawing.Size(89, 26)
Me.btnReset.TabIndex = 23
Me.btnReset.Text = "Reset Form"
'
'clbSuppOpts
'
Me.clbSuppOpts.CheckOnClick = True
Me.clbSuppOpts.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Require Continuous Master PO Cover Note"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Vatable Supplier", System.Windows.Forms.CheckState.Checked), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Evnotec to Evnotec Supplier"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Internal Supplier")})
Me.clbSuppOpts.Location = New System.Drawing.Point(363, 277)
Me.clbSuppOpts.Name = "clbSuppOpts"
Me.clbSuppOpts.Size = New System.Drawing.Size(243, 72)
Me.clbSuppOpts.TabIndex = 19
'
'LabelControl20
'
Me.LabelControl20.Location = New System.Drawing.Point(376, 169)
Me.LabelControl20.Name = "LabelControl20"
Me.LabelControl20.Size = New System.Drawing.Size(54, 13)
Me.LabelControl20.TabIndex = 22
Me.LabelControl20.Text = "Min Ord Val"
'
'txtMinOrdVal
'
Me.txtMinOrdVal.Location = New System.Drawing.Point(437, 166)
Me.txtMinOrdVal.Name = "txtMinOrdVal"
Me.txtMinOrdVal.Properties.MaxLength = 20
Me.txtMinOrdVal.Size = New System.Drawing.Size(94, 20)
Me.txtMinOrdVal.TabIndex = 18
'
'txtAccNo
'
Me.txtAccNo.Location = New System.Drawing.Point(83, 65)
Me.txtAccNo.Name = "txtAccNo"
Me.txtAccNo.Properties.MaxLength = 14
Me.txtAccNo.Size = New System.Drawing.Size(93, 20)
Me.txtAccNo.TabIndex = 2
'
'LabelControl19
'
Me.LabelControl19.Location = New System.Drawing.Point(377, 143)
Me.LabelControl19.Name = "LabelControl19"
Me.LabelControl19.Size = New System.Drawing.Size(53, 13)
Me.LabelControl19.TabIndex = 20
Me.LabelControl19.Text = "Credit Limit"
'
'txtSuppName
'
Me.txtSuppName.Location = New System.Drawing.Point(83, 12)
Me.txtSuppName.Name = "txtSuppName"
Me.txtSuppName.Properties.MaxLength = 40
Me.txtSuppName.Size = New System.Drawing.Size(185, 20)
Me.txtSuppName.TabIndex = 0
'
'txtCreditLimit
'
Me.txtCreditLimit.Location = New System.Drawing.Point(437, 140)
Me.txtCreditLimit.Name = "txtCreditLimit"
Me.txtCreditLimit.Properties.MaxLength = 14
Me.txtCreditLimit.Size = New System.Drawing.Size(94, 20)
Me.txtCreditLimit.TabIndex = 17
'
'LabelControl1
'
Me.LabelControl1.Location = New System.Drawing.Point(7, 15)
Me.LabelControl1.Name = "LabelControl1"
Me.LabelControl1.Size = New System.Drawing.Size(68, 13)
Me.LabelControl1.TabIndex = 1
Me.LabelControl1.Text = "Supplier Name"
'
'LabelControl18
'
Me.LabelControl18.Appearance.Options.UseTextOptions = True
Me.LabelControl18.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.LabelControl18.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
Me.LabelControl18.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
Me.LabelControl18.Location = New System.Drawing.Point(348, 245)
Me.LabelControl18.Name = "LabelControl18"
Me.LabelControl18.Size = New System.Drawing.Size(82, 26)
Me.LabelControl18.TabIndex = 18
Me.LabelControl18.Text = "Turn Over This Period"
'
'LabelControl2
'
Me.LabelControl2.Location = New System.Drawing.Point(50, 42)
Me.LabelControl2.Name = "LabelControl2"
Me.LabelControl2.Size = New System.Drawing.Size(25, 13)
Me.LabelControl2.TabIndex = 2
Me.LabelControl2.Text = "Code"
'
'LabelControl17
'
Me.LabelControl17.Location = New System.Drawing.Point(359, 225)
Me.LabelControl17.Name = "LabelControl17"
Me.LabelControl17.Size = New System.Drawing.Size(71, 13)
Me.LabelControl17.TabIndex = 17
Me.LabelControl17.Text = "Turn Over YTD"
'
'LabelControl3
'
Me.LabelControl3.Location = New System.Drawing.Point(20, 68)
Me.LabelControl3.Name = "LabelControl3"
Me.LabelControl3.Size = New System.Drawing.Size(55, 13)
Me.LabelControl3.TabIndex = 3
Me.LabelControl3.Text = "Account No"
'
'LabelControl16
'
Me.LabelControl16.Location = New System.Drawing.Point(382, 199)
Me.LabelControl16.Name = "LabelControl16"
Me.LabelControl16.Size = New System.Drawing.Size(49, 13)
Me.LabelControl16.TabIndex = 16
Me.LabelControl16.Text = "Turn Over"
'
'txtSuppCode
'
Me.txtSuppCode.Location = New System.Drawing.Point(83, 39)
Me.txtSuppCode.Name = "txtSuppCode"
Me.txtSuppCode.Properties.MaxLength = 14
Me.txtSuppCode.Size = New System.Drawing.Size(93, 20)
Me.txtSuppCode.TabIndex = 1
'
'txtTurnOverPeriod
'
Me.txtTurnOverPeriod.Location = New System.Drawing.Point(437, 248)
Me.txtTurnOverPeriod.Name = "txtTurnOverPeriod"
Me.txtTurnOverPeriod.Properties.MaxLength = 40
Me.txtTurnOverPeriod.Properties.ReadOnly = True
Me.txtTurnOverPeriod.Size = New System.Drawing.Size(94, 20)
Me.txtTurnOverPeriod.TabIndex = 15
Me.txtTurnOverPeriod.TabStop = False
'
'xtcContacts
'
Me.xtcContacts.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.xtcContacts.AppearancePage.HeaderActive.Options.UseFont = True
Me.xtcContacts.Location = New System.Drawing.Point(363, 12)
Me.xtcContacts.Name = "xtcContacts"
Me.xtcContacts.SelectedTabPage = Me.xtpContact1
Me.xtcContacts.Size = New System.Drawing.Size(243, 113)
Me.xtcContacts.TabIndex = 16
Me.xtcContacts.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpContact1, Me.xtpContact2})
'
'xtpContact1
'
Me.xtpContact1.Controls.Add(Me.LabelControl11)
Me.xtpContact1.Controls.Add(Me.cboxTitle1)
Me.xtpContact1.Controls.Add(Me.LabelControl10)
Me.xtpContact1.Controls.Add(Me.txtContact1Job)
Me.xtpContact1.Controls.Add(Me.LabelControl9)
Me.xtpContact1.Controls.Add(Me.txtContact1S)
Me.xtpContact1.Controls.Add(Me.LabelControl8)
Me.xtpContact1.Controls.Add(Me.txtContact1F)
Me.xtpContact1.Name = "xtpContact1"
Me.xtpContact1.Size = New System.Drawing.Size(234, 82)
Me.xtpContact1.Text = "Contact 1"
'
'LabelControl11
'
Me.LabelControl11.Location = New System.Drawing.Point(45, 5)
Me.LabelControl11.Name = "LabelControl11"
Me.LabelControl11.Size = New System.Drawing.Size(20, 13)
Me.LabelControl11.TabIndex = 9
Me.LabelControl11.Text = "Title"
'
'cboxTitle1
'
Me.cboxTitle1.Location = New System.Drawing.Point(71, 2)
Me.cboxTitle1.Name = "cboxTitle1"
Me.cboxTitle1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
Me.cboxTitle1.Size = New System.Drawing.Size(70, 20)
Me.cboxTitle1.TabIndex = 0
'
'LabelControl10
'
Me.LabelControl10.Location = New System.Drawing.Point(48, 62)
Me.LabelControl10.Name = "LabelControl10"
Me.LabelControl10.Size = New System.Drawing.Size(17, 13)
Me.LabelControl10.TabIndex = 7
Me.LabelControl10.Text = "Job"
'
'txtContact1Job
'
Me.txtContact1Job.Location = New System.Drawing.Point(71, 59)
Me.txtContact1Job.Name = "txtContact1Job"
Me.txtContact1Job.Properties.MaxLength = 20
Me.txtContact1Job.Size = New System.Drawing.Size(149, 20)
Me.txtContact1Job.TabIndex = 3
'
'LabelControl9
'
Me.LabelControl9.Location = New System.Drawing.Point(22, 43)
Me.LabelControl9.Name = "LabelControl9"
Me.LabelControl9.Size = New System.Drawing.Size(43, 13)
Me.LabelControl9.TabIndex = 5
Me.LabelControl9.Text = "SurName"
'
'txtContact1S
'
Me.txtContact1S.Location = New System.Drawing.Point(71, 40)
Me.txtContact1S.Name = "txtContact1S"
Me.txtContact1S.Properties.MaxLength = 20
Me.txtContact1S.Size = New System.Drawing.Size(149, 20)
Me.txtContact1S.TabIndex = 2
'
'LabelControl8
'
Me.LabelControl8.Location = New System.Drawing.Point(16, 24)
Me.LabelControl8.Name = "LabelControl8"
Me.LabelControl8.Size = New System.Drawing.Size(49, 13)
Me.LabelControl8.TabIndex = 3
Me.LabelControl8.Text = "ForeName"
'
'txtContact1F
'
Me.txtContact1F.Location = New System.Drawing.Point(71, 21)
Me.txtContact1F.Name = "txtContact1F"
Me.txtContact1F.Properties.MaxLength = 20
Me.txtContact1F.Size = New System.Drawing.Size(149, 20)
Me.txtContact1F.TabIndex = 1
'
'xtpContact2
'
Me.xtpContact2.Controls.Add(Me.LabelControl12)
Me.xtpContact2.Controls.Add(Me.txtContact2F)
Me.xtpContact2.Controls.Add(Me.cboxTitle2)
Me.xtpContact2.Controls.Add(Me.LabelControl15)
Me.xtpContact2.Controls.Add(Me.LabelControl13)
Me.xtpContact2.Controls.Add(Me.txtContact2S)
Me.xtpContact2.Controls.Add(Me.txtContact2Job)
Me.xtpContact2.Controls.Add(Me.LabelControl14)
Me.xtpContact2.Name = "xtpContact2"
Me.xtpContact2.Size = New System.Drawing.Size(234, 82)
Me.xtpContact2.Text = "Contact 2"
'
'LabelControl12
'
Me.LabelControl12.Location = New System.Drawing.Point(45, 5)
Me.LabelControl12.Name = "LabelControl12"
Me.LabelControl12.Size = New System.Drawing.Size(20, 13)
Me.LabelControl12.TabIndex = 20
Me.LabelControl12.Text = "Title"
'
'txtContact2F
'
Me.txtContact2F.Location = New System.Drawing.Point(71, 21)
Me.txtContact2F.Name = "txtContact2F"
Me.txtContact2F.Properties.MaxLength = 20
Me.txtContact2F.Size = New System.Drawing.Size(149, 20)
Me.txtContact2F.TabIndex = 1
Me.txtContact2F.TabStop = False
'
'cboxTitle2
'
Me.cboxTitle2.Location = New System.Drawing.Point(71, 2)
Me.cboxTitle2.Name = "cboxTitle2"
Me.cboxTitle2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
Me.cboxTitle2.Size = New System.Drawing.Size(70, 20)
Me.cboxTitle2.TabIndex = 0
Me.cboxTitle2.TabStop = False
'
'LabelControl15
'
Me.LabelControl15.Location = New System.Drawing.Point(16, 24)
Me.LabelControl15.Name = "LabelControl15"
Me.LabelControl15.Size = New System.Drawing.Size(49, 13)
Me.LabelControl15.TabIndex = 14
Me.LabelControl15.Text = "ForeName"
'
'LabelControl13
'
Me.LabelControl13.Location = New System.Drawing.Point(48, 62)
Me.LabelControl13.Name = "LabelControl13"
Me.LabelControl13.Size = New System.Drawing.Size(17, 13)
Me.LabelControl13.TabIndex = 18
Me.LabelControl13.Text = "Job"
'
'txtContact2S
'
Me.txtContact2S.Location = New System.Drawing.Point(71, 40)
Me.txtContact2S.Name = "txtContact2S"
Me.txtContact2S.Properties.MaxLength = 20
Me.txtContact2S.Size = New System.Drawing.Size(149, 20)
Me.txtContact2S.TabIndex = 2
Me.txtContact2S.TabStop = False
'
'txtContact2Job
'
Me.txtContact2Job.Location = New System.Drawing.Point(71, 59)
Me.txtContact2Job.Name = "txtContact2Job"
Me.txtContact2Job.Properties.MaxLength = 20
Me.txtContact2Job.Size = New System.Drawing.Size(149, 20)
Me.txtContact2Job.TabIndex = 3
Me.txtContact2Job.TabStop = False
'
'LabelControl14
'
Me.LabelControl14.Location = New System.Drawing.Point(22, 43)
Me.LabelControl14.Name = "LabelControl14"
Me.LabelControl14.Size = New System.Drawing.Size(43, 13)
Me.LabelControl14.TabIndex = 16
Me.LabelControl14.Text = "SurName"
'
'txtTurnOverYTD
'
Me.txtTurnOverYTD.Location = New System.Drawing.Point(437, 222)
Me.txtTurnOverYTD.Name = "txtTurnOverYTD"
Me.txtTurnOverYTD.Properties.MaxLength = 40
Me.txtTurnOverYTD.Properties.ReadOnly = True
Me.txtTurnOverYTD.Size = New System.Drawing.Size(94, 20)
Me.txtTurnOverYTD.TabIndex = 14
Me.txtTurnOverYTD.TabStop = False
'
'cboxCountryCode
'
Me.cboxCountryCode.Location = New System.Drawing.Point(83, 249)
Me.cboxCountryCode.Name = "cboxCountryCode"
Me.cboxCountryCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
Me.cboxCountryCode.Size = New System.Drawing.Size(68, 20)
Me.cboxCountryCode.TabIndex = 9
'
'txtTurnOver
'
Me.txtTurnOver.Location = New System.Drawing.Point(437, 196)
Me.txtTurnOver.Name = "txtTurnOver"
Me.txtTurnOver.Properties.MaxLength = 40
Me.txtTurnOver.Properties.ReadOnly = True
Me.txtTurnOver.Size = New System.Drawing.Size(94, 20)
Me.txtTurnOver.TabIndex = 13
Me.txtTurnOver.TabStop = False
'
'LabelControl4
'
Me.LabelControl4.Location = New System.Drawing.Point(36, 252)
Me.LabelControl4.Name = "LabelControl4"
Me.LabelControl4.Size = New System.Drawing.Size(39, 13)
Me.LabelControl4.TabIndex = 8
Me.LabelControl4.Text = "Country"
'
'cboxCurrency
'
Me.cboxCurrency.Location = New System.Drawing.Point(83, 275)
Me.cboxCurrency.Name = "cboxCurrency"
Me.cboxCurrency.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
Me.cboxCurrency.Size = New System.Drawing.Size(68, 20)
Me.cboxCurrency.TabIndex = 10
'
'LabelControl5
'
Me.LabelControl5.Location = New System.Drawing.Point(31, 278)
Me.LabelControl5.Name = "LabelControl5"
Me.LabelControl5.Size = New System.Drawing.Size(44, 13)
Me.LabelControl5.TabIndex = 10
Me.LabelControl5.Text = "Currency"
'
'pRight
'
Me.pRight.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
Me.pRight.Controls.Add(Me.pResults)
Me.pRight.Controls.Add(Me.pSearch)
Me.pRight.Dock = System.Windows.Forms.DockStyle.Fill
Me.pRight.Location = New System.Drawing.Point(0, 0)
Me.pRight.Name = "pRight"
Me.pRight.Size = New System.Drawing.Size(226, 487)
Me.pRight.TabIndex = 7
'
'pResults
'
Me.pResults.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
Me.pResults.Controls.Add(Me.gcSuppRes)
Me.pResults.Controls.Add(Me.lblResults)
Me.pResults.Dock = System.Windows.Forms.DockStyle.Fill
Me.pResults.Location = New System.Drawing.Point(0, 74)
Me.pResults.Name = "pResults"
Me.pResults.Size = New System.Drawing.Size(226, 413)
Me.pResults.TabIndex = 1
'
'gcSuppRes
'
Me.gcSuppRes.Dock = System.Windows.Forms.DockStyle.Fill
Me.gcSuppRes.EmbeddedNavigator.Name = ""
Me.gcSuppRes.Location = New System.Drawing.Point(0, 13)
Me.gcSuppRes.MainView = Me.gvSuppRes
Me.gcSuppRes.Name = "gcSuppRes"
Me.gcSuppRes.Size = New System.Drawing.Size(226, 400)
Me.gcSuppRes.TabIndex = 90
Me.gcSuppRes.TabStop = False
Me.gcSuppRes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvSuppRes})
'
'gvSuppRes
'
Me.gvSuppRes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
Me.gvSuppRes.GridControl = Me.gcSuppRes
Me.gvSuppRes.Name = "gvSuppRes"
Me.gvSuppRes.OptionsBehavior.Editable = False
Me.gvSuppRes.OptionsSelection.EnableAppearanceFocusedCell = False
Me.gvSuppRes.OptionsView.ColumnAutoWidth = False
Me.gvSuppRes.OptionsView.ShowGroupPanel = False
Me.gvSuppRes.OptionsView.ShowIndicator = False
'
'lblResults
'
Me.lblResults.Dock = System.Windows.Forms.DockStyle.Top
Me.lblResults.Location = New System.Drawing.Point(0, 0)
Me.lblResults.Name = "lblResults"
Me.lblResults.Size = New System.Drawing.Size(39, 13)
Me.lblResults.TabIndex = 91
Me.lblResults.Text = "0 Found"
'
'pSearch
'
Me.pSearch.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
Me.pSearch.Controls.Add(Me.LabelControl30)
Me.pSearch.Controls.Add(Me.LabelControl31)
Me.pSearch.Controls.Add(Me.cboxFuzzy)
Me.pSearch.Controls.Add(Me.txtSuppSearch)
Me.pSearch.Dock = System.Windows.Forms.DockStyle.Top
Me.pSearch.Location = New System.Drawing.Point(0, 0)
Me.pSearch.Name = "pSearch"
Me.pSearch.Size = New System.Drawing.Size(226, 74)
Me.pSearch.TabIndex = 0
'
'LabelControl30
'
Me.LabelControl30.Appearance.Options.UseTextOptions = True
Me.LabelControl30.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
Me.LabelControl30.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
Me.LabelControl30.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
Me.LabelControl30.Dock = System.Windows.Forms.DockStyle.Top
Me.LabelControl30.Location = New System.Drawing.Point(0, 0)
Me.LabelControl30.Name = "LabelControl30"
Me.LabelControl30.Size = New System.Drawing.Size(226, 29)
Me.LabelControl30.TabIndex = 96
Me.LabelControl30.Text = "Find Supplier By Name, Code or Account No"
'
'LabelControl31
'
Me.LabelControl31.Appearance.Options.UseTextOptions = True
Me.LabelControl31.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.LabelControl31.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
Me.LabelControl31.Location = New System.Drawing.Point(2, 33)
Me.LabelControl31.Name = "LabelControl31"
Me.LabelControl31.Size = New System.Drawing.Size(32, 16)
Me.LabelControl31.TabIndex = 94
Me.LabelControl31.Text = "Find"
'
'cboxFuzzy
'
Me.cboxFuzzy.Location = New System.Drawing.Point(38, 54)
Me.cboxFuzzy.Name = "cboxFuzzy"
Me.cboxFuzzy.Properties.Caption = "Use Fuzzy Search"
Me.cboxFuzzy.Size = New System.Drawing.Size(132, 19)
Me.cboxFuzzy.TabIndex = 95
Me.cboxFuzzy.TabStop = False
'
'txtSuppSearch
'
Me.txtSuppSearch.Location = New System.Drawing.Point(40, 31)
Me.txtSuppSearch.Name = "txtSuppSearch"
Me.txtSuppSearch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
Me.txtSuppSearch.Properties.MaxLength = 25
Me.txtSuppSearch.Size = New System.Drawing.Size(175, 20)
Me.txtSuppSearch.TabIndex = 0
Me.txtSuppSearch.TabStop = False
'
'xtpSuppDocs
'
Me.xtpSuppDocs.Name = "xtpSuppDocs"
Me.xtpSuppDocs.Size = New System.Drawing.Size(859, 487)
Me.xtpSuppDocs.Text = "Supplier Documents"
'
'frmSupps
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.ClientSize = New System.Drawing.Size(868, 518)
Me.ControlBox = False
Me.Controls.Add(Me.xtcSuppsMain)
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.Name = "frmSupps"
Me.ShowInTaskbar = False
CType(Me.xtcSuppsMain, System.ComponentModel.ISupportInitialize).EndInit()
Me.xtcSuppsMain.ResumeLayout(False)
Me.xtpSuppDetails.ResumeLayout(False)
CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
Me.SplitContainerControl1.ResumeLayout(False)
Me.xscMain.ResumeLayout(False)
Me.xscMain.PerformLayout()
CType(Me.txtMobile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtFaxNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtTelNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtWebsite.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtPostCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtAdd5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtAdd4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtAdd3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtAdd2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtAdd1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
Me.PanelControl2.ResumeLayout(False)
Me.PanelControl2.PerformLayout()
CType(Me.txtUpdateByDT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtAddByDT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtUpdateBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtAddBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
Me.PanelControl1.ResumeLayout(False)
CType(Me.clbSuppOpts, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtMinOrdVal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtAccNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtSuppName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtCreditLimit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtSuppCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtTurnOverPeriod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.xtcContacts, System.ComponentModel.ISupportInitialize).EndInit()
Me.xtcContacts.ResumeLayout(False)
Me.xtpContact1.ResumeLayout(False)
Me.xtpContact1.PerformLayout()
CType(Me.cboxTitle1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtContact1Job.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtContact1S.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtContact1F.Properties, System.ComponentModel.ISupportInitialize).EndInit()
Me.xtpContact2.ResumeLayout(False)
Me.xtpContact2.PerformLayout()
CType(Me.txtContact2F.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.cboxTitle2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtContact2S.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtContact2Job.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtTurnOverYTD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.cboxCountryCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtTurnOver.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.cboxCurrency.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.pRight, System.ComponentModel.ISupportInitialize).EndInit()
Me.pRight.ResumeLayout(False)
CType(Me.pResults, System.ComponentModel.ISupportInitialize).EndInit()
Me.pResults.ResumeLayout(False)
Me.pResults.PerformLayout()
CType(Me.gcSuppRes, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.gvSuppRes, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.pSearch, System.ComponentModel.ISupportInitialize).EndInit()
Me.pSearch.ResumeLayout(False)
CType(Me.cboxFuzzy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtSuppSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)

End Sub
End Class
