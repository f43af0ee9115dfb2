Imports DevExpress.XtraGrid

Imports DevExpress.XtraEditors

Partial Public Class frmDesignLabel
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Designer Code"

    <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.splCLabel = New DevExpress.XtraEditors.SplitContainerControl
        Me.gcAvailableFields = New DevExpress.XtraGrid.GridControl
        Me.grdViewFields = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.txtTitleBox = New DevExpress.XtraEditors.TextEdit
        Me.btnAddLabToForm = New DevExpress.XtraEditors.SimpleButton
        Me.chLBForms = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.btnBarCode = New DevExpress.XtraEditors.SimpleButton
        Me.chLBBarCodes = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit
        Me.pnlAddText = New DevExpress.XtraEditors.PanelControl
        Me.chSelAll = New DevExpress.XtraEditors.CheckEdit
        Me.btnAddFieldToLab = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddLabel = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.chBold = New DevExpress.XtraEditors.CheckEdit
        Me.chItalic = New DevExpress.XtraEditors.CheckEdit
        Me.chUnderLine = New DevExpress.XtraEditors.CheckEdit
        Me.fontPicker = New DevExpress.XtraEditors.FontEdit
        Me.cbFontSize = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cbLabels = New DevExpress.XtraEditors.ListBoxControl
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.btnClearAll = New DevExpress.XtraEditors.SimpleButton
        Me.pnlLabelBtns = New DevExpress.XtraEditors.PanelControl
        Me.spCLBut1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.btnCreateLabel = New DevExpress.XtraEditors.SimpleButton
        Me.spCLBut2 = New DevExpress.XtraEditors.SplitContainerControl
        Me.btnUpdateLabel = New DevExpress.XtraEditors.SimpleButton
        Me.btnDeleteLabel = New DevExpress.XtraEditors.SimpleButton
        Me.txtLabName = New DevExpress.XtraEditors.TextEdit
        Me.spCLabel = New DevExpress.XtraEditors.SplitContainerControl
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.lbAvailBarCodes = New DevExpress.XtraEditors.ListBoxControl
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.splCTableBtns = New DevExpress.XtraEditors.SplitContainerControl
        Me.btnAddTable = New DevExpress.XtraEditors.SimpleButton
        Me.btnDelTable = New DevExpress.XtraEditors.SimpleButton
        Me.lblMessage = New DevExpress.XtraEditors.LabelControl
        Me.pnlLabSettings = New DevExpress.XtraEditors.PanelControl
        Me.TextEdit13 = New DevExpress.XtraEditors.TextEdit
        Me.gcParameters = New DevExpress.XtraGrid.GridControl
        Me.grdViewParams = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnPreview = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.cbBarCode = New DevExpress.XtraEditors.CheckEdit
        Me.btnResizeLab = New DevExpress.XtraEditors.SimpleButton
        Me.txtLabelHeight = New DevExpress.XtraEditors.TextEdit
        Me.txtLabelWidth = New DevExpress.XtraEditors.TextEdit
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.pnlSelectedControl = New DevExpress.XtraEditors.PanelControl
        Me.chViewLabTools = New DevExpress.XtraEditors.CheckEdit
        Me.txtContData = New DevExpress.XtraEditors.MemoEdit
        Me.txtContType = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.splCBarCode = New DevExpress.XtraEditors.SplitContainerControl
        Me.pnlBarCode = New DevExpress.XtraEditors.PanelControl
        Me.splCLists = New DevExpress.XtraEditors.SplitContainerControl
        Me.lbBarCodes = New DevExpress.XtraEditors.ListBoxControl
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit
        Me.chFields = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.btnAddToBC = New DevExpress.XtraEditors.SimpleButton
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit
        Me.txtBCFormula = New DevExpress.XtraEditors.MemoEdit
        Me.txtBarCodeText = New DevExpress.XtraEditors.TextEdit
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.btnNewBC = New DevExpress.XtraEditors.SimpleButton
        Me.gcBarCodeForms = New DevExpress.XtraGrid.GridControl
        Me.grdViewBCForms = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.chShowValue = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.btnSaveBC = New DevExpress.XtraEditors.SimpleButton
        Me.rdGrpBCAdd = New DevExpress.XtraEditors.RadioGroup
        Me.btnDelBC = New DevExpress.XtraEditors.SimpleButton
        Me.txtBCName = New DevExpress.XtraEditors.TextEdit
        Me.btnClrBarCode = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.chHideBCBuilder = New DevExpress.XtraEditors.CheckEdit
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit
        Me.SplitContainerControl3 = New DevExpress.XtraEditors.SplitContainerControl
        Me.grdCChooseParams = New DevExpress.XtraGrid.GridControl
        Me.grdViewChooseParams = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.TextEdit14 = New DevExpress.XtraEditors.TextEdit
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.btnClearParam = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddParam = New DevExpress.XtraEditors.SimpleButton
        Me.btnUpdateParam = New DevExpress.XtraEditors.SimpleButton
        Me.txtParamName = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.btnDelParam = New DevExpress.XtraEditors.SimpleButton
        Me.gcParamAdmin = New DevExpress.XtraGrid.GridControl
        Me.gvParamAdmin = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.splCSQLTool = New DevExpress.XtraEditors.SplitContainerControl
        Me.gcBaseSQL = New DevExpress.XtraGrid.GridControl
        Me.grdViewBaseSQL = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnViewBaseSQL = New DevExpress.XtraEditors.SimpleButton
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup
        Me.btnSaveBaseSQL = New DevExpress.XtraEditors.SimpleButton
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit
        Me.chParams = New DevExpress.XtraEditors.CheckEdit
        Me.chParamFields = New DevExpress.XtraEditors.ListBoxControl
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit12 = New DevExpress.XtraEditors.TextEdit
        Me.pnlLabel = New DevExpress.XtraEditors.PanelControl
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.Bar2 = New DevExpress.XtraBars.Bar
        Me.Bar3 = New DevExpress.XtraBars.Bar
        Me.btnAddItemToLabel = New DevExpress.XtraBars.BarButtonItem
        Me.btnAddCheckedToLabel = New DevExpress.XtraBars.BarButtonItem
        Me.btnCheckAllFields = New DevExpress.XtraBars.BarButtonItem
        Me.btnUnCheckFields = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.tcLabels = New DevExpress.XtraTab.XtraTabControl
        Me.tbPgLabel1 = New DevExpress.XtraTab.XtraTabPage
        Me.tbPgLabel3 = New DevExpress.XtraTab.XtraTabPage
        Me.tbPgLabel4 = New DevExpress.XtraTab.XtraTabPage
        CType(Me.splCLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splCLabel.SuspendLayout()
        CType(Me.gcAvailableFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitleBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chLBForms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chLBBarCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlAddText, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAddText.SuspendLayout()
        CType(Me.chSelAll.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chBold.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chItalic.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chUnderLine.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fontPicker.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbFontSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbLabels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlLabelBtns, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLabelBtns.SuspendLayout()
        CType(Me.spCLBut1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCLBut1.SuspendLayout()
        CType(Me.spCLBut2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCLBut2.SuspendLayout()
        CType(Me.txtLabName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spCLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCLabel.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.lbAvailBarCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splCTableBtns, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splCTableBtns.SuspendLayout()
        CType(Me.pnlLabSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLabSettings.SuspendLayout()
        CType(Me.TextEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcParameters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewParams, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbBarCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLabelHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLabelWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlSelectedControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSelectedControl.SuspendLayout()
        CType(Me.chViewLabTools.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splCBarCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splCBarCode.SuspendLayout()
        CType(Me.pnlBarCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBarCode.SuspendLayout()
        CType(Me.splCLists, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splCLists.SuspendLayout()
        CType(Me.lbBarCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBCFormula.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarCodeText.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.gcBarCodeForms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewBCForms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chShowValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdGrpBCAdd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBCName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.chHideBCBuilder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl3.SuspendLayout()
        CType(Me.grdCChooseParams, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewChooseParams, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtParamName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcParamAdmin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvParamAdmin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splCSQLTool, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splCSQLTool.SuspendLayout()
        CType(Me.gcBaseSQL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewBaseSQL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chParams.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chParamFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tcLabels, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcLabels.SuspendLayout()
        Me.tbPgLabel1.SuspendLayout()
        Me.tbPgLabel3.SuspendLayout()
        Me.tbPgLabel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'splCLabel
        '
        Me.splCLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splCLabel.Location = New System.Drawing.Point(0, 0)
        Me.splCLabel.Name = "splCLabel"
        '
        'splCLabel.Panel1
        '
        Me.splCLabel.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.splCLabel.Panel1.Controls.Add(Me.gcAvailableFields)
        Me.splCLabel.Panel1.Controls.Add(Me.txtTitleBox)
        Me.splCLabel.Panel1.Controls.Add(Me.btnAddLabToForm)
        Me.splCLabel.Panel1.Controls.Add(Me.chLBForms)
        Me.splCLabel.Panel1.Controls.Add(Me.TextEdit5)
        Me.splCLabel.Panel1.Controls.Add(Me.btnBarCode)
        Me.splCLabel.Panel1.Controls.Add(Me.chLBBarCodes)
        Me.splCLabel.Panel1.Controls.Add(Me.TextEdit4)
        Me.splCLabel.Panel1.Controls.Add(Me.pnlAddText)
        Me.splCLabel.Panel1.Controls.Add(Me.cbLabels)
        Me.splCLabel.Panel1.Controls.Add(Me.TextEdit3)
        Me.splCLabel.Panel1.Controls.Add(Me.btnClearAll)
        Me.splCLabel.Panel1.Controls.Add(Me.pnlLabelBtns)
        Me.splCLabel.Panel1.Controls.Add(Me.txtLabName)
        Me.splCLabel.Panel1.Text = "Panel1"
        '
        'splCLabel.Panel2
        '
        Me.splCLabel.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.splCLabel.Panel2.Controls.Add(Me.spCLabel)
        Me.splCLabel.Panel2.Text = "Panel2"
        Me.splCLabel.Size = New System.Drawing.Size(1069, 599)
        Me.splCLabel.SplitterPosition = 285
        Me.ToolTipController1.SetSuperTip(Me.splCLabel, Nothing)
        Me.splCLabel.TabIndex = 0
        Me.splCLabel.Text = "SplitContainerControl1"
        '
        'gcAvailableFields
        '
        Me.gcAvailableFields.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcAvailableFields.EmbeddedNavigator
        '
        Me.gcAvailableFields.EmbeddedNavigator.Name = ""
        Me.gcAvailableFields.Location = New System.Drawing.Point(0, 361)
        Me.gcAvailableFields.MainView = Me.grdViewFields
        Me.gcAvailableFields.Name = "gcAvailableFields"
        Me.gcAvailableFields.Size = New System.Drawing.Size(285, 158)
        Me.gcAvailableFields.TabIndex = 0
        Me.gcAvailableFields.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewFields})
        '
        'grdViewFields
        '
        Me.grdViewFields.GridControl = Me.gcAvailableFields
        Me.grdViewFields.Name = "grdViewFields"
        Me.grdViewFields.OptionsCustomization.AllowColumnMoving = False
        Me.grdViewFields.OptionsView.ShowGroupPanel = False
        '
        'txtTitleBox
        '
        Me.txtTitleBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTitleBox.EditValue = "Available Fields"
        Me.txtTitleBox.Location = New System.Drawing.Point(0, 341)
        Me.txtTitleBox.Name = "txtTitleBox"
        Me.txtTitleBox.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTitleBox.Properties.Appearance.Options.UseFont = True
        Me.txtTitleBox.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTitleBox.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTitleBox.Properties.ReadOnly = True
        Me.txtTitleBox.Size = New System.Drawing.Size(285, 20)
        Me.txtTitleBox.TabIndex = 1
        '
        'btnAddLabToForm
        '
        Me.btnAddLabToForm.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnAddLabToForm.Location = New System.Drawing.Point(0, 317)
        Me.btnAddLabToForm.Name = "btnAddLabToForm"
        Me.btnAddLabToForm.Size = New System.Drawing.Size(285, 24)
        Me.btnAddLabToForm.TabIndex = 20
        Me.btnAddLabToForm.Text = "Save Label To Form(s)"
        '
        'chLBForms
        '
        Me.chLBForms.CheckOnClick = True
        Me.chLBForms.Dock = System.Windows.Forms.DockStyle.Top
        Me.chLBForms.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Machines"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Sales Orders"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Stock Colours"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Stock Ranges")})
        Me.chLBForms.Location = New System.Drawing.Point(0, 252)
        Me.chLBForms.Name = "chLBForms"
        Me.chLBForms.Size = New System.Drawing.Size(285, 65)
        Me.chLBForms.TabIndex = 18
        '
        'TextEdit5
        '
        Me.TextEdit5.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit5.EditValue = "Forms With Labels"
        Me.TextEdit5.Location = New System.Drawing.Point(0, 232)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit5.Properties.Appearance.Options.UseFont = True
        Me.TextEdit5.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit5.Properties.ReadOnly = True
        Me.TextEdit5.Size = New System.Drawing.Size(285, 20)
        Me.TextEdit5.TabIndex = 17
        '
        'btnBarCode
        '
        Me.btnBarCode.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnBarCode.Location = New System.Drawing.Point(0, 209)
        Me.btnBarCode.Name = "btnBarCode"
        Me.btnBarCode.Size = New System.Drawing.Size(285, 23)
        Me.btnBarCode.TabIndex = 8
        Me.btnBarCode.Text = "Add Ticked Bar Codes(s) To Label"
        '
        'chLBBarCodes
        '
        Me.chLBBarCodes.CheckOnClick = True
        Me.chLBBarCodes.Dock = System.Windows.Forms.DockStyle.Top
        Me.chLBBarCodes.Location = New System.Drawing.Point(0, 158)
        Me.chLBBarCodes.Name = "chLBBarCodes"
        Me.chLBBarCodes.Size = New System.Drawing.Size(285, 51)
        Me.chLBBarCodes.TabIndex = 10
        '
        'TextEdit4
        '
        Me.TextEdit4.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit4.EditValue = "Available Bar Codes"
        Me.TextEdit4.Location = New System.Drawing.Point(0, 138)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit4.Properties.Appearance.Options.UseFont = True
        Me.TextEdit4.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit4.Properties.ReadOnly = True
        Me.TextEdit4.Size = New System.Drawing.Size(285, 20)
        Me.TextEdit4.TabIndex = 11
        '
        'pnlAddText
        '
        Me.pnlAddText.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlAddText.Controls.Add(Me.chSelAll)
        Me.pnlAddText.Controls.Add(Me.btnAddFieldToLab)
        Me.pnlAddText.Controls.Add(Me.btnAddLabel)
        Me.pnlAddText.Controls.Add(Me.LabelControl5)
        Me.pnlAddText.Controls.Add(Me.LabelControl4)
        Me.pnlAddText.Controls.Add(Me.chBold)
        Me.pnlAddText.Controls.Add(Me.chItalic)
        Me.pnlAddText.Controls.Add(Me.chUnderLine)
        Me.pnlAddText.Controls.Add(Me.fontPicker)
        Me.pnlAddText.Controls.Add(Me.cbFontSize)
        Me.pnlAddText.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlAddText.Location = New System.Drawing.Point(0, 519)
        Me.pnlAddText.Name = "pnlAddText"
        Me.pnlAddText.Size = New System.Drawing.Size(285, 80)
        Me.ToolTipController1.SetSuperTip(Me.pnlAddText, Nothing)
        Me.pnlAddText.TabIndex = 31
        '
        'chSelAll
        '
        Me.chSelAll.Location = New System.Drawing.Point(4, 3)
        Me.chSelAll.Name = "chSelAll"
        Me.chSelAll.Properties.Caption = "(De)Select All"
        Me.chSelAll.Size = New System.Drawing.Size(96, 19)
        Me.chSelAll.TabIndex = 0
        '
        'btnAddFieldToLab
        '
        Me.btnAddFieldToLab.Location = New System.Drawing.Point(8, 51)
        Me.btnAddFieldToLab.Name = "btnAddFieldToLab"
        Me.btnAddFieldToLab.Size = New System.Drawing.Size(148, 23)
        Me.btnAddFieldToLab.TabIndex = 2
        Me.btnAddFieldToLab.Text = "Add Ticked Field(s) To Label"
        '
        'btnAddLabel
        '
        Me.btnAddLabel.Location = New System.Drawing.Point(160, 51)
        Me.btnAddLabel.Name = "btnAddLabel"
        Me.btnAddLabel.Size = New System.Drawing.Size(148, 23)
        Me.btnAddLabel.TabIndex = 13
        Me.btnAddLabel.Text = "Add Text Label"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(160, 28)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl5.TabIndex = 30
        Me.LabelControl5.Text = "Text Size"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(8, 28)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl4.TabIndex = 29
        Me.LabelControl4.Text = "Font"
        '
        'chBold
        '
        Me.chBold.Location = New System.Drawing.Point(132, 3)
        Me.chBold.Name = "chBold"
        Me.chBold.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chBold.Properties.Appearance.Options.UseFont = True
        Me.chBold.Properties.Caption = "Bold"
        Me.chBold.Size = New System.Drawing.Size(54, 19)
        Me.chBold.TabIndex = 21
        '
        'chItalic
        '
        Me.chItalic.Location = New System.Drawing.Point(241, 3)
        Me.chItalic.Name = "chItalic"
        Me.chItalic.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic)
        Me.chItalic.Properties.Appearance.Options.UseFont = True
        Me.chItalic.Properties.Caption = "Italic"
        Me.chItalic.Size = New System.Drawing.Size(67, 19)
        Me.chItalic.TabIndex = 22
        '
        'chUnderLine
        '
        Me.chUnderLine.Location = New System.Drawing.Point(189, 3)
        Me.chUnderLine.Name = "chUnderLine"
        Me.chUnderLine.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline)
        Me.chUnderLine.Properties.Appearance.Options.UseFont = True
        Me.chUnderLine.Properties.Caption = "UL"
        Me.chUnderLine.Size = New System.Drawing.Size(39, 19)
        Me.chUnderLine.TabIndex = 23
        '
        'fontPicker
        '
        Me.fontPicker.Location = New System.Drawing.Point(65, 25)
        Me.fontPicker.Name = "fontPicker"
        Me.fontPicker.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.fontPicker.Size = New System.Drawing.Size(89, 20)
        Me.fontPicker.TabIndex = 19
        '
        'cbFontSize
        '
        Me.cbFontSize.Location = New System.Drawing.Point(219, 27)
        Me.cbFontSize.Name = "cbFontSize"
        Me.cbFontSize.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbFontSize.Properties.DropDownRows = 8
        Me.cbFontSize.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cbFontSize.Size = New System.Drawing.Size(89, 20)
        Me.cbFontSize.TabIndex = 25
        '
        'cbLabels
        '
        Me.cbLabels.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbLabels.Location = New System.Drawing.Point(0, 90)
        Me.cbLabels.Name = "cbLabels"
        Me.cbLabels.Size = New System.Drawing.Size(285, 48)
        Me.cbLabels.TabIndex = 12
        '
        'TextEdit3
        '
        Me.TextEdit3.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit3.EditValue = "Labels"
        Me.TextEdit3.Location = New System.Drawing.Point(0, 70)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit3.Properties.Appearance.Options.UseFont = True
        Me.TextEdit3.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit3.Properties.ReadOnly = True
        Me.TextEdit3.Size = New System.Drawing.Size(285, 20)
        Me.TextEdit3.TabIndex = 2
        '
        'btnClearAll
        '
        Me.btnClearAll.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnClearAll.Location = New System.Drawing.Point(0, 46)
        Me.btnClearAll.Name = "btnClearAll"
        Me.btnClearAll.Size = New System.Drawing.Size(285, 24)
        Me.btnClearAll.TabIndex = 24
        Me.btnClearAll.Text = "Clear Label"
        '
        'pnlLabelBtns
        '
        Me.pnlLabelBtns.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlLabelBtns.Controls.Add(Me.spCLBut1)
        Me.pnlLabelBtns.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLabelBtns.Location = New System.Drawing.Point(0, 20)
        Me.pnlLabelBtns.Name = "pnlLabelBtns"
        Me.pnlLabelBtns.Size = New System.Drawing.Size(285, 26)
        Me.ToolTipController1.SetSuperTip(Me.pnlLabelBtns, Nothing)
        Me.pnlLabelBtns.TabIndex = 22
        '
        'spCLBut1
        '
        Me.spCLBut1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spCLBut1.Location = New System.Drawing.Point(0, 0)
        Me.spCLBut1.Name = "spCLBut1"
        '
        'spCLBut1.Panel1
        '
        Me.spCLBut1.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.spCLBut1.Panel1.Controls.Add(Me.btnCreateLabel)
        Me.spCLBut1.Panel1.Text = "Panel1"
        '
        'spCLBut1.Panel2
        '
        Me.spCLBut1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.spCLBut1.Panel2.Controls.Add(Me.spCLBut2)
        Me.spCLBut1.Panel2.Text = "Panel2"
        Me.spCLBut1.Size = New System.Drawing.Size(285, 26)
        Me.ToolTipController1.SetSuperTip(Me.spCLBut1, Nothing)
        Me.spCLBut1.TabIndex = 22
        Me.spCLBut1.Text = "SplitContainerControl3"
        '
        'btnCreateLabel
        '
        Me.btnCreateLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCreateLabel.Location = New System.Drawing.Point(0, 0)
        Me.btnCreateLabel.Name = "btnCreateLabel"
        Me.btnCreateLabel.Size = New System.Drawing.Size(100, 26)
        Me.btnCreateLabel.TabIndex = 19
        Me.btnCreateLabel.Text = "Create Label"
        '
        'spCLBut2
        '
        Me.spCLBut2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spCLBut2.Location = New System.Drawing.Point(0, 0)
        Me.spCLBut2.Name = "spCLBut2"
        '
        'spCLBut2.Panel1
        '
        Me.spCLBut2.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.spCLBut2.Panel1.Controls.Add(Me.btnUpdateLabel)
        Me.spCLBut2.Panel1.Text = "Panel1"
        '
        'spCLBut2.Panel2
        '
        Me.spCLBut2.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.spCLBut2.Panel2.Controls.Add(Me.btnDeleteLabel)
        Me.spCLBut2.Panel2.Text = "Panel2"
        Me.spCLBut2.Size = New System.Drawing.Size(179, 26)
        Me.spCLBut2.SplitterPosition = 106
        Me.ToolTipController1.SetSuperTip(Me.spCLBut2, Nothing)
        Me.spCLBut2.TabIndex = 0
        Me.spCLBut2.Text = "SplitContainerControl4"
        '
        'btnUpdateLabel
        '
        Me.btnUpdateLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnUpdateLabel.Location = New System.Drawing.Point(0, 0)
        Me.btnUpdateLabel.Name = "btnUpdateLabel"
        Me.btnUpdateLabel.Size = New System.Drawing.Size(106, 26)
        Me.btnUpdateLabel.TabIndex = 21
        Me.btnUpdateLabel.Text = "Save Label"
        '
        'btnDeleteLabel
        '
        Me.btnDeleteLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDeleteLabel.Location = New System.Drawing.Point(0, 0)
        Me.btnDeleteLabel.Name = "btnDeleteLabel"
        Me.btnDeleteLabel.Size = New System.Drawing.Size(67, 26)
        Me.btnDeleteLabel.TabIndex = 20
        Me.btnDeleteLabel.Text = "Del Label"
        '
        'txtLabName
        '
        Me.txtLabName.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtLabName.EditValue = ""
        Me.txtLabName.Location = New System.Drawing.Point(0, 0)
        Me.txtLabName.Name = "txtLabName"
        Me.txtLabName.Size = New System.Drawing.Size(285, 20)
        Me.txtLabName.TabIndex = 23
        '
        'spCLabel
        '
        Me.spCLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spCLabel.Horizontal = False
        Me.spCLabel.Location = New System.Drawing.Point(0, 0)
        Me.spCLabel.Name = "spCLabel"
        '
        'spCLabel.Panel1
        '
        Me.spCLabel.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.spCLabel.Panel1.Controls.Add(Me.SplitContainerControl1)
        Me.spCLabel.Panel1.Controls.Add(Me.TextEdit1)
        Me.spCLabel.Panel1.Text = "Panel1"
        '
        'spCLabel.Panel2
        '
        Me.spCLabel.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.spCLabel.Panel2.Text = "Panel2"
        Me.spCLabel.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
        Me.spCLabel.Size = New System.Drawing.Size(778, 599)
        Me.spCLabel.SplitterPosition = 299
        Me.ToolTipController1.SetSuperTip(Me.spCLabel, Nothing)
        Me.spCLabel.TabIndex = 1
        Me.spCLabel.Text = "SplitContainerControl1"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 20)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.TextBox1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.lbAvailBarCodes)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.TextBox2)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.TextBox3)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.splCTableBtns)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.lblMessage)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.pnlLabSettings)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.pnlLabel)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.pnlSelectedControl)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel2
        Me.SplitContainerControl1.Size = New System.Drawing.Size(778, 579)
        Me.SplitContainerControl1.SplitterPosition = 173
        Me.ToolTipController1.SetSuperTip(Me.SplitContainerControl1, Nothing)
        Me.SplitContainerControl1.TabIndex = 27
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextBox1.Location = New System.Drawing.Point(0, 123)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(0, 14)
        Me.ToolTipController1.SetSuperTip(Me.TextBox1, Nothing)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Text = "Parameters"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbAvailBarCodes
        '
        Me.lbAvailBarCodes.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbAvailBarCodes.Location = New System.Drawing.Point(0, 28)
        Me.lbAvailBarCodes.Name = "lbAvailBarCodes"
        Me.lbAvailBarCodes.Size = New System.Drawing.Size(0, 95)
        Me.lbAvailBarCodes.TabIndex = 5
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextBox2.Location = New System.Drawing.Point(0, 14)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(0, 14)
        Me.ToolTipController1.SetSuperTip(Me.TextBox2, Nothing)
        Me.TextBox2.TabIndex = 27
        Me.TextBox2.Text = "Available Bar Codes"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextBox3.Location = New System.Drawing.Point(0, 0)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(0, 14)
        Me.ToolTipController1.SetSuperTip(Me.TextBox3, Nothing)
        Me.TextBox3.TabIndex = 28
        Me.TextBox3.Text = "Label Tools"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'splCTableBtns
        '
        Me.splCTableBtns.Location = New System.Drawing.Point(212, 341)
        Me.splCTableBtns.Name = "splCTableBtns"
        '
        'splCTableBtns.Panel1
        '
        Me.splCTableBtns.Panel1.Controls.Add(Me.btnAddTable)
        Me.splCTableBtns.Panel1.Text = "Panel1"
        '
        'splCTableBtns.Panel2
        '
        Me.splCTableBtns.Panel2.Controls.Add(Me.btnDelTable)
        Me.splCTableBtns.Panel2.Text = "Panel2"
        Me.splCTableBtns.Size = New System.Drawing.Size(321, 26)
        Me.splCTableBtns.SplitterPosition = 131
        Me.ToolTipController1.SetSuperTip(Me.splCTableBtns, Nothing)
        Me.splCTableBtns.TabIndex = 14
        Me.splCTableBtns.Text = "SplitContainerControl3"
        Me.splCTableBtns.Visible = False
        '
        'btnAddTable
        '
        Me.btnAddTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAddTable.Enabled = False
        Me.btnAddTable.Location = New System.Drawing.Point(0, 0)
        Me.btnAddTable.Name = "btnAddTable"
        Me.btnAddTable.Size = New System.Drawing.Size(127, 22)
        Me.btnAddTable.TabIndex = 12
        Me.btnAddTable.Text = "Add Table To Label"
        '
        'btnDelTable
        '
        Me.btnDelTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDelTable.Enabled = False
        Me.btnDelTable.Location = New System.Drawing.Point(0, 0)
        Me.btnDelTable.Name = "btnDelTable"
        Me.btnDelTable.Size = New System.Drawing.Size(180, 22)
        Me.btnDelTable.TabIndex = 13
        Me.btnDelTable.Text = "Del Table(s) From Label"
        '
        'lblMessage
        '
        Me.lblMessage.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblMessage.Appearance.Options.UseFont = True
        Me.lblMessage.Location = New System.Drawing.Point(212, 11)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(85, 13)
        Me.lblMessage.TabIndex = 11
        Me.lblMessage.Text = "LabelControl11"
        Me.lblMessage.Visible = False
        '
        'pnlLabSettings
        '
        Me.pnlLabSettings.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlLabSettings.Controls.Add(Me.TextEdit13)
        Me.pnlLabSettings.Controls.Add(Me.gcParameters)
        Me.pnlLabSettings.Controls.Add(Me.btnPreview)
        Me.pnlLabSettings.Controls.Add(Me.LabelControl3)
        Me.pnlLabSettings.Controls.Add(Me.LabelControl2)
        Me.pnlLabSettings.Controls.Add(Me.cbBarCode)
        Me.pnlLabSettings.Controls.Add(Me.btnResizeLab)
        Me.pnlLabSettings.Controls.Add(Me.txtLabelHeight)
        Me.pnlLabSettings.Controls.Add(Me.txtLabelWidth)
        Me.pnlLabSettings.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLabSettings.Location = New System.Drawing.Point(0, 0)
        Me.pnlLabSettings.Name = "pnlLabSettings"
        Me.pnlLabSettings.Size = New System.Drawing.Size(206, 579)
        Me.ToolTipController1.SetSuperTip(Me.pnlLabSettings, Nothing)
        Me.pnlLabSettings.TabIndex = 26
        '
        'TextEdit13
        '
        Me.TextEdit13.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TextEdit13.EditValue = "Form Parameters"
        Me.TextEdit13.Location = New System.Drawing.Point(0, 195)
        Me.TextEdit13.Name = "TextEdit13"
        Me.TextEdit13.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit13.Properties.Appearance.Options.UseFont = True
        Me.TextEdit13.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit13.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit13.Properties.ReadOnly = True
        Me.TextEdit13.Size = New System.Drawing.Size(206, 20)
        Me.TextEdit13.TabIndex = 29
        '
        'gcParameters
        '
        Me.gcParameters.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'gcParameters.EmbeddedNavigator
        '
        Me.gcParameters.EmbeddedNavigator.Name = ""
        Me.gcParameters.Location = New System.Drawing.Point(0, 215)
        Me.gcParameters.MainView = Me.grdViewParams
        Me.gcParameters.Name = "gcParameters"
        Me.gcParameters.Size = New System.Drawing.Size(206, 364)
        Me.gcParameters.TabIndex = 0
        Me.gcParameters.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewParams})
        '
        'grdViewParams
        '
        Me.grdViewParams.GridControl = Me.gcParameters
        Me.grdViewParams.Name = "grdViewParams"
        Me.grdViewParams.OptionsCustomization.AllowColumnMoving = False
        Me.grdViewParams.OptionsView.ShowDetailButtons = False
        Me.grdViewParams.OptionsView.ShowGroupPanel = False
        '
        'btnPreview
        '
        Me.btnPreview.Location = New System.Drawing.Point(6, 121)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(88, 20)
        Me.btnPreview.TabIndex = 11
        Me.btnPreview.Text = "Preview Label"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(6, 37)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl3.TabIndex = 28
        Me.LabelControl3.Text = "Height"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(6, 11)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl2.TabIndex = 27
        Me.LabelControl2.Text = "Width"
        '
        'cbBarCode
        '
        Me.cbBarCode.Location = New System.Drawing.Point(4, 59)
        Me.cbBarCode.Name = "cbBarCode"
        Me.cbBarCode.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cbBarCode.Properties.Appearance.Options.UseFont = True
        Me.cbBarCode.Properties.Appearance.Options.UseTextOptions = True
        Me.cbBarCode.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cbBarCode.Properties.Caption = "View Bar Code Builder"
        Me.cbBarCode.Size = New System.Drawing.Size(148, 19)
        Me.cbBarCode.TabIndex = 12
        Me.cbBarCode.Visible = False
        '
        'btnResizeLab
        '
        Me.btnResizeLab.Location = New System.Drawing.Point(6, 147)
        Me.btnResizeLab.Name = "btnResizeLab"
        Me.btnResizeLab.Size = New System.Drawing.Size(125, 20)
        Me.btnResizeLab.TabIndex = 3
        Me.btnResizeLab.Text = "Resize"
        '
        'txtLabelHeight
        '
        Me.txtLabelHeight.EditValue = "350"
        Me.txtLabelHeight.Location = New System.Drawing.Point(60, 30)
        Me.txtLabelHeight.Name = "txtLabelHeight"
        Me.txtLabelHeight.Size = New System.Drawing.Size(68, 20)
        Me.txtLabelHeight.TabIndex = 5
        '
        'txtLabelWidth
        '
        Me.txtLabelWidth.EditValue = "450"
        Me.txtLabelWidth.Location = New System.Drawing.Point(60, 8)
        Me.txtLabelWidth.Name = "txtLabelWidth"
        Me.txtLabelWidth.Size = New System.Drawing.Size(68, 20)
        Me.txtLabelWidth.TabIndex = 4
        Me.txtLabelWidth.ToolTip = "Test"
        Me.txtLabelWidth.ToolTipController = Me.ToolTipController1
        Me.txtLabelWidth.ToolTipTitle = "Testio"
        '
        'pnlSelectedControl
        '
        Me.pnlSelectedControl.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlSelectedControl.Controls.Add(Me.chViewLabTools)
        Me.pnlSelectedControl.Controls.Add(Me.txtContData)
        Me.pnlSelectedControl.Controls.Add(Me.txtContType)
        Me.pnlSelectedControl.Controls.Add(Me.LabelControl9)
        Me.pnlSelectedControl.Controls.Add(Me.LabelControl8)
        Me.pnlSelectedControl.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlSelectedControl.Location = New System.Drawing.Point(668, 0)
        Me.pnlSelectedControl.Name = "pnlSelectedControl"
        Me.pnlSelectedControl.Size = New System.Drawing.Size(110, 579)
        Me.ToolTipController1.SetSuperTip(Me.pnlSelectedControl, Nothing)
        Me.pnlSelectedControl.TabIndex = 10
        '
        'chViewLabTools
        '
        Me.chViewLabTools.Location = New System.Drawing.Point(4, 145)
        Me.chViewLabTools.Name = "chViewLabTools"
        Me.chViewLabTools.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chViewLabTools.Properties.Appearance.Options.UseFont = True
        Me.chViewLabTools.Properties.Appearance.Options.UseTextOptions = True
        Me.chViewLabTools.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chViewLabTools.Properties.Caption = "View Label Tools"
        Me.chViewLabTools.Size = New System.Drawing.Size(75, 44)
        Me.chViewLabTools.TabIndex = 4
        '
        'txtContData
        '
        Me.txtContData.Location = New System.Drawing.Point(3, 61)
        Me.txtContData.Name = "txtContData"
        Me.txtContData.Properties.ReadOnly = True
        Me.txtContData.Size = New System.Drawing.Size(101, 77)
        Me.txtContData.TabIndex = 3
        '
        'txtContType
        '
        Me.txtContType.Location = New System.Drawing.Point(3, 22)
        Me.txtContType.Name = "txtContType"
        Me.txtContType.Properties.ReadOnly = True
        Me.txtContType.Size = New System.Drawing.Size(87, 20)
        Me.txtContType.TabIndex = 2
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(0, 4)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl9.TabIndex = 1
        Me.LabelControl9.Text = "Control Type"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(3, 48)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl8.TabIndex = 0
        Me.LabelControl8.Text = "Data Held"
        '
        'splCBarCode
        '
        Me.splCBarCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splCBarCode.Location = New System.Drawing.Point(0, 0)
        Me.splCBarCode.Name = "splCBarCode"
        '
        'splCBarCode.Panel1
        '
        Me.splCBarCode.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.splCBarCode.Panel1.Controls.Add(Me.pnlBarCode)
        Me.splCBarCode.Panel1.Text = "Panel1"
        '
        'splCBarCode.Panel2
        '
        Me.splCBarCode.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.splCBarCode.Panel2.Controls.Add(Me.PanelControl5)
        Me.splCBarCode.Panel2.Text = "Panel2"
        Me.splCBarCode.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
        Me.splCBarCode.Size = New System.Drawing.Size(1069, 599)
        Me.splCBarCode.SplitterPosition = 541
        Me.ToolTipController1.SetSuperTip(Me.splCBarCode, Nothing)
        Me.splCBarCode.TabIndex = 10
        Me.splCBarCode.Text = "SplitContainerControl3"
        '
        'pnlBarCode
        '
        Me.pnlBarCode.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlBarCode.Controls.Add(Me.splCLists)
        Me.pnlBarCode.Controls.Add(Me.PanelControl4)
        Me.pnlBarCode.Controls.Add(Me.TextEdit2)
        Me.pnlBarCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBarCode.Location = New System.Drawing.Point(0, 0)
        Me.pnlBarCode.Name = "pnlBarCode"
        Me.pnlBarCode.Size = New System.Drawing.Size(1069, 599)
        Me.ToolTipController1.SetSuperTip(Me.pnlBarCode, Nothing)
        Me.pnlBarCode.TabIndex = 9
        '
        'splCLists
        '
        Me.splCLists.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splCLists.Location = New System.Drawing.Point(0, 18)
        Me.splCLists.Name = "splCLists"
        '
        'splCLists.Panel1
        '
        Me.splCLists.Panel1.Controls.Add(Me.lbBarCodes)
        Me.splCLists.Panel1.Controls.Add(Me.TextEdit9)
        Me.splCLists.Panel1.Text = "Panel1"
        '
        'splCLists.Panel2
        '
        Me.splCLists.Panel2.Controls.Add(Me.chFields)
        Me.splCLists.Panel2.Controls.Add(Me.btnAddToBC)
        Me.splCLists.Panel2.Controls.Add(Me.TextEdit10)
        Me.splCLists.Panel2.Controls.Add(Me.txtBCFormula)
        Me.splCLists.Panel2.Controls.Add(Me.txtBarCodeText)
        Me.splCLists.Panel2.Controls.Add(Me.PanelControl2)
        Me.splCLists.Panel2.Text = "Panel2"
        Me.splCLists.Size = New System.Drawing.Size(1069, 552)
        Me.splCLists.SplitterPosition = 141
        Me.ToolTipController1.SetSuperTip(Me.splCLists, Nothing)
        Me.splCLists.TabIndex = 19
        '
        'lbBarCodes
        '
        Me.lbBarCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbBarCodes.Location = New System.Drawing.Point(0, 18)
        Me.lbBarCodes.Name = "lbBarCodes"
        Me.lbBarCodes.Size = New System.Drawing.Size(137, 530)
        Me.lbBarCodes.TabIndex = 18
        '
        'TextEdit9
        '
        Me.TextEdit9.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit9.EditValue = "Bar Codes"
        Me.TextEdit9.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit9.Properties.Appearance.Options.UseFont = True
        Me.TextEdit9.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit9.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit9.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.TextEdit9.Properties.ReadOnly = True
        Me.TextEdit9.Size = New System.Drawing.Size(137, 18)
        Me.TextEdit9.TabIndex = 22
        '
        'chFields
        '
        Me.chFields.CheckOnClick = True
        Me.chFields.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chFields.Enabled = False
        Me.chFields.Location = New System.Drawing.Point(151, 20)
        Me.chFields.Name = "chFields"
        Me.chFields.Size = New System.Drawing.Size(767, 246)
        Me.chFields.TabIndex = 9
        '
        'btnAddToBC
        '
        Me.btnAddToBC.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAddToBC.Location = New System.Drawing.Point(151, 266)
        Me.btnAddToBC.Name = "btnAddToBC"
        Me.btnAddToBC.Size = New System.Drawing.Size(767, 23)
        Me.btnAddToBC.TabIndex = 11
        Me.btnAddToBC.Text = "Add To Bar Code"
        '
        'TextEdit10
        '
        Me.TextEdit10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TextEdit10.EditValue = "Bar Code Formula: "
        Me.TextEdit10.Location = New System.Drawing.Point(151, 289)
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit10.Properties.Appearance.Options.UseFont = True
        Me.TextEdit10.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit10.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit10.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.TextEdit10.Properties.ReadOnly = True
        Me.TextEdit10.Size = New System.Drawing.Size(767, 18)
        Me.TextEdit10.TabIndex = 23
        '
        'txtBCFormula
        '
        Me.txtBCFormula.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtBCFormula.Location = New System.Drawing.Point(151, 307)
        Me.txtBCFormula.Name = "txtBCFormula"
        Me.txtBCFormula.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtBCFormula.Properties.ReadOnly = True
        Me.txtBCFormula.Size = New System.Drawing.Size(767, 241)
        Me.txtBCFormula.TabIndex = 22
        '
        'txtBarCodeText
        '
        Me.txtBarCodeText.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtBarCodeText.Location = New System.Drawing.Point(151, 0)
        Me.txtBarCodeText.Name = "txtBarCodeText"
        Me.txtBarCodeText.Size = New System.Drawing.Size(767, 20)
        Me.txtBarCodeText.TabIndex = 21
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.LabelControl10)
        Me.PanelControl2.Controls.Add(Me.btnNewBC)
        Me.PanelControl2.Controls.Add(Me.gcBarCodeForms)
        Me.PanelControl2.Controls.Add(Me.chShowValue)
        Me.PanelControl2.Controls.Add(Me.LabelControl1)
        Me.PanelControl2.Controls.Add(Me.btnSaveBC)
        Me.PanelControl2.Controls.Add(Me.rdGrpBCAdd)
        Me.PanelControl2.Controls.Add(Me.btnDelBC)
        Me.PanelControl2.Controls.Add(Me.txtBCName)
        Me.PanelControl2.Controls.Add(Me.btnClrBarCode)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(151, 548)
        Me.ToolTipController1.SetSuperTip(Me.PanelControl2, Nothing)
        Me.PanelControl2.TabIndex = 20
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelControl10.Location = New System.Drawing.Point(0, 282)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(135, 13)
        Me.LabelControl10.TabIndex = 24
        Me.LabelControl10.Text = "Forms With Bar Code On"
        '
        'btnNewBC
        '
        Me.btnNewBC.Enabled = False
        Me.btnNewBC.Location = New System.Drawing.Point(11, 53)
        Me.btnNewBC.Name = "btnNewBC"
        Me.btnNewBC.Size = New System.Drawing.Size(116, 23)
        Me.btnNewBC.TabIndex = 23
        Me.btnNewBC.Text = "Add As New Bar Code"
        '
        'gcBarCodeForms
        '
        Me.gcBarCodeForms.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'gcBarCodeForms.EmbeddedNavigator
        '
        Me.gcBarCodeForms.EmbeddedNavigator.Name = ""
        Me.gcBarCodeForms.Location = New System.Drawing.Point(0, 295)
        Me.gcBarCodeForms.MainView = Me.grdViewBCForms
        Me.gcBarCodeForms.Name = "gcBarCodeForms"
        Me.gcBarCodeForms.Size = New System.Drawing.Size(151, 253)
        Me.gcBarCodeForms.TabIndex = 22
        Me.gcBarCodeForms.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewBCForms, Me.GridView3})
        '
        'grdViewBCForms
        '
        Me.grdViewBCForms.GridControl = Me.gcBarCodeForms
        Me.grdViewBCForms.Name = "grdViewBCForms"
        Me.grdViewBCForms.OptionsBehavior.Editable = False
        Me.grdViewBCForms.OptionsView.ShowGroupPanel = False
        '
        'GridView3
        '
        Me.GridView3.GridControl = Me.gcBarCodeForms
        Me.GridView3.Name = "GridView3"
        '
        'chShowValue
        '
        Me.chShowValue.Location = New System.Drawing.Point(9, 235)
        Me.chShowValue.Name = "chShowValue"
        Me.chShowValue.Properties.Appearance.Options.UseTextOptions = True
        Me.chShowValue.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chShowValue.Properties.Caption = "Show BarCode value underneath"
        Me.chShowValue.Size = New System.Drawing.Size(119, 31)
        Me.chShowValue.TabIndex = 21
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(11, 6)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(85, 13)
        Me.LabelControl1.TabIndex = 18
        Me.LabelControl1.Text = "Bar Code Name"
        '
        'btnSaveBC
        '
        Me.btnSaveBC.Enabled = False
        Me.btnSaveBC.Location = New System.Drawing.Point(10, 82)
        Me.btnSaveBC.Name = "btnSaveBC"
        Me.btnSaveBC.Size = New System.Drawing.Size(117, 23)
        Me.btnSaveBC.TabIndex = 13
        Me.btnSaveBC.Text = "Update Bar Code"
        '
        'rdGrpBCAdd
        '
        Me.rdGrpBCAdd.EditValue = "Text"
        Me.rdGrpBCAdd.Location = New System.Drawing.Point(11, 169)
        Me.rdGrpBCAdd.Name = "rdGrpBCAdd"
        Me.rdGrpBCAdd.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdGrpBCAdd.Properties.Appearance.Options.UseBackColor = True
        Me.rdGrpBCAdd.Properties.Appearance.Options.UseTextOptions = True
        Me.rdGrpBCAdd.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.rdGrpBCAdd.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdGrpBCAdd.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("Text", "Add Text"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Field", "Add Field")})
        Me.rdGrpBCAdd.Size = New System.Drawing.Size(105, 61)
        Me.rdGrpBCAdd.TabIndex = 0
        '
        'btnDelBC
        '
        Me.btnDelBC.Location = New System.Drawing.Point(10, 140)
        Me.btnDelBC.Name = "btnDelBC"
        Me.btnDelBC.Size = New System.Drawing.Size(117, 23)
        Me.btnDelBC.TabIndex = 19
        Me.btnDelBC.Text = "Delete Bar Code"
        '
        'txtBCName
        '
        Me.txtBCName.Location = New System.Drawing.Point(11, 25)
        Me.txtBCName.Name = "txtBCName"
        Me.txtBCName.Size = New System.Drawing.Size(116, 20)
        Me.txtBCName.TabIndex = 17
        '
        'btnClrBarCode
        '
        Me.btnClrBarCode.Location = New System.Drawing.Point(10, 111)
        Me.btnClrBarCode.Name = "btnClrBarCode"
        Me.btnClrBarCode.Size = New System.Drawing.Size(117, 23)
        Me.btnClrBarCode.TabIndex = 16
        Me.btnClrBarCode.Text = "Clear Bar Code"
        '
        'PanelControl4
        '
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl4.Location = New System.Drawing.Point(0, 570)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(1069, 29)
        Me.ToolTipController1.SetSuperTip(Me.PanelControl4, Nothing)
        Me.PanelControl4.TabIndex = 21
        '
        'TextEdit2
        '
        Me.TextEdit2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit2.EditValue = "Add Information to Create Bar Code"
        Me.TextEdit2.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit2.Properties.Appearance.Options.UseFont = True
        Me.TextEdit2.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.TextEdit2.Properties.ReadOnly = True
        Me.TextEdit2.Size = New System.Drawing.Size(1069, 18)
        Me.TextEdit2.TabIndex = 16
        '
        'PanelControl5
        '
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl5.Controls.Add(Me.chHideBCBuilder)
        Me.PanelControl5.Controls.Add(Me.TextEdit6)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl5.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(0, 19)
        Me.ToolTipController1.SetSuperTip(Me.PanelControl5, Nothing)
        Me.PanelControl5.TabIndex = 37
        '
        'chHideBCBuilder
        '
        Me.chHideBCBuilder.Dock = System.Windows.Forms.DockStyle.Right
        Me.chHideBCBuilder.Location = New System.Drawing.Point(-164, 0)
        Me.chHideBCBuilder.Name = "chHideBCBuilder"
        Me.chHideBCBuilder.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chHideBCBuilder.Properties.Appearance.Options.UseFont = True
        Me.chHideBCBuilder.Properties.Caption = "Hide Parameter Builder"
        Me.chHideBCBuilder.Size = New System.Drawing.Size(164, 19)
        Me.chHideBCBuilder.TabIndex = 1
        '
        'TextEdit6
        '
        Me.TextEdit6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit6.EditValue = "Parameter Builder"
        Me.TextEdit6.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.TextEdit6.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit6.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit6.Properties.Appearance.Options.UseFont = True
        Me.TextEdit6.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit6.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.TextEdit6.Properties.ReadOnly = True
        Me.TextEdit6.Size = New System.Drawing.Size(0, 18)
        Me.TextEdit6.TabIndex = 0
        '
        'SplitContainerControl3
        '
        Me.SplitContainerControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl3.Location = New System.Drawing.Point(0, 20)
        Me.SplitContainerControl3.Name = "SplitContainerControl3"
        '
        'SplitContainerControl3.Panel1
        '
        Me.SplitContainerControl3.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.grdCChooseParams)
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.TextEdit14)
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl3.Panel1.Text = "Panel1"
        '
        'SplitContainerControl3.Panel2
        '
        Me.SplitContainerControl3.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.gcParamAdmin)
        Me.SplitContainerControl3.Panel2.Text = "Panel2"
        Me.SplitContainerControl3.Size = New System.Drawing.Size(1065, 180)
        Me.SplitContainerControl3.SplitterPosition = 463
        Me.ToolTipController1.SetSuperTip(Me.SplitContainerControl3, Nothing)
        Me.SplitContainerControl3.TabIndex = 36
        Me.SplitContainerControl3.Text = "SplitContainerControl3"
        '
        'grdCChooseParams
        '
        Me.grdCChooseParams.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'grdCChooseParams.EmbeddedNavigator
        '
        Me.grdCChooseParams.EmbeddedNavigator.Name = ""
        Me.grdCChooseParams.Location = New System.Drawing.Point(0, 80)
        Me.grdCChooseParams.MainView = Me.grdViewChooseParams
        Me.grdCChooseParams.Name = "grdCChooseParams"
        Me.grdCChooseParams.Size = New System.Drawing.Size(463, 100)
        Me.grdCChooseParams.TabIndex = 38
        Me.grdCChooseParams.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewChooseParams, Me.GridView2})
        '
        'grdViewChooseParams
        '
        Me.grdViewChooseParams.GridControl = Me.grdCChooseParams
        Me.grdViewChooseParams.Name = "grdViewChooseParams"
        Me.grdViewChooseParams.OptionsBehavior.Editable = False
        Me.grdViewChooseParams.OptionsView.ShowGroupPanel = False
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.grdCChooseParams
        Me.GridView2.Name = "GridView2"
        '
        'TextEdit14
        '
        Me.TextEdit14.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit14.EditValue = "Available Parameter Fields"
        Me.TextEdit14.Location = New System.Drawing.Point(0, 60)
        Me.TextEdit14.Name = "TextEdit14"
        Me.TextEdit14.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit14.Properties.Appearance.Options.UseFont = True
        Me.TextEdit14.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit14.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit14.Properties.ReadOnly = True
        Me.TextEdit14.Size = New System.Drawing.Size(463, 20)
        Me.TextEdit14.TabIndex = 39
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.btnClearParam)
        Me.PanelControl1.Controls.Add(Me.btnAddParam)
        Me.PanelControl1.Controls.Add(Me.btnUpdateParam)
        Me.PanelControl1.Controls.Add(Me.txtParamName)
        Me.PanelControl1.Controls.Add(Me.LabelControl7)
        Me.PanelControl1.Controls.Add(Me.btnDelParam)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(463, 60)
        Me.ToolTipController1.SetSuperTip(Me.PanelControl1, Nothing)
        Me.PanelControl1.TabIndex = 40
        '
        'btnClearParam
        '
        Me.btnClearParam.Location = New System.Drawing.Point(309, 32)
        Me.btnClearParam.Name = "btnClearParam"
        Me.btnClearParam.Size = New System.Drawing.Size(88, 20)
        Me.btnClearParam.TabIndex = 37
        Me.btnClearParam.Text = "Clear"
        '
        'btnAddParam
        '
        Me.btnAddParam.Location = New System.Drawing.Point(27, 32)
        Me.btnAddParam.Name = "btnAddParam"
        Me.btnAddParam.Size = New System.Drawing.Size(88, 20)
        Me.btnAddParam.TabIndex = 35
        Me.btnAddParam.Text = "Add Param"
        '
        'btnUpdateParam
        '
        Me.btnUpdateParam.Location = New System.Drawing.Point(215, 32)
        Me.btnUpdateParam.Name = "btnUpdateParam"
        Me.btnUpdateParam.Size = New System.Drawing.Size(88, 20)
        Me.btnUpdateParam.TabIndex = 33
        Me.btnUpdateParam.Text = "Update Param"
        '
        'txtParamName
        '
        Me.txtParamName.EditValue = ""
        Me.txtParamName.Location = New System.Drawing.Point(107, 2)
        Me.txtParamName.Name = "txtParamName"
        Me.txtParamName.Size = New System.Drawing.Size(343, 20)
        Me.txtParamName.TabIndex = 32
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(96, 13)
        Me.LabelControl7.TabIndex = 31
        Me.LabelControl7.Text = "Parameter Name"
        '
        'btnDelParam
        '
        Me.btnDelParam.Location = New System.Drawing.Point(121, 32)
        Me.btnDelParam.Name = "btnDelParam"
        Me.btnDelParam.Size = New System.Drawing.Size(88, 20)
        Me.btnDelParam.TabIndex = 34
        Me.btnDelParam.Text = "Delete Param"
        '
        'gcParamAdmin
        '
        Me.gcParamAdmin.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcParamAdmin.EmbeddedNavigator
        '
        Me.gcParamAdmin.EmbeddedNavigator.Name = ""
        Me.gcParamAdmin.Location = New System.Drawing.Point(0, 0)
        Me.gcParamAdmin.MainView = Me.gvParamAdmin
        Me.gcParamAdmin.Name = "gcParamAdmin"
        Me.gcParamAdmin.Size = New System.Drawing.Size(596, 180)
        Me.gcParamAdmin.TabIndex = 1
        Me.gcParamAdmin.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvParamAdmin})
        '
        'gvParamAdmin
        '
        Me.gvParamAdmin.GridControl = Me.gcParamAdmin
        Me.gvParamAdmin.Name = "gvParamAdmin"
        Me.gvParamAdmin.OptionsCustomization.AllowColumnMoving = False
        Me.gvParamAdmin.OptionsView.ShowDetailButtons = False
        Me.gvParamAdmin.OptionsView.ShowGroupPanel = False
        '
        'barDockControlTop
        '
        Me.ToolTipController1.SetSuperTip(Me.barDockControlTop, Nothing)
        '
        'barDockControlBottom
        '
        Me.ToolTipController1.SetSuperTip(Me.barDockControlBottom, Nothing)
        '
        'barDockControlLeft
        '
        Me.ToolTipController1.SetSuperTip(Me.barDockControlLeft, Nothing)
        '
        'barDockControlRight
        '
        Me.ToolTipController1.SetSuperTip(Me.barDockControlRight, Nothing)
        '
        'splCSQLTool
        '
        Me.splCSQLTool.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splCSQLTool.Location = New System.Drawing.Point(0, 20)
        Me.splCSQLTool.Name = "splCSQLTool"
        '
        'splCSQLTool.Panel1
        '
        Me.splCSQLTool.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.splCSQLTool.Panel1.Controls.Add(Me.gcBaseSQL)
        Me.splCSQLTool.Panel1.Controls.Add(Me.btnViewBaseSQL)
        Me.splCSQLTool.Panel1.Controls.Add(Me.TextEdit7)
        Me.splCSQLTool.Panel1.Controls.Add(Me.RadioGroup1)
        Me.splCSQLTool.Panel1.Controls.Add(Me.btnSaveBaseSQL)
        Me.splCSQLTool.Panel1.Controls.Add(Me.TextEdit8)
        Me.splCSQLTool.Panel1.Controls.Add(Me.chParams)
        Me.splCSQLTool.Panel1.Text = "Panel1"
        '
        'splCSQLTool.Panel2
        '
        Me.splCSQLTool.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.splCSQLTool.Panel2.Controls.Add(Me.chParamFields)
        Me.splCSQLTool.Panel2.Text = "Panel2"
        Me.splCSQLTool.Size = New System.Drawing.Size(1065, 365)
        Me.splCSQLTool.SplitterPosition = 203
        Me.ToolTipController1.SetSuperTip(Me.splCSQLTool, Nothing)
        Me.splCSQLTool.TabIndex = 1
        Me.splCSQLTool.Text = "SplitContainerControl4"
        '
        'gcBaseSQL
        '
        Me.gcBaseSQL.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcBaseSQL.EmbeddedNavigator
        '
        Me.gcBaseSQL.EmbeddedNavigator.Name = ""
        Me.gcBaseSQL.Location = New System.Drawing.Point(0, 85)
        Me.gcBaseSQL.MainView = Me.grdViewBaseSQL
        Me.gcBaseSQL.Name = "gcBaseSQL"
        Me.gcBaseSQL.Size = New System.Drawing.Size(203, 215)
        Me.gcBaseSQL.TabIndex = 0
        Me.gcBaseSQL.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewBaseSQL})
        '
        'grdViewBaseSQL
        '
        Me.grdViewBaseSQL.GridControl = Me.gcBaseSQL
        Me.grdViewBaseSQL.Name = "grdViewBaseSQL"
        Me.grdViewBaseSQL.OptionsBehavior.Editable = False
        Me.grdViewBaseSQL.OptionsView.ShowGroupPanel = False
        '
        'btnViewBaseSQL
        '
        Me.btnViewBaseSQL.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnViewBaseSQL.Location = New System.Drawing.Point(0, 300)
        Me.btnViewBaseSQL.Name = "btnViewBaseSQL"
        Me.btnViewBaseSQL.Size = New System.Drawing.Size(203, 23)
        Me.btnViewBaseSQL.TabIndex = 3
        Me.btnViewBaseSQL.Text = "View Base SQL For Selected Label"
        '
        'TextEdit7
        '
        Me.TextEdit7.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit7.EditValue = "Labels"
        Me.TextEdit7.Location = New System.Drawing.Point(0, 65)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit7.Properties.Appearance.Options.UseFont = True
        Me.TextEdit7.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit7.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit7.Properties.ReadOnly = True
        Me.TextEdit7.Size = New System.Drawing.Size(203, 20)
        Me.TextEdit7.TabIndex = 1
        '
        'RadioGroup1
        '
        Me.RadioGroup1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadioGroup1.EditValue = "labels"
        Me.RadioGroup1.Location = New System.Drawing.Point(0, 20)
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RadioGroup1.Properties.Appearance.Options.UseBackColor = True
        Me.RadioGroup1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("labels", "Labels"), New DevExpress.XtraEditors.Controls.RadioGroupItem("barcodes", "Bar Codes")})
        Me.RadioGroup1.Size = New System.Drawing.Size(203, 45)
        Me.RadioGroup1.TabIndex = 4
        '
        'btnSaveBaseSQL
        '
        Me.btnSaveBaseSQL.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnSaveBaseSQL.Location = New System.Drawing.Point(0, 323)
        Me.btnSaveBaseSQL.Name = "btnSaveBaseSQL"
        Me.btnSaveBaseSQL.Size = New System.Drawing.Size(203, 23)
        Me.btnSaveBaseSQL.TabIndex = 2
        Me.btnSaveBaseSQL.Text = "Save Base SQL"
        '
        'TextEdit8
        '
        Me.TextEdit8.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit8.EditValue = "View SQL For"
        Me.TextEdit8.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit8.Properties.Appearance.Options.UseFont = True
        Me.TextEdit8.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit8.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit8.Properties.ReadOnly = True
        Me.TextEdit8.Size = New System.Drawing.Size(203, 20)
        Me.TextEdit8.TabIndex = 5
        '
        'chParams
        '
        Me.chParams.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.chParams.EditValue = True
        Me.chParams.Location = New System.Drawing.Point(0, 346)
        Me.chParams.Name = "chParams"
        Me.chParams.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chParams.Properties.Appearance.Options.UseFont = True
        Me.chParams.Properties.Appearance.Options.UseTextOptions = True
        Me.chParams.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chParams.Properties.Caption = "View Parameter Builder"
        Me.chParams.Size = New System.Drawing.Size(203, 19)
        Me.chParams.TabIndex = 26
        Me.chParams.Visible = False
        '
        'chParamFields
        '
        Me.chParamFields.Location = New System.Drawing.Point(678, 58)
        Me.chParamFields.Name = "chParamFields"
        Me.chParamFields.Size = New System.Drawing.Size(49, 47)
        Me.chParamFields.TabIndex = 36
        Me.chParamFields.Visible = False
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
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.splCSQLTool)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.TextEdit11)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.SplitContainerControl3)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.TextEdit12)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(1069, 599)
        Me.SplitContainerControl2.SplitterPosition = 389
        Me.ToolTipController1.SetSuperTip(Me.SplitContainerControl2, Nothing)
        Me.SplitContainerControl2.TabIndex = 37
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'TextEdit11
        '
        Me.TextEdit11.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit11.EditValue = "Set Label/Bar Code SQL"
        Me.TextEdit11.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit11.Properties.Appearance.Options.UseFont = True
        Me.TextEdit11.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit11.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit11.Properties.ReadOnly = True
        Me.TextEdit11.Size = New System.Drawing.Size(1065, 20)
        Me.TextEdit11.TabIndex = 6
        '
        'TextEdit12
        '
        Me.TextEdit12.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit12.EditValue = "Set Label Parameters"
        Me.TextEdit12.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit12.Name = "TextEdit12"
        Me.TextEdit12.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit12.Properties.Appearance.Options.UseFont = True
        Me.TextEdit12.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit12.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit12.Properties.ReadOnly = True
        Me.TextEdit12.Size = New System.Drawing.Size(1065, 20)
        Me.TextEdit12.TabIndex = 37
        '
        'pnlLabel
        '
        Me.pnlLabel.AllowDrop = True
        Me.pnlLabel.Appearance.BackColor = System.Drawing.Color.White
        Me.pnlLabel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.pnlLabel.Appearance.Options.UseBackColor = True
        Me.pnlLabel.Appearance.Options.UseForeColor = True
        Me.pnlLabel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlLabel.Location = New System.Drawing.Point(212, 30)
        Me.pnlLabel.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.pnlLabel.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnlLabel.Name = "pnlLabel"
        Me.pnlLabel.Size = New System.Drawing.Size(450, 291)
        Me.ToolTipController1.SetSuperTip(Me.pnlLabel, Nothing)
        Me.pnlLabel.TabIndex = 1
        '
        'TextEdit1
        '
        Me.TextEdit1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit1.EditValue = "Stock Label Design"
        Me.TextEdit1.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit1.Properties.Appearance.Options.UseFont = True
        Me.TextEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit1.Properties.ReadOnly = True
        Me.TextEdit1.Size = New System.Drawing.Size(778, 20)
        Me.TextEdit1.TabIndex = 2
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar2, Me.Bar3})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnAddItemToLabel, Me.btnAddCheckedToLabel, Me.btnCheckAllFields, Me.btnUnCheckFields, Me.BarButtonItem1})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 5
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 1
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.Text = "Tools"
        Me.Bar1.Visible = False
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        Me.Bar2.Visible = False
        '
        'Bar3
        '
        Me.Bar3.BarName = "Status bar"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        Me.Bar3.Visible = False
        '
        'btnAddItemToLabel
        '
        Me.btnAddItemToLabel.Caption = "Add To Label"
        Me.btnAddItemToLabel.Id = 0
        Me.btnAddItemToLabel.Name = "btnAddItemToLabel"
        '
        'btnAddCheckedToLabel
        '
        Me.btnAddCheckedToLabel.Caption = "Add All Checked Fields To Label"
        Me.btnAddCheckedToLabel.Id = 1
        Me.btnAddCheckedToLabel.Name = "btnAddCheckedToLabel"
        '
        'btnCheckAllFields
        '
        Me.btnCheckAllFields.Caption = "Check All Fields"
        Me.btnCheckAllFields.Id = 2
        Me.btnCheckAllFields.Name = "btnCheckAllFields"
        '
        'btnUnCheckFields
        '
        Me.btnUnCheckFields.Caption = "Uncheck All Fields"
        Me.btnUnCheckFields.Id = 3
        Me.btnUnCheckFields.Name = "btnUnCheckFields"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "BarButtonItem1"
        Me.BarButtonItem1.Id = 4
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnAddItemToLabel), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAddCheckedToLabel), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCheckAllFields), New DevExpress.XtraBars.LinkPersistInfo(Me.btnUnCheckFields)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'tcLabels
        '
        Me.tcLabels.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tcLabels.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tcLabels.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcLabels.Location = New System.Drawing.Point(0, 49)
        Me.tcLabels.Name = "tcLabels"
        Me.tcLabels.SelectedTabPage = Me.tbPgLabel1
        Me.tcLabels.Size = New System.Drawing.Size(1078, 630)
        Me.tcLabels.TabIndex = 4
        Me.tcLabels.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tbPgLabel1, Me.tbPgLabel3, Me.tbPgLabel4})
        '
        'tbPgLabel1
        '
        Me.tbPgLabel1.Controls.Add(Me.splCLabel)
        Me.tbPgLabel1.Name = "tbPgLabel1"
        Me.tbPgLabel1.Size = New System.Drawing.Size(1069, 599)
        Me.tbPgLabel1.Text = "Design Label"
        '
        'tbPgLabel3
        '
        Me.tbPgLabel3.Controls.Add(Me.splCBarCode)
        Me.tbPgLabel3.Name = "tbPgLabel3"
        Me.tbPgLabel3.Size = New System.Drawing.Size(1069, 599)
        Me.tbPgLabel3.Text = "Label Bar Codes"
        '
        'tbPgLabel4
        '
        Me.tbPgLabel4.Controls.Add(Me.SplitContainerControl2)
        Me.tbPgLabel4.Name = "tbPgLabel4"
        Me.tbPgLabel4.Size = New System.Drawing.Size(1069, 599)
        Me.tbPgLabel4.Text = "Label SQL"
        '
        'frmDesignLabel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1078, 701)
        Me.Controls.Add(Me.tcLabels)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDesignLabel"
        Me.ToolTipController1.SetSuperTip(Me, Nothing)
        Me.Text = "frmDesignLabel"
        CType(Me.splCLabel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splCLabel.ResumeLayout(False)
        CType(Me.gcAvailableFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitleBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chLBForms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chLBBarCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlAddText, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAddText.ResumeLayout(False)
        Me.pnlAddText.PerformLayout()
        CType(Me.chSelAll.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chBold.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chItalic.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chUnderLine.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fontPicker.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbFontSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbLabels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlLabelBtns, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLabelBtns.ResumeLayout(False)
        CType(Me.spCLBut1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spCLBut1.ResumeLayout(False)
        CType(Me.spCLBut2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spCLBut2.ResumeLayout(False)
        CType(Me.txtLabName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spCLabel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spCLabel.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.lbAvailBarCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.splCTableBtns, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splCTableBtns.ResumeLayout(False)
        CType(Me.pnlLabSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLabSettings.ResumeLayout(False)
        Me.pnlLabSettings.PerformLayout()
        CType(Me.TextEdit13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcParameters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewParams, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbBarCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLabelHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLabelWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlSelectedControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSelectedControl.ResumeLayout(False)
        Me.pnlSelectedControl.PerformLayout()
        CType(Me.chViewLabTools.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.splCBarCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splCBarCode.ResumeLayout(False)
        CType(Me.pnlBarCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBarCode.ResumeLayout(False)
        CType(Me.splCLists, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splCLists.ResumeLayout(False)
        CType(Me.lbBarCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBCFormula.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarCodeText.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.gcBarCodeForms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewBCForms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chShowValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdGrpBCAdd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBCName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        CType(Me.chHideBCBuilder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl3.ResumeLayout(False)
        CType(Me.grdCChooseParams, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewChooseParams, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.txtParamName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcParamAdmin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvParamAdmin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.splCSQLTool, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splCSQLTool.ResumeLayout(False)
        CType(Me.gcBaseSQL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewBaseSQL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chParams.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chParamFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tcLabels, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcLabels.ResumeLayout(False)
        Me.tbPgLabel1.ResumeLayout(False)
        Me.tbPgLabel3.ResumeLayout(False)
        Me.tbPgLabel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
