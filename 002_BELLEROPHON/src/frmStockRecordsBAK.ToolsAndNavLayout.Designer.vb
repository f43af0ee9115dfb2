Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart8()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockRecords))
        '
        'lBOMMatType
        '
        Me.lBOMMatType.Name = "lBOMMatType"
        Me.lBOMMatType.Size = New System.Drawing.Size(177, 20)
        Me.lBOMMatType.TabIndex = 143
        '
        'tbBOMY
        '
        Me.tbBOMY.BackColor = System.Drawing.Color.Honeydew
        Me.tbBOMY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbBOMY.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbBOMY.Location = New System.Drawing.Point(320, 32)
        Me.tbBOMY.MaxLength = 5
        Me.tbBOMY.Name = "tbBOMY"
        Me.tbBOMY.Size = New System.Drawing.Size(40, 20)
        Me.tbBOMY.TabIndex = 146
        '
        'Label109
        '
        Me.Label109.BackColor = System.Drawing.Color.Transparent
        Me.Label109.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.ForeColor = System.Drawing.Color.Navy
        Me.Label109.Location = New System.Drawing.Point(304, 32)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(16, 16)
        Me.Label109.TabIndex = 147
        Me.Label109.Text = "Y"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label108
        '
        Me.Label108.BackColor = System.Drawing.Color.Transparent
        Me.Label108.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.ForeColor = System.Drawing.Color.Navy
        Me.Label108.Location = New System.Drawing.Point(80, 56)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(56, 16)
        Me.Label108.TabIndex = 142
        Me.Label108.Text = "Mat Type"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBOMSearchResults
        '
        Me.lblBOMSearchResults.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBOMSearchResults.ForeColor = System.Drawing.Color.Maroon
        Me.lblBOMSearchResults.Location = New System.Drawing.Point(8, 60)
        Me.lblBOMSearchResults.Name = "lblBOMSearchResults"
        Me.lblBOMSearchResults.Size = New System.Drawing.Size(88, 16)
        Me.lblBOMSearchResults.TabIndex = 13
        Me.lblBOMSearchResults.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bClearBOMMatType
        '
        Me.bClearBOMMatType.BackColor = System.Drawing.Color.Transparent
        Me.bClearBOMMatType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bClearBOMMatType.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bClearBOMMatType.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bClearBOMMatType.Location = New System.Drawing.Point(320, 56)
        Me.bClearBOMMatType.Name = "bClearBOMMatType"
        Me.bClearBOMMatType.Size = New System.Drawing.Size(40, 20)
        Me.bClearBOMMatType.TabIndex = 145
        Me.bClearBOMMatType.Text = "Clear"
        Me.bClearBOMMatType.UseVisualStyleBackColor = False
        '
        'lBOMMatTypeID
        '
        Me.lBOMMatTypeID.BackColor = System.Drawing.Color.Transparent
        Me.lBOMMatTypeID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBOMMatTypeID.ForeColor = System.Drawing.Color.Navy
        Me.lBOMMatTypeID.Location = New System.Drawing.Point(280, 56)
        Me.lBOMMatTypeID.Name = "lBOMMatTypeID"
        Me.lBOMMatTypeID.Size = New System.Drawing.Size(72, 16)
        Me.lBOMMatTypeID.TabIndex = 144
        Me.lBOMMatTypeID.Text = "0"
        Me.lBOMMatTypeID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lBOMMatTypeID.Visible = False
        '
        'tbBOMX
        '
        Me.tbBOMX.BackColor = System.Drawing.Color.Honeydew
        Me.tbBOMX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbBOMX.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbBOMX.Location = New System.Drawing.Point(256, 32)
        Me.tbBOMX.MaxLength = 5
        Me.tbBOMX.Name = "tbBOMX"
        Me.tbBOMX.Size = New System.Drawing.Size(40, 20)
        Me.tbBOMX.TabIndex = 78
        '
        'Label107
        '
        Me.Label107.BackColor = System.Drawing.Color.Transparent
        Me.Label107.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.ForeColor = System.Drawing.Color.Navy
        Me.Label107.Location = New System.Drawing.Point(240, 32)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(16, 16)
        Me.Label107.TabIndex = 141
        Me.Label107.Text = "X"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbBOMCodeSearch
        '
        Me.tbBOMCodeSearch.BackColor = System.Drawing.Color.Honeydew
        Me.tbBOMCodeSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbBOMCodeSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbBOMCodeSearch.Location = New System.Drawing.Point(112, 32)
        Me.tbBOMCodeSearch.MaxLength = 25
        Me.tbBOMCodeSearch.Name = "tbBOMCodeSearch"
        Me.tbBOMCodeSearch.Size = New System.Drawing.Size(128, 20)
        Me.tbBOMCodeSearch.TabIndex = 76
        '
        'Label106
        '
        Me.Label106.BackColor = System.Drawing.Color.Transparent
        Me.Label106.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.ForeColor = System.Drawing.Color.Navy
        Me.Label106.Location = New System.Drawing.Point(80, 32)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(40, 16)
        Me.Label106.TabIndex = 140
        Me.Label106.Text = "Code"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bBOMCodeSearch
        '
        Me.bBOMCodeSearch.Enabled = False
        Me.bBOMCodeSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bBOMCodeSearch.Font = New System.Drawing.Font("Tahoma", 7.25!, System.Drawing.FontStyle.Bold)
        Me.bBOMCodeSearch.Image = CType(resources.GetObject("bBOMCodeSearch.Image"), System.Drawing.Image)
        Me.bBOMCodeSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bBOMCodeSearch.Location = New System.Drawing.Point(8, 32)
        Me.bBOMCodeSearch.Name = "bBOMCodeSearch"
        Me.bBOMCodeSearch.Size = New System.Drawing.Size(72, 24)
        Me.bBOMCodeSearch.TabIndex = 77
        Me.bBOMCodeSearch.Text = "Search"
        Me.bBOMCodeSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lvBOMSearch
        '
        Me.lvBOMSearch.BackColor = System.Drawing.Color.MistyRose
        Me.lvBOMSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvBOMSearch.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader28, Me.ColumnHeader29, Me.ColumnHeader30, Me.ColumnHeader31, Me.ColumnHeader32, Me.ColumnHeader33, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23})
        Me.lvBOMSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvBOMSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvBOMSearch.FullRowSelect = True
        Me.lvBOMSearch.GridLines = True
        Me.lvBOMSearch.Location = New System.Drawing.Point(8, 80)
        Me.lvBOMSearch.MultiSelect = False
        Me.lvBOMSearch.Name = "lvBOMSearch"
        Me.lvBOMSearch.Size = New System.Drawing.Size(352, 117)
        Me.lvBOMSearch.TabIndex = 75
        Me.lvBOMSearch.UseCompatibleStateImageBehavior = False
        Me.lvBOMSearch.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "Code"
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "Description"
        Me.ColumnHeader29.Width = 120
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "X"
        Me.ColumnHeader30.Width = 40
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "Y"
        Me.ColumnHeader31.Width = 40
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "Z"
        Me.ColumnHeader32.Width = 40
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Text = "G1"
        Me.ColumnHeader33.Width = 65
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "G2"
        Me.ColumnHeader21.Width = 65
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "G3"
        Me.ColumnHeader22.Width = 65
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "G4"
        Me.ColumnHeader23.Width = 65
        '
        'btFindComp
        '
        Me.btFindComp.BackColor = System.Drawing.Color.Transparent
        Me.btFindComp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btFindComp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFindComp.Image = CType(resources.GetObject("btFindComp.Image"), System.Drawing.Image)
        Me.btFindComp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btFindComp.Location = New System.Drawing.Point(8, 4)
        Me.btFindComp.Name = "btFindComp"
        Me.btFindComp.Size = New System.Drawing.Size(352, 23)
        Me.btFindComp.TabIndex = 11
        Me.btFindComp.Text = "Find items which contain the current component"
        Me.btFindComp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btFindComp.UseVisualStyleBackColor = False
        '
        'tTROUTING
        '
        Me.tTROUTING.Location = New System.Drawing.Point(4, 22)
        Me.tTROUTING.Name = "tTROUTING"
        Me.tTROUTING.Size = New System.Drawing.Size(364, 198)
        Me.tTROUTING.TabIndex = 5
        Me.tTROUTING.Text = "p6"
        '
        'tTSuppliers
        '
        Me.tTSuppliers.Controls.Add(Me.tbCop2)
        Me.tTSuppliers.Controls.Add(Me.btcop2)
        Me.tTSuppliers.Controls.Add(Me.Label123)
        Me.tTSuppliers.Location = New System.Drawing.Point(4, 22)
        Me.tTSuppliers.Name = "tTSuppliers"
        Me.tTSuppliers.Size = New System.Drawing.Size(364, 198)
        Me.tTSuppliers.TabIndex = 7
        Me.tTSuppliers.Text = "p8"
        '
        'tbCop2
        '
        Me.tbCop2.BackColor = System.Drawing.Color.Honeydew
        Me.tbCop2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCop2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCop2.Location = New System.Drawing.Point(93, 7)
        Me.tbCop2.MaxLength = 25
        Me.tbCop2.Name = "tbCop2"
        Me.tbCop2.Size = New System.Drawing.Size(128, 20)
        Me.tbCop2.TabIndex = 81
        '
        'btcop2
        '
        Me.btcop2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btcop2.Font = New System.Drawing.Font("Tahoma", 7.25!, System.Drawing.FontStyle.Bold)
        Me.btcop2.Image = CType(resources.GetObject("btcop2.Image"), System.Drawing.Image)
        Me.btcop2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btcop2.Location = New System.Drawing.Point(227, 6)
        Me.btcop2.Name = "btcop2"
        Me.btcop2.Size = New System.Drawing.Size(137, 20)
        Me.btcop2.TabIndex = 82
        Me.btcop2.Text = "Copy from Product"
        Me.btcop2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label123
        '
        Me.Label123.BackColor = System.Drawing.Color.Transparent
        Me.Label123.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.ForeColor = System.Drawing.Color.Navy
        Me.Label123.Location = New System.Drawing.Point(5, 9)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(107, 14)
        Me.Label123.TabIndex = 80
        Me.Label123.Text = "Product To Copy"
        '
        'tTCosting
        '
        Me.tTCosting.Location = New System.Drawing.Point(4, 22)
        Me.tTCosting.Name = "tTCosting"
        Me.tTCosting.Size = New System.Drawing.Size(364, 198)
        Me.tTCosting.TabIndex = 2
        Me.tTCosting.Text = "p2"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lbMode)
        Me.Panel2.Controls.Add(Me.bPrev)
        Me.Panel2.Controls.Add(Me.bNext)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.lRecCount)
        Me.Panel2.Controls.Add(Me.btEdit)
        Me.Panel2.Controls.Add(Me.btView)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 557)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(927, 40)
        Me.Panel2.TabIndex = 35
        '
        'lbMode
        '
        Me.lbMode.BackColor = System.Drawing.Color.Honeydew
        Me.lbMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbMode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMode.Location = New System.Drawing.Point(504, 6)
        Me.lbMode.Name = "lbMode"
        Me.lbMode.Size = New System.Drawing.Size(256, 26)
        Me.lbMode.TabIndex = 8
        Me.lbMode.Text = "View Mode"
        Me.lbMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bPrev
        '
        Me.bPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bPrev.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bPrev.Image = CType(resources.GetObject("bPrev.Image"), System.Drawing.Image)
        Me.bPrev.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bPrev.Location = New System.Drawing.Point(8, 6)
        Me.bPrev.Name = "bPrev"
        Me.bPrev.Size = New System.Drawing.Size(80, 26)
        Me.bPrev.TabIndex = 2
        Me.bPrev.Text = "Prevoius"
        Me.bPrev.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bNext
        '
        Me.bNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bNext.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bNext.Image = CType(resources.GetObject("bNext.Image"), System.Drawing.Image)
        Me.bNext.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bNext.Location = New System.Drawing.Point(96, 6)
        Me.bNext.Name = "bNext"
        Me.bNext.Size = New System.Drawing.Size(80, 26)
        Me.bNext.TabIndex = 3
        Me.bNext.Text = "Next"
        Me.bNext.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(848, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 24)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Records"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lRecCount
        '
        Me.lRecCount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lRecCount.ForeColor = System.Drawing.Color.Maroon
        Me.lRecCount.Location = New System.Drawing.Point(768, 8)
        Me.lRecCount.Name = "lRecCount"
        Me.lRecCount.Size = New System.Drawing.Size(80, 24)
        Me.lRecCount.TabIndex = 7
        Me.lRecCount.Text = "0"
        Me.lRecCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btEdit
        '
        Me.btEdit.BackColor = System.Drawing.Color.Transparent
        Me.btEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btEdit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btEdit.Image = CType(resources.GetObject("btEdit.Image"), System.Drawing.Image)
        Me.btEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btEdit.Location = New System.Drawing.Point(184, 6)
        Me.btEdit.Name = "btEdit"
        Me.btEdit.Size = New System.Drawing.Size(152, 26)
        Me.btEdit.TabIndex = 3
        Me.btEdit.Text = "Switch to edit mode"
        Me.btEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btEdit.UseVisualStyleBackColor = False
        '
        'btView
        '
        Me.btView.BackColor = System.Drawing.Color.Transparent
        Me.btView.Enabled = False
        Me.btView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btView.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btView.Image = CType(resources.GetObject("btView.Image"), System.Drawing.Image)
        Me.btView.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btView.Location = New System.Drawing.Point(344, 6)
        Me.btView.Name = "btView"
        Me.btView.Size = New System.Drawing.Size(152, 26)
        Me.btView.TabIndex = 3
        Me.btView.Text = "Switch to view mode"
        Me.btView.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btView.UseVisualStyleBackColor = False
        '
        'EditBox
        '
        Me.EditBox.AcceptsTab = True
        Me.EditBox.BackColor = System.Drawing.Color.LemonChiffon
        Me.EditBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EditBox.Location = New System.Drawing.Point(32, -8)
        Me.EditBox.Multiline = True
        Me.EditBox.Name = "EditBox"
        Me.EditBox.Size = New System.Drawing.Size(80, 8)
        Me.EditBox.TabIndex = 52
        Me.EditBox.Text = "EditBox"
        Me.EditBox.Visible = False
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "")
        Me.ImageList2.Images.SetKeyName(1, "FACE05.ICO")
        Me.ImageList2.Images.SetKeyName(2, "FACE01.ICO")
        Me.ImageList2.Images.SetKeyName(3, "FACE02.ICO")
        Me.ImageList2.Images.SetKeyName(4, "FACE03.ICO")
        Me.ImageList2.Images.SetKeyName(5, "FACE04.ICO")
        '
        'ColorDialog1
        '
        Me.ColorDialog1.Color = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(929, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'frmStockRecords
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(929, 627)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmStockRecords"
        Me.Text = "frmHelpMe"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pMain.PerformLayout()
        Me.pZTabHolder.ResumeLayout(False)
        Me.tcStock.ResumeLayout(False)
        Me.tpStockRec.ResumeLayout(False)
        Me.tpStockRec.PerformLayout()
        CType(Me.ExpiryDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExpiryDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pCollSetFreq.ResumeLayout(False)
        Me.tpColour.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.tpRange.ResumeLayout(False)
        Me.tpRange.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.cmsSuppCodes.ResumeLayout(False)
        Me.cmsDefSupp.ResumeLayout(False)
        Me.tpStruct.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pbDrawing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbRightGroove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLeftGroove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBottomGroove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTopGroove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbRightEdge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLeftEdge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBottomEdge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTopEdge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbGrooveWood, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbEdgeWood, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbEdge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbGroove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.pn4.ResumeLayout(False)
        Me.pn3.ResumeLayout(False)
        Me.pn2.ResumeLayout(False)
        Me.pn1.ResumeLayout(False)
        Me.tpBOM.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.cmAll.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.tpSuppliers.ResumeLayout(False)
        Me.tpSuppliers.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.tpRoute.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.tpCosting.ResumeLayout(False)
        Me.tpCosting.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.tcTools.ResumeLayout(False)
        Me.tTDetails.ResumeLayout(False)
        Me.tTDetails.PerformLayout()
        CType(Me.pbCopy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.nCopyUpDwn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tTColours.ResumeLayout(False)
        Me.tTColours.PerformLayout()
        Me.tTRanges.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tTStruct.ResumeLayout(False)
        Me.tTStruct.PerformLayout()
        Me.tTBOM.ResumeLayout(False)
        Me.tTBOM.PerformLayout()
        Me.tTSuppliers.ResumeLayout(False)
        Me.tTSuppliers.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
