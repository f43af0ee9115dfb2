Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockRecords))
        '
        'Barcode1
        '
        Me.Barcode1.Code128Set = CType(0, IDAutomation.Windows.Forms.LinearBarCode.Barcode.Code128CharacterSets)
        Me.Barcode1.DataToEncode = "1234567890"
        Me.Barcode1.DoPaint = True
        Me.Barcode1.FitControlToBarcode = True
        Me.Barcode1.ForeColor = System.Drawing.Color.Black
        Me.Barcode1.LeftMarginCM = "0.200"
        Me.Barcode1.Location = New System.Drawing.Point(40, 186)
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
        Me.Barcode1.ShowTextLocation = CType(1, IDAutomation.Windows.Forms.LinearBarCode.Barcode.HRTextPositions)
        Me.Barcode1.Size = New System.Drawing.Size(105, 68)
        Me.Barcode1.SuppSeparationCM = "0.350"
        Me.Barcode1.SymbologyID = CType(2, IDAutomation.Windows.Forms.LinearBarCode.Barcode.Symbologies)
        Me.Barcode1.TabIndex = 74
        Me.Barcode1.TextFontColor = System.Drawing.Color.Black
        Me.Barcode1.TextMarginCM = "0.100"
        Me.Barcode1.TopMarginCM = "0.200"
        Me.Barcode1.UPCESystem = "1"
        Me.Barcode1.Visible = False
        Me.Barcode1.XDimensionCM = "0.0260"
        Me.Barcode1.XDimensionMILS = "10.2362"
        '
        'btUpdateColFromRanges
        '
        Me.btUpdateColFromRanges.BackColor = System.Drawing.Color.Transparent
        Me.btUpdateColFromRanges.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btUpdateColFromRanges.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btUpdateColFromRanges.Image = CType(resources.GetObject("btUpdateColFromRanges.Image"), System.Drawing.Image)
        Me.btUpdateColFromRanges.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btUpdateColFromRanges.Location = New System.Drawing.Point(8, 90)
        Me.btUpdateColFromRanges.Name = "btUpdateColFromRanges"
        Me.btUpdateColFromRanges.Size = New System.Drawing.Size(168, 23)
        Me.btUpdateColFromRanges.TabIndex = 55
        Me.btUpdateColFromRanges.Text = "Update from ranges"
        Me.btUpdateColFromRanges.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btUpdateColFromRanges.UseVisualStyleBackColor = False
        Me.btUpdateColFromRanges.Visible = False
        '
        'btRemoveSelCol
        '
        Me.btRemoveSelCol.BackColor = System.Drawing.Color.Transparent
        Me.btRemoveSelCol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRemoveSelCol.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRemoveSelCol.Image = CType(resources.GetObject("btRemoveSelCol.Image"), System.Drawing.Image)
        Me.btRemoveSelCol.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRemoveSelCol.Location = New System.Drawing.Point(8, 122)
        Me.btRemoveSelCol.Name = "btRemoveSelCol"
        Me.btRemoveSelCol.Size = New System.Drawing.Size(168, 23)
        Me.btRemoveSelCol.TabIndex = 52
        Me.btRemoveSelCol.Text = "Remove ticked Colours"
        Me.btRemoveSelCol.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRemoveSelCol.UseVisualStyleBackColor = False
        '
        'lcAvail
        '
        Me.lcAvail.BackColor = System.Drawing.Color.MistyRose
        Me.lcAvail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lcAvail.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcAvail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lcAvail.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lcAvail.ImageList = Me.ImageList1
        Me.lcAvail.Location = New System.Drawing.Point(32, 16)
        Me.lcAvail.Name = "lcAvail"
        Me.lcAvail.Size = New System.Drawing.Size(136, 24)
        Me.lcAvail.TabIndex = 49
        Me.lcAvail.Text = "14"
        Me.lcAvail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(0, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(176, 16)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "Available Stock in Colour"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btAddColourSelection
        '
        Me.btAddColourSelection.BackColor = System.Drawing.Color.Transparent
        Me.btAddColourSelection.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddColourSelection.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddColourSelection.Image = CType(resources.GetObject("btAddColourSelection.Image"), System.Drawing.Image)
        Me.btAddColourSelection.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAddColourSelection.Location = New System.Drawing.Point(8, 58)
        Me.btAddColourSelection.Name = "btAddColourSelection"
        Me.btAddColourSelection.Size = New System.Drawing.Size(168, 24)
        Me.btAddColourSelection.TabIndex = 51
        Me.btAddColourSelection.Text = "Add colour selection"
        Me.btAddColourSelection.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAddColourSelection.UseVisualStyleBackColor = False
        '
        'btLabel
        '
        Me.btLabel.BackColor = System.Drawing.Color.Transparent
        Me.btLabel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLabel.Image = CType(resources.GetObject("btLabel.Image"), System.Drawing.Image)
        Me.btLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btLabel.Location = New System.Drawing.Point(8, 154)
        Me.btLabel.Name = "btLabel"
        Me.btLabel.Size = New System.Drawing.Size(168, 23)
        Me.btLabel.TabIndex = 52
        Me.btLabel.Text = "Print Label for Item"
        Me.btLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btLabel.UseVisualStyleBackColor = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Location = New System.Drawing.Point(8, 184)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(168, 72)
        Me.PictureBox2.TabIndex = 75
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.lcUnAlloc)
        Me.Panel9.Controls.Add(Me.Label72)
        Me.Panel9.Controls.Add(Me.btnDelColLoc)
        Me.Panel9.Controls.Add(Me.lcMax)
        Me.Panel9.Controls.Add(Me.lcMin)
        Me.Panel9.Controls.Add(Me.lcAllo)
        Me.Panel9.Controls.Add(Me.lcCurr)
        Me.Panel9.Controls.Add(Me.lLocN)
        Me.Panel9.Controls.Add(Me.lBase)
        Me.Panel9.Controls.Add(Me.lcOnOrd)
        Me.Panel9.Controls.Add(Me.lLocSYSID)
        Me.Panel9.Controls.Add(Me.Label126)
        Me.Panel9.Controls.Add(Me.lcCost)
        Me.Panel9.Controls.Add(Me.Label9)
        Me.Panel9.Controls.Add(Me.Label84)
        Me.Panel9.Controls.Add(Me.Label8)
        Me.Panel9.Controls.Add(Me.btGetLocations)
        Me.Panel9.Controls.Add(Me.Label7)
        Me.Panel9.Controls.Add(Me.btnAddNewLoc)
        Me.Panel9.Controls.Add(Me.Label5)
        Me.Panel9.Controls.Add(Me.Label71)
        Me.Panel9.Controls.Add(Me.Label70)
        Me.Panel9.Controls.Add(Me.lLocLev)
        Me.Panel9.Controls.Add(Me.lCODECOLOUR)
        Me.Panel9.Controls.Add(Me.bNextS)
        Me.Panel9.Controls.Add(Me.Label47)
        Me.Panel9.Controls.Add(Me.Label69)
        Me.Panel9.Controls.Add(Me.Label44)
        Me.Panel9.Controls.Add(Me.bPrevS)
        Me.Panel9.Controls.Add(Me.Label41)
        Me.Panel9.Controls.Add(Me.Label67)
        Me.Panel9.Controls.Add(Me.Label38)
        Me.Panel9.Controls.Add(Me.lLocTot)
        Me.Panel9.Controls.Add(Me.lRowv)
        Me.Panel9.Controls.Add(Me.LBayv)
        Me.Panel9.Controls.Add(Me.lRackv)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel9.Location = New System.Drawing.Point(0, 300)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(532, 171)
        Me.Panel9.TabIndex = 82
        '
        'lcUnAlloc
        '
        Me.lcUnAlloc.BackColor = System.Drawing.Color.Honeydew
        Me.lcUnAlloc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lcUnAlloc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcUnAlloc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lcUnAlloc.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lcUnAlloc.ImageList = Me.ImageList1
        Me.lcUnAlloc.Location = New System.Drawing.Point(99, 150)
        Me.lcUnAlloc.Name = "lcUnAlloc"
        Me.lcUnAlloc.Size = New System.Drawing.Size(72, 20)
        Me.lcUnAlloc.TabIndex = 114
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label72.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.Navy
        Me.Label72.Location = New System.Drawing.Point(8, 151)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(99, 21)
        Me.Label72.TabIndex = 113
        Me.Label72.Text = "UnAllocated:"
        '
        'btnDelColLoc
        '
        Me.btnDelColLoc.BackColor = System.Drawing.Color.Transparent
        Me.btnDelColLoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelColLoc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelColLoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelColLoc.Location = New System.Drawing.Point(408, 145)
        Me.btnDelColLoc.Name = "btnDelColLoc"
        Me.btnDelColLoc.Size = New System.Drawing.Size(120, 24)
        Me.btnDelColLoc.TabIndex = 112
        Me.btnDelColLoc.Text = "Remove Location"
        Me.btnDelColLoc.UseVisualStyleBackColor = False
        '
        'lcMax
        '
        Me.lcMax.BackColor = System.Drawing.Color.Honeydew
        Me.lcMax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lcMax.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcMax.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lcMax.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lcMax.ImageList = Me.ImageList1
        Me.lcMax.Location = New System.Drawing.Point(99, 30)
        Me.lcMax.Name = "lcMax"
        Me.lcMax.Size = New System.Drawing.Size(72, 20)
        Me.lcMax.TabIndex = 47
        '
        'lcMin
        '
        Me.lcMin.BackColor = System.Drawing.Color.Honeydew
        Me.lcMin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lcMin.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcMin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lcMin.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lcMin.ImageList = Me.ImageList1
        Me.lcMin.Location = New System.Drawing.Point(99, 54)
        Me.lcMin.Name = "lcMin"
        Me.lcMin.Size = New System.Drawing.Size(72, 20)
        Me.lcMin.TabIndex = 45
        '
        'lcAllo
        '
        Me.lcAllo.BackColor = System.Drawing.Color.Honeydew
        Me.lcAllo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lcAllo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcAllo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lcAllo.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lcAllo.ImageList = Me.ImageList1
        Me.lcAllo.Location = New System.Drawing.Point(99, 102)
        Me.lcAllo.Name = "lcAllo"
        Me.lcAllo.Size = New System.Drawing.Size(72, 20)
        Me.lcAllo.TabIndex = 46
        '
        'lcCurr
        '
        Me.lcCurr.BackColor = System.Drawing.Color.Honeydew
        Me.lcCurr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lcCurr.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcCurr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lcCurr.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lcCurr.ImageList = Me.ImageList1
        Me.lcCurr.Location = New System.Drawing.Point(99, 78)
        Me.lcCurr.Name = "lcCurr"
        Me.lcCurr.Size = New System.Drawing.Size(72, 20)
        Me.lcCurr.TabIndex = 44
        '
        'lLocN
        '
        Me.lLocN.BackColor = System.Drawing.Color.MistyRose
        Me.lLocN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lLocN.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLocN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lLocN.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lLocN.ImageList = Me.ImageList1
        Me.lLocN.Location = New System.Drawing.Point(256, 32)
        Me.lLocN.Name = "lLocN"
        Me.lLocN.Size = New System.Drawing.Size(40, 20)
        Me.lLocN.TabIndex = 65
        Me.lLocN.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lBase
        '
        Me.lBase.BackColor = System.Drawing.Color.Honeydew
        Me.lBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lBase.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBase.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lBase.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lBase.ImageList = Me.ImageList1
        Me.lBase.Location = New System.Drawing.Point(256, 64)
        Me.lBase.Name = "lBase"
        Me.lBase.Size = New System.Drawing.Size(224, 20)
        Me.lBase.TabIndex = 60
        '
        'lcOnOrd
        '
        Me.lcOnOrd.BackColor = System.Drawing.Color.Honeydew
        Me.lcOnOrd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lcOnOrd.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcOnOrd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lcOnOrd.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lcOnOrd.ImageList = Me.ImageList1
        Me.lcOnOrd.Location = New System.Drawing.Point(99, 126)
        Me.lcOnOrd.Name = "lcOnOrd"
        Me.lcOnOrd.Size = New System.Drawing.Size(72, 20)
        Me.lcOnOrd.TabIndex = 81
        '
        'lLocSYSID
        '
        Me.lLocSYSID.BackColor = System.Drawing.Color.Honeydew
        Me.lLocSYSID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lLocSYSID.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLocSYSID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lLocSYSID.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lLocSYSID.ImageList = Me.ImageList1
        Me.lLocSYSID.Location = New System.Drawing.Point(496, 90)
        Me.lLocSYSID.Name = "lLocSYSID"
        Me.lLocSYSID.Size = New System.Drawing.Size(32, 20)
        Me.lLocSYSID.TabIndex = 66
        Me.lLocSYSID.Visible = False
        '
        'Label126
        '
        Me.Label126.BackColor = System.Drawing.Color.Transparent
        Me.Label126.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label126.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label126.ForeColor = System.Drawing.Color.Navy
        Me.Label126.Location = New System.Drawing.Point(8, 127)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(88, 21)
        Me.Label126.TabIndex = 80
        Me.Label126.Text = "On Order:"
        '
        'lcCost
        '
        Me.lcCost.BackColor = System.Drawing.Color.MistyRose
        Me.lcCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lcCost.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcCost.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lcCost.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lcCost.ImageList = Me.ImageList1
        Me.lcCost.Location = New System.Drawing.Point(408, 0)
        Me.lcCost.Name = "lcCost"
        Me.lcCost.Size = New System.Drawing.Size(72, 20)
        Me.lcCost.TabIndex = 79
        Me.lcCost.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(8, 31)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 21)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "Max Level:"
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.Transparent
        Me.Label84.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.Navy
        Me.Label84.Location = New System.Drawing.Point(352, 0)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(56, 21)
        Me.Label84.TabIndex = 78
        Me.Label84.Text = "Cost"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(8, 79)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 21)
        Me.Label8.TabIndex = 42
        Me.Label8.Text = "Current:"
        '
        'btGetLocations
        '
        Me.btGetLocations.BackColor = System.Drawing.Color.Transparent
        Me.btGetLocations.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btGetLocations.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGetLocations.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btGetLocations.Location = New System.Drawing.Point(479, 64)
        Me.btGetLocations.Name = "btGetLocations"
        Me.btGetLocations.Size = New System.Drawing.Size(32, 20)
        Me.btGetLocations.TabIndex = 77
        Me.btGetLocations.Text = "..."
        Me.btGetLocations.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btGetLocations.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(8, 103)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 21)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "Allocated:"
        '
        'btnAddNewLoc
        '
        Me.btnAddNewLoc.BackColor = System.Drawing.Color.Transparent
        Me.btnAddNewLoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddNewLoc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddNewLoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddNewLoc.Location = New System.Drawing.Point(448, 32)
        Me.btnAddNewLoc.Name = "btnAddNewLoc"
        Me.btnAddNewLoc.Size = New System.Drawing.Size(80, 24)
        Me.btnAddNewLoc.TabIndex = 76
        Me.btnAddNewLoc.Text = "Add New"
        Me.btnAddNewLoc.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(8, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 21)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "Min Level:"
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.DarkGray
        Me.Label71.Location = New System.Drawing.Point(176, 32)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(8, 21)
        Me.Label71.TabIndex = 72
        Me.Label71.Text = "*"
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Navy
        Me.Label70.Location = New System.Drawing.Point(184, 64)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(59, 16)
        Me.Label70.TabIndex = 71
        Me.Label70.Text = "Base:"
        '
        'lLocLev
        '
        Me.lLocLev.BackColor = System.Drawing.Color.Honeydew
        Me.lLocLev.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lLocLev.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLocLev.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lLocLev.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lLocLev.ImageList = Me.ImageList1
        Me.lLocLev.Location = New System.Drawing.Point(408, 122)
        Me.lLocLev.Name = "lLocLev"
        Me.lLocLev.Size = New System.Drawing.Size(72, 20)
        Me.lLocLev.TabIndex = 69
        Me.lLocLev.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lCODECOLOUR
        '
        Me.lCODECOLOUR.BackColor = System.Drawing.Color.MistyRose
        Me.lCODECOLOUR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lCODECOLOUR.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lCODECOLOUR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lCODECOLOUR.Location = New System.Drawing.Point(8, 0)
        Me.lCODECOLOUR.Name = "lCODECOLOUR"
        Me.lCODECOLOUR.Size = New System.Drawing.Size(336, 24)
        Me.lCODECOLOUR.TabIndex = 50
        '
        'bNextS
        '
        Me.bNextS.BackColor = System.Drawing.Color.Transparent
        Me.bNextS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bNextS.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bNextS.Image = CType(resources.GetObject("bNextS.Image"), System.Drawing.Image)
        Me.bNextS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bNextS.Location = New System.Drawing.Point(408, 32)
        Me.bNextS.Name = "bNextS"
        Me.bNextS.Size = New System.Drawing.Size(32, 24)
        Me.bNextS.TabIndex = 68
        Me.bNextS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bNextS.UseVisualStyleBackColor = False
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Navy
        Me.Label47.Location = New System.Drawing.Point(184, 32)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(80, 21)
        Me.Label47.TabIndex = 56
        Me.Label47.Text = "Location:"
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label69.Location = New System.Drawing.Point(344, 116)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(72, 32)
        Me.Label69.TabIndex = 70
        Me.Label69.Text = "Level at Location:"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Navy
        Me.Label44.Location = New System.Drawing.Point(184, 90)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(59, 16)
        Me.Label44.TabIndex = 57
        Me.Label44.Text = "Row:"
        '
        'bPrevS
        '
        Me.bPrevS.BackColor = System.Drawing.Color.Transparent
        Me.bPrevS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bPrevS.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bPrevS.Image = CType(resources.GetObject("bPrevS.Image"), System.Drawing.Image)
        Me.bPrevS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bPrevS.Location = New System.Drawing.Point(368, 32)
        Me.bPrevS.Name = "bPrevS"
        Me.bPrevS.Size = New System.Drawing.Size(32, 24)
        Me.bPrevS.TabIndex = 68
        Me.bPrevS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bPrevS.UseVisualStyleBackColor = False
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Navy
        Me.Label41.Location = New System.Drawing.Point(184, 122)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(59, 24)
        Me.Label41.TabIndex = 58
        Me.Label41.Text = "Rack:"
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.Navy
        Me.Label67.Location = New System.Drawing.Point(296, 32)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(24, 21)
        Me.Label67.TabIndex = 67
        Me.Label67.Text = "of"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Navy
        Me.Label38.Location = New System.Drawing.Point(344, 90)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(43, 21)
        Me.Label38.TabIndex = 59
        Me.Label38.Text = "Bay:"
        '
        'lLocTot
        '
        Me.lLocTot.BackColor = System.Drawing.Color.MistyRose
        Me.lLocTot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lLocTot.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLocTot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lLocTot.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lLocTot.ImageList = Me.ImageList1
        Me.lLocTot.Location = New System.Drawing.Point(320, 32)
        Me.lLocTot.Name = "lLocTot"
        Me.lLocTot.Size = New System.Drawing.Size(40, 20)
        Me.lLocTot.TabIndex = 66
        Me.lLocTot.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lRowv
        '
        Me.lRowv.BackColor = System.Drawing.Color.MistyRose
        Me.lRowv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lRowv.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lRowv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lRowv.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lRowv.ImageList = Me.ImageList1
        Me.lRowv.Location = New System.Drawing.Point(256, 90)
        Me.lRowv.Name = "lRowv"
        Me.lRowv.Size = New System.Drawing.Size(75, 20)
        Me.lRowv.TabIndex = 63
        Me.lRowv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBayv
        '
        Me.LBayv.BackColor = System.Drawing.Color.MistyRose
        Me.LBayv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBayv.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBayv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LBayv.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.LBayv.ImageList = Me.ImageList1
        Me.LBayv.Location = New System.Drawing.Point(408, 90)
        Me.LBayv.Name = "LBayv"
        Me.LBayv.Size = New System.Drawing.Size(72, 20)
        Me.LBayv.TabIndex = 62
        Me.LBayv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lRackv
        '
        Me.lRackv.BackColor = System.Drawing.Color.MistyRose
        Me.lRackv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lRackv.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lRackv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lRackv.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lRackv.ImageList = Me.ImageList1
        Me.lRackv.Location = New System.Drawing.Point(256, 122)
        Me.lRackv.Name = "lRackv"
        Me.lRackv.Size = New System.Drawing.Size(75, 20)
        Me.lRackv.TabIndex = 61
        Me.lRackv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvColours
        '
        Me.lvColours.BackColor = System.Drawing.Color.MistyRose
        Me.lvColours.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvColours.CheckBoxes = True
        Me.lvColours.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Colour, Me.SYSID1, Me.ColumnHeader20, Me.ColumnHeader38})
        Me.lvColours.ContextMenu = Me.ContextMenu2
        Me.lvColours.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvColours.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvColours.FullRowSelect = True
        Me.lvColours.GridLines = True
        Me.lvColours.HideSelection = False
        Me.lvColours.Location = New System.Drawing.Point(8, 48)
        Me.lvColours.MultiSelect = False
        Me.lvColours.Name = "lvColours"
        Me.lvColours.Size = New System.Drawing.Size(336, 216)
        Me.lvColours.TabIndex = 73
        Me.lvColours.UseCompatibleStateImageBehavior = False
        Me.lvColours.View = System.Windows.Forms.View.Details
        '
        'Color
        '
        Me.Colour.Text = "Colour"
        Me.Colour.Width = 200
        '
        'SYSID1
        '
        Me.SYSID1.DisplayIndex = 2
        Me.SYSID1.Text = "ID"
        Me.SYSID1.Width = 0
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.DisplayIndex = 3
        Me.ColumnHeader20.Text = "Cost"
        '
        'ColumnHeader38
        '
        Me.ColumnHeader38.DisplayIndex = 1
        Me.ColumnHeader38.Text = "Code"
        Me.ColumnHeader38.Width = 50
        '
        'ContextMenu2
        '
        Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem4})
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.Text = "Select All"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "DeSelect All"
        '
        'tpRange
        '
        Me.tpRange.BackColor = System.Drawing.Color.Transparent
        Me.tpRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpRange.Controls.Add(Me.Panel18)
        Me.tpRange.Controls.Add(Me.Panel11)
        Me.tpRange.Controls.Add(Me.Panel10)
        Me.tpRange.Controls.Add(Me.txtFindRangeR)
        Me.tpRange.Controls.Add(Me.Label111)
        Me.tpRange.Controls.Add(Me.lLeadTime)
        Me.tpRange.Controls.Add(Me.Label82)
        Me.tpRange.Controls.Add(Me.lLpInR)
        Me.tpRange.Controls.Add(Me.Label75)
        Me.tpRange.Controls.Add(Me.btCopyCosttoAllRanges)
        Me.tpRange.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpRange.ImageIndex = 1
        Me.tpRange.Location = New System.Drawing.Point(4, 23)
        Me.tpRange.Name = "tpRange"
        Me.tpRange.Size = New System.Drawing.Size(534, 473)
        Me.tpRange.TabIndex = 1
        Me.tpRange.Text = "Ranges"
        Me.tpRange.UseVisualStyleBackColor = True
        Me.tpRange.Visible = False
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.cboxRangeType)
        Me.Panel18.Controls.Add(Me.btUpdateFromColours)
        Me.Panel18.Controls.Add(Me.btRemoveSelectedRanges)
        Me.Panel18.Controls.Add(Me.btAddRange)
        Me.Panel18.Controls.Add(Me.btCopyPricetoAllRanges)
        Me.Panel18.Controls.Add(Me.tbUpdateCode)
        Me.Panel18.Location = New System.Drawing.Point(352, 8)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(184, 160)
        Me.Panel18.TabIndex = 97
        '
        'cboxRangeType
        '
        Me.cboxRangeType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxRangeType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboxRangeType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxRangeType.FormattingEnabled = True
        Me.cboxRangeType.Location = New System.Drawing.Point(0, 28)
        Me.cboxRangeType.Name = "cboxRangeType"
        Me.cboxRangeType.Size = New System.Drawing.Size(177, 22)
        Me.cboxRangeType.TabIndex = 51
        '
        'btUpdateFromColours
        '
        Me.btUpdateFromColours.BackColor = System.Drawing.Color.Transparent
        Me.btUpdateFromColours.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btUpdateFromColours.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btUpdateFromColours.Image = CType(resources.GetObject("btUpdateFromColours.Image"), System.Drawing.Image)
        Me.btUpdateFromColours.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btUpdateFromColours.Location = New System.Drawing.Point(0, 62)
        Me.btUpdateFromColours.Name = "btUpdateFromColours"
        Me.btUpdateFromColours.Size = New System.Drawing.Size(176, 24)
        Me.btUpdateFromColours.TabIndex = 45
        Me.btUpdateFromColours.Text = "Add Ranges from Product"
        Me.btUpdateFromColours.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btUpdateFromColours.UseVisualStyleBackColor = False
        '
        'btRemoveSelectedRanges
        '
        Me.btRemoveSelectedRanges.BackColor = System.Drawing.Color.Transparent
        Me.btRemoveSelectedRanges.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRemoveSelectedRanges.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRemoveSelectedRanges.Image = CType(resources.GetObject("btRemoveSelectedRanges.Image"), System.Drawing.Image)
        Me.btRemoveSelectedRanges.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRemoveSelectedRanges.Location = New System.Drawing.Point(0, 108)
        Me.btRemoveSelectedRanges.Name = "btRemoveSelectedRanges"
        Me.btRemoveSelectedRanges.Size = New System.Drawing.Size(176, 24)
        Me.btRemoveSelectedRanges.TabIndex = 42
        Me.btRemoveSelectedRanges.Text = "Remove ticked ranges"
        Me.btRemoveSelectedRanges.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRemoveSelectedRanges.UseVisualStyleBackColor = False
        '
        'btAddRange
        '
        Me.btAddRange.BackColor = System.Drawing.Color.Transparent
        Me.btAddRange.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddRange.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddRange.Image = CType(resources.GetObject("btAddRange.Image"), System.Drawing.Image)
        Me.btAddRange.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAddRange.Location = New System.Drawing.Point(0, 0)
        Me.btAddRange.Name = "btAddRange"
        Me.btAddRange.Size = New System.Drawing.Size(176, 24)
        Me.btAddRange.TabIndex = 41
        Me.btAddRange.Text = "Add range selection"
        Me.btAddRange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAddRange.UseVisualStyleBackColor = False
        '
        'btCopyPricetoAllRanges
        '
        Me.btCopyPricetoAllRanges.BackColor = System.Drawing.Color.Transparent
        Me.btCopyPricetoAllRanges.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCopyPricetoAllRanges.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCopyPricetoAllRanges.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCopyPricetoAllRanges.Location = New System.Drawing.Point(0, 134)
        Me.btCopyPricetoAllRanges.Name = "btCopyPricetoAllRanges"
        Me.btCopyPricetoAllRanges.Size = New System.Drawing.Size(176, 23)
        Me.btCopyPricetoAllRanges.TabIndex = 50
        Me.btCopyPricetoAllRanges.Text = "Copy List Price to all ranges"
        Me.btCopyPricetoAllRanges.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btCopyPricetoAllRanges.UseVisualStyleBackColor = False
        '
        'tbUpdateCode
        '
        Me.tbUpdateCode.BackColor = System.Drawing.Color.Honeydew
        Me.tbUpdateCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbUpdateCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbUpdateCode.Location = New System.Drawing.Point(0, 85)
        Me.tbUpdateCode.Name = "tbUpdateCode"
        Me.tbUpdateCode.Size = New System.Drawing.Size(176, 20)
        Me.tbUpdateCode.TabIndex = 10
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.lvRanges)
        Me.Panel11.Controls.Add(Me.lSelectedRange)
        Me.Panel11.Location = New System.Drawing.Point(8, 64)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(336, 144)
        Me.Panel11.TabIndex = 96
        '
        'lvRanges
        '
        Me.lvRanges.BackColor = System.Drawing.Color.MistyRose
        Me.lvRanges.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvRanges.CheckBoxes = True
        Me.lvRanges.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Range, Me.List, Me.LeadTime, Me.SYSID, Me.RangeID})
        Me.lvRanges.ContextMenu = Me.ContextMenu1
        Me.lvRanges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvRanges.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvRanges.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvRanges.FullRowSelect = True
        Me.lvRanges.GridLines = True
        Me.lvRanges.HideSelection = False
        Me.lvRanges.Location = New System.Drawing.Point(0, 0)
        Me.lvRanges.MultiSelect = False
        Me.lvRanges.Name = "lvRanges"
        Me.lvRanges.Size = New System.Drawing.Size(336, 124)
        Me.lvRanges.TabIndex = 55
        Me.lvRanges.UseCompatibleStateImageBehavior = False
        Me.lvRanges.View = System.Windows.Forms.View.Details
        '
        'Range
        '
        Me.Range.Text = "Range"
        Me.Range.Width = 180
        '
        'List
        '
        Me.List.Text = "List"
        '
        'LeadTime
        '
        Me.LeadTime.Text = "Lowest Lead Time"
        Me.LeadTime.Width = 0
        '
        'SYSID
        '
        Me.SYSID.Text = "ID"
        Me.SYSID.Width = 72
        '
        'RangeID
        '
        Me.RangeID.Text = "Range ID"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem5, Me.MenuItem6})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Select All"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "DeSelect All"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 2
        Me.MenuItem5.Text = "-"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 3
        Me.MenuItem6.Text = "Print Label for Ticked"
        '
        'lSelectedRange
        '
        Me.lSelectedRange.BackColor = System.Drawing.Color.MistyRose
        Me.lSelectedRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lSelectedRange.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lSelectedRange.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lSelectedRange.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSelectedRange.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lSelectedRange.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lSelectedRange.ImageList = Me.ImageList1
        Me.lSelectedRange.Location = New System.Drawing.Point(0, 124)
        Me.lSelectedRange.Name = "lSelectedRange"
        Me.lSelectedRange.Size = New System.Drawing.Size(336, 20)
        Me.lSelectedRange.TabIndex = 36
        Me.lSelectedRange.Text = "B060H in Gullwing"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.lCommCost1)
        Me.Panel10.Controls.Add(Me.Label130)
        Me.Panel10.Controls.Add(Me.lRetCost1)
        Me.Panel10.Controls.Add(Me.Label128)
        Me.Panel10.Controls.Add(Me.lblDefSupCount)
        Me.Panel10.Controls.Add(Me.Label122)
        Me.Panel10.Controls.Add(Me.lvSupplierPrices)
        Me.Panel10.Controls.Add(Me.lvSupps)
        Me.Panel10.Controls.Add(Me.lReqQty)
        Me.Panel10.Controls.Add(Me.Label80)
        Me.Panel10.Controls.Add(Me.tbNewSuppCode)
        Me.Panel10.Controls.Add(Me.btAddNewCode)
        Me.Panel10.Controls.Add(Me.tbNewSuppDesc)
        Me.Panel10.Controls.Add(Me.btGetPackTypes)
        Me.Panel10.Controls.Add(Me.Label77)
        Me.Panel10.Controls.Add(Me.Label119)
        Me.Panel10.Controls.Add(Me.lblSuppPriceID)
        Me.Panel10.Controls.Add(Me.Label79)
        Me.Panel10.Controls.Add(Me.lPackType)
        Me.Panel10.Controls.Add(Me.btGetSuppliers)
        Me.Panel10.Controls.Add(Me.Label118)
        Me.Panel10.Controls.Add(Me.btClearSupp)
        Me.Panel10.Controls.Add(Me.Label117)
        Me.Panel10.Controls.Add(Me.lPackSize)
        Me.Panel10.Controls.Add(Me.lMinOrdQty)
        Me.Panel10.Controls.Add(Me.btClearPrices)
        Me.Panel10.Controls.Add(Me.lRetCost)
        Me.Panel10.Controls.Add(Me.lCommCost)
        Me.Panel10.Controls.Add(Me.Label78)
        Me.Panel10.Controls.Add(Me.lSuppDesc)
        Me.Panel10.Controls.Add(Me.lSuppCode)
        Me.Panel10.Controls.Add(Me.Label29)
        Me.Panel10.Controls.Add(Me.Label76)
        Me.Panel10.Controls.Add(Me.lLeadT)
        Me.Panel10.Controls.Add(Me.Label26)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel10.Location = New System.Drawing.Point(0, 228)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(532, 243)
        Me.Panel10.TabIndex = 95
        '
        'lCommCost1
        '
        Me.lCommCost1.BackColor = System.Drawing.Color.MistyRose
        Me.lCommCost1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lCommCost1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lCommCost1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lCommCost1.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lCommCost1.ImageList = Me.ImageList1
        Me.lCommCost1.Location = New System.Drawing.Point(464, 144)
        Me.lCommCost1.Name = "lCommCost1"
        Me.lCommCost1.Size = New System.Drawing.Size(64, 20)
        Me.lCommCost1.TabIndex = 97
        Me.lCommCost1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label130
        '
        Me.Label130.BackColor = System.Drawing.Color.Transparent
        Me.Label130.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label130.ForeColor = System.Drawing.Color.Navy
        Me.Label130.Location = New System.Drawing.Point(384, 144)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(80, 21)
        Me.Label130.TabIndex = 96
        Me.Label130.Text = "Com Cost"
        Me.Label130.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lRetCost1
        '
        Me.lRetCost1.BackColor = System.Drawing.Color.MistyRose
        Me.lRetCost1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lRetCost1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lRetCost1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lRetCost1.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lRetCost1.ImageList = Me.ImageList1
        Me.lRetCost1.Location = New System.Drawing.Point(280, 144)
        Me.lRetCost1.Name = "lRetCost1"
        Me.lRetCost1.Size = New System.Drawing.Size(64, 20)
        Me.lRetCost1.TabIndex = 95
        Me.lRetCost1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label128
        '
        Me.Label128.BackColor = System.Drawing.Color.Transparent
        Me.Label128.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label128.ForeColor = System.Drawing.Color.Navy
        Me.Label128.Location = New System.Drawing.Point(208, 144)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(72, 21)
        Me.Label128.TabIndex = 94
        Me.Label128.Text = "Ret Cost"
        Me.Label128.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDefSupCount
        '
        Me.lblDefSupCount.BackColor = System.Drawing.Color.Transparent
        Me.lblDefSupCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefSupCount.ForeColor = System.Drawing.Color.Navy
        Me.lblDefSupCount.Location = New System.Drawing.Point(88, 24)
        Me.lblDefSupCount.Name = "lblDefSupCount"
        Me.lblDefSupCount.Size = New System.Drawing.Size(48, 16)
        Me.lblDefSupCount.TabIndex = 93
        Me.lblDefSupCount.Text = "0"
        Me.lblDefSupCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDefSupCount.Visible = False
        '
        'Label122
        '
        Me.Label122.BackColor = System.Drawing.Color.Transparent
        Me.Label122.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label122.ForeColor = System.Drawing.Color.Navy
        Me.Label122.Location = New System.Drawing.Point(368, 192)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(96, 21)
        Me.Label122.TabIndex = 92
        Me.Label122.Text = "Required Qty"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lvSupplierPrices
        '
        Me.lvSupplierPrices.BackColor = System.Drawing.Color.MistyRose
        Me.lvSupplierPrices.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvSupplierPrices.CheckBoxes = True
        Me.lvSupplierPrices.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader12, Me.ColumnHeader9, Me.ColumnHeader11, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader7})
        Me.lvSupplierPrices.ContextMenuStrip = Me.cmsSuppCodes
        Me.lvSupplierPrices.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvSupplierPrices.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvSupplierPrices.FullRowSelect = True
        Me.lvSupplierPrices.GridLines = True
        Me.lvSupplierPrices.HideSelection = False
    End Sub

#End Region

End Class
