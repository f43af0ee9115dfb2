Partial Class frmWorktops
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWorktops))
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.btCompute = New System.Windows.Forms.Button
        Me.tbWaste = New System.Windows.Forms.TextBox
        Me.tbLength = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tpPlan = New System.Windows.Forms.TabPage
        Me.flpanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.Barcode3 = New IDAutomation.Windows.Forms.LinearBarCode.Barcode
        Me.Barcode2 = New IDAutomation.Windows.Forms.LinearBarCode.Barcode
        Me.lFontSmall = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.tbBatchNo = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.tpList = New System.Windows.Forms.TabPage
        Me.lvTopList = New System.Windows.Forms.ListView
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader30 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader31 = New System.Windows.Forms.ColumnHeader
        Me.cmsLV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyListInformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintSelectedLabelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label16 = New System.Windows.Forms.Label
        Me.dtpReqDelDate = New System.Windows.Forms.DateTimePicker
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer
        Me.lvOffCuts = New System.Windows.Forms.ListView
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader
        Me.Label18 = New System.Windows.Forms.Label
        Me.tbSYSCODE = New System.Windows.Forms.TextBox
        Me.tbSYSCOL = New System.Windows.Forms.TextBox
        Me.tbColor = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.tbWorktop = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.btRemove = New System.Windows.Forms.Button
        Me.btAdd = New System.Windows.Forms.Button
        Me.btColSearch = New System.Windows.Forms.Button
        Me.btSearch = New System.Windows.Forms.Button
        Me.tbAddLength = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.pBatchStat = New System.Windows.Forms.Panel
        Me.btnClose = New System.Windows.Forms.Button
        Me.lvBatchStat = New System.Windows.Forms.ListView
        Me.ColumnHeader51 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader52 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader53 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader54 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader55 = New System.Windows.Forms.ColumnHeader
        Me.dgvBatch = New System.Windows.Forms.DataGridView
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.btnShowBatchStat = New System.Windows.Forms.Button
        Me.txtSOBatch = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.cbOverRide = New System.Windows.Forms.CheckBox
        Me.cbService = New System.Windows.Forms.CheckBox
        Me.tbNetWaste = New System.Windows.Forms.TextBox
        Me.tbWastePerc = New System.Windows.Forms.TextBox
        Me.tbTotReuse = New System.Windows.Forms.TextBox
        Me.tbTotWaste = New System.Windows.Forms.TextBox
        Me.tbTotOff = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.dtTo = New System.Windows.Forms.DateTimePicker
        Me.Label11 = New System.Windows.Forms.Label
        Me.dtFrom = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lvDataOff = New System.Windows.Forms.ListView
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader33 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader34 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader35 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader36 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader37 = New System.Windows.Forms.ColumnHeader
        Me.lvData = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader32 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.tbKeep = New System.Windows.Forms.TextBox
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.cmWorktop = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PrintLabelsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MarkAsDoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MarkAsDoneToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tpPlan.SuspendLayout()
        Me.flpanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tpList.SuspendLayout()
        Me.cmsLV.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.pBatchStat.SuspendLayout()
        CType(Me.dgvBatch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.pTop.SuspendLayout()
        Me.cmWorktop.SuspendLayout()
        Me.SuspendLayout()
        '
        'btCompute
        '
        Me.btCompute.BackColor = System.Drawing.Color.White
        Me.btCompute.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btCompute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCompute.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCompute.Image = CType(resources.GetObject("btCompute.Image"), System.Drawing.Image)
        Me.btCompute.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCompute.Location = New System.Drawing.Point(0, 537)
        Me.btCompute.Name = "btCompute"
        Me.btCompute.Size = New System.Drawing.Size(226, 26)
        Me.btCompute.TabIndex = 0
        Me.btCompute.Text = "Compute"
        Me.btCompute.UseVisualStyleBackColor = False
        '
        'tbWaste
        '
        Me.tbWaste.BackColor = System.Drawing.Color.Honeydew
        Me.tbWaste.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWaste.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tbWaste.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWaste.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbWaste.Location = New System.Drawing.Point(0, 482)
        Me.tbWaste.Name = "tbWaste"
        Me.tbWaste.Size = New System.Drawing.Size(226, 21)
        Me.tbWaste.TabIndex = 3
        Me.tbWaste.Text = "0.05"
        '
        'tbLength
        '
        Me.tbLength.BackColor = System.Drawing.Color.Honeydew
        Me.tbLength.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbLength.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tbLength.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbLength.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbLength.Location = New System.Drawing.Point(0, 448)
        Me.tbLength.Name = "tbLength"
        Me.tbLength.Size = New System.Drawing.Size(226, 21)
        Me.tbLength.TabIndex = 3
        Me.tbLength.Text = "4.1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(367, 287)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Label1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(367, 326)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Label1"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 28)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.lvDataOff)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lvData)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tbLength)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tbWaste)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label8)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tbKeep)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btCompute)
        Me.SplitContainer1.Size = New System.Drawing.Size(908, 563)
        Me.SplitContainer1.SplitterDistance = 678
        Me.SplitContainer1.TabIndex = 5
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
        Me.SplitContainer2.Panel1.Controls.Add(Me.TabControl1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.SplitContainer2.Panel2.Controls.Add(Me.Button1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.cbOverRide)
        Me.SplitContainer2.Panel2.Controls.Add(Me.cbService)
        Me.SplitContainer2.Panel2.Controls.Add(Me.tbNetWaste)
        Me.SplitContainer2.Panel2.Controls.Add(Me.tbWastePerc)
        Me.SplitContainer2.Panel2.Controls.Add(Me.tbTotReuse)
        Me.SplitContainer2.Panel2.Controls.Add(Me.tbTotWaste)
        Me.SplitContainer2.Panel2.Controls.Add(Me.tbTotOff)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label13)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Button3)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label12)
        Me.SplitContainer2.Panel2.Controls.Add(Me.dtTo)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label11)
        Me.SplitContainer2.Panel2.Controls.Add(Me.dtFrom)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label10)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label6)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label9)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label7)
        Me.SplitContainer2.Size = New System.Drawing.Size(678, 563)
        Me.SplitContainer2.SplitterDistance = 468
        Me.SplitContainer2.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpPlan)
        Me.TabControl1.Controls.Add(Me.tpList)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(678, 468)
        Me.TabControl1.TabIndex = 0
        '
        'tpPlan
        '
        Me.tpPlan.Controls.Add(Me.flpanel1)
        Me.tpPlan.Controls.Add(Me.Panel1)
        Me.tpPlan.Location = New System.Drawing.Point(4, 22)
        Me.tpPlan.Name = "tpPlan"
        Me.tpPlan.Padding = New System.Windows.Forms.Padding(3)
        Me.tpPlan.Size = New System.Drawing.Size(670, 442)
        Me.tpPlan.TabIndex = 0
        Me.tpPlan.Text = "Worktop Plan"
        Me.tpPlan.UseVisualStyleBackColor = True
        '
        'flpanel1
        '
        Me.flpanel1.AutoScroll = True
        Me.flpanel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.flpanel1.Controls.Add(Me.Barcode3)
        Me.flpanel1.Controls.Add(Me.Barcode2)
        Me.flpanel1.Controls.Add(Me.lFontSmall)
        Me.flpanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpanel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.flpanel1.Location = New System.Drawing.Point(3, 3)
        Me.flpanel1.Name = "flpanel1"
        Me.flpanel1.Size = New System.Drawing.Size(664, 410)
        Me.flpanel1.TabIndex = 2
        '
        'Barcode3
        '
        Me.Barcode3.ApplyTilde = True
        Me.Barcode3.BackColor = System.Drawing.Color.White
        Me.Barcode3.BarHeightCM = "0.500"
        Me.Barcode3.CaptionAbove = ""
        Me.Barcode3.CaptionBelow = ""
        Me.Barcode3.CaptionBottomAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode3.CaptionBottomColor = System.Drawing.Color.Black
        Me.Barcode3.CaptionBottomSpace = "0.10"
        Me.Barcode3.CaptionFontAbove = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode3.CaptionFontBelow = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode3.CaptionTopAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode3.CaptionTopColor = System.Drawing.Color.Black
        Me.Barcode3.CaptionTopSpace = "0.10"
        Me.Barcode3.CheckCharacter = True
        Me.Barcode3.CheckCharacterInText = False
        Me.Barcode3.CODABARStartChar = "A"
        Me.Barcode3.CODABARStopChar = "B"
        Me.Barcode3.Code128Set = CType(0, IDAutomation.Windows.Forms.LinearBarCode.Barcode.Code128CharacterSets)
        Me.Barcode3.DataToEncode = "1234567890"
        Me.Barcode3.DoPaint = True
        Me.Barcode3.FitControlToBarcode = True
        Me.Barcode3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Barcode3.ForeColor = System.Drawing.Color.Black
        Me.Barcode3.LeftMarginCM = "0.100"
        Me.Barcode3.Location = New System.Drawing.Point(3, 3)
        Me.Barcode3.Name = "Barcode3"
        Me.Barcode3.NarrowToWideRatio = "1.1"
        Me.Barcode3.PostnetHeightShort = "0.1270"
        Me.Barcode3.PostnetHeightTall = "0.3226"
        Me.Barcode3.PostnetSpacing = "0.066"
        Me.Barcode3.Resolution = CType(2, IDAutomation.Windows.Forms.LinearBarCode.Barcode.Resolutions)
        Me.Barcode3.ResolutionCustomDPI = "200.00"
        Me.Barcode3.ResolutionPrinterToUse = ""
        Me.Barcode3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Barcode3.RotationAngle = CType(0, IDAutomation.Windows.Forms.LinearBarCode.Barcode.RotationAngles)
        Me.Barcode3.ShowText = False
        Me.Barcode3.ShowTextLocation = CType(1, IDAutomation.Windows.Forms.LinearBarCode.Barcode.HRTextPositions)
        Me.Barcode3.Size = New System.Drawing.Size(97, 32)
        Me.Barcode3.SuppSeparationCM = "0.350"
        Me.Barcode3.SymbologyID = CType(2, IDAutomation.Windows.Forms.LinearBarCode.Barcode.Symbologies)
        Me.Barcode3.TabIndex = 452
        Me.Barcode3.TextFontColor = System.Drawing.Color.Black
        Me.Barcode3.TextMarginCM = "0.100"
        Me.Barcode3.TopMarginCM = "0.200"
        Me.Barcode3.UPCESystem = "1"
        Me.Barcode3.Visible = False
        Me.Barcode3.XDimensionCM = "0.0010"
        Me.Barcode3.XDimensionMILS = "0.4000"
        '
        'Barcode2
        '
        Me.Barcode2.ApplyTilde = True
        Me.Barcode2.BackColor = System.Drawing.Color.White
        Me.Barcode2.BarHeightCM = "0.500"
        Me.Barcode2.CaptionAbove = ""
        Me.Barcode2.CaptionBelow = ""
        Me.Barcode2.CaptionBottomAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode2.CaptionBottomColor = System.Drawing.Color.Black
        Me.Barcode2.CaptionBottomSpace = "0.10"
        Me.Barcode2.CaptionFontAbove = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode2.CaptionFontBelow = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode2.CaptionTopAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode2.CaptionTopColor = System.Drawing.Color.Black
        Me.Barcode2.CaptionTopSpace = "0.10"
        Me.Barcode2.CheckCharacter = True
        Me.Barcode2.CheckCharacterInText = False
        Me.Barcode2.CODABARStartChar = "A"
        Me.Barcode2.CODABARStopChar = "B"
        Me.Barcode2.Code128Set = CType(0, IDAutomation.Windows.Forms.LinearBarCode.Barcode.Code128CharacterSets)
        Me.Barcode2.DataToEncode = "1234567890"
        Me.Barcode2.DoPaint = True
        Me.Barcode2.FitControlToBarcode = True
        Me.Barcode2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Barcode2.ForeColor = System.Drawing.Color.Black
        Me.Barcode2.LeftMarginCM = "0.100"
        Me.Barcode2.Location = New System.Drawing.Point(106, 3)
        Me.Barcode2.Name = "Barcode2"
        Me.Barcode2.NarrowToWideRatio = "1.1"
        Me.Barcode2.PostnetHeightShort = "0.1270"
        Me.Barcode2.PostnetHeightTall = "0.3226"
        Me.Barcode2.PostnetSpacing = "0.066"
        Me.Barcode2.Resolution = CType(2, IDAutomation.Windows.Forms.LinearBarCode.Barcode.Resolutions)
        Me.Barcode2.ResolutionCustomDPI = "200.00"
        Me.Barcode2.ResolutionPrinterToUse = ""
        Me.Barcode2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Barcode2.RotationAngle = CType(0, IDAutomation.Windows.Forms.LinearBarCode.Barcode.RotationAngles)
        Me.Barcode2.ShowText = False
        Me.Barcode2.ShowTextLocation = CType(1, IDAutomation.Windows.Forms.LinearBarCode.Barcode.HRTextPositions)
        Me.Barcode2.Size = New System.Drawing.Size(97, 32)
        Me.Barcode2.SuppSeparationCM = "0.350"
        Me.Barcode2.SymbologyID = CType(2, IDAutomation.Windows.Forms.LinearBarCode.Barcode.Symbologies)
        Me.Barcode2.TabIndex = 451
        Me.Barcode2.TextFontColor = System.Drawing.Color.Black
        Me.Barcode2.TextMarginCM = "0.100"
        Me.Barcode2.TopMarginCM = "0.200"
        Me.Barcode2.UPCESystem = "1"
        Me.Barcode2.Visible = False
        Me.Barcode2.XDimensionCM = "0.0010"
        Me.Barcode2.XDimensionMILS = "0.4000"
        '
        'lFontSmall
        '
        Me.lFontSmall.AutoSize = True
        Me.lFontSmall.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lFontSmall.Location = New System.Drawing.Point(209, 0)
        Me.lFontSmall.Name = "lFontSmall"
        Me.lFontSmall.Size = New System.Drawing.Size(36, 11)
        Me.lFontSmall.TabIndex = 453
        Me.lFontSmall.Text = "Label18"
        Me.lFontSmall.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel1.Controls.Add(Me.tbBatchNo)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(3, 413)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(664, 26)
        Me.Panel1.TabIndex = 518
        '
        'tbBatchNo
        '
        Me.tbBatchNo.BackColor = System.Drawing.Color.Honeydew
        Me.tbBatchNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbBatchNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbBatchNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbBatchNo.Location = New System.Drawing.Point(0, 3)
        Me.tbBatchNo.Name = "tbBatchNo"
        Me.tbBatchNo.Size = New System.Drawing.Size(133, 21)
        Me.tbBatchNo.TabIndex = 520
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.White
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(139, 2)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(120, 22)
        Me.Button4.TabIndex = 519
        Me.Button4.Text = "Load Batch"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = False
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.White
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(263, 2)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(268, 22)
        Me.btnPrint.TabIndex = 518
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'tpList
        '
        Me.tpList.Controls.Add(Me.lvTopList)
        Me.tpList.Controls.Add(Me.Panel2)
        Me.tpList.Location = New System.Drawing.Point(4, 22)
        Me.tpList.Name = "tpList"
        Me.tpList.Padding = New System.Windows.Forms.Padding(3)
        Me.tpList.Size = New System.Drawing.Size(670, 442)
        Me.tpList.TabIndex = 1
        Me.tpList.Text = "Worktop List"
        Me.tpList.UseVisualStyleBackColor = True
        '
        'lvTopList
        '
        Me.lvTopList.BackColor = System.Drawing.Color.MistyRose
        Me.lvTopList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvTopList.CheckBoxes = True
        Me.lvTopList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader10, Me.ColumnHeader12, Me.ColumnHeader7, Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader29, Me.ColumnHeader30, Me.ColumnHeader31})
        Me.lvTopList.ContextMenuStrip = Me.cmsLV
        Me.lvTopList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvTopList.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvTopList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvTopList.FullRowSelect = True
        Me.lvTopList.GridLines = True
        Me.lvTopList.HideSelection = False
        Me.lvTopList.Location = New System.Drawing.Point(3, 3)
        Me.lvTopList.MultiSelect = False
        Me.lvTopList.Name = "lvTopList"
        Me.lvTopList.Size = New System.Drawing.Size(664, 405)
        Me.lvTopList.TabIndex = 456
        Me.lvTopList.TabStop = False
        Me.lvTopList.UseCompatibleStateImageBehavior = False
        Me.lvTopList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Qty"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Colour"
        Me.ColumnHeader5.Width = 145
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Supplier Code"
        Me.ColumnHeader6.Width = 110
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Our Code"
        Me.ColumnHeader10.Width = 100
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Size"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "STOCKSUPPID"
        Me.ColumnHeader7.Width = 0
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "SUPPID"
        Me.ColumnHeader27.Width = 0
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "Supp Desc"
        Me.ColumnHeader28.Width = 100
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "Cost £"
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "Total £"
        Me.ColumnHeader30.Width = 70
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "RANGECOSTID"
        Me.ColumnHeader31.Width = 0
        '
        'cmsLV
        '
        Me.cmsLV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyListInformationToolStripMenuItem, Me.PrintSelectedLabelToolStripMenuItem})
        Me.cmsLV.Name = "cmsLV"
        Me.cmsLV.Size = New System.Drawing.Size(190, 48)
        '
        'CopyListInformationToolStripMenuItem
        '
        Me.CopyListInformationToolStripMenuItem.Name = "CopyListInformationToolStripMenuItem"
        Me.CopyListInformationToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.CopyListInformationToolStripMenuItem.Text = "Copy List Information"
        '
        'PrintSelectedLabelToolStripMenuItem
        '
        Me.PrintSelectedLabelToolStripMenuItem.Name = "PrintSelectedLabelToolStripMenuItem"
        Me.PrintSelectedLabelToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.PrintSelectedLabelToolStripMenuItem.Text = "Print Selected Label"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(3, 408)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(664, 31)
        Me.Panel2.TabIndex = 516
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(232, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(432, 31)
        Me.Button2.TabIndex = 515
        Me.Button2.Text = "Create P.O."
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.dtpReqDelDate)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(232, 31)
        Me.Panel3.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(8, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(120, 24)
        Me.Label16.TabIndex = 514
        Me.Label16.Text = "Requested Del Date"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpReqDelDate
        '
        Me.dtpReqDelDate.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpReqDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpReqDelDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpReqDelDate.Location = New System.Drawing.Point(128, 8)
        Me.dtpReqDelDate.Name = "dtpReqDelDate"
        Me.dtpReqDelDate.Size = New System.Drawing.Size(97, 21)
        Me.dtpReqDelDate.TabIndex = 117
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.SplitContainer4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(670, 442)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "Off Cuts Stock"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer4.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer4.Name = "SplitContainer4"
        Me.SplitContainer4.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.lvOffCuts)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.Controls.Add(Me.Label18)
        Me.SplitContainer4.Panel2.Controls.Add(Me.tbSYSCODE)
        Me.SplitContainer4.Panel2.Controls.Add(Me.tbSYSCOL)
        Me.SplitContainer4.Panel2.Controls.Add(Me.tbColor)
        Me.SplitContainer4.Panel2.Controls.Add(Me.Label15)
        Me.SplitContainer4.Panel2.Controls.Add(Me.tbWorktop)
        Me.SplitContainer4.Panel2.Controls.Add(Me.Label17)
        Me.SplitContainer4.Panel2.Controls.Add(Me.btRemove)
        Me.SplitContainer4.Panel2.Controls.Add(Me.btAdd)
        Me.SplitContainer4.Panel2.Controls.Add(Me.btColSearch)
        Me.SplitContainer4.Panel2.Controls.Add(Me.btSearch)
        Me.SplitContainer4.Panel2.Controls.Add(Me.tbAddLength)
        Me.SplitContainer4.Panel2.Controls.Add(Me.Label14)
        Me.SplitContainer4.Size = New System.Drawing.Size(664, 436)
        Me.SplitContainer4.SplitterDistance = 354
        Me.SplitContainer4.TabIndex = 0
        '
        'lvOffCuts
        '
        Me.lvOffCuts.BackColor = System.Drawing.Color.MistyRose
        Me.lvOffCuts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvOffCuts.CheckBoxes = True
        Me.lvOffCuts.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18})
        Me.lvOffCuts.ContextMenuStrip = Me.cmsLV
        Me.lvOffCuts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvOffCuts.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvOffCuts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvOffCuts.FullRowSelect = True
        Me.lvOffCuts.GridLines = True
        Me.lvOffCuts.HideSelection = False
        Me.lvOffCuts.Location = New System.Drawing.Point(0, 0)
        Me.lvOffCuts.MultiSelect = False
        Me.lvOffCuts.Name = "lvOffCuts"
        Me.lvOffCuts.Size = New System.Drawing.Size(664, 354)
        Me.lvOffCuts.TabIndex = 456
        Me.lvOffCuts.TabStop = False
        Me.lvOffCuts.UseCompatibleStateImageBehavior = False
        Me.lvOffCuts.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Length"
        Me.ColumnHeader13.Width = 70
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Colour"
        Me.ColumnHeader14.Width = 160
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Our Code"
        Me.ColumnHeader15.Width = 166
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Offcut ID"
        Me.ColumnHeader16.Width = 100
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Width = 0
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Width = 0
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(160, 4)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(100, 21)
        Me.Label18.TabIndex = 516
        Me.Label18.Text = "in metres"
        '
        'tbSYSCODE
        '
        Me.tbSYSCODE.BackColor = System.Drawing.Color.Honeydew
        Me.tbSYSCODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSYSCODE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSYSCODE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbSYSCODE.Location = New System.Drawing.Point(155, 52)
        Me.tbSYSCODE.Name = "tbSYSCODE"
        Me.tbSYSCODE.Size = New System.Drawing.Size(68, 21)
        Me.tbSYSCODE.TabIndex = 5
        Me.tbSYSCODE.Visible = False
        '
        'tbSYSCOL
        '
        Me.tbSYSCOL.BackColor = System.Drawing.Color.Honeydew
        Me.tbSYSCOL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSYSCOL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSYSCOL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbSYSCOL.Location = New System.Drawing.Point(155, 27)
        Me.tbSYSCOL.Name = "tbSYSCOL"
        Me.tbSYSCOL.Size = New System.Drawing.Size(68, 21)
        Me.tbSYSCOL.TabIndex = 5
        Me.tbSYSCOL.Visible = False
        '
        'tbColor
        '
        Me.tbColor.BackColor = System.Drawing.Color.Honeydew
        Me.tbColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbColor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbColor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbColor.Location = New System.Drawing.Point(92, 28)
        Me.tbColor.Name = "tbColor"
        Me.tbColor.Size = New System.Drawing.Size(142, 21)
        Me.tbColor.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(3, 30)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 21)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "Worktop Colour"
        '
        'tbWorktop
        '
        Me.tbWorktop.BackColor = System.Drawing.Color.Honeydew
        Me.tbWorktop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWorktop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWorktop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbWorktop.Location = New System.Drawing.Point(92, 54)
        Me.tbWorktop.Name = "tbWorktop"
        Me.tbWorktop.Size = New System.Drawing.Size(142, 21)
        Me.tbWorktop.TabIndex = 5
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(3, 56)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(100, 21)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Worktop Code"
        '
        'btRemove
        '
        Me.btRemove.BackColor = System.Drawing.Color.White
        Me.btRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRemove.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRemove.Image = CType(resources.GetObject("btRemove.Image"), System.Drawing.Image)
        Me.btRemove.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRemove.Location = New System.Drawing.Point(289, 28)
        Me.btRemove.Name = "btRemove"
        Me.btRemove.Size = New System.Drawing.Size(180, 21)
        Me.btRemove.TabIndex = 515
        Me.btRemove.Text = "Remove Selected"
        Me.btRemove.UseVisualStyleBackColor = False
        '
        'btAdd
        '
        Me.btAdd.BackColor = System.Drawing.Color.White
        Me.btAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAdd.Image = CType(resources.GetObject("btAdd.Image"), System.Drawing.Image)
        Me.btAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAdd.Location = New System.Drawing.Point(289, 4)
        Me.btAdd.Name = "btAdd"
        Me.btAdd.Size = New System.Drawing.Size(180, 21)
        Me.btAdd.TabIndex = 515
        Me.btAdd.Text = "Add to Offcut Stock"
        Me.btAdd.UseVisualStyleBackColor = False
        '
        'btColSearch
        '
        Me.btColSearch.BackColor = System.Drawing.Color.White
        Me.btColSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btColSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btColSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btColSearch.Location = New System.Drawing.Point(240, 28)
        Me.btColSearch.Name = "btColSearch"
        Me.btColSearch.Size = New System.Drawing.Size(31, 21)
        Me.btColSearch.TabIndex = 515
        Me.btColSearch.Text = ".."
        Me.btColSearch.UseVisualStyleBackColor = False
        '
        'btSearch
        '
        Me.btSearch.BackColor = System.Drawing.Color.White
        Me.btSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btSearch.Location = New System.Drawing.Point(240, 54)
        Me.btSearch.Name = "btSearch"
        Me.btSearch.Size = New System.Drawing.Size(31, 21)
        Me.btSearch.TabIndex = 515
        Me.btSearch.Text = ".."
        Me.btSearch.UseVisualStyleBackColor = False
        '
        'tbAddLength
        '
        Me.tbAddLength.BackColor = System.Drawing.Color.Honeydew
        Me.tbAddLength.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbAddLength.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAddLength.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbAddLength.Location = New System.Drawing.Point(92, 2)
        Me.tbAddLength.Name = "tbAddLength"
        Me.tbAddLength.Size = New System.Drawing.Size(68, 21)
        Me.tbAddLength.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(3, 4)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(100, 21)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Worktop Length"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.pBatchStat)
        Me.TabPage2.Controls.Add(Me.dgvBatch)
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(670, 442)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "Batch List"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'pBatchStat
        '
        Me.pBatchStat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pBatchStat.Controls.Add(Me.btnClose)
        Me.pBatchStat.Controls.Add(Me.lvBatchStat)
        Me.pBatchStat.Location = New System.Drawing.Point(224, 224)
        Me.pBatchStat.Name = "pBatchStat"
        Me.pBatchStat.Size = New System.Drawing.Size(424, 144)
        Me.pBatchStat.TabIndex = 474
        Me.pBatchStat.Visible = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.White
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(192, 120)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(48, 21)
        Me.btnClose.TabIndex = 523
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'lvBatchStat
        '
        Me.lvBatchStat.BackColor = System.Drawing.Color.MistyRose
        Me.lvBatchStat.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvBatchStat.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader51, Me.ColumnHeader52, Me.ColumnHeader53, Me.ColumnHeader54, Me.ColumnHeader55})
        Me.lvBatchStat.ContextMenuStrip = Me.cmsLV
        Me.lvBatchStat.Dock = System.Windows.Forms.DockStyle.Top
        Me.lvBatchStat.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvBatchStat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvBatchStat.FullRowSelect = True
        Me.lvBatchStat.GridLines = True
        Me.lvBatchStat.HideSelection = False
        Me.lvBatchStat.Location = New System.Drawing.Point(0, 0)
        Me.lvBatchStat.MultiSelect = False
        Me.lvBatchStat.Name = "lvBatchStat"
        Me.lvBatchStat.Size = New System.Drawing.Size(422, 112)
        Me.lvBatchStat.TabIndex = 459
        Me.lvBatchStat.TabStop = False
        Me.lvBatchStat.UseCompatibleStateImageBehavior = False
        Me.lvBatchStat.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader51
        '
        Me.ColumnHeader51.Text = "Code"
        Me.ColumnHeader51.Width = 80
        '
        'ColumnHeader52
        '
        Me.ColumnHeader52.Text = "Length"
        '
        'ColumnHeader53
        '
        Me.ColumnHeader53.Text = "Batch No"
        Me.ColumnHeader53.Width = 90
        '
        'ColumnHeader54
        '
        Me.ColumnHeader54.Text = "Done"
        Me.ColumnHeader54.Width = 80
        '
        'ColumnHeader55
        '
        Me.ColumnHeader55.Text = "From OffCut"
        Me.ColumnHeader55.Width = 90
        '
        'dgvBatch
        '
        Me.dgvBatch.AllowUserToAddRows = False
        Me.dgvBatch.AllowUserToDeleteRows = False
        Me.dgvBatch.AllowUserToOrderColumns = True
        Me.dgvBatch.BackgroundColor = System.Drawing.Color.MistyRose
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.ActiveBorder
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.ControlDark
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvBatch.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.dgvBatch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.MistyRose
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvBatch.DefaultCellStyle = DataGridViewCellStyle27
        Me.dgvBatch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvBatch.Location = New System.Drawing.Point(3, 3)
        Me.dgvBatch.Name = "dgvBatch"
        Me.dgvBatch.ReadOnly = True
        Me.dgvBatch.RowHeadersVisible = False
        Me.dgvBatch.RowTemplate.Height = 16
        Me.dgvBatch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvBatch.Size = New System.Drawing.Size(664, 405)
        Me.dgvBatch.TabIndex = 472
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.btnShowBatchStat)
        Me.Panel4.Controls.Add(Me.txtSOBatch)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(3, 408)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(664, 31)
        Me.Panel4.TabIndex = 473
        '
        'btnShowBatchStat
        '
        Me.btnShowBatchStat.BackColor = System.Drawing.Color.White
        Me.btnShowBatchStat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowBatchStat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowBatchStat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShowBatchStat.Location = New System.Drawing.Point(259, 4)
        Me.btnShowBatchStat.Name = "btnShowBatchStat"
        Me.btnShowBatchStat.Size = New System.Drawing.Size(48, 21)
        Me.btnShowBatchStat.TabIndex = 522
        Me.btnShowBatchStat.Text = "Show"
        Me.btnShowBatchStat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShowBatchStat.UseVisualStyleBackColor = False
        '
        'txtSOBatch
        '
        Me.txtSOBatch.BackColor = System.Drawing.Color.Honeydew
        Me.txtSOBatch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSOBatch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSOBatch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSOBatch.Location = New System.Drawing.Point(156, 4)
        Me.txtSOBatch.MaxLength = 12
        Me.txtSOBatch.Name = "txtSOBatch"
        Me.txtSOBatch.Size = New System.Drawing.Size(104, 21)
        Me.txtSOBatch.TabIndex = 521
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(8, 8)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(149, 13)
        Me.Label19.TabIndex = 514
        Me.Label19.Text = "Show Batch Status for SO"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(271, 18)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(125, 21)
        Me.Button1.TabIndex = 515
        Me.Button1.Text = "Get Worktops"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'cbOverRide
        '
        Me.cbOverRide.AutoSize = True
        Me.cbOverRide.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbOverRide.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbOverRide.ForeColor = System.Drawing.Color.Navy
        Me.cbOverRide.Location = New System.Drawing.Point(248, 0)
        Me.cbOverRide.Name = "cbOverRide"
        Me.cbOverRide.Size = New System.Drawing.Size(155, 17)
        Me.cbOverRide.TabIndex = 518
        Me.cbOverRide.Text = "OverRide Load Batch Dates"
        Me.cbOverRide.UseVisualStyleBackColor = True
        '
        'cbService
        '
        Me.cbService.AutoSize = True
        Me.cbService.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbService.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbService.ForeColor = System.Drawing.Color.Navy
        Me.cbService.Location = New System.Drawing.Point(544, 18)
        Me.cbService.Name = "cbService"
        Me.cbService.Size = New System.Drawing.Size(116, 17)
        Me.cbService.TabIndex = 517
        Me.cbService.Text = "Include Service?"
        Me.cbService.UseVisualStyleBackColor = True
        '
        'tbNetWaste
        '
        Me.tbNetWaste.BackColor = System.Drawing.Color.MistyRose
        Me.tbNetWaste.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbNetWaste.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbNetWaste.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbNetWaste.Location = New System.Drawing.Point(402, 64)
        Me.tbNetWaste.Name = "tbNetWaste"
        Me.tbNetWaste.ReadOnly = True
        Me.tbNetWaste.Size = New System.Drawing.Size(136, 21)
        Me.tbNetWaste.TabIndex = 516
        Me.tbNetWaste.Text = "1.0"
        '
        'tbWastePerc
        '
        Me.tbWastePerc.BackColor = System.Drawing.Color.MistyRose
        Me.tbWastePerc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWastePerc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWastePerc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbWastePerc.Location = New System.Drawing.Point(403, 17)
        Me.tbWastePerc.Name = "tbWastePerc"
        Me.tbWastePerc.ReadOnly = True
        Me.tbWastePerc.Size = New System.Drawing.Size(136, 21)
        Me.tbWastePerc.TabIndex = 516
        Me.tbWastePerc.Text = "1.0"
        '
        'tbTotReuse
        '
        Me.tbTotReuse.BackColor = System.Drawing.Color.MistyRose
        Me.tbTotReuse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTotReuse.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTotReuse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbTotReuse.Location = New System.Drawing.Point(270, 64)
        Me.tbTotReuse.Name = "tbTotReuse"
        Me.tbTotReuse.ReadOnly = True
        Me.tbTotReuse.Size = New System.Drawing.Size(126, 21)
        Me.tbTotReuse.TabIndex = 516
        Me.tbTotReuse.Text = "1.0"
        '
        'tbTotWaste
        '
        Me.tbTotWaste.BackColor = System.Drawing.Color.MistyRose
        Me.tbTotWaste.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTotWaste.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTotWaste.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbTotWaste.Location = New System.Drawing.Point(138, 64)
        Me.tbTotWaste.Name = "tbTotWaste"
        Me.tbTotWaste.ReadOnly = True
        Me.tbTotWaste.Size = New System.Drawing.Size(126, 21)
        Me.tbTotWaste.TabIndex = 516
        Me.tbTotWaste.Text = "1.0"
        '
        'tbTotOff
        '
        Me.tbTotOff.BackColor = System.Drawing.Color.MistyRose
        Me.tbTotOff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTotOff.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTotOff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbTotOff.Location = New System.Drawing.Point(6, 64)
        Me.tbTotOff.Name = "tbTotOff"
        Me.tbTotOff.ReadOnly = True
        Me.tbTotOff.Size = New System.Drawing.Size(126, 21)
        Me.tbTotOff.TabIndex = 516
        Me.tbTotOff.Text = "1.0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(400, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 13)
        Me.Label13.TabIndex = 513
        Me.Label13.Text = "Net Waste"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.White
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(544, 48)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(125, 37)
        Me.Button3.TabIndex = 515
        Me.Button3.Text = "Save Batch"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(401, 1)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(78, 13)
        Me.Label12.TabIndex = 513
        Me.Label12.Text = "Gross Waste"
        '
        'dtTo
        '
        Me.dtTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTo.Location = New System.Drawing.Point(138, 18)
        Me.dtTo.Name = "dtTo"
        Me.dtTo.Size = New System.Drawing.Size(128, 21)
        Me.dtTo.TabIndex = 512
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(268, 48)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(91, 13)
        Me.Label11.TabIndex = 513
        Me.Label11.Text = "Total Reusable"
        '
        'dtFrom
        '
        Me.dtFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtFrom.Location = New System.Drawing.Point(6, 18)
        Me.dtFrom.Name = "dtFrom"
        Me.dtFrom.Size = New System.Drawing.Size(126, 21)
        Me.dtFrom.TabIndex = 511
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(136, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 13)
        Me.Label10.TabIndex = 513
        Me.Label10.Text = "Total Waste"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(135, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 514
        Me.Label6.Text = "Date To"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(4, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(79, 13)
        Me.Label9.TabIndex = 513
        Me.Label9.Text = "Total Offcuts"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(3, 2)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 13)
        Me.Label7.TabIndex = 513
        Me.Label7.Text = "Date From"
        '
        'lvDataOff
        '
        Me.lvDataOff.BackColor = System.Drawing.Color.MistyRose
        Me.lvDataOff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvDataOff.CheckBoxes = True
        Me.lvDataOff.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader33, Me.ColumnHeader34, Me.ColumnHeader35, Me.ColumnHeader36, Me.ColumnHeader37})
        Me.lvDataOff.ContextMenuStrip = Me.cmsLV
        Me.lvDataOff.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvDataOff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvDataOff.FullRowSelect = True
        Me.lvDataOff.GridLines = True
        Me.lvDataOff.HideSelection = False
        Me.lvDataOff.Location = New System.Drawing.Point(57, 152)
        Me.lvDataOff.MultiSelect = False
        Me.lvDataOff.Name = "lvDataOff"
        Me.lvDataOff.Size = New System.Drawing.Size(129, 132)
        Me.lvDataOff.TabIndex = 458
        Me.lvDataOff.TabStop = False
        Me.lvDataOff.UseCompatibleStateImageBehavior = False
        Me.lvDataOff.View = System.Windows.Forms.View.Details
        Me.lvDataOff.Visible = False
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Length"
        Me.ColumnHeader20.Width = 57
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Colour"
        Me.ColumnHeader21.Width = 90
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "Order"
        Me.ColumnHeader22.Width = 80
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = ""
        Me.ColumnHeader23.Width = 0
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "Our Code"
        Me.ColumnHeader24.Width = 80
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Width = 0
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.Width = 0
        '
        'ColumnHeader35
        '
        Me.ColumnHeader35.Width = 0
        '
        'ColumnHeader36
        '
        Me.ColumnHeader36.Width = 0
        '
        'ColumnHeader37
        '
        Me.ColumnHeader37.Width = 0
        '
        'lvData
        '
        Me.lvData.BackColor = System.Drawing.Color.MistyRose
        Me.lvData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvData.CheckBoxes = True
        Me.lvData.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader11, Me.ColumnHeader4, Me.ColumnHeader1, Me.ColumnHeader3, Me.ColumnHeader9, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader32, Me.ColumnHeader19})
        Me.lvData.ContextMenuStrip = Me.cmsLV
        Me.lvData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvData.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvData.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvData.FullRowSelect = True
        Me.lvData.GridLines = True
        Me.lvData.HideSelection = False
        Me.lvData.Location = New System.Drawing.Point(0, 0)
        Me.lvData.MultiSelect = False
        Me.lvData.Name = "lvData"
        Me.lvData.Size = New System.Drawing.Size(226, 435)
        Me.lvData.TabIndex = 455
        Me.lvData.TabStop = False
        Me.lvData.UseCompatibleStateImageBehavior = False
        Me.lvData.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Length"
        Me.ColumnHeader2.Width = 57
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Colour"
        Me.ColumnHeader11.Width = 90
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Order"
        Me.ColumnHeader4.Width = 80
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Our Code"
        Me.ColumnHeader3.Width = 80
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Width = 0
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Width = 0
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Width = 0
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Width = 0
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Width = 0
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 435)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(226, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Worktop Length"
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 469)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(226, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Waste"
        '
        'Label8
        '
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(0, 503)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(226, 13)
        Me.Label8.TabIndex = 456
        Me.Label8.Text = "Min. Offcut to keep"
        '
        'tbKeep
        '
        Me.tbKeep.BackColor = System.Drawing.Color.Honeydew
        Me.tbKeep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbKeep.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tbKeep.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbKeep.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbKeep.Location = New System.Drawing.Point(0, 516)
        Me.tbKeep.Name = "tbKeep"
        Me.tbKeep.Size = New System.Drawing.Size(226, 21)
        Me.tbKeep.TabIndex = 457
        Me.tbKeep.Text = "1.0"
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label5)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(908, 20)
        Me.pTop.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(906, 18)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Worktops"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(908, 8)
        Me.Splitter4.TabIndex = 30
        Me.Splitter4.TabStop = False
        '
        'cmWorktop
        '
        Me.cmWorktop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintLabelsToolStripMenuItem, Me.MarkAsDoneToolStripMenuItem, Me.MarkAsDoneToolStripMenuItem1})
        Me.cmWorktop.Name = "cmWorktop"
        Me.cmWorktop.Size = New System.Drawing.Size(168, 70)
        '
        'PrintLabelsToolStripMenuItem
        '
        Me.PrintLabelsToolStripMenuItem.Name = "PrintLabelsToolStripMenuItem"
        Me.PrintLabelsToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.PrintLabelsToolStripMenuItem.Text = "Print Labels"
        '
        'MarkAsDoneToolStripMenuItem
        '
        Me.MarkAsDoneToolStripMenuItem.Name = "MarkAsDoneToolStripMenuItem"
        Me.MarkAsDoneToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.MarkAsDoneToolStripMenuItem.Text = "Print Offcut Label"
        '
        'MarkAsDoneToolStripMenuItem1
        '
        Me.MarkAsDoneToolStripMenuItem1.Name = "MarkAsDoneToolStripMenuItem1"
        Me.MarkAsDoneToolStripMenuItem1.Size = New System.Drawing.Size(167, 22)
        Me.MarkAsDoneToolStripMenuItem1.Text = "Mark as done"
        '
        'frmWorktops
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(908, 591)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmWorktops"
        Me.Text = "Form1"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        Me.SplitContainer2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tpPlan.ResumeLayout(False)
        Me.flpanel1.ResumeLayout(False)
        Me.flpanel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tpList.ResumeLayout(False)
        Me.cmsLV.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        Me.SplitContainer4.Panel2.PerformLayout()
        Me.SplitContainer4.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.pBatchStat.ResumeLayout(False)
        CType(Me.dgvBatch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.pTop.ResumeLayout(False)
        Me.cmWorktop.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
