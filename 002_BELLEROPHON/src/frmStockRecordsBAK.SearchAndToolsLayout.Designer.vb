Partial Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockRecords))
        '
        'chkboxAllTabsDone
        '
        Me.chkboxAllTabsDone.Name = "chkboxAllTabsDone"
        Me.chkboxAllTabsDone.Size = New System.Drawing.Size(136, 17)
        Me.chkboxAllTabsDone.TabIndex = 83
        Me.chkboxAllTabsDone.Text = "Set All Tabs Done"
        Me.chkboxAllTabsDone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkboxAllTabsDone.UseVisualStyleBackColor = False
        '
        'chkboxTabDone
        '
        Me.chkboxTabDone.BackColor = System.Drawing.Color.Transparent
        Me.chkboxTabDone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxTabDone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxTabDone.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkboxTabDone.ImageIndex = 1
        Me.chkboxTabDone.ImageList = Me.ImageList1
        Me.chkboxTabDone.Location = New System.Drawing.Point(8, 8)
        Me.chkboxTabDone.Name = "chkboxTabDone"
        Me.chkboxTabDone.Size = New System.Drawing.Size(40, 17)
        Me.chkboxTabDone.TabIndex = 82
        Me.chkboxTabDone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkboxTabDone.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.SplitContainer2)
        Me.Panel1.Controls.Add(Me.Panel16)
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(553, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(374, 557)
        Me.Panel1.TabIndex = 34
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 224)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.lbSearchResults)
        Me.SplitContainer2.Panel1.Controls.Add(Me.lbSearchBACK)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Panel8)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2Collapsed = True
        Me.SplitContainer2.Size = New System.Drawing.Size(372, 201)
        Me.SplitContainer2.SplitterDistance = 34
        Me.SplitContainer2.TabIndex = 90
        '
        'lbSearchResults
        '
        Me.lbSearchResults.BackColor = System.Drawing.Color.Azure
        Me.lbSearchResults.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbSearchResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbSearchResults.ItemHeight = 14
        Me.lbSearchResults.Location = New System.Drawing.Point(0, 16)
        Me.lbSearchResults.Name = "lbSearchResults"
        Me.lbSearchResults.Size = New System.Drawing.Size(372, 184)
        Me.lbSearchResults.TabIndex = 7
        '
        'lbSearchBACK
        '
        Me.lbSearchBACK.ItemHeight = 14
        Me.lbSearchBACK.Location = New System.Drawing.Point(48, 42)
        Me.lbSearchBACK.Name = "lbSearchBACK"
        Me.lbSearchBACK.Size = New System.Drawing.Size(80, 18)
        Me.lbSearchBACK.TabIndex = 8
        Me.lbSearchBACK.Visible = False
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Label73)
        Me.Panel8.Controls.Add(Me.Label21)
        Me.Panel8.Controls.Add(Me.lblResults)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(372, 16)
        Me.Panel8.TabIndex = 0
        '
        'Label73
        '
        Me.Label73.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(8, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(136, 16)
        Me.Label73.TabIndex = 0
        Me.Label73.Text = "Search Results Window"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(312, 2)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(48, 16)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Results"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblResults
        '
        Me.lblResults.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResults.ForeColor = System.Drawing.Color.Maroon
        Me.lblResults.Location = New System.Drawing.Point(240, 2)
        Me.lblResults.Name = "lblResults"
        Me.lblResults.Size = New System.Drawing.Size(64, 16)
        Me.lblResults.TabIndex = 7
        Me.lblResults.Text = "0"
        Me.lblResults.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.chkUnpublish)
        Me.Panel16.Controls.Add(Me.cboxSearchType)
        Me.Panel16.Controls.Add(Me.Label125)
        Me.Panel16.Controls.Add(Me.btBack)
        Me.Panel16.Controls.Add(Me.btSuppSearch)
        Me.Panel16.Controls.Add(Me.bCodeSearch)
        Me.Panel16.Controls.Add(Me.cbFuzzy)
        Me.Panel16.Controls.Add(Me.PictureBox1)
        Me.Panel16.Controls.Add(Me.PictureBox3)
        Me.Panel16.Controls.Add(Me.bDescSearch)
        Me.Panel16.Controls.Add(Me.tbCode)
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel16.Location = New System.Drawing.Point(0, 425)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(372, 130)
        Me.Panel16.TabIndex = 92
        '
        'chkUnpublish
        '
        Me.chkUnpublish.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkUnpublish.Location = New System.Drawing.Point(160, 35)
        Me.chkUnpublish.Name = "chkUnpublish"
        Me.chkUnpublish.Size = New System.Drawing.Size(200, 18)
        Me.chkUnpublish.TabIndex = 81
        Me.chkUnpublish.Text = "Include Unpublished Items"
        '
        'cboxSearchType
        '
        Me.cboxSearchType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboxSearchType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboxSearchType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxSearchType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboxSearchType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxSearchType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxSearchType.FormattingEnabled = True
        Me.cboxSearchType.Location = New System.Drawing.Point(160, 98)
        Me.cboxSearchType.Name = "cboxSearchType"
        Me.cboxSearchType.Size = New System.Drawing.Size(200, 21)
        Me.cboxSearchType.TabIndex = 79
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(160, 82)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(186, 14)
        Me.Label125.TabIndex = 80
        Me.Label125.Text = "Search within product type (optional)"
        '
        'btBack
        '
        Me.btBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btBack.Font = New System.Drawing.Font("Tahoma", 7.25!, System.Drawing.FontStyle.Bold)
        Me.btBack.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btBack.Location = New System.Drawing.Point(8, 80)
        Me.btBack.Name = "btBack"
        Me.btBack.Size = New System.Drawing.Size(144, 20)
        Me.btBack.TabIndex = 12
        Me.btBack.Text = "<- Back to Previous Code"
        Me.btBack.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btSuppSearch
        '
        Me.btSuppSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSuppSearch.Font = New System.Drawing.Font("Tahoma", 7.25!, System.Drawing.FontStyle.Bold)
        Me.btSuppSearch.Image = CType(resources.GetObject("btSuppSearch.Image"), System.Drawing.Image)
        Me.btSuppSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btSuppSearch.Location = New System.Drawing.Point(8, 56)
        Me.btSuppSearch.Name = "btSuppSearch"
        Me.btSuppSearch.Size = New System.Drawing.Size(144, 20)
        Me.btSuppSearch.TabIndex = 9
        Me.btSuppSearch.Text = "Supplier Code Search"
        Me.btSuppSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bCodeSearch
        '
        Me.bCodeSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bCodeSearch.Font = New System.Drawing.Font("Tahoma", 7.25!, System.Drawing.FontStyle.Bold)
        Me.bCodeSearch.Image = CType(resources.GetObject("bCodeSearch.Image"), System.Drawing.Image)
        Me.bCodeSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bCodeSearch.Location = New System.Drawing.Point(8, 9)
        Me.bCodeSearch.Name = "bCodeSearch"
        Me.bCodeSearch.Size = New System.Drawing.Size(144, 20)
        Me.bCodeSearch.TabIndex = 5
        Me.bCodeSearch.Text = "Code Search"
        Me.bCodeSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbFuzzy
        '
        Me.cbFuzzy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFuzzy.Location = New System.Drawing.Point(160, 58)
        Me.cbFuzzy.Name = "cbFuzzy"
        Me.cbFuzzy.Size = New System.Drawing.Size(200, 16)
        Me.cbFuzzy.TabIndex = 11
        Me.cbFuzzy.Text = "Use fuzzy search algorythm"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(160, 114)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 54
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(184, 114)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 55
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'bDescSearch
        '
        Me.bDescSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bDescSearch.Font = New System.Drawing.Font("Tahoma", 7.25!, System.Drawing.FontStyle.Bold)
        Me.bDescSearch.Image = CType(resources.GetObject("bDescSearch.Image"), System.Drawing.Image)
        Me.bDescSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bDescSearch.Location = New System.Drawing.Point(8, 33)
        Me.bDescSearch.Name = "bDescSearch"
        Me.bDescSearch.Size = New System.Drawing.Size(144, 20)
        Me.bDescSearch.TabIndex = 9
        Me.bDescSearch.Text = "Description Search"
        Me.bDescSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbCode
        '
        Me.tbCode.BackColor = System.Drawing.Color.Honeydew
        Me.tbCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCode.Location = New System.Drawing.Point(160, 9)
        Me.tbCode.Name = "tbCode"
        Me.tbCode.Size = New System.Drawing.Size(200, 20)
        Me.tbCode.TabIndex = 10
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.lblTools)
        Me.Panel7.Controls.Add(Me.tcTools)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(372, 224)
        Me.Panel7.TabIndex = 91
        '
        'lblTools
        '
        Me.lblTools.BackColor = System.Drawing.Color.White
        Me.lblTools.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTools.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTools.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTools.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTools.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTools.Location = New System.Drawing.Point(0, 0)
        Me.lblTools.Name = "lblTools"
        Me.lblTools.Size = New System.Drawing.Size(372, 21)
        Me.lblTools.TabIndex = 88
        Me.lblTools.Text = "Details Tools"
        Me.lblTools.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tcTools
        '
        Me.tcTools.Controls.Add(Me.tTDetails)
        Me.tcTools.Controls.Add(Me.tTColours)
        Me.tcTools.Controls.Add(Me.tTRanges)
        Me.tcTools.Controls.Add(Me.tTStruct)
        Me.tcTools.Controls.Add(Me.tTBOM)
        Me.tcTools.Controls.Add(Me.tTROUTING)
        Me.tcTools.Controls.Add(Me.tTSuppliers)
        Me.tcTools.Controls.Add(Me.tTCosting)
        Me.tcTools.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcTools.Location = New System.Drawing.Point(0, 0)
        Me.tcTools.Name = "tcTools"
        Me.tcTools.SelectedIndex = 0
        Me.tcTools.Size = New System.Drawing.Size(372, 224)
        Me.tcTools.TabIndex = 9
        '
        'tTDetails
        '
        Me.tTDetails.BackColor = System.Drawing.Color.White
        Me.tTDetails.Controls.Add(Me.pbCopy)
        Me.tTDetails.Controls.Add(Me.cbRound1)
        Me.tTDetails.Controls.Add(Me.Panel5)
        Me.tTDetails.Controls.Add(Me.nCopyUpDwn)
        Me.tTDetails.Controls.Add(Me.cbDrop)
        Me.tTDetails.Controls.Add(Me.cbLift)
        Me.tTDetails.Controls.Add(Me.lFont2)
        Me.tTDetails.Controls.Add(Me.tbCopytoDesc)
        Me.tTDetails.Controls.Add(Me.lFont)
        Me.tTDetails.Controls.Add(Me.tbCopytoCode)
        Me.tTDetails.Controls.Add(Me.btCopyCode)
        Me.tTDetails.Controls.Add(Me.btJHCode)
        Me.tTDetails.Controls.Add(Me.btAddNewItem)
        Me.tTDetails.Controls.Add(Me.btImportDP)
        Me.tTDetails.Controls.Add(Me.tbNewItem)
        Me.tTDetails.Controls.Add(Me.tbDrawPower)
        Me.tTDetails.Location = New System.Drawing.Point(4, 23)
        Me.tTDetails.Name = "tTDetails"
        Me.tTDetails.Size = New System.Drawing.Size(364, 197)
        Me.tTDetails.TabIndex = 0
        Me.tTDetails.Text = "p1"
        '
        'pbCopy
        '
        Me.pbCopy.Location = New System.Drawing.Point(8, 144)
        Me.pbCopy.Name = "pbCopy"
        Me.pbCopy.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Broken
        Me.pbCopy.Properties.ReadOnly = True
        Me.pbCopy.Properties.ShowTitle = True
        Me.pbCopy.Size = New System.Drawing.Size(352, 16)
        Me.pbCopy.TabIndex = 86
        '
        'cbRound1
        '
        Me.cbRound1.AutoSize = True
        Me.cbRound1.BackColor = System.Drawing.Color.Transparent
        Me.cbRound1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbRound1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRound1.Location = New System.Drawing.Point(160, 120)
        Me.cbRound1.Name = "cbRound1"
        Me.cbRound1.Size = New System.Drawing.Size(59, 17)
        Me.cbRound1.TabIndex = 85
        Me.cbRound1.Text = "Round"
        Me.cbRound1.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Controls.Add(Me.rbPer)
        Me.Panel5.Controls.Add(Me.rbPound)
        Me.Panel5.Location = New System.Drawing.Point(218, 118)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(72, 21)
        Me.Panel5.TabIndex = 84
        '
        'rbPer
        '
        Me.rbPer.AutoSize = True
        Me.rbPer.Checked = True
        Me.rbPer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbPer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPer.ForeColor = System.Drawing.Color.Black
        Me.rbPer.Location = New System.Drawing.Point(3, 3)
        Me.rbPer.Name = "rbPer"
        Me.rbPer.Size = New System.Drawing.Size(37, 17)
        Me.rbPer.TabIndex = 78
        Me.rbPer.TabStop = True
        Me.rbPer.Text = "%"
        Me.rbPer.UseVisualStyleBackColor = True
        '
        'rbPound
        '
        Me.rbPound.AutoSize = True
        Me.rbPound.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbPound.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPound.ForeColor = System.Drawing.Color.Black
        Me.rbPound.Location = New System.Drawing.Point(41, 3)
        Me.rbPound.Name = "rbPound"
        Me.rbPound.Size = New System.Drawing.Size(31, 17)
        Me.rbPound.TabIndex = 78
        Me.rbPound.Text = "£"
        Me.rbPound.UseVisualStyleBackColor = True
        '
        'nCopyUpDwn
        '
        Me.nCopyUpDwn.BackColor = System.Drawing.Color.Honeydew
        Me.nCopyUpDwn.DecimalPlaces = 2
        Me.nCopyUpDwn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nCopyUpDwn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.nCopyUpDwn.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.nCopyUpDwn.Location = New System.Drawing.Point(296, 120)
        Me.nCopyUpDwn.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nCopyUpDwn.Name = "nCopyUpDwn"
        Me.nCopyUpDwn.Size = New System.Drawing.Size(64, 21)
        Me.nCopyUpDwn.TabIndex = 83
        Me.nCopyUpDwn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbDrop
        '
        Me.cbDrop.AutoSize = True
        Me.cbDrop.BackColor = System.Drawing.Color.Transparent
        Me.cbDrop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbDrop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDrop.Location = New System.Drawing.Point(80, 120)
        Me.cbDrop.Name = "cbDrop"
        Me.cbDrop.Size = New System.Drawing.Size(81, 17)
        Me.cbDrop.TabIndex = 82
        Me.cbDrop.Text = "Drop Price"
        Me.cbDrop.UseVisualStyleBackColor = False
        '
        'cbLift
        '
        Me.cbLift.AutoSize = True
        Me.cbLift.BackColor = System.Drawing.Color.Transparent
        Me.cbLift.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbLift.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbLift.Location = New System.Drawing.Point(8, 120)
        Me.cbLift.Name = "cbLift"
        Me.cbLift.Size = New System.Drawing.Size(72, 17)
        Me.cbLift.TabIndex = 81
        Me.cbLift.Text = "Lift Price"
        Me.cbLift.UseVisualStyleBackColor = False
        '
        'lFont2
        '
        Me.lFont2.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lFont2.Location = New System.Drawing.Point(228, 161)
        Me.lFont2.Name = "lFont2"
        Me.lFont2.Size = New System.Drawing.Size(100, 23)
        Me.lFont2.TabIndex = 53
        Me.lFont2.Visible = False
        '
        'tbCopytoDesc
        '
        Me.tbCopytoDesc.BackColor = System.Drawing.Color.Honeydew
        Me.tbCopytoDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCopytoDesc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbCopytoDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCopytoDesc.Location = New System.Drawing.Point(8, 96)
        Me.tbCopytoDesc.MaxLength = 75
        Me.tbCopytoDesc.Name = "tbCopytoDesc"
        Me.tbCopytoDesc.Size = New System.Drawing.Size(352, 20)
        Me.tbCopytoDesc.TabIndex = 48
        '
        'lFont
        '
        Me.lFont.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lFont.Location = New System.Drawing.Point(260, 161)
        Me.lFont.Name = "lFont"
        Me.lFont.Size = New System.Drawing.Size(100, 23)
        Me.lFont.TabIndex = 53
        Me.lFont.Visible = False
        '
        'tbCopytoCode
        '
        Me.tbCopytoCode.BackColor = System.Drawing.Color.Honeydew
        Me.tbCopytoCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCopytoCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbCopytoCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCopytoCode.Location = New System.Drawing.Point(240, 72)
        Me.tbCopytoCode.MaxLength = 25
        Me.tbCopytoCode.Name = "tbCopytoCode"
        Me.tbCopytoCode.Size = New System.Drawing.Size(120, 20)
        Me.tbCopytoCode.TabIndex = 47
        '
        'btCopyCode
        '
        Me.btCopyCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCopyCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCopyCode.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btCopyCode.ImageIndex = 0
        Me.btCopyCode.ImageList = Me.ImageList1
        Me.btCopyCode.Location = New System.Drawing.Point(8, 60)
        Me.btCopyCode.Name = "btCopyCode"
        Me.btCopyCode.Size = New System.Drawing.Size(224, 32)
        Me.btCopyCode.TabIndex = 46
        Me.btCopyCode.Text = "Copy Current Product to New Code" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "& Description (optional)"
        Me.btCopyCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCopyCode.UseMnemonic = False
        '
        'btJHCode
        '
        Me.btJHCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btJHCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btJHCode.Image = CType(resources.GetObject("btJHCode.Image"), System.Drawing.Image)
        Me.btJHCode.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btJHCode.Location = New System.Drawing.Point(8, 168)
        Me.btJHCode.Name = "btJHCode"
        Me.btJHCode.Size = New System.Drawing.Size(224, 24)
        Me.btJHCode.TabIndex = 45
        Me.btJHCode.Text = "Get new unique Code"
        Me.btJHCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btAddNewItem
        '
        Me.btAddNewItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddNewItem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddNewItem.Image = CType(resources.GetObject("btAddNewItem.Image"), System.Drawing.Image)
        Me.btAddNewItem.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAddNewItem.Location = New System.Drawing.Point(8, 4)
        Me.btAddNewItem.Name = "btAddNewItem"
        Me.btAddNewItem.Size = New System.Drawing.Size(224, 23)
        Me.btAddNewItem.TabIndex = 5
        Me.btAddNewItem.Text = "Add New Stock Item"
        Me.btAddNewItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btImportDP
        '
        Me.btImportDP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btImportDP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btImportDP.Image = CType(resources.GetObject("btImportDP.Image"), System.Drawing.Image)
        Me.btImportDP.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btImportDP.Location = New System.Drawing.Point(8, 32)
        Me.btImportDP.Name = "btImportDP"
        Me.btImportDP.Size = New System.Drawing.Size(224, 23)
        Me.btImportDP.TabIndex = 5
        Me.btImportDP.Text = "Import Item from Draw Power"
        Me.btImportDP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNewItem
        '
        Me.tbNewItem.BackColor = System.Drawing.Color.Honeydew
        Me.tbNewItem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbNewItem.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbNewItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbNewItem.Location = New System.Drawing.Point(240, 4)
        Me.tbNewItem.MaxLength = 25
        Me.tbNewItem.Name = "tbNewItem"
        Me.tbNewItem.Size = New System.Drawing.Size(120, 20)
        Me.tbNewItem.TabIndex = 10
        '
        'tbDrawPower
        '
        Me.tbDrawPower.BackColor = System.Drawing.Color.Honeydew
        Me.tbDrawPower.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDrawPower.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbDrawPower.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbDrawPower.Location = New System.Drawing.Point(240, 32)
        Me.tbDrawPower.MaxLength = 25
        Me.tbDrawPower.Name = "tbDrawPower"
        Me.tbDrawPower.Size = New System.Drawing.Size(120, 20)
        Me.tbDrawPower.TabIndex = 10
        '
        'tTColours
        '
        Me.tTColours.BackColor = System.Drawing.Color.Transparent
        Me.tTColours.Controls.Add(Me.tbCopy3)
        Me.tTColours.Controls.Add(Me.btCopy3)
        Me.tTColours.Controls.Add(Me.Label124)
        Me.tTColours.Controls.Add(Me.ProgressBar1)
        Me.tTColours.Controls.Add(Me.btDefLoc)
        Me.tTColours.Controls.Add(Me.Button9)
        Me.tTColours.Controls.Add(Me.Button28)
        Me.tTColours.Controls.Add(Me.Button32)
        Me.tTColours.Controls.Add(Me.Label23)
        Me.tTColours.Location = New System.Drawing.Point(4, 22)
        Me.tTColours.Name = "tTColours"
        Me.tTColours.Size = New System.Drawing.Size(364, 198)
        Me.tTColours.TabIndex = 3
        Me.tTColours.Text = "p3"
        '
        'tbCopy3
        '
        Me.tbCopy3.BackColor = System.Drawing.Color.Honeydew
        Me.tbCopy3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCopy3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCopy3.Location = New System.Drawing.Point(96, 168)
        Me.tbCopy3.MaxLength = 25
        Me.tbCopy3.Name = "tbCopy3"
        Me.tbCopy3.Size = New System.Drawing.Size(120, 20)
        Me.tbCopy3.TabIndex = 81
        '
        'btCopy3
        '
        Me.btCopy3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCopy3.Font = New System.Drawing.Font("Tahoma", 7.25!, System.Drawing.FontStyle.Bold)
        Me.btCopy3.Image = CType(resources.GetObject("btCopy3.Image"), System.Drawing.Image)
        Me.btCopy3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btCopy3.Location = New System.Drawing.Point(224, 168)
        Me.btCopy3.Name = "btCopy3"
        Me.btCopy3.Size = New System.Drawing.Size(137, 20)
        Me.btCopy3.TabIndex = 82
        Me.btCopy3.Text = "Copy from Product"
        Me.btCopy3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label124
        '
        Me.Label124.BackColor = System.Drawing.Color.Transparent
        Me.Label124.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label124.ForeColor = System.Drawing.Color.Navy
        Me.Label124.Location = New System.Drawing.Point(8, 168)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(107, 16)
        Me.Label124.TabIndex = 80
        Me.Label124.Text = "Product To Copy"
        Me.Label124.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(14, 149)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(346, 10)
        Me.ProgressBar1.TabIndex = 71
        Me.ProgressBar1.Visible = False
        '
        'btDefLoc
        '
        Me.btDefLoc.BackColor = System.Drawing.Color.Transparent
        Me.btDefLoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btDefLoc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDefLoc.Image = CType(resources.GetObject("btDefLoc.Image"), System.Drawing.Image)
        Me.btDefLoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btDefLoc.Location = New System.Drawing.Point(12, 8)
        Me.btDefLoc.Name = "btDefLoc"
        Me.btDefLoc.Size = New System.Drawing.Size(352, 24)
        Me.btDefLoc.TabIndex = 70
        Me.btDefLoc.Text = "Set all colours to default location"
        Me.btDefLoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btDefLoc.UseVisualStyleBackColor = False
        Me.btDefLoc.Visible = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Transparent
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button9.Location = New System.Drawing.Point(12, 40)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(352, 24)
        Me.Button9.TabIndex = 67
        Me.Button9.Text = "Add new location"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button9.UseVisualStyleBackColor = False
        Me.Button9.Visible = False
        '
        'Button28
        '
        Me.Button28.BackColor = System.Drawing.Color.Transparent
        Me.Button28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button28.Image = CType(resources.GetObject("Button28.Image"), System.Drawing.Image)
        Me.Button28.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button28.Location = New System.Drawing.Point(12, 72)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(352, 23)
        Me.Button28.TabIndex = 68
        Me.Button28.Text = "Remove current location"
        Me.Button28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button28.UseVisualStyleBackColor = False
        Me.Button28.Visible = False
        '
        'Button32
        '
        Me.Button32.BackColor = System.Drawing.Color.Transparent
        Me.Button32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button32.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button32.Image = CType(resources.GetObject("Button32.Image"), System.Drawing.Image)
        Me.Button32.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button32.Location = New System.Drawing.Point(12, 104)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(352, 23)
        Me.Button32.TabIndex = 69
        Me.Button32.Text = "Set all colours and items  to location 1"
        Me.Button32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button32.UseVisualStyleBackColor = False
        Me.Button32.Visible = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(9, 130)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(240, 16)
        Me.Label23.TabIndex = 66
        Me.Label23.Text = "Current Operation Progress"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label23.Visible = False
        '
        'tTRanges
        '
        Me.tTRanges.Controls.Add(Me.cbRound)
        Me.tTRanges.Controls.Add(Me.lvRangeSel)
        Me.tTRanges.Controls.Add(Me.Panel4)
        Me.tTRanges.Controls.Add(Me.btLiftCost)
        Me.tTRanges.Controls.Add(Me.rbDrop)
        Me.tTRanges.Controls.Add(Me.btRemoveRange)
        Me.tTRanges.Controls.Add(Me.NumericUpDown1)
        Me.tTRanges.Controls.Add(Me.Label68)
        Me.tTRanges.Controls.Add(Me.btClearRangeSel)
        Me.tTRanges.Controls.Add(Me.rbLift)
        Me.tTRanges.Controls.Add(Me.ProgressBar2)
        Me.tTRanges.Controls.Add(Me.Label22)
        Me.tTRanges.Controls.Add(Me.btAllProdType)
        Me.tTRanges.Controls.Add(Me.btLiftList)
        Me.tTRanges.Controls.Add(Me.btSelectRanges)
        Me.tTRanges.Location = New System.Drawing.Point(4, 22)
        Me.tTRanges.Name = "tTRanges"
        Me.tTRanges.Size = New System.Drawing.Size(364, 198)
        Me.tTRanges.TabIndex = 6
        Me.tTRanges.Text = "p5"
        '
        'cbRound
        '
        Me.cbRound.BackColor = System.Drawing.Color.Transparent
        Me.cbRound.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbRound.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRound.Location = New System.Drawing.Point(4, 40)
        Me.cbRound.Name = "cbRound"
        Me.cbRound.Size = New System.Drawing.Size(144, 20)
        Me.cbRound.TabIndex = 80
        Me.cbRound.Text = "Round up"
        Me.cbRound.UseVisualStyleBackColor = False
        '
        'lvRangeSel
        '
        Me.lvRangeSel.BackColor = System.Drawing.Color.MistyRose
        Me.lvRangeSel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvRangeSel.CheckBoxes = True
        Me.lvRangeSel.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader4})
        Me.lvRangeSel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvRangeSel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvRangeSel.FullRowSelect = True
        Me.lvRangeSel.GridLines = True
        Me.lvRangeSel.Location = New System.Drawing.Point(156, 32)
        Me.lvRangeSel.MultiSelect = False
        Me.lvRangeSel.Name = "lvRangeSel"
        Me.lvRangeSel.Size = New System.Drawing.Size(206, 120)
        Me.lvRangeSel.TabIndex = 55
        Me.lvRangeSel.UseCompatibleStateImageBehavior = False
        Me.lvRangeSel.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Range"
        Me.ColumnHeader1.Width = 189
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "ID"
        Me.ColumnHeader4.Width = 72
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.rbPerc)
        Me.Panel4.Controls.Add(Me.rbPric)
        Me.Panel4.Location = New System.Drawing.Point(232, 8)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(80, 21)
        Me.Panel4.TabIndex = 79
        '
        'rbPerc
        '
        Me.rbPerc.AutoSize = True
        Me.rbPerc.Checked = True
        Me.rbPerc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbPerc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPerc.ForeColor = System.Drawing.Color.Navy
        Me.rbPerc.Location = New System.Drawing.Point(3, 3)
        Me.rbPerc.Name = "rbPerc"
        Me.rbPerc.Size = New System.Drawing.Size(37, 17)
        Me.rbPerc.TabIndex = 78
        Me.rbPerc.TabStop = True
        Me.rbPerc.Text = "%"
        Me.rbPerc.UseVisualStyleBackColor = True
        '
        'rbPric
        '
        Me.rbPric.AutoSize = True
        Me.rbPric.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbPric.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPric.ForeColor = System.Drawing.Color.Navy
        Me.rbPric.Location = New System.Drawing.Point(41, 3)
        Me.rbPric.Name = "rbPric"
        Me.rbPric.Size = New System.Drawing.Size(31, 17)
        Me.rbPric.TabIndex = 78
        Me.rbPric.Text = "£"
        Me.rbPric.UseVisualStyleBackColor = True
        '
        'btLiftCost
        '
        Me.btLiftCost.BackColor = System.Drawing.Color.Transparent
        Me.btLiftCost.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btLiftCost.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLiftCost.Image = CType(resources.GetObject("btLiftCost.Image"), System.Drawing.Image)
        Me.btLiftCost.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btLiftCost.Location = New System.Drawing.Point(312, 157)
        Me.btLiftCost.Name = "btLiftCost"
        Me.btLiftCost.Size = New System.Drawing.Size(48, 24)
        Me.btLiftCost.TabIndex = 45
        Me.btLiftCost.Text = "% Cost Price"
        Me.btLiftCost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btLiftCost.UseVisualStyleBackColor = False
        Me.btLiftCost.Visible = False
        '
        'rbDrop
        '
        Me.rbDrop.BackColor = System.Drawing.Color.Transparent
        Me.rbDrop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbDrop.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDrop.Location = New System.Drawing.Point(72, 24)
        Me.rbDrop.Name = "rbDrop"
        Me.rbDrop.Size = New System.Drawing.Size(84, 17)
        Me.rbDrop.TabIndex = 74
        Me.rbDrop.Text = "Drop Price"
        Me.rbDrop.UseVisualStyleBackColor = False
        '
        'btRemoveRange
        '
        Me.btRemoveRange.BackColor = System.Drawing.Color.Transparent
        Me.btRemoveRange.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRemoveRange.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRemoveRange.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRemoveRange.Location = New System.Drawing.Point(8, 116)
        Me.btRemoveRange.Name = "btRemoveRange"
        Me.btRemoveRange.Size = New System.Drawing.Size(144, 24)
        Me.btRemoveRange.TabIndex = 77
        Me.btRemoveRange.Text = "Remove Selected"
        Me.btRemoveRange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRemoveRange.UseVisualStyleBackColor = False
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.BackColor = System.Drawing.Color.Honeydew
        Me.NumericUpDown1.DecimalPlaces = 2
        Me.NumericUpDown1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.NumericUpDown1.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.NumericUpDown1.Location = New System.Drawing.Point(157, 8)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(72, 21)
        Me.NumericUpDown1.TabIndex = 60
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Navy
        Me.Label68.Location = New System.Drawing.Point(0, 8)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(152, 16)
        Me.Label68.TabIndex = 75
        Me.Label68.Text = "Lift or Drop Price by"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btClearRangeSel
        '
        Me.btClearRangeSel.BackColor = System.Drawing.Color.Transparent
        Me.btClearRangeSel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btClearRangeSel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btClearRangeSel.Image = CType(resources.GetObject("btClearRangeSel.Image"), System.Drawing.Image)
        Me.btClearRangeSel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btClearRangeSel.Location = New System.Drawing.Point(272, 157)
        Me.btClearRangeSel.Name = "btClearRangeSel"
        Me.btClearRangeSel.Size = New System.Drawing.Size(88, 24)
        Me.btClearRangeSel.TabIndex = 42
        Me.btClearRangeSel.Text = "Clear List"
        Me.btClearRangeSel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btClearRangeSel.UseVisualStyleBackColor = False
        '
        'rbLift
        '
        Me.rbLift.BackColor = System.Drawing.Color.Transparent
        Me.rbLift.Checked = True
        Me.rbLift.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbLift.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbLift.Location = New System.Drawing.Point(4, 24)
        Me.rbLift.Name = "rbLift"
        Me.rbLift.Size = New System.Drawing.Size(104, 16)
        Me.rbLift.TabIndex = 74
        Me.rbLift.TabStop = True
        Me.rbLift.Text = "Lift Price"
        Me.rbLift.UseVisualStyleBackColor = False
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(8, 184)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(352, 8)
        Me.ProgressBar2.TabIndex = 73
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(8, 168)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(240, 16)
        Me.Label22.TabIndex = 72
        Me.Label22.Text = "Current Operation Progress"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btAllProdType
        '
        Me.btAllProdType.BackColor = System.Drawing.Color.Transparent
        Me.btAllProdType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAllProdType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAllProdType.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAllProdType.Location = New System.Drawing.Point(8, 144)
        Me.btAllProdType.Name = "btAllProdType"
        Me.btAllProdType.Size = New System.Drawing.Size(144, 24)
        Me.btAllProdType.TabIndex = 45
        Me.btAllProdType.Text = "Change All Prod Type"
        Me.btAllProdType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAllProdType.UseVisualStyleBackColor = False
        '
        'btLiftList
        '
        Me.btLiftList.BackColor = System.Drawing.Color.Transparent
        Me.btLiftList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btLiftList.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLiftList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btLiftList.Location = New System.Drawing.Point(8, 60)
        Me.btLiftList.Name = "btLiftList"
        Me.btLiftList.Size = New System.Drawing.Size(144, 24)
        Me.btLiftList.TabIndex = 45
        Me.btLiftList.Text = "Change List By %"
        Me.btLiftList.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btLiftList.UseVisualStyleBackColor = False
        '
        'btSelectRanges
        '
        Me.btSelectRanges.BackColor = System.Drawing.Color.Transparent
        Me.btSelectRanges.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSelectRanges.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSelectRanges.Image = CType(resources.GetObject("btSelectRanges.Image"), System.Drawing.Image)
        Me.btSelectRanges.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btSelectRanges.Location = New System.Drawing.Point(8, 88)
        Me.btSelectRanges.Name = "btSelectRanges"
        Me.btSelectRanges.Size = New System.Drawing.Size(144, 24)
        Me.btSelectRanges.TabIndex = 45
        Me.btSelectRanges.Text = "Select Ranges"
        Me.btSelectRanges.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btSelectRanges.UseVisualStyleBackColor = False
        '
        'tTStruct
        '
        Me.tTStruct.Controls.Add(Me.tbCopy)
        Me.tTStruct.Controls.Add(Me.btCopy)
        Me.tTStruct.Controls.Add(Me.Label74)
        Me.tTStruct.Location = New System.Drawing.Point(4, 22)
        Me.tTStruct.Name = "tTStruct"
        Me.tTStruct.Size = New System.Drawing.Size(364, 198)
        Me.tTStruct.TabIndex = 1
        Me.tTStruct.Text = "p7"
        '
        'tbCopy
        '
        Me.tbCopy.BackColor = System.Drawing.Color.Honeydew
        Me.tbCopy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCopy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCopy.Location = New System.Drawing.Point(96, 8)
        Me.tbCopy.MaxLength = 25
        Me.tbCopy.Name = "tbCopy"
        Me.tbCopy.Size = New System.Drawing.Size(122, 20)
        Me.tbCopy.TabIndex = 78
        '
        'btCopy
        '
        Me.btCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCopy.Font = New System.Drawing.Font("Tahoma", 7.25!, System.Drawing.FontStyle.Bold)
        Me.btCopy.Image = CType(resources.GetObject("btCopy.Image"), System.Drawing.Image)
        Me.btCopy.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btCopy.Location = New System.Drawing.Point(224, 8)
        Me.btCopy.Name = "btCopy"
        Me.btCopy.Size = New System.Drawing.Size(137, 20)
        Me.btCopy.TabIndex = 79
        Me.btCopy.Text = "Copy from Product"
        Me.btCopy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.Navy
        Me.Label74.Location = New System.Drawing.Point(6, 9)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(107, 14)
        Me.Label74.TabIndex = 6
        Me.Label74.Text = "Product To Copy"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tTBOM
        '
        Me.tTBOM.BackColor = System.Drawing.Color.Transparent
        Me.tTBOM.Controls.Add(Me.lBOMMatType)
        Me.tTBOM.Controls.Add(Me.tbBOMY)
        Me.tTBOM.Controls.Add(Me.Label109)
        Me.tTBOM.Controls.Add(Me.Label108)
        Me.tTBOM.Controls.Add(Me.lblBOMSearchResults)
        Me.tTBOM.Controls.Add(Me.bClearBOMMatType)
        Me.tTBOM.Controls.Add(Me.lBOMMatTypeID)
        Me.tTBOM.Controls.Add(Me.tbBOMX)
        Me.tTBOM.Controls.Add(Me.Label107)
        Me.tTBOM.Controls.Add(Me.tbBOMCodeSearch)
        Me.tTBOM.Controls.Add(Me.Label106)
        Me.tTBOM.Controls.Add(Me.bBOMCodeSearch)
        Me.tTBOM.Controls.Add(Me.lvBOMSearch)
        Me.tTBOM.Controls.Add(Me.btFindComp)
        Me.tTBOM.Location = New System.Drawing.Point(4, 22)
        Me.tTBOM.Name = "tTBOM"
        Me.tTBOM.Size = New System.Drawing.Size(364, 198)
        Me.tTBOM.TabIndex = 4
        Me.tTBOM.Text = "p4"
        '
        'lBOMMatType
        '
        Me.lBOMMatType.BackColor = System.Drawing.Color.Honeydew
        Me.lBOMMatType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lBOMMatType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBOMMatType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lBOMMatType.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lBOMMatType.ImageList = Me.ImageList1
        Me.lBOMMatType.Location = New System.Drawing.Point(128, 56)
    End Sub
End Class
