Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockRecords))
        Me.btClearPrices.TabIndex = 66
        Me.btClearPrices.Text = "Clear"
        Me.btClearPrices.UseVisualStyleBackColor = False
        Me.lRetCost.BackColor = System.Drawing.Color.Honeydew
        Me.lRetCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lRetCost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lRetCost.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lRetCost.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lRetCost.ImageList = Me.ImageList1
        Me.lRetCost.Location = New System.Drawing.Point(280, 120)
        Me.lRetCost.Name = "lRetCost"
        Me.lRetCost.Size = New System.Drawing.Size(64, 20)
        Me.lRetCost.TabIndex = 53
        Me.lRetCost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lCommCost.BackColor = System.Drawing.Color.Honeydew
        Me.lCommCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lCommCost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lCommCost.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lCommCost.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lCommCost.ImageList = Me.ImageList1
        Me.lCommCost.Location = New System.Drawing.Point(464, 120)
        Me.lCommCost.Name = "lCommCost"
        Me.lCommCost.Size = New System.Drawing.Size(64, 20)
        Me.lCommCost.TabIndex = 63
        Me.lCommCost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label78.BackColor = System.Drawing.Color.Transparent
        Me.Label78.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.Navy
        Me.Label78.Location = New System.Drawing.Point(384, 120)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(80, 21)
        Me.Label78.TabIndex = 62
        Me.Label78.Text = "Com Cost"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lSuppDesc.BackColor = System.Drawing.Color.Honeydew
        Me.lSuppDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lSuppDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSuppDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lSuppDesc.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lSuppDesc.ImageList = Me.ImageList1
        Me.lSuppDesc.Location = New System.Drawing.Point(352, 88)
        Me.lSuppDesc.Name = "lSuppDesc"
        Me.lSuppDesc.Size = New System.Drawing.Size(176, 28)
        Me.lSuppDesc.TabIndex = 61
        Me.lSuppCode.BackColor = System.Drawing.Color.Honeydew
        Me.lSuppCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lSuppCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSuppCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lSuppCode.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lSuppCode.ImageList = Me.ImageList1
        Me.lSuppCode.Location = New System.Drawing.Point(248, 88)
        Me.lSuppCode.Name = "lSuppCode"
        Me.lSuppCode.Size = New System.Drawing.Size(96, 20)
        Me.lSuppCode.TabIndex = 60
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(208, 88)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(40, 21)
        Me.Label29.TabIndex = 59
        Me.Label29.Text = "Code"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label76.BackColor = System.Drawing.Color.Transparent
        Me.Label76.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.Navy
        Me.Label76.Location = New System.Drawing.Point(208, 120)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(72, 21)
        Me.Label76.TabIndex = 51
        Me.Label76.Text = "Ret Cost"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lLeadT.BackColor = System.Drawing.Color.Honeydew
        Me.lLeadT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lLeadT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLeadT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lLeadT.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lLeadT.Location = New System.Drawing.Point(280, 168)
        Me.lLeadT.Name = "lLeadT"
        Me.lLeadT.Size = New System.Drawing.Size(48, 20)
        Me.lLeadT.TabIndex = 53
        Me.lLeadT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(208, 168)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(72, 21)
        Me.Label26.TabIndex = 51
        Me.Label26.Text = "Lead Time"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtFindRangeR.BackColor = System.Drawing.Color.Honeydew
        Me.txtFindRangeR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindRangeR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFindRangeR.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindRangeR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindRangeR.Location = New System.Drawing.Point(96, 40)
        Me.txtFindRangeR.MaxLength = 60
        Me.txtFindRangeR.Name = "txtFindRangeR"
        Me.txtFindRangeR.Size = New System.Drawing.Size(248, 21)
        Me.txtFindRangeR.TabIndex = 80
        Me.Label111.BackColor = System.Drawing.Color.Transparent
        Me.Label111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.ForeColor = System.Drawing.Color.Navy
        Me.Label111.Location = New System.Drawing.Point(16, 42)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(80, 16)
        Me.Label111.TabIndex = 81
        Me.Label111.Text = "Find Range"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lLeadTime.BackColor = System.Drawing.Color.MistyRose
        Me.lLeadTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lLeadTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLeadTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lLeadTime.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lLeadTime.ImageList = Me.ImageList1
        Me.lLeadTime.Location = New System.Drawing.Point(464, 192)
        Me.lLeadTime.Name = "lLeadTime"
        Me.lLeadTime.Size = New System.Drawing.Size(64, 20)
        Me.lLeadTime.TabIndex = 79
        Me.Label82.BackColor = System.Drawing.Color.Transparent
        Me.Label82.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.Navy
        Me.Label82.Location = New System.Drawing.Point(344, 192)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(120, 16)
        Me.Label82.TabIndex = 78
        Me.Label82.Text = "Lowest Lead Time"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lLpInR.BackColor = System.Drawing.Color.Honeydew
        Me.lLpInR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lLpInR.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLpInR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lLpInR.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lLpInR.ImageList = Me.ImageList1
        Me.lLpInR.Location = New System.Drawing.Point(464, 168)
        Me.lLpInR.Name = "lLpInR"
        Me.lLpInR.Size = New System.Drawing.Size(64, 20)
        Me.lLpInR.TabIndex = 54
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.Navy
        Me.Label75.Location = New System.Drawing.Point(384, 170)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(80, 16)
        Me.Label75.TabIndex = 52
        Me.Label75.Text = "List Price"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btCopyCosttoAllRanges.BackColor = System.Drawing.Color.Transparent
        Me.btCopyCosttoAllRanges.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCopyCosttoAllRanges.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCopyCosttoAllRanges.Image = CType(resources.GetObject("btCopyCosttoAllRanges.Image"), System.Drawing.Image)
        Me.btCopyCosttoAllRanges.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCopyCosttoAllRanges.Location = New System.Drawing.Point(352, 168)
        Me.btCopyCosttoAllRanges.Name = "btCopyCosttoAllRanges"
        Me.btCopyCosttoAllRanges.Size = New System.Drawing.Size(72, 23)
        Me.btCopyCosttoAllRanges.TabIndex = 50
        Me.btCopyCosttoAllRanges.Text = "Copy Cost to all ranges"
        Me.btCopyCosttoAllRanges.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btCopyCosttoAllRanges.UseVisualStyleBackColor = False
        Me.btCopyCosttoAllRanges.Visible = False
        Me.tpStruct.BackColor = System.Drawing.Color.Transparent
        Me.tpStruct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpStruct.Controls.Add(Me.lbl_GROOVE_4)
        Me.tpStruct.Controls.Add(Me.lbl_GROOVE_2)
        Me.tpStruct.Controls.Add(Me.lbl_GROOVE_1)
        Me.tpStruct.Controls.Add(Me.lbl_GROOVE_3)
        Me.tpStruct.Controls.Add(Me.lbl_EDGE_4)
        Me.tpStruct.Controls.Add(Me.lbl_EDGE_2)
        Me.tpStruct.Controls.Add(Me.lbl_EDGE_1)
        Me.tpStruct.Controls.Add(Me.lbl_EDGE_3)
        Me.tpStruct.Controls.Add(Me.Label129)
        Me.tpStruct.Controls.Add(Me.Label66)
        Me.tpStruct.Controls.Add(Me.lWeight)
        Me.tpStruct.Controls.Add(Me.chkboxPostalItem)
        Me.tpStruct.Controls.Add(Me.lHanding)
        Me.tpStruct.Controls.Add(Me.Label121)
        Me.tpStruct.Controls.Add(Me.GroupBox1)
        Me.tpStruct.Controls.Add(Me.btRemoveImage)
        Me.tpStruct.Controls.Add(Me.lNoImage)
        Me.tpStruct.Controls.Add(Me.btAddImage)
        Me.tpStruct.Controls.Add(Me.btLinks)
        Me.tpStruct.Controls.Add(Me.pbDrawing)
        Me.tpStruct.Controls.Add(Me.Label110)
        Me.tpStruct.Controls.Add(Me.Label15)
        Me.tpStruct.Controls.Add(Me.Label62)
        Me.tpStruct.Controls.Add(Me.Label17)
        Me.tpStruct.Controls.Add(Me.Label16)
        Me.tpStruct.Controls.Add(Me.Label13)
        Me.tpStruct.Controls.Add(Me.lzd)
        Me.tpStruct.Controls.Add(Me.lyd)
        Me.tpStruct.Controls.Add(Me.Label6)
        Me.tpStruct.Controls.Add(Me.Label4)
        Me.tpStruct.Controls.Add(Me.lXd)
        Me.tpStruct.Controls.Add(Me.Label3)
        Me.tpStruct.Controls.Add(Me.pbRightGroove)
        Me.tpStruct.Controls.Add(Me.pbLeftGroove)
        Me.tpStruct.Controls.Add(Me.pbBottomGroove)
        Me.tpStruct.Controls.Add(Me.pbTopGroove)
        Me.tpStruct.Controls.Add(Me.pbRightEdge)
        Me.tpStruct.Controls.Add(Me.pbLeftEdge)
        Me.tpStruct.Controls.Add(Me.pbBottomEdge)
        Me.tpStruct.Controls.Add(Me.pbTopEdge)
        Me.tpStruct.Controls.Add(Me.pbGrooveWood)
        Me.tpStruct.Controls.Add(Me.pbEdgeWood)
        Me.tpStruct.Controls.Add(Me.Label20)
        Me.tpStruct.Controls.Add(Me.pbEdge)
        Me.tpStruct.Controls.Add(Me.Label18)
        Me.tpStruct.Controls.Add(Me.cbG3)
        Me.tpStruct.Controls.Add(Me.cbG2)
        Me.tpStruct.Controls.Add(Me.cbG1)
        Me.tpStruct.Controls.Add(Me.cbG4)
        Me.tpStruct.Controls.Add(Me.cbE2)
        Me.tpStruct.Controls.Add(Me.cbE3)
        Me.tpStruct.Controls.Add(Me.cbE4)
        Me.tpStruct.Controls.Add(Me.cbE1)
        Me.tpStruct.Controls.Add(Me.pbGroove)
        Me.tpStruct.Controls.Add(Me.Label19)
        Me.tpStruct.Controls.Add(Me.Panel3)
        Me.tpStruct.Controls.Add(Me.lMatType)
        Me.tpStruct.Controls.Add(Me.lMATTYPECODE)
        Me.tpStruct.ImageIndex = 1
        Me.tpStruct.Location = New System.Drawing.Point(4, 23)
        Me.tpStruct.Name = "tpStruct"
        Me.tpStruct.Size = New System.Drawing.Size(543, 496)
        Me.tpStruct.TabIndex = 6
        Me.tpStruct.Text = "Structure"
        Me.tpStruct.UseVisualStyleBackColor = True
        Me.tpStruct.Visible = False
        Me.lbl_GROOVE_4.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_GROOVE_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_GROOVE_4.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_GROOVE_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_GROOVE_4.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_GROOVE_4.ImageList = Me.ImageList1
        Me.lbl_GROOVE_4.Location = New System.Drawing.Point(0, 339)
        Me.lbl_GROOVE_4.Name = "lbl_GROOVE_4"
        Me.lbl_GROOVE_4.Size = New System.Drawing.Size(32, 15)
        Me.lbl_GROOVE_4.TabIndex = 334
        Me.lbl_GROOVE_2.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_GROOVE_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_GROOVE_2.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_GROOVE_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_GROOVE_2.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_GROOVE_2.ImageList = Me.ImageList1
        Me.lbl_GROOVE_2.Location = New System.Drawing.Point(176, 339)
        Me.lbl_GROOVE_2.Name = "lbl_GROOVE_2"
        Me.lbl_GROOVE_2.Size = New System.Drawing.Size(32, 15)
        Me.lbl_GROOVE_2.TabIndex = 333
        Me.lbl_GROOVE_2.Text = "+"
        Me.lbl_GROOVE_1.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_GROOVE_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_GROOVE_1.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_GROOVE_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_GROOVE_1.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_GROOVE_1.ImageList = Me.ImageList1
        Me.lbl_GROOVE_1.Location = New System.Drawing.Point(118, 238)
        Me.lbl_GROOVE_1.Name = "lbl_GROOVE_1"
        Me.lbl_GROOVE_1.Size = New System.Drawing.Size(32, 15)
        Me.lbl_GROOVE_1.TabIndex = 332
        Me.lbl_GROOVE_3.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_GROOVE_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_GROOVE_3.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_GROOVE_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_GROOVE_3.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_GROOVE_3.ImageList = Me.ImageList1
        Me.lbl_GROOVE_3.Location = New System.Drawing.Point(118, 405)
        Me.lbl_GROOVE_3.Name = "lbl_GROOVE_3"
        Me.lbl_GROOVE_3.Size = New System.Drawing.Size(32, 15)
        Me.lbl_GROOVE_3.TabIndex = 331
        Me.lbl_EDGE_4.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_EDGE_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_EDGE_4.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_EDGE_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_EDGE_4.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_EDGE_4.ImageList = Me.ImageList1
        Me.lbl_EDGE_4.Location = New System.Drawing.Point(0, 149)
        Me.lbl_EDGE_4.Name = "lbl_EDGE_4"
        Me.lbl_EDGE_4.Size = New System.Drawing.Size(32, 15)
        Me.lbl_EDGE_4.TabIndex = 330
        Me.lbl_EDGE_2.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_EDGE_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_EDGE_2.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_EDGE_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_EDGE_2.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_EDGE_2.ImageList = Me.ImageList1
        Me.lbl_EDGE_2.Location = New System.Drawing.Point(179, 148)
        Me.lbl_EDGE_2.Name = "lbl_EDGE_2"
        Me.lbl_EDGE_2.Size = New System.Drawing.Size(32, 15)
        Me.lbl_EDGE_2.TabIndex = 329
        Me.lbl_EDGE_1.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_EDGE_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_EDGE_1.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_EDGE_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_EDGE_1.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_EDGE_1.ImageList = Me.ImageList1
        Me.lbl_EDGE_1.Location = New System.Drawing.Point(118, 46)
        Me.lbl_EDGE_1.Name = "lbl_EDGE_1"
        Me.lbl_EDGE_1.Size = New System.Drawing.Size(32, 15)
        Me.lbl_EDGE_1.TabIndex = 328
        Me.lbl_EDGE_3.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_EDGE_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_EDGE_3.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_EDGE_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_EDGE_3.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_EDGE_3.ImageList = Me.ImageList1
        Me.lbl_EDGE_3.Location = New System.Drawing.Point(118, 213)
        Me.lbl_EDGE_3.Name = "lbl_EDGE_3"
        Me.lbl_EDGE_3.Size = New System.Drawing.Size(32, 15)
        Me.lbl_EDGE_3.TabIndex = 327
        Me.Label129.BackColor = System.Drawing.Color.Transparent
        Me.Label129.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label129.ForeColor = System.Drawing.Color.Navy
        Me.Label129.Location = New System.Drawing.Point(320, 184)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(48, 21)
        Me.Label129.TabIndex = 318
        Me.Label129.Text = "grams"
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Navy
        Me.Label66.Location = New System.Drawing.Point(184, 184)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(64, 21)
        Me.Label66.TabIndex = 317
        Me.Label66.Text = "Weight:"
        Me.lWeight.BackColor = System.Drawing.Color.Honeydew
        Me.lWeight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lWeight.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lWeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lWeight.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lWeight.ImageList = Me.ImageList1
        Me.lWeight.Location = New System.Drawing.Point(248, 184)
        Me.lWeight.Name = "lWeight"
        Me.lWeight.Size = New System.Drawing.Size(72, 20)
        Me.lWeight.TabIndex = 316
        Me.lWeight.Text = "0"
        Me.chkboxPostalItem.BackColor = System.Drawing.Color.Transparent
        Me.chkboxPostalItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxPostalItem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxPostalItem.ForeColor = System.Drawing.Color.Navy
        Me.chkboxPostalItem.Location = New System.Drawing.Point(248, 208)
        Me.chkboxPostalItem.Name = "chkboxPostalItem"
        Me.chkboxPostalItem.Size = New System.Drawing.Size(120, 24)
        Me.chkboxPostalItem.TabIndex = 315
        Me.chkboxPostalItem.Text = "Postal Item"
        Me.chkboxPostalItem.UseVisualStyleBackColor = False
        Me.lHanding.BackColor = System.Drawing.Color.Honeydew
        Me.lHanding.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lHanding.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lHanding.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lHanding.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lHanding.ImageList = Me.ImageList1
        Me.lHanding.Location = New System.Drawing.Point(216, 248)
        Me.lHanding.Name = "lHanding"
        Me.lHanding.Size = New System.Drawing.Size(136, 24)
        Me.lHanding.TabIndex = 314
        Me.Label121.BackColor = System.Drawing.Color.Transparent
        Me.Label121.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.ForeColor = System.Drawing.Color.Navy
        Me.Label121.Location = New System.Drawing.Point(216, 232)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(87, 24)
        Me.Label121.TabIndex = 313
        Me.Label121.Text = "Handing"
        Me.GroupBox1.Controls.Add(Me.rbEach)
        Me.GroupBox1.Controls.Add(Me.rbArea)
        Me.GroupBox1.Controls.Add(Me.rbLengths)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(331, 409)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(201, 27)
        Me.GroupBox1.TabIndex = 140
        Me.GroupBox1.TabStop = False
        Me.rbEach.AutoSize = True
        Me.rbEach.Checked = True
        Me.rbEach.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbEach.ForeColor = System.Drawing.Color.Navy
        Me.rbEach.Location = New System.Drawing.Point(146, 7)
        Me.rbEach.Name = "rbEach"
        Me.rbEach.Size = New System.Drawing.Size(51, 17)
        Me.rbEach.TabIndex = 0
        Me.rbEach.TabStop = True
        Me.rbEach.Text = "Each"
        Me.rbEach.UseVisualStyleBackColor = True
        Me.rbArea.AutoSize = True
        Me.rbArea.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbArea.ForeColor = System.Drawing.Color.Navy
        Me.rbArea.Location = New System.Drawing.Point(82, 7)
        Me.rbArea.Name = "rbArea"
        Me.rbArea.Size = New System.Drawing.Size(52, 17)
        Me.rbArea.TabIndex = 0
        Me.rbArea.Text = "Area"
        Me.rbArea.UseVisualStyleBackColor = True
        Me.rbLengths.AutoSize = True
        Me.rbLengths.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbLengths.ForeColor = System.Drawing.Color.Navy
        Me.rbLengths.Location = New System.Drawing.Point(6, 7)
        Me.rbLengths.Name = "rbLengths"
        Me.rbLengths.Size = New System.Drawing.Size(70, 17)
        Me.rbLengths.TabIndex = 0
        Me.rbLengths.Text = "Lengths"
        Me.rbLengths.UseVisualStyleBackColor = True
        Me.btRemoveImage.BackColor = System.Drawing.Color.Transparent
        Me.btRemoveImage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRemoveImage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRemoveImage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRemoveImage.Location = New System.Drawing.Point(376, 280)
        Me.btRemoveImage.Name = "btRemoveImage"
        Me.btRemoveImage.Size = New System.Drawing.Size(152, 23)
        Me.btRemoveImage.TabIndex = 139
        Me.btRemoveImage.Text = "Remove Image From Item"
        Me.btRemoveImage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRemoveImage.UseVisualStyleBackColor = False
        Me.lNoImage.BackColor = System.Drawing.Color.White
        Me.lNoImage.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lNoImage.ForeColor = System.Drawing.Color.DimGray
        Me.lNoImage.Location = New System.Drawing.Point(384, 152)
        Me.lNoImage.Name = "lNoImage"
        Me.lNoImage.Size = New System.Drawing.Size(136, 32)
        Me.lNoImage.TabIndex = 138
        Me.lNoImage.Text = "No Image Available"
        Me.lNoImage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lNoImage.Visible = False
        Me.btAddImage.BackColor = System.Drawing.Color.Transparent
        Me.btAddImage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddImage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddImage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAddImage.Location = New System.Drawing.Point(376, 252)
        Me.btAddImage.Name = "btAddImage"
        Me.btAddImage.Size = New System.Drawing.Size(152, 23)
        Me.btAddImage.TabIndex = 137
        Me.btAddImage.Text = "Add/Change Image..."
        Me.btAddImage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAddImage.UseVisualStyleBackColor = False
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
        Me.pbDrawing.BackColor = System.Drawing.Color.White
        Me.pbDrawing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbDrawing.Image = CType(resources.GetObject("pbDrawing.Image"), System.Drawing.Image)
        Me.pbDrawing.Location = New System.Drawing.Point(376, 96)
        Me.pbDrawing.Name = "pbDrawing"
        Me.pbDrawing.Size = New System.Drawing.Size(152, 152)
        Me.pbDrawing.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbDrawing.TabIndex = 134
        Me.pbDrawing.TabStop = False
        Me.Label110.BackColor = System.Drawing.Color.Transparent
        Me.Label110.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.ForeColor = System.Drawing.Color.Navy
        Me.Label110.Location = New System.Drawing.Point(195, 416)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(130, 17)
        Me.Label110.TabIndex = 133
        Me.Label110.Text = "Sold In"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(224, 96)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(136, 16)
        Me.Label15.TabIndex = 133
        Me.Label15.Text = "Dimensions"
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Navy
        Me.Label62.Location = New System.Drawing.Point(216, 280)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(136, 24)
        Me.Label62.TabIndex = 127
        Me.Label62.Text = "Groove Dimensions"
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(320, 160)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 21)
        Me.Label17.TabIndex = 86
        Me.Label17.Text = "mm"
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(320, 136)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(48, 21)
        Me.Label16.TabIndex = 85
        Me.Label16.Text = "mm"
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(320, 112)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 21)
        Me.Label13.TabIndex = 84
        Me.Label13.Text = "mm"
        Me.lzd.BackColor = System.Drawing.Color.Honeydew
        Me.lzd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lzd.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lzd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lzd.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lzd.ImageList = Me.ImageList1
        Me.lzd.Location = New System.Drawing.Point(248, 160)
        Me.lzd.Name = "lzd"
        Me.lzd.Size = New System.Drawing.Size(72, 20)
        Me.lzd.TabIndex = 83
        Me.lzd.Text = "18"
        Me.lyd.BackColor = System.Drawing.Color.Honeydew
        Me.lyd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lyd.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lyd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lyd.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lyd.ImageList = Me.ImageList1
        Me.lyd.Location = New System.Drawing.Point(248, 136)
        Me.lyd.Name = "lyd"
        Me.lyd.Size = New System.Drawing.Size(72, 20)
        Me.lyd.TabIndex = 82
        Me.lyd.Text = "300"
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(224, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 21)
        Me.Label6.TabIndex = 81
        Me.Label6.Text = "Z:"
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(224, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 21)
        Me.Label4.TabIndex = 80
        Me.Label4.Text = "Y:"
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
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(224, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 21)
        Me.Label3.TabIndex = 78
        Me.Label3.Text = "X:"
        Me.pbRightGroove.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pbRightGroove.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbRightGroove.Location = New System.Drawing.Point(168, 288)
        Me.pbRightGroove.Name = "pbRightGroove"
        Me.pbRightGroove.Size = New System.Drawing.Size(4, 85)
        Me.pbRightGroove.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbRightGroove.TabIndex = 77
        Me.pbRightGroove.TabStop = False
        Me.pbRightGroove.Visible = False
        Me.pbLeftGroove.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pbLeftGroove.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbLeftGroove.Location = New System.Drawing.Point(40, 288)
        Me.pbLeftGroove.Name = "pbLeftGroove"
        Me.pbLeftGroove.Size = New System.Drawing.Size(4, 85)
        Me.pbLeftGroove.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbLeftGroove.TabIndex = 76
        Me.pbLeftGroove.TabStop = False
        Me.pbLeftGroove.Visible = False
        Me.pbBottomGroove.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pbBottomGroove.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbBottomGroove.Location = New System.Drawing.Point(48, 368)
        Me.pbBottomGroove.Name = "pbBottomGroove"
        Me.pbBottomGroove.Size = New System.Drawing.Size(112, 4)
        Me.pbBottomGroove.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbBottomGroove.TabIndex = 75
        Me.pbBottomGroove.TabStop = False
        Me.pbBottomGroove.Visible = False
        Me.pbTopGroove.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pbTopGroove.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTopGroove.Location = New System.Drawing.Point(48, 288)
        Me.pbTopGroove.Name = "pbTopGroove"
        Me.pbTopGroove.Size = New System.Drawing.Size(112, 4)
        Me.pbTopGroove.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbTopGroove.TabIndex = 74
        Me.pbTopGroove.TabStop = False
        Me.pbTopGroove.Visible = False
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
        Me.pbEdgeWood.BackgroundImage = CType(resources.GetObject("pbEdgeWood.BackgroundImage"), System.Drawing.Image)
        Me.pbEdgeWood.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbEdgeWood.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbEdgeWood.Location = New System.Drawing.Point(48, 104)
        Me.pbEdgeWood.Name = "pbEdgeWood"
        Me.pbEdgeWood.Size = New System.Drawing.Size(112, 64)
        Me.pbEdgeWood.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbEdgeWood.TabIndex = 67
        Me.pbEdgeWood.TabStop = False
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(216, 48)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(136, 16)
        Me.Label20.TabIndex = 64
        Me.Label20.Text = "Material Type"
        Me.pbEdge.BackColor = System.Drawing.Color.White
        Me.pbEdge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbEdge.Location = New System.Drawing.Point(32, 64)
        Me.pbEdge.Name = "pbEdge"
        Me.pbEdge.Size = New System.Drawing.Size(144, 144)
        Me.pbEdge.TabIndex = 39
        Me.pbEdge.TabStop = False
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(32, 48)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 16)
        Me.Label18.TabIndex = 62
        Me.Label18.Text = "Edged"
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
        Me.cbE2.BackColor = System.Drawing.Color.Transparent
        Me.cbE2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbE2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbE2.Location = New System.Drawing.Point(184, 128)
        Me.cbE2.Name = "cbE2"
        Me.cbE2.Size = New System.Drawing.Size(16, 24)
        Me.cbE2.TabIndex = 44
        Me.cbE2.UseVisualStyleBackColor = False
        Me.cbE3.BackColor = System.Drawing.Color.Transparent
        Me.cbE3.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbE3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbE3.Location = New System.Drawing.Point(96, 208)
        Me.cbE3.Name = "cbE3"
        Me.cbE3.Size = New System.Drawing.Size(16, 24)
        Me.cbE3.TabIndex = 43
        Me.cbE3.UseVisualStyleBackColor = False
        Me.cbE4.BackColor = System.Drawing.Color.Transparent
        Me.cbE4.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbE4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbE4.Location = New System.Drawing.Point(8, 128)
        Me.cbE4.Name = "cbE4"
        Me.cbE4.Size = New System.Drawing.Size(16, 24)
        Me.cbE4.TabIndex = 42
        Me.cbE4.UseVisualStyleBackColor = False
        Me.cbE1.BackColor = System.Drawing.Color.Transparent
        Me.cbE1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbE1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbE1.Location = New System.Drawing.Point(96, 48)
        Me.cbE1.Name = "cbE1"
        Me.cbE1.Size = New System.Drawing.Size(16, 16)
        Me.cbE1.TabIndex = 41
        Me.cbE1.UseVisualStyleBackColor = False
        Me.pbGroove.BackColor = System.Drawing.Color.White
        Me.pbGroove.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbGroove.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pbGroove.Location = New System.Drawing.Point(32, 256)
        Me.pbGroove.Name = "pbGroove"
        Me.pbGroove.Size = New System.Drawing.Size(144, 144)
        Me.pbGroove.TabIndex = 40
        Me.pbGroove.TabStop = False
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(32, 240)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(72, 24)
        Me.Label19.TabIndex = 63
        Me.Label19.Text = "Grooved"
        Me.Panel3.Controls.Add(Me.pn4)
        Me.Panel3.Controls.Add(Me.pn3)
        Me.Panel3.Controls.Add(Me.pn2)
        Me.Panel3.Controls.Add(Me.pn1)
        Me.Panel3.Location = New System.Drawing.Point(208, 304)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(336, 104)
        Me.Panel3.TabIndex = 135
        Me.pn4.Controls.Add(Me.Label61)
        Me.pn4.Controls.Add(Me.Label49)
        Me.pn4.Controls.Add(Me.lgz4)
        Me.pn4.Controls.Add(Me.Label51)
        Me.pn4.Controls.Add(Me.Label52)
        Me.pn4.Controls.Add(Me.lgy4)
        Me.pn4.Controls.Add(Me.Label54)
        Me.pn4.Controls.Add(Me.Label55)
    End Sub
End Class
