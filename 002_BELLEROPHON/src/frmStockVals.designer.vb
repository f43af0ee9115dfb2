Partial Class frmStockVals
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Diagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SideBySideBarSeriesLabel1 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim SideBySideBarSeriesLabel2 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Me.pTop = New System.Windows.Forms.Panel
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.rgType = New DevExpress.XtraEditors.RadioGroup
        Me.xtcStockVals = New DevExpress.XtraTab.XtraTabControl
        Me.xtpVals = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.clbProdTypes = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.clbcLocations = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.btnRefreshLocs = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.clbcTypes = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.rgValMethod = New DevExpress.XtraEditors.RadioGroup
        Me.chNoLocation = New DevExpress.XtraEditors.CheckEdit
        Me.txtStockSearch = New DevExpress.XtraEditors.TextEdit
        Me.btnRefreshView = New DevExpress.XtraEditors.SimpleButton
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl
        Me.SplitContainerControl3 = New DevExpress.XtraEditors.SplitContainerControl
        Me.lbCharType = New System.Windows.Forms.ListBox
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.resChart = New DevExpress.XtraCharts.ChartControl
        Me.pbFinCalc = New DevExpress.XtraEditors.ProgressBarControl
        Me.GridValues = New DevExpress.XtraGrid.GridControl
        Me.GridViewValues = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.xtpSetup = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.GridOptOrdProg = New DevExpress.XtraGrid.GridControl
        Me.GridViewOptOrdProg = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.lbValCat = New DevExpress.XtraEditors.ListBoxControl
        Me.btnRemoveAllOrdProg = New DevExpress.XtraEditors.SimpleButton
        Me.rgProgSetup = New DevExpress.XtraEditors.RadioGroup
        Me.btnAddOrdProg = New DevExpress.XtraEditors.SimpleButton
        Me.btnRemoveOrdProg = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.GridOrdProg = New DevExpress.XtraGrid.GridControl
        Me.GridViewOrdProg = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.pTop.SuspendLayout()
        CType(Me.rgType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xtcStockVals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcStockVals.SuspendLayout()
        Me.xtpVals.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.clbProdTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.clbcLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.clbcTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgValMethod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chNoLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStockSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl3.SuspendLayout()
        CType(Me.resChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Diagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFinCalc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridValues, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewValues, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpSetup.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GridOptOrdProg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewOptOrdProg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.lbValCat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgProgSetup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GridOrdProg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewOrdProg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'pTop
        Me.pTop.Controls.Add(Me.LabelControl3)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(966, 13)
        Me.pTop.TabIndex = 8
        'LabelControl3
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl3.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(966, 13)
        Me.LabelControl3.TabIndex = 9
        Me.LabelControl3.Text = "Stock Valuations"
        Me.LabelControl3.UseMnemonic = False
        'rgType
        Me.rgType.Dock = System.Windows.Forms.DockStyle.Top
        Me.rgType.Location = New System.Drawing.Point(0, 0)
        Me.rgType.Name = "rgType"
        Me.rgType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Bought In"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Made In")})
        Me.rgType.Size = New System.Drawing.Size(155, 26)
        Me.rgType.TabIndex = 9
        'xtcStockVals
        Me.xtcStockVals.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtcStockVals.AppearancePage.HeaderActive.Options.UseFont = True
        Me.xtcStockVals.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcStockVals.Location = New System.Drawing.Point(0, 13)
        Me.xtcStockVals.Name = "xtcStockVals"
        Me.xtcStockVals.SelectedTabPage = Me.xtpVals
        Me.xtcStockVals.Size = New System.Drawing.Size(966, 625)
        Me.xtcStockVals.TabIndex = 12
        Me.xtcStockVals.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpVals, Me.xtpSetup})
        'xtpVals
        Me.xtpVals.Controls.Add(Me.SplitContainerControl1)
        Me.xtpVals.Name = "xtpVals"
        Me.xtpVals.Size = New System.Drawing.Size(957, 594)
        Me.xtpVals.Text = "Values"
        'SplitContainerControl1
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        'SplitContainerControl1.Panel1
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl3)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl2)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.clbcTypes)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rgValMethod)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.chNoLocation)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rgType)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.txtStockSearch)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnRefreshView)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        'SplitContainerControl1.Panel2
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.SplitContainerControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(957, 594)
        Me.SplitContainerControl1.SplitterPosition = 155
        Me.SplitContainerControl1.TabIndex = 15
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        'PanelControl3
        Me.PanelControl3.Controls.Add(Me.clbProdTypes)
        Me.PanelControl3.Controls.Add(Me.LabelControl2)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl3.Location = New System.Drawing.Point(0, 283)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(155, 132)
        Me.PanelControl3.TabIndex = 16
        'clbProdTypes
        Me.clbProdTypes.CheckOnClick = True
        Me.clbProdTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbProdTypes.Location = New System.Drawing.Point(2, 15)
        Me.clbProdTypes.Name = "clbProdTypes"
        Me.clbProdTypes.Size = New System.Drawing.Size(151, 115)
        Me.clbProdTypes.TabIndex = 1
        'LabelControl2
        Me.LabelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl2.Location = New System.Drawing.Point(2, 2)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "Product Types"
        'PanelControl2
        Me.PanelControl2.Controls.Add(Me.clbcLocations)
        Me.PanelControl2.Controls.Add(Me.btnRefreshLocs)
        Me.PanelControl2.Controls.Add(Me.LabelControl1)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(0, 128)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(155, 287)
        Me.PanelControl2.TabIndex = 0
        'clbcLocations
        Me.clbcLocations.CheckOnClick = True
        Me.clbcLocations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbcLocations.Location = New System.Drawing.Point(2, 15)
        Me.clbcLocations.Name = "clbcLocations"
        Me.clbcLocations.Size = New System.Drawing.Size(151, 242)
        Me.clbcLocations.TabIndex = 0
        'btnRefreshLocs
        Me.btnRefreshLocs.Appearance.Options.UseTextOptions = True
        Me.btnRefreshLocs.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnRefreshLocs.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefreshLocs.ImageIndex = 7
        Me.btnRefreshLocs.Location = New System.Drawing.Point(2, 257)
        Me.btnRefreshLocs.Name = "btnRefreshLocs"
        Me.btnRefreshLocs.Size = New System.Drawing.Size(151, 28)
        Me.btnRefreshLocs.TabIndex = 16
        Me.btnRefreshLocs.Text = "Refresh Locations"
        'LabelControl1
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl1.Location = New System.Drawing.Point(2, 2)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Locations"
        'clbcTypes
        Me.clbcTypes.CheckOnClick = True
        Me.clbcTypes.Dock = System.Windows.Forms.DockStyle.Top
        Me.clbcTypes.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Ignore Status", System.Windows.Forms.CheckState.Checked), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("* (All Types)"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Work In Progress"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Raw Materials"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Finished Goods"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Invoiced")})
        Me.clbcTypes.Location = New System.Drawing.Point(0, 45)
        Me.clbcTypes.Name = "clbcTypes"
        Me.clbcTypes.Size = New System.Drawing.Size(155, 83)
        Me.clbcTypes.TabIndex = 1
        'rgValMethod
        Me.rgValMethod.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.rgValMethod.Location = New System.Drawing.Point(0, 415)
        Me.rgValMethod.Name = "rgValMethod"
        Me.rgValMethod.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Current"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Average"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "FIFO"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "FILO")})
        Me.rgValMethod.Size = New System.Drawing.Size(155, 100)
        Me.rgValMethod.TabIndex = 12
        'chNoLocation
        Me.chNoLocation.Dock = System.Windows.Forms.DockStyle.Top
        Me.chNoLocation.Location = New System.Drawing.Point(0, 26)
        Me.chNoLocation.Name = "chNoLocation"
        Me.chNoLocation.Properties.Caption = "View Unallocated"
        Me.chNoLocation.Size = New System.Drawing.Size(155, 19)
        Me.chNoLocation.TabIndex = 17
        'txtStockSearch
        Me.txtStockSearch.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtStockSearch.Location = New System.Drawing.Point(0, 515)
        Me.txtStockSearch.Name = "txtStockSearch"
        Me.txtStockSearch.Size = New System.Drawing.Size(155, 20)
        Me.txtStockSearch.TabIndex = 18
        'btnRefreshView
        Me.btnRefreshView.Appearance.Options.UseTextOptions = True
        Me.btnRefreshView.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnRefreshView.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefreshView.ImageIndex = 7
        Me.btnRefreshView.Location = New System.Drawing.Point(0, 535)
        Me.btnRefreshView.Name = "btnRefreshView"
        Me.btnRefreshView.Size = New System.Drawing.Size(155, 59)
        Me.btnRefreshView.TabIndex = 15
        Me.btnRefreshView.Text = "Refresh View"
        'SplitContainerControl2
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Horizontal = False
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        'SplitContainerControl2.Panel1
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.SplitContainerControl3)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.pbFinCalc)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        'SplitContainerControl2.Panel2
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.GridValues)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(796, 594)
        Me.SplitContainerControl2.SplitterPosition = 265
        Me.SplitContainerControl2.TabIndex = 18
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        'SplitContainerControl3
        Me.SplitContainerControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl3.Name = "SplitContainerControl3"
        'SplitContainerControl3.Panel1
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.lbCharType)
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.LabelControl4)
        Me.SplitContainerControl3.Panel1.Text = "Panel1"
        'SplitContainerControl3.Panel2
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.resChart)
        Me.SplitContainerControl3.Panel2.Text = "Panel2"
        Me.SplitContainerControl3.Size = New System.Drawing.Size(796, 247)
        Me.SplitContainerControl3.SplitterPosition = 68
        Me.SplitContainerControl3.TabIndex = 3
        Me.SplitContainerControl3.Text = "SplitContainerControl3"
        'lbCharType
        Me.lbCharType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbCharType.FormattingEnabled = True
        Me.lbCharType.Items.AddRange(New Object() {"Area", "Bar", "Line", "Point"})
        Me.lbCharType.Location = New System.Drawing.Point(0, 13)
        Me.lbCharType.Name = "lbCharType"
        Me.lbCharType.Size = New System.Drawing.Size(68, 225)
        Me.lbCharType.TabIndex = 2
        'LabelControl4
        Me.LabelControl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl4.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl4.TabIndex = 3
        Me.LabelControl4.Text = "Graph Type"
        'resChart
        Diagram1.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        Diagram1.AxisX.Range.SideMarginsEnabled = True
        Diagram1.AxisX.VisibleInPanesSerializable = "-1"
        Diagram1.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        Diagram1.AxisY.Range.SideMarginsEnabled = True
        Diagram1.AxisY.VisibleInPanesSerializable = "-1"
        Me.resChart.Diagram = Diagram1
        Me.resChart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.resChart.Location = New System.Drawing.Point(0, 0)
        Me.resChart.Name = "resChart"
        SideBySideBarSeriesLabel1.LineVisible = True
        SideBySideBarSeriesLabel1.OverlappingOptionsTypeName = "OverlappingOptions"
        Series1.Label = SideBySideBarSeriesLabel1
        Series1.Name = "Series 1"
        Me.resChart.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1}
        SideBySideBarSeriesLabel2.LineVisible = True
        SideBySideBarSeriesLabel2.OverlappingOptionsTypeName = "OverlappingOptions"
        Me.resChart.SeriesTemplate.Label = SideBySideBarSeriesLabel2
        Me.resChart.Size = New System.Drawing.Size(722, 247)
        Me.resChart.TabIndex = 1
        'pbFinCalc
        Me.pbFinCalc.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pbFinCalc.Location = New System.Drawing.Point(0, 247)
        Me.pbFinCalc.Name = "pbFinCalc"
        Me.pbFinCalc.Size = New System.Drawing.Size(796, 18)
        Me.pbFinCalc.TabIndex = 0
        Me.pbFinCalc.Visible = False
        'GridValues
        Me.GridValues.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridValues.Location = New System.Drawing.Point(0, 0)
        Me.GridValues.MainView = Me.GridViewValues
        Me.GridValues.Name = "GridValues"
        Me.GridValues.Size = New System.Drawing.Size(796, 323)
        Me.GridValues.TabIndex = 0
        Me.GridValues.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewValues})
        'GridViewValues
        Me.GridViewValues.GridControl = Me.GridValues
        Me.GridViewValues.Name = "GridViewValues"
        Me.GridViewValues.OptionsBehavior.Editable = False
        Me.GridViewValues.OptionsDetail.ShowDetailTabs = False
        Me.GridViewValues.OptionsView.ShowGroupPanel = False
        Me.GridViewValues.OptionsView.ShowIndicator = False
        'xtpSetup
        Me.xtpSetup.Controls.Add(Me.GroupControl2)
        Me.xtpSetup.Controls.Add(Me.PanelControl1)
        Me.xtpSetup.Controls.Add(Me.GroupControl1)
        Me.xtpSetup.Name = "xtpSetup"
        Me.xtpSetup.Size = New System.Drawing.Size(957, 594)
        Me.xtpSetup.Text = "Setup"
        'GroupControl2
        Me.GroupControl2.Controls.Add(Me.GridOptOrdProg)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupControl2.Location = New System.Drawing.Point(328, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(200, 594)
        Me.GroupControl2.TabIndex = 20
        Me.GroupControl2.Text = "Levels for"
        'GridOptOrdProg
        Me.GridOptOrdProg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOptOrdProg.Location = New System.Drawing.Point(2, 20)
        Me.GridOptOrdProg.MainView = Me.GridViewOptOrdProg
        Me.GridOptOrdProg.Name = "GridOptOrdProg"
        Me.GridOptOrdProg.Size = New System.Drawing.Size(196, 572)
        Me.GridOptOrdProg.TabIndex = 16
        Me.GridOptOrdProg.TabStop = False
        Me.GridOptOrdProg.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewOptOrdProg})
        'GridViewOptOrdProg
        Me.GridViewOptOrdProg.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewOptOrdProg.GridControl = Me.GridOptOrdProg
        Me.GridViewOptOrdProg.Name = "GridViewOptOrdProg"
        Me.GridViewOptOrdProg.OptionsBehavior.Editable = False
        Me.GridViewOptOrdProg.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewOptOrdProg.OptionsView.ShowGroupPanel = False
        Me.GridViewOptOrdProg.OptionsView.ShowIndicator = False
        'PanelControl1
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.lbValCat)
        Me.PanelControl1.Controls.Add(Me.btnRemoveAllOrdProg)
        Me.PanelControl1.Controls.Add(Me.rgProgSetup)
        Me.PanelControl1.Controls.Add(Me.btnAddOrdProg)
        Me.PanelControl1.Controls.Add(Me.btnRemoveOrdProg)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl1.Location = New System.Drawing.Point(200, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(128, 594)
        Me.PanelControl1.TabIndex = 21
        'lbValCat
        Me.lbValCat.Location = New System.Drawing.Point(3, 20)
        Me.lbValCat.Name = "lbValCat"
        Me.lbValCat.Size = New System.Drawing.Size(120, 95)
        Me.lbValCat.TabIndex = 20
        'btnRemoveAllOrdProg
        Me.btnRemoveAllOrdProg.Appearance.Options.UseTextOptions = True
        Me.btnRemoveAllOrdProg.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnRemoveAllOrdProg.ImageIndex = 7
        Me.btnRemoveAllOrdProg.Location = New System.Drawing.Point(96, 152)
        Me.btnRemoveAllOrdProg.Name = "btnRemoveAllOrdProg"
        Me.btnRemoveAllOrdProg.Size = New System.Drawing.Size(32, 28)
        Me.btnRemoveAllOrdProg.TabIndex = 19
        Me.btnRemoveAllOrdProg.Text = "<<"
        'rgProgSetup
        Me.rgProgSetup.Location = New System.Drawing.Point(4, 302)
        Me.rgProgSetup.Name = "rgProgSetup"
        Me.rgProgSetup.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Work In Progress"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Raw Materials"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Finished Goods"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Invoiced")})
        Me.rgProgSetup.Size = New System.Drawing.Size(128, 96)
        Me.rgProgSetup.TabIndex = 14
        'btnAddOrdProg
        Me.btnAddOrdProg.Appearance.Options.UseTextOptions = True
        Me.btnAddOrdProg.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnAddOrdProg.ImageIndex = 7
        Me.btnAddOrdProg.Location = New System.Drawing.Point(0, 120)
        Me.btnAddOrdProg.Name = "btnAddOrdProg"
        Me.btnAddOrdProg.Size = New System.Drawing.Size(32, 28)
        Me.btnAddOrdProg.TabIndex = 17
        Me.btnAddOrdProg.Text = ">"
        'btnRemoveOrdProg
        Me.btnRemoveOrdProg.Appearance.Options.UseTextOptions = True
        Me.btnRemoveOrdProg.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnRemoveOrdProg.ImageIndex = 7
        Me.btnRemoveOrdProg.Location = New System.Drawing.Point(96, 120)
        Me.btnRemoveOrdProg.Name = "btnRemoveOrdProg"
        Me.btnRemoveOrdProg.Size = New System.Drawing.Size(32, 28)
        Me.btnRemoveOrdProg.TabIndex = 18
        Me.btnRemoveOrdProg.Text = "<"
        'GroupControl1
        Me.GroupControl1.Controls.Add(Me.GridOrdProg)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(200, 594)
        Me.GroupControl1.TabIndex = 19
        Me.GroupControl1.Text = "Order Progress Levels"
        'GridOrdProg
        Me.GridOrdProg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOrdProg.Location = New System.Drawing.Point(2, 20)
        Me.GridOrdProg.MainView = Me.GridViewOrdProg
        Me.GridOrdProg.Name = "GridOrdProg"
        Me.GridOrdProg.Size = New System.Drawing.Size(196, 572)
        Me.GridOrdProg.TabIndex = 15
        Me.GridOrdProg.TabStop = False
        Me.GridOrdProg.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewOrdProg})
        'GridViewOrdProg
        Me.GridViewOrdProg.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewOrdProg.GridControl = Me.GridOrdProg
        Me.GridViewOrdProg.Name = "GridViewOrdProg"
        Me.GridViewOrdProg.OptionsBehavior.Editable = False
        Me.GridViewOrdProg.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewOrdProg.OptionsView.ShowGroupPanel = False
        Me.GridViewOrdProg.OptionsView.ShowIndicator = False
        'frmStockVals
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(966, 638)
        Me.ControlBox = False
        Me.Controls.Add(Me.xtcStockVals)
        Me.Controls.Add(Me.pTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmStockVals"
        Me.ShowInTaskbar = False
        Me.pTop.ResumeLayout(False)
        CType(Me.rgType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xtcStockVals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcStockVals.ResumeLayout(False)
        Me.xtpVals.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.clbProdTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.clbcLocations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.clbcTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgValMethod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chNoLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStockSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl3.ResumeLayout(False)
        CType(Diagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.resChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFinCalc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridValues, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewValues, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpSetup.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GridOptOrdProg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewOptOrdProg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.lbValCat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgProgSetup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GridOrdProg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewOrdProg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
