Partial Class frmStockRecords
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockRecords))
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(224, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 21)
        Me.Label4.TabIndex = 80
        Me.Label4.Text = "Y:"
        '
        'lXd
        '
        Me.lXd.BackColor = System.Drawing.Color.Honeydew
        Me.lXd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lXd.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lXd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lXd.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lXd.ImageList = Me.ImageList1
        Me.lXd.Location = New System.Drawing.Point(248, 112)
        Me.lXd.Name = "lXd"
        Me.lXd.Size = New System.Drawing.Size(72, 20)
        Me.lXd.TabIndex = 79
        Me.lXd.Text = "600"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(224, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 21)
        Me.Label3.TabIndex = 78
        Me.Label3.Text = "X:"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(216, 48)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(136, 16)
        Me.Label20.TabIndex = 64
        Me.Label20.Text = "Material Type"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(32, 48)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 16)
        Me.Label18.TabIndex = 62
        Me.Label18.Text = "Edged"
        '
        'cbG3
        '
        Me.cbG3.BackColor = System.Drawing.Color.Transparent
        Me.cbG3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbG3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbG3.Location = New System.Drawing.Point(98, 400)
        Me.cbG3.Name = "cbG3"
        Me.cbG3.Size = New System.Drawing.Size(24, 24)
        Me.cbG3.TabIndex = 48
        Me.cbG3.Text = "3"
        Me.cbG3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbG3.UseVisualStyleBackColor = False
        '
        'cbG2
        '
        Me.cbG2.BackColor = System.Drawing.Color.Transparent
        Me.cbG2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbG2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbG2.Location = New System.Drawing.Point(184, 320)
        Me.cbG2.Name = "cbG2"
        Me.cbG2.Size = New System.Drawing.Size(24, 24)
        Me.cbG2.TabIndex = 47
        Me.cbG2.Text = "2"
        Me.cbG2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbG2.UseVisualStyleBackColor = False
        '
        'cbG1
        '
        Me.cbG1.BackColor = System.Drawing.Color.Transparent
        Me.cbG1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbG1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbG1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbG1.Location = New System.Drawing.Point(98, 240)
        Me.cbG1.Name = "cbG1"
        Me.cbG1.Size = New System.Drawing.Size(24, 16)
        Me.cbG1.TabIndex = 46
        Me.cbG1.Text = "1"
        Me.cbG1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbG1.UseVisualStyleBackColor = False
        '
        'cbG4
        '
        Me.cbG4.BackColor = System.Drawing.Color.Transparent
        Me.cbG4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbG4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbG4.Location = New System.Drawing.Point(8, 320)
        Me.cbG4.Name = "cbG4"
        Me.cbG4.Size = New System.Drawing.Size(24, 24)
        Me.cbG4.TabIndex = 45
        Me.cbG4.Text = "4"
        Me.cbG4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbG4.UseVisualStyleBackColor = False
        '
        'cbE2
        '
        Me.cbE2.BackColor = System.Drawing.Color.Transparent
        Me.cbE2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbE2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbE2.Location = New System.Drawing.Point(184, 128)
        Me.cbE2.Name = "cbE2"
        Me.cbE2.Size = New System.Drawing.Size(16, 24)
        Me.cbE2.TabIndex = 44
        Me.cbE2.UseVisualStyleBackColor = False
        '
        'cbE3
        '
        Me.cbE3.BackColor = System.Drawing.Color.Transparent
        Me.cbE3.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbE3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbE3.Location = New System.Drawing.Point(96, 208)
        Me.cbE3.Name = "cbE3"
        Me.cbE3.Size = New System.Drawing.Size(16, 24)
        Me.cbE3.TabIndex = 43
        Me.cbE3.UseVisualStyleBackColor = False
        '
        'cbE4
        '
        Me.cbE4.BackColor = System.Drawing.Color.Transparent
        Me.cbE4.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbE4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbE4.Location = New System.Drawing.Point(8, 128)
        Me.cbE4.Name = "cbE4"
        Me.cbE4.Size = New System.Drawing.Size(16, 24)
        Me.cbE4.TabIndex = 42
        Me.cbE4.UseVisualStyleBackColor = False
        '
        'cbE1
        '
        Me.cbE1.BackColor = System.Drawing.Color.Transparent
        Me.cbE1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbE1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbE1.Location = New System.Drawing.Point(96, 48)
        Me.cbE1.Name = "cbE1"
        Me.cbE1.Size = New System.Drawing.Size(16, 16)
        Me.cbE1.TabIndex = 41
        Me.cbE1.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(32, 240)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(72, 24)
        Me.Label19.TabIndex = 63
        Me.Label19.Text = "Grooved"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.pn4)
        Me.Panel3.Controls.Add(Me.pn3)
        Me.Panel3.Controls.Add(Me.pn2)
        Me.Panel3.Controls.Add(Me.pn1)
        Me.Panel3.Location = New System.Drawing.Point(208, 304)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(336, 104)
        Me.Panel3.TabIndex = 135
        '
        'pn4
        '
        Me.pn4.Controls.Add(Me.Label61)
        Me.pn4.Controls.Add(Me.Label49)
        Me.pn4.Controls.Add(Me.lgz4)
        Me.pn4.Controls.Add(Me.Label51)
        Me.pn4.Controls.Add(Me.Label52)
        Me.pn4.Controls.Add(Me.lgy4)
        Me.pn4.Controls.Add(Me.Label54)
        Me.pn4.Controls.Add(Me.Label55)
        Me.pn4.Controls.Add(Me.lgx4)
        Me.pn4.Controls.Add(Me.Label57)
        Me.pn4.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn4.Location = New System.Drawing.Point(0, 72)
        Me.pn4.Name = "pn4"
        Me.pn4.Size = New System.Drawing.Size(336, 24)
        Me.pn4.TabIndex = 135
        Me.pn4.Visible = False
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Navy
        Me.Label61.Location = New System.Drawing.Point(8, 8)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(16, 21)
        Me.Label61.TabIndex = 126
        Me.Label61.Text = "4"
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Navy
        Me.Label49.Location = New System.Drawing.Point(280, 8)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(32, 16)
        Me.Label49.TabIndex = 122
        Me.Label49.Text = "mm"
        '
        'lgz4
        '
        Me.lgz4.BackColor = System.Drawing.Color.Honeydew
        Me.lgz4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lgz4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgz4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lgz4.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lgz4.ImageList = Me.ImageList1
        Me.lgz4.Location = New System.Drawing.Point(232, 8)
        Me.lgz4.Name = "lgz4"
        Me.lgz4.Size = New System.Drawing.Size(48, 16)
        Me.lgz4.TabIndex = 121
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Navy
        Me.Label51.Location = New System.Drawing.Point(216, 8)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(16, 21)
        Me.Label51.TabIndex = 120
        Me.Label51.Text = "Z"
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Navy
        Me.Label52.Location = New System.Drawing.Point(184, 8)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(32, 16)
        Me.Label52.TabIndex = 119
        Me.Label52.Text = "mm,"
        '
        'lgy4
        '
        Me.lgy4.BackColor = System.Drawing.Color.Honeydew
        Me.lgy4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lgy4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgy4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lgy4.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lgy4.ImageList = Me.ImageList1
        Me.lgy4.Location = New System.Drawing.Point(136, 8)
        Me.lgy4.Name = "lgy4"
        Me.lgy4.Size = New System.Drawing.Size(48, 16)
        Me.lgy4.TabIndex = 118
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Navy
        Me.Label54.Location = New System.Drawing.Point(120, 8)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(16, 21)
        Me.Label54.TabIndex = 117
        Me.Label54.Text = "Y"
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Navy
        Me.Label55.Location = New System.Drawing.Point(88, 8)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(32, 16)
        Me.Label55.TabIndex = 116
        Me.Label55.Text = "mm,#"
        '
        'lgx4
        '
        Me.lgx4.BackColor = System.Drawing.Color.Honeydew
        Me.lgx4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lgx4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgx4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lgx4.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lgx4.ImageList = Me.ImageList1
        Me.lgx4.Location = New System.Drawing.Point(40, 8)
        Me.lgx4.Name = "lgx4"
        Me.lgx4.Size = New System.Drawing.Size(48, 16)
        Me.lgx4.TabIndex = 115
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Navy
        Me.Label57.Location = New System.Drawing.Point(24, 8)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(16, 21)
        Me.Label57.TabIndex = 114
        Me.Label57.Text = "X"
        '
        'pn3
        '
        Me.pn3.Controls.Add(Me.Label60)
        Me.pn3.Controls.Add(Me.Label40)
        Me.pn3.Controls.Add(Me.lgz3)
        Me.pn3.Controls.Add(Me.Label42)
        Me.pn3.Controls.Add(Me.Label43)
        Me.pn3.Controls.Add(Me.lgy3)
        Me.pn3.Controls.Add(Me.Label45)
        Me.pn3.Controls.Add(Me.Label46)
        Me.pn3.Controls.Add(Me.lgx3)
        Me.pn3.Controls.Add(Me.Label48)
        Me.pn3.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn3.Location = New System.Drawing.Point(0, 48)
        Me.pn3.Name = "pn3"
        Me.pn3.Size = New System.Drawing.Size(336, 24)
        Me.pn3.TabIndex = 134
        Me.pn3.Visible = False
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Navy
        Me.Label60.Location = New System.Drawing.Point(8, 8)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(16, 21)
        Me.Label60.TabIndex = 125
        Me.Label60.Text = "3"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Navy
        Me.Label40.Location = New System.Drawing.Point(280, 8)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(32, 16)
        Me.Label40.TabIndex = 113
        Me.Label40.Text = "mm"
        '
        'lgz3
        '
        Me.lgz3.BackColor = System.Drawing.Color.Honeydew
        Me.lgz3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lgz3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgz3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lgz3.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lgz3.ImageList = Me.ImageList1
        Me.lgz3.Location = New System.Drawing.Point(232, 8)
        Me.lgz3.Name = "lgz3"
        Me.lgz3.Size = New System.Drawing.Size(48, 16)
        Me.lgz3.TabIndex = 112
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Navy
        Me.Label42.Location = New System.Drawing.Point(216, 8)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(16, 21)
        Me.Label42.TabIndex = 111
        Me.Label42.Text = "Z"
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Navy
        Me.Label43.Location = New System.Drawing.Point(184, 8)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(32, 16)
        Me.Label43.TabIndex = 110
        Me.Label43.Text = "mm,"
        '
        'lgy3
        '
        Me.lgy3.BackColor = System.Drawing.Color.Honeydew
        Me.lgy3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lgy3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgy3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lgy3.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lgy3.ImageList = Me.ImageList1
        Me.lgy3.Location = New System.Drawing.Point(136, 8)
        Me.lgy3.Name = "lgy3"
        Me.lgy3.Size = New System.Drawing.Size(48, 16)
        Me.lgy3.TabIndex = 109
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Navy
        Me.Label45.Location = New System.Drawing.Point(120, 8)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(16, 21)
        Me.Label45.TabIndex = 108
        Me.Label45.Text = "Y"
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Navy
        Me.Label46.Location = New System.Drawing.Point(88, 8)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(32, 16)
        Me.Label46.TabIndex = 107
        Me.Label46.Text = "mm,#"
        '
        'lgx3
        '
        Me.lgx3.BackColor = System.Drawing.Color.Honeydew
        Me.lgx3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lgx3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgx3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lgx3.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lgx3.ImageList = Me.ImageList1
        Me.lgx3.Location = New System.Drawing.Point(40, 8)
        Me.lgx3.Name = "lgx3"
        Me.lgx3.Size = New System.Drawing.Size(48, 16)
        Me.lgx3.TabIndex = 106
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Navy
        Me.Label48.Location = New System.Drawing.Point(24, 8)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(16, 21)
        Me.Label48.TabIndex = 105
        Me.Label48.Text = "X"
        '
        'pn2
        '
        Me.pn2.Controls.Add(Me.lgy2)
        Me.pn2.Controls.Add(Me.Label36)
        Me.pn2.Controls.Add(Me.Label37)
        Me.pn2.Controls.Add(Me.lgx2)
        Me.pn2.Controls.Add(Me.Label39)
        Me.pn2.Controls.Add(Me.Label59)
        Me.pn2.Controls.Add(Me.Label31)
        Me.pn2.Controls.Add(Me.lgz2)
        Me.pn2.Controls.Add(Me.Label33)
        Me.pn2.Controls.Add(Me.Label34)
        Me.pn2.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn2.Location = New System.Drawing.Point(0, 24)
        Me.pn2.Name = "pn2"
        Me.pn2.Size = New System.Drawing.Size(336, 24)
        Me.pn2.TabIndex = 131
        Me.pn2.Visible = False
        '
        'lgy2
        '
        Me.lgy2.BackColor = System.Drawing.Color.Honeydew
        Me.lgy2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lgy2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgy2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lgy2.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lgy2.ImageList = Me.ImageList1
        Me.lgy2.Location = New System.Drawing.Point(136, 8)
        Me.lgy2.Name = "lgy2"
        Me.lgy2.Size = New System.Drawing.Size(48, 16)
        Me.lgy2.TabIndex = 100
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Navy
        Me.Label36.Location = New System.Drawing.Point(120, 8)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(16, 21)
        Me.Label36.TabIndex = 99
        Me.Label36.Text = "Y"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Navy
        Me.Label37.Location = New System.Drawing.Point(88, 8)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(32, 16)
        Me.Label37.TabIndex = 98
        Me.Label37.Text = "mm,#"
        '
        'lgx2
        '
        Me.lgx2.BackColor = System.Drawing.Color.Honeydew
        Me.lgx2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lgx2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgx2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lgx2.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lgx2.ImageList = Me.ImageList1
        Me.lgx2.Location = New System.Drawing.Point(40, 8)
        Me.lgx2.Name = "lgx2"
        Me.lgx2.Size = New System.Drawing.Size(48, 16)
        Me.lgx2.TabIndex = 97
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Navy
        Me.Label39.Location = New System.Drawing.Point(24, 8)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(16, 21)
        Me.Label39.TabIndex = 96
        Me.Label39.Text = "X"
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Navy
        Me.Label59.Location = New System.Drawing.Point(8, 8)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(16, 21)
        Me.Label59.TabIndex = 124
        Me.Label59.Text = "2"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(280, 8)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(32, 16)
        Me.Label31.TabIndex = 104
        Me.Label31.Text = "mm"
        '
        'lgz2
        '
        Me.lgz2.BackColor = System.Drawing.Color.Honeydew
        Me.lgz2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lgz2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgz2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lgz2.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lgz2.ImageList = Me.ImageList1
        Me.lgz2.Location = New System.Drawing.Point(232, 8)
        Me.lgz2.Name = "lgz2"
        Me.lgz2.Size = New System.Drawing.Size(48, 16)
        Me.lgz2.TabIndex = 103
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Navy
        Me.Label33.Location = New System.Drawing.Point(216, 8)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(16, 21)
        Me.Label33.TabIndex = 102
        Me.Label33.Text = "Z"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(184, 8)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(32, 16)
        Me.Label34.TabIndex = 101
        Me.Label34.Text = "mm,"
        '
        'pn1
        '
        Me.pn1.BackColor = System.Drawing.Color.Transparent
        Me.pn1.Controls.Add(Me.Label28)
        Me.pn1.Controls.Add(Me.lgz1)
        Me.pn1.Controls.Add(Me.Label30)
        Me.pn1.Controls.Add(Me.Label25)
        Me.pn1.Controls.Add(Me.lgy1)
        Me.pn1.Controls.Add(Me.Label27)
        Me.pn1.Controls.Add(Me.Label14)
        Me.pn1.Controls.Add(Me.Label58)
        Me.pn1.Controls.Add(Me.Label24)
        Me.pn1.Controls.Add(Me.lgx1)
        Me.pn1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn1.Location = New System.Drawing.Point(0, 0)
        Me.pn1.Name = "pn1"
        Me.pn1.Size = New System.Drawing.Size(336, 24)
        Me.pn1.TabIndex = 132
        Me.pn1.Visible = False
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(280, 8)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(32, 16)
        Me.Label28.TabIndex = 95
        Me.Label28.Text = "mm"
        '
        'lgz1
        '
        Me.lgz1.BackColor = System.Drawing.Color.Honeydew
        Me.lgz1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lgz1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgz1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lgz1.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lgz1.ImageList = Me.ImageList1
        Me.lgz1.Location = New System.Drawing.Point(232, 8)
        Me.lgz1.Name = "lgz1"
        Me.lgz1.Size = New System.Drawing.Size(48, 16)
        Me.lgz1.TabIndex = 94
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Navy
        Me.Label30.Location = New System.Drawing.Point(216, 8)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(16, 21)
        Me.Label30.TabIndex = 93
        Me.Label30.Text = "Z"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(184, 8)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(32, 16)
        Me.Label25.TabIndex = 92
        Me.Label25.Text = "mm,"
        '
        'lgy1
        '
        Me.lgy1.BackColor = System.Drawing.Color.Honeydew
        Me.lgy1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lgy1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgy1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lgy1.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lgy1.ImageList = Me.ImageList1
        Me.lgy1.Location = New System.Drawing.Point(136, 8)
        Me.lgy1.Name = "lgy1"
        Me.lgy1.Size = New System.Drawing.Size(48, 16)
        Me.lgy1.TabIndex = 91
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(120, 8)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(16, 21)
        Me.Label27.TabIndex = 90
        Me.Label27.Text = "Y"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(88, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 16)
        Me.Label14.TabIndex = 89
        Me.Label14.Text = "mm,#"
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Navy
        Me.Label58.Location = New System.Drawing.Point(8, 8)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(16, 21)
        Me.Label58.TabIndex = 123
        Me.Label58.Text = "1"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(24, 8)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(16, 21)
        Me.Label24.TabIndex = 87
        Me.Label24.Text = "X"
        '
        'lgx1
        '
        Me.lgx1.BackColor = System.Drawing.Color.Honeydew
        Me.lgx1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lgx1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgx1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lgx1.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lgx1.ImageList = Me.ImageList1
        Me.lgx1.Location = New System.Drawing.Point(40, 8)
        Me.lgx1.Name = "lgx1"
        Me.lgx1.Size = New System.Drawing.Size(48, 16)
        Me.lgx1.TabIndex = 88
        '
        'lMatType
        '
        Me.lMatType.BackColor = System.Drawing.Color.Honeydew
        Me.lMatType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lMatType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMatType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lMatType.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lMatType.ImageList = Me.ImageList1
        Me.lMatType.Location = New System.Drawing.Point(216, 64)
        Me.lMatType.Name = "lMatType"
        Me.lMatType.Size = New System.Drawing.Size(312, 24)
        Me.lMatType.TabIndex = 79
        Me.lMatType.Text = "18mm MFC"
        '
        'lMATTYPECODE
        '
        Me.lMATTYPECODE.BackColor = System.Drawing.Color.Honeydew
        Me.lMATTYPECODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lMATTYPECODE.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMATTYPECODE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lMATTYPECODE.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lMATTYPECODE.ImageList = Me.ImageList1
        Me.lMATTYPECODE.Location = New System.Drawing.Point(464, 64)
        Me.lMATTYPECODE.Name = "lMATTYPECODE"
        Me.lMATTYPECODE.Size = New System.Drawing.Size(72, 24)
        Me.lMATTYPECODE.TabIndex = 79
        Me.lMATTYPECODE.Visible = False
        '
        'btLinks
        '
        Me.btLinks.BackColor = System.Drawing.Color.Transparent
        Me.btLinks.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btLinks.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLinks.Image = CType(resources.GetObject("btLinks.Image"), System.Drawing.Image)
        Me.btLinks.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btLinks.Location = New System.Drawing.Point(376, 10)
        Me.btLinks.Name = "btLinks"
        Me.btLinks.Size = New System.Drawing.Size(152, 23)
        Me.btLinks.TabIndex = 136
        Me.btLinks.Text = "...link to programs"
        Me.btLinks.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btLinks.UseVisualStyleBackColor = False
        '
        'pbDrawing
        '
        Me.pbDrawing.BackColor = System.Drawing.Color.White
        Me.pbDrawing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbDrawing.Image = CType(resources.GetObject("pbDrawing.Image"), System.Drawing.Image)
        Me.pbDrawing.Location = New System.Drawing.Point(376, 96)
        Me.pbDrawing.Name = "pbDrawing"
        Me.pbDrawing.Size = New System.Drawing.Size(152, 152)
        Me.pbDrawing.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbDrawing.TabIndex = 134
        Me.pbDrawing.TabStop = False
        '
        'pbRightGroove
        '
        Me.pbRightGroove.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pbRightGroove.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbRightGroove.Location = New System.Drawing.Point(168, 288)
        Me.pbRightGroove.Name = "pbRightGroove"
        Me.pbRightGroove.Size = New System.Drawing.Size(4, 85)
        Me.pbRightGroove.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbRightGroove.TabIndex = 77
        Me.pbRightGroove.TabStop = False
        Me.pbRightGroove.Visible = False
        '
        'pbLeftGroove
        '
        Me.pbLeftGroove.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pbLeftGroove.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbLeftGroove.Location = New System.Drawing.Point(40, 288)
        Me.pbLeftGroove.Name = "pbLeftGroove"
        Me.pbLeftGroove.Size = New System.Drawing.Size(4, 85)
        Me.pbLeftGroove.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbLeftGroove.TabIndex = 76
        Me.pbLeftGroove.TabStop = False
        Me.pbLeftGroove.Visible = False
        '
        'pbBottomGroove
        '
        Me.pbBottomGroove.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pbBottomGroove.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbBottomGroove.Location = New System.Drawing.Point(48, 368)
        Me.pbBottomGroove.Name = "pbBottomGroove"
        Me.pbBottomGroove.Size = New System.Drawing.Size(112, 4)
        Me.pbBottomGroove.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbBottomGroove.TabIndex = 75
        Me.pbBottomGroove.TabStop = False
        Me.pbBottomGroove.Visible = False
        '
        'pbTopGroove
        '
        Me.pbTopGroove.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pbTopGroove.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTopGroove.Location = New System.Drawing.Point(48, 288)
        Me.pbTopGroove.Name = "pbTopGroove"
        Me.pbTopGroove.Size = New System.Drawing.Size(112, 4)
        Me.pbTopGroove.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbTopGroove.TabIndex = 74
        Me.pbTopGroove.TabStop = False
        Me.pbTopGroove.Visible = False
        '
        'pbRightEdge
        '
        Me.pbRightEdge.BackgroundImage = CType(resources.GetObject("pbRightEdge.BackgroundImage"), System.Drawing.Image)
        Me.pbRightEdge.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbRightEdge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbRightEdge.InitialImage = CType(resources.GetObject("pbRightEdge.InitialImage"), System.Drawing.Image)
        Me.pbRightEdge.Location = New System.Drawing.Point(168, 96)
        Me.pbRightEdge.Name = "pbRightEdge"
        Me.pbRightEdge.Size = New System.Drawing.Size(4, 85)
        Me.pbRightEdge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbRightEdge.TabIndex = 73
        Me.pbRightEdge.TabStop = False
        Me.pbRightEdge.Visible = False
        '
        'pbLeftEdge
        '
        Me.pbLeftEdge.BackgroundImage = CType(resources.GetObject("pbLeftEdge.BackgroundImage"), System.Drawing.Image)
        Me.pbLeftEdge.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbLeftEdge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbLeftEdge.InitialImage = CType(resources.GetObject("pbLeftEdge.InitialImage"), System.Drawing.Image)
        Me.pbLeftEdge.Location = New System.Drawing.Point(40, 96)
        Me.pbLeftEdge.Name = "pbLeftEdge"
        Me.pbLeftEdge.Size = New System.Drawing.Size(4, 85)
        Me.pbLeftEdge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbLeftEdge.TabIndex = 72
        Me.pbLeftEdge.TabStop = False
        Me.pbLeftEdge.Visible = False
        '
        'pbBottomEdge
        '
        Me.pbBottomEdge.BackgroundImage = CType(resources.GetObject("pbBottomEdge.BackgroundImage"), System.Drawing.Image)
        Me.pbBottomEdge.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbBottomEdge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbBottomEdge.InitialImage = CType(resources.GetObject("pbBottomEdge.InitialImage"), System.Drawing.Image)
        Me.pbBottomEdge.Location = New System.Drawing.Point(48, 176)
        Me.pbBottomEdge.Name = "pbBottomEdge"
        Me.pbBottomEdge.Size = New System.Drawing.Size(112, 4)
        Me.pbBottomEdge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbBottomEdge.TabIndex = 71
        Me.pbBottomEdge.TabStop = False
        Me.pbBottomEdge.Visible = False
        '
        'pbTopEdge
        '
        Me.pbTopEdge.BackgroundImage = CType(resources.GetObject("pbTopEdge.BackgroundImage"), System.Drawing.Image)
        Me.pbTopEdge.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbTopEdge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTopEdge.InitialImage = CType(resources.GetObject("pbTopEdge.InitialImage"), System.Drawing.Image)
        Me.pbTopEdge.Location = New System.Drawing.Point(48, 96)
        Me.pbTopEdge.Name = "pbTopEdge"
        Me.pbTopEdge.Size = New System.Drawing.Size(112, 4)
        Me.pbTopEdge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbTopEdge.TabIndex = 70
        Me.pbTopEdge.TabStop = False
        Me.pbTopEdge.Visible = False
        '
        'pbGrooveWood
        '
        Me.pbGrooveWood.BackColor = System.Drawing.Color.White
        Me.pbGrooveWood.BackgroundImage = CType(resources.GetObject("pbGrooveWood.BackgroundImage"), System.Drawing.Image)
        Me.pbGrooveWood.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbGrooveWood.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbGrooveWood.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pbGrooveWood.InitialImage = CType(resources.GetObject("pbGrooveWood.InitialImage"), System.Drawing.Image)
        Me.pbGrooveWood.Location = New System.Drawing.Point(48, 296)
        Me.pbGrooveWood.Name = "pbGrooveWood"
        Me.pbGrooveWood.Size = New System.Drawing.Size(112, 64)
        Me.pbGrooveWood.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbGrooveWood.TabIndex = 68
        Me.pbGrooveWood.TabStop = False
        '
        'pbEdgeWood
        '
        Me.pbEdgeWood.BackgroundImage = CType(resources.GetObject("pbEdgeWood.BackgroundImage"), System.Drawing.Image)
        Me.pbEdgeWood.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbEdgeWood.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbEdgeWood.Location = New System.Drawing.Point(48, 104)
        Me.pbEdgeWood.Name = "pbEdgeWood"
        Me.pbEdgeWood.Size = New System.Drawing.Size(112, 64)
        Me.pbEdgeWood.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbEdgeWood.TabIndex = 67
        Me.pbEdgeWood.TabStop = False
        '
        'pbEdge
        '
        Me.pbEdge.BackColor = System.Drawing.Color.White
        Me.pbEdge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbEdge.Location = New System.Drawing.Point(32, 64)
        Me.pbEdge.Name = "pbEdge"
        Me.pbEdge.Size = New System.Drawing.Size(144, 144)
        Me.pbEdge.TabIndex = 39
        Me.pbEdge.TabStop = False
        '
        'pbGroove
        '
        Me.pbGroove.BackColor = System.Drawing.Color.White
        Me.pbGroove.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbGroove.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pbGroove.Location = New System.Drawing.Point(32, 256)
        Me.pbGroove.Name = "pbGroove"
        Me.pbGroove.Size = New System.Drawing.Size(144, 144)
        Me.pbGroove.TabIndex = 40
        Me.pbGroove.TabStop = False
        '
        'tpBOM
        '
        Me.tpBOM.BackColor = System.Drawing.Color.Transparent
        Me.tpBOM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpBOM.Controls.Add(Me.Panel12)
        Me.tpBOM.Controls.Add(Me.SplitContainer1)
        Me.tpBOM.Controls.Add(Me.lShortDescBOM)
        Me.tpBOM.ImageIndex = 1
        Me.tpBOM.Location = New System.Drawing.Point(4, 23)
        Me.tpBOM.Name = "tpBOM"
        Me.tpBOM.Size = New System.Drawing.Size(534, 473)
        Me.tpBOM.TabIndex = 3
        Me.tpBOM.Text = "BOM"
        Me.tpBOM.UseVisualStyleBackColor = True
        Me.tpBOM.Visible = False
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.cbSYSHAND)
        Me.Panel12.Controls.Add(Me.cbHand)
        Me.Panel12.Controls.Add(Me.Label120)
        Me.Panel12.Controls.Add(Me.Label116)
        Me.Panel12.Controls.Add(Me.Label98)
        Me.Panel12.Controls.Add(Me.btCopySubFromProduct)
        Me.Panel12.Controls.Add(Me.btRemoveSelSub)
        Me.Panel12.Controls.Add(Me.btUpdate)
        Me.Panel12.Controls.Add(Me.btAddSubFromCode)
        Me.Panel12.Controls.Add(Me.tbAddCode)
        Me.Panel12.Controls.Add(Me.tbQTY)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel12.Location = New System.Drawing.Point(0, 372)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(532, 99)
        Me.Panel12.TabIndex = 80
        '
        'cbSYSHAND
        '
        Me.cbSYSHAND.FormattingEnabled = True
        Me.cbSYSHAND.Location = New System.Drawing.Point(360, 32)
        Me.cbSYSHAND.Name = "cbSYSHAND"
        Me.cbSYSHAND.Size = New System.Drawing.Size(156, 22)
        Me.cbSYSHAND.TabIndex = 78
        Me.cbSYSHAND.Visible = False
        '
        'cbHand
        '
        Me.cbHand.BackColor = System.Drawing.Color.MistyRose
        Me.cbHand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbHand.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbHand.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbHand.FormattingEnabled = True
        Me.cbHand.Location = New System.Drawing.Point(364, 71)
        Me.cbHand.Name = "cbHand"
        Me.cbHand.Size = New System.Drawing.Size(156, 21)
        Me.cbHand.TabIndex = 78
        '
        'Label120
        '
        Me.Label120.BackColor = System.Drawing.Color.Transparent
        Me.Label120.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label120.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label120.Location = New System.Drawing.Point(302, 73)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(56, 20)
        Me.Label120.TabIndex = 77
        Me.Label120.Text = "Handing"
        Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label116
        '
        Me.Label116.BackColor = System.Drawing.Color.Transparent
        Me.Label116.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label116.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label116.Location = New System.Drawing.Point(302, 40)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(56, 20)
        Me.Label116.TabIndex = 77
        Me.Label116.Text = "QTY"
        Me.Label116.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.Color.Transparent
        Me.Label98.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label98.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label98.ImageList = Me.ImageList1
        Me.Label98.Location = New System.Drawing.Point(302, 8)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(56, 20)
        Me.Label98.TabIndex = 77
        Me.Label98.Text = "Code"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btCopySubFromProduct
        '
        Me.btCopySubFromProduct.BackColor = System.Drawing.Color.Transparent
        Me.btCopySubFromProduct.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCopySubFromProduct.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCopySubFromProduct.Image = CType(resources.GetObject("btCopySubFromProduct.Image"), System.Drawing.Image)
        Me.btCopySubFromProduct.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCopySubFromProduct.Location = New System.Drawing.Point(8, 40)
        Me.btCopySubFromProduct.Name = "btCopySubFromProduct"
        Me.btCopySubFromProduct.Size = New System.Drawing.Size(288, 27)
        Me.btCopySubFromProduct.TabIndex = 53
        Me.btCopySubFromProduct.Text = "Add sub assembly by product code"
        Me.btCopySubFromProduct.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btCopySubFromProduct.UseVisualStyleBackColor = False
        '
        'btRemoveSelSub
        '
        Me.btRemoveSelSub.BackColor = System.Drawing.Color.Transparent
        Me.btRemoveSelSub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRemoveSelSub.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRemoveSelSub.Image = CType(resources.GetObject("btRemoveSelSub.Image"), System.Drawing.Image)
        Me.btRemoveSelSub.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRemoveSelSub.Location = New System.Drawing.Point(8, 73)
        Me.btRemoveSelSub.Name = "btRemoveSelSub"
        Me.btRemoveSelSub.Size = New System.Drawing.Size(288, 22)
        Me.btRemoveSelSub.TabIndex = 51
        Me.btRemoveSelSub.Text = "Remove ticked sub assemblies"
        Me.btRemoveSelSub.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRemoveSelSub.UseVisualStyleBackColor = False
        '
        'btUpdate
        '
        Me.btUpdate.BackColor = System.Drawing.Color.Transparent
        Me.btUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btUpdate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btUpdate.Image = CType(resources.GetObject("btUpdate.Image"), System.Drawing.Image)
    End Sub

End Class
