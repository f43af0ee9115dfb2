<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalesOrdsMaint
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.xtcMaint = New DevExpress.XtraTab.XtraTabControl
        Me.xtpOrderLevels = New DevExpress.XtraTab.XtraTabPage
        Me.xscOrderLevels = New DevExpress.XtraEditors.XtraScrollableControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.xtpAlerts = New DevExpress.XtraTab.XtraTabPage
        Me.xtpFields = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.chkboxUseOpt = New DevExpress.XtraEditors.CheckEdit
        Me.gcUseOpt = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.rgItemOpts = New DevExpress.XtraEditors.RadioGroup
        Me.btnSaveOpts = New DevExpress.XtraEditors.SimpleButton
        Me.txtDimVal = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.rgDim = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.txtIncQty = New DevExpress.XtraEditors.TextEdit
        Me.btnClearOpts = New DevExpress.XtraEditors.SimpleButton
        Me.cboxItemHanding = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.rgUseItem = New DevExpress.XtraEditors.RadioGroup
        Me.btnDelItemConv = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddItemConv = New DevExpress.XtraEditors.SimpleButton
        Me.gcItemConv = New DevExpress.XtraGrid.GridControl
        Me.gvItemConv = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.pProds = New DevExpress.XtraEditors.PanelControl
        Me.btnRemoveProd = New DevExpress.XtraEditors.SimpleButton
        Me.cbLinkProd = New DevExpress.XtraEditors.CheckEdit
        Me.btnAddProd = New DevExpress.XtraEditors.SimpleButton
        Me.gcProdsList = New DevExpress.XtraGrid.GridControl
        Me.gvProdsList = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.gcProds = New DevExpress.XtraGrid.GridControl
        Me.gvProds = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.pProdLink = New DevExpress.XtraEditors.PanelControl
        Me.btnTagSyntax = New DevExpress.XtraEditors.SimpleButton
        Me.btnTestSyntax = New DevExpress.XtraEditors.SimpleButton
        Me.txtFilter = New DevExpress.XtraEditors.TextEdit
        Me.rgOpts = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.gcProdLink = New DevExpress.XtraGrid.GridControl
        Me.gvProdLink = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.txtName = New DevExpress.XtraEditors.TextEdit
        Me.gcFields = New DevExpress.XtraGrid.GridControl
        Me.gvFields = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.cbVisible = New DevExpress.XtraEditors.CheckEdit
        Me.lblDesc = New DevExpress.XtraEditors.LabelControl
        Me.xtpOrdCols = New DevExpress.XtraTab.XtraTabPage
        Me.btnUpdateColour = New DevExpress.XtraEditors.SimpleButton
        Me.lblStatDesc = New DevExpress.XtraEditors.LabelControl
        Me.ceStatCol = New DevExpress.XtraEditors.ColorEdit
        Me.gcStatCols = New DevExpress.XtraGrid.GridControl
        Me.gvStatCols = New DevExpress.XtraGrid.Views.Grid.GridView
        CType(Me.xtcMaint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcMaint.SuspendLayout()
        Me.xtpOrderLevels.SuspendLayout()
        Me.xscOrderLevels.SuspendLayout()
        Me.xtpFields.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.chkboxUseOpt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcUseOpt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcUseOpt.SuspendLayout()
        CType(Me.rgItemOpts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDimVal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgDim.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIncQty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxItemHanding.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgUseItem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcItemConv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvItemConv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.pProds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pProds.SuspendLayout()
        CType(Me.cbLinkProd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcProdsList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvProdsList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcProds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvProds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pProdLink, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pProdLink.SuspendLayout()
        CType(Me.txtFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgOpts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcProdLink, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvProdLink, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbVisible.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpOrdCols.SuspendLayout()
        CType(Me.ceStatCol.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcStatCols, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvStatCols, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'xtcMaint
        '
        Me.xtcMaint.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtcMaint.AppearancePage.HeaderActive.Options.UseFont = True
        Me.xtcMaint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcMaint.Location = New System.Drawing.Point(0, 0)
        Me.xtcMaint.Name = "xtcMaint"
        Me.xtcMaint.SelectedTabPage = Me.xtpOrderLevels
        Me.xtcMaint.Size = New System.Drawing.Size(952, 604)
        Me.xtcMaint.TabIndex = 0
        Me.xtcMaint.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpOrderLevels, Me.xtpAlerts, Me.xtpFields, Me.xtpOrdCols})
        '
        'xtpOrderLevels
        '
        Me.xtpOrderLevels.Controls.Add(Me.xscOrderLevels)
        Me.xtpOrderLevels.Name = "xtpOrderLevels"
        Me.xtpOrderLevels.Size = New System.Drawing.Size(943, 573)
        Me.xtpOrderLevels.Text = "Order Levels"
        '
        'xscOrderLevels
        '
        Me.xscOrderLevels.Controls.Add(Me.LabelControl1)
        Me.xscOrderLevels.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xscOrderLevels.Location = New System.Drawing.Point(0, 0)
        Me.xscOrderLevels.Name = "xscOrderLevels"
        Me.xscOrderLevels.Size = New System.Drawing.Size(943, 573)
        Me.xscOrderLevels.TabIndex = 0
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl1.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(276, 13)
        Me.LabelControl1.TabIndex = 7
        Me.LabelControl1.Text = "This page is populated at run time with 'ucSalesOrdLevels'"
        '
        'xtpAlerts
        '
        Me.xtpAlerts.Name = "xtpAlerts"
        Me.xtpAlerts.PageVisible = False
        Me.xtpAlerts.Size = New System.Drawing.Size(943, 574)
        Me.xtpAlerts.Text = "Order Alerts"
        '
        'xtpFields
        '
        Me.xtpFields.Controls.Add(Me.GroupControl2)
        Me.xtpFields.Controls.Add(Me.GroupControl1)
        Me.xtpFields.Name = "xtpFields"
        Me.xtpFields.Size = New System.Drawing.Size(943, 573)
        Me.xtpFields.Text = "Order Fields"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.chkboxUseOpt)
        Me.GroupControl2.Controls.Add(Me.gcUseOpt)
        Me.GroupControl2.Controls.Add(Me.btnClearOpts)
        Me.GroupControl2.Controls.Add(Me.cboxItemHanding)
        Me.GroupControl2.Controls.Add(Me.LabelControl5)
        Me.GroupControl2.Controls.Add(Me.LabelControl3)
        Me.GroupControl2.Controls.Add(Me.rgUseItem)
        Me.GroupControl2.Controls.Add(Me.btnDelItemConv)
        Me.GroupControl2.Controls.Add(Me.btnAddItemConv)
        Me.GroupControl2.Controls.Add(Me.gcItemConv)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(0, 288)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(943, 285)
        Me.GroupControl2.TabIndex = 8
        Me.GroupControl2.Text = "Order Item Handing Conversion (Explode Bought In Items)"
        '
        'chkboxUseOpt
        '
        Me.chkboxUseOpt.Location = New System.Drawing.Point(5, 91)
        Me.chkboxUseOpt.Name = "chkboxUseOpt"
        Me.chkboxUseOpt.Properties.Appearance.Options.UseTextOptions = True
        Me.chkboxUseOpt.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkboxUseOpt.Properties.AutoHeight = False
        Me.chkboxUseOpt.Properties.Caption = "When adding to Items Use Options"
        Me.chkboxUseOpt.Size = New System.Drawing.Size(95, 51)
        Me.chkboxUseOpt.TabIndex = 29
        '
        'gcUseOpt
        '
        Me.gcUseOpt.Controls.Add(Me.LabelControl9)
        Me.gcUseOpt.Controls.Add(Me.rgItemOpts)
        Me.gcUseOpt.Controls.Add(Me.btnSaveOpts)
        Me.gcUseOpt.Controls.Add(Me.txtDimVal)
        Me.gcUseOpt.Controls.Add(Me.LabelControl8)
        Me.gcUseOpt.Controls.Add(Me.rgDim)
        Me.gcUseOpt.Controls.Add(Me.LabelControl7)
        Me.gcUseOpt.Controls.Add(Me.LabelControl6)
        Me.gcUseOpt.Controls.Add(Me.txtIncQty)
        Me.gcUseOpt.Enabled = False
        Me.gcUseOpt.Location = New System.Drawing.Point(101, 100)
        Me.gcUseOpt.Name = "gcUseOpt"
        Me.gcUseOpt.Size = New System.Drawing.Size(381, 92)
        Me.gcUseOpt.TabIndex = 28
        Me.gcUseOpt.Text = "Options"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(67, 72)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(16, 13)
        Me.LabelControl9.TabIndex = 33
        Me.LabelControl9.Text = "For"
        '
        'rgItemOpts
        '
        Me.rgItemOpts.Location = New System.Drawing.Point(89, 66)
        Me.rgItemOpts.Name = "rgItemOpts"
        Me.rgItemOpts.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "ITEM1"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "ITEM2"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "BOTH")})
        Me.rgItemOpts.Size = New System.Drawing.Size(204, 23)
        Me.rgItemOpts.TabIndex = 32
        '
        'btnSaveOpts
        '
        Me.btnSaveOpts.Location = New System.Drawing.Point(299, 66)
        Me.btnSaveOpts.Name = "btnSaveOpts"
        Me.btnSaveOpts.Size = New System.Drawing.Size(80, 23)
        Me.btnSaveOpts.TabIndex = 31
        Me.btnSaveOpts.Text = "Save"
        '
        'txtDimVal
        '
        Me.txtDimVal.Location = New System.Drawing.Point(318, 40)
        Me.txtDimVal.Name = "txtDimVal"
        Me.txtDimVal.Properties.MaxLength = 8
        Me.txtDimVal.Size = New System.Drawing.Size(58, 20)
        Me.txtDimVal.TabIndex = 30
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Location = New System.Drawing.Point(238, 36)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(83, 30)
        Me.LabelControl8.TabIndex = 29
        Me.LabelControl8.Text = "Is Greater than or Equal to"
        '
        'rgDim
        '
        Me.rgDim.Location = New System.Drawing.Point(89, 42)
        Me.rgDim.Name = "rgDim"
        Me.rgDim.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "X"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Y"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Z")})
        Me.rgDim.Size = New System.Drawing.Size(144, 24)
        Me.rgDim.TabIndex = 28
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(5, 46)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(83, 13)
        Me.LabelControl7.TabIndex = 27
        Me.LabelControl7.Text = "Where Dimension"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(5, 23)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(78, 13)
        Me.LabelControl6.TabIndex = 26
        Me.LabelControl6.Text = "Increase Qty By"
        '
        'txtIncQty
        '
        Me.txtIncQty.Location = New System.Drawing.Point(89, 20)
        Me.txtIncQty.Name = "txtIncQty"
        Me.txtIncQty.Properties.MaxLength = 8
        Me.txtIncQty.Size = New System.Drawing.Size(58, 20)
        Me.txtIncQty.TabIndex = 25
        '
        'btnClearOpts
        '
        Me.btnClearOpts.Location = New System.Drawing.Point(101, 73)
        Me.btnClearOpts.Name = "btnClearOpts"
        Me.btnClearOpts.Size = New System.Drawing.Size(137, 23)
        Me.btnClearOpts.TabIndex = 24
        Me.btnClearOpts.Text = "Clear Use Selection"
        '
        'cboxItemHanding
        '
        Me.cboxItemHanding.Location = New System.Drawing.Point(101, 22)
        Me.cboxItemHanding.Name = "cboxItemHanding"
        Me.cboxItemHanding.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxItemHanding.Size = New System.Drawing.Size(137, 20)
        Me.cboxItemHanding.TabIndex = 23
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(9, 25)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(86, 13)
        Me.LabelControl5.TabIndex = 22
        Me.LabelControl5.Text = "For Handing Code"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(77, 53)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl3.TabIndex = 21
        Me.LabelControl3.Text = "Use"
        '
        'rgUseItem
        '
        Me.rgUseItem.Location = New System.Drawing.Point(101, 49)
        Me.rgUseItem.Name = "rgUseItem"
        Me.rgUseItem.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "ITEM1"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "ITEM2")})
        Me.rgUseItem.Size = New System.Drawing.Size(137, 24)
        Me.rgUseItem.TabIndex = 20
        '
        'btnDelItemConv
        '
        Me.btnDelItemConv.Location = New System.Drawing.Point(244, 73)
        Me.btnDelItemConv.Name = "btnDelItemConv"
        Me.btnDelItemConv.Size = New System.Drawing.Size(29, 23)
        Me.btnDelItemConv.TabIndex = 18
        Me.btnDelItemConv.Text = "<"
        '
        'btnAddItemConv
        '
        Me.btnAddItemConv.Location = New System.Drawing.Point(244, 44)
        Me.btnAddItemConv.Name = "btnAddItemConv"
        Me.btnAddItemConv.Size = New System.Drawing.Size(29, 23)
        Me.btnAddItemConv.TabIndex = 17
        Me.btnAddItemConv.Text = ">"
        '
        'gcItemConv
        '
        Me.gcItemConv.Location = New System.Drawing.Point(279, 23)
        Me.gcItemConv.MainView = Me.gvItemConv
        Me.gcItemConv.Name = "gcItemConv"
        Me.gcItemConv.Size = New System.Drawing.Size(203, 73)
        Me.gcItemConv.TabIndex = 15
        Me.gcItemConv.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvItemConv})
        '
        'gvItemConv
        '
        Me.gvItemConv.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvItemConv.GridControl = Me.gcItemConv
        Me.gvItemConv.Name = "gvItemConv"
        Me.gvItemConv.OptionsBehavior.Editable = False
        Me.gvItemConv.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvItemConv.OptionsView.ColumnAutoWidth = False
        Me.gvItemConv.OptionsView.ShowGroupPanel = False
        Me.gvItemConv.OptionsView.ShowIndicator = False
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.pProds)
        Me.GroupControl1.Controls.Add(Me.pProdLink)
        Me.GroupControl1.Controls.Add(Me.txtName)
        Me.GroupControl1.Controls.Add(Me.gcFields)
        Me.GroupControl1.Controls.Add(Me.cbVisible)
        Me.GroupControl1.Controls.Add(Me.lblDesc)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(943, 288)
        Me.GroupControl1.TabIndex = 7
        Me.GroupControl1.Text = "Order Information and Details"
        '
        'pProds
        '
        Me.pProds.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pProds.Controls.Add(Me.btnRemoveProd)
        Me.pProds.Controls.Add(Me.cbLinkProd)
        Me.pProds.Controls.Add(Me.btnAddProd)
        Me.pProds.Controls.Add(Me.gcProdsList)
        Me.pProds.Controls.Add(Me.gcProds)
        Me.pProds.Controls.Add(Me.LabelControl4)
        Me.pProds.Location = New System.Drawing.Point(0, 147)
        Me.pProds.Name = "pProds"
        Me.pProds.Size = New System.Drawing.Size(488, 137)
        Me.pProds.TabIndex = 20
        '
        'btnRemoveProd
        '
        Me.btnRemoveProd.Location = New System.Drawing.Point(244, 86)
        Me.btnRemoveProd.Name = "btnRemoveProd"
        Me.btnRemoveProd.Size = New System.Drawing.Size(29, 23)
        Me.btnRemoveProd.TabIndex = 16
        Me.btnRemoveProd.Text = "<"
        '
        'cbLinkProd
        '
        Me.cbLinkProd.Location = New System.Drawing.Point(244, 114)
        Me.cbLinkProd.Name = "cbLinkProd"
        Me.cbLinkProd.Properties.Caption = "Add/Remove to Linked Products not Assigned"
        Me.cbLinkProd.Size = New System.Drawing.Size(255, 18)
        Me.cbLinkProd.TabIndex = 19
        Me.cbLinkProd.Visible = False
        '
        'btnAddProd
        '
        Me.btnAddProd.Location = New System.Drawing.Point(244, 57)
        Me.btnAddProd.Name = "btnAddProd"
        Me.btnAddProd.Size = New System.Drawing.Size(29, 23)
        Me.btnAddProd.TabIndex = 15
        Me.btnAddProd.Text = ">"
        '
        'gcProdsList
        '
        Me.gcProdsList.Location = New System.Drawing.Point(0, 17)
        Me.gcProdsList.MainView = Me.gvProdsList
        Me.gcProdsList.Name = "gcProdsList"
        Me.gcProdsList.Size = New System.Drawing.Size(238, 116)
        Me.gcProdsList.TabIndex = 14
        Me.gcProdsList.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvProdsList})
        '
        'gvProdsList
        '
        Me.gvProdsList.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvProdsList.GridControl = Me.gcProdsList
        Me.gvProdsList.Name = "gvProdsList"
        Me.gvProdsList.OptionsBehavior.Editable = False
        Me.gvProdsList.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvProdsList.OptionsView.ColumnAutoWidth = False
        Me.gvProdsList.OptionsView.ShowGroupPanel = False
        Me.gvProdsList.OptionsView.ShowIndicator = False
        '
        'gcProds
        '
        Me.gcProds.Location = New System.Drawing.Point(279, 17)
        Me.gcProds.MainView = Me.gvProds
        Me.gcProds.Name = "gcProds"
        Me.gcProds.Size = New System.Drawing.Size(203, 92)
        Me.gcProds.TabIndex = 13
        Me.gcProds.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvProds})
        '
        'gvProds
        '
        Me.gvProds.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvProds.GridControl = Me.gcProds
        Me.gvProds.Name = "gvProds"
        Me.gvProds.OptionsBehavior.Editable = False
        Me.gvProds.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvProds.OptionsView.ColumnAutoWidth = False
        Me.gvProds.OptionsView.ShowGroupPanel = False
        Me.gvProds.OptionsView.ShowIndicator = False
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(277, -2)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(203, 13)
        Me.LabelControl4.TabIndex = 10
        Me.LabelControl4.Text = "Assigned to products of the following type"
        '
        'pProdLink
        '
        Me.pProdLink.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pProdLink.Controls.Add(Me.btnTagSyntax)
        Me.pProdLink.Controls.Add(Me.btnTestSyntax)
        Me.pProdLink.Controls.Add(Me.txtFilter)
        Me.pProdLink.Controls.Add(Me.rgOpts)
        Me.pProdLink.Controls.Add(Me.LabelControl2)
        Me.pProdLink.Controls.Add(Me.gcProdLink)
        Me.pProdLink.Location = New System.Drawing.Point(503, 56)
        Me.pProdLink.Name = "pProdLink"
        Me.pProdLink.Size = New System.Drawing.Size(259, 210)
        Me.pProdLink.TabIndex = 17
        '
        'btnTagSyntax
        '
        Me.btnTagSyntax.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnTagSyntax.Location = New System.Drawing.Point(0, 180)
        Me.btnTagSyntax.Name = "btnTagSyntax"
        Me.btnTagSyntax.Size = New System.Drawing.Size(259, 23)
        Me.btnTagSyntax.TabIndex = 18
        Me.btnTagSyntax.Text = "Tag Syntax to Selected Linked Product Type"
        '
        'btnTestSyntax
        '
        Me.btnTestSyntax.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnTestSyntax.Location = New System.Drawing.Point(0, 157)
        Me.btnTestSyntax.Name = "btnTestSyntax"
        Me.btnTestSyntax.Size = New System.Drawing.Size(259, 23)
        Me.btnTestSyntax.TabIndex = 19
        Me.btnTestSyntax.Text = "Test Syntax"
        '
        'txtFilter
        '
        Me.txtFilter.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtFilter.Location = New System.Drawing.Point(0, 137)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Properties.MaxLength = 100
        Me.txtFilter.Size = New System.Drawing.Size(259, 20)
        Me.txtFilter.TabIndex = 16
        '
        'rgOpts
        '
        Me.rgOpts.Dock = System.Windows.Forms.DockStyle.Top
        Me.rgOpts.Location = New System.Drawing.Point(0, 112)
        Me.rgOpts.Name = "rgOpts"
        Me.rgOpts.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "="), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "LIKE")})
        Me.rgOpts.Size = New System.Drawing.Size(259, 25)
        Me.rgOpts.TabIndex = 15
        '
        'LabelControl2
        '
        Me.LabelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl2.Location = New System.Drawing.Point(0, 99)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(132, 13)
        Me.LabelControl2.TabIndex = 17
        Me.LabelControl2.Text = "Where the Product Code is "
        '
        'gcProdLink
        '
        Me.gcProdLink.Dock = System.Windows.Forms.DockStyle.Top
        Me.gcProdLink.Location = New System.Drawing.Point(0, 0)
        Me.gcProdLink.MainView = Me.gvProdLink
        Me.gcProdLink.Name = "gcProdLink"
        Me.gcProdLink.Size = New System.Drawing.Size(259, 99)
        Me.gcProdLink.TabIndex = 14
        Me.gcProdLink.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvProdLink})
        '
        'gvProdLink
        '
        Me.gvProdLink.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvProdLink.GridControl = Me.gcProdLink
        Me.gvProdLink.Name = "gvProdLink"
        Me.gvProdLink.OptionsBehavior.Editable = False
        Me.gvProdLink.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvProdLink.OptionsView.ColumnAutoWidth = False
        Me.gvProdLink.OptionsView.ShowGroupPanel = False
        Me.gvProdLink.OptionsView.ShowIndicator = False
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(279, 34)
        Me.txtName.Name = "txtName"
        Me.txtName.Properties.MaxLength = 50
        Me.txtName.Size = New System.Drawing.Size(143, 20)
        Me.txtName.TabIndex = 12
        '
        'gcFields
        '
        Me.gcFields.Location = New System.Drawing.Point(0, 23)
        Me.gcFields.MainView = Me.gvFields
        Me.gcFields.Name = "gcFields"
        Me.gcFields.Size = New System.Drawing.Size(238, 118)
        Me.gcFields.TabIndex = 11
        Me.gcFields.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvFields})
        '
        'gvFields
        '
        Me.gvFields.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvFields.GridControl = Me.gcFields
        Me.gvFields.Name = "gvFields"
        Me.gvFields.OptionsBehavior.Editable = False
        Me.gvFields.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvFields.OptionsView.ColumnAutoWidth = False
        Me.gvFields.OptionsView.ShowGroupPanel = False
        Me.gvFields.OptionsView.ShowIndicator = False
        '
        'cbVisible
        '
        Me.cbVisible.Location = New System.Drawing.Point(438, 35)
        Me.cbVisible.Name = "cbVisible"
        Me.cbVisible.Properties.Caption = "Visible"
        Me.cbVisible.Size = New System.Drawing.Size(59, 18)
        Me.cbVisible.TabIndex = 7
        '
        'lblDesc
        '
        Me.lblDesc.Location = New System.Drawing.Point(503, 37)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(88, 13)
        Me.lblDesc.TabIndex = 9
        Me.lblDesc.Text = "Linked to Products"
        '
        'xtpOrdCols
        '
        Me.xtpOrdCols.Controls.Add(Me.btnUpdateColour)
        Me.xtpOrdCols.Controls.Add(Me.lblStatDesc)
        Me.xtpOrdCols.Controls.Add(Me.ceStatCol)
        Me.xtpOrdCols.Controls.Add(Me.gcStatCols)
        Me.xtpOrdCols.Name = "xtpOrdCols"
        Me.xtpOrdCols.Size = New System.Drawing.Size(943, 573)
        Me.xtpOrdCols.Text = "Order Status Colours"
        '
        'btnUpdateColour
        '
        Me.btnUpdateColour.Location = New System.Drawing.Point(434, 21)
        Me.btnUpdateColour.Name = "btnUpdateColour"
        Me.btnUpdateColour.Size = New System.Drawing.Size(108, 28)
        Me.btnUpdateColour.TabIndex = 47
        Me.btnUpdateColour.Text = "Update Colour"
        '
        'lblStatDesc
        '
        Me.lblStatDesc.Appearance.Options.UseTextOptions = True
        Me.lblStatDesc.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblStatDesc.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblStatDesc.Location = New System.Drawing.Point(244, 21)
        Me.lblStatDesc.Name = "lblStatDesc"
        Me.lblStatDesc.Size = New System.Drawing.Size(110, 24)
        Me.lblStatDesc.TabIndex = 46
        Me.lblStatDesc.Text = "lblStatDesc"
        '
        'ceStatCol
        '
        Me.ceStatCol.EditValue = System.Drawing.Color.Empty
        Me.ceStatCol.Location = New System.Drawing.Point(360, 21)
        Me.ceStatCol.Name = "ceStatCol"
        Me.ceStatCol.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceStatCol.Properties.Appearance.Options.UseFont = True
        Me.ceStatCol.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ceStatCol.Properties.ShowSystemColors = False
        Me.ceStatCol.Size = New System.Drawing.Size(48, 29)
        Me.ceStatCol.TabIndex = 45
        '
        'gcStatCols
        '
        Me.gcStatCols.Dock = System.Windows.Forms.DockStyle.Left
        Me.gcStatCols.Location = New System.Drawing.Point(0, 0)
        Me.gcStatCols.MainView = Me.gvStatCols
        Me.gcStatCols.Name = "gcStatCols"
        Me.gcStatCols.Size = New System.Drawing.Size(238, 573)
        Me.gcStatCols.TabIndex = 12
        Me.gcStatCols.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvStatCols})
        '
        'gvStatCols
        '
        Me.gvStatCols.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvStatCols.GridControl = Me.gcStatCols
        Me.gvStatCols.Name = "gvStatCols"
        Me.gvStatCols.OptionsBehavior.Editable = False
        Me.gvStatCols.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvStatCols.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.gvStatCols.OptionsView.ShowGroupPanel = False
        Me.gvStatCols.OptionsView.ShowIndicator = False
        '
        'frmSalesOrdsMaint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(952, 604)
        Me.ControlBox = False
        Me.Controls.Add(Me.xtcMaint)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmSalesOrdsMaint"
        Me.ShowInTaskbar = False
        CType(Me.xtcMaint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcMaint.ResumeLayout(False)
        Me.xtpOrderLevels.ResumeLayout(False)
        Me.xscOrderLevels.ResumeLayout(False)
        Me.xscOrderLevels.PerformLayout()
        Me.xtpFields.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.chkboxUseOpt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcUseOpt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcUseOpt.ResumeLayout(False)
        Me.gcUseOpt.PerformLayout()
        CType(Me.rgItemOpts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDimVal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgDim.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIncQty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboxItemHanding.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgUseItem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcItemConv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvItemConv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.pProds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pProds.ResumeLayout(False)
        Me.pProds.PerformLayout()
        CType(Me.cbLinkProd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcProdsList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvProdsList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcProds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvProds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pProdLink, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pProdLink.ResumeLayout(False)
        Me.pProdLink.PerformLayout()
        CType(Me.txtFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgOpts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcProdLink, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvProdLink, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbVisible.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpOrdCols.ResumeLayout(False)
        CType(Me.ceStatCol.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcStatCols, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvStatCols, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents xtcMaint As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtpOrderLevels As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtpAlerts As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xscOrderLevels As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents xtpFields As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDesc As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbVisible As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents gcFields As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvFields As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnRemoveProd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddProd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gcProdsList As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvProdsList As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gcProds As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvProds As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnTagSyntax As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pProdLink As DevExpress.XtraEditors.PanelControl
    Friend WithEvents gcProdLink As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvProdLink As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtFilter As DevExpress.XtraEditors.TextEdit
    Friend WithEvents rgOpts As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents btnTestSyntax As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbLinkProd As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents xtpOrdCols As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents gcStatCols As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvStatCols As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblStatDesc As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ceStatCol As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents btnUpdateColour As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pProds As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gcItemConv As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvItemConv As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnDelItemConv As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddItemConv As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rgUseItem As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents cboxItemHanding As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnClearOpts As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtIncQty As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gcUseOpt As DevExpress.XtraEditors.GroupControl
    Friend WithEvents rgDim As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents txtDimVal As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkboxUseOpt As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnSaveOpts As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents rgItemOpts As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
End Class
