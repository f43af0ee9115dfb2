<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockVal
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tpMadeIn As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pLeft As System.Windows.Forms.Panel
    Friend WithEvents rbCurrent As System.Windows.Forms.RadioButton
    Friend WithEvents rbAVCOST As System.Windows.Forms.RadioButton
    Friend WithEvents rbFILO As System.Windows.Forms.RadioButton
    Friend WithEvents lTitle As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents tvMadeIN As System.Windows.Forms.TreeView
    Friend WithEvents cMadeIN As Dundas.Charting.WinControl.Chart
    Friend WithEvents tbBoughtIn As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents tvBoughtIN As System.Windows.Forms.TreeView
    Friend WithEvents cBOughtIn As Dundas.Charting.WinControl.Chart
    Friend WithEvents ilMain As System.Windows.Forms.ImageList
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockVal))
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Stock")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Work In Progress")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Finished Goods")
        Dim ChartArea2 As Dundas.Charting.WinControl.ChartArea = New Dundas.Charting.WinControl.ChartArea()
        Dim Legend2 As Dundas.Charting.WinControl.Legend = New Dundas.Charting.WinControl.Legend()
        Dim Series3 As Dundas.Charting.WinControl.Series = New Dundas.Charting.WinControl.Series()
        Dim Series4 As Dundas.Charting.WinControl.Series = New Dundas.Charting.WinControl.Series()
        Dim Title2 As Dundas.Charting.WinControl.Title = New Dundas.Charting.WinControl.Title()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Stock")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Work In Progress")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Finished Goods")
        Dim ChartArea1 As Dundas.Charting.WinControl.ChartArea = New Dundas.Charting.WinControl.ChartArea()
        Dim Legend1 As Dundas.Charting.WinControl.Legend = New Dundas.Charting.WinControl.Legend()
        Dim Series1 As Dundas.Charting.WinControl.Series = New Dundas.Charting.WinControl.Series()
        Dim Series2 As Dundas.Charting.WinControl.Series = New Dundas.Charting.WinControl.Series()
        Dim Title1 As Dundas.Charting.WinControl.Title = New Dundas.Charting.WinControl.Title()
        Me.pTop = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ilMain = New System.Windows.Forms.ImageList(Me.components)
        Me.Splitter4 = New System.Windows.Forms.Splitter()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tbBoughtIn = New System.Windows.Forms.TabPage()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.tvBoughtIN = New System.Windows.Forms.TreeView()
        Me.cBOughtIn = New Dundas.Charting.WinControl.Chart()
        Me.tpMadeIn = New System.Windows.Forms.TabPage()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.tvMadeIN = New System.Windows.Forms.TreeView()
        Me.cMadeIN = New Dundas.Charting.WinControl.Chart()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pLeft = New System.Windows.Forms.Panel()
        Me.rbCurrent = New System.Windows.Forms.RadioButton()
        Me.rbAVCOST = New System.Windows.Forms.RadioButton()
        Me.rbFILO = New System.Windows.Forms.RadioButton()
        Me.lTitle = New System.Windows.Forms.Label()
        Me.pTop.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tbBoughtIn.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.cBOughtIn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpMadeIn.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.cMadeIN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pLeft.SuspendLayout()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label4)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(952, 20)
        Me.pTop.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(950, 18)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Stock Valuations"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ilMain
        '
        Me.ilMain.ImageStream = CType(resources.GetObject("ilMain.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilMain.TransparentColor = System.Drawing.Color.Teal
        Me.ilMain.Images.SetKeyName(0, "1050-5.ico")
        Me.ilMain.Images.SetKeyName(1, "0118 - Pie Chart.ico")
        Me.ilMain.Images.SetKeyName(2, "274-10.ico")
        Me.ilMain.Images.SetKeyName(3, "128-62.ico")
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(952, 8)
        Me.Splitter4.TabIndex = 41
        Me.Splitter4.TabStop = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 28)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabControl1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.pLeft)
        Me.SplitContainer1.Size = New System.Drawing.Size(952, 561)
        Me.SplitContainer1.SplitterDistance = 790
        Me.SplitContainer1.TabIndex = 42
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tbBoughtIn)
        Me.TabControl1.Controls.Add(Me.tpMadeIn)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(790, 561)
        Me.TabControl1.TabIndex = 39
        '
        'tbBoughtIn
        '
        Me.tbBoughtIn.Controls.Add(Me.SplitContainer3)
        Me.tbBoughtIn.Location = New System.Drawing.Point(4, 22)
        Me.tbBoughtIn.Margin = New System.Windows.Forms.Padding(0)
        Me.tbBoughtIn.Name = "tbBoughtIn"
        Me.tbBoughtIn.Size = New System.Drawing.Size(782, 535)
        Me.tbBoughtIn.TabIndex = 1
        Me.tbBoughtIn.Text = "Bought In Stock"
        Me.tbBoughtIn.UseVisualStyleBackColor = True
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.tvBoughtIN)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.cBOughtIn)
        Me.SplitContainer3.Size = New System.Drawing.Size(782, 535)
        Me.SplitContainer3.SplitterDistance = 195
        Me.SplitContainer3.TabIndex = 40
        '
        'tvBoughtIN
        '
        Me.tvBoughtIN.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tvBoughtIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tvBoughtIN.CheckBoxes = True
        Me.tvBoughtIN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvBoughtIN.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvBoughtIN.ForeColor = System.Drawing.Color.Black
        Me.tvBoughtIN.ImageIndex = 0
        Me.tvBoughtIN.ImageList = Me.ilMain
        Me.tvBoughtIN.Indent = 18
        Me.tvBoughtIN.Location = New System.Drawing.Point(0, 0)
        Me.tvBoughtIN.Name = "tvBoughtIN"
        TreeNode4.Name = "nStock"
        TreeNode4.NodeFont = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TreeNode4.Text = "Stock"
        TreeNode5.ImageIndex = 1
        TreeNode5.Name = "nWIP"
        TreeNode5.NodeFont = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TreeNode5.Text = "Work In Progress"
        TreeNode6.ImageIndex = 2
        TreeNode6.Name = "nFinish"
        TreeNode6.NodeFont = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TreeNode6.Text = "Finished Goods"
        Me.tvBoughtIN.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode4, TreeNode5, TreeNode6})
        Me.tvBoughtIN.SelectedImageIndex = 0
        Me.tvBoughtIN.Size = New System.Drawing.Size(782, 195)
        Me.tvBoughtIN.TabIndex = 37
        '
        'cBOughtIn
        '
        Me.cBOughtIn.BackGradientEndColor = System.Drawing.Color.RoyalBlue
        Me.cBOughtIn.BackGradientType = Dundas.Charting.WinControl.GradientType.DiagonalRight
        Me.cBOughtIn.BorderLineColor = System.Drawing.Color.Black
        Me.cBOughtIn.BorderSkin.FrameBackColor = System.Drawing.Color.RoyalBlue
        Me.cBOughtIn.BorderSkin.FrameBackGradientEndColor = System.Drawing.Color.LightSteelBlue
        Me.cBOughtIn.BorderSkin.FrameBackGradientType = Dundas.Charting.WinControl.GradientType.Center
        Me.cBOughtIn.BorderSkin.PageColor = System.Drawing.Color.AliceBlue
        ChartArea2.Area3DStyle.Clustered = True
        ChartArea2.Area3DStyle.Enable3D = True
        ChartArea2.Area3DStyle.Light = Dundas.Charting.WinControl.LightStyle.Realistic
        ChartArea2.AxisX.MajorTickMark.Style = Dundas.Charting.WinControl.TickMarkStyle.None
        ChartArea2.AxisX.TitleFont = New System.Drawing.Font("Tahoma", 8.25!)
        ChartArea2.AxisY.LabelStyle.Format = "C"
        ChartArea2.BackColor = System.Drawing.Color.Transparent
        ChartArea2.Name = "Default"
        Me.cBOughtIn.ChartAreas.Add(ChartArea2)
        Me.cBOughtIn.Dock = System.Windows.Forms.DockStyle.Fill
        Legend2.Enabled = False
        Legend2.Name = "Default"
        Me.cBOughtIn.Legends.Add(Legend2)
        Me.cBOughtIn.Location = New System.Drawing.Point(0, 0)
        Me.cBOughtIn.Name = "cBOughtIn"
        Series3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Series3.CustomAttributes = "LabelStyle=Top, DrawingStyle=Cylinder"
        Series3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Series3.Name = "Series1"
        Series3.ShowLabelAsValue = True
        Series3.XValueType = Dundas.Charting.WinControl.ChartValueTypes.[Double]
        Series3.YValueType = Dundas.Charting.WinControl.ChartValueTypes.[Double]
        Series4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Series4.CustomAttributes = "LabelStyle=Top, DrawingStyle=Cylinder"
        Series4.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Series4.Name = "Series2"
        Series4.ShowLabelAsValue = True
        Series4.XValueType = Dundas.Charting.WinControl.ChartValueTypes.[Double]
        Series4.YValueType = Dundas.Charting.WinControl.ChartValueTypes.[Double]
        Me.cBOughtIn.Series.Add(Series3)
        Me.cBOughtIn.Series.Add(Series4)
        Me.cBOughtIn.Size = New System.Drawing.Size(782, 336)
        Me.cBOughtIn.TabIndex = 38
        Me.cBOughtIn.Text = "Chart1"
        Title2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Title2.Name = "Title1"
        Title2.Text = "Graphical view for selected location"
        Me.cBOughtIn.Titles.Add(Title2)
        '
        'tpMadeIn
        '
        Me.tpMadeIn.Controls.Add(Me.SplitContainer2)
        Me.tpMadeIn.Controls.Add(Me.Label3)
        Me.tpMadeIn.Controls.Add(Me.Label2)
        Me.tpMadeIn.Controls.Add(Me.Label1)
        Me.tpMadeIn.Location = New System.Drawing.Point(4, 22)
        Me.tpMadeIn.Margin = New System.Windows.Forms.Padding(0)
        Me.tpMadeIn.Name = "tpMadeIn"
        Me.tpMadeIn.Padding = New System.Windows.Forms.Padding(0, 21, 0, 0)
        Me.tpMadeIn.Size = New System.Drawing.Size(782, 535)
        Me.tpMadeIn.TabIndex = 0
        Me.tpMadeIn.Text = "Made In Stock"
        Me.tpMadeIn.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 21)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.tvMadeIN)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.cMadeIN)
        Me.SplitContainer2.Size = New System.Drawing.Size(782, 514)
        Me.SplitContainer2.SplitterDistance = 189
        Me.SplitContainer2.TabIndex = 39
        '
        'tvMadeIN
        '
        Me.tvMadeIN.BackColor = System.Drawing.Color.LightBlue
        Me.tvMadeIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tvMadeIN.CheckBoxes = True
        Me.tvMadeIN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvMadeIN.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvMadeIN.ForeColor = System.Drawing.Color.Black
        Me.tvMadeIN.ImageIndex = 0
        Me.tvMadeIN.ImageList = Me.ilMain
        Me.tvMadeIN.Indent = 18
        Me.tvMadeIN.Location = New System.Drawing.Point(0, 0)
        Me.tvMadeIN.Name = "tvMadeIN"
        TreeNode1.Name = "nStock"
        TreeNode1.NodeFont = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TreeNode1.Text = "Stock"
        TreeNode2.ImageIndex = 1
        TreeNode2.Name = "nWIP"
        TreeNode2.NodeFont = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TreeNode2.Text = "Work In Progress"
        TreeNode3.ImageIndex = 2
        TreeNode3.Name = "nFinish"
        TreeNode3.NodeFont = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TreeNode3.Text = "Finished Goods"
        Me.tvMadeIN.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3})
        Me.tvMadeIN.SelectedImageIndex = 0
        Me.tvMadeIN.Size = New System.Drawing.Size(782, 189)
        Me.tvMadeIN.TabIndex = 37
        '
        'cMadeIN
        '
        Me.cMadeIN.BackGradientEndColor = System.Drawing.Color.RoyalBlue
        Me.cMadeIN.BackGradientType = Dundas.Charting.WinControl.GradientType.DiagonalRight
        Me.cMadeIN.BorderLineColor = System.Drawing.Color.Black
        Me.cMadeIN.BorderSkin.FrameBackColor = System.Drawing.Color.RoyalBlue
        Me.cMadeIN.BorderSkin.FrameBackGradientEndColor = System.Drawing.Color.LightSteelBlue
        Me.cMadeIN.BorderSkin.FrameBackGradientType = Dundas.Charting.WinControl.GradientType.Center
        Me.cMadeIN.BorderSkin.PageColor = System.Drawing.Color.AliceBlue
        ChartArea1.Area3DStyle.Clustered = True
        ChartArea1.Area3DStyle.Enable3D = True
        ChartArea1.Area3DStyle.Light = Dundas.Charting.WinControl.LightStyle.Realistic
        ChartArea1.AxisX.MajorTickMark.Style = Dundas.Charting.WinControl.TickMarkStyle.None
        ChartArea1.AxisX.TitleFont = New System.Drawing.Font("Tahoma", 8.25!)
        ChartArea1.AxisY.LabelStyle.Format = "C"
        ChartArea1.BackColor = System.Drawing.Color.Transparent
        ChartArea1.Name = "Default"
        Me.cMadeIN.ChartAreas.Add(ChartArea1)
        Me.cMadeIN.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.Enabled = False
        Legend1.Name = "Default"
        Me.cMadeIN.Legends.Add(Legend1)
        Me.cMadeIN.Location = New System.Drawing.Point(0, 0)
        Me.cMadeIN.Name = "cMadeIN"
        Series1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Series1.CustomAttributes = "LabelStyle=Top, DrawingStyle=Cylinder"
        Series1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Series1.Name = "Series1"
        Series1.ShowLabelAsValue = True
        Series1.XValueType = Dundas.Charting.WinControl.ChartValueTypes.[Double]
        Series1.YValueType = Dundas.Charting.WinControl.ChartValueTypes.[Double]
        Series2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Series2.CustomAttributes = "LabelStyle=Top, DrawingStyle=Cylinder"
        Series2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Series2.Name = "Series2"
        Series2.ShowLabelAsValue = True
        Series2.XValueType = Dundas.Charting.WinControl.ChartValueTypes.[Double]
        Series2.YValueType = Dundas.Charting.WinControl.ChartValueTypes.[Double]
        Me.cMadeIN.Series.Add(Series1)
        Me.cMadeIN.Series.Add(Series2)
        Me.cMadeIN.Size = New System.Drawing.Size(782, 321)
        Me.cMadeIN.TabIndex = 38
        Me.cMadeIN.Text = "Chart1"
        Title1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Title1.Name = "Title1"
        Title1.Text = "Graphical view for selected location"
        Me.cMadeIN.Titles.Add(Title1)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(391, 151)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 16)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Label1"
        Me.Label3.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(363, 132)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 18)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Label1"
        Me.Label2.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(332, 118)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 14)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "Label1"
        Me.Label1.Visible = False
        '
        'pLeft
        '
        Me.pLeft.Controls.Add(Me.rbCurrent)
        Me.pLeft.Controls.Add(Me.rbAVCOST)
        Me.pLeft.Controls.Add(Me.rbFILO)
        Me.pLeft.Controls.Add(Me.lTitle)
        Me.pLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pLeft.Location = New System.Drawing.Point(0, 0)
        Me.pLeft.Name = "pLeft"
        Me.pLeft.Size = New System.Drawing.Size(158, 561)
        Me.pLeft.TabIndex = 33
        '
        'rbCurrent
        '
        Me.rbCurrent.AutoSize = True
        Me.rbCurrent.BackColor = System.Drawing.Color.Transparent
        Me.rbCurrent.Checked = True
        Me.rbCurrent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCurrent.ForeColor = System.Drawing.Color.Navy
        Me.rbCurrent.Location = New System.Drawing.Point(9, 31)
        Me.rbCurrent.Name = "rbCurrent"
        Me.rbCurrent.Size = New System.Drawing.Size(91, 17)
        Me.rbCurrent.TabIndex = 1
        Me.rbCurrent.TabStop = True
        Me.rbCurrent.Text = "Current Value"
        Me.rbCurrent.UseVisualStyleBackColor = False
        '
        'rbAVCOST
        '
        Me.rbAVCOST.AutoSize = True
        Me.rbAVCOST.BackColor = System.Drawing.Color.Transparent
        Me.rbAVCOST.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbAVCOST.ForeColor = System.Drawing.Color.Navy
        Me.rbAVCOST.Location = New System.Drawing.Point(9, 54)
        Me.rbAVCOST.Name = "rbAVCOST"
        Me.rbAVCOST.Size = New System.Drawing.Size(105, 17)
        Me.rbAVCOST.TabIndex = 1
        Me.rbAVCOST.Text = "Average Costing"
        Me.rbAVCOST.UseVisualStyleBackColor = False
        '
        'rbFILO
        '
        Me.rbFILO.AutoSize = True
        Me.rbFILO.BackColor = System.Drawing.Color.Transparent
        Me.rbFILO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFILO.ForeColor = System.Drawing.Color.Navy
        Me.rbFILO.Location = New System.Drawing.Point(9, 77)
        Me.rbFILO.Name = "rbFILO"
        Me.rbFILO.Size = New System.Drawing.Size(103, 17)
        Me.rbFILO.TabIndex = 1
        Me.rbFILO.Text = "First In Last Out"
        Me.rbFILO.UseVisualStyleBackColor = False
        '
        'lTitle
        '
        Me.lTitle.AutoSize = True
        Me.lTitle.BackColor = System.Drawing.Color.Transparent
        Me.lTitle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lTitle.ForeColor = System.Drawing.Color.Navy
        Me.lTitle.Location = New System.Drawing.Point(6, 12)
        Me.lTitle.Name = "lTitle"
        Me.lTitle.Size = New System.Drawing.Size(122, 16)
        Me.lTitle.TabIndex = 0
        Me.lTitle.Text = "Valuation Method"
        '
        'frmStockVal
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(952, 589)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmStockVal"
        Me.Text = " "
        Me.pTop.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tbBoughtIn.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        CType(Me.cBOughtIn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpMadeIn.ResumeLayout(False)
        Me.tpMadeIn.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.cMadeIN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pLeft.ResumeLayout(False)
        Me.pLeft.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
