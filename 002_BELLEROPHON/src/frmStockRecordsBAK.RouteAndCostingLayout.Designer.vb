Partial Public Class frmStockRecordsBAK


    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockRecords))
        '
        'Label115
        '
        Me.Label115.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.ForeColor = System.Drawing.Color.Navy
        Me.Label115.Location = New System.Drawing.Point(8, 104)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(88, 21)
        Me.Label115.TabIndex = 109
        Me.Label115.Text = "On Order:"
        '
        'btrAddNewLoc
        '
        Me.btrAddNewLoc.BackColor = System.Drawing.Color.Transparent
        Me.btrAddNewLoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btrAddNewLoc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btrAddNewLoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btrAddNewLoc.Location = New System.Drawing.Point(448, 8)
        Me.btrAddNewLoc.Name = "btrAddNewLoc"
        Me.btrAddNewLoc.Size = New System.Drawing.Size(80, 24)
        Me.btrAddNewLoc.TabIndex = 106
        Me.btrAddNewLoc.Text = "Add New"
        Me.btrAddNewLoc.UseVisualStyleBackColor = False
        '
        'btrGetLocations
        '
        Me.btrGetLocations.BackColor = System.Drawing.Color.Transparent
        Me.btrGetLocations.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btrGetLocations.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btrGetLocations.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btrGetLocations.Location = New System.Drawing.Point(480, 40)
        Me.btrGetLocations.Name = "btrGetLocations"
        Me.btrGetLocations.Size = New System.Drawing.Size(32, 20)
        Me.btrGetLocations.TabIndex = 103
        Me.btrGetLocations.Text = "..."
        Me.btrGetLocations.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btrGetLocations.UseVisualStyleBackColor = False
        '
        'Label81
        '
        Me.Label81.BackColor = System.Drawing.Color.Transparent
        Me.Label81.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.DarkGray
        Me.Label81.Location = New System.Drawing.Point(176, 8)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(8, 21)
        Me.Label81.TabIndex = 101
        Me.Label81.Text = "*"
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.Transparent
        Me.Label83.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.Navy
        Me.Label83.Location = New System.Drawing.Point(185, 40)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(59, 16)
        Me.Label83.TabIndex = 100
        Me.Label83.Text = "Base:"
        '
        'lrLocLev
        '
        Me.lrLocLev.BackColor = System.Drawing.Color.Honeydew
        Me.lrLocLev.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrLocLev.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrLocLev.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrLocLev.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrLocLev.ImageList = Me.ImageList1
        Me.lrLocLev.Location = New System.Drawing.Point(408, 96)
        Me.lrLocLev.Name = "lrLocLev"
        Me.lrLocLev.Size = New System.Drawing.Size(72, 20)
        Me.lrLocLev.TabIndex = 98
        Me.lrLocLev.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btNextRLoc
        '
        Me.btNextRLoc.BackColor = System.Drawing.Color.Transparent
        Me.btNextRLoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btNextRLoc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNextRLoc.Image = CType(resources.GetObject("btNextRLoc.Image"), System.Drawing.Image)
        Me.btNextRLoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btNextRLoc.Location = New System.Drawing.Point(408, 8)
        Me.btNextRLoc.Name = "btNextRLoc"
        Me.btNextRLoc.Size = New System.Drawing.Size(32, 24)
        Me.btNextRLoc.TabIndex = 96
        Me.btNextRLoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btNextRLoc.UseVisualStyleBackColor = False
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.Transparent
        Me.Label85.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label85.Location = New System.Drawing.Point(344, 90)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(72, 32)
        Me.Label85.TabIndex = 99
        Me.Label85.Text = "Level at Location:"
        '
        'btPrevRLoc
        '
        Me.btPrevRLoc.BackColor = System.Drawing.Color.Transparent
        Me.btPrevRLoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btPrevRLoc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPrevRLoc.Image = CType(resources.GetObject("btPrevRLoc.Image"), System.Drawing.Image)
        Me.btPrevRLoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btPrevRLoc.Location = New System.Drawing.Point(368, 8)
        Me.btPrevRLoc.Name = "btPrevRLoc"
        Me.btPrevRLoc.Size = New System.Drawing.Size(32, 24)
        Me.btPrevRLoc.TabIndex = 97
        Me.btPrevRLoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btPrevRLoc.UseVisualStyleBackColor = False
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.Transparent
        Me.Label86.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.Navy
        Me.Label86.Location = New System.Drawing.Point(296, 8)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(24, 21)
        Me.Label86.TabIndex = 95
        Me.Label86.Text = "of"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lrLocTot
        '
        Me.lrLocTot.BackColor = System.Drawing.Color.MistyRose
        Me.lrLocTot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrLocTot.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrLocTot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrLocTot.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrLocTot.ImageList = Me.ImageList1
        Me.lrLocTot.Location = New System.Drawing.Point(320, 8)
        Me.lrLocTot.Name = "lrLocTot"
        Me.lrLocTot.Size = New System.Drawing.Size(40, 20)
        Me.lrLocTot.TabIndex = 94
        Me.lrLocTot.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lrLocN
        '
        Me.lrLocN.BackColor = System.Drawing.Color.MistyRose
        Me.lrLocN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrLocN.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrLocN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrLocN.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrLocN.ImageList = Me.ImageList1
        Me.lrLocN.Location = New System.Drawing.Point(256, 8)
        Me.lrLocN.Name = "lrLocN"
        Me.lrLocN.Size = New System.Drawing.Size(40, 20)
        Me.lrLocN.TabIndex = 92
        Me.lrLocN.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lrBay
        '
        Me.lrBay.BackColor = System.Drawing.Color.MistyRose
        Me.lrBay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrBay.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrBay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrBay.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrBay.ImageList = Me.ImageList1
        Me.lrBay.Location = New System.Drawing.Point(408, 64)
        Me.lrBay.Name = "lrBay"
        Me.lrBay.Size = New System.Drawing.Size(72, 20)
        Me.lrBay.TabIndex = 90
        Me.lrBay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lrRow
        '
        Me.lrRow.BackColor = System.Drawing.Color.MistyRose
        Me.lrRow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrRow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrRow.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrRow.ImageList = Me.ImageList1
        Me.lrRow.Location = New System.Drawing.Point(256, 64)
        Me.lrRow.Name = "lrRow"
        Me.lrRow.Size = New System.Drawing.Size(75, 20)
        Me.lrRow.TabIndex = 91
        Me.lrRow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lrBase
        '
        Me.lrBase.BackColor = System.Drawing.Color.Honeydew
        Me.lrBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrBase.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrBase.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrBase.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrBase.ImageList = Me.ImageList1
        Me.lrBase.Location = New System.Drawing.Point(257, 40)
        Me.lrBase.Name = "lrBase"
        Me.lrBase.Size = New System.Drawing.Size(224, 20)
        Me.lrBase.TabIndex = 88
        '
        'Label93
        '
        Me.Label93.BackColor = System.Drawing.Color.Transparent
        Me.Label93.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.Navy
        Me.Label93.Location = New System.Drawing.Point(344, 64)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(43, 21)
        Me.Label93.TabIndex = 87
        Me.Label93.Text = "Bay:"
        '
        'Label94
        '
        Me.Label94.BackColor = System.Drawing.Color.Transparent
        Me.Label94.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.Navy
        Me.Label94.Location = New System.Drawing.Point(184, 96)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(59, 24)
        Me.Label94.TabIndex = 86
        Me.Label94.Text = "Rack:"
        '
        'Label95
        '
        Me.Label95.BackColor = System.Drawing.Color.Transparent
        Me.Label95.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.ForeColor = System.Drawing.Color.Navy
        Me.Label95.Location = New System.Drawing.Point(184, 64)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(59, 16)
        Me.Label95.TabIndex = 85
        Me.Label95.Text = "Row:"
        '
        'Label96
        '
        Me.Label96.BackColor = System.Drawing.Color.Transparent
        Me.Label96.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ForeColor = System.Drawing.Color.Navy
        Me.Label96.Location = New System.Drawing.Point(184, 8)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(80, 21)
        Me.Label96.TabIndex = 84
        Me.Label96.Text = "Location:"
        '
        'lrCur
        '
        Me.lrCur.BackColor = System.Drawing.Color.Honeydew
        Me.lrCur.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrCur.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrCur.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrCur.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrCur.ImageList = Me.ImageList1
        Me.lrCur.Location = New System.Drawing.Point(88, 56)
        Me.lrCur.Name = "lrCur"
        Me.lrCur.Size = New System.Drawing.Size(72, 20)
        Me.lrCur.TabIndex = 80
        '
        'lrAlloc
        '
        Me.lrAlloc.BackColor = System.Drawing.Color.Honeydew
        Me.lrAlloc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrAlloc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrAlloc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrAlloc.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrAlloc.ImageList = Me.ImageList1
        Me.lrAlloc.Location = New System.Drawing.Point(88, 80)
        Me.lrAlloc.Name = "lrAlloc"
        Me.lrAlloc.Size = New System.Drawing.Size(72, 20)
        Me.lrAlloc.TabIndex = 82
        '
        'lrMin
        '
        Me.lrMin.BackColor = System.Drawing.Color.Honeydew
        Me.lrMin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrMin.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrMin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrMin.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrMin.ImageList = Me.ImageList1
        Me.lrMin.Location = New System.Drawing.Point(88, 32)
        Me.lrMin.Name = "lrMin"
        Me.lrMin.Size = New System.Drawing.Size(72, 20)
        Me.lrMin.TabIndex = 81
        '
        'Label100
        '
        Me.Label100.BackColor = System.Drawing.Color.Transparent
        Me.Label100.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.ForeColor = System.Drawing.Color.Navy
        Me.Label100.Location = New System.Drawing.Point(8, 32)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(88, 21)
        Me.Label100.TabIndex = 77
        Me.Label100.Text = "Min Level:"
        '
        'lrMax
        '
        Me.lrMax.BackColor = System.Drawing.Color.Honeydew
        Me.lrMax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrMax.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrMax.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrMax.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrMax.ImageList = Me.ImageList1
        Me.lrMax.Location = New System.Drawing.Point(88, 8)
        Me.lrMax.Name = "lrMax"
        Me.lrMax.Size = New System.Drawing.Size(72, 20)
        Me.lrMax.TabIndex = 83
        '
        'Label102
        '
        Me.Label102.BackColor = System.Drawing.Color.Transparent
        Me.Label102.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label102.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.ForeColor = System.Drawing.Color.Navy
        Me.Label102.Location = New System.Drawing.Point(8, 80)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(88, 21)
        Me.Label102.TabIndex = 79
        Me.Label102.Text = "Allocated:"
        '
        'Label103
        '
        Me.Label103.BackColor = System.Drawing.Color.Transparent
        Me.Label103.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.ForeColor = System.Drawing.Color.Navy
        Me.Label103.Location = New System.Drawing.Point(8, 56)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(88, 21)
        Me.Label103.TabIndex = 78
        Me.Label103.Text = "Current:"
        '
        'Label104
        '
        Me.Label104.BackColor = System.Drawing.Color.Transparent
        Me.Label104.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.ForeColor = System.Drawing.Color.Navy
        Me.Label104.Location = New System.Drawing.Point(8, 8)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(96, 21)
        Me.Label104.TabIndex = 76
        Me.Label104.Text = "Max Level:"
        '
        'txtFindRangeLvl
        '
        Me.txtFindRangeLvl.BackColor = System.Drawing.Color.Honeydew
        Me.txtFindRangeLvl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindRangeLvl.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFindRangeLvl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindRangeLvl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindRangeLvl.Location = New System.Drawing.Point(96, 40)
        Me.txtFindRangeLvl.MaxLength = 60
        Me.txtFindRangeLvl.Name = "txtFindRangeLvl"
        Me.txtFindRangeLvl.Size = New System.Drawing.Size(248, 21)
        Me.txtFindRangeLvl.TabIndex = 107
        '
        'Label114
        '
        Me.Label114.BackColor = System.Drawing.Color.Transparent
        Me.Label114.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.ForeColor = System.Drawing.Color.Navy
        Me.Label114.Location = New System.Drawing.Point(16, 42)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(80, 16)
        Me.Label114.TabIndex = 108
        Me.Label114.Text = "Find Range"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lrAvail
        '
        Me.lrAvail.BackColor = System.Drawing.Color.MistyRose
        Me.lrAvail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrAvail.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrAvail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrAvail.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrAvail.ImageList = Me.ImageList1
        Me.lrAvail.Location = New System.Drawing.Point(384, 24)
        Me.lrAvail.Name = "lrAvail"
        Me.lrAvail.Size = New System.Drawing.Size(136, 24)
        Me.lrAvail.TabIndex = 105
        Me.lrAvail.Text = "14"
        Me.lrAvail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.Color.Transparent
        Me.Label87.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.ForeColor = System.Drawing.Color.Navy
        Me.Label87.Location = New System.Drawing.Point(352, 8)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(176, 16)
        Me.Label87.TabIndex = 104
        Me.Label87.Text = "Available Stock in Range"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lrLOCSYSID
        '
        Me.lrLOCSYSID.BackColor = System.Drawing.Color.Honeydew
        Me.lrLOCSYSID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrLOCSYSID.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrLOCSYSID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrLOCSYSID.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrLOCSYSID.ImageList = Me.ImageList1
        Me.lrLOCSYSID.Location = New System.Drawing.Point(360, 256)
        Me.lrLOCSYSID.Name = "lrLOCSYSID"
        Me.lrLOCSYSID.Size = New System.Drawing.Size(104, 20)
        Me.lrLOCSYSID.TabIndex = 93
        Me.lrLOCSYSID.Visible = False
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Navy
        Me.Label50.Location = New System.Drawing.Point(352, 216)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(72, 47)
        Me.Label50.TabIndex = 57
        Me.Label50.Text = resources.GetString("Label50.Text")
        Me.Label50.Visible = False
        '
        'tpRoute
        '
        Me.tpRoute.BackColor = System.Drawing.Color.Transparent
        Me.tpRoute.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpRoute.Controls.Add(Me.BtnDown)
        Me.tpRoute.Controls.Add(Me.BtnUp)
        Me.tpRoute.Controls.Add(Me.SplitContainer3)
        Me.tpRoute.ImageIndex = 1
        Me.tpRoute.Location = New System.Drawing.Point(4, 23)
        Me.tpRoute.Name = "tpRoute"
        Me.tpRoute.Size = New System.Drawing.Size(543, 496)
        Me.tpRoute.TabIndex = 5
        Me.tpRoute.Text = "Routing"
        Me.tpRoute.UseVisualStyleBackColor = True
        Me.tpRoute.Visible = False
        '
        'BtnDown
        '
        Me.BtnDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDown.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDown.Location = New System.Drawing.Point(439, 6)
        Me.BtnDown.Name = "BtnDown"
        Me.BtnDown.Size = New System.Drawing.Size(81, 32)
        Me.BtnDown.TabIndex = 92
        Me.BtnDown.Text = "Move down"
        Me.BtnDown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnUp
        '
        Me.BtnUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnUp.Location = New System.Drawing.Point(364, 6)
        Me.BtnUp.Name = "BtnUp"
        Me.BtnUp.Size = New System.Drawing.Size(69, 32)
        Me.BtnUp.TabIndex = 91
        Me.BtnUp.Text = "Move up"
        Me.BtnUp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Location = New System.Drawing.Point(8, 40)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.lvRoutes)
        Me.SplitContainer3.Panel1.Controls.Add(Me.btnRemoveChkRoute)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Label32)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.lvRouteChoices)
        Me.SplitContainer3.Panel2.Controls.Add(Me.btnAddChkChoices)
        Me.SplitContainer3.Panel2.Controls.Add(Me.Label35)
        Me.SplitContainer3.Size = New System.Drawing.Size(512, 416)
        Me.SplitContainer3.SplitterDistance = 144
        Me.SplitContainer3.TabIndex = 90
        '
        'lvRoutes
        '
        Me.lvRoutes.BackColor = System.Drawing.Color.MistyRose
        Me.lvRoutes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvRoutes.CheckBoxes = True
        Me.lvRoutes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.rCode, Me.rRouting, Me.rDateTime, Me.rCost, Me.rID})
        Me.lvRoutes.ContextMenuStrip = Me.cmAll
        Me.lvRoutes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvRoutes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvRoutes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvRoutes.FullRowSelect = True
        Me.lvRoutes.GridLines = True
        Me.lvRoutes.Location = New System.Drawing.Point(0, 16)
        Me.lvRoutes.MultiSelect = False
        Me.lvRoutes.Name = "lvRoutes"
        Me.lvRoutes.Size = New System.Drawing.Size(512, 104)
        Me.lvRoutes.TabIndex = 74
        Me.lvRoutes.UseCompatibleStateImageBehavior = False
        Me.lvRoutes.View = System.Windows.Forms.View.Details
        '
        'rCode
        '
        Me.rCode.Text = "Code"
        Me.rCode.Width = 55
        '
        'rRouting
        '
        Me.rRouting.Text = "Routing Description"
        Me.rRouting.Width = 200
        '
        'rDateTime
        '
        Me.rDateTime.Text = "Date"
        Me.rDateTime.Width = 100
        '
        'rCost
        '
        Me.rCost.Text = "Cost"
        Me.rCost.Width = 55
        '
        'rID
        '
        Me.rID.Text = "ID"
        Me.rID.Width = 75
        '
        'btnRemoveChkRoute
        '
        Me.btnRemoveChkRoute.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRemoveChkRoute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveChkRoute.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveChkRoute.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemoveChkRoute.Location = New System.Drawing.Point(0, 120)
        Me.btnRemoveChkRoute.Name = "btnRemoveChkRoute"
        Me.btnRemoveChkRoute.Size = New System.Drawing.Size(512, 24)
        Me.btnRemoveChkRoute.TabIndex = 78
        Me.btnRemoveChkRoute.Text = "Remove Checked Routing for the Item"
        Me.btnRemoveChkRoute.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(0, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(512, 16)
        Me.Label32.TabIndex = 76
        Me.Label32.Text = "Routing order for this Item"
        '
        'lvRouteChoices
        '
        Me.lvRouteChoices.BackColor = System.Drawing.Color.MistyRose
        Me.lvRouteChoices.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvRouteChoices.CheckBoxes = True
        Me.lvRouteChoices.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.rcCode, Me.rcRouting, Me.rcCost, Me.rcID})
        Me.lvRouteChoices.ContextMenuStrip = Me.cmAll
        Me.lvRouteChoices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvRouteChoices.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvRouteChoices.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvRouteChoices.FullRowSelect = True
        Me.lvRouteChoices.GridLines = True
        Me.lvRouteChoices.Location = New System.Drawing.Point(0, 16)
        Me.lvRouteChoices.MultiSelect = False
        Me.lvRouteChoices.Name = "lvRouteChoices"
        Me.lvRouteChoices.Size = New System.Drawing.Size(512, 228)
        Me.lvRouteChoices.TabIndex = 75
        Me.lvRouteChoices.UseCompatibleStateImageBehavior = False
        Me.lvRouteChoices.View = System.Windows.Forms.View.Details
        '
        'rcCode
        '
        Me.rcCode.Text = "Code"
        Me.rcCode.Width = 55
        '
        'rcRouting
        '
        Me.rcRouting.Text = "Routing Description"
        Me.rcRouting.Width = 200
        '
        'rcCost
        '
        Me.rcCost.Text = "Cost"
        Me.rcCost.Width = 55
        '
        'rcID
        '
        Me.rcID.Text = "ID"
        Me.rcID.Width = 75
        '
        'btnAddChkChoices
        '
        Me.btnAddChkChoices.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAddChkChoices.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddChkChoices.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddChkChoices.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddChkChoices.Location = New System.Drawing.Point(0, 244)
        Me.btnAddChkChoices.Name = "btnAddChkChoices"
        Me.btnAddChkChoices.Size = New System.Drawing.Size(512, 24)
        Me.btnAddChkChoices.TabIndex = 79
        Me.btnAddChkChoices.Text = "Add Checked Routing Choices to Item"
        Me.btnAddChkChoices.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Navy
        Me.Label35.Location = New System.Drawing.Point(0, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(512, 16)
        Me.Label35.TabIndex = 77
        Me.Label35.Text = "Routing Choices"
        '
        'tpCosting
        '
        Me.tpCosting.BackColor = System.Drawing.Color.Transparent
        Me.tpCosting.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpCosting.Controls.Add(Me.cbRE)
        Me.tpCosting.Controls.Add(Me.cbOE)
        Me.tpCosting.Controls.Add(Me.rbWorst)
        Me.tpCosting.Controls.Add(Me.rbBest)
        Me.tpCosting.Controls.Add(Me.rbAv)
        Me.tpCosting.Controls.Add(Me.btGetParts)
        Me.tpCosting.Controls.Add(Me.btOverhead)
        Me.tpCosting.Controls.Add(Me.btLabour)
        Me.tpCosting.Controls.Add(Me.tbTotAv)
        Me.tpCosting.Controls.Add(Me.tbTot)
        Me.tpCosting.Controls.Add(Me.tbOver)
        Me.tpCosting.Controls.Add(Me.tbLabour)
        Me.tpCosting.Controls.Add(Me.pbBatch)
        Me.tpCosting.Controls.Add(Me.Label89)
        Me.tpCosting.Controls.Add(Me.Label92)
        Me.tpCosting.Controls.Add(Me.Label91)
        Me.tpCosting.Controls.Add(Me.Label97)
        Me.tpCosting.Controls.Add(Me.Label99)
        Me.tpCosting.Controls.Add(Me.Label90)
        Me.tpCosting.Controls.Add(Me.Label88)
        Me.tpCosting.Controls.Add(Me.btCostCurrent)
        Me.tpCosting.Controls.Add(Me.btBatchRunCosting)
        Me.tpCosting.Controls.Add(Me.cbBIN)
        Me.tpCosting.Controls.Add(Me.cbMatE)
        Me.tpCosting.Controls.Add(Me.cbLE)
        Me.tpCosting.ForeColor = System.Drawing.Color.DarkBlue
        Me.tpCosting.ImageIndex = 1
        Me.tpCosting.Location = New System.Drawing.Point(4, 23)
        Me.tpCosting.Name = "tpCosting"
        Me.tpCosting.Size = New System.Drawing.Size(543, 496)
        Me.tpCosting.TabIndex = 7
        Me.tpCosting.Text = "Costing"
        Me.tpCosting.UseVisualStyleBackColor = True
        '
        'cbRE
        '
        Me.cbRE.BackColor = System.Drawing.Color.Transparent
        Me.cbRE.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbRE.Checked = True
        Me.cbRE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbRE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbRE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRE.ForeColor = System.Drawing.Color.DarkBlue
        Me.cbRE.Image = CType(resources.GetObject("cbRE.Image"), System.Drawing.Image)
        Me.cbRE.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbRE.Location = New System.Drawing.Point(8, 152)
        Me.cbRE.Name = "cbRE"
        Me.cbRE.Size = New System.Drawing.Size(238, 24)
        Me.cbRE.TabIndex = 57
        Me.cbRE.Text = "Use routing equations"
        Me.cbRE.UseVisualStyleBackColor = False
        '
        'cbOE
        '
        Me.cbOE.BackColor = System.Drawing.Color.Transparent
        Me.cbOE.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbOE.Checked = True
        Me.cbOE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbOE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbOE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbOE.ForeColor = System.Drawing.Color.DarkBlue
        Me.cbOE.Image = CType(resources.GetObject("cbOE.Image"), System.Drawing.Image)
        Me.cbOE.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbOE.Location = New System.Drawing.Point(8, 122)
        Me.cbOE.Name = "cbOE"
        Me.cbOE.Size = New System.Drawing.Size(238, 24)
        Me.cbOE.TabIndex = 2
        Me.cbOE.Text = "Use overheads equations"
        Me.cbOE.UseVisualStyleBackColor = False
        '
        'rbWorst
        '
        Me.rbWorst.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbWorst.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbWorst.Image = CType(resources.GetObject("rbWorst.Image"), System.Drawing.Image)
        Me.rbWorst.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbWorst.Location = New System.Drawing.Point(283, 154)
        Me.rbWorst.Name = "rbWorst"
        Me.rbWorst.Size = New System.Drawing.Size(236, 19)
        Me.rbWorst.TabIndex = 56
        Me.rbWorst.Text = "Use worst price"
        Me.rbWorst.UseVisualStyleBackColor = True
        '
        'rbBest
        '
        Me.rbBest.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbBest.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbBest.Image = CType(resources.GetObject("rbBest.Image"), System.Drawing.Image)
        Me.rbBest.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbBest.Location = New System.Drawing.Point(282, 128)
        Me.rbBest.Name = "rbBest"
        Me.rbBest.Size = New System.Drawing.Size(237, 19)
        Me.rbBest.TabIndex = 56
        Me.rbBest.Text = "Use best price"
        Me.rbBest.UseVisualStyleBackColor = True
        '
        'rbAv
        '
        Me.rbAv.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbAv.Checked = True
        Me.rbAv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbAv.Image = CType(resources.GetObject("rbAv.Image"), System.Drawing.Image)
        Me.rbAv.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbAv.Location = New System.Drawing.Point(281, 103)
        Me.rbAv.Name = "rbAv"
        Me.rbAv.Size = New System.Drawing.Size(237, 19)
        Me.rbAv.TabIndex = 56
        Me.rbAv.TabStop = True
        Me.rbAv.Text = "Use average price"
        Me.rbAv.UseVisualStyleBackColor = True
        '
        'btGetParts
        '
        Me.btGetParts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btGetParts.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGetParts.ForeColor = System.Drawing.Color.Black
        Me.btGetParts.Image = CType(resources.GetObject("btGetParts.Image"), System.Drawing.Image)
        Me.btGetParts.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btGetParts.Location = New System.Drawing.Point(430, 292)
        Me.btGetParts.Name = "btGetParts"
        Me.btGetParts.Size = New System.Drawing.Size(26, 20)
        Me.btGetParts.TabIndex = 55
        Me.btGetParts.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btOverhead
        '
        Me.btOverhead.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btOverhead.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btOverhead.ForeColor = System.Drawing.Color.Black
        Me.btOverhead.Image = CType(resources.GetObject("btOverhead.Image"), System.Drawing.Image)
        Me.btOverhead.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btOverhead.Location = New System.Drawing.Point(430, 266)
        Me.btOverhead.Name = "btOverhead"
        Me.btOverhead.Size = New System.Drawing.Size(26, 20)
        Me.btOverhead.TabIndex = 55
        Me.btOverhead.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btLabour
        '
        Me.btLabour.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btLabour.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLabour.ForeColor = System.Drawing.Color.Black
        Me.btLabour.Image = CType(resources.GetObject("btLabour.Image"), System.Drawing.Image)
        Me.btLabour.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btLabour.Location = New System.Drawing.Point(430, 240)
        Me.btLabour.Name = "btLabour"
        Me.btLabour.Size = New System.Drawing.Size(26, 20)
        Me.btLabour.TabIndex = 55
        Me.btLabour.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbTotAv
        '
        Me.tbTotAv.BackColor = System.Drawing.Color.MistyRose
        Me.tbTotAv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTotAv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbTotAv.Location = New System.Drawing.Point(329, 318)
        Me.tbTotAv.Name = "tbTotAv"
        Me.tbTotAv.ReadOnly = True
        Me.tbTotAv.Size = New System.Drawing.Size(95, 20)
        Me.tbTotAv.TabIndex = 54
        Me.tbTotAv.Text = "6.64"
        '
        'tbTot
        '
        Me.tbTot.BackColor = System.Drawing.Color.MistyRose
        Me.tbTot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbTot.Location = New System.Drawing.Point(329, 292)
        Me.tbTot.Name = "tbTot"
        Me.tbTot.ReadOnly = True
        Me.tbTot.Size = New System.Drawing.Size(95, 20)
        Me.tbTot.TabIndex = 54
        Me.tbTot.Text = "336241"
        '
        'tbOver
        '
        Me.tbOver.BackColor = System.Drawing.Color.MistyRose
        Me.tbOver.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbOver.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbOver.Location = New System.Drawing.Point(329, 266)
        Me.tbOver.Name = "tbOver"
        Me.tbOver.ReadOnly = True
        Me.tbOver.Size = New System.Drawing.Size(95, 20)
        Me.tbOver.TabIndex = 54
        Me.tbOver.Text = "1507000"
        '
        'tbLabour
        '
        Me.tbLabour.BackColor = System.Drawing.Color.MistyRose
        Me.tbLabour.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbLabour.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbLabour.Location = New System.Drawing.Point(329, 240)
        Me.tbLabour.Name = "tbLabour"
        Me.tbLabour.ReadOnly = True
        Me.tbLabour.Size = New System.Drawing.Size(95, 20)
        Me.tbLabour.TabIndex = 54
        Me.tbLabour.Text = "727000"
        '
        'pbBatch
        '
        Me.pbBatch.Location = New System.Drawing.Point(8, 352)
        Me.pbBatch.Name = "pbBatch"
        Me.pbBatch.Size = New System.Drawing.Size(512, 16)
        Me.pbBatch.TabIndex = 53
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.Transparent
        Me.Label89.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.ForeColor = System.Drawing.Color.Navy
        Me.Label89.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label89.Location = New System.Drawing.Point(15, 265)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(305, 20)
        Me.Label89.TabIndex = 44
        Me.Label89.Text = "Annual Overheads Cost £"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label92
        '
        Me.Label92.BackColor = System.Drawing.Color.Transparent
        Me.Label92.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.ForeColor = System.Drawing.Color.Navy
        Me.Label92.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label92.Location = New System.Drawing.Point(15, 318)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(305, 17)
        Me.Label92.TabIndex = 44
        Me.Label92.Text = "Average Total Labour + Overhead per part £"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label91
        '
        Me.Label91.BackColor = System.Drawing.Color.Transparent
        Me.Label91.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.Navy
        Me.Label91.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label91.Location = New System.Drawing.Point(8, 293)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(312, 17)
        Me.Label91.TabIndex = 44
        Me.Label91.Text = "Total number of Parts produced over 12 months"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label97
        '
        Me.Label97.BackColor = System.Drawing.Color.Transparent
        Me.Label97.Font = New System.Drawing.Font("Tahoma", 9.25!, System.Drawing.FontStyle.Bold)
        Me.Label97.ForeColor = System.Drawing.Color.Navy
        Me.Label97.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label97.Location = New System.Drawing.Point(9, 50)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(246, 20)
        Me.Label97.TabIndex = 44
        Me.Label97.Text = "Equation Rules for Stock Costing"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label99
        '
        Me.Label99.BackColor = System.Drawing.Color.Transparent
        Me.Label99.Font = New System.Drawing.Font("Tahoma", 8.75!, System.Drawing.FontStyle.Bold)
        Me.Label99.ForeColor = System.Drawing.Color.Navy
        Me.Label99.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label99.Location = New System.Drawing.Point(280, 53)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(239, 15)
        Me.Label99.TabIndex = 44
        Me.Label99.Text = "Bought in Items in BOM"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label90
        '
        Me.Label90.BackColor = System.Drawing.Color.Transparent
        Me.Label90.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.ForeColor = System.Drawing.Color.Navy
        Me.Label90.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label90.Location = New System.Drawing.Point(15, 203)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(505, 32)
        Me.Label90.TabIndex = 44
        Me.Label90.Text = "Manufacturing Costs for all parts"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.Transparent
        Me.Label88.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.Navy
        Me.Label88.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label88.Location = New System.Drawing.Point(15, 238)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(305, 20)
        Me.Label88.TabIndex = 44
        Me.Label88.Text = "Annual Labour Cost £"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btCostCurrent
        '
        Me.btCostCurrent.BackColor = System.Drawing.Color.Transparent
        Me.btCostCurrent.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCostCurrent.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCostCurrent.ForeColor = System.Drawing.Color.Black
        Me.btCostCurrent.Image = CType(resources.GetObject("btCostCurrent.Image"), System.Drawing.Image)
        Me.btCostCurrent.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCostCurrent.Location = New System.Drawing.Point(8, 379)
        Me.btCostCurrent.Name = "btCostCurrent"
        Me.btCostCurrent.Size = New System.Drawing.Size(520, 23)
        Me.btCostCurrent.TabIndex = 51
        Me.btCostCurrent.Text = "Run Costing for Current Product Based On Selected Costing Rules"
        Me.btCostCurrent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btCostCurrent.UseVisualStyleBackColor = False
        '
        'btBatchRunCosting
        '
        Me.btBatchRunCosting.BackColor = System.Drawing.Color.Transparent
        Me.btBatchRunCosting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btBatchRunCosting.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btBatchRunCosting.ForeColor = System.Drawing.Color.Black
        Me.btBatchRunCosting.Image = CType(resources.GetObject("btBatchRunCosting.Image"), System.Drawing.Image)
        Me.btBatchRunCosting.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btBatchRunCosting.Location = New System.Drawing.Point(8, 408)
        Me.btBatchRunCosting.Name = "btBatchRunCosting"
        Me.btBatchRunCosting.Size = New System.Drawing.Size(520, 23)
        Me.btBatchRunCosting.TabIndex = 51
        Me.btBatchRunCosting.Text = "Batch Run Costing Based On Selected Costing Rules"
        Me.btBatchRunCosting.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btBatchRunCosting.UseVisualStyleBackColor = False
        '
        'cbBIN
        '
        Me.cbBIN.BackColor = System.Drawing.Color.Transparent
        Me.cbBIN.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbBIN.Checked = True
        Me.cbBIN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbBIN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbBIN.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBIN.ForeColor = System.Drawing.Color.DarkBlue
        Me.cbBIN.Image = CType(resources.GetObject("cbBIN.Image"), System.Drawing.Image)
        Me.cbBIN.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbBIN.Location = New System.Drawing.Point(281, 73)
        Me.cbBIN.Name = "cbBIN"
        Me.cbBIN.Size = New System.Drawing.Size(237, 24)
        Me.cbBIN.TabIndex = 2
        Me.cbBIN.Text = "Use bought in items price"
        Me.cbBIN.UseVisualStyleBackColor = False
        '
        'cbMatE
        '
        Me.cbMatE.BackColor = System.Drawing.Color.Transparent
        Me.cbMatE.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbMatE.Checked = True
        Me.cbMatE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbMatE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbMatE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMatE.ForeColor = System.Drawing.Color.DarkBlue
        Me.cbMatE.Image = CType(resources.GetObject("cbMatE.Image"), System.Drawing.Image)
        Me.cbMatE.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbMatE.Location = New System.Drawing.Point(8, 73)
        Me.cbMatE.Name = "cbMatE"
        Me.cbMatE.Size = New System.Drawing.Size(238, 24)
        Me.cbMatE.TabIndex = 2
        Me.cbMatE.Text = "Use material equations"
        Me.cbMatE.UseVisualStyleBackColor = False
        '
        'cbLE
        '
        Me.cbLE.BackColor = System.Drawing.Color.Transparent
        Me.cbLE.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbLE.Checked = True
        Me.cbLE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbLE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbLE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbLE.ForeColor = System.Drawing.Color.DarkBlue
        Me.cbLE.Image = CType(resources.GetObject("cbLE.Image"), System.Drawing.Image)
        Me.cbLE.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbLE.Location = New System.Drawing.Point(8, 96)
        Me.cbLE.Name = "cbLE"
        Me.cbLE.Size = New System.Drawing.Size(238, 24)
        Me.cbLE.TabIndex = 1
        Me.cbLE.Text = "Use labour equations"
        Me.cbLE.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.lblSetTab)
        Me.Panel6.Controls.Add(Me.chkboxAllTabsNotDone)
        Me.Panel6.Controls.Add(Me.chkboxAllTabsDone)
        Me.Panel6.Controls.Add(Me.chkboxTabDone)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(551, 32)
        Me.Panel6.TabIndex = 32
        '
        'lblSetTab
        '
        Me.lblSetTab.BackColor = System.Drawing.Color.Transparent
        Me.lblSetTab.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetTab.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSetTab.Location = New System.Drawing.Point(40, 10)
        Me.lblSetTab.Name = "lblSetTab"
        Me.lblSetTab.Size = New System.Drawing.Size(176, 16)
        Me.lblSetTab.TabIndex = 85
        Me.lblSetTab.Text = "Set Selected Tab Not Done"
        '
        'chkboxAllTabsNotDone
        '
        Me.chkboxAllTabsNotDone.BackColor = System.Drawing.Color.Transparent
        Me.chkboxAllTabsNotDone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxAllTabsNotDone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxAllTabsNotDone.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkboxAllTabsNotDone.ImageIndex = 0
        Me.chkboxAllTabsNotDone.ImageList = Me.ImageList1
        Me.chkboxAllTabsNotDone.Location = New System.Drawing.Point(376, 8)
        Me.chkboxAllTabsNotDone.Name = "chkboxAllTabsNotDone"
        Me.chkboxAllTabsNotDone.Size = New System.Drawing.Size(160, 17)
        Me.chkboxAllTabsNotDone.TabIndex = 84
        Me.chkboxAllTabsNotDone.Text = "Set All Tabs Not Done"
        Me.chkboxAllTabsNotDone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkboxAllTabsNotDone.UseVisualStyleBackColor = False
        '
        'chkboxAllTabsDone
        '
        Me.chkboxAllTabsDone.BackColor = System.Drawing.Color.Transparent
        Me.chkboxAllTabsDone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxAllTabsDone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxAllTabsDone.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkboxAllTabsDone.ImageIndex = 1
        Me.chkboxAllTabsDone.ImageList = Me.ImageList1
        Me.chkboxAllTabsDone.Location = New System.Drawing.Point(216, 8)

    End Sub

End Class
