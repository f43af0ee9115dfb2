Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockRecords))
        '
        'lvRouteChoices
        '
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
        Me.tpCosting.Controls.Add(Me.clbProdTypes)
        Me.tpCosting.Controls.Add(Me.RadioGroup1)
        Me.tpCosting.Controls.Add(Me.LabelControl1)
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
        Me.tpCosting.Controls.Add(Me.cbRE)
        Me.tpCosting.Controls.Add(Me.cbOE)
        Me.tpCosting.Controls.Add(Me.rbWorst)
        Me.tpCosting.Controls.Add(Me.rbBest)
        Me.tpCosting.Controls.Add(Me.rbAv)
        Me.tpCosting.Controls.Add(Me.btGetParts)
        Me.tpCosting.Controls.Add(Me.btOverhead)
        Me.tpCosting.Controls.Add(Me.btLabour)
        Me.tpCosting.Controls.Add(Me.btCostCurrent)
        Me.tpCosting.Controls.Add(Me.btBatchRunCosting)
        Me.tpCosting.Controls.Add(Me.cbBIN)
        Me.tpCosting.Controls.Add(Me.cbMatE)
        Me.tpCosting.Controls.Add(Me.cbLE)
        Me.tpCosting.ForeColor = System.Drawing.Color.DarkBlue
        Me.tpCosting.ImageIndex = 1
        Me.tpCosting.Location = New System.Drawing.Point(4, 23)
        Me.tpCosting.Name = "tpCosting"
        Me.tpCosting.Size = New System.Drawing.Size(534, 473)
        Me.tpCosting.TabIndex = 7
        Me.tpCosting.Text = "Costing"
        Me.tpCosting.UseVisualStyleBackColor = True
        '
        'clbProdTypes
        '
        Me.clbProdTypes.CheckOnClick = True
        Me.clbProdTypes.Enabled = False
        Me.clbProdTypes.Location = New System.Drawing.Point(168, 395)
        Me.clbProdTypes.Name = "clbProdTypes"
        Me.clbProdTypes.Size = New System.Drawing.Size(360, 95)
        Me.clbProdTypes.TabIndex = 60
        '
        'RadioGroup1
        '
        Me.RadioGroup1.Location = New System.Drawing.Point(8, 395)
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RadioGroup1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RadioGroup1.Properties.Appearance.ForeColor = System.Drawing.Color.DarkBlue
        Me.RadioGroup1.Properties.Appearance.Options.UseBackColor = True
        Me.RadioGroup1.Properties.Appearance.Options.UseFont = True
        Me.RadioGroup1.Properties.Appearance.Options.UseForeColor = True
        Me.RadioGroup1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("All", "All Products"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Types", "Product Types")})
        Me.RadioGroup1.Size = New System.Drawing.Size(113, 96)
        Me.RadioGroup1.TabIndex = 59
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.DarkBlue
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.Location = New System.Drawing.Point(283, 157)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(78, 13)
        Me.LabelControl1.TabIndex = 58
        Me.LabelControl1.Text = "LabelControl1"
        '
        'tbTotAv
        '
        Me.tbTotAv.BackColor = System.Drawing.Color.MistyRose
        Me.tbTotAv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTotAv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbTotAv.Location = New System.Drawing.Point(323, 285)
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
        Me.tbTot.Location = New System.Drawing.Point(323, 259)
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
        Me.tbOver.Location = New System.Drawing.Point(323, 233)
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
        Me.tbLabour.Location = New System.Drawing.Point(323, 207)
        Me.tbLabour.Name = "tbLabour"
        Me.tbLabour.ReadOnly = True
        Me.tbLabour.Size = New System.Drawing.Size(95, 20)
        Me.tbLabour.TabIndex = 54
        Me.tbLabour.Text = "727000"
        '
        'pbBatch
        '
        Me.pbBatch.Location = New System.Drawing.Point(8, 311)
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
        Me.Label89.Location = New System.Drawing.Point(9, 232)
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
        Me.Label92.Location = New System.Drawing.Point(9, 285)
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
        Me.Label91.Location = New System.Drawing.Point(2, 260)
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
        Me.Label90.Location = New System.Drawing.Point(9, 173)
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
        Me.Label88.Location = New System.Drawing.Point(9, 205)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(305, 20)
        Me.Label88.TabIndex = 44
        Me.Label88.Text = "Annual Labour Cost £"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.cbRE.Location = New System.Drawing.Point(8, 132)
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
        Me.cbOE.Location = New System.Drawing.Point(7, 111)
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
        Me.rbWorst.Location = New System.Drawing.Point(284, 132)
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
        Me.rbBest.Location = New System.Drawing.Point(281, 111)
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
        Me.rbAv.Location = New System.Drawing.Point(281, 92)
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
        Me.btGetParts.Location = New System.Drawing.Point(424, 259)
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
        Me.btOverhead.Location = New System.Drawing.Point(424, 233)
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
        Me.btLabour.Location = New System.Drawing.Point(424, 207)
        Me.btLabour.Name = "btLabour"
        Me.btLabour.Size = New System.Drawing.Size(26, 20)
        Me.btLabour.TabIndex = 55
        Me.btLabour.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btCostCurrent
        '
        Me.btCostCurrent.BackColor = System.Drawing.Color.Transparent
        Me.btCostCurrent.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCostCurrent.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCostCurrent.ForeColor = System.Drawing.Color.Black
        Me.btCostCurrent.Image = CType(resources.GetObject("btCostCurrent.Image"), System.Drawing.Image)
        Me.btCostCurrent.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCostCurrent.Location = New System.Drawing.Point(8, 338)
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
        Me.btBatchRunCosting.Location = New System.Drawing.Point(8, 367)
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
        Me.cbBIN.Location = New System.Drawing.Point(281, 71)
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
        Me.cbLE.Location = New System.Drawing.Point(8, 92)
        Me.cbLE.Name = "cbLE"
        Me.cbLE.Size = New System.Drawing.Size(238, 24)
        Me.cbLE.TabIndex = 1
        Me.cbLE.Text = "Use labour equations"
        Me.cbLE.UseVisualStyleBackColor = False
        '
        'tpDocs
        '
        Me.tpDocs.Controls.Add(Me.PanelControl2)
        Me.tpDocs.Controls.Add(Me.PanelControl1)
        Me.tpDocs.Location = New System.Drawing.Point(4, 23)
        Me.tpDocs.Name = "tpDocs"
        Me.tpDocs.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDocs.Size = New System.Drawing.Size(534, 473)
        Me.tpDocs.TabIndex = 8
        Me.tpDocs.Text = "Stock Documents"
        Me.tpDocs.UseVisualStyleBackColor = True
        '
        'PanelControl2
        '
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(528, 41)
        Me.PanelControl2.TabIndex = 1
        '
        'PanelControl1
        '
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(528, 467)
        Me.PanelControl1.TabIndex = 0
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
        Me.Panel6.Size = New System.Drawing.Size(542, 32)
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
        Me.Panel1.Location = New System.Drawing.Point(544, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(374, 534)
        Me.Panel1.TabIndex = 34
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 316)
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
        Me.SplitContainer2.Size = New System.Drawing.Size(372, 86)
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
        Me.lbSearchResults.Size = New System.Drawing.Size(372, 58)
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
        Me.Panel16.Location = New System.Drawing.Point(0, 402)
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
        Me.cbFuzzy.Size = New System.Drawing.Size(200, 22)
        Me.cbFuzzy.TabIndex = 11
        Me.cbFuzzy.Text = "Use fuzzy search algorithm"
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
        Me.Panel7.Size = New System.Drawing.Size(372, 316)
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
        Me.tcTools.Size = New System.Drawing.Size(372, 316)
        Me.tcTools.TabIndex = 9
        '
        'tTDetails
        '
        Me.tTDetails.BackColor = System.Drawing.Color.White
        Me.tTDetails.Controls.Add(Me.tcDetails)
        Me.tTDetails.Location = New System.Drawing.Point(4, 23)
        Me.tTDetails.Name = "tTDetails"
        Me.tTDetails.Size = New System.Drawing.Size(364, 289)
        Me.tTDetails.TabIndex = 0
        Me.tTDetails.Text = "p1"
        '
        'tcDetails
        '
        Me.tcDetails.Controls.Add(Me.TabPage1)
        Me.tcDetails.Controls.Add(Me.TabPage5)
        Me.tcDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcDetails.Location = New System.Drawing.Point(0, 0)
        Me.tcDetails.Name = "tcDetails"
        Me.tcDetails.SelectedIndex = 0
        Me.tcDetails.Size = New System.Drawing.Size(364, 289)
        Me.tcDetails.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.lFont)
        Me.TabPage1.Controls.Add(Me.lFont2)
        Me.TabPage1.Controls.Add(Me.tbDrawPower)
        Me.TabPage1.Controls.Add(Me.tbNewItem)
        Me.TabPage1.Controls.Add(Me.btJHCode)
        Me.TabPage1.Controls.Add(Me.btImportDP)
        Me.TabPage1.Controls.Add(Me.btAddNewItem)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(356, 262)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Standard Tools"
        '
        'lFont
        '
        Me.lFont.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lFont.Location = New System.Drawing.Point(238, 98)
        Me.lFont.Name = "lFont"
        Me.lFont.Size = New System.Drawing.Size(100, 23)
        Me.lFont.TabIndex = 53
        Me.lFont.Text = "lFont"
        Me.lFont.Visible = False
        '
        'lFont2
        '
        Me.lFont2.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lFont2.Location = New System.Drawing.Point(244, 67)
        Me.lFont2.Name = "lFont2"
        Me.lFont2.Size = New System.Drawing.Size(100, 23)
        Me.lFont2.TabIndex = 53
        Me.lFont2.Text = "lFont2"
        Me.lFont2.Visible = False
        '
        'tbDrawPower
        '
        Me.tbDrawPower.BackColor = System.Drawing.Color.Honeydew
        Me.tbDrawPower.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDrawPower.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbDrawPower.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbDrawPower.Location = New System.Drawing.Point(235, 34)
        Me.tbDrawPower.MaxLength = 25
        Me.tbDrawPower.Name = "tbDrawPower"
        Me.tbDrawPower.Size = New System.Drawing.Size(120, 20)
        Me.tbDrawPower.TabIndex = 10
        '
        'tbNewItem
        '
        Me.tbNewItem.BackColor = System.Drawing.Color.Honeydew
        Me.tbNewItem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbNewItem.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbNewItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbNewItem.Location = New System.Drawing.Point(235, 6)
        Me.tbNewItem.MaxLength = 25
        Me.tbNewItem.Name = "tbNewItem"
        Me.tbNewItem.Size = New System.Drawing.Size(120, 20)
        Me.tbNewItem.TabIndex = 10
        '
        'btJHCode
        '
        Me.btJHCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btJHCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btJHCode.Image = CType(resources.GetObject("btJHCode.Image"), System.Drawing.Image)
        Me.btJHCode.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btJHCode.Location = New System.Drawing.Point(3, 66)
        Me.btJHCode.Name = "btJHCode"
        Me.btJHCode.Size = New System.Drawing.Size(224, 24)
        Me.btJHCode.TabIndex = 45
        Me.btJHCode.Text = "Get new unique Code"
        Me.btJHCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btImportDP
        '
        Me.btImportDP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btImportDP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btImportDP.Image = CType(resources.GetObject("btImportDP.Image"), System.Drawing.Image)
        Me.btImportDP.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btImportDP.Location = New System.Drawing.Point(3, 34)
        Me.btImportDP.Name = "btImportDP"
        Me.btImportDP.Size = New System.Drawing.Size(224, 23)
        Me.btImportDP.TabIndex = 5
        Me.btImportDP.Text = "Import Item from Draw Power"
        Me.btImportDP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btAddNewItem
        '
        Me.btAddNewItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddNewItem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddNewItem.Image = CType(resources.GetObject("btAddNewItem.Image"), System.Drawing.Image)
        Me.btAddNewItem.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAddNewItem.Location = New System.Drawing.Point(3, 6)
        Me.btAddNewItem.Name = "btAddNewItem"
        Me.btAddNewItem.Size = New System.Drawing.Size(224, 23)
        Me.btAddNewItem.TabIndex = 5
        Me.btAddNewItem.Text = "Add New Stock Item"
        Me.btAddNewItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.White
        Me.TabPage5.Controls.Add(Me.lblRepMat)
        Me.TabPage5.Controls.Add(Me.lblRepProd)
        Me.TabPage5.Controls.Add(Me.chkboxRepMat)
        Me.TabPage5.Controls.Add(Me.chkboxRepProd)
        Me.TabPage5.Controls.Add(Me.btnCopyResults)
        Me.TabPage5.Controls.Add(Me.gcBulkCopy)
        Me.TabPage5.Controls.Add(Me.btnStartBulkCopy)
        Me.TabPage5.Controls.Add(Me.btnChooseFile)
        Me.TabPage5.Controls.Add(Me.Panel5)
        Me.TabPage5.Controls.Add(Me.pbCopy)
        Me.TabPage5.Controls.Add(Me.btCopyCode)
        Me.TabPage5.Controls.Add(Me.cbRound1)
        Me.TabPage5.Controls.Add(Me.tbCopytoCode)
        Me.TabPage5.Controls.Add(Me.tbCopytoDesc)
        Me.TabPage5.Controls.Add(Me.nCopyUpDwn)
        Me.TabPage5.Controls.Add(Me.cbLift)
        Me.TabPage5.Controls.Add(Me.cbDrop)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(356, 263)
        Me.TabPage5.TabIndex = 1
    End Sub

#End Region

End Class
