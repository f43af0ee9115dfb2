Partial Class frmGoodsIn
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGoodsIn))
        Me.pMain = New System.Windows.Forms.Panel
        Me.tcGoodsIn = New System.Windows.Forms.TabControl
        Me.tpDispatchNotes = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.pPOItems = New System.Windows.Forms.Panel
        Me.lFont = New System.Windows.Forms.Label
        Me.lFont2 = New System.Windows.Forms.Label
        Me.Barcode1 = New IDAutomation.Windows.Forms.LinearBarCode.Barcode
        Me.lviewItems = New System.Windows.Forms.ListView
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.lblPOItemHeading = New System.Windows.Forms.Label
        Me.pPOMain = New System.Windows.Forms.Panel
        Me.btRelPo = New System.Windows.Forms.Button
        Me.tbRELPOSYSID = New System.Windows.Forms.TextBox
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.btDate = New System.Windows.Forms.Button
        Me.btnUpdateNote = New System.Windows.Forms.Button
        Me.ilistSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.btnDelItem = New System.Windows.Forms.Button
        Me.btClear = New System.Windows.Forms.Button
        Me.btAddPo = New System.Windows.Forms.Button
        Me.btRecBy = New System.Windows.Forms.Button
        Me.btSupFind = New System.Windows.Forms.Button
        Me.btnNewPO = New System.Windows.Forms.Button
        Me.tbRelPo = New System.Windows.Forms.TextBox
        Me.tbTime = New System.Windows.Forms.TextBox
        Me.tbRecBy = New System.Windows.Forms.TextBox
        Me.tbDISPNOTESYSID = New System.Windows.Forms.TextBox
        Me.tbRecbySYSID = New System.Windows.Forms.TextBox
        Me.tbSUPSYSID = New System.Windows.Forms.TextBox
        Me.tbSup = New System.Windows.Forms.TextBox
        Me.tbDispatch = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblPOMainHeading = New System.Windows.Forms.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pPOList = New System.Windows.Forms.Panel
        Me.lviewPOList = New System.Windows.Forms.ListView
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.lblListHead = New System.Windows.Forms.Label
        Me.pPOSearch = New System.Windows.Forms.Panel
        Me.txtFindPO = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.Label23 = New System.Windows.Forms.Label
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.tpSelectedNote = New System.Windows.Forms.TabPage
        Me.tcNotes = New System.Windows.Forms.TabControl
        Me.Label5 = New System.Windows.Forms.Label
        Me.tpUpdate = New System.Windows.Forms.TabPage
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.chOutstanding = New DevExpress.XtraEditors.CheckEdit
        Me.tbSupCode = New System.Windows.Forms.TextBox
        Me.cbREASONSSYSID = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cbReason = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.btPrint = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.btUpdate = New System.Windows.Forms.Button
        Me.tbGRNID = New System.Windows.Forms.TextBox
        Me.tbQTYREC = New System.Windows.Forms.TextBox
        Me.tbSupName = New System.Windows.Forms.TextBox
        Me.tbDOne = New System.Windows.Forms.TextBox
        Me.tbDispNoteNo = New System.Windows.Forms.TextBox
        Me.tbReq = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.tbPrev = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.tbQTY = New System.Windows.Forms.TextBox
        Me.tbDesc = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.tbLINEID = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.lbReason = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lvUpdate = New System.Windows.Forms.ListView
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader
        Me.pMain.SuspendLayout()
        Me.tcGoodsIn.SuspendLayout()
        Me.tpDispatchNotes.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pPOItems.SuspendLayout()
        Me.pPOMain.SuspendLayout()
        Me.pPOList.SuspendLayout()
        Me.pPOSearch.SuspendLayout()
        Me.tpSelectedNote.SuspendLayout()
        Me.tpUpdate.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.chOutstanding.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.tcGoodsIn)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 26)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(1029, 715)
        Me.pMain.TabIndex = 30
        '
        'tcGoodsIn
        '
        Me.tcGoodsIn.Controls.Add(Me.tpDispatchNotes)
        Me.tcGoodsIn.Controls.Add(Me.tpSelectedNote)
        Me.tcGoodsIn.Controls.Add(Me.tpUpdate)
        Me.tcGoodsIn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcGoodsIn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcGoodsIn.Location = New System.Drawing.Point(0, 0)
        Me.tcGoodsIn.Name = "tcGoodsIn"
        Me.tcGoodsIn.SelectedIndex = 0
        Me.tcGoodsIn.Size = New System.Drawing.Size(1027, 713)
        Me.tcGoodsIn.TabIndex = 1
        '
        'tpDispatchNotes
        '
        Me.tpDispatchNotes.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.tpDispatchNotes.Controls.Add(Me.Panel1)
        Me.tpDispatchNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpDispatchNotes.ImageIndex = 0
        Me.tpDispatchNotes.Location = New System.Drawing.Point(4, 22)
        Me.tpDispatchNotes.Name = "tpDispatchNotes"
        Me.tpDispatchNotes.Size = New System.Drawing.Size(1019, 687)
        Me.tpDispatchNotes.TabIndex = 0
        Me.tpDispatchNotes.Text = "Delivery Notes"
        Me.tpDispatchNotes.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.pPOItems)
        Me.Panel1.Controls.Add(Me.pPOMain)
        Me.Panel1.Controls.Add(Me.Splitter1)
        Me.Panel1.Controls.Add(Me.pPOList)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1019, 687)
        Me.Panel1.TabIndex = 33
        '
        'pPOItems
        '
        Me.pPOItems.Controls.Add(Me.lFont)
        Me.pPOItems.Controls.Add(Me.lFont2)
        Me.pPOItems.Controls.Add(Me.Barcode1)
        Me.pPOItems.Controls.Add(Me.lviewItems)
        Me.pPOItems.Controls.Add(Me.lblPOItemHeading)
        Me.pPOItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pPOItems.Location = New System.Drawing.Point(308, 204)
        Me.pPOItems.Name = "pPOItems"
        Me.pPOItems.Size = New System.Drawing.Size(709, 481)
        Me.pPOItems.TabIndex = 6
        '
        'lFont
        '
        Me.lFont.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lFont.Location = New System.Drawing.Point(237, 158)
        Me.lFont.Name = "lFont"
        Me.lFont.Size = New System.Drawing.Size(100, 23)
        Me.lFont.TabIndex = 106
        Me.lFont.Visible = False
        '
        'lFont2
        '
        Me.lFont2.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lFont2.Location = New System.Drawing.Point(357, 158)
        Me.lFont2.Name = "lFont2"
        Me.lFont2.Size = New System.Drawing.Size(100, 23)
        Me.lFont2.TabIndex = 105
        Me.lFont2.Visible = False
        '
        'Barcode1
        '
        Me.Barcode1.ApplyTilde = True
        Me.Barcode1.BackColor = System.Drawing.Color.White
        Me.Barcode1.BarHeightCM = "1.000"
        Me.Barcode1.CaptionAbove = ""
        Me.Barcode1.CaptionBelow = ""
        Me.Barcode1.CaptionBottomAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode1.CaptionBottomColor = System.Drawing.Color.Black
        Me.Barcode1.CaptionBottomSpace = "0.10"
        Me.Barcode1.CaptionFontAbove = CType(New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel), System.Drawing.Font)
        Me.Barcode1.CaptionFontBelow = CType(New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel), System.Drawing.Font)
        Me.Barcode1.CaptionTopAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode1.CaptionTopColor = System.Drawing.Color.Black
        Me.Barcode1.CaptionTopSpace = "0.10"
        Me.Barcode1.CheckCharacter = True
        Me.Barcode1.CheckCharacterInText = False
        Me.Barcode1.CODABARStartChar = "A"
        Me.Barcode1.CODABARStopChar = "B"
        Me.Barcode1.Code128Set = CType(0, IDAutomation.Windows.Forms.LinearBarCode.Barcode.Code128CharacterSets)
        Me.Barcode1.DataToEncode = "1234567890"
        Me.Barcode1.DoPaint = True
        Me.Barcode1.FitControlToBarcode = True
        Me.Barcode1.ForeColor = System.Drawing.Color.Black
        Me.Barcode1.LeftMarginCM = "0.200"
        Me.Barcode1.Location = New System.Drawing.Point(302, 205)
        Me.Barcode1.Name = "Barcode1"
        Me.Barcode1.NarrowToWideRatio = "2.0"
        Me.Barcode1.PostnetHeightShort = "0.1270"
        Me.Barcode1.PostnetHeightTall = "0.3226"
        Me.Barcode1.PostnetSpacing = "0.066"
        Me.Barcode1.Resolution = CType(2, IDAutomation.Windows.Forms.LinearBarCode.Barcode.Resolutions)
        Me.Barcode1.ResolutionCustomDPI = "200.00"
        Me.Barcode1.ResolutionPrinterToUse = ""
        Me.Barcode1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Barcode1.RotationAngle = CType(0, IDAutomation.Windows.Forms.LinearBarCode.Barcode.RotationAngles)
        Me.Barcode1.ShowText = True
        Me.Barcode1.ShowTextLocation = CType(0, IDAutomation.Windows.Forms.LinearBarCode.Barcode.HRTextPositions)
        Me.Barcode1.Size = New System.Drawing.Size(105, 55)
        Me.Barcode1.SuppSeparationCM = "0.350"
        Me.Barcode1.SymbologyID = CType(2, IDAutomation.Windows.Forms.LinearBarCode.Barcode.Symbologies)
        Me.Barcode1.TabIndex = 104
        Me.Barcode1.TextFontColor = System.Drawing.Color.Black
        Me.Barcode1.TextMarginCM = "0.000"
        Me.Barcode1.TopMarginCM = "0.000"
        Me.Barcode1.UPCESystem = "1"
        Me.Barcode1.Visible = False
        Me.Barcode1.XDimensionCM = "0.0260"
        Me.Barcode1.XDimensionMILS = "10.2362"
        '
        'lviewItems
        '
        Me.lviewItems.BackColor = System.Drawing.Color.MistyRose
        Me.lviewItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewItems.CheckBoxes = True
        Me.lviewItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11})
        Me.lviewItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewItems.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewItems.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewItems.FullRowSelect = True
        Me.lviewItems.GridLines = True
        Me.lviewItems.HideSelection = False
        Me.lviewItems.Location = New System.Drawing.Point(0, 16)
        Me.lviewItems.MultiSelect = False
        Me.lviewItems.Name = "lviewItems"
        Me.lviewItems.Size = New System.Drawing.Size(709, 465)
        Me.lviewItems.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lviewItems.TabIndex = 103
        Me.lviewItems.TabStop = False
        Me.lviewItems.UseCompatibleStateImageBehavior = False
        Me.lviewItems.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Purchase Order No"
        Me.ColumnHeader6.Width = 113
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Supplier Name"
        Me.ColumnHeader7.Width = 182
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Ordered By"
        Me.ColumnHeader8.Width = 133
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Customer Name"
        Me.ColumnHeader9.Width = 155
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Ordered On"
        Me.ColumnHeader10.Width = 85
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Width = 0
        '
        'lblPOItemHeading
        '
        Me.lblPOItemHeading.BackColor = System.Drawing.Color.White
        Me.lblPOItemHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPOItemHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPOItemHeading.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPOItemHeading.ForeColor = System.Drawing.Color.Black
        Me.lblPOItemHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblPOItemHeading.Name = "lblPOItemHeading"
        Me.lblPOItemHeading.Size = New System.Drawing.Size(709, 16)
        Me.lblPOItemHeading.TabIndex = 102
        Me.lblPOItemHeading.Text = "Related Purchase Orders"
        Me.lblPOItemHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pPOMain
        '
        Me.pPOMain.Controls.Add(Me.btRelPo)
        Me.pPOMain.Controls.Add(Me.tbRELPOSYSID)
        Me.pPOMain.Controls.Add(Me.dtpDate)
        Me.pPOMain.Controls.Add(Me.btDate)
        Me.pPOMain.Controls.Add(Me.btnUpdateNote)
        Me.pPOMain.Controls.Add(Me.btnDelItem)
        Me.pPOMain.Controls.Add(Me.btClear)
        Me.pPOMain.Controls.Add(Me.btAddPo)
        Me.pPOMain.Controls.Add(Me.btRecBy)
        Me.pPOMain.Controls.Add(Me.btSupFind)
        Me.pPOMain.Controls.Add(Me.btnNewPO)
        Me.pPOMain.Controls.Add(Me.tbRelPo)
        Me.pPOMain.Controls.Add(Me.tbTime)
        Me.pPOMain.Controls.Add(Me.tbRecBy)
        Me.pPOMain.Controls.Add(Me.tbDISPNOTESYSID)
        Me.pPOMain.Controls.Add(Me.tbRecbySYSID)
        Me.pPOMain.Controls.Add(Me.tbSUPSYSID)
        Me.pPOMain.Controls.Add(Me.tbSup)
        Me.pPOMain.Controls.Add(Me.tbDispatch)
        Me.pPOMain.Controls.Add(Me.Label3)
        Me.pPOMain.Controls.Add(Me.Label34)
        Me.pPOMain.Controls.Add(Me.Label10)
        Me.pPOMain.Controls.Add(Me.Label12)
        Me.pPOMain.Controls.Add(Me.Label8)
        Me.pPOMain.Controls.Add(Me.Label6)
        Me.pPOMain.Controls.Add(Me.Label14)
        Me.pPOMain.Controls.Add(Me.lblPOMainHeading)
        Me.pPOMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.pPOMain.Location = New System.Drawing.Point(308, 0)
        Me.pPOMain.Name = "pPOMain"
        Me.pPOMain.Size = New System.Drawing.Size(709, 204)
        Me.pPOMain.TabIndex = 5
        '
        'btRelPo
        '
        Me.btRelPo.BackColor = System.Drawing.Color.White
        Me.btRelPo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRelPo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRelPo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRelPo.ImageIndex = 0
        Me.btRelPo.Location = New System.Drawing.Point(347, 171)
        Me.btRelPo.Name = "btRelPo"
        Me.btRelPo.Size = New System.Drawing.Size(24, 21)
        Me.btRelPo.TabIndex = 339
        Me.btRelPo.TabStop = False
        Me.btRelPo.Text = ".."
        Me.btRelPo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRelPo.UseVisualStyleBackColor = False
        '
        'tbRELPOSYSID
        '
        Me.tbRELPOSYSID.BackColor = System.Drawing.Color.Honeydew
        Me.tbRELPOSYSID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbRELPOSYSID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbRELPOSYSID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbRELPOSYSID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbRELPOSYSID.Location = New System.Drawing.Point(527, 171)
        Me.tbRELPOSYSID.MaxLength = 12
        Me.tbRELPOSYSID.Name = "tbRELPOSYSID"
        Me.tbRELPOSYSID.Size = New System.Drawing.Size(116, 21)
        Me.tbRELPOSYSID.TabIndex = 338
        Me.tbRELPOSYSID.Visible = False
        '
        'dtpDate
        '
        Me.dtpDate.Location = New System.Drawing.Point(161, 104)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(178, 21)
        Me.dtpDate.TabIndex = 337
        '
        'btDate
        '
        Me.btDate.BackColor = System.Drawing.Color.White
        Me.btDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btDate.ImageIndex = 0
        Me.btDate.Location = New System.Drawing.Point(347, 104)
        Me.btDate.Name = "btDate"
        Me.btDate.Size = New System.Drawing.Size(24, 48)
        Me.btDate.TabIndex = 336
        Me.btDate.TabStop = False
        Me.btDate.Text = ".."
        Me.btDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btDate.UseVisualStyleBackColor = False
        '
        'btnUpdateNote
        '
        Me.btnUpdateNote.BackColor = System.Drawing.Color.White
        Me.btnUpdateNote.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdateNote.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateNote.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdateNote.ImageIndex = 0
        Me.btnUpdateNote.ImageList = Me.ilistSmall
        Me.btnUpdateNote.Location = New System.Drawing.Point(377, 61)
        Me.btnUpdateNote.Name = "btnUpdateNote"
        Me.btnUpdateNote.Size = New System.Drawing.Size(144, 28)
        Me.btnUpdateNote.TabIndex = 335
        Me.btnUpdateNote.TabStop = False
        Me.btnUpdateNote.Text = "Update Note"
        Me.btnUpdateNote.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdateNote.UseVisualStyleBackColor = False
        '
        'ilistSmall
        '
        Me.ilistSmall.ImageStream = CType(resources.GetObject("ilistSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilistSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilistSmall.Images.SetKeyName(0, "")
        Me.ilistSmall.Images.SetKeyName(1, "")
        Me.ilistSmall.Images.SetKeyName(2, "128-62.ico")
        '
        'btnDelItem
        '
        Me.btnDelItem.BackColor = System.Drawing.Color.White
        Me.btnDelItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelItem.ImageIndex = 1
        Me.btnDelItem.ImageList = Me.ilistSmall
        Me.btnDelItem.Location = New System.Drawing.Point(377, 95)
        Me.btnDelItem.Name = "btnDelItem"
        Me.btnDelItem.Size = New System.Drawing.Size(144, 43)
        Me.btnDelItem.TabIndex = 334
        Me.btnDelItem.TabStop = False
        Me.btnDelItem.Text = "    Unrelate Checked P.O."
        Me.btnDelItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelItem.UseVisualStyleBackColor = False
        '
        'btClear
        '
        Me.btClear.BackColor = System.Drawing.Color.White
        Me.btClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btClear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btClear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btClear.Location = New System.Drawing.Point(377, 144)
        Me.btClear.Name = "btClear"
        Me.btClear.Size = New System.Drawing.Size(144, 21)
        Me.btClear.TabIndex = 331
        Me.btClear.TabStop = False
        Me.btClear.Text = "Clear Fields"
        Me.btClear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btClear.UseVisualStyleBackColor = False
        '
        'btAddPo
        '
        Me.btAddPo.BackColor = System.Drawing.Color.White
        Me.btAddPo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddPo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddPo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAddPo.ImageList = Me.ilistSmall
        Me.btAddPo.Location = New System.Drawing.Point(377, 171)
        Me.btAddPo.Name = "btAddPo"
        Me.btAddPo.Size = New System.Drawing.Size(144, 21)
        Me.btAddPo.TabIndex = 331
        Me.btAddPo.TabStop = False
        Me.btAddPo.Text = "Add Related P.O."
        Me.btAddPo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAddPo.UseVisualStyleBackColor = False
        '
        'btRecBy
        '
        Me.btRecBy.BackColor = System.Drawing.Color.White
        Me.btRecBy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRecBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRecBy.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRecBy.ImageIndex = 0
        Me.btRecBy.Location = New System.Drawing.Point(347, 77)
        Me.btRecBy.Name = "btRecBy"
        Me.btRecBy.Size = New System.Drawing.Size(24, 21)
        Me.btRecBy.TabIndex = 331
        Me.btRecBy.TabStop = False
        Me.btRecBy.Text = ".."
        Me.btRecBy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRecBy.UseVisualStyleBackColor = False
        '
        'btSupFind
        '
        Me.btSupFind.BackColor = System.Drawing.Color.White
        Me.btSupFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSupFind.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSupFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btSupFind.ImageIndex = 0
        Me.btSupFind.Location = New System.Drawing.Point(347, 23)
        Me.btSupFind.Name = "btSupFind"
        Me.btSupFind.Size = New System.Drawing.Size(24, 21)
        Me.btSupFind.TabIndex = 331
        Me.btSupFind.TabStop = False
        Me.btSupFind.Text = ".."
        Me.btSupFind.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btSupFind.UseVisualStyleBackColor = False
        '
        'btnNewPO
        '
        Me.btnNewPO.BackColor = System.Drawing.Color.White
        Me.btnNewPO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewPO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewPO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNewPO.ImageIndex = 2
        Me.btnNewPO.ImageList = Me.ilistSmall
        Me.btnNewPO.Location = New System.Drawing.Point(377, 23)
        Me.btnNewPO.Name = "btnNewPO"
        Me.btnNewPO.Size = New System.Drawing.Size(144, 32)
        Me.btnNewPO.TabIndex = 331
        Me.btnNewPO.TabStop = False
        Me.btnNewPO.Text = "Save as new Note"
        Me.btnNewPO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNewPO.UseVisualStyleBackColor = False
        '
        'tbRelPo
        '
        Me.tbRelPo.BackColor = System.Drawing.Color.LightGray
        Me.tbRelPo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbRelPo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbRelPo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbRelPo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbRelPo.Location = New System.Drawing.Point(161, 171)
        Me.tbRelPo.MaxLength = 12
        Me.tbRelPo.Name = "tbRelPo"
        Me.tbRelPo.Size = New System.Drawing.Size(180, 21)
        Me.tbRelPo.TabIndex = 329
        '
        'tbTime
        '
        Me.tbTime.BackColor = System.Drawing.Color.Honeydew
        Me.tbTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTime.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbTime.Location = New System.Drawing.Point(161, 131)
        Me.tbTime.MaxLength = 12
        Me.tbTime.Name = "tbTime"
        Me.tbTime.Size = New System.Drawing.Size(180, 21)
        Me.tbTime.TabIndex = 329
        '
        'tbRecBy
        '
        Me.tbRecBy.BackColor = System.Drawing.Color.LightGray
        Me.tbRecBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbRecBy.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbRecBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbRecBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbRecBy.Location = New System.Drawing.Point(161, 77)
        Me.tbRecBy.MaxLength = 12
        Me.tbRecBy.Name = "tbRecBy"
        Me.tbRecBy.Size = New System.Drawing.Size(180, 21)
        Me.tbRecBy.TabIndex = 329
        '
        'tbDISPNOTESYSID
        '
        Me.tbDISPNOTESYSID.BackColor = System.Drawing.Color.MistyRose
        Me.tbDISPNOTESYSID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDISPNOTESYSID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbDISPNOTESYSID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbDISPNOTESYSID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbDISPNOTESYSID.Location = New System.Drawing.Point(527, 56)
        Me.tbDISPNOTESYSID.MaxLength = 12
        Me.tbDISPNOTESYSID.Name = "tbDISPNOTESYSID"
        Me.tbDISPNOTESYSID.ReadOnly = True
        Me.tbDISPNOTESYSID.Size = New System.Drawing.Size(116, 21)
        Me.tbDISPNOTESYSID.TabIndex = 329
        Me.tbDISPNOTESYSID.Visible = False
        '
        'tbRecbySYSID
        '
        Me.tbRecbySYSID.BackColor = System.Drawing.Color.Honeydew
        Me.tbRecbySYSID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbRecbySYSID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbRecbySYSID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbRecbySYSID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbRecbySYSID.Location = New System.Drawing.Point(527, 84)
        Me.tbRecbySYSID.MaxLength = 12
        Me.tbRecbySYSID.Name = "tbRecbySYSID"
        Me.tbRecbySYSID.Size = New System.Drawing.Size(116, 21)
        Me.tbRecbySYSID.TabIndex = 329
        Me.tbRecbySYSID.Visible = False
        '
        'tbSUPSYSID
        '
        Me.tbSUPSYSID.BackColor = System.Drawing.Color.Honeydew
        Me.tbSUPSYSID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSUPSYSID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbSUPSYSID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSUPSYSID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbSUPSYSID.Location = New System.Drawing.Point(600, 32)
        Me.tbSUPSYSID.MaxLength = 12
        Me.tbSUPSYSID.Name = "tbSUPSYSID"
        Me.tbSUPSYSID.Size = New System.Drawing.Size(116, 21)
        Me.tbSUPSYSID.TabIndex = 329
        Me.tbSUPSYSID.Visible = False
        '
        'tbSup
        '
        Me.tbSup.BackColor = System.Drawing.Color.LightGray
        Me.tbSup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSup.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbSup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbSup.Location = New System.Drawing.Point(161, 23)
        Me.tbSup.MaxLength = 12
        Me.tbSup.Name = "tbSup"
        Me.tbSup.Size = New System.Drawing.Size(180, 21)
        Me.tbSup.TabIndex = 329
        '
        'tbDispatch
        '
        Me.tbDispatch.BackColor = System.Drawing.Color.Honeydew
        Me.tbDispatch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDispatch.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbDispatch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbDispatch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbDispatch.Location = New System.Drawing.Point(161, 50)
        Me.tbDispatch.MaxLength = 50
        Me.tbDispatch.Name = "tbDispatch"
        Me.tbDispatch.Size = New System.Drawing.Size(180, 21)
        Me.tbDispatch.TabIndex = 329
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(12, 171)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(143, 21)
        Me.Label3.TabIndex = 127
        Me.Label3.Text = "Related Purchase Order"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(12, 131)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(40, 16)
        Me.Label34.TabIndex = 127
        Me.Label34.Text = "Time"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(12, 104)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 16)
        Me.Label10.TabIndex = 120
        Me.Label10.Text = "Date"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(527, 34)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(143, 16)
        Me.Label12.TabIndex = 118
        Me.Label12.Text = "Goods IN ID"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label12.Visible = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(12, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(143, 16)
        Me.Label8.TabIndex = 118
        Me.Label8.Text = "Delivery Note Number"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(12, 73)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 24)
        Me.Label6.TabIndex = 108
        Me.Label6.Text = "Received By"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(12, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(143, 19)
        Me.Label14.TabIndex = 106
        Me.Label14.Text = "Supplier Name"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPOMainHeading
        '
        Me.lblPOMainHeading.BackColor = System.Drawing.Color.White
        Me.lblPOMainHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPOMainHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPOMainHeading.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPOMainHeading.ForeColor = System.Drawing.Color.Black
        Me.lblPOMainHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblPOMainHeading.Name = "lblPOMainHeading"
        Me.lblPOMainHeading.Size = New System.Drawing.Size(709, 16)
        Me.lblPOMainHeading.TabIndex = 103
        Me.lblPOMainHeading.Text = "Delivery Note Main Details"
        Me.lblPOMainHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter1.Enabled = False
        Me.Splitter1.Location = New System.Drawing.Point(304, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(4, 685)
        Me.Splitter1.TabIndex = 7
        Me.Splitter1.TabStop = False
        '
        'pPOList
        '
        Me.pPOList.Controls.Add(Me.lviewPOList)
        Me.pPOList.Controls.Add(Me.lblListHead)
        Me.pPOList.Controls.Add(Me.pPOSearch)
        Me.pPOList.Dock = System.Windows.Forms.DockStyle.Left
        Me.pPOList.Location = New System.Drawing.Point(0, 0)
        Me.pPOList.Name = "pPOList"
        Me.pPOList.Size = New System.Drawing.Size(304, 685)
        Me.pPOList.TabIndex = 4
        '
        'lviewPOList
        '
        Me.lviewPOList.BackColor = System.Drawing.Color.MistyRose
        Me.lviewPOList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewPOList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lviewPOList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewPOList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewPOList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewPOList.FullRowSelect = True
        Me.lviewPOList.GridLines = True
        Me.lviewPOList.HideSelection = False
        Me.lviewPOList.Location = New System.Drawing.Point(0, 120)
        Me.lviewPOList.MultiSelect = False
        Me.lviewPOList.Name = "lviewPOList"
        Me.lviewPOList.Size = New System.Drawing.Size(304, 565)
        Me.lviewPOList.SmallImageList = Me.ilistSmall
        Me.lviewPOList.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lviewPOList.TabIndex = 102
        Me.lviewPOList.TabStop = False
        Me.lviewPOList.UseCompatibleStateImageBehavior = False
        Me.lviewPOList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Width = 0
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Note No"
        Me.ColumnHeader1.Width = 70
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Supplier Name"
        Me.ColumnHeader2.Width = 110
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Received By"
        Me.ColumnHeader3.Width = 100
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Received Date"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader4.Width = 90
        '
        'lblListHead
        '
        Me.lblListHead.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lblListHead.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblListHead.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListHead.ForeColor = System.Drawing.Color.Navy
        Me.lblListHead.Location = New System.Drawing.Point(0, 104)
        Me.lblListHead.Name = "lblListHead"
        Me.lblListHead.Size = New System.Drawing.Size(304, 16)
        Me.lblListHead.TabIndex = 142
        Me.lblListHead.Text = "0 Note's"
        Me.lblListHead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pPOSearch
        '
        Me.pPOSearch.Controls.Add(Me.txtFindPO)
        Me.pPOSearch.Controls.Add(Me.Label24)
        Me.pPOSearch.Controls.Add(Me.dtpTo)
        Me.pPOSearch.Controls.Add(Me.Label23)
        Me.pPOSearch.Controls.Add(Me.dtpFrom)
        Me.pPOSearch.Controls.Add(Me.Label22)
        Me.pPOSearch.Controls.Add(Me.Label2)
        Me.pPOSearch.Controls.Add(Me.btnRefresh)
        Me.pPOSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.pPOSearch.Location = New System.Drawing.Point(0, 0)
        Me.pPOSearch.Name = "pPOSearch"
        Me.pPOSearch.Size = New System.Drawing.Size(304, 104)
        Me.pPOSearch.TabIndex = 0
        '
        'txtFindPO
        '
        Me.txtFindPO.BackColor = System.Drawing.Color.Honeydew
        Me.txtFindPO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindPO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFindPO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindPO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindPO.Location = New System.Drawing.Point(194, 56)
        Me.txtFindPO.MaxLength = 12
        Me.txtFindPO.Name = "txtFindPO"
        Me.txtFindPO.Size = New System.Drawing.Size(104, 21)
        Me.txtFindPO.TabIndex = 328
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(3, 58)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(218, 19)
        Me.Label24.TabIndex = 329
        Me.Label24.Text = "Find Delivery Note No. / P.O. No"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpTo
        '
        Me.dtpTo.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.CustomFormat = ""
        Me.dtpTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTo.Location = New System.Drawing.Point(152, 32)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(104, 21)
        Me.dtpTo.TabIndex = 326
        Me.dtpTo.TabStop = False
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(152, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(104, 16)
        Me.Label23.TabIndex = 327
        Me.Label23.Text = "Arrived Date To"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpFrom
        '
        Me.dtpFrom.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.CustomFormat = ""
        Me.dtpFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFrom.Location = New System.Drawing.Point(40, 32)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(104, 21)
        Me.dtpFrom.TabIndex = 324
        Me.dtpFrom.TabStop = False
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(32, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 16)
        Me.Label22.TabIndex = 325
        Me.Label22.Text = "Arrived Date From"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(304, 16)
        Me.Label2.TabIndex = 101
        Me.Label2.Text = "Delivery Note List"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.White
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.ImageList = Me.ilistSmall
        Me.btnRefresh.Location = New System.Drawing.Point(0, 80)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(304, 24)
        Me.btnRefresh.TabIndex = 141
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh List"
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'tpSelectedNote
        '
        Me.tpSelectedNote.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.tpSelectedNote.Controls.Add(Me.tcNotes)
        Me.tpSelectedNote.Controls.Add(Me.Label5)
        Me.tpSelectedNote.Location = New System.Drawing.Point(4, 22)
        Me.tpSelectedNote.Name = "tpSelectedNote"
        Me.tpSelectedNote.Size = New System.Drawing.Size(1019, 687)
        Me.tpSelectedNote.TabIndex = 1
        Me.tpSelectedNote.Text = "Selected Notes"
        '
        'tcNotes
        '
        Me.tcNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcNotes.Location = New System.Drawing.Point(0, 18)
        Me.tcNotes.Name = "tcNotes"
        Me.tcNotes.SelectedIndex = 0
        Me.tcNotes.Size = New System.Drawing.Size(1019, 669)
        Me.tcNotes.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Firebrick
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(1019, 18)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "View GRNs"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tpUpdate
        '
        Me.tpUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.tpUpdate.Controls.Add(Me.SplitContainerControl1)
        Me.tpUpdate.Location = New System.Drawing.Point(4, 22)
        Me.tpUpdate.Name = "tpUpdate"
        Me.tpUpdate.Size = New System.Drawing.Size(1019, 687)
        Me.tpUpdate.TabIndex = 2
        Me.tpUpdate.Text = "Update Notes"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.chOutstanding)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.tbSupCode)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cbREASONSSYSID)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Label9)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cbReason)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Label7)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btPrint)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Label13)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Button1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Label11)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btUpdate)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.tbGRNID)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.tbQTYREC)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.tbSupName)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.tbDOne)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.tbDispNoteNo)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.tbReq)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Label15)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.tbPrev)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Label16)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.tbQTY)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.tbDesc)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Label20)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.tbLINEID)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Label18)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Label17)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.lbReason)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Label19)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.lvUpdate)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1019, 687)
        Me.SplitContainerControl1.SplitterPosition = 347
        Me.SplitContainerControl1.TabIndex = 339
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'chOutstanding
        '
        Me.chOutstanding.EditValue = True
        Me.chOutstanding.Location = New System.Drawing.Point(11, 478)
        Me.chOutstanding.Name = "chOutstanding"
        Me.chOutstanding.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chOutstanding.Properties.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.chOutstanding.Properties.Appearance.Options.UseFont = True
        Me.chOutstanding.Properties.Appearance.Options.UseForeColor = True
        Me.chOutstanding.Properties.Caption = "Only Show Outstanding Items"
        Me.chOutstanding.Size = New System.Drawing.Size(211, 19)
        Me.chOutstanding.TabIndex = 340
        '
        'tbSupCode
        '
        Me.tbSupCode.BackColor = System.Drawing.Color.MistyRose
        Me.tbSupCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSupCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbSupCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSupCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbSupCode.Location = New System.Drawing.Point(158, 142)
        Me.tbSupCode.MaxLength = 12
        Me.tbSupCode.Name = "tbSupCode"
        Me.tbSupCode.ReadOnly = True
        Me.tbSupCode.Size = New System.Drawing.Size(180, 21)
        Me.tbSupCode.TabIndex = 335
        '
        'cbREASONSSYSID
        '
        Me.cbREASONSSYSID.BackColor = System.Drawing.Color.Honeydew
        Me.cbREASONSSYSID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbREASONSSYSID.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbREASONSSYSID.FormattingEnabled = True
        Me.cbREASONSSYSID.Location = New System.Drawing.Point(157, 433)
        Me.cbREASONSSYSID.Name = "cbREASONSSYSID"
        Me.cbREASONSSYSID.Size = New System.Drawing.Size(181, 21)
        Me.cbREASONSSYSID.TabIndex = 338
        Me.cbREASONSSYSID.Visible = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(9, 36)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(143, 19)
        Me.Label9.TabIndex = 330
        Me.Label9.Text = "Supplier Name"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbReason
        '
        Me.cbReason.BackColor = System.Drawing.Color.Honeydew
        Me.cbReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbReason.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbReason.FormattingEnabled = True
        Me.cbReason.Location = New System.Drawing.Point(157, 406)
        Me.cbReason.Name = "cbReason"
        Me.cbReason.Size = New System.Drawing.Size(181, 21)
        Me.cbReason.TabIndex = 338
        Me.cbReason.Visible = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(9, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(143, 16)
        Me.Label7.TabIndex = 331
        Me.Label7.Text = "Goods received ID"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btPrint
        '
        Me.btPrint.BackColor = System.Drawing.Color.White
        Me.btPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btPrint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPrint.Image = CType(resources.GetObject("btPrint.Image"), System.Drawing.Image)
        Me.btPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btPrint.Location = New System.Drawing.Point(158, 90)
        Me.btPrint.Name = "btPrint"
        Me.btPrint.Size = New System.Drawing.Size(180, 46)
        Me.btPrint.TabIndex = 336
        Me.btPrint.TabStop = False
        Me.btPrint.Text = "Print Checked Items  Labels"
        Me.btPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btPrint.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(10, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(143, 16)
        Me.Label13.TabIndex = 331
        Me.Label13.Text = "Goods received ID"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(158, 333)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(182, 43)
        Me.Button1.TabIndex = 336
        Me.Button1.TabStop = False
        Me.Button1.Text = "Receive All"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(10, 63)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(143, 16)
        Me.Label11.TabIndex = 331
        Me.Label11.Text = "Dispatch Note Number"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btUpdate
        '
        Me.btUpdate.BackColor = System.Drawing.Color.White
        Me.btUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btUpdate.ImageIndex = 0
        Me.btUpdate.ImageList = Me.ilistSmall
        Me.btUpdate.Location = New System.Drawing.Point(157, 289)
        Me.btUpdate.Name = "btUpdate"
        Me.btUpdate.Size = New System.Drawing.Size(182, 39)
        Me.btUpdate.TabIndex = 336
        Me.btUpdate.TabStop = False
        Me.btUpdate.Text = "Update Note"
        Me.btUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btUpdate.UseVisualStyleBackColor = False
        '
        'tbGRNID
        '
        Me.tbGRNID.BackColor = System.Drawing.Color.MistyRose
        Me.tbGRNID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbGRNID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbGRNID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbGRNID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbGRNID.Location = New System.Drawing.Point(158, 9)
        Me.tbGRNID.MaxLength = 12
        Me.tbGRNID.Name = "tbGRNID"
        Me.tbGRNID.ReadOnly = True
        Me.tbGRNID.Size = New System.Drawing.Size(180, 21)
        Me.tbGRNID.TabIndex = 333
        '
        'tbQTYREC
        '
        Me.tbQTYREC.BackColor = System.Drawing.Color.Honeydew
        Me.tbQTYREC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbQTYREC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbQTYREC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbQTYREC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbQTYREC.Location = New System.Drawing.Point(255, 262)
        Me.tbQTYREC.MaxLength = 12
        Me.tbQTYREC.Name = "tbQTYREC"
        Me.tbQTYREC.Size = New System.Drawing.Size(85, 21)
        Me.tbQTYREC.TabIndex = 335
        '
        'tbSupName
        '
        Me.tbSupName.BackColor = System.Drawing.Color.LightGray
        Me.tbSupName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSupName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbSupName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSupName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbSupName.Location = New System.Drawing.Point(158, 36)
        Me.tbSupName.MaxLength = 12
        Me.tbSupName.Name = "tbSupName"
        Me.tbSupName.ReadOnly = True
        Me.tbSupName.Size = New System.Drawing.Size(180, 21)
        Me.tbSupName.TabIndex = 332
        '
        'tbDOne
        '
        Me.tbDOne.BackColor = System.Drawing.Color.MistyRose
        Me.tbDOne.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDOne.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbDOne.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbDOne.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbDOne.Location = New System.Drawing.Point(249, 382)
        Me.tbDOne.MaxLength = 12
        Me.tbDOne.Name = "tbDOne"
        Me.tbDOne.ReadOnly = True
        Me.tbDOne.Size = New System.Drawing.Size(89, 21)
        Me.tbDOne.TabIndex = 335
        Me.tbDOne.Visible = False
        '
        'tbDispNoteNo
        '
        Me.tbDispNoteNo.BackColor = System.Drawing.Color.LightGray
        Me.tbDispNoteNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDispNoteNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbDispNoteNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbDispNoteNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbDispNoteNo.Location = New System.Drawing.Point(158, 63)
        Me.tbDispNoteNo.MaxLength = 12
        Me.tbDispNoteNo.Name = "tbDispNoteNo"
        Me.tbDispNoteNo.ReadOnly = True
        Me.tbDispNoteNo.Size = New System.Drawing.Size(180, 21)
        Me.tbDispNoteNo.TabIndex = 332
        '
        'tbReq
        '
        Me.tbReq.BackColor = System.Drawing.Color.MistyRose
        Me.tbReq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbReq.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbReq.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbReq.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbReq.Location = New System.Drawing.Point(159, 262)
        Me.tbReq.MaxLength = 12
        Me.tbReq.Name = "tbReq"
        Me.tbReq.ReadOnly = True
        Me.tbReq.Size = New System.Drawing.Size(89, 21)
        Me.tbReq.TabIndex = 335
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(9, 142)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(143, 16)
        Me.Label15.TabIndex = 334
        Me.Label15.Text = "Supplier Code"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPrev
        '
        Me.tbPrev.BackColor = System.Drawing.Color.MistyRose
        Me.tbPrev.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPrev.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbPrev.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPrev.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbPrev.Location = New System.Drawing.Point(254, 219)
        Me.tbPrev.MaxLength = 12
        Me.tbPrev.Name = "tbPrev"
        Me.tbPrev.ReadOnly = True
        Me.tbPrev.Size = New System.Drawing.Size(84, 21)
        Me.tbPrev.TabIndex = 335
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(9, 169)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(143, 16)
        Me.Label16.TabIndex = 334
        Me.Label16.Text = "Description"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbQTY
        '
        Me.tbQTY.BackColor = System.Drawing.Color.MistyRose
        Me.tbQTY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbQTY.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbQTY.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbQTY.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbQTY.Location = New System.Drawing.Point(158, 219)
        Me.tbQTY.MaxLength = 12
        Me.tbQTY.Name = "tbQTY"
        Me.tbQTY.ReadOnly = True
        Me.tbQTY.Size = New System.Drawing.Size(89, 21)
        Me.tbQTY.TabIndex = 335
        '
        'tbDesc
        '
        Me.tbDesc.BackColor = System.Drawing.Color.MistyRose
        Me.tbDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDesc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbDesc.Location = New System.Drawing.Point(158, 169)
        Me.tbDesc.MaxLength = 12
        Me.tbDesc.Name = "tbDesc"
        Me.tbDesc.ReadOnly = True
        Me.tbDesc.Size = New System.Drawing.Size(180, 21)
        Me.tbDesc.TabIndex = 335
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(252, 243)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(93, 16)
        Me.Label20.TabIndex = 334
        Me.Label20.Text = "Receiving"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbLINEID
        '
        Me.tbLINEID.BackColor = System.Drawing.Color.MistyRose
        Me.tbLINEID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbLINEID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbLINEID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbLINEID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbLINEID.Location = New System.Drawing.Point(59, 379)
        Me.tbLINEID.MaxLength = 12
        Me.tbLINEID.Name = "tbLINEID"
        Me.tbLINEID.ReadOnly = True
        Me.tbLINEID.Size = New System.Drawing.Size(180, 21)
        Me.tbLINEID.TabIndex = 335
        Me.tbLINEID.Visible = False
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(250, 200)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(93, 16)
        Me.Label18.TabIndex = 334
        Me.Label18.Text = "QTY Prv. REC"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(155, 200)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(84, 16)
        Me.Label17.TabIndex = 334
        Me.Label17.Text = "QTY Ordered"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbReason
        '
        Me.lbReason.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbReason.ForeColor = System.Drawing.Color.Navy
        Me.lbReason.Location = New System.Drawing.Point(156, 387)
        Me.lbReason.Name = "lbReason"
        Me.lbReason.Size = New System.Drawing.Size(84, 16)
        Me.lbReason.TabIndex = 334
        Me.lbReason.Text = "Reason"
        Me.lbReason.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbReason.Visible = False
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(156, 243)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(84, 16)
        Me.Label19.TabIndex = 334
        Me.Label19.Text = "Outstanding"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lvUpdate
        '
        Me.lvUpdate.BackColor = System.Drawing.Color.MistyRose
        Me.lvUpdate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvUpdate.CheckBoxes = True
        Me.lvUpdate.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20})
        Me.lvUpdate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvUpdate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvUpdate.FullRowSelect = True
        Me.lvUpdate.GridLines = True
        Me.lvUpdate.HideSelection = False
        Me.lvUpdate.Location = New System.Drawing.Point(0, 0)
        Me.lvUpdate.MultiSelect = False
        Me.lvUpdate.Name = "lvUpdate"
        Me.lvUpdate.Size = New System.Drawing.Size(662, 683)
        Me.lvUpdate.TabIndex = 104
        Me.lvUpdate.TabStop = False
        Me.lvUpdate.UseCompatibleStateImageBehavior = False
        Me.lvUpdate.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "PO No"
        Me.ColumnHeader12.Width = 80
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Supplier Code"
        Me.ColumnHeader13.Width = 80
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Description"
        Me.ColumnHeader14.Width = 140
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "QTY"
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "QTY Rec."
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Width = 0
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Order No"
        Me.ColumnHeader18.Width = 80
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(1029, 20)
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
        Me.Label1.Size = New System.Drawing.Size(1027, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Delivery Notes"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(1029, 6)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Last UPD By"
        Me.ColumnHeader19.Width = 80
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Last UPD Date"
        Me.ColumnHeader20.Width = 100
        '
        'frmGoodsIn
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1029, 741)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmGoodsIn"
        Me.Text = "Goods In"
        Me.pMain.ResumeLayout(False)
        Me.tcGoodsIn.ResumeLayout(False)
        Me.tpDispatchNotes.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pPOItems.ResumeLayout(False)
        Me.pPOMain.ResumeLayout(False)
        Me.pPOMain.PerformLayout()
        Me.pPOList.ResumeLayout(False)
        Me.pPOSearch.ResumeLayout(False)
        Me.pPOSearch.PerformLayout()
        Me.tpSelectedNote.ResumeLayout(False)
        Me.tpUpdate.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.chOutstanding.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pTop.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
