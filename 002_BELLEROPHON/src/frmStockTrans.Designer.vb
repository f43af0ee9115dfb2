<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockTrans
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
        Me.components = New System.ComponentModel.Container()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.lbProdCodes = New DevExpress.XtraEditors.ListBoxControl()
        Me.btnRemCode = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddCode = New DevExpress.XtraEditors.SimpleButton()
        Me.txtProdCodes = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.chLocation = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.rdSearchBy = New DevExpress.XtraEditors.RadioGroup()
        Me.txtSearch = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.pFilter = New DevExpress.XtraEditors.PanelControl()
        Me.chSuppCodes = New DevExpress.XtraEditors.CheckEdit()
        Me.MemoEdit1 = New DevExpress.XtraEditors.MemoEdit()
        Me.RichTextBox3 = New System.Windows.Forms.RichTextBox()
        Me.rdFinCol = New DevExpress.XtraEditors.RadioGroup()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.chDateSearch = New DevExpress.XtraEditors.CheckEdit()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.btnReloadGrid = New DevExpress.XtraEditors.SimpleButton()
        Me.chFilterBy = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.chkStockTypes = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.dtTo = New DevExpress.XtraEditors.DateEdit()
        Me.dtFrom = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.GridTrans = New DevExpress.XtraGrid.GridControl()
        Me.GridViewTrans = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl()
        Me.pnlSearch = New DevExpress.XtraEditors.PanelControl()
        Me.chFuzzy = New DevExpress.XtraEditors.CheckEdit()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.pgBar = New DevExpress.XtraEditors.ProgressBarControl()
        CType(Me.lbProdCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProdCodes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdSearchBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.pFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pFilter.SuspendLayout()
        CType(Me.chSuppCodes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdFinCol.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chDateSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chFilterBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkStockTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtTo.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtFrom.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridTrans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewTrans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.pnlSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSearch.SuspendLayout()
        CType(Me.chFuzzy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.pgBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl1.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl1.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(938, 24)
        Me.LabelControl1.TabIndex = 9
        Me.LabelControl1.Text = "Stock Transactions"
        Me.LabelControl1.UseMnemonic = False
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Dock = System.Windows.Forms.DockStyle.Right
        Me.SimpleButton1.Location = New System.Drawing.Point(857, 2)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(79, 95)
        Me.SimpleButton1.TabIndex = 15
        Me.SimpleButton1.Text = "Refresh Grid"
        '
        'lbProdCodes
        '
        Me.lbProdCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbProdCodes.Location = New System.Drawing.Point(118, 0)
        Me.lbProdCodes.Name = "lbProdCodes"
        Me.lbProdCodes.Size = New System.Drawing.Size(207, 95)
        Me.lbProdCodes.TabIndex = 14
        '
        'btnRemCode
        '
        Me.btnRemCode.Location = New System.Drawing.Point(35, 45)
        Me.btnRemCode.Name = "btnRemCode"
        Me.btnRemCode.Size = New System.Drawing.Size(23, 23)
        Me.btnRemCode.TabIndex = 13
        Me.btnRemCode.Text = "<"
        '
        'btnAddCode
        '
        Me.btnAddCode.Location = New System.Drawing.Point(6, 45)
        Me.btnAddCode.Name = "btnAddCode"
        Me.btnAddCode.Size = New System.Drawing.Size(23, 23)
        Me.btnAddCode.TabIndex = 12
        Me.btnAddCode.Text = ">"
        '
        'txtProdCodes
        '
        Me.txtProdCodes.Location = New System.Drawing.Point(3, 19)
        Me.txtProdCodes.Name = "txtProdCodes"
        Me.txtProdCodes.Size = New System.Drawing.Size(100, 20)
        Me.txtProdCodes.TabIndex = 11
        '
        'LabelControl8
        '
        Me.LabelControl8.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl8.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl8.TabIndex = 10
        Me.LabelControl8.Text = "Product Codes"
        '
        'LabelControl7
        '
        Me.LabelControl7.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl7.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl7.TabIndex = 9
        Me.LabelControl7.Text = "Show"
        '
        'chLocation
        '
        Me.chLocation.CheckOnClick = True
        Me.chLocation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chLocation.Location = New System.Drawing.Point(0, 13)
        Me.chLocation.Name = "chLocation"
        Me.chLocation.Size = New System.Drawing.Size(280, 82)
        Me.chLocation.TabIndex = 3
        '
        'rdSearchBy
        '
        Me.rdSearchBy.Location = New System.Drawing.Point(106, 15)
        Me.rdSearchBy.Name = "rdSearchBy"
        Me.rdSearchBy.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdSearchBy.Properties.Appearance.Options.UseBackColor = True
        Me.rdSearchBy.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdSearchBy.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("PO", "Purchase Order"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Dispatch", "Dispatch Notes"), New DevExpress.XtraEditors.Controls.RadioGroupItem("SO", "Sales Order"), New DevExpress.XtraEditors.Controls.RadioGroupItem("User", "User")})
        Me.rdSearchBy.Size = New System.Drawing.Size(141, 74)
        Me.rdSearchBy.TabIndex = 2
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(3, 23)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(100, 20)
        Me.txtSearch.TabIndex = 1
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(3, 4)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl6.TabIndex = 0
        Me.LabelControl6.Text = "Search For"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(2, 2)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.pFilter)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GridTrans)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(934, 601)
        Me.SplitContainerControl1.SplitterPosition = 158
        Me.SplitContainerControl1.TabIndex = 14
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'pFilter
        '
        Me.pFilter.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pFilter.Controls.Add(Me.chSuppCodes)
        Me.pFilter.Controls.Add(Me.MemoEdit1)
        Me.pFilter.Controls.Add(Me.RichTextBox3)
        Me.pFilter.Controls.Add(Me.rdFinCol)
        Me.pFilter.Controls.Add(Me.RichTextBox2)
        Me.pFilter.Controls.Add(Me.chDateSearch)
        Me.pFilter.Controls.Add(Me.RichTextBox1)
        Me.pFilter.Controls.Add(Me.btnReloadGrid)
        Me.pFilter.Controls.Add(Me.chFilterBy)
        Me.pFilter.Controls.Add(Me.LabelControl5)
        Me.pFilter.Controls.Add(Me.chkStockTypes)
        Me.pFilter.Controls.Add(Me.LabelControl4)
        Me.pFilter.Controls.Add(Me.LabelControl3)
        Me.pFilter.Controls.Add(Me.dtTo)
        Me.pFilter.Controls.Add(Me.dtFrom)
        Me.pFilter.Controls.Add(Me.LabelControl2)
        Me.pFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pFilter.Location = New System.Drawing.Point(0, 0)
        Me.pFilter.Name = "pFilter"
        Me.pFilter.Size = New System.Drawing.Size(154, 597)
        Me.pFilter.TabIndex = 13
        '
        'chSuppCodes
        '
        Me.chSuppCodes.Location = New System.Drawing.Point(8, 424)
        Me.chSuppCodes.Name = "chSuppCodes"
        Me.chSuppCodes.Properties.Caption = "View Supplier Prod Codes"
        Me.chSuppCodes.Size = New System.Drawing.Size(143, 19)
        Me.chSuppCodes.TabIndex = 19
        '
        'MemoEdit1
        '
        Me.MemoEdit1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MemoEdit1.Location = New System.Drawing.Point(0, 473)
        Me.MemoEdit1.Name = "MemoEdit1"
        Me.MemoEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.MemoEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.MemoEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.MemoEdit1.Properties.ReadOnly = True
        Me.MemoEdit1.Properties.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.MemoEdit1.Size = New System.Drawing.Size(154, 124)
        Me.MemoEdit1.TabIndex = 16
        '
        'RichTextBox3
        '
        Me.RichTextBox3.BackColor = System.Drawing.Color.Coral
        Me.RichTextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox3.Cursor = System.Windows.Forms.Cursors.Default
        Me.RichTextBox3.ForeColor = System.Drawing.Color.Black
        Me.RichTextBox3.Location = New System.Drawing.Point(54, 449)
        Me.RichTextBox3.Name = "RichTextBox3"
        Me.RichTextBox3.ReadOnly = True
        Me.RichTextBox3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RichTextBox3.Size = New System.Drawing.Size(39, 18)
        Me.RichTextBox3.TabIndex = 18
        Me.RichTextBox3.Text = "OUT"
        Me.RichTextBox3.WordWrap = False
        '
        'rdFinCol
        '
        Me.rdFinCol.Location = New System.Drawing.Point(6, 347)
        Me.rdFinCol.Name = "rdFinCol"
        Me.rdFinCol.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdFinCol.Properties.Appearance.Options.UseBackColor = True
        Me.rdFinCol.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdFinCol.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("Average", "Average"), New DevExpress.XtraEditors.Controls.RadioGroupItem("FILO", "FILO"), New DevExpress.XtraEditors.Controls.RadioGroupItem("FIFO", "FIFO"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Current", "Current")})
        Me.rdFinCol.Size = New System.Drawing.Size(135, 76)
        Me.rdFinCol.TabIndex = 11
        '
        'RichTextBox2
        '
        Me.RichTextBox2.BackColor = System.Drawing.Color.LightYellow
        Me.RichTextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox2.Cursor = System.Windows.Forms.Cursors.Default
        Me.RichTextBox2.ForeColor = System.Drawing.Color.Black
        Me.RichTextBox2.Location = New System.Drawing.Point(103, 449)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.ReadOnly = True
        Me.RichTextBox2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RichTextBox2.Size = New System.Drawing.Size(39, 18)
        Me.RichTextBox2.TabIndex = 17
        Me.RichTextBox2.Text = "NONE"
        Me.RichTextBox2.WordWrap = False
        '
        'chDateSearch
        '
        Me.chDateSearch.Location = New System.Drawing.Point(3, 107)
        Me.chDateSearch.Name = "chDateSearch"
        Me.chDateSearch.Properties.Caption = "Search Dates"
        Me.chDateSearch.Size = New System.Drawing.Size(102, 19)
        Me.chDateSearch.TabIndex = 10
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.LightGreen
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.RichTextBox1.ForeColor = System.Drawing.Color.Black
        Me.RichTextBox1.Location = New System.Drawing.Point(9, 449)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RichTextBox1.Size = New System.Drawing.Size(39, 18)
        Me.RichTextBox1.TabIndex = 16
        Me.RichTextBox1.Text = "IN"
        Me.RichTextBox1.WordWrap = False
        '
        'btnReloadGrid
        '
        Me.btnReloadGrid.Location = New System.Drawing.Point(5, 318)
        Me.btnReloadGrid.Name = "btnReloadGrid"
        Me.btnReloadGrid.Size = New System.Drawing.Size(135, 23)
        Me.btnReloadGrid.TabIndex = 9
        Me.btnReloadGrid.Text = "Search"
        '
        'chFilterBy
        '
        Me.chFilterBy.CheckOnClick = True
        Me.chFilterBy.Location = New System.Drawing.Point(5, 22)
        Me.chFilterBy.Name = "chFilterBy"
        Me.chFilterBy.Size = New System.Drawing.Size(135, 79)
        Me.chFilterBy.TabIndex = 8
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(5, 223)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl5.TabIndex = 7
        Me.LabelControl5.Text = "Stock Types"
        '
        'chkStockTypes
        '
        Me.chkStockTypes.CheckOnClick = True
        Me.chkStockTypes.Location = New System.Drawing.Point(5, 242)
        Me.chkStockTypes.Name = "chkStockTypes"
        Me.chkStockTypes.Size = New System.Drawing.Size(136, 70)
        Me.chkStockTypes.TabIndex = 6
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(5, 178)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl4.TabIndex = 5
        Me.LabelControl4.Text = "Date To"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(5, 132)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "Date From"
        '
        'dtTo
        '
        Me.dtTo.EditValue = Nothing
        Me.dtTo.Enabled = False
        Me.dtTo.Location = New System.Drawing.Point(5, 197)
        Me.dtTo.Name = "dtTo"
        Me.dtTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtTo.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtTo.Size = New System.Drawing.Size(100, 20)
        Me.dtTo.TabIndex = 3
        '
        'dtFrom
        '
        Me.dtFrom.EditValue = Nothing
        Me.dtFrom.Enabled = False
        Me.dtFrom.Location = New System.Drawing.Point(5, 152)
        Me.dtFrom.Name = "dtFrom"
        Me.dtFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtFrom.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtFrom.Size = New System.Drawing.Size(100, 20)
        Me.dtFrom.TabIndex = 2
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(5, 3)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Filter Grid"
        '
        'GridTrans
        '
        Me.GridTrans.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridTrans.EmbeddedNavigator.Name = ""
        Me.GridTrans.Location = New System.Drawing.Point(0, 0)
        Me.GridTrans.MainView = Me.GridViewTrans
        Me.GridTrans.Name = "GridTrans"
        Me.GridTrans.Size = New System.Drawing.Size(766, 597)
        Me.GridTrans.TabIndex = 9
        Me.GridTrans.TabStop = False
        Me.GridTrans.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewTrans})
        '
        'GridViewTrans
        '
        Me.GridViewTrans.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewTrans.GridControl = Me.GridTrans
        Me.GridViewTrans.Name = "GridViewTrans"
        Me.GridViewTrans.OptionsBehavior.Editable = False
        Me.GridViewTrans.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewTrans.OptionsView.ShowGroupPanel = False
        Me.GridViewTrans.OptionsView.ShowIndicator = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.PanelControl3)
        Me.PanelControl1.Controls.Add(Me.PanelControl4)
        Me.PanelControl1.Controls.Add(Me.SimpleButton1)
        Me.PanelControl1.Controls.Add(Me.pnlSearch)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 42)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(938, 99)
        Me.PanelControl1.TabIndex = 15
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.chLocation)
        Me.PanelControl3.Controls.Add(Me.LabelControl7)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl3.Location = New System.Drawing.Point(252, 2)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(280, 95)
        Me.PanelControl3.TabIndex = 17
        '
        'PanelControl4
        '
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Controls.Add(Me.lbProdCodes)
        Me.PanelControl4.Controls.Add(Me.PanelControl5)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelControl4.Location = New System.Drawing.Point(532, 2)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(325, 95)
        Me.PanelControl4.TabIndex = 18
        '
        'PanelControl5
        '
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl5.Controls.Add(Me.btnRemCode)
        Me.PanelControl5.Controls.Add(Me.btnAddCode)
        Me.PanelControl5.Controls.Add(Me.LabelControl8)
        Me.PanelControl5.Controls.Add(Me.txtProdCodes)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl5.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(118, 95)
        Me.PanelControl5.TabIndex = 15
        '
        'pnlSearch
        '
        Me.pnlSearch.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlSearch.Controls.Add(Me.chFuzzy)
        Me.pnlSearch.Controls.Add(Me.LabelControl6)
        Me.pnlSearch.Controls.Add(Me.txtSearch)
        Me.pnlSearch.Controls.Add(Me.rdSearchBy)
        Me.pnlSearch.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlSearch.Location = New System.Drawing.Point(2, 2)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.Size = New System.Drawing.Size(250, 95)
        Me.pnlSearch.TabIndex = 16
        '
        'chFuzzy
        '
        Me.chFuzzy.EditValue = True
        Me.chFuzzy.Location = New System.Drawing.Point(3, 48)
        Me.chFuzzy.Name = "chFuzzy"
        Me.chFuzzy.Properties.Caption = "Fuzzy Search"
        Me.chFuzzy.Size = New System.Drawing.Size(100, 19)
        Me.chFuzzy.TabIndex = 3
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.SplitContainerControl1)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(0, 141)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(938, 605)
        Me.PanelControl2.TabIndex = 16
        '
        'pgBar
        '
        Me.pgBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.pgBar.Location = New System.Drawing.Point(0, 24)
        Me.pgBar.Name = "pgBar"
        Me.pgBar.Size = New System.Drawing.Size(938, 18)
        Me.pgBar.TabIndex = 17
        Me.pgBar.Visible = False
        '
        'frmStockTrans
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(938, 746)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.pgBar)
        Me.Controls.Add(Me.LabelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmStockTrans"
        Me.ShowInTaskbar = False
        CType(Me.lbProdCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProdCodes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdSearchBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.pFilter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pFilter.ResumeLayout(False)
        Me.pFilter.PerformLayout()
        CType(Me.chSuppCodes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdFinCol.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chDateSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chFilterBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkStockTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTo.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtFrom.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridTrans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewTrans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        Me.PanelControl5.PerformLayout()
        CType(Me.pnlSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSearch.ResumeLayout(False)
        Me.pnlSearch.PerformLayout()
        CType(Me.chFuzzy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.pgBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pFilter As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridTrans As DevExpress.XtraGrid.GridControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtTo As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtFrom As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkStockTypes As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents rdSearchBy As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents txtSearch As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chFilterBy As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents chLocation As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents txtProdCodes As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbProdCodes As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents btnRemCode As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddCode As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents btnReloadGrid As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chDateSearch As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents rdFinCol As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridViewTrans As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RichTextBox3 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents MemoEdit1 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlSearch As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pgBar As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents chFuzzy As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chSuppCodes As DevExpress.XtraEditors.CheckEdit
End Class
