<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalesAnalysis
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents cbYear As System.Windows.Forms.ComboBox
    Friend WithEvents lvSalesOutlets As System.Windows.Forms.ListView
    Friend WithEvents btRefresh As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cbAll As System.Windows.Forms.CheckBox
    Friend WithEvents cbType As System.Windows.Forms.ComboBox
    Friend WithEvents cbValue As System.Windows.Forms.CheckBox
    Friend WithEvents cbOrders As System.Windows.Forms.CheckBox
    Friend WithEvents cbUnits As System.Windows.Forms.CheckBox
    Friend WithEvents cbValLab As System.Windows.Forms.CheckBox
    Friend WithEvents cbOrdLab As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbIntake As System.Windows.Forms.RadioButton
    Friend WithEvents cbLeg As System.Windows.Forms.CheckBox
    Friend WithEvents cb3d As System.Windows.Forms.CheckBox
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents Chart1 As Dundas.Charting.WinControl.Chart
    Friend WithEvents Xxs As System.Windows.Forms.HScrollBar
    Friend WithEvents yXs As System.Windows.Forms.VScrollBar
    Friend WithEvents dgvData As System.Windows.Forms.DataGridView
    Friend WithEvents cbData As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rbType As System.Windows.Forms.RadioButton
    Friend WithEvents rbSales As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbUniLab As System.Windows.Forms.CheckBox
    Private components As System.ComponentModel.IContainer
