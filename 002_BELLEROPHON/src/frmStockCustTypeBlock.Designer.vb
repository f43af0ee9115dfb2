<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockCustTypeBlock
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
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.gcBlocked = New DevExpress.XtraGrid.GridControl
        Me.gvBlocked = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnDelBlock = New DevExpress.XtraEditors.SimpleButton
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.gcCurrent = New DevExpress.XtraGrid.GridControl
        Me.gvCurrent = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnDel = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.xtcProdOpt = New DevExpress.XtraTab.XtraTabControl
        Me.xtpProdType = New DevExpress.XtraTab.XtraTabPage
        Me.pProductTypes = New DevExpress.XtraEditors.PanelControl
        Me.gcProdTypes = New DevExpress.XtraGrid.GridControl
        Me.gvProdTypes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnAddProdType = New DevExpress.XtraEditors.SimpleButton
        Me.xtpProds = New DevExpress.XtraTab.XtraTabPage
        Me.pProducts = New DevExpress.XtraEditors.PanelControl
        Me.gcCodeSearch = New DevExpress.XtraGrid.GridControl
        Me.gvCodeSearch = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnAddCode = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.chkFuzzy = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtCodeSearch = New DevExpress.XtraEditors.ButtonEdit
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.xtcCustOpt = New DevExpress.XtraTab.XtraTabControl
        Me.xtpCustType = New DevExpress.XtraTab.XtraTabPage
        Me.gcCustTypes = New DevExpress.XtraGrid.GridControl
        Me.gvCustTypes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnAddNewCustType = New DevExpress.XtraEditors.SimpleButton
        Me.xtpCusts = New DevExpress.XtraTab.XtraTabPage
        Me.btnAddNewCust = New DevExpress.XtraEditors.SimpleButton
        Me.lblCustID = New DevExpress.XtraEditors.LabelControl
        Me.txtCustName = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl
        Me.btnCopyBlockOpts = New DevExpress.XtraEditors.SimpleButton
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.gcBlocked, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvBlocked, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.gcCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.xtcProdOpt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcProdOpt.SuspendLayout()
        Me.xtpProdType.SuspendLayout()
        CType(Me.pProductTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pProductTypes.SuspendLayout()
        CType(Me.gcProdTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvProdTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpProds.SuspendLayout()
        CType(Me.pProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pProducts.SuspendLayout()
        CType(Me.gcCodeSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvCodeSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.chkFuzzy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodeSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.xtcCustOpt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcCustOpt.SuspendLayout()
        Me.xtpCustType.SuspendLayout()
        CType(Me.gcCustTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvCustTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpCusts.SuspendLayout()
        CType(Me.txtCustName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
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
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl4)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GroupControl1)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GroupControl4)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(896, 320)
        Me.SplitContainerControl1.SplitterPosition = 240
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'PanelControl4
        '
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Controls.Add(Me.GroupControl3)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl4.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(240, 320)
        Me.PanelControl4.TabIndex = 14
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.gcBlocked)
        Me.GroupControl3.Controls.Add(Me.btnDelBlock)
        Me.GroupControl3.Controls.Add(Me.btnRefresh)
        Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl3.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(240, 320)
        Me.GroupControl3.TabIndex = 17
        Me.GroupControl3.Text = "Current Customer Type/Customers with Blocking"
        '
        'gcBlocked
        '
        Me.gcBlocked.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcBlocked.EmbeddedNavigator
        '
        Me.gcBlocked.EmbeddedNavigator.Name = ""
        Me.gcBlocked.Location = New System.Drawing.Point(2, 20)
        Me.gcBlocked.MainView = Me.gvBlocked
        Me.gcBlocked.Name = "gcBlocked"
        Me.gcBlocked.Size = New System.Drawing.Size(236, 246)
        Me.gcBlocked.TabIndex = 13
        Me.gcBlocked.TabStop = False
        Me.gcBlocked.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvBlocked})
        '
        'gvBlocked
        '
        Me.gvBlocked.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvBlocked.GridControl = Me.gcBlocked
        Me.gvBlocked.Name = "gvBlocked"
        Me.gvBlocked.OptionsBehavior.Editable = False
        Me.gvBlocked.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvBlocked.OptionsView.ColumnAutoWidth = False
        Me.gvBlocked.OptionsView.ShowGroupPanel = False
        Me.gvBlocked.OptionsView.ShowIndicator = False
        '
        'btnDelBlock
        '
        Me.btnDelBlock.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDelBlock.Location = New System.Drawing.Point(2, 266)
        Me.btnDelBlock.Name = "btnDelBlock"
        Me.btnDelBlock.Size = New System.Drawing.Size(236, 26)
        Me.btnDelBlock.TabIndex = 16
        Me.btnDelBlock.TabStop = False
        Me.btnDelBlock.Text = "Remove Customer Type/Customer"
        '
        'btnRefresh
        '
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefresh.Location = New System.Drawing.Point(2, 292)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(236, 26)
        Me.btnRefresh.TabIndex = 15
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh List"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.gcCurrent)
        Me.GroupControl1.Controls.Add(Me.btnCopyBlockOpts)
        Me.GroupControl1.Controls.Add(Me.btnDel)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 210)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(650, 110)
        Me.GroupControl1.TabIndex = 3
        Me.GroupControl1.Text = "Current Blocking Options for selected Customer Type/Customer"
        '
        'gcCurrent
        '
        Me.gcCurrent.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcCurrent.EmbeddedNavigator
        '
        Me.gcCurrent.EmbeddedNavigator.Name = ""
        Me.gcCurrent.Location = New System.Drawing.Point(2, 20)
        Me.gcCurrent.MainView = Me.gvCurrent
        Me.gcCurrent.Name = "gcCurrent"
        Me.gcCurrent.Size = New System.Drawing.Size(646, 36)
        Me.gcCurrent.TabIndex = 14
        Me.gcCurrent.TabStop = False
        Me.gcCurrent.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvCurrent})
        '
        'gvCurrent
        '
        Me.gvCurrent.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvCurrent.GridControl = Me.gcCurrent
        Me.gvCurrent.Name = "gvCurrent"
        Me.gvCurrent.OptionsBehavior.Editable = False
        Me.gvCurrent.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvCurrent.OptionsView.ColumnAutoWidth = False
        Me.gvCurrent.OptionsView.ShowGroupPanel = False
        Me.gvCurrent.OptionsView.ShowIndicator = False
        '
        'btnDel
        '
        Me.btnDel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDel.Location = New System.Drawing.Point(2, 82)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(646, 26)
        Me.btnDel.TabIndex = 5
        Me.btnDel.Text = "Remove the Selected Blocking Option"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.xtcProdOpt)
        Me.GroupControl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl4.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(650, 210)
        Me.GroupControl4.TabIndex = 5
        Me.GroupControl4.Text = "Add to Current Blocking Options for selected Customer Type/Customer"
        '
        'xtcProdOpt
        '
        Me.xtcProdOpt.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtcProdOpt.AppearancePage.HeaderActive.Options.UseFont = True
        Me.xtcProdOpt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcProdOpt.Location = New System.Drawing.Point(2, 20)
        Me.xtcProdOpt.Name = "xtcProdOpt"
        Me.xtcProdOpt.SelectedTabPage = Me.xtpProdType
        Me.xtcProdOpt.Size = New System.Drawing.Size(646, 188)
        Me.xtcProdOpt.TabIndex = 4
        Me.xtcProdOpt.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpProdType, Me.xtpProds})
        '
        'xtpProdType
        '
        Me.xtpProdType.Controls.Add(Me.pProductTypes)
        Me.xtpProdType.Name = "xtpProdType"
        Me.xtpProdType.Size = New System.Drawing.Size(637, 158)
        Me.xtpProdType.Text = "By Product Type"
        '
        'pProductTypes
        '
        Me.pProductTypes.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pProductTypes.Controls.Add(Me.gcProdTypes)
        Me.pProductTypes.Controls.Add(Me.btnAddProdType)
        Me.pProductTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pProductTypes.Location = New System.Drawing.Point(0, 0)
        Me.pProductTypes.Name = "pProductTypes"
        Me.pProductTypes.Size = New System.Drawing.Size(637, 158)
        Me.pProductTypes.TabIndex = 2
        '
        'gcProdTypes
        '
        Me.gcProdTypes.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcProdTypes.EmbeddedNavigator
        '
        Me.gcProdTypes.EmbeddedNavigator.Name = ""
        Me.gcProdTypes.Location = New System.Drawing.Point(0, 0)
        Me.gcProdTypes.MainView = Me.gvProdTypes
        Me.gcProdTypes.Name = "gcProdTypes"
        Me.gcProdTypes.Size = New System.Drawing.Size(637, 132)
        Me.gcProdTypes.TabIndex = 13
        Me.gcProdTypes.TabStop = False
        Me.gcProdTypes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvProdTypes})
        '
        'gvProdTypes
        '
        Me.gvProdTypes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvProdTypes.GridControl = Me.gcProdTypes
        Me.gvProdTypes.Name = "gvProdTypes"
        Me.gvProdTypes.OptionsBehavior.Editable = False
        Me.gvProdTypes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvProdTypes.OptionsView.ColumnAutoWidth = False
        Me.gvProdTypes.OptionsView.ShowGroupPanel = False
        Me.gvProdTypes.OptionsView.ShowIndicator = False
        '
        'btnAddProdType
        '
        Me.btnAddProdType.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAddProdType.Location = New System.Drawing.Point(0, 132)
        Me.btnAddProdType.Name = "btnAddProdType"
        Me.btnAddProdType.Size = New System.Drawing.Size(637, 26)
        Me.btnAddProdType.TabIndex = 5
        Me.btnAddProdType.Text = "Add Product Type Blocking"
        '
        'xtpProds
        '
        Me.xtpProds.Controls.Add(Me.pProducts)
        Me.xtpProds.Name = "xtpProds"
        Me.xtpProds.Size = New System.Drawing.Size(637, 175)
        Me.xtpProds.Text = "By Products"
        '
        'pProducts
        '
        Me.pProducts.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pProducts.Controls.Add(Me.gcCodeSearch)
        Me.pProducts.Controls.Add(Me.btnAddCode)
        Me.pProducts.Controls.Add(Me.PanelControl2)
        Me.pProducts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pProducts.Location = New System.Drawing.Point(0, 0)
        Me.pProducts.Name = "pProducts"
        Me.pProducts.Size = New System.Drawing.Size(637, 175)
        Me.pProducts.TabIndex = 1
        '
        'gcCodeSearch
        '
        Me.gcCodeSearch.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcCodeSearch.EmbeddedNavigator
        '
        Me.gcCodeSearch.EmbeddedNavigator.Name = ""
        Me.gcCodeSearch.Location = New System.Drawing.Point(0, 30)
        Me.gcCodeSearch.MainView = Me.gvCodeSearch
        Me.gcCodeSearch.Name = "gcCodeSearch"
        Me.gcCodeSearch.Size = New System.Drawing.Size(637, 119)
        Me.gcCodeSearch.TabIndex = 13
        Me.gcCodeSearch.TabStop = False
        Me.gcCodeSearch.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvCodeSearch})
        '
        'gvCodeSearch
        '
        Me.gvCodeSearch.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvCodeSearch.GridControl = Me.gcCodeSearch
        Me.gvCodeSearch.Name = "gvCodeSearch"
        Me.gvCodeSearch.OptionsBehavior.Editable = False
        Me.gvCodeSearch.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvCodeSearch.OptionsView.ColumnAutoWidth = False
        Me.gvCodeSearch.OptionsView.ShowGroupPanel = False
        Me.gvCodeSearch.OptionsView.ShowIndicator = False
        '
        'btnAddCode
        '
        Me.btnAddCode.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAddCode.Location = New System.Drawing.Point(0, 149)
        Me.btnAddCode.Name = "btnAddCode"
        Me.btnAddCode.Size = New System.Drawing.Size(637, 26)
        Me.btnAddCode.TabIndex = 4
        Me.btnAddCode.Text = "Add Product Code Blocking"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.chkFuzzy)
        Me.PanelControl2.Controls.Add(Me.LabelControl1)
        Me.PanelControl2.Controls.Add(Me.txtCodeSearch)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(637, 30)
        Me.PanelControl2.TabIndex = 2
        '
        'chkFuzzy
        '
        Me.chkFuzzy.Location = New System.Drawing.Point(278, 6)
        Me.chkFuzzy.Name = "chkFuzzy"
        Me.chkFuzzy.Properties.Caption = "Use Fuzzy Search"
        Me.chkFuzzy.Size = New System.Drawing.Size(124, 18)
        Me.chkFuzzy.TabIndex = 2
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(2, 7)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Code Search"
        '
        'txtCodeSearch
        '
        Me.txtCodeSearch.Location = New System.Drawing.Point(78, 4)
        Me.txtCodeSearch.Name = "txtCodeSearch"
        Me.txtCodeSearch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtCodeSearch.Properties.MaxLength = 25
        Me.txtCodeSearch.Size = New System.Drawing.Size(194, 20)
        Me.txtCodeSearch.TabIndex = 0
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.xtcCustOpt)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(896, 194)
        Me.GroupControl2.TabIndex = 4
        Me.GroupControl2.Text = "Add New Blocking by Customer Type/Customer"
        '
        'xtcCustOpt
        '
        Me.xtcCustOpt.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtcCustOpt.AppearancePage.HeaderActive.Options.UseFont = True
        Me.xtcCustOpt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcCustOpt.Location = New System.Drawing.Point(2, 20)
        Me.xtcCustOpt.Name = "xtcCustOpt"
        Me.xtcCustOpt.SelectedTabPage = Me.xtpCustType
        Me.xtcCustOpt.Size = New System.Drawing.Size(892, 172)
        Me.xtcCustOpt.TabIndex = 3
        Me.xtcCustOpt.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpCustType, Me.xtpCusts})
        '
        'xtpCustType
        '
        Me.xtpCustType.Controls.Add(Me.gcCustTypes)
        Me.xtpCustType.Controls.Add(Me.btnAddNewCustType)
        Me.xtpCustType.Name = "xtpCustType"
        Me.xtpCustType.Size = New System.Drawing.Size(883, 142)
        Me.xtpCustType.Text = "By Customer Type"
        '
        'gcCustTypes
        '
        Me.gcCustTypes.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcCustTypes.EmbeddedNavigator
        '
        Me.gcCustTypes.EmbeddedNavigator.Name = ""
        Me.gcCustTypes.Location = New System.Drawing.Point(0, 0)
        Me.gcCustTypes.MainView = Me.gvCustTypes
        Me.gcCustTypes.Name = "gcCustTypes"
        Me.gcCustTypes.Size = New System.Drawing.Size(883, 116)
        Me.gcCustTypes.TabIndex = 12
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
        Me.gvCustTypes.OptionsView.ShowGroupPanel = False
        Me.gvCustTypes.OptionsView.ShowIndicator = False
        '
        'btnAddNewCustType
        '
        Me.btnAddNewCustType.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAddNewCustType.Location = New System.Drawing.Point(0, 116)
        Me.btnAddNewCustType.Name = "btnAddNewCustType"
        Me.btnAddNewCustType.Size = New System.Drawing.Size(883, 26)
        Me.btnAddNewCustType.TabIndex = 48
        Me.btnAddNewCustType.Text = "Add New Customer Type to Blocking"
        '
        'xtpCusts
        '
        Me.xtpCusts.Controls.Add(Me.btnAddNewCust)
        Me.xtpCusts.Controls.Add(Me.lblCustID)
        Me.xtpCusts.Controls.Add(Me.txtCustName)
        Me.xtpCusts.Controls.Add(Me.LabelControl8)
        Me.xtpCusts.Name = "xtpCusts"
        Me.xtpCusts.Size = New System.Drawing.Size(883, 141)
        Me.xtpCusts.Text = "By Customer"
        '
        'btnAddNewCust
        '
        Me.btnAddNewCust.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAddNewCust.Location = New System.Drawing.Point(0, 115)
        Me.btnAddNewCust.Name = "btnAddNewCust"
        Me.btnAddNewCust.Size = New System.Drawing.Size(883, 26)
        Me.btnAddNewCust.TabIndex = 47
        Me.btnAddNewCust.Text = "Add New Customer to Blocking"
        '
        'lblCustID
        '
        Me.lblCustID.Location = New System.Drawing.Point(246, 25)
        Me.lblCustID.Name = "lblCustID"
        Me.lblCustID.Size = New System.Drawing.Size(6, 13)
        Me.lblCustID.TabIndex = 46
        Me.lblCustID.Text = "0"
        Me.lblCustID.Visible = False
        '
        'txtCustName
        '
        Me.txtCustName.Location = New System.Drawing.Point(3, 22)
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtCustName.Size = New System.Drawing.Size(237, 20)
        Me.txtCustName.TabIndex = 44
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(3, 6)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(229, 13)
        Me.LabelControl8.TabIndex = 45
        Me.LabelControl8.Text = "Customer Search (By Name, Cust No or Acc No)"
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Horizontal = False
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.GroupControl2)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.SplitContainerControl1)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(896, 520)
        Me.SplitContainerControl2.SplitterPosition = 194
        Me.SplitContainerControl2.TabIndex = 1
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'btnCopyBlockOpts
        '
        Me.btnCopyBlockOpts.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCopyBlockOpts.Location = New System.Drawing.Point(2, 56)
        Me.btnCopyBlockOpts.Name = "btnCopyBlockOpts"
        Me.btnCopyBlockOpts.Size = New System.Drawing.Size(646, 26)
        Me.btnCopyBlockOpts.TabIndex = 15
        Me.btnCopyBlockOpts.Text = "Copy the Blocking Options to Customer/Customer Type..."
        '
        'frmStockCustTypeBlock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(896, 520)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainerControl2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmStockCustTypeBlock"
        Me.ShowInTaskbar = False
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.gcBlocked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvBlocked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.gcCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.xtcProdOpt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcProdOpt.ResumeLayout(False)
        Me.xtpProdType.ResumeLayout(False)
        CType(Me.pProductTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pProductTypes.ResumeLayout(False)
        CType(Me.gcProdTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvProdTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpProds.ResumeLayout(False)
        CType(Me.pProducts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pProducts.ResumeLayout(False)
        CType(Me.gcCodeSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvCodeSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.chkFuzzy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodeSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.xtcCustOpt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcCustOpt.ResumeLayout(False)
        Me.xtpCustType.ResumeLayout(False)
        CType(Me.gcCustTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvCustTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpCusts.ResumeLayout(False)
        Me.xtpCusts.PerformLayout()
        CType(Me.txtCustName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents gcCustTypes As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvCustTypes As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents pProductTypes As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pProducts As DevExpress.XtraEditors.PanelControl
    Friend WithEvents gcCodeSearch As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvCodeSearch As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCodeSearch As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnAddCode As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkFuzzy As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gcCurrent As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvCurrent As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnDel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddProdType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gcProdTypes As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvProdTypes As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents gcBlocked As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvBlocked As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblCustID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCustName As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDelBlock As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents xtcCustOpt As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtpCustType As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtpCusts As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtcProdOpt As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtpProdType As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtpProds As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnAddNewCustType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddNewCust As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents btnCopyBlockOpts As DevExpress.XtraEditors.SimpleButton
End Class
