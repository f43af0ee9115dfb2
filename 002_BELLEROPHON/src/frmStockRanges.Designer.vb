Partial Class frmStockRanges
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.spCRangesMain = New DevExpress.XtraEditors.SplitContainerControl
        Me.SplitContainerControl3 = New DevExpress.XtraEditors.SplitContainerControl
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl
        Me.grdRanges = New DevExpress.XtraGrid.GridControl
        Me.grdViewRanges = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.txtSelectedRange = New DevExpress.XtraEditors.TextEdit
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.btnFindRange = New DevExpress.XtraEditors.SimpleButton
        Me.txtRangeSearch = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.chViewVals = New DevExpress.XtraEditors.CheckEdit
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtLowLeadTime = New DevExpress.XtraEditors.TextEdit
        Me.txtListPrice = New DevExpress.XtraEditors.TextEdit
        Me.btnCopyLPrice = New DevExpress.XtraEditors.SimpleButton
        Me.btnRemRanges = New DevExpress.XtraEditors.SimpleButton
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.btnAddRangesProd = New DevExpress.XtraEditors.SimpleButton
        Me.cboxRangeType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.bChSetDefSupp = New DevExpress.XtraBars.BarCheckItem
        Me.bChSetDefSuppAll = New DevExpress.XtraBars.BarCheckItem
        Me.bChRemSuppliers = New DevExpress.XtraBars.BarCheckItem
        Me.bChChangeSupplier = New DevExpress.XtraBars.BarCheckItem
        Me.bCHRemSuppInfo = New DevExpress.XtraBars.BarCheckItem
        Me.chCheckAll = New DevExpress.XtraBars.BarCheckItem
        Me.btPopupPrintLabel = New DevExpress.XtraBars.BarButtonItem
        Me.btnAddRange = New DevExpress.XtraEditors.SimpleButton
        Me.btnPrintLabels = New DevExpress.XtraEditors.SimpleButton
        Me.pnlDiscounts = New DevExpress.XtraEditors.PanelControl
        Me.grdDiscounts = New DevExpress.XtraGrid.GridControl
        Me.grdViewDiscounts = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.pnlCosts = New DevExpress.XtraEditors.PanelControl
        Me.txtColourMargin1 = New DevExpress.XtraEditors.TextEdit
        Me.txtColourMargin2 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.txtColourAvCost = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.SplitContainerControl4 = New DevExpress.XtraEditors.SplitContainerControl
        Me.btnRemSuppInfo = New DevExpress.XtraEditors.SimpleButton
        Me.btnEditSuppInfo = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddSuppInfo = New DevExpress.XtraEditors.SimpleButton
        Me.btnClear = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.cbType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.txtReqQty = New DevExpress.XtraEditors.TextEdit
        Me.txtMinOrdQty = New DevExpress.XtraEditors.TextEdit
        Me.txtCommCost = New DevExpress.XtraEditors.TextEdit
        Me.txtCommCurrCost = New DevExpress.XtraEditors.TextEdit
        Me.txtSize = New DevExpress.XtraEditors.TextEdit
        Me.txtLTime = New DevExpress.XtraEditors.TextEdit
        Me.txtRetCost = New DevExpress.XtraEditors.TextEdit
        Me.txtRetCurrCost = New DevExpress.XtraEditors.TextEdit
        Me.txtSuppInfoDesc = New DevExpress.XtraEditors.TextEdit
        Me.txtSuppInfoCode = New DevExpress.XtraEditors.TextEdit
        Me.grdSuppInfo = New DevExpress.XtraGrid.GridControl
        Me.grdViewSuppInfo = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.pnlSuppliers = New DevExpress.XtraEditors.PanelControl
        Me.grdSuppliers = New DevExpress.XtraGrid.GridControl
        Me.grdViewSuppliers = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnRemSuppliers = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddSupplier = New DevExpress.XtraEditors.SimpleButton
        Me.spCCustLimits = New DevExpress.XtraEditors.SplitContainerControl
        Me.pnlCustLimits = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.txtAlloc = New DevExpress.XtraEditors.TextEdit
        Me.txtCurrent = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl
        Me.txtMaxLimit = New DevExpress.XtraEditors.TextEdit
        Me.txtMinLimit = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.grdCustLimits = New DevExpress.XtraGrid.GridControl
        Me.grdViewCustLimits = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnAddCustType = New DevExpress.XtraEditors.SimpleButton
        Me.btnRemCustTypes = New DevExpress.XtraEditors.SimpleButton
        Me.btnUpdateLimits = New DevExpress.XtraEditors.SimpleButton
        Me.pnlStockVals = New DevExpress.XtraEditors.PanelControl
        Me.grdVals = New DevExpress.XtraGrid.GridControl
        Me.grdViewVals = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.PopupMenu2 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.PopupMenu3 = New DevExpress.XtraBars.PopupMenu(Me.components)
        CType(Me.spCRangesMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCRangesMain.SuspendLayout()
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl3.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.grdRanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewRanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSelectedRange.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtRangeSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chViewVals.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.txtLowLeadTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtListPrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxRangeType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlDiscounts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDiscounts.SuspendLayout()
        CType(Me.grdDiscounts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewDiscounts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlCosts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCosts.SuspendLayout()
        CType(Me.txtColourMargin1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColourMargin2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColourAvCost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl4.SuspendLayout()
        CType(Me.cbType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReqQty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMinOrdQty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCommCost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCommCurrCost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRetCost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRetCurrCost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSuppInfoDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSuppInfoCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSuppInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewSuppInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlSuppliers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSuppliers.SuspendLayout()
        CType(Me.grdSuppliers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewSuppliers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spCCustLimits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCCustLimits.SuspendLayout()
        CType(Me.pnlCustLimits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCustLimits.SuspendLayout()
        CType(Me.txtAlloc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCurrent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxLimit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMinLimit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCustLimits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewCustLimits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlStockVals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStockVals.SuspendLayout()
        CType(Me.grdVals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewVals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'spCRangesMain
        '
        Me.spCRangesMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spCRangesMain.Horizontal = False
        Me.spCRangesMain.Location = New System.Drawing.Point(0, 0)
        Me.spCRangesMain.Name = "spCRangesMain"
        Me.spCRangesMain.Panel1.Controls.Add(Me.SplitContainerControl3)
        Me.spCRangesMain.Panel1.Text = "Panel1"
        Me.spCRangesMain.Panel2.Controls.Add(Me.pnlStockVals)
        Me.spCRangesMain.Panel2.Text = "Panel2"
        Me.spCRangesMain.Size = New System.Drawing.Size(817, 762)
        Me.spCRangesMain.SplitterPosition = 601
        Me.spCRangesMain.TabIndex = 0
        Me.spCRangesMain.Text = "SplitContainerControl1"
        '
        'SplitContainerControl3
        '
        Me.SplitContainerControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl3.Horizontal = False
        Me.SplitContainerControl3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl3.Name = "SplitContainerControl3"
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.SplitContainerControl2)
        Me.SplitContainerControl3.Panel1.Text = "Panel1"
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.SplitContainerControl4)
        Me.SplitContainerControl3.Panel2.Text = "Panel2"
        Me.SplitContainerControl3.Size = New System.Drawing.Size(817, 601)
        Me.SplitContainerControl3.SplitterPosition = 221
        Me.SplitContainerControl3.TabIndex = 1
        Me.SplitContainerControl3.Text = "SplitContainerControl3"
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.grdRanges)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.txtSelectedRange)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.chViewVals)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.SplitContainerControl1)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(817, 221)
        Me.SplitContainerControl2.SplitterPosition = 390
        Me.SplitContainerControl2.TabIndex = 0
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'grdRanges
        '
        Me.grdRanges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdRanges.Location = New System.Drawing.Point(0, 38)
        Me.grdRanges.MainView = Me.grdViewRanges
        Me.grdRanges.Name = "grdRanges"
        Me.grdRanges.Size = New System.Drawing.Size(390, 146)
        Me.grdRanges.TabIndex = 3
        Me.grdRanges.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewRanges})
        '
        'grdViewRanges
        '
        Me.grdViewRanges.GridControl = Me.grdRanges
        Me.grdViewRanges.Name = "grdViewRanges"
        Me.grdViewRanges.OptionsMenu.EnableGroupPanelMenu = False
        Me.grdViewRanges.OptionsView.ShowGroupPanel = False
        '
        'txtSelectedRange
        '
        Me.txtSelectedRange.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtSelectedRange.Location = New System.Drawing.Point(0, 184)
        Me.txtSelectedRange.Name = "txtSelectedRange"
        Me.txtSelectedRange.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtSelectedRange.Properties.Appearance.Options.UseFont = True
        Me.txtSelectedRange.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtSelectedRange.Size = New System.Drawing.Size(390, 18)
        Me.txtSelectedRange.TabIndex = 2
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.btnFindRange)
        Me.PanelControl1.Controls.Add(Me.txtRangeSearch)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(390, 38)
        Me.PanelControl1.TabIndex = 2
        '
        'btnFindRange
        '
        Me.btnFindRange.Location = New System.Drawing.Point(300, 6)
        Me.btnFindRange.Name = "btnFindRange"
        Me.btnFindRange.Size = New System.Drawing.Size(75, 23)
        Me.btnFindRange.TabIndex = 2
        Me.btnFindRange.Text = "Search"
        '
        'txtRangeSearch
        '
        Me.txtRangeSearch.Location = New System.Drawing.Point(71, 9)
        Me.txtRangeSearch.Name = "txtRangeSearch"
        Me.txtRangeSearch.Size = New System.Drawing.Size(223, 20)
        Me.txtRangeSearch.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(3, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Find Range"
        '
        'chViewVals
        '
        Me.chViewVals.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.chViewVals.Location = New System.Drawing.Point(0, 202)
        Me.chViewVals.Name = "chViewVals"
        Me.chViewVals.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chViewVals.Properties.Appearance.Options.UseFont = True
        Me.chViewVals.Properties.Caption = "View Stock Valuations"
        Me.chViewVals.Size = New System.Drawing.Size(390, 19)
        Me.chViewVals.TabIndex = 7
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl3)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl2)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.txtLowLeadTime)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.txtListPrice)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnCopyLPrice)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnRemRanges)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.TextEdit1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnAddRangesProd)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cboxRangeType)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnAddRange)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnPrintLabels)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.pnlDiscounts)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.pnlCosts)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(421, 221)
        Me.SplitContainerControl1.SplitterPosition = 194
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(3, 186)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(101, 13)
        Me.LabelControl3.TabIndex = 6
        Me.LabelControl3.Text = "Lowest Lead Time"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(3, 161)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "List Price (£)"
        '
        'txtLowLeadTime
        '
        Me.txtLowLeadTime.Location = New System.Drawing.Point(113, 183)
        Me.txtLowLeadTime.Name = "txtLowLeadTime"
        Me.txtLowLeadTime.Properties.ReadOnly = True
        Me.txtLowLeadTime.Size = New System.Drawing.Size(44, 20)
        Me.txtLowLeadTime.TabIndex = 5
        '
        'txtListPrice
        '
        Me.txtListPrice.Location = New System.Drawing.Point(113, 158)
        Me.txtListPrice.Name = "txtListPrice"
        Me.txtListPrice.Size = New System.Drawing.Size(44, 20)
        Me.txtListPrice.TabIndex = 2
        '
        'btnCopyLPrice
        '
        Me.btnCopyLPrice.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnCopyLPrice.Location = New System.Drawing.Point(0, 132)
        Me.btnCopyLPrice.Name = "btnCopyLPrice"
        Me.btnCopyLPrice.Size = New System.Drawing.Size(194, 23)
        Me.btnCopyLPrice.TabIndex = 4
        Me.btnCopyLPrice.Text = "Copy List Price to All Ranges"
        '
        'btnRemRanges
        '
        Me.btnRemRanges.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnRemRanges.Location = New System.Drawing.Point(0, 109)
        Me.btnRemRanges.Name = "btnRemRanges"
        Me.btnRemRanges.Size = New System.Drawing.Size(194, 23)
        Me.btnRemRanges.TabIndex = 3
        Me.btnRemRanges.Text = "Remove Ticked Ranges"
        '
        'TextEdit1
        '
        Me.TextEdit1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit1.EditValue = "Enter Stock Code"
        Me.TextEdit1.Location = New System.Drawing.Point(0, 89)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit1.Size = New System.Drawing.Size(194, 20)
        Me.TextEdit1.TabIndex = 2
        '
        'btnAddRangesProd
        '
        Me.btnAddRangesProd.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnAddRangesProd.Location = New System.Drawing.Point(0, 66)
        Me.btnAddRangesProd.Name = "btnAddRangesProd"
        Me.btnAddRangesProd.Size = New System.Drawing.Size(194, 23)
        Me.btnAddRangesProd.TabIndex = 0
        Me.btnAddRangesProd.Text = "Add Ranges From Product Below"
        '
        'cboxRangeType
        '
        Me.cboxRangeType.Dock = System.Windows.Forms.DockStyle.Top
        Me.cboxRangeType.Location = New System.Drawing.Point(0, 46)
        Me.cboxRangeType.MenuManager = Me.BarManager1
        Me.cboxRangeType.Name = "cboxRangeType"
        Me.cboxRangeType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxRangeType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboxRangeType.Size = New System.Drawing.Size(194, 20)
        Me.cboxRangeType.TabIndex = 7
        '
        'BarManager1
        '
        Me.BarManager1.AllowShowToolbarsPopup = False
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bChSetDefSupp, Me.bChSetDefSuppAll, Me.bChRemSuppliers, Me.bChChangeSupplier, Me.bCHRemSuppInfo, Me.chCheckAll, Me.btPopupPrintLabel})
        Me.BarManager1.MaxItemId = 11
        '
        'bChSetDefSupp
        '
        Me.bChSetDefSupp.Caption = "Set Supplier as Default"
        Me.bChSetDefSupp.Id = 0
        Me.bChSetDefSupp.Name = "bChSetDefSupp"
        '
        'bChSetDefSuppAll
        '
        Me.bChSetDefSuppAll.Caption = "Set Supplier as Default All Ranges"
        Me.bChSetDefSuppAll.Id = 1
        Me.bChSetDefSuppAll.Name = "bChSetDefSuppAll"
        '
        'bChRemSuppliers
        '
        Me.bChRemSuppliers.Caption = "Delete Ticked Suppliers"
        Me.bChRemSuppliers.Id = 2
        Me.bChRemSuppliers.Name = "bChRemSuppliers"
        '
        'bChChangeSupplier
        '
        Me.bChChangeSupplier.Caption = "Change Ticked Supplier"
        Me.bChChangeSupplier.Id = 3
        Me.bChChangeSupplier.Name = "bChChangeSupplier"
        '
        'bCHRemSuppInfo
        '
        Me.bCHRemSuppInfo.Caption = "Remove Ticked From Supplier"
        Me.bCHRemSuppInfo.Id = 5
        Me.bCHRemSuppInfo.Name = "bCHRemSuppInfo"
        '
        'chCheckAll
        '
        Me.chCheckAll.Caption = "Un/Select All"
        Me.chCheckAll.Id = 9
        Me.chCheckAll.Name = "chCheckAll"
        '
        'btPopupPrintLabel
        '
        Me.btPopupPrintLabel.Caption = "Print Label For Selected Range"
        Me.btPopupPrintLabel.Id = 10
        Me.btPopupPrintLabel.Name = "btPopupPrintLabel"
        '
        'btnAddRange
        '
        Me.btnAddRange.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnAddRange.Location = New System.Drawing.Point(0, 23)
        Me.btnAddRange.Name = "btnAddRange"
        Me.btnAddRange.Size = New System.Drawing.Size(194, 23)
        Me.btnAddRange.TabIndex = 1
        Me.btnAddRange.Text = "Add Range Selection"
        '
        'btnPrintLabels
        '
        Me.btnPrintLabels.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnPrintLabels.Location = New System.Drawing.Point(0, 0)
        Me.btnPrintLabels.Name = "btnPrintLabels"
        Me.btnPrintLabels.Size = New System.Drawing.Size(194, 23)
        Me.btnPrintLabels.TabIndex = 2
        Me.btnPrintLabels.Text = "Print Labels for Ticked"
        '
        'pnlDiscounts
        '
        Me.pnlDiscounts.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlDiscounts.Controls.Add(Me.grdDiscounts)
        Me.pnlDiscounts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDiscounts.Location = New System.Drawing.Point(0, 54)
        Me.pnlDiscounts.Name = "pnlDiscounts"
        Me.pnlDiscounts.Size = New System.Drawing.Size(221, 167)
        Me.pnlDiscounts.TabIndex = 0
        '
        'grdDiscounts
        '
        Me.grdDiscounts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDiscounts.Location = New System.Drawing.Point(0, 0)
        Me.grdDiscounts.MainView = Me.grdViewDiscounts
        Me.grdDiscounts.Name = "grdDiscounts"
        Me.grdDiscounts.Size = New System.Drawing.Size(221, 167)
        Me.grdDiscounts.TabIndex = 0
        Me.grdDiscounts.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewDiscounts})
        '
        'grdViewDiscounts
        '
        Me.grdViewDiscounts.GridControl = Me.grdDiscounts
        Me.grdViewDiscounts.Name = "grdViewDiscounts"
        Me.grdViewDiscounts.OptionsBehavior.Editable = False
        Me.grdViewDiscounts.OptionsView.ShowGroupPanel = False
        '
        'pnlCosts
        '
        Me.pnlCosts.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCosts.Controls.Add(Me.txtColourMargin1)
        Me.pnlCosts.Controls.Add(Me.txtColourMargin2)
        Me.pnlCosts.Controls.Add(Me.LabelControl8)
        Me.pnlCosts.Controls.Add(Me.txtColourAvCost)
        Me.pnlCosts.Controls.Add(Me.LabelControl6)
        Me.pnlCosts.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCosts.Location = New System.Drawing.Point(0, 0)
        Me.pnlCosts.Name = "pnlCosts"
        Me.pnlCosts.Size = New System.Drawing.Size(221, 54)
        Me.pnlCosts.TabIndex = 0
        '
        'txtColourMargin1
        '
        Me.txtColourMargin1.Location = New System.Drawing.Point(90, 30)
        Me.txtColourMargin1.Name = "txtColourMargin1"
        Me.txtColourMargin1.Properties.ReadOnly = True
        Me.txtColourMargin1.Size = New System.Drawing.Size(50, 20)
        Me.txtColourMargin1.TabIndex = 18
        '
        'txtColourMargin2
        '
        Me.txtColourMargin2.Location = New System.Drawing.Point(143, 30)
        Me.txtColourMargin2.Name = "txtColourMargin2"
        Me.txtColourMargin2.Properties.ReadOnly = True
        Me.txtColourMargin2.Size = New System.Drawing.Size(50, 20)
        Me.txtColourMargin2.TabIndex = 19
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Bold)
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(6, 34)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(65, 12)
        Me.LabelControl8.TabIndex = 14
        Me.LabelControl8.Text = "Margin £/%:"
        '
        'txtColourAvCost
        '
        Me.txtColourAvCost.Location = New System.Drawing.Point(90, 6)
        Me.txtColourAvCost.Name = "txtColourAvCost"
        Me.txtColourAvCost.Properties.ReadOnly = True
        Me.txtColourAvCost.Size = New System.Drawing.Size(103, 20)
        Me.txtColourAvCost.TabIndex = 16
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(6, 9)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(83, 12)
        Me.LabelControl6.TabIndex = 13
        Me.LabelControl6.Text = "Av List Price (£)"
        '
        'SplitContainerControl4
        '
        Me.SplitContainerControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl4.Name = "SplitContainerControl4"
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.btnRemSuppInfo)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.btnEditSuppInfo)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.btnAddSuppInfo)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.btnClear)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.LabelControl22)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.cbType)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.LabelControl21)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.LabelControl20)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.LabelControl19)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.LabelControl18)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.LabelControl17)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.LabelControl16)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.LabelControl15)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.LabelControl14)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.LabelControl5)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.txtReqQty)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.txtMinOrdQty)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.txtCommCost)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.txtCommCurrCost)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.txtSize)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.txtLTime)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.txtRetCost)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.txtRetCurrCost)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.txtSuppInfoDesc)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.txtSuppInfoCode)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.grdSuppInfo)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.pnlSuppliers)
        Me.SplitContainerControl4.Panel1.Text = "Panel1"
        Me.SplitContainerControl4.Panel2.Controls.Add(Me.spCCustLimits)
        Me.SplitContainerControl4.Panel2.Controls.Add(Me.btnAddCustType)
        Me.SplitContainerControl4.Panel2.Controls.Add(Me.btnRemCustTypes)
        Me.SplitContainerControl4.Panel2.Controls.Add(Me.btnUpdateLimits)
        Me.SplitContainerControl4.Panel2.Text = "Panel2"
        Me.SplitContainerControl4.Size = New System.Drawing.Size(817, 374)
        Me.SplitContainerControl4.SplitterPosition = 576
        Me.SplitContainerControl4.TabIndex = 9
        Me.SplitContainerControl4.Text = "SplitContainerControl4"
        '
        'btnRemSuppInfo
        '
        Me.btnRemSuppInfo.Enabled = False
        Me.btnRemSuppInfo.Location = New System.Drawing.Point(405, 140)
        Me.btnRemSuppInfo.Name = "btnRemSuppInfo"
        Me.btnRemSuppInfo.Size = New System.Drawing.Size(63, 23)
        Me.btnRemSuppInfo.TabIndex = 43
        Me.btnRemSuppInfo.Text = "Del Info"
        '
        'btnEditSuppInfo
        '
        Me.btnEditSuppInfo.Location = New System.Drawing.Point(324, 140)
        Me.btnEditSuppInfo.Name = "btnEditSuppInfo"
        Me.btnEditSuppInfo.Size = New System.Drawing.Size(73, 23)
        Me.btnEditSuppInfo.TabIndex = 42
        Me.btnEditSuppInfo.Text = "Update Info"
        '
        'btnAddSuppInfo
        '
        Me.btnAddSuppInfo.Enabled = False
        Me.btnAddSuppInfo.Location = New System.Drawing.Point(507, 140)
        Me.btnAddSuppInfo.Name = "btnAddSuppInfo"
        Me.btnAddSuppInfo.Size = New System.Drawing.Size(63, 23)
        Me.btnAddSuppInfo.TabIndex = 41
        Me.btnAddSuppInfo.Text = "Add Info"
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(516, 279)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(50, 23)
        Me.btnClear.TabIndex = 32
        Me.btnClear.Text = "Clear"
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.Location = New System.Drawing.Point(340, 285)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl22.TabIndex = 31
        Me.LabelControl22.Text = "Type"
        '
        'cbType
        '
        Me.cbType.Location = New System.Drawing.Point(392, 281)
        Me.cbType.Name = "cbType"
        Me.cbType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbType.Size = New System.Drawing.Size(102, 20)
        Me.cbType.TabIndex = 30
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Location = New System.Drawing.Point(434, 254)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl21.TabIndex = 29
        Me.LabelControl21.Text = "Req Qty"
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Location = New System.Drawing.Point(434, 228)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl20.TabIndex = 28
        Me.LabelControl20.Text = "Min Ord Qty"
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Location = New System.Drawing.Point(434, 206)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl19.TabIndex = 27
        Me.LabelControl19.Text = "Com Cost"
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Location = New System.Drawing.Point(434, 180)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl18.TabIndex = 26
        Me.LabelControl18.Text = "Com Cost"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Location = New System.Drawing.Point(319, 257)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl17.TabIndex = 25
        Me.LabelControl17.Text = "Pack Size"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Location = New System.Drawing.Point(314, 232)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl16.TabIndex = 24
        Me.LabelControl16.Text = "Lead Time"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Location = New System.Drawing.Point(324, 206)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl15.TabIndex = 23
        Me.LabelControl15.Text = "Ret Cost"
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Location = New System.Drawing.Point(324, 180)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl14.TabIndex = 22
        Me.LabelControl14.Text = "Ret Cost"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(290, 117)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl5.TabIndex = 20
        Me.LabelControl5.Text = "Code"
        '
        'txtReqQty
        '
        Me.txtReqQty.Location = New System.Drawing.Point(516, 255)
        Me.txtReqQty.Name = "txtReqQty"
        Me.txtReqQty.Size = New System.Drawing.Size(36, 20)
        Me.txtReqQty.TabIndex = 19
        '
        'txtMinOrdQty
        '
        Me.txtMinOrdQty.Location = New System.Drawing.Point(516, 229)
        Me.txtMinOrdQty.Name = "txtMinOrdQty"
        Me.txtMinOrdQty.Size = New System.Drawing.Size(36, 20)
        Me.txtMinOrdQty.TabIndex = 18
        '
        'txtCommCost
        '
        Me.txtCommCost.Location = New System.Drawing.Point(516, 203)
        Me.txtCommCost.Name = "txtCommCost"
        Me.txtCommCost.Properties.ReadOnly = True
        Me.txtCommCost.Size = New System.Drawing.Size(36, 20)
        Me.txtCommCost.TabIndex = 17
        '
        'txtCommCurrCost
        '
        Me.txtCommCurrCost.Location = New System.Drawing.Point(516, 177)
        Me.txtCommCurrCost.Name = "txtCommCurrCost"
        Me.txtCommCurrCost.Size = New System.Drawing.Size(36, 20)
        Me.txtCommCurrCost.TabIndex = 16
        '
        'txtSize
        '
        Me.txtSize.Location = New System.Drawing.Point(392, 255)
        Me.txtSize.Name = "txtSize"
        Me.txtSize.Size = New System.Drawing.Size(36, 20)
        Me.txtSize.TabIndex = 15
        '
        'txtLTime
        '
        Me.txtLTime.Location = New System.Drawing.Point(392, 229)
        Me.txtLTime.Name = "txtLTime"
        Me.txtLTime.Size = New System.Drawing.Size(36, 20)
        Me.txtLTime.TabIndex = 14
        '
        'txtRetCost
        '
        Me.txtRetCost.Location = New System.Drawing.Point(392, 203)
        Me.txtRetCost.Name = "txtRetCost"
        Me.txtRetCost.Properties.ReadOnly = True
        Me.txtRetCost.Size = New System.Drawing.Size(36, 20)
        Me.txtRetCost.TabIndex = 13
        '
        'txtRetCurrCost
        '
        Me.txtRetCurrCost.Location = New System.Drawing.Point(392, 177)
        Me.txtRetCurrCost.Name = "txtRetCurrCost"
        Me.txtRetCurrCost.Size = New System.Drawing.Size(36, 20)
        Me.txtRetCurrCost.TabIndex = 12
        '
        'txtSuppInfoDesc
        '
        Me.txtSuppInfoDesc.Location = New System.Drawing.Point(405, 114)
        Me.txtSuppInfoDesc.Name = "txtSuppInfoDesc"
        Me.txtSuppInfoDesc.Size = New System.Drawing.Size(165, 20)
        Me.txtSuppInfoDesc.TabIndex = 11
        '
        'txtSuppInfoCode
        '
        Me.txtSuppInfoCode.Location = New System.Drawing.Point(324, 114)
        Me.txtSuppInfoCode.Name = "txtSuppInfoCode"
        Me.txtSuppInfoCode.Size = New System.Drawing.Size(73, 20)
        Me.txtSuppInfoCode.TabIndex = 10
        '
        'grdSuppInfo
        '
        Me.grdSuppInfo.Location = New System.Drawing.Point(290, 3)
        Me.grdSuppInfo.MainView = Me.grdViewSuppInfo
        Me.grdSuppInfo.Name = "grdSuppInfo"
        Me.grdSuppInfo.Size = New System.Drawing.Size(280, 108)
        Me.grdSuppInfo.TabIndex = 1
        Me.grdSuppInfo.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewSuppInfo})
        '
        'grdViewSuppInfo
        '
        Me.grdViewSuppInfo.GridControl = Me.grdSuppInfo
        Me.grdViewSuppInfo.Name = "grdViewSuppInfo"
        Me.grdViewSuppInfo.OptionsView.ShowGroupPanel = False
        '
        'pnlSuppliers
        '
        Me.pnlSuppliers.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlSuppliers.Controls.Add(Me.grdSuppliers)
        Me.pnlSuppliers.Controls.Add(Me.btnRemSuppliers)
        Me.pnlSuppliers.Controls.Add(Me.btnAddSupplier)
        Me.pnlSuppliers.Location = New System.Drawing.Point(3, 3)
        Me.pnlSuppliers.Name = "pnlSuppliers"
        Me.pnlSuppliers.Size = New System.Drawing.Size(281, 253)
        Me.pnlSuppliers.TabIndex = 8
        '
        'grdSuppliers
        '
        Me.grdSuppliers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdSuppliers.Location = New System.Drawing.Point(0, 0)
        Me.grdSuppliers.MainView = Me.grdViewSuppliers
        Me.grdSuppliers.Name = "grdSuppliers"
        Me.grdSuppliers.Size = New System.Drawing.Size(281, 207)
        Me.grdSuppliers.TabIndex = 0
        Me.grdSuppliers.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewSuppliers})
        '
        'grdViewSuppliers
        '
        Me.grdViewSuppliers.GridControl = Me.grdSuppliers
        Me.grdViewSuppliers.Name = "grdViewSuppliers"
        Me.grdViewSuppliers.OptionsView.ShowGroupPanel = False
        '
        'btnRemSuppliers
        '
        Me.btnRemSuppliers.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRemSuppliers.Location = New System.Drawing.Point(0, 207)
        Me.btnRemSuppliers.Name = "btnRemSuppliers"
        Me.btnRemSuppliers.Size = New System.Drawing.Size(281, 23)
        Me.btnRemSuppliers.TabIndex = 9
        Me.btnRemSuppliers.Text = "Remove Ticked Supplier(s) from Range"
        '
        'btnAddSupplier
        '
        Me.btnAddSupplier.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAddSupplier.Location = New System.Drawing.Point(0, 230)
        Me.btnAddSupplier.Name = "btnAddSupplier"
        Me.btnAddSupplier.Size = New System.Drawing.Size(281, 23)
        Me.btnAddSupplier.TabIndex = 7
        Me.btnAddSupplier.Text = "Add New Supplier to Range"
        '
        'spCCustLimits
        '
        Me.spCCustLimits.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spCCustLimits.Location = New System.Drawing.Point(0, 0)
        Me.spCCustLimits.Name = "spCCustLimits"
        Me.spCCustLimits.Panel1.Controls.Add(Me.pnlCustLimits)
        Me.spCCustLimits.Panel1.Text = "Panel1"
        Me.spCCustLimits.Panel2.Controls.Add(Me.grdCustLimits)
        Me.spCCustLimits.Panel2.Text = "Panel2"
        Me.spCCustLimits.Size = New System.Drawing.Size(235, 305)
        Me.spCCustLimits.SplitterPosition = 74
        Me.spCCustLimits.TabIndex = 11
        Me.spCCustLimits.Text = "SplitContainerControl5"
        '
        'pnlCustLimits
        '
        Me.pnlCustLimits.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline)
        Me.pnlCustLimits.Appearance.Options.UseFont = True
        Me.pnlCustLimits.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCustLimits.Controls.Add(Me.LabelControl4)
        Me.pnlCustLimits.Controls.Add(Me.txtAlloc)
        Me.pnlCustLimits.Controls.Add(Me.txtCurrent)
        Me.pnlCustLimits.Controls.Add(Me.LabelControl25)
        Me.pnlCustLimits.Controls.Add(Me.LabelControl26)
        Me.pnlCustLimits.Controls.Add(Me.txtMaxLimit)
        Me.pnlCustLimits.Controls.Add(Me.txtMinLimit)
        Me.pnlCustLimits.Controls.Add(Me.LabelControl24)
        Me.pnlCustLimits.Controls.Add(Me.LabelControl23)
        Me.pnlCustLimits.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCustLimits.Location = New System.Drawing.Point(0, 0)
        Me.pnlCustLimits.Name = "pnlCustLimits"
        Me.pnlCustLimits.Size = New System.Drawing.Size(74, 305)
        Me.pnlCustLimits.TabIndex = 44
        Me.pnlCustLimits.Visible = False
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl4.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.LabelControl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl4.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl4.TabIndex = 41
        Me.LabelControl4.Text = "Range Limits"
        '
        'txtAlloc
        '
        Me.txtAlloc.Location = New System.Drawing.Point(5, 214)
        Me.txtAlloc.Name = "txtAlloc"
        Me.txtAlloc.Properties.ReadOnly = True
        Me.txtAlloc.Size = New System.Drawing.Size(50, 20)
        Me.txtAlloc.TabIndex = 40
        '
        'txtCurrent
        '
        Me.txtCurrent.Location = New System.Drawing.Point(6, 156)
        Me.txtCurrent.Name = "txtCurrent"
        Me.txtCurrent.Properties.ReadOnly = True
        Me.txtCurrent.Size = New System.Drawing.Size(50, 20)
        Me.txtCurrent.TabIndex = 39
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.Location = New System.Drawing.Point(3, 193)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl25.TabIndex = 38
        Me.LabelControl25.Text = "Allocated"
        '
        'LabelControl26
        '
        Me.LabelControl26.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl26.Appearance.Options.UseFont = True
        Me.LabelControl26.Location = New System.Drawing.Point(4, 135)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl26.TabIndex = 37
        Me.LabelControl26.Text = "Current"
        '
        'txtMaxLimit
        '
        Me.txtMaxLimit.Location = New System.Drawing.Point(6, 102)
        Me.txtMaxLimit.Name = "txtMaxLimit"
        Me.txtMaxLimit.Size = New System.Drawing.Size(50, 20)
        Me.txtMaxLimit.TabIndex = 36
        '
        'txtMinLimit
        '
        Me.txtMinLimit.Location = New System.Drawing.Point(5, 57)
        Me.txtMinLimit.Name = "txtMinLimit"
        Me.txtMinLimit.Size = New System.Drawing.Size(50, 20)
        Me.txtMinLimit.TabIndex = 35
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl24.Appearance.Options.UseFont = True
        Me.LabelControl24.Location = New System.Drawing.Point(3, 81)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl24.TabIndex = 34
        Me.LabelControl24.Text = "Max Limit"
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Location = New System.Drawing.Point(3, 36)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl23.TabIndex = 33
        Me.LabelControl23.Text = "Min Limit"
        '
        'grdCustLimits
        '
        Me.grdCustLimits.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdCustLimits.Location = New System.Drawing.Point(0, 0)
        Me.grdCustLimits.MainView = Me.grdViewCustLimits
        Me.grdCustLimits.Name = "grdCustLimits"
        Me.grdCustLimits.Size = New System.Drawing.Size(155, 305)
        Me.grdCustLimits.TabIndex = 0
        Me.grdCustLimits.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewCustLimits})
        '
        'grdViewCustLimits
        '
        Me.grdViewCustLimits.GridControl = Me.grdCustLimits
        Me.grdViewCustLimits.Name = "grdViewCustLimits"
        Me.grdViewCustLimits.OptionsView.ShowGroupPanel = False
        '
        'btnAddCustType
        '
        Me.btnAddCustType.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAddCustType.Location = New System.Drawing.Point(0, 305)
        Me.btnAddCustType.Name = "btnAddCustType"
        Me.btnAddCustType.Size = New System.Drawing.Size(235, 23)
        Me.btnAddCustType.TabIndex = 9
        Me.btnAddCustType.Text = "Add Customer Types"
        '
        'btnRemCustTypes
        '
        Me.btnRemCustTypes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRemCustTypes.Location = New System.Drawing.Point(0, 328)
        Me.btnRemCustTypes.Name = "btnRemCustTypes"
        Me.btnRemCustTypes.Size = New System.Drawing.Size(235, 23)
        Me.btnRemCustTypes.TabIndex = 10
        Me.btnRemCustTypes.Text = "Del Ticked Customer Types"
        '
        'btnUpdateLimits
        '
        Me.btnUpdateLimits.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnUpdateLimits.Location = New System.Drawing.Point(0, 351)
        Me.btnUpdateLimits.Name = "btnUpdateLimits"
        Me.btnUpdateLimits.Size = New System.Drawing.Size(235, 23)
        Me.btnUpdateLimits.TabIndex = 8
        Me.btnUpdateLimits.Text = "Update Limits"
        '
        'pnlStockVals
        '
        Me.pnlStockVals.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlStockVals.Controls.Add(Me.grdVals)
        Me.pnlStockVals.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlStockVals.Location = New System.Drawing.Point(0, 0)
        Me.pnlStockVals.Name = "pnlStockVals"
        Me.pnlStockVals.Size = New System.Drawing.Size(817, 155)
        Me.pnlStockVals.TabIndex = 0
        '
        'grdVals
        '
        Me.grdVals.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdVals.Location = New System.Drawing.Point(0, 0)
        Me.grdVals.MainView = Me.grdViewVals
        Me.grdVals.Name = "grdVals"
        Me.grdVals.Size = New System.Drawing.Size(817, 155)
        Me.grdVals.TabIndex = 0
        Me.grdVals.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewVals})
        '
        'grdViewVals
        '
        Me.grdViewVals.GridControl = Me.grdVals
        Me.grdViewVals.Name = "grdViewVals"
        Me.grdViewVals.OptionsBehavior.Editable = False
        Me.grdViewVals.OptionsView.ShowGroupPanel = False
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bChSetDefSupp), New DevExpress.XtraBars.LinkPersistInfo(Me.bChSetDefSuppAll), New DevExpress.XtraBars.LinkPersistInfo(Me.bChRemSuppliers), New DevExpress.XtraBars.LinkPersistInfo(Me.bChChangeSupplier)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'PopupMenu2
        '
        Me.PopupMenu2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bCHRemSuppInfo)})
        Me.PopupMenu2.Manager = Me.BarManager1
        Me.PopupMenu2.Name = "PopupMenu2"
        '
        'PopupMenu3
        '
        Me.PopupMenu3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.chCheckAll), New DevExpress.XtraBars.LinkPersistInfo(Me.btPopupPrintLabel)})
        Me.PopupMenu3.Manager = Me.BarManager1
        Me.PopupMenu3.Name = "PopupMenu3"
        '
        'frmStockRanges
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(817, 762)
        Me.ControlBox = False
        Me.Controls.Add(Me.spCRangesMain)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "frmStockRanges"
        Me.ShowIcon = False
        CType(Me.spCRangesMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spCRangesMain.ResumeLayout(False)
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl3.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.grdRanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewRanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSelectedRange.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.txtRangeSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chViewVals.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.txtLowLeadTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtListPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboxRangeType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlDiscounts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDiscounts.ResumeLayout(False)
        CType(Me.grdDiscounts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewDiscounts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlCosts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCosts.ResumeLayout(False)
        Me.pnlCosts.PerformLayout()
        CType(Me.txtColourMargin1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColourMargin2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColourAvCost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl4.ResumeLayout(False)
        CType(Me.cbType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReqQty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMinOrdQty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCommCost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCommCurrCost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRetCost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRetCurrCost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSuppInfoDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSuppInfoCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSuppInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewSuppInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlSuppliers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSuppliers.ResumeLayout(False)
        CType(Me.grdSuppliers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewSuppliers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spCCustLimits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spCCustLimits.ResumeLayout(False)
        CType(Me.pnlCustLimits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCustLimits.ResumeLayout(False)
        Me.pnlCustLimits.PerformLayout()
        CType(Me.txtAlloc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCurrent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxLimit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMinLimit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCustLimits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewCustLimits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlStockVals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStockVals.ResumeLayout(False)
        CType(Me.grdVals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewVals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
