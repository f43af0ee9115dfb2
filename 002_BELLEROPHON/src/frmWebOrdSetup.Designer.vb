Partial Class frmWebOrdSetup
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.gcUser = New DevExpress.XtraGrid.GridControl
        Me.gvUser = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.chkboxShowWebUsers = New DevExpress.XtraEditors.CheckEdit
        Me.cboxDept = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.btnSetAsWebUser = New DevExpress.XtraEditors.SimpleButton
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.pDetails = New DevExpress.XtraEditors.PanelControl
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.gcWebUsers = New DevExpress.XtraGrid.GridControl
        Me.gvWebUsers = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.chkViewPrice = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.chkReadOnly = New DevExpress.XtraEditors.CheckEdit
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl
        Me.btnCopyAccess = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.cboxSales = New DevExpress.XtraEditors.ComboBoxEdit
        Me.gcSales = New DevExpress.XtraGrid.GridControl
        Me.gvSales = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnDelSales = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.btnAddSales = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.lblTemp = New DevExpress.XtraEditors.LabelControl
        Me.txtCustName = New DevExpress.XtraEditors.ButtonEdit
        Me.btnDelOutlet = New DevExpress.XtraEditors.SimpleButton
        Me.btnDelCustType = New DevExpress.XtraEditors.SimpleButton
        Me.btnDelCustName = New DevExpress.XtraEditors.SimpleButton
        Me.gcOutlets = New DevExpress.XtraGrid.GridControl
        Me.gvOutlets = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.gcCustTypes = New DevExpress.XtraGrid.GridControl
        Me.gvCustTypes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnAddOutlet = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddCustType = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddCustName = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.cboxOutlets = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboxCustTypes = New DevExpress.XtraEditors.ComboBoxEdit
        Me.gcCustNames = New DevExpress.XtraGrid.GridControl
        Me.gvCustNames = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.btnDelOrdOutlet = New DevExpress.XtraEditors.SimpleButton
        Me.btnDelOrdCustType = New DevExpress.XtraEditors.SimpleButton
        Me.btnDelOrdUser = New DevExpress.XtraEditors.SimpleButton
        Me.gcOrdOutlets = New DevExpress.XtraGrid.GridControl
        Me.gvOrdOutlets = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.gcOrdCustTypes = New DevExpress.XtraGrid.GridControl
        Me.gvOrdCustTypes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnAddOrdOutlet = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddOrdCustType = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddOrdUser = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.cboxOrdSalesOutlets = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboxOrdCustTypes = New DevExpress.XtraEditors.ComboBoxEdit
        Me.gcOrdUsers = New DevExpress.XtraGrid.GridControl
        Me.gvOrdUsers = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.cboxOrdUsers = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblUser = New DevExpress.XtraEditors.LabelControl
        Me.lblHide = New DevExpress.XtraEditors.LabelControl
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.gcUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.chkboxShowWebUsers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxDept.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pDetails.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.gcWebUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvWebUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.chkViewPrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReadOnly.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.cboxSales.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtCustName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcOutlets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvOutlets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcCustTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvCustTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxOutlets.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxCustTypes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcCustNames, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvCustNames, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.gcOrdOutlets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvOrdOutlets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcOrdCustTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvOrdCustTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxOrdSalesOutlets.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxOrdCustTypes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcOrdUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvOrdUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxOrdUsers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.gcUser)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.pDetails)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.lblHide)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(896, 520)
        Me.SplitContainerControl1.SplitterPosition = 262
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'gcUser
        '
        Me.gcUser.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcUser.EmbeddedNavigator
        '
        Me.gcUser.EmbeddedNavigator.Name = ""
        Me.gcUser.Location = New System.Drawing.Point(0, 0)
        Me.gcUser.MainView = Me.gvUser
        Me.gcUser.Name = "gcUser"
        Me.gcUser.Size = New System.Drawing.Size(262, 403)
        Me.gcUser.TabIndex = 11
        Me.gcUser.TabStop = False
        Me.gcUser.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvUser})
        '
        'gvUser
        '
        Me.gvUser.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvUser.GridControl = Me.gcUser
        Me.gvUser.Name = "gvUser"
        Me.gvUser.OptionsBehavior.Editable = False
        Me.gvUser.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvUser.OptionsView.ColumnAutoWidth = False
        Me.gvUser.OptionsView.ShowGroupPanel = False
        Me.gvUser.OptionsView.ShowIndicator = False
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.chkboxShowWebUsers)
        Me.PanelControl1.Controls.Add(Me.cboxDept)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.btnSetAsWebUser)
        Me.PanelControl1.Controls.Add(Me.btnRefresh)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 403)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(262, 117)
        Me.PanelControl1.TabIndex = 13
        '
        'chkboxShowWebUsers
        '
        Me.chkboxShowWebUsers.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkboxShowWebUsers.Location = New System.Drawing.Point(0, 46)
        Me.chkboxShowWebUsers.Name = "chkboxShowWebUsers"
        Me.chkboxShowWebUsers.Properties.Caption = "Show Only Bellerophon LIVE Users"
        Me.chkboxShowWebUsers.Size = New System.Drawing.Size(262, 19)
        Me.chkboxShowWebUsers.TabIndex = 21
        Me.chkboxShowWebUsers.TabStop = False
        '
        'cboxDept
        '
        Me.cboxDept.Dock = System.Windows.Forms.DockStyle.Top
        Me.cboxDept.Location = New System.Drawing.Point(0, 26)
        Me.cboxDept.Name = "cboxDept"
        Me.cboxDept.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxDept.Size = New System.Drawing.Size(262, 20)
        Me.cboxDept.TabIndex = 14
        Me.cboxDept.TabStop = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl1.Location = New System.Drawing.Point(0, 13)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(149, 13)
        Me.LabelControl1.TabIndex = 15
        Me.LabelControl1.Text = "Show only users in Department"
        '
        'btnSetAsWebUser
        '
        Me.btnSetAsWebUser.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnSetAsWebUser.Location = New System.Drawing.Point(0, 65)
        Me.btnSetAsWebUser.Name = "btnSetAsWebUser"
        Me.btnSetAsWebUser.Size = New System.Drawing.Size(262, 26)
        Me.btnSetAsWebUser.TabIndex = 12
        Me.btnSetAsWebUser.TabStop = False
        Me.btnSetAsWebUser.Text = "Set/Unset Selected User as a Bellerophon LIVE User"
        '
        'btnRefresh
        '
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefresh.Location = New System.Drawing.Point(0, 91)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(262, 26)
        Me.btnRefresh.TabIndex = 11
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh List"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.Yellow
        Me.LabelControl2.Appearance.Options.UseBackColor = True
        Me.LabelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl2.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(161, 13)
        Me.LabelControl2.TabIndex = 16
        Me.LabelControl2.Text = "Indicates a Bellerophon LIVE User"
        '
        'pDetails
        '
        Me.pDetails.Controls.Add(Me.GroupControl3)
        Me.pDetails.Controls.Add(Me.GroupControl4)
        Me.pDetails.Controls.Add(Me.GroupControl2)
        Me.pDetails.Controls.Add(Me.GroupControl1)
        Me.pDetails.Controls.Add(Me.lblUser)
        Me.pDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pDetails.Location = New System.Drawing.Point(0, 0)
        Me.pDetails.Name = "pDetails"
        Me.pDetails.Size = New System.Drawing.Size(628, 520)
        Me.pDetails.TabIndex = 5
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.gcWebUsers)
        Me.GroupControl3.Controls.Add(Me.PanelControl2)
        Me.GroupControl3.Controls.Add(Me.PanelControl6)
        Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl3.Location = New System.Drawing.Point(2, 443)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.ShowCaption = False
        Me.GroupControl3.Size = New System.Drawing.Size(624, 69)
        Me.GroupControl3.TabIndex = 3
        Me.GroupControl3.Text = "Other Options"
        '
        'gcWebUsers
        '
        '
        'gcWebUsers.EmbeddedNavigator
        '
        Me.gcWebUsers.EmbeddedNavigator.Name = ""
        Me.gcWebUsers.Location = New System.Drawing.Point(112, 2)
        Me.gcWebUsers.MainView = Me.gvWebUsers
        Me.gcWebUsers.Name = "gcWebUsers"
        Me.gcWebUsers.Size = New System.Drawing.Size(174, 65)
        Me.gcWebUsers.TabIndex = 46
        Me.gcWebUsers.TabStop = False
        Me.gcWebUsers.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvWebUsers})
        '
        'gvWebUsers
        '
        Me.gvWebUsers.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvWebUsers.GridControl = Me.gcWebUsers
        Me.gvWebUsers.Name = "gvWebUsers"
        Me.gvWebUsers.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvWebUsers.OptionsView.ColumnAutoWidth = False
        Me.gvWebUsers.OptionsView.ShowColumnHeaders = False
        Me.gvWebUsers.OptionsView.ShowGroupPanel = False
        Me.gvWebUsers.OptionsView.ShowIndicator = False
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.chkViewPrice)
        Me.PanelControl2.Controls.Add(Me.LabelControl10)
        Me.PanelControl2.Controls.Add(Me.chkReadOnly)
        Me.PanelControl2.Location = New System.Drawing.Point(2, 2)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(110, 65)
        Me.PanelControl2.TabIndex = 47
        '
        'chkViewPrice
        '
        Me.chkViewPrice.EditValue = True
        Me.chkViewPrice.Location = New System.Drawing.Point(-2, 41)
        Me.chkViewPrice.Name = "chkViewPrice"
        Me.chkViewPrice.Properties.Caption = "View Pricing"
        Me.chkViewPrice.Size = New System.Drawing.Size(105, 19)
        Me.chkViewPrice.TabIndex = 45
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(2, 2)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl10.TabIndex = 44
        Me.LabelControl10.Text = "Other Options"
        '
        'chkReadOnly
        '
        Me.chkReadOnly.Location = New System.Drawing.Point(-2, 21)
        Me.chkReadOnly.Name = "chkReadOnly"
        Me.chkReadOnly.Properties.Caption = "Read Only User"
        Me.chkReadOnly.Size = New System.Drawing.Size(105, 19)
        Me.chkReadOnly.TabIndex = 21
        '
        'PanelControl6
        '
        Me.PanelControl6.Controls.Add(Me.btnCopyAccess)
        Me.PanelControl6.Controls.Add(Me.LabelControl11)
        Me.PanelControl6.Location = New System.Drawing.Point(285, 2)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(290, 65)
        Me.PanelControl6.TabIndex = 45
        '
        'btnCopyAccess
        '
        Me.btnCopyAccess.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnCopyAccess.Location = New System.Drawing.Point(2, 2)
        Me.btnCopyAccess.Name = "btnCopyAccess"
        Me.btnCopyAccess.Size = New System.Drawing.Size(286, 26)
        Me.btnCopyAccess.TabIndex = 20
        Me.btnCopyAccess.Text = "Copy current Users Access to the ticked users"
        '
        'LabelControl11
        '
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl11.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelControl11.Location = New System.Drawing.Point(2, 37)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(286, 26)
        Me.LabelControl11.TabIndex = 22
        Me.LabelControl11.Text = "Please note this will remove the access for the user being copied to and replace " & _
            "it with the current users access."
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.cboxSales)
        Me.GroupControl4.Controls.Add(Me.gcSales)
        Me.GroupControl4.Controls.Add(Me.btnDelSales)
        Me.GroupControl4.Controls.Add(Me.LabelControl9)
        Me.GroupControl4.Controls.Add(Me.btnAddSales)
        Me.GroupControl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl4.Location = New System.Drawing.Point(2, 368)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(624, 75)
        Me.GroupControl4.TabIndex = 2
        Me.GroupControl4.Text = "People this user can assign orders to"
        '
        'cboxSales
        '
        Me.cboxSales.Location = New System.Drawing.Point(88, 23)
        Me.cboxSales.Name = "cboxSales"
        Me.cboxSales.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxSales.Size = New System.Drawing.Size(191, 20)
        Me.cboxSales.TabIndex = 18
        '
        'gcSales
        '
        '
        'gcSales.EmbeddedNavigator
        '
        Me.gcSales.EmbeddedNavigator.Name = ""
        Me.gcSales.Location = New System.Drawing.Point(325, 23)
        Me.gcSales.MainView = Me.gvSales
        Me.gcSales.Name = "gcSales"
        Me.gcSales.Size = New System.Drawing.Size(250, 45)
        Me.gcSales.TabIndex = 53
        Me.gcSales.TabStop = False
        Me.gcSales.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvSales})
        '
        'gvSales
        '
        Me.gvSales.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvSales.GridControl = Me.gcSales
        Me.gvSales.Name = "gvSales"
        Me.gvSales.OptionsBehavior.Editable = False
        Me.gvSales.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvSales.OptionsView.ColumnAutoWidth = False
        Me.gvSales.OptionsView.ShowColumnHeaders = False
        Me.gvSales.OptionsView.ShowGroupPanel = False
        Me.gvSales.OptionsView.ShowIndicator = False
        '
        'btnDelSales
        '
        Me.btnDelSales.Location = New System.Drawing.Point(285, 47)
        Me.btnDelSales.Name = "btnDelSales"
        Me.btnDelSales.Size = New System.Drawing.Size(34, 20)
        Me.btnDelSales.TabIndex = 20
        Me.btnDelSales.Text = "<"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.Location = New System.Drawing.Point(4, 18)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(94, 30)
        Me.LabelControl9.TabIndex = 54
        Me.LabelControl9.Text = "Sales Person / Contact Person"
        '
        'btnAddSales
        '
        Me.btnAddSales.Location = New System.Drawing.Point(285, 23)
        Me.btnAddSales.Name = "btnAddSales"
        Me.btnAddSales.Size = New System.Drawing.Size(34, 20)
        Me.btnAddSales.TabIndex = 19
        Me.btnAddSales.Text = ">"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.lblTemp)
        Me.GroupControl2.Controls.Add(Me.txtCustName)
        Me.GroupControl2.Controls.Add(Me.btnDelOutlet)
        Me.GroupControl2.Controls.Add(Me.btnDelCustType)
        Me.GroupControl2.Controls.Add(Me.btnDelCustName)
        Me.GroupControl2.Controls.Add(Me.gcOutlets)
        Me.GroupControl2.Controls.Add(Me.gcCustTypes)
        Me.GroupControl2.Controls.Add(Me.btnAddOutlet)
        Me.GroupControl2.Controls.Add(Me.btnAddCustType)
        Me.GroupControl2.Controls.Add(Me.btnAddCustName)
        Me.GroupControl2.Controls.Add(Me.LabelControl6)
        Me.GroupControl2.Controls.Add(Me.LabelControl7)
        Me.GroupControl2.Controls.Add(Me.LabelControl8)
        Me.GroupControl2.Controls.Add(Me.cboxOutlets)
        Me.GroupControl2.Controls.Add(Me.cboxCustTypes)
        Me.GroupControl2.Controls.Add(Me.gcCustNames)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl2.Location = New System.Drawing.Point(2, 195)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(624, 173)
        Me.GroupControl2.TabIndex = 1
        Me.GroupControl2.Text = "Customer/Delivery Filter (Define the customers the user can search for)"
        '
        'lblTemp
        '
        Me.lblTemp.Location = New System.Drawing.Point(93, 49)
        Me.lblTemp.Name = "lblTemp"
        Me.lblTemp.Size = New System.Drawing.Size(6, 13)
        Me.lblTemp.TabIndex = 52
        Me.lblTemp.Text = "0"
        Me.lblTemp.Visible = False
        '
        'txtCustName
        '
        Me.txtCustName.Location = New System.Drawing.Point(88, 23)
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtCustName.Size = New System.Drawing.Size(191, 20)
        Me.txtCustName.TabIndex = 9
        '
        'btnDelOutlet
        '
        Me.btnDelOutlet.Location = New System.Drawing.Point(285, 148)
        Me.btnDelOutlet.Name = "btnDelOutlet"
        Me.btnDelOutlet.Size = New System.Drawing.Size(34, 20)
        Me.btnDelOutlet.TabIndex = 17
        Me.btnDelOutlet.Text = "<"
        '
        'btnDelCustType
        '
        Me.btnDelCustType.Location = New System.Drawing.Point(285, 97)
        Me.btnDelCustType.Name = "btnDelCustType"
        Me.btnDelCustType.Size = New System.Drawing.Size(34, 20)
        Me.btnDelCustType.TabIndex = 14
        Me.btnDelCustType.Text = "<"
        '
        'btnDelCustName
        '
        Me.btnDelCustName.Location = New System.Drawing.Point(285, 46)
        Me.btnDelCustName.Name = "btnDelCustName"
        Me.btnDelCustName.Size = New System.Drawing.Size(34, 20)
        Me.btnDelCustName.TabIndex = 11
        Me.btnDelCustName.Text = "<"
        '
        'gcOutlets
        '
        '
        'gcOutlets.EmbeddedNavigator
        '
        Me.gcOutlets.EmbeddedNavigator.Name = ""
        Me.gcOutlets.Location = New System.Drawing.Point(325, 123)
        Me.gcOutlets.MainView = Me.gvOutlets
        Me.gcOutlets.Name = "gcOutlets"
        Me.gcOutlets.Size = New System.Drawing.Size(250, 45)
        Me.gcOutlets.TabIndex = 50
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
        Me.gvOutlets.OptionsView.ShowColumnHeaders = False
        Me.gvOutlets.OptionsView.ShowGroupPanel = False
        Me.gvOutlets.OptionsView.ShowIndicator = False
        '
        'gcCustTypes
        '
        '
        'gcCustTypes.EmbeddedNavigator
        '
        Me.gcCustTypes.EmbeddedNavigator.Name = ""
        Me.gcCustTypes.Location = New System.Drawing.Point(325, 72)
        Me.gcCustTypes.MainView = Me.gvCustTypes
        Me.gcCustTypes.Name = "gcCustTypes"
        Me.gcCustTypes.Size = New System.Drawing.Size(250, 45)
        Me.gcCustTypes.TabIndex = 49
        Me.gcCustTypes.TabStop = False
        Me.gcCustTypes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvCustTypes})
        '
        'gvCustTypes
        '
        Me.gvCustTypes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvCustTypes.GridControl = Me.gcCustTypes
        Me.gvCustTypes.Name = "gvCustTypes"
        Me.gvCustTypes.OptionsBehavior.Editable = False
        Me.gvCustTypes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvCustTypes.OptionsView.ColumnAutoWidth = False
        Me.gvCustTypes.OptionsView.ShowColumnHeaders = False
        Me.gvCustTypes.OptionsView.ShowGroupPanel = False
        Me.gvCustTypes.OptionsView.ShowIndicator = False
        '
        'btnAddOutlet
        '
        Me.btnAddOutlet.Location = New System.Drawing.Point(285, 123)
        Me.btnAddOutlet.Name = "btnAddOutlet"
        Me.btnAddOutlet.Size = New System.Drawing.Size(34, 20)
        Me.btnAddOutlet.TabIndex = 16
        Me.btnAddOutlet.Text = ">"
        '
        'btnAddCustType
        '
        Me.btnAddCustType.Location = New System.Drawing.Point(285, 72)
        Me.btnAddCustType.Name = "btnAddCustType"
        Me.btnAddCustType.Size = New System.Drawing.Size(34, 20)
        Me.btnAddCustType.TabIndex = 13
        Me.btnAddCustType.Text = ">"
        '
        'btnAddCustName
        '
        Me.btnAddCustName.Location = New System.Drawing.Point(285, 22)
        Me.btnAddCustName.Name = "btnAddCustName"
        Me.btnAddCustName.Size = New System.Drawing.Size(34, 20)
        Me.btnAddCustName.TabIndex = 10
        Me.btnAddCustName.Text = ">"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(5, 127)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl6.TabIndex = 45
        Me.LabelControl6.Text = "Sales Outlets"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(4, 76)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(78, 13)
        Me.LabelControl7.TabIndex = 44
        Me.LabelControl7.Text = "Customer Types"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(5, 26)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl8.TabIndex = 43
        Me.LabelControl8.Text = "Customer"
        '
        'cboxOutlets
        '
        Me.cboxOutlets.Location = New System.Drawing.Point(88, 124)
        Me.cboxOutlets.Name = "cboxOutlets"
        Me.cboxOutlets.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxOutlets.Size = New System.Drawing.Size(191, 20)
        Me.cboxOutlets.TabIndex = 15
        '
        'cboxCustTypes
        '
        Me.cboxCustTypes.Location = New System.Drawing.Point(88, 73)
        Me.cboxCustTypes.Name = "cboxCustTypes"
        Me.cboxCustTypes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxCustTypes.Size = New System.Drawing.Size(191, 20)
        Me.cboxCustTypes.TabIndex = 12
        '
        'gcCustNames
        '
        '
        'gcCustNames.EmbeddedNavigator
        '
        Me.gcCustNames.EmbeddedNavigator.Name = ""
        Me.gcCustNames.Location = New System.Drawing.Point(325, 23)
        Me.gcCustNames.MainView = Me.gvCustNames
        Me.gcCustNames.Name = "gcCustNames"
        Me.gcCustNames.Size = New System.Drawing.Size(250, 45)
        Me.gcCustNames.TabIndex = 40
        Me.gcCustNames.TabStop = False
        Me.gcCustNames.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvCustNames})
        '
        'gvCustNames
        '
        Me.gvCustNames.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvCustNames.GridControl = Me.gcCustNames
        Me.gvCustNames.Name = "gvCustNames"
        Me.gvCustNames.OptionsBehavior.Editable = False
        Me.gvCustNames.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvCustNames.OptionsView.ShowColumnHeaders = False
        Me.gvCustNames.OptionsView.ShowGroupPanel = False
        Me.gvCustNames.OptionsView.ShowIndicator = False
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.btnDelOrdOutlet)
        Me.GroupControl1.Controls.Add(Me.btnDelOrdCustType)
        Me.GroupControl1.Controls.Add(Me.btnDelOrdUser)
        Me.GroupControl1.Controls.Add(Me.gcOrdOutlets)
        Me.GroupControl1.Controls.Add(Me.gcOrdCustTypes)
        Me.GroupControl1.Controls.Add(Me.btnAddOrdOutlet)
        Me.GroupControl1.Controls.Add(Me.btnAddOrdCustType)
        Me.GroupControl1.Controls.Add(Me.btnAddOrdUser)
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.cboxOrdSalesOutlets)
        Me.GroupControl1.Controls.Add(Me.cboxOrdCustTypes)
        Me.GroupControl1.Controls.Add(Me.gcOrdUsers)
        Me.GroupControl1.Controls.Add(Me.cboxOrdUsers)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl1.Location = New System.Drawing.Point(2, 21)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(624, 174)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Order Filter (Define the orders the user can see when logged in. They can see ord" & _
            "ers they have placed by default.)"
        '
        'btnDelOrdOutlet
        '
        Me.btnDelOrdOutlet.Location = New System.Drawing.Point(285, 148)
        Me.btnDelOrdOutlet.Name = "btnDelOrdOutlet"
        Me.btnDelOrdOutlet.Size = New System.Drawing.Size(34, 20)
        Me.btnDelOrdOutlet.TabIndex = 8
        Me.btnDelOrdOutlet.Text = "<"
        '
        'btnDelOrdCustType
        '
        Me.btnDelOrdCustType.Location = New System.Drawing.Point(285, 97)
        Me.btnDelOrdCustType.Name = "btnDelOrdCustType"
        Me.btnDelOrdCustType.Size = New System.Drawing.Size(34, 20)
        Me.btnDelOrdCustType.TabIndex = 5
        Me.btnDelOrdCustType.Text = "<"
        '
        'btnDelOrdUser
        '
        Me.btnDelOrdUser.Location = New System.Drawing.Point(285, 48)
        Me.btnDelOrdUser.Name = "btnDelOrdUser"
        Me.btnDelOrdUser.Size = New System.Drawing.Size(34, 20)
        Me.btnDelOrdUser.TabIndex = 2
        Me.btnDelOrdUser.Text = "<"
        '
        'gcOrdOutlets
        '
        '
        'gcOrdOutlets.EmbeddedNavigator
        '
        Me.gcOrdOutlets.EmbeddedNavigator.Name = ""
        Me.gcOrdOutlets.Location = New System.Drawing.Point(325, 123)
        Me.gcOrdOutlets.MainView = Me.gvOrdOutlets
        Me.gcOrdOutlets.Name = "gcOrdOutlets"
        Me.gcOrdOutlets.Size = New System.Drawing.Size(250, 45)
        Me.gcOrdOutlets.TabIndex = 35
        Me.gcOrdOutlets.TabStop = False
        Me.gcOrdOutlets.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvOrdOutlets})
        '
        'gvOrdOutlets
        '
        Me.gvOrdOutlets.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvOrdOutlets.GridControl = Me.gcOrdOutlets
        Me.gvOrdOutlets.Name = "gvOrdOutlets"
        Me.gvOrdOutlets.OptionsBehavior.Editable = False
        Me.gvOrdOutlets.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvOrdOutlets.OptionsView.ColumnAutoWidth = False
        Me.gvOrdOutlets.OptionsView.ShowColumnHeaders = False
        Me.gvOrdOutlets.OptionsView.ShowGroupPanel = False
        Me.gvOrdOutlets.OptionsView.ShowIndicator = False
        '
        'gcOrdCustTypes
        '
        '
        'gcOrdCustTypes.EmbeddedNavigator
        '
        Me.gcOrdCustTypes.EmbeddedNavigator.Name = ""
        Me.gcOrdCustTypes.Location = New System.Drawing.Point(325, 72)
        Me.gcOrdCustTypes.MainView = Me.gvOrdCustTypes
        Me.gcOrdCustTypes.Name = "gcOrdCustTypes"
        Me.gcOrdCustTypes.Size = New System.Drawing.Size(250, 45)
        Me.gcOrdCustTypes.TabIndex = 34
        Me.gcOrdCustTypes.TabStop = False
        Me.gcOrdCustTypes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvOrdCustTypes})
        '
        'gvOrdCustTypes
        '
        Me.gvOrdCustTypes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvOrdCustTypes.GridControl = Me.gcOrdCustTypes
        Me.gvOrdCustTypes.Name = "gvOrdCustTypes"
        Me.gvOrdCustTypes.OptionsBehavior.Editable = False
        Me.gvOrdCustTypes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvOrdCustTypes.OptionsView.ColumnAutoWidth = False
        Me.gvOrdCustTypes.OptionsView.ShowColumnHeaders = False
        Me.gvOrdCustTypes.OptionsView.ShowGroupPanel = False
        Me.gvOrdCustTypes.OptionsView.ShowIndicator = False
        '
        'btnAddOrdOutlet
        '
        Me.btnAddOrdOutlet.Location = New System.Drawing.Point(285, 123)
        Me.btnAddOrdOutlet.Name = "btnAddOrdOutlet"
        Me.btnAddOrdOutlet.Size = New System.Drawing.Size(34, 20)
        Me.btnAddOrdOutlet.TabIndex = 7
        Me.btnAddOrdOutlet.Text = ">"
        '
        'btnAddOrdCustType
        '
        Me.btnAddOrdCustType.Location = New System.Drawing.Point(285, 72)
        Me.btnAddOrdCustType.Name = "btnAddOrdCustType"
        Me.btnAddOrdCustType.Size = New System.Drawing.Size(34, 20)
        Me.btnAddOrdCustType.TabIndex = 4
        Me.btnAddOrdCustType.Text = ">"
        '
        'btnAddOrdUser
        '
        Me.btnAddOrdUser.Location = New System.Drawing.Point(285, 24)
        Me.btnAddOrdUser.Name = "btnAddOrdUser"
        Me.btnAddOrdUser.Size = New System.Drawing.Size(34, 20)
        Me.btnAddOrdUser.TabIndex = 1
        Me.btnAddOrdUser.Text = ">"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(5, 126)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl5.TabIndex = 30
        Me.LabelControl5.Text = "Sales Outlets"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(4, 75)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(78, 13)
        Me.LabelControl4.TabIndex = 29
        Me.LabelControl4.Text = "Customer Types"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(5, 27)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl3.TabIndex = 28
        Me.LabelControl3.Text = "Users"
        '
        'cboxOrdSalesOutlets
        '
        Me.cboxOrdSalesOutlets.Location = New System.Drawing.Point(88, 123)
        Me.cboxOrdSalesOutlets.Name = "cboxOrdSalesOutlets"
        Me.cboxOrdSalesOutlets.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxOrdSalesOutlets.Size = New System.Drawing.Size(191, 20)
        Me.cboxOrdSalesOutlets.TabIndex = 6
        '
        'cboxOrdCustTypes
        '
        Me.cboxOrdCustTypes.Location = New System.Drawing.Point(88, 72)
        Me.cboxOrdCustTypes.Name = "cboxOrdCustTypes"
        Me.cboxOrdCustTypes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxOrdCustTypes.Size = New System.Drawing.Size(191, 20)
        Me.cboxOrdCustTypes.TabIndex = 3
        '
        'gcOrdUsers
        '
        '
        'gcOrdUsers.EmbeddedNavigator
        '
        Me.gcOrdUsers.EmbeddedNavigator.Name = ""
        Me.gcOrdUsers.Location = New System.Drawing.Point(325, 23)
        Me.gcOrdUsers.MainView = Me.gvOrdUsers
        Me.gcOrdUsers.Name = "gcOrdUsers"
        Me.gcOrdUsers.Size = New System.Drawing.Size(250, 45)
        Me.gcOrdUsers.TabIndex = 25
        Me.gcOrdUsers.TabStop = False
        Me.gcOrdUsers.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvOrdUsers})
        '
        'gvOrdUsers
        '
        Me.gvOrdUsers.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvOrdUsers.GridControl = Me.gcOrdUsers
        Me.gvOrdUsers.Name = "gvOrdUsers"
        Me.gvOrdUsers.OptionsBehavior.Editable = False
        Me.gvOrdUsers.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvOrdUsers.OptionsView.ColumnAutoWidth = False
        Me.gvOrdUsers.OptionsView.ShowColumnHeaders = False
        Me.gvOrdUsers.OptionsView.ShowGroupPanel = False
        Me.gvOrdUsers.OptionsView.ShowIndicator = False
        '
        'cboxOrdUsers
        '
        Me.cboxOrdUsers.Location = New System.Drawing.Point(88, 24)
        Me.cboxOrdUsers.Name = "cboxOrdUsers"
        Me.cboxOrdUsers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxOrdUsers.Size = New System.Drawing.Size(191, 20)
        Me.cboxOrdUsers.TabIndex = 0
        '
        'lblUser
        '
        Me.lblUser.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.Appearance.Options.UseFont = True
        Me.lblUser.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblUser.Location = New System.Drawing.Point(2, 2)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(57, 19)
        Me.lblUser.TabIndex = 4
        Me.lblUser.Text = "lblUser"
        '
        'lblHide
        '
        Me.lblHide.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHide.Appearance.Options.UseFont = True
        Me.lblHide.Appearance.Options.UseTextOptions = True
        Me.lblHide.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblHide.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblHide.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHide.Location = New System.Drawing.Point(0, 0)
        Me.lblHide.Name = "lblHide"
        Me.lblHide.Size = New System.Drawing.Size(628, 520)
        Me.lblHide.TabIndex = 4
        Me.lblHide.Text = "User Not Set"
        '
        'frmWebOrdSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(896, 520)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmWebOrdSetup"
        Me.ShowInTaskbar = False
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.gcUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.chkboxShowWebUsers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboxDept.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pDetails.ResumeLayout(False)
        Me.pDetails.PerformLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.gcWebUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvWebUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.chkViewPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReadOnly.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.cboxSales.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.txtCustName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcOutlets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvOutlets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcCustTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvCustTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboxOutlets.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboxCustTypes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcCustNames, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvCustNames, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.gcOrdOutlets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvOrdOutlets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcOrdCustTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvOrdCustTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboxOrdSalesOutlets.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboxOrdCustTypes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcOrdUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvOrdUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboxOrdUsers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