#Region "Dont try this at home"
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ChartArea1 As Dundas.Charting.WinControl.ChartArea = New Dundas.Charting.WinControl.ChartArea
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Legend1 As Dundas.Charting.WinControl.Legend = New Dundas.Charting.WinControl.Legend
        Dim Series1 As Dundas.Charting.WinControl.Series = New Dundas.Charting.WinControl.Series
        Dim Title1 As Dundas.Charting.WinControl.Title = New Dundas.Charting.WinControl.Title
        Dim Title2 As Dundas.Charting.WinControl.Title = New Dundas.Charting.WinControl.Title
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalesAnalysis))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.pMain = New System.Windows.Forms.Panel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.Chart1 = New Dundas.Charting.WinControl.Chart
        Me.Xxs = New System.Windows.Forms.HScrollBar
        Me.yXs = New System.Windows.Forms.VScrollBar
        Me.dgvData = New System.Windows.Forms.DataGridView
        Me.cmStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToClip = New System.Windows.Forms.ToolStripMenuItem
        Me.cbPrevYear = New System.Windows.Forms.CheckBox
        Me.cbUniLab = New System.Windows.Forms.CheckBox
        Me.cbValLab = New System.Windows.Forms.CheckBox
        Me.cbOrdLab = New System.Windows.Forms.CheckBox
        Me.cbType = New System.Windows.Forms.ComboBox
        Me.cbUnits = New System.Windows.Forms.CheckBox
        Me.cbValue = New System.Windows.Forms.CheckBox
        Me.cbOrders = New System.Windows.Forms.CheckBox
        Me.cbAll = New System.Windows.Forms.CheckBox
        Me.cb3d = New System.Windows.Forms.CheckBox
        Me.cbData = New System.Windows.Forms.CheckBox
        Me.cbLeg = New System.Windows.Forms.CheckBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.rbIntake = New System.Windows.Forms.RadioButton
        Me.btRefresh = New System.Windows.Forms.Button
        Me.btPrint = New System.Windows.Forms.Button
        Me.lvSalesOutlets = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.rbType = New System.Windows.Forms.RadioButton
        Me.rbSales = New System.Windows.Forms.RadioButton
        Me.cbYear = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ilTCAnalysisMain = New System.Windows.Forms.ImageList(Me.components)
        Me.ilTopBtns = New System.Windows.Forms.ImageList(Me.components)
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmStrip.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(968, 20)
        Me.pTop.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(966, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Sales Analysis"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.Controls.Add(Me.SplitContainer1)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 20)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(968, 620)
        Me.pMain.TabIndex = 30
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.cbPrevYear)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cbUniLab)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cbValLab)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cbOrdLab)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cbType)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cbUnits)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cbValue)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cbOrders)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cbAll)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cb3d)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cbData)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cbLeg)
        Me.SplitContainer1.Panel2.Controls.Add(Me.RadioButton2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.rbIntake)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btRefresh)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btPrint)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lvSalesOutlets)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cbYear)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer1.Size = New System.Drawing.Size(968, 620)
        Me.SplitContainer1.SplitterDistance = 799
        Me.SplitContainer1.TabIndex = 0
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.Chart1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Xxs)
        Me.SplitContainer2.Panel1.Controls.Add(Me.yXs)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.dgvData)
        Me.SplitContainer2.Size = New System.Drawing.Size(799, 620)
        Me.SplitContainer2.SplitterDistance = 485
        Me.SplitContainer2.TabIndex = 11
        '
        'Chart1
        '
        Me.Chart1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Chart1.BackGradientEndColor = System.Drawing.Color.Transparent
        Me.Chart1.BackGradientType = Dundas.Charting.WinControl.GradientType.DiagonalLeft
        Me.Chart1.BorderLineColor = System.Drawing.Color.LightSteelBlue
        Me.Chart1.BorderSkin.FrameBackColor = System.Drawing.Color.SteelBlue
        Me.Chart1.BorderSkin.FrameBackGradientEndColor = System.Drawing.Color.LightBlue
        Me.Chart1.BorderSkin.PageColor = System.Drawing.SystemColors.Control
        Me.Chart1.BorderSkin.SkinStyle = Dundas.Charting.WinControl.BorderSkinStyle.Emboss
        ChartArea1.Area3DStyle.Enable3D = True
        ChartArea1.Area3DStyle.Light = Dundas.Charting.WinControl.LightStyle.Realistic
        ChartArea1.Area3DStyle.RightAngleAxes = False
        ChartArea1.Area3DStyle.WallWidth = 2
        ChartArea1.Area3DStyle.XAngle = 0
        ChartArea1.Area3DStyle.YAngle = 0
        ChartArea1.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.AxisX.MajorGrid.LineColor = System.Drawing.Color.LightSteelBlue
        ChartArea1.AxisX.MajorGrid.LineStyle = Dundas.Charting.WinControl.ChartDashStyle.Dash
        ChartArea1.AxisX.Title = "Period Number"
        ChartArea1.AxisX.TitleFont = New System.Drawing.Font("Tahoma", 9.75!)
        ChartArea1.AxisX2.LineColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.AxisY.MajorGrid.LineColor = System.Drawing.Color.LightSteelBlue
        ChartArea1.AxisY.MajorGrid.LineStyle = Dundas.Charting.WinControl.ChartDashStyle.Dash
        ChartArea1.AxisY.StartFromZero = False
        ChartArea1.AxisY.Title = "Number of Orders"
        ChartArea1.AxisY.TitleFont = New System.Drawing.Font("Tahoma", 9.75!)
        ChartArea1.AxisY2.LineColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.BackColor = System.Drawing.Color.Lavender
        ChartArea1.BorderColor = System.Drawing.Color.Empty
        ChartArea1.BorderStyle = Dundas.Charting.WinControl.ChartDashStyle.Solid
        ChartArea1.Name = "Default"
        ChartArea1.ShadowOffset = 2
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.BackColor = System.Drawing.Color.Lavender
        Legend1.BorderColor = System.Drawing.Color.Gray
        Legend1.Name = "Default"
        Legend1.ShadowOffset = 2
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(0, 0)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Palette = Dundas.Charting.WinControl.ChartColorPalette.SemiTransparent
        Series1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Series1.ChartType = "Spline"
        Series1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Series1.Name = "Series1"
        Series1.ShadowOffset = 2
        Series1.ShowLabelAsValue = True
        Series1.XValueType = Dundas.Charting.WinControl.ChartValueTypes.[Double]
        Series1.YValuesPerPoint = 2
        Series1.YValueType = Dundas.Charting.WinControl.ChartValueTypes.[Double]
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Size = New System.Drawing.Size(789, 475)
        Me.Chart1.TabIndex = 2
        Me.Chart1.Text = "Chart1"
        Title1.Color = System.Drawing.Color.Navy
        Title1.Font = New System.Drawing.Font("Tahoma", 15.75!)
        Title1.Name = "Title1"
        Title1.Text = "Order Intake by Sales Outlet"
        Title2.Name = "Default Title"
        Me.Chart1.Titles.Add(Title1)
        Me.Chart1.Titles.Add(Title2)
        '
        'Xxs
        '
        Me.Xxs.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Xxs.Location = New System.Drawing.Point(0, 475)
        Me.Xxs.Name = "Xxs"
        Me.Xxs.Size = New System.Drawing.Size(789, 10)
        Me.Xxs.TabIndex = 12
        '
        'yXs
        '
        Me.yXs.Dock = System.Windows.Forms.DockStyle.Right
        Me.yXs.Location = New System.Drawing.Point(789, 0)
        Me.yXs.Name = "yXs"
        Me.yXs.Size = New System.Drawing.Size(10, 485)
        Me.yXs.TabIndex = 11
        '
        'dgvData
        '
        Me.dgvData.AllowUserToAddRows = False
        Me.dgvData.AllowUserToDeleteRows = False
        Me.dgvData.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dgvData.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvData.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.ColumnHeader
        Me.dgvData.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllHeaders
        Me.dgvData.BackgroundColor = System.Drawing.Color.LightSteelBlue
        Me.dgvData.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvData.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvData.ContextMenuStrip = Me.cmStrip
        Me.dgvData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvData.GridColor = System.Drawing.Color.SteelBlue
        Me.dgvData.Location = New System.Drawing.Point(0, 0)
        Me.dgvData.Name = "dgvData"
        Me.dgvData.ReadOnly = True
        Me.dgvData.Size = New System.Drawing.Size(799, 131)
        Me.dgvData.TabIndex = 0
        '
        'cmStrip
        '
        Me.cmStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToClip})
        Me.cmStrip.Name = "cmStrip"
        Me.cmStrip.Size = New System.Drawing.Size(172, 26)
        '
        'CopyToClip
        '
        Me.CopyToClip.Name = "CopyToClip"
        Me.CopyToClip.Size = New System.Drawing.Size(171, 22)
        Me.CopyToClip.Text = "Copy to Clipboard"
        '
        'cbPrevYear
        '
        Me.cbPrevYear.AutoSize = True
        Me.cbPrevYear.BackColor = System.Drawing.Color.Transparent
        Me.cbPrevYear.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbPrevYear.Location = New System.Drawing.Point(0, 438)
        Me.cbPrevYear.Name = "cbPrevYear"
        Me.cbPrevYear.Size = New System.Drawing.Size(165, 17)
        Me.cbPrevYear.TabIndex = 12
        Me.cbPrevYear.Text = "Show Previous Year Data"
        Me.cbPrevYear.UseVisualStyleBackColor = False
        '
        'cbUniLab
        '
        Me.cbUniLab.AutoSize = True
        Me.cbUniLab.BackColor = System.Drawing.Color.Transparent
        Me.cbUniLab.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbUniLab.Location = New System.Drawing.Point(0, 421)
        Me.cbUniLab.Name = "cbUniLab"
        Me.cbUniLab.Size = New System.Drawing.Size(165, 17)
        Me.cbUniLab.TabIndex = 10
        Me.cbUniLab.Text = "Show Unit Lables"
        Me.cbUniLab.UseVisualStyleBackColor = False
        '
        'cbValLab
        '
        Me.cbValLab.AutoSize = True
        Me.cbValLab.BackColor = System.Drawing.Color.Transparent
        Me.cbValLab.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbValLab.Location = New System.Drawing.Point(0, 404)
        Me.cbValLab.Name = "cbValLab"
        Me.cbValLab.Size = New System.Drawing.Size(165, 17)
        Me.cbValLab.TabIndex = 5
        Me.cbValLab.Text = "Show Value Lables"
        Me.cbValLab.UseVisualStyleBackColor = False
        '
        'cbOrdLab
        '
        Me.cbOrdLab.AutoSize = True
        Me.cbOrdLab.BackColor = System.Drawing.Color.Transparent
        Me.cbOrdLab.Checked = True
        Me.cbOrdLab.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbOrdLab.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbOrdLab.Location = New System.Drawing.Point(0, 387)
        Me.cbOrdLab.Name = "cbOrdLab"
        Me.cbOrdLab.Size = New System.Drawing.Size(165, 17)
        Me.cbOrdLab.TabIndex = 5
        Me.cbOrdLab.Text = "Show Order Labels"
        Me.cbOrdLab.UseVisualStyleBackColor = False
        '
        'cbType
        '
        Me.cbType.BackColor = System.Drawing.Color.MistyRose
        Me.cbType.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbType.FormattingEnabled = True
        Me.cbType.Items.AddRange(New Object() {"Spline", "Line", "Column", "Bar"})
        Me.cbType.Location = New System.Drawing.Point(0, 548)
        Me.cbType.Name = "cbType"
        Me.cbType.Size = New System.Drawing.Size(165, 21)
        Me.cbType.TabIndex = 4
        '
        'cbUnits
        '
        Me.cbUnits.AutoSize = True
        Me.cbUnits.BackColor = System.Drawing.Color.Transparent
        Me.cbUnits.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbUnits.Location = New System.Drawing.Point(0, 370)
        Me.cbUnits.Name = "cbUnits"
        Me.cbUnits.Size = New System.Drawing.Size(165, 17)
        Me.cbUnits.TabIndex = 5
        Me.cbUnits.Text = "Show Units"
        Me.cbUnits.UseVisualStyleBackColor = False
        '
        'cbValue
        '
        Me.cbValue.AutoSize = True
        Me.cbValue.BackColor = System.Drawing.Color.Transparent
        Me.cbValue.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbValue.Location = New System.Drawing.Point(0, 353)
        Me.cbValue.Name = "cbValue"
        Me.cbValue.Size = New System.Drawing.Size(165, 17)
        Me.cbValue.TabIndex = 5
        Me.cbValue.Text = "Show Value"
        Me.cbValue.UseVisualStyleBackColor = False
        '
        'cbOrders
        '
        Me.cbOrders.AutoSize = True
        Me.cbOrders.BackColor = System.Drawing.Color.Transparent
        Me.cbOrders.Checked = True
        Me.cbOrders.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbOrders.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbOrders.Location = New System.Drawing.Point(0, 336)
        Me.cbOrders.Name = "cbOrders"
        Me.cbOrders.Size = New System.Drawing.Size(165, 17)
        Me.cbOrders.TabIndex = 5
        Me.cbOrders.Text = "Show Orders"
        Me.cbOrders.UseVisualStyleBackColor = False
        '
        'cbAll
        '
        Me.cbAll.AutoSize = True
        Me.cbAll.BackColor = System.Drawing.Color.Transparent
        Me.cbAll.Checked = True
        Me.cbAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbAll.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbAll.Location = New System.Drawing.Point(0, 319)
        Me.cbAll.Name = "cbAll"
        Me.cbAll.Size = New System.Drawing.Size(165, 17)
        Me.cbAll.TabIndex = 3
        Me.cbAll.Text = "Show Entire Company ?"
        Me.cbAll.UseVisualStyleBackColor = False
        '
        'cb3d
        '
        Me.cb3d.AutoSize = True
        Me.cb3d.BackColor = System.Drawing.Color.Transparent
        Me.cb3d.Checked = True
        Me.cb3d.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb3d.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cb3d.Location = New System.Drawing.Point(0, 569)
        Me.cb3d.Name = "cb3d"
        Me.cb3d.Size = New System.Drawing.Size(165, 17)
        Me.cb3d.TabIndex = 7
        Me.cb3d.Text = "3D"
        Me.cb3d.UseVisualStyleBackColor = False
        '
        'cbData
        '
        Me.cbData.AutoSize = True
        Me.cbData.BackColor = System.Drawing.Color.Transparent
        Me.cbData.Checked = True
        Me.cbData.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbData.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cbData.Location = New System.Drawing.Point(0, 586)
        Me.cbData.Name = "cbData"
        Me.cbData.Size = New System.Drawing.Size(165, 17)
        Me.cbData.TabIndex = 7
        Me.cbData.Text = "Show Data"
        Me.cbData.UseVisualStyleBackColor = False
        '
        'cbLeg
        '
        Me.cbLeg.AutoSize = True
        Me.cbLeg.BackColor = System.Drawing.Color.Transparent
        Me.cbLeg.Checked = True
        Me.cbLeg.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbLeg.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cbLeg.Location = New System.Drawing.Point(0, 603)
        Me.cbLeg.Name = "cbLeg"
        Me.cbLeg.Size = New System.Drawing.Size(165, 17)
        Me.cbLeg.TabIndex = 7
        Me.cbLeg.Text = "Show Legend"
        Me.cbLeg.UseVisualStyleBackColor = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton2.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadioButton2.Location = New System.Drawing.Point(0, 302)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(165, 17)
        Me.RadioButton2.TabIndex = 6
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "OutPut"
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        'rbIntake
        '
        Me.rbIntake.AutoSize = True
        Me.rbIntake.BackColor = System.Drawing.Color.Transparent
        Me.rbIntake.Checked = True
        Me.rbIntake.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbIntake.Location = New System.Drawing.Point(0, 285)
        Me.rbIntake.Name = "rbIntake"
        Me.rbIntake.Size = New System.Drawing.Size(165, 17)
        Me.rbIntake.TabIndex = 6
        Me.rbIntake.TabStop = True
        Me.rbIntake.Text = "Intake"
        Me.rbIntake.UseVisualStyleBackColor = False
        '
        'btRefresh
        '
        Me.btRefresh.BackColor = System.Drawing.Color.White
        Me.btRefresh.Dock = System.Windows.Forms.DockStyle.Top
        Me.btRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRefresh.Image = CType(ComponentResourceManager.GetObject("btRefresh.Image"), System.Drawing.Image)
        Me.btRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRefresh.Location = New System.Drawing.Point(0, 264)
        Me.btRefresh.Name = "btRefresh"
        Me.btRefresh.Size = New System.Drawing.Size(165, 21)
        Me.btRefresh.TabIndex = 2
        Me.btRefresh.Text = "Refresh View"
        Me.btRefresh.UseVisualStyleBackColor = False
        '
        'btPrint
        '
        Me.btPrint.BackColor = System.Drawing.Color.White
        Me.btPrint.Dock = System.Windows.Forms.DockStyle.Top
        Me.btPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btPrint.Image = CType(ComponentResourceManager.GetObject("btPrint.Image"), System.Drawing.Image)
        Me.btPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btPrint.Location = New System.Drawing.Point(0, 243)
        Me.btPrint.Name = "btPrint"
        Me.btPrint.Size = New System.Drawing.Size(165, 21)
        Me.btPrint.TabIndex = 11
        Me.btPrint.Text = "Print Chart"
        Me.btPrint.UseVisualStyleBackColor = False
        '
        'lvSalesOutlets
        '
        Me.lvSalesOutlets.BackColor = System.Drawing.Color.MistyRose
        Me.lvSalesOutlets.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvSalesOutlets.CheckBoxes = True
        Me.lvSalesOutlets.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader1})
        Me.lvSalesOutlets.Dock = System.Windows.Forms.DockStyle.Top
        Me.lvSalesOutlets.Location = New System.Drawing.Point(0, 69)
        Me.lvSalesOutlets.Name = "lvSalesOutlets"
        Me.lvSalesOutlets.Size = New System.Drawing.Size(165, 174)
        Me.lvSalesOutlets.TabIndex = 1
        Me.lvSalesOutlets.UseCompatibleStateImageBehavior = False
        Me.lvSalesOutlets.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.DisplayIndex = 1
        Me.ColumnHeader2.Text = ""
        Me.ColumnHeader2.Width = 18
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.DisplayIndex = 0
        Me.ColumnHeader1.Text = "Sales Outlet"
        Me.ColumnHeader1.Width = 130
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rbType)
        Me.Panel2.Controls.Add(Me.rbSales)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 34)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(165, 35)
        Me.Panel2.TabIndex = 8
        '
        'rbType
        '
        Me.rbType.AutoSize = True
        Me.rbType.BackColor = System.Drawing.Color.Transparent
        Me.rbType.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbType.Location = New System.Drawing.Point(0, 17)
        Me.rbType.Name = "rbType"
        Me.rbType.Size = New System.Drawing.Size(165, 17)
        Me.rbType.TabIndex = 8
        Me.rbType.Text = "Customer Types"
        Me.rbType.UseVisualStyleBackColor = False
        '
        'rbSales
        '
        Me.rbSales.AutoSize = True
        Me.rbSales.BackColor = System.Drawing.Color.Transparent
        Me.rbSales.Checked = True
        Me.rbSales.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbSales.Location = New System.Drawing.Point(0, 0)
        Me.rbSales.Name = "rbSales"
        Me.rbSales.Size = New System.Drawing.Size(165, 17)
        Me.rbSales.TabIndex = 7
        Me.rbSales.TabStop = True
        Me.rbSales.Text = "Sales Outlets"
        Me.rbSales.UseVisualStyleBackColor = False
        '
        'cbYear
        '
        Me.cbYear.BackColor = System.Drawing.Color.MistyRose
        Me.cbYear.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbYear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbYear.ForeColor = System.Drawing.Color.Maroon
        Me.cbYear.FormattingEnabled = True
        Me.cbYear.Location = New System.Drawing.Point(0, 13)
        Me.cbYear.Name = "cbYear"
        Me.cbYear.Size = New System.Drawing.Size(165, 21)
        Me.cbYear.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(165, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Accounting Year"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ilTCAnalysisMain
        '
        Me.ilTCAnalysisMain.ImageStream = CType(ComponentResourceManager.GetObject("ilTCAnalysisMain.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilTCAnalysisMain.TransparentColor = System.Drawing.Color.Transparent
        Me.ilTCAnalysisMain.Images.SetKeyName(0, "")
        Me.ilTCAnalysisMain.Images.SetKeyName(1, "")
        '
        'ilTopBtns
        '
        Me.ilTopBtns.ImageStream = CType(ComponentResourceManager.GetObject("ilTopBtns.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilTopBtns.TransparentColor = System.Drawing.Color.Transparent
        Me.ilTopBtns.Images.SetKeyName(0, "")
        Me.ilTopBtns.Images.SetKeyName(1, "0118 - Pie Chart.ico")
        '
        'frmSalesAnalysis
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(968, 640)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSalesAnalysis"
        Me.Text = "myAnalysisMenu"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmStrip.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents ilTopBtns As System.Windows.Forms.ImageList
    Friend WithEvents ilTCAnalysisMain As System.Windows.Forms.ImageList
    Friend WithEvents btPrint As System.Windows.Forms.Button
    Friend WithEvents cmStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyToClip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbPrevYear As System.Windows.Forms.CheckBox
End Class
