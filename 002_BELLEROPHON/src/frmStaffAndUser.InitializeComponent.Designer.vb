Partial Public Class frmStaffAndUser
    Inherits DevExpress.XtraEditors.XtraForm


    ' -----------------------------
    ' Form Designer
    ' -----------------------------
    <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.gcStaff = New DevExpress.XtraGrid.GridControl
        Me.gvStaff = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.clbFilterOpts = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.rgOpts = New DevExpress.XtraEditors.RadioGroup
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.pUserDetails = New DevExpress.XtraEditors.PanelControl
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.chkUserEnabled = New DevExpress.XtraEditors.CheckEdit
        Me.Barcode1 = New IDAutomation.Windows.Forms.LinearBarCode.Barcode
        Me.btnClearAlerts = New DevExpress.XtraEditors.SimpleButton
        Me.btnPDALogin = New DevExpress.XtraEditors.SimpleButton
        Me.btnUpdateUser = New DevExpress.XtraEditors.SimpleButton
        Me.btnSaveUser = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.cboxAccess = New DevExpress.XtraEditors.ComboBoxEdit
        Me.txtUserName = New DevExpress.XtraEditors.TextEdit
        Me.txtPassword = New DevExpress.XtraEditors.TextEdit
        Me.lblUserName = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.cboxCustType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.pStaffDetails = New DevExpress.XtraEditors.PanelControl
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.btnClear = New DevExpress.XtraEditors.SimpleButton
        Me.btnUpdateStaff = New DevExpress.XtraEditors.SimpleButton
        Me.btnSaveNewStaff = New DevExpress.XtraEditors.SimpleButton
        Me.clboxOpts = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.txtForename = New DevExpress.XtraEditors.TextEdit
        Me.txtSurname = New DevExpress.XtraEditors.TextEdit
        Me.pOutlets = New DevExpress.XtraEditors.PanelControl
        Me.btnAddOutlet = New DevExpress.XtraEditors.SimpleButton
        Me.gcOutlets = New DevExpress.XtraGrid.GridControl
        Me.gvOutlets = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.cboxOutlet = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit
        Me.pbStaffImage = New DevExpress.XtraEditors.PictureEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.cboxDept = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtRole = New DevExpress.XtraEditors.TextEdit
        Me.cboxDivision = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.xtcStaffNew = New DevExpress.XtraTab.XtraTabControl
        Me.xtpStaff = New DevExpress.XtraTab.XtraTabPage
        Me.xtpJobRoles = New DevExpress.XtraTab.XtraTabPage
        Me.xtpCustRole = New DevExpress.XtraTab.XtraTabPage
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem
        Me.bbiReset = New DevExpress.XtraBars.BarButtonItem
        Me.bbiEnable = New DevExpress.XtraBars.BarButtonItem
        Me.bbiDisable = New DevExpress.XtraBars.BarButtonItem
        Me.bbiKick = New DevExpress.XtraBars.BarButtonItem
        Me.bbiCreateUser = New DevExpress.XtraBars.BarButtonItem
        Me.PopupMenu2 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.PopupMenu3 = New DevExpress.XtraBars.PopupMenu(Me.components)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.gcStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.clbFilterOpts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgOpts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.pUserDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pUserDetails.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.chkUserEnabled.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxAccess.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxCustType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pStaffDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pStaffDetails.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.clboxOpts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtForename.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSurname.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pOutlets, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pOutlets.SuspendLayout()
        CType(Me.gcOutlets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvOutlets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxOutlet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbStaffImage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxDept.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRole.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxDivision.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xtcStaffNew, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcStaffNew.SuspendLayout()
        Me.xtpStaff.SuspendLayout()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.gcStaff)
        Me.GroupControl2.Controls.Add(Me.PanelControl1)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(320, 487)
        Me.GroupControl2.TabIndex = 1
        Me.GroupControl2.Text = "Staff Members and their User Details"
        '
        'gcStaff
        '
        Me.gcStaff.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcStaff.EmbeddedNavigator
        '
        Me.gcStaff.EmbeddedNavigator.Name = ""
        Me.gcStaff.Location = New System.Drawing.Point(2, 20)
        Me.gcStaff.MainView = Me.gvStaff
        Me.gcStaff.Name = "gcStaff"
        Me.gcStaff.Size = New System.Drawing.Size(316, 391)
        Me.gcStaff.TabIndex = 93
        Me.gcStaff.TabStop = False
        Me.gcStaff.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvStaff})
        '
        'gvStaff
        '
        Me.gvStaff.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvStaff.GridControl = Me.gcStaff
        Me.gvStaff.Name = "gvStaff"
        Me.gvStaff.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvStaff.OptionsView.ColumnAutoWidth = False
        Me.gvStaff.OptionsView.ShowGroupPanel = False
        Me.gvStaff.OptionsView.ShowIndicator = False
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.clbFilterOpts)
        Me.PanelControl1.Controls.Add(Me.rgOpts)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(2, 411)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(316, 74)
        Me.PanelControl1.TabIndex = 95
        '
        'clbFilterOpts
        '
        Me.clbFilterOpts.CheckOnClick = True
        Me.clbFilterOpts.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.clbFilterOpts.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Hide Enabled Users"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Hide Disabled Users", System.Windows.Forms.CheckState.Checked), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Hide Staff Members with no User Name", System.Windows.Forms.CheckState.Checked)})
        Me.clbFilterOpts.Location = New System.Drawing.Point(0, 0)
        Me.clbFilterOpts.Name = "clbFilterOpts"
        Me.clbFilterOpts.Size = New System.Drawing.Size(316, 55)
        Me.clbFilterOpts.TabIndex = 1
        '
        'rgOpts
        '
        Me.rgOpts.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.rgOpts.Location = New System.Drawing.Point(0, 55)
        Me.rgOpts.Name = "rgOpts"
        Me.rgOpts.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Tick All"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "UnTick All"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Invert Ticks"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Refresh List")})
        Me.rgOpts.Size = New System.Drawing.Size(316, 19)
        Me.rgOpts.TabIndex = 0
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
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GroupControl2)
        Me.SplitContainerControl1.Panel1.MinSize = 320
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.pUserDetails)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.pStaffDetails)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(859, 487)
        Me.SplitContainerControl1.SplitterPosition = 320
        Me.SplitContainerControl1.TabIndex = 2
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'pUserDetails
        '
        Me.pUserDetails.Controls.Add(Me.XtraScrollableControl1)
        Me.pUserDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pUserDetails.Location = New System.Drawing.Point(0, 231)
        Me.pUserDetails.Name = "pUserDetails"
        Me.pUserDetails.Size = New System.Drawing.Size(533, 256)
        Me.pUserDetails.TabIndex = 5
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.chkUserEnabled)
        Me.XtraScrollableControl1.Controls.Add(Me.Barcode1)
        Me.XtraScrollableControl1.Controls.Add(Me.btnClearAlerts)
        Me.XtraScrollableControl1.Controls.Add(Me.btnPDALogin)
        Me.XtraScrollableControl1.Controls.Add(Me.btnUpdateUser)
        Me.XtraScrollableControl1.Controls.Add(Me.btnSaveUser)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl11)
        Me.XtraScrollableControl1.Controls.Add(Me.cboxAccess)
        Me.XtraScrollableControl1.Controls.Add(Me.txtUserName)
        Me.XtraScrollableControl1.Controls.Add(Me.txtPassword)
        Me.XtraScrollableControl1.Controls.Add(Me.lblUserName)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl9)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl10)
        Me.XtraScrollableControl1.Controls.Add(Me.cboxCustType)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 2)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(529, 252)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'chkUserEnabled
        '
        Me.chkUserEnabled.Location = New System.Drawing.Point(193, 58)
        Me.chkUserEnabled.Name = "chkUserEnabled"
        Me.chkUserEnabled.Properties.Caption = "User Enabled"
        Me.chkUserEnabled.Size = New System.Drawing.Size(112, 19)
        Me.chkUserEnabled.TabIndex = 453
        '
        'Barcode1
        '
        Me.Barcode1.ApplyTilde = True
        Me.Barcode1.BackColor = System.Drawing.Color.White
        Me.Barcode1.BarHeightCM = "0.200"
        Me.Barcode1.CaptionAbove = ""
        Me.Barcode1.CaptionBelow = ""
        Me.Barcode1.CaptionBottomAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode1.CaptionBottomColor = System.Drawing.Color.Black
        Me.Barcode1.CaptionBottomSpace = "0.10"
        Me.Barcode1.CaptionFontAbove = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode1.CaptionFontBelow = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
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
        Me.Barcode1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Barcode1.ForeColor = System.Drawing.Color.Black
        Me.Barcode1.LeftMarginCM = "0.100"
        Me.Barcode1.Location = New System.Drawing.Point(248, 15)
        Me.Barcode1.Name = "Barcode1"
        Me.Barcode1.NarrowToWideRatio = "1.1"
        Me.Barcode1.PostnetHeightShort = "0.1270"
        Me.Barcode1.PostnetHeightTall = "0.3226"
        Me.Barcode1.PostnetSpacing = "0.066"
        Me.Barcode1.Resolution = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Resolutions.Dpi200
        Me.Barcode1.ResolutionCustomDPI = "200.00"
        Me.Barcode1.ResolutionPrinterToUse = ""
        Me.Barcode1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Barcode1.RotationAngle = IDAutomation.Windows.Forms.LinearBarCode.Barcode.RotationAngles.ZeroDegrees
        Me.Barcode1.ShowText = False
        Me.Barcode1.ShowTextLocation = IDAutomation.Windows.Forms.LinearBarCode.Barcode.HRTextPositions.Bottom
        Me.Barcode1.Size = New System.Drawing.Size(97, 21)
        Me.Barcode1.SuppSeparationCM = "0.350"
        Me.Barcode1.SymbologyID = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Symbologies.Code128
        Me.Barcode1.TabIndex = 452
        Me.Barcode1.TextFontColor = System.Drawing.Color.Black
        Me.Barcode1.TextMarginCM = "0.100"
        Me.Barcode1.TopMarginCM = "0.200"
        Me.Barcode1.UPCESystem = "1"
        Me.Barcode1.Visible = False
        Me.Barcode1.XDimensionCM = "0.0010"
        Me.Barcode1.XDimensionMILS = "0.4000"
        '
        'btnClearAlerts
        '
        Me.btnClearAlerts.Location = New System.Drawing.Point(310, 83)
        Me.btnClearAlerts.Name = "btnClearAlerts"
        Me.btnClearAlerts.Size = New System.Drawing.Size(148, 24)
        Me.btnClearAlerts.TabIndex = 26
        Me.btnClearAlerts.Text = "Clear User Alerts"
        '
        'btnPDALogin
        '
        Me.btnPDALogin.Location = New System.Drawing.Point(156, 83)
        Me.btnPDALogin.Name = "btnPDALogin"
        Me.btnPDALogin.Size = New System.Drawing.Size(148, 24)
        Me.btnPDALogin.TabIndex = 25
        Me.btnPDALogin.Text = "Create PDA Login"
        '
        'btnUpdateUser
        '
        Me.btnUpdateUser.Location = New System.Drawing.Point(3, 83)
        Me.btnUpdateUser.Name = "btnUpdateUser"
        Me.btnUpdateUser.Size = New System.Drawing.Size(148, 24)
        Me.btnUpdateUser.TabIndex = 24
        Me.btnUpdateUser.Text = "Update User"
        '
        'btnSaveUser
        '
        Me.btnSaveUser.Location = New System.Drawing.Point(2, 83)
        Me.btnSaveUser.Name = "btnSaveUser"
        Me.btnSaveUser.Size = New System.Drawing.Size(149, 24)
        Me.btnSaveUser.TabIndex = 23
        Me.btnSaveUser.Text = "Save New User"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(125, 43)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl11.TabIndex = 22
        Me.LabelControl11.Text = "Access Level"
        '
        'cboxAccess
        '
        Me.cboxAccess.Location = New System.Drawing.Point(124, 57)
        Me.cboxAccess.Name = "cboxAccess"
        Me.cboxAccess.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxAccess.Size = New System.Drawing.Size(62, 20)
        Me.cboxAccess.TabIndex = 21
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(3, 16)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Properties.MaxLength = 15
        Me.txtUserName.Properties.ReadOnly = True
        Me.txtUserName.Size = New System.Drawing.Size(115, 20)
        Me.txtUserName.TabIndex = 15
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(3, 57)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Properties.MaxLength = 15
        Me.txtPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(115, 20)
        Me.txtPassword.TabIndex = 16
        '
        'lblUserName
        '
        Me.lblUserName.Location = New System.Drawing.Point(3, 0)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(52, 13)
        Me.lblUserName.TabIndex = 18
        Me.lblUserName.Text = "User Name"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(3, 42)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl9.TabIndex = 19
        Me.LabelControl9.Text = "Password"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(124, 2)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl10.TabIndex = 20
        Me.LabelControl10.Text = "Customer Type"
        '
        'cboxCustType
        '
        Me.cboxCustType.Location = New System.Drawing.Point(123, 16)
        Me.cboxCustType.Name = "cboxCustType"
        Me.cboxCustType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxCustType.Size = New System.Drawing.Size(116, 20)
        Me.cboxCustType.TabIndex = 17
        '
        'pStaffDetails
        '
        Me.pStaffDetails.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.pStaffDetails.Controls.Add(Me.XtraScrollableControl2)
        Me.pStaffDetails.Dock = System.Windows.Forms.DockStyle.Top
        Me.pStaffDetails.Location = New System.Drawing.Point(0, 0)
        Me.pStaffDetails.Name = "pStaffDetails"
        Me.pStaffDetails.Size = New System.Drawing.Size(533, 231)
        Me.pStaffDetails.TabIndex = 4
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Controls.Add(Me.btnClear)
        Me.XtraScrollableControl2.Controls.Add(Me.btnUpdateStaff)
        Me.XtraScrollableControl2.Controls.Add(Me.btnSaveNewStaff)
        Me.XtraScrollableControl2.Controls.Add(Me.clboxOpts)
        Me.XtraScrollableControl2.Controls.Add(Me.txtForename)
        Me.XtraScrollableControl2.Controls.Add(Me.txtSurname)
        Me.XtraScrollableControl2.Controls.Add(Me.pOutlets)
        Me.XtraScrollableControl2.Controls.Add(Me.LabelControl1)
        Me.XtraScrollableControl2.Controls.Add(Me.txtEmail)
        Me.XtraScrollableControl2.Controls.Add(Me.pbStaffImage)
        Me.XtraScrollableControl2.Controls.Add(Me.LabelControl6)
        Me.XtraScrollableControl2.Controls.Add(Me.LabelControl2)
        Me.XtraScrollableControl2.Controls.Add(Me.cboxDept)
        Me.XtraScrollableControl2.Controls.Add(Me.LabelControl5)
        Me.XtraScrollableControl2.Controls.Add(Me.LabelControl3)
        Me.XtraScrollableControl2.Controls.Add(Me.txtRole)
        Me.XtraScrollableControl2.Controls.Add(Me.cboxDivision)
        Me.XtraScrollableControl2.Controls.Add(Me.LabelControl4)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(2, 2)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(529, 227)
        Me.XtraScrollableControl2.TabIndex = 0
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(246, 199)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(95, 24)
        Me.btnClear.TabIndex = 8
        Me.btnClear.Text = "Clear All Details"
        '
        'btnUpdateStaff
        '
        Me.btnUpdateStaff.Location = New System.Drawing.Point(157, 199)
        Me.btnUpdateStaff.Name = "btnUpdateStaff"
        Me.btnUpdateStaff.Size = New System.Drawing.Size(83, 24)
        Me.btnUpdateStaff.TabIndex = 7
        Me.btnUpdateStaff.Text = "Update"
        '
        'btnSaveNewStaff
        '
        Me.btnSaveNewStaff.Location = New System.Drawing.Point(2, 199)
        Me.btnSaveNewStaff.Name = "btnSaveNewStaff"
        Me.btnSaveNewStaff.Size = New System.Drawing.Size(149, 24)
        Me.btnSaveNewStaff.TabIndex = 6
        Me.btnSaveNewStaff.Text = "Save as New Staff Member"
        '
        'clboxOpts
        '
        Me.clboxOpts.Appearance.Options.UseTextOptions = True
        Me.clboxOpts.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.clboxOpts.CheckOnClick = True
        Me.clboxOpts.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Show Staff Member in Lists in certain screens"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Sales Manager"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Customer Services User"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Can Sell")})
        Me.clboxOpts.Location = New System.Drawing.Point(246, 0)
        Me.clboxOpts.Name = "clboxOpts"
        Me.clboxOpts.Size = New System.Drawing.Size(253, 76)
        Me.clboxOpts.TabIndex = 5
        Me.clboxOpts.TabStop = False
        '
        'txtForename
        '
        Me.txtForename.Location = New System.Drawing.Point(3, 15)
        Me.txtForename.Name = "txtForename"
        Me.txtForename.Properties.MaxLength = 50
        Me.txtForename.Size = New System.Drawing.Size(115, 20)
        Me.txtForename.TabIndex = 0
        '
        'txtSurname
        '
        Me.txtSurname.Location = New System.Drawing.Point(3, 56)
        Me.txtSurname.Name = "txtSurname"
        Me.txtSurname.Properties.MaxLength = 50
        Me.txtSurname.Size = New System.Drawing.Size(115, 20)
        Me.txtSurname.TabIndex = 1
        '
        'pOutlets
        '
        Me.pOutlets.Controls.Add(Me.btnAddOutlet)
        Me.pOutlets.Controls.Add(Me.gcOutlets)
        Me.pOutlets.Controls.Add(Me.LabelControl7)
        Me.pOutlets.Controls.Add(Me.cboxOutlet)
        Me.pOutlets.Location = New System.Drawing.Point(246, 78)
        Me.pOutlets.Name = "pOutlets"
        Me.pOutlets.Size = New System.Drawing.Size(253, 115)
        Me.pOutlets.TabIndex = 7
        Me.pOutlets.Visible = False
        '
        'btnAddOutlet
        '
        Me.btnAddOutlet.Location = New System.Drawing.Point(200, 1)
        Me.btnAddOutlet.Name = "btnAddOutlet"
        Me.btnAddOutlet.Size = New System.Drawing.Size(51, 20)
        Me.btnAddOutlet.TabIndex = 95
        Me.btnAddOutlet.TabStop = False
        Me.btnAddOutlet.Text = "Add"
        '
        'gcOutlets
        '
        Me.gcOutlets.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'gcOutlets.EmbeddedNavigator
        '
        Me.gcOutlets.EmbeddedNavigator.Name = ""
        Me.gcOutlets.Location = New System.Drawing.Point(2, 22)
        Me.gcOutlets.MainView = Me.gvOutlets
        Me.gcOutlets.Name = "gcOutlets"
        Me.gcOutlets.Size = New System.Drawing.Size(249, 91)
        Me.gcOutlets.TabIndex = 94
        Me.gcOutlets.TabStop = False
        Me.gcOutlets.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvOutlets})
        '
        'gvOutlets
        '
        Me.gvOutlets.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvOutlets.GridControl = Me.gcOutlets
        Me.gvOutlets.Name = "gvOutlets"
        Me.gvOutlets.OptionsBehavior.Editable = False
        Me.gvOutlets.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvOutlets.OptionsView.ColumnAutoWidth = False
        Me.gvOutlets.OptionsView.ShowGroupPanel = False
        Me.gvOutlets.OptionsView.ShowIndicator = False
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(5, 4)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl7.TabIndex = 17
        Me.LabelControl7.Text = "Sales Outlet"
        '
        'cboxOutlet
        '
        Me.cboxOutlet.Location = New System.Drawing.Point(69, 1)
        Me.cboxOutlet.Name = "cboxOutlet"
        Me.cboxOutlet.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxOutlet.Size = New System.Drawing.Size(129, 20)
        Me.cboxOutlet.TabIndex = 16
        Me.cboxOutlet.TabStop = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(3, -1)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl1.TabIndex = 10
        Me.LabelControl1.Text = "Forename"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(3, 134)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.MaxLength = 50
        Me.txtEmail.Size = New System.Drawing.Size(237, 20)
        Me.txtEmail.TabIndex = 3
        '
        'pbStaffImage
        '
        Me.pbStaffImage.Location = New System.Drawing.Point(139, 0)
        Me.pbStaffImage.Name = "pbStaffImage"
        Me.BarManager1.SetPopupContextMenu(Me.pbStaffImage, Me.PopupMenu1)
        Me.pbStaffImage.Properties.ShowMenu = False
        Me.pbStaffImage.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.pbStaffImage.Size = New System.Drawing.Size(87, 76)
        Me.pbStaffImage.TabIndex = 8
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(124, 159)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl6.TabIndex = 15
        Me.LabelControl6.Text = "Department"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(3, 41)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl2.TabIndex = 11
        Me.LabelControl2.Text = "Surname"
        '
        'cboxDept
        '
        Me.cboxDept.Location = New System.Drawing.Point(124, 173)
        Me.cboxDept.Name = "cboxDept"
        Me.cboxDept.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxDept.Size = New System.Drawing.Size(116, 20)
        Me.cboxDept.TabIndex = 5
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(3, 159)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl5.TabIndex = 14
        Me.LabelControl5.Text = "Division"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(3, 82)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl3.TabIndex = 12
        Me.LabelControl3.Text = "Job Title"
        '
        'txtRole
        '
        Me.txtRole.Location = New System.Drawing.Point(3, 97)
        Me.txtRole.Name = "txtRole"
        Me.txtRole.Properties.MaxLength = 50
        Me.txtRole.Size = New System.Drawing.Size(237, 20)
        Me.txtRole.TabIndex = 2
        '
        'cboxDivision
        '
        Me.cboxDivision.Location = New System.Drawing.Point(2, 173)
        Me.cboxDivision.Name = "cboxDivision"
        Me.cboxDivision.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxDivision.Size = New System.Drawing.Size(116, 20)
        Me.cboxDivision.TabIndex = 4
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(3, 119)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl4.TabIndex = 13
        Me.LabelControl4.Text = "Email"
        '
        'xtcStaffNew
        '
        Me.xtcStaffNew.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtcStaffNew.AppearancePage.HeaderActive.Options.UseFont = True
        Me.xtcStaffNew.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcStaffNew.Location = New System.Drawing.Point(0, 0)
        Me.xtcStaffNew.Name = "xtcStaffNew"
        Me.xtcStaffNew.SelectedTabPage = Me.xtpStaff
        Me.xtcStaffNew.Size = New System.Drawing.Size(868, 518)
        Me.xtcStaffNew.TabIndex = 3
        Me.xtcStaffNew.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpStaff, Me.xtpJobRoles, Me.xtpCustRole})
        '
        'xtpStaff
        '
        Me.xtpStaff.Controls.Add(Me.SplitContainerControl1)
        Me.xtpStaff.Name = "xtpStaff"
        Me.xtpStaff.Size = New System.Drawing.Size(859, 487)
        Me.xtpStaff.Text = "Staff and User Details"
        '
        'xtpJobRoles
        '
        Me.xtpJobRoles.Name = "xtpJobRoles"
        Me.xtpJobRoles.Size = New System.Drawing.Size(859, 487)
        Me.xtpJobRoles.Text = "Job Roles"
        '
        'xtpCustRole
        '
        Me.xtpCustRole.Name = "xtpCustRole"
        Me.xtpCustRole.Size = New System.Drawing.Size(859, 487)
        Me.xtpCustRole.Text = "Customer Roles"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Add/Change Image..."
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Remove Image"
        Me.BarButtonItem2.Id = 1
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "View Larger Image"
        Me.BarButtonItem3.Id = 2
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem4, Me.BarButtonItem5, Me.BarButtonItem6, Me.bbiReset, Me.bbiEnable, Me.bbiDisable, Me.bbiKick, Me.bbiCreateUser})
        Me.BarManager1.MaxItemId = 16
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "Remove Outlet"
        Me.BarButtonItem4.Id = 3
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "Set as Default"
        Me.BarButtonItem5.Id = 4
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "Set/Unset Code Required"
        Me.BarButtonItem6.Id = 5
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'bbiReset
        '
        Me.bbiReset.Caption = "Reset Ticked Users Login"
        Me.bbiReset.Id = 6
        Me.bbiReset.Name = "bbiReset"
        '
        'bbiEnable
        '
        Me.bbiEnable.Caption = "Enabled Ticked Users"
        Me.bbiEnable.Id = 7
        Me.bbiEnable.Name = "bbiEnable"
        '
        'bbiDisable
        '
        Me.bbiDisable.Caption = "Disable Ticked Users"
        Me.bbiDisable.Id = 8
        Me.bbiDisable.Name = "bbiDisable"
        '
        'bbiKick
        '
        Me.bbiKick.Caption = "Kick Ticked Users"
        Me.bbiKick.Id = 9
        Me.bbiKick.Name = "bbiKick"
        '
        'bbiCreateUser
        '
        Me.bbiCreateUser.Caption = "Create User Name"
        Me.bbiCreateUser.Id = 10
        Me.bbiCreateUser.Name = "bbiCreateUser"
        '
        'PopupMenu2
        '
        Me.PopupMenu2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem5)})
        Me.PopupMenu2.Manager = Me.BarManager1
        Me.PopupMenu2.Name = "PopupMenu2"
        '
        'PopupMenu3
        '
        Me.PopupMenu3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bbiCreateUser), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiReset, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiEnable), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiDisable), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiKick)})
        Me.PopupMenu3.Manager = Me.BarManager1
        Me.PopupMenu3.Name = "PopupMenu3"
        '
        'frmStaffAndUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(868, 518)
        Me.ControlBox = False
        Me.Controls.Add(Me.xtcStaffNew)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmStaffAndUser"
        Me.ShowInTaskbar = False
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.gcStaff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvStaff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.clbFilterOpts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgOpts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.pUserDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pUserDetails.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.PerformLayout()
        CType(Me.chkUserEnabled.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboxAccess.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboxCustType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pStaffDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pStaffDetails.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        Me.XtraScrollableControl2.PerformLayout()
        CType(Me.clboxOpts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtForename.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSurname.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pOutlets, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pOutlets.ResumeLayout(False)
        Me.pOutlets.PerformLayout()
        CType(Me.gcOutlets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvOutlets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboxOutlet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbStaffImage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboxDept.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRole.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboxDivision.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xtcStaffNew, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcStaffNew.ResumeLayout(False)
        Me.xtpStaff.ResumeLayout(False)
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
