<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustServManagement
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustServManagement))
        Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SideBySideBarSeriesLabel1 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim SideBySideBarSeriesView1 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView
        Dim PointSeriesLabel1 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel
        Dim LineSeriesView1 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView
        Dim ChartTitle1 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.lblTotalJobs = New DevExpress.XtraEditors.LabelControl
        Me.lblTotalComplete = New DevExpress.XtraEditors.LabelControl
        Me.lblTotalOverdue = New DevExpress.XtraEditors.LabelControl
        Me.lblPOverdue = New DevExpress.XtraEditors.LabelControl
        Me.lblTotalNotComplete = New DevExpress.XtraEditors.LabelControl
        Me.lblPCompletedOnTime = New DevExpress.XtraEditors.LabelControl
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.gridUsers = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.chPerc = New DevExpress.XtraEditors.CheckEdit
        Me.chMonths = New DevExpress.XtraEditors.CheckEdit
        Me.radPerc = New DevExpress.XtraEditors.RadioGroup
        Me.bttnPrint = New DevExpress.XtraEditors.SimpleButton
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.bttnExport = New DevExpress.XtraEditors.SimpleButton
        Me.gridCopy = New DevExpress.XtraGrid.GridControl
        Me.gridviewCopy = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.bttnChartUpdate = New DevExpress.XtraEditors.SimpleButton
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.chartUser = New DevExpress.XtraCharts.ChartControl
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLink1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.PrintableComponentLink2 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.combineLink = New DevExpress.XtraPrintingLinks.CompositeLink(Me.components)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.gridUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.chPerc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chMonths.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radPerc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.chartUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(0, 80)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Not Complete"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(81, 45)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(104, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "% Completed On Time"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(88, 80)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl3.TabIndex = 2
        Me.LabelControl3.Text = "% Overdue"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(0, 42)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl4.TabIndex = 3
        Me.LabelControl4.Text = "Complete"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(0, 3)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(63, 14)
        Me.LabelControl5.TabIndex = 4
        Me.LabelControl5.Text = "Total Jobs"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(189, 80)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl6.TabIndex = 5
        Me.LabelControl6.Text = "Total Overdue"
        '
        'lblTotalJobs
        '
        Me.lblTotalJobs.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalJobs.Appearance.Options.UseFont = True
        Me.lblTotalJobs.Location = New System.Drawing.Point(15, 23)
        Me.lblTotalJobs.Name = "lblTotalJobs"
        Me.lblTotalJobs.Size = New System.Drawing.Size(18, 13)
        Me.lblTotalJobs.TabIndex = 6
        Me.lblTotalJobs.Text = "000"
        '
        'lblTotalComplete
        '
        Me.lblTotalComplete.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalComplete.Appearance.Options.UseFont = True
        Me.lblTotalComplete.Location = New System.Drawing.Point(12, 61)
        Me.lblTotalComplete.Name = "lblTotalComplete"
        Me.lblTotalComplete.Size = New System.Drawing.Size(18, 13)
        Me.lblTotalComplete.TabIndex = 7
        Me.lblTotalComplete.Text = "000"
        '
        'lblTotalOverdue
        '
        Me.lblTotalOverdue.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalOverdue.Appearance.Options.UseFont = True
        Me.lblTotalOverdue.Location = New System.Drawing.Point(207, 99)
        Me.lblTotalOverdue.Name = "lblTotalOverdue"
        Me.lblTotalOverdue.Size = New System.Drawing.Size(18, 13)
        Me.lblTotalOverdue.TabIndex = 8
        Me.lblTotalOverdue.Text = "000"
        '
        'lblPOverdue
        '
        Me.lblPOverdue.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPOverdue.Appearance.Options.UseFont = True
        Me.lblPOverdue.Location = New System.Drawing.Point(101, 99)
        Me.lblPOverdue.Name = "lblPOverdue"
        Me.lblPOverdue.Size = New System.Drawing.Size(35, 13)
        Me.lblPOverdue.TabIndex = 11
        Me.lblPOverdue.Text = "000.0%"
        '
        'lblTotalNotComplete
        '
        Me.lblTotalNotComplete.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalNotComplete.Appearance.Options.UseFont = True
        Me.lblTotalNotComplete.Location = New System.Drawing.Point(12, 99)
        Me.lblTotalNotComplete.Name = "lblTotalNotComplete"
        Me.lblTotalNotComplete.Size = New System.Drawing.Size(18, 13)
        Me.lblTotalNotComplete.TabIndex = 10
        Me.lblTotalNotComplete.Text = "000"
        '
        'lblPCompletedOnTime
        '
        Me.lblPCompletedOnTime.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPCompletedOnTime.Appearance.Options.UseFont = True
        Me.lblPCompletedOnTime.Location = New System.Drawing.Point(105, 61)
        Me.lblPCompletedOnTime.Name = "lblPCompletedOnTime"
        Me.lblPCompletedOnTime.Size = New System.Drawing.Size(35, 13)
        Me.lblPCompletedOnTime.TabIndex = 9
        Me.lblPCompletedOnTime.Text = "000.0%"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.XtraScrollableControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.XtraScrollableControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(795, 645)
        Me.SplitContainerControl1.SplitterPosition = 191
        Me.SplitContainerControl1.TabIndex = 12
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.gridUsers)
        Me.XtraScrollableControl1.Controls.Add(Me.TextEdit1)
        Me.XtraScrollableControl1.Controls.Add(Me.PanelControl4)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(795, 191)
        Me.XtraScrollableControl1.TabIndex = 1
        Me.XtraScrollableControl1.TabStop = False
        '
        'gridUsers
        '
        Me.gridUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridUsers.Location = New System.Drawing.Point(0, 20)
        Me.gridUsers.MainView = Me.GridView1
        Me.gridUsers.Name = "gridUsers"
        Me.gridUsers.Size = New System.Drawing.Size(629, 171)
        Me.gridUsers.TabIndex = 2
        Me.gridUsers.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.GridControl = Me.gridUsers
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        '
        'TextEdit1
        '
        Me.TextEdit1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit1.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit1.Properties.Appearance.Options.UseFont = True
        Me.TextEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit1.Properties.ReadOnly = True
        Me.TextEdit1.Size = New System.Drawing.Size(629, 20)
        Me.TextEdit1.TabIndex = 57
        '
        'PanelControl4
        '
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Controls.Add(Me.PanelControl3)
        Me.PanelControl4.Controls.Add(Me.radPerc)
        Me.PanelControl4.Controls.Add(Me.bttnPrint)
        Me.PanelControl4.Controls.Add(Me.bttnExport)
        Me.PanelControl4.Controls.Add(Me.gridCopy)
        Me.PanelControl4.Controls.Add(Me.bttnChartUpdate)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelControl4.Location = New System.Drawing.Point(629, 0)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(166, 191)
        Me.PanelControl4.TabIndex = 56
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.LabelControl5)
        Me.PanelControl3.Controls.Add(Me.lblTotalOverdue)
        Me.PanelControl3.Controls.Add(Me.chPerc)
        Me.PanelControl3.Controls.Add(Me.chMonths)
        Me.PanelControl3.Controls.Add(Me.lblPCompletedOnTime)
        Me.PanelControl3.Controls.Add(Me.lblPOverdue)
        Me.PanelControl3.Controls.Add(Me.LabelControl3)
        Me.PanelControl3.Controls.Add(Me.LabelControl4)
        Me.PanelControl3.Controls.Add(Me.LabelControl1)
        Me.PanelControl3.Controls.Add(Me.lblTotalJobs)
        Me.PanelControl3.Controls.Add(Me.lblTotalComplete)
        Me.PanelControl3.Controls.Add(Me.lblTotalNotComplete)
        Me.PanelControl3.Controls.Add(Me.LabelControl2)
        Me.PanelControl3.Controls.Add(Me.LabelControl6)
        Me.PanelControl3.Location = New System.Drawing.Point(6, 124)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(338, 99)
        Me.PanelControl3.TabIndex = 13
        Me.PanelControl3.Visible = False
        '
        'chPerc
        '
        Me.chPerc.EditValue = True
        Me.chPerc.Location = New System.Drawing.Point(79, 1)
        Me.chPerc.Name = "chPerc"
        Me.chPerc.Properties.Caption = "View Percentages"
        Me.chPerc.Size = New System.Drawing.Size(164, 19)
        Me.chPerc.TabIndex = 54
        Me.chPerc.Visible = False
        '
        'chMonths
        '
        Me.chMonths.EditValue = True
        Me.chMonths.Location = New System.Drawing.Point(79, 21)
        Me.chMonths.Name = "chMonths"
        Me.chMonths.Properties.Caption = "View Monthly Totals"
        Me.chMonths.Size = New System.Drawing.Size(164, 19)
        Me.chMonths.TabIndex = 53
        Me.chMonths.Visible = False
        '
        'radPerc
        '
        Me.radPerc.Location = New System.Drawing.Point(6, 40)
        Me.radPerc.Name = "radPerc"
        Me.radPerc.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.radPerc.Properties.Appearance.Options.UseBackColor = True
        Me.radPerc.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.radPerc.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "View Percentage (%)"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "View Totals")})
        Me.radPerc.Size = New System.Drawing.Size(156, 96)
        Me.radPerc.TabIndex = 55
        '
        'bttnPrint
        '
        Me.bttnPrint.ImageIndex = 0
        Me.bttnPrint.ImageList = Me.ImageCollection1
        Me.bttnPrint.Location = New System.Drawing.Point(6, 3)
        Me.bttnPrint.Name = "bttnPrint"
        Me.bttnPrint.Size = New System.Drawing.Size(75, 31)
        Me.bttnPrint.TabIndex = 1
        Me.bttnPrint.Text = "Print"
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'bttnExport
        '
        Me.bttnExport.Appearance.Options.UseTextOptions = True
        Me.bttnExport.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnExport.Location = New System.Drawing.Point(87, 3)
        Me.bttnExport.Name = "bttnExport"
        Me.bttnExport.Size = New System.Drawing.Size(75, 31)
        Me.bttnExport.TabIndex = 12
        Me.bttnExport.Text = "Export Selected Rows"
        '
        'gridCopy
        '
        Me.gridCopy.Location = New System.Drawing.Point(177, 72)
        Me.gridCopy.MainView = Me.gridviewCopy
        Me.gridCopy.Name = "gridCopy"
        Me.gridCopy.Size = New System.Drawing.Size(74, 62)
        Me.gridCopy.TabIndex = 51
        Me.gridCopy.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewCopy})
        Me.gridCopy.Visible = False
        '
        'gridviewCopy
        '
        Me.gridviewCopy.GridControl = Me.gridCopy
        Me.gridviewCopy.Name = "gridviewCopy"
        '
        'bttnChartUpdate
        '
        Me.bttnChartUpdate.Appearance.Options.UseTextOptions = True
        Me.bttnChartUpdate.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnChartUpdate.Location = New System.Drawing.Point(168, 3)
        Me.bttnChartUpdate.Name = "bttnChartUpdate"
        Me.bttnChartUpdate.Size = New System.Drawing.Size(83, 33)
        Me.bttnChartUpdate.TabIndex = 52
        Me.bttnChartUpdate.Text = "Update Chart"
        Me.bttnChartUpdate.Visible = False
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Controls.Add(Me.chartUser)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(795, 448)
        Me.XtraScrollableControl2.TabIndex = 1
        Me.XtraScrollableControl2.TabStop = False
        '
        'chartUser
        '
        Me.chartUser.AppearanceName = "Light"
        XyDiagram1.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram1.AxisX.Range.SideMarginsEnabled = True
        XyDiagram1.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram1.AxisY.Color = System.Drawing.Color.White
        XyDiagram1.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram1.AxisY.Range.SideMarginsEnabled = True
        XyDiagram1.AxisY.VisibleInPanesSerializable = "-1"
        Me.chartUser.Diagram = XyDiagram1
        Me.chartUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chartUser.Location = New System.Drawing.Point(0, 0)
        Me.chartUser.Name = "chartUser"
        Me.chartUser.OptionsPrint.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Zoom
        Me.chartUser.PaletteName = "Palette 2"
        Me.chartUser.PaletteRepository.Add("Palette 2", New DevExpress.XtraCharts.Palette("Palette 2", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(89, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(89, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(78, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(78, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(58, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(58, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(255, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer)))}))
        SideBySideBarSeriesLabel1.LineVisible = True
        SideBySideBarSeriesLabel1.OverlappingOptionsTypeName = "OverlappingOptions"
        Series1.Label = SideBySideBarSeriesLabel1
        Series1.Name = "Series 1"
        SideBySideBarSeriesView1.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Solid
        Series1.View = SideBySideBarSeriesView1
        Me.chartUser.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1}
        PointSeriesLabel1.LineVisible = True
        PointSeriesLabel1.OverlappingOptionsTypeName = "PointOverlappingOptions"
        Me.chartUser.SeriesTemplate.Label = PointSeriesLabel1
        Me.chartUser.SeriesTemplate.View = LineSeriesView1
        Me.chartUser.Size = New System.Drawing.Size(795, 448)
        Me.chartUser.TabIndex = 0
        Me.chartUser.TabStop = False
        ChartTitle1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartTitle1.Text = ""
        Me.chartUser.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle1})
        '
        'PrintingSystem1
        '
        Me.PrintingSystem1.Links.AddRange(New Object() {Me.PrintableComponentLink1, Me.PrintableComponentLink2, Me.combineLink})
        '
        'PrintableComponentLink1
        '
        Me.PrintableComponentLink1.Component = Me.gridUsers
        Me.PrintableComponentLink1.CustomPaperSize = New System.Drawing.Size(0, 0)
        Me.PrintableComponentLink1.ImageStream = CType(resources.GetObject("PrintableComponentLink1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLink1.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintableComponentLink1.PrintingSystem = Me.PrintingSystem1
        Me.PrintableComponentLink1.VerticalContentSplitting = DevExpress.XtraPrinting.VerticalContentSplitting.Smart
        '
        'PrintableComponentLink2
        '
        Me.PrintableComponentLink2.Component = Me.chartUser
        Me.PrintableComponentLink2.CustomPaperSize = New System.Drawing.Size(0, 0)
        Me.PrintableComponentLink2.ImageStream = CType(resources.GetObject("PrintableComponentLink2.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLink2.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintableComponentLink2.PrintingSystem = Me.PrintingSystem1
        Me.PrintableComponentLink2.VerticalContentSplitting = DevExpress.XtraPrinting.VerticalContentSplitting.Smart
        '
        'combineLink
        '
        Me.combineLink.BreakSpace = 10
        Me.combineLink.CustomPaperSize = New System.Drawing.Size(0, 0)
        Me.combineLink.ImageStream = CType(resources.GetObject("combineLink.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.combineLink.Landscape = True
        Me.combineLink.Links.AddRange(New Object() {Me.PrintableComponentLink1, Me.PrintableComponentLink2})
        Me.combineLink.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
        Me.combineLink.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.combineLink.PrintingSystem = Me.PrintingSystem1
        Me.combineLink.VerticalContentSplitting = DevExpress.XtraPrinting.VerticalContentSplitting.Smart
        '
        'frmCustServManagement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(795, 645)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmCustServManagement"
        Me.Text = "frmCustServManagement"
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.gridUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.chPerc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chMonths.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radPerc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridCopy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewCopy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraScrollableControl2.ResumeLayout(False)
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chartUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTotalJobs As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTotalComplete As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTotalOverdue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPOverdue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTotalNotComplete As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPCompletedOnTime As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents chartUser As DevExpress.XtraCharts.ChartControl
    Friend WithEvents gridUsers As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents bttnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents PrintableComponentLink2 As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents combineLink As DevExpress.XtraPrintingLinks.CompositeLink
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents bttnExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gridCopy As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridviewCopy As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents bttnChartUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chMonths As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chPerc As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents radPerc As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit

End Class
