Partial Class frmStockTake
    Inherits System.Windows.Forms.Form

    'form overrides dispose to clean up the component list
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents tcStockTake As System.Windows.Forms.TabControl
    Friend WithEvents tpStockTakeSummary As System.Windows.Forms.TabPage
    Friend WithEvents tbCreate As System.Windows.Forms.TabPage
    Friend WithEvents pMain As System.Windows.Forms.Panel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockTake))
        Dim ChartArea3 As Dundas.Charting.WinControl.ChartArea = New Dundas.Charting.WinControl.ChartArea
        Dim Legend1 As Dundas.Charting.WinControl.Legend = New Dundas.Charting.WinControl.Legend
        Dim Series1 As Dundas.Charting.WinControl.Series = New Dundas.Charting.WinControl.Series
        Dim Series2 As Dundas.Charting.WinControl.Series = New Dundas.Charting.WinControl.Series
        Dim Title1 As Dundas.Charting.WinControl.Title = New Dundas.Charting.WinControl.Title
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.pMain = New System.Windows.Forms.Panel
        Me.tcStockTake = New System.Windows.Forms.TabControl
        Me.tpStockTakeSummary = New System.Windows.Forms.TabPage
        Me.Chart1 = New Dundas.Charting.WinControl.Chart
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbCreate = New System.Windows.Forms.TabPage
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.tbSysID = New System.Windows.Forms.ComboBox
        Me.dgvStockList = New System.Windows.Forms.DataGridView
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.lblCreatedBy = New System.Windows.Forms.Label
        Me.cbColours = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.dtFromDate = New System.Windows.Forms.DateTimePicker
        Me.Label15 = New System.Windows.Forms.Label
        Me.dtLoadDate = New System.Windows.Forms.DateTimePicker
        Me.pbPub = New System.Windows.Forms.ProgressBar
        Me.tbAdj = New System.Windows.Forms.TextBox
        Me.tbName = New System.Windows.Forms.TextBox
        Me.bAdj = New System.Windows.Forms.Button
        Me.btSheets = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btRollBack = New System.Windows.Forms.Button
        Me.btUpdate = New System.Windows.Forms.Button
        Me.btLoad = New System.Windows.Forms.Button
        Me.bPublish = New System.Windows.Forms.Button
        Me.btList = New System.Windows.Forms.Button
        Me.lbDate = New System.Windows.Forms.Label
        Me.tbLoadName = New System.Windows.Forms.ComboBox
        Me.cbLocations = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cbTakeType = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.pMain.SuspendLayout()
        Me.tcStockTake.SuspendLayout()
        Me.tpStockTakeSummary.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.tbCreate.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.dgvStockList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.pTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.tcStockTake)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 20)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(720, 607)
        Me.pMain.TabIndex = 30
        '
        'tcStockTake
        '
        Me.tcStockTake.Controls.Add(Me.tpStockTakeSummary)
        Me.tcStockTake.Controls.Add(Me.tbCreate)
        Me.tcStockTake.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcStockTake.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcStockTake.Location = New System.Drawing.Point(0, 0)
        Me.tcStockTake.Name = "tcStockTake"
        Me.tcStockTake.SelectedIndex = 0
        Me.tcStockTake.Size = New System.Drawing.Size(718, 605)
        Me.tcStockTake.TabIndex = 0
        '
        'tpStockTakeSummary
        '
        Me.tpStockTakeSummary.Controls.Add(Me.Chart1)
        Me.tpStockTakeSummary.Controls.Add(Me.Panel1)
        Me.tpStockTakeSummary.Location = New System.Drawing.Point(4, 22)
        Me.tpStockTakeSummary.Name = "tpStockTakeSummary"
        Me.tpStockTakeSummary.Padding = New System.Windows.Forms.Padding(3)
        Me.tpStockTakeSummary.Size = New System.Drawing.Size(710, 579)
        Me.tpStockTakeSummary.TabIndex = 0
        Me.tpStockTakeSummary.Text = "Summary"
        Me.tpStockTakeSummary.UseVisualStyleBackColor = True
        '
        'Chart1
        '
        Me.Chart1.BackColor = System.Drawing.Color.Azure
        Me.Chart1.BackGradientEndColor = System.Drawing.Color.SteelBlue
        Me.Chart1.BackGradientType = Dundas.Charting.WinControl.GradientType.DiagonalLeft
        Me.Chart1.BorderLineColor = System.Drawing.Color.LightGray
        Me.Chart1.BorderSkin.FrameBackColor = System.Drawing.Color.LightSkyBlue
        Me.Chart1.BorderSkin.FrameBackGradientEndColor = System.Drawing.Color.DodgerBlue
        ChartArea3.AxisX.LineColor = System.Drawing.Color.DimGray
        ChartArea3.AxisX.MajorGrid.LineColor = System.Drawing.Color.DimGray
        ChartArea3.AxisX.MajorGrid.LineStyle = Dundas.Charting.WinControl.ChartDashStyle.Dot
        ChartArea3.AxisX.MajorTickMark.LineColor = System.Drawing.Color.DimGray
        ChartArea3.AxisX2.LineColor = System.Drawing.Color.DimGray
        ChartArea3.AxisY.LineColor = System.Drawing.Color.DimGray
        ChartArea3.AxisY.MajorGrid.LineColor = System.Drawing.Color.DimGray
        ChartArea3.AxisY.MajorGrid.LineStyle = Dundas.Charting.WinControl.ChartDashStyle.Dot
        ChartArea3.AxisY.MajorTickMark.LineColor = System.Drawing.Color.DimGray
        ChartArea3.AxisY2.LineColor = System.Drawing.Color.DimGray
        ChartArea3.BackColor = System.Drawing.Color.Transparent
        ChartArea3.BorderColor = System.Drawing.Color.Empty
        ChartArea3.Name = "Default"
        Me.Chart1.ChartAreas.Add(ChartArea3)
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart1.ImeMode = System.Windows.Forms.ImeMode.Off
        Legend1.BackColor = System.Drawing.Color.Transparent
        Legend1.BorderColor = System.Drawing.Color.Transparent
        Legend1.Docking = Dundas.Charting.WinControl.LegendDocking.Top
        Legend1.Name = "Default"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(3, 30)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Palette = CType(7, Dundas.Charting.WinControl.ChartColorPalette)
        Series1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Series1.BorderWidth = 2
        Series1.ChartType = "Stock"
        Series1.MarkerBorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Series1.Name = "Series1"
        Series1.ShadowOffset = 1
        Series1.YValuesPerPoint = 4
        Series2.BorderWidth = 2
        Series2.ChartArea = ""
        Series2.ChartType = "Stock"
        Series2.MarkerBorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Series2.Name = "Series2"
        Series2.ShadowOffset = 1
        Series2.ShowInLegend = False
        Series2.YValuesPerPoint = 4
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Series.Add(Series2)
        Me.Chart1.Size = New System.Drawing.Size(704, 546)
        Me.Chart1.TabIndex = 0
        Me.Chart1.Text = "Chart1"
        Title1.Name = "Title1"
        Me.Chart1.Titles.Add(Title1)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(704, 27)
        Me.Panel1.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(260, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(200, 21)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "[DATE]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(79, 3)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(175, 21)
        Me.ComboBox1.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Stock Take"
        '
        'tbCreate
        '
        Me.tbCreate.Controls.Add(Me.SplitContainer1)
        Me.tbCreate.Location = New System.Drawing.Point(4, 22)
        Me.tbCreate.Name = "tbCreate"
        Me.tbCreate.Padding = New System.Windows.Forms.Padding(3)
        Me.tbCreate.Size = New System.Drawing.Size(710, 579)
        Me.tbCreate.TabIndex = 1
        Me.tbCreate.Text = "Create StockTake"
        Me.tbCreate.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.tbSysID)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dgvStockList)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label4)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel4)
        Me.SplitContainer1.Size = New System.Drawing.Size(704, 573)
        Me.SplitContainer1.SplitterDistance = 444
        Me.SplitContainer1.TabIndex = 0
        '
        'tbSysID
        '
        Me.tbSysID.FormattingEnabled = True
        Me.tbSysID.Location = New System.Drawing.Point(321, 556)
        Me.tbSysID.Name = "tbSysID"
        Me.tbSysID.Size = New System.Drawing.Size(121, 21)
        Me.tbSysID.TabIndex = 13
        Me.tbSysID.Visible = False
        '
        'dgvStockList
        '
        Me.dgvStockList.AllowUserToAddRows = False
        Me.dgvStockList.AllowUserToDeleteRows = False
        Me.dgvStockList.AllowUserToOrderColumns = True
        Me.dgvStockList.BackgroundColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Orange
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvStockList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvStockList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Moccasin
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.DarkRed
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvStockList.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvStockList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvStockList.Location = New System.Drawing.Point(0, 18)
        Me.dgvStockList.Name = "dgvStockList"
        Me.dgvStockList.ReadOnly = True
        Me.dgvStockList.Size = New System.Drawing.Size(444, 555)
        Me.dgvStockList.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(444, 18)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Stock List"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.lblCreatedBy)
        Me.Panel4.Controls.Add(Me.cbColours)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Controls.Add(Me.dtFromDate)
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.dtLoadDate)
        Me.Panel4.Controls.Add(Me.pbPub)
        Me.Panel4.Controls.Add(Me.tbAdj)
        Me.Panel4.Controls.Add(Me.tbName)
        Me.Panel4.Controls.Add(Me.bAdj)
        Me.Panel4.Controls.Add(Me.btSheets)
        Me.Panel4.Controls.Add(Me.btRollBack)
        Me.Panel4.Controls.Add(Me.btUpdate)
        Me.Panel4.Controls.Add(Me.btLoad)
        Me.Panel4.Controls.Add(Me.bPublish)
        Me.Panel4.Controls.Add(Me.btList)
        Me.Panel4.Controls.Add(Me.lbDate)
        Me.Panel4.Controls.Add(Me.tbLoadName)
        Me.Panel4.Controls.Add(Me.cbLocations)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.cbTakeType)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(256, 573)
        Me.Panel4.TabIndex = 1
        '
        'lblCreatedBy
        '
        Me.lblCreatedBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreatedBy.Location = New System.Drawing.Point(8, 288)
        Me.lblCreatedBy.Name = "lblCreatedBy"
        Me.lblCreatedBy.Size = New System.Drawing.Size(240, 13)
        Me.lblCreatedBy.TabIndex = 15
        '
        'cbColours
        '
        Me.cbColours.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbColours.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbColours.BackColor = System.Drawing.Color.Honeydew
        Me.cbColours.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbColours.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbColours.FormattingEnabled = True
        Me.cbColours.Location = New System.Drawing.Point(96, 72)
        Me.cbColours.Name = "cbColours"
        Me.cbColours.Size = New System.Drawing.Size(149, 21)
        Me.cbColours.TabIndex = 14
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(32, 72)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(56, 13)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "Colour"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtFromDate
        '
        Me.dtFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFromDate.Location = New System.Drawing.Point(40, 304)
        Me.dtFromDate.Name = "dtFromDate"
        Me.dtFromDate.Size = New System.Drawing.Size(96, 21)
        Me.dtFromDate.TabIndex = 12
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 308)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(86, 13)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "From"
        '
        'dtLoadDate
        '
        Me.dtLoadDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtLoadDate.Location = New System.Drawing.Point(160, 304)
        Me.dtLoadDate.Name = "dtLoadDate"
        Me.dtLoadDate.Size = New System.Drawing.Size(96, 21)
        Me.dtLoadDate.TabIndex = 10
        '
        'pbPub
        '
        Me.pbPub.Location = New System.Drawing.Point(8, 224)
        Me.pbPub.Name = "pbPub"
        Me.pbPub.Size = New System.Drawing.Size(237, 16)
        Me.pbPub.Step = 1
        Me.pbPub.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbPub.TabIndex = 8
        '
        'tbAdj
        '
        Me.tbAdj.BackColor = System.Drawing.Color.Honeydew
        Me.tbAdj.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbAdj.Location = New System.Drawing.Point(96, 501)
        Me.tbAdj.Name = "tbAdj"
        Me.tbAdj.Size = New System.Drawing.Size(149, 21)
        Me.tbAdj.TabIndex = 7
        '
        'tbName
        '
        Me.tbName.BackColor = System.Drawing.Color.Honeydew
        Me.tbName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbName.Location = New System.Drawing.Point(96, 120)
        Me.tbName.Name = "tbName"
        Me.tbName.Size = New System.Drawing.Size(149, 21)
        Me.tbName.TabIndex = 7
        '
        'bAdj
        '
        Me.bAdj.BackColor = System.Drawing.Color.White
        Me.bAdj.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bAdj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bAdj.Image = CType(resources.GetObject("bAdj.Image"), System.Drawing.Image)
        Me.bAdj.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bAdj.Location = New System.Drawing.Point(8, 528)
        Me.bAdj.Name = "bAdj"
        Me.bAdj.Size = New System.Drawing.Size(238, 40)
        Me.bAdj.TabIndex = 6
        Me.bAdj.Text = "Perform Manual Adjustment"
        Me.bAdj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bAdj.UseVisualStyleBackColor = False
        '
        'btSheets
        '
        Me.btSheets.BackColor = System.Drawing.Color.White
        Me.btSheets.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSheets.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSheets.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btSheets.ImageIndex = 2
        Me.btSheets.ImageList = Me.ImageList1
        Me.btSheets.Location = New System.Drawing.Point(8, 461)
        Me.btSheets.Name = "btSheets"
        Me.btSheets.Size = New System.Drawing.Size(238, 32)
        Me.btSheets.TabIndex = 6
        Me.btSheets.Text = "Generate Stock Take Sheets"
        Me.btSheets.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btSheets.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Black
        Me.ImageList1.Images.SetKeyName(0, "128-51.ico")
        Me.ImageList1.Images.SetKeyName(1, "128-62.ico")
        Me.ImageList1.Images.SetKeyName(2, "16-1.ico")
        '
        'btRollBack
        '
        Me.btRollBack.BackColor = System.Drawing.Color.White
        Me.btRollBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRollBack.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRollBack.Image = CType(resources.GetObject("btRollBack.Image"), System.Drawing.Image)
        Me.btRollBack.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRollBack.Location = New System.Drawing.Point(8, 416)
        Me.btRollBack.Name = "btRollBack"
        Me.btRollBack.Size = New System.Drawing.Size(237, 39)
        Me.btRollBack.TabIndex = 6
        Me.btRollBack.Text = "Rollback Live Stock Levels"
        Me.btRollBack.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRollBack.UseVisualStyleBackColor = False
        '
        'btUpdate
        '
        Me.btUpdate.BackColor = System.Drawing.Color.White
        Me.btUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btUpdate.Image = CType(resources.GetObject("btUpdate.Image"), System.Drawing.Image)
        Me.btUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btUpdate.Location = New System.Drawing.Point(8, 374)
        Me.btUpdate.Name = "btUpdate"
        Me.btUpdate.Size = New System.Drawing.Size(237, 36)
        Me.btUpdate.TabIndex = 6
        Me.btUpdate.Text = "Update Live Stock Levels"
        Me.btUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btUpdate.UseVisualStyleBackColor = False
        '
        'btLoad
        '
        Me.btLoad.BackColor = System.Drawing.Color.White
        Me.btLoad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btLoad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLoad.Image = CType(resources.GetObject("btLoad.Image"), System.Drawing.Image)
        Me.btLoad.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btLoad.Location = New System.Drawing.Point(8, 336)
        Me.btLoad.Name = "btLoad"
        Me.btLoad.Size = New System.Drawing.Size(238, 32)
        Me.btLoad.TabIndex = 6
        Me.btLoad.Text = "Load Stock Take"
        Me.btLoad.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btLoad.UseVisualStyleBackColor = False
        '
        'bPublish
        '
        Me.bPublish.BackColor = System.Drawing.Color.White
        Me.bPublish.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bPublish.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bPublish.Image = CType(resources.GetObject("bPublish.Image"), System.Drawing.Image)
        Me.bPublish.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bPublish.Location = New System.Drawing.Point(8, 184)
        Me.bPublish.Name = "bPublish"
        Me.bPublish.Size = New System.Drawing.Size(238, 36)
        Me.bPublish.TabIndex = 6
        Me.bPublish.Text = "Publish List as Stock Take"
        Me.bPublish.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bPublish.UseVisualStyleBackColor = False
        '
        'btList
        '
        Me.btList.BackColor = System.Drawing.Color.White
        Me.btList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btList.ImageIndex = 0
        Me.btList.ImageList = Me.ImageList1
        Me.btList.Location = New System.Drawing.Point(8, 144)
        Me.btList.Name = "btList"
        Me.btList.Size = New System.Drawing.Size(238, 36)
        Me.btList.TabIndex = 6
        Me.btList.Text = "Generate Stock Take list"
        Me.btList.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btList.UseVisualStyleBackColor = False
        '
        'lbDate
        '
        Me.lbDate.BackColor = System.Drawing.Color.White
        Me.lbDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDate.Location = New System.Drawing.Point(8, 96)
        Me.lbDate.Name = "lbDate"
        Me.lbDate.Size = New System.Drawing.Size(238, 21)
        Me.lbDate.TabIndex = 5
        Me.lbDate.Text = "[DATE]"
        Me.lbDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbLoadName
        '
        Me.tbLoadName.BackColor = System.Drawing.Color.Honeydew
        Me.tbLoadName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tbLoadName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbLoadName.FormattingEnabled = True
        Me.tbLoadName.Location = New System.Drawing.Point(96, 264)
        Me.tbLoadName.Name = "tbLoadName"
        Me.tbLoadName.Size = New System.Drawing.Size(149, 21)
        Me.tbLoadName.TabIndex = 4
        '
        'cbLocations
        '
        Me.cbLocations.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbLocations.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbLocations.BackColor = System.Drawing.Color.Honeydew
        Me.cbLocations.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbLocations.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbLocations.FormattingEnabled = True
        Me.cbLocations.Location = New System.Drawing.Point(96, 48)
        Me.cbLocations.Name = "cbLocations"
        Me.cbLocations.Size = New System.Drawing.Size(149, 21)
        Me.cbLocations.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(9, 501)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(75, 21)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "Adjust Item"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(136, 308)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "To"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(5, 120)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(116, 21)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Stock Take Name"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 267)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(116, 22)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Stock Take Name"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(32, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Locations"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(34, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Locations"
        '
        'cbTakeType
        '
        Me.cbTakeType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbTakeType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbTakeType.BackColor = System.Drawing.Color.Honeydew
        Me.cbTakeType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbTakeType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTakeType.FormattingEnabled = True
        Me.cbTakeType.Location = New System.Drawing.Point(96, 24)
        Me.cbTakeType.Name = "cbTakeType"
        Me.cbTakeType.Size = New System.Drawing.Size(149, 21)
        Me.cbTakeType.TabIndex = 4
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(5, 245)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(113, 16)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Load Stock Take"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(1, 4)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(126, 16)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Create Stock Take"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(0, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 13)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Stock Take Type"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(2, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Stock Take Type"
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(720, 20)
        Me.pTop.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(718, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Stock Take"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmStockTake
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(720, 627)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmStockTake"
        Me.Text = "frmBlank"
        Me.pMain.ResumeLayout(False)
        Me.tcStockTake.ResumeLayout(False)
        Me.tpStockTakeSummary.ResumeLayout(False)
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tbCreate.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.dgvStockList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.pTop.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Chart1 As Dundas.Charting.WinControl.Chart
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lbDate As System.Windows.Forms.Label
    Friend WithEvents cbTakeType As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btList As System.Windows.Forms.Button
    Friend WithEvents cbLocations As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbName As System.Windows.Forms.TextBox
    Friend WithEvents btSheets As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents bPublish As System.Windows.Forms.Button
    Friend WithEvents dgvStockList As System.Windows.Forms.DataGridView
    Friend WithEvents pbPub As System.Windows.Forms.ProgressBar
    Friend WithEvents dtLoadDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btLoad As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btUpdate As System.Windows.Forms.Button
    Friend WithEvents tbLoadName As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btRollBack As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tbAdj As System.Windows.Forms.TextBox
    Friend WithEvents bAdj As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents dtFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents tbSysID As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cbColours As System.Windows.Forms.ComboBox
    Friend WithEvents lblCreatedBy As System.Windows.Forms.Label
End Class
