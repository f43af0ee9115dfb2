Partial Class frmPOCollation1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPOCollation1))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()

        Me.txtShowroomAccNo.BackColor = System.Drawing.Color.MistyRose
        Me.txtShowroomAccNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtShowroomAccNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShowroomAccNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtShowroomAccNo.Location = New System.Drawing.Point(88, 56)
        Me.txtShowroomAccNo.MaxLength = 10
        Me.txtShowroomAccNo.Name = "txtShowroomAccNo"
        Me.txtShowroomAccNo.ReadOnly = True
        Me.txtShowroomAccNo.Size = New System.Drawing.Size(136, 21)
        Me.txtShowroomAccNo.TabIndex = 136
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(16, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 24)
        Me.Label6.TabIndex = 135
        Me.Label6.Text = "Account No"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtShowroomNo
        '
        Me.txtShowroomNo.BackColor = System.Drawing.Color.MistyRose
        Me.txtShowroomNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtShowroomNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShowroomNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtShowroomNo.Location = New System.Drawing.Point(88, 32)
        Me.txtShowroomNo.MaxLength = 10
        Me.txtShowroomNo.Name = "txtShowroomNo"
        Me.txtShowroomNo.ReadOnly = True
        Me.txtShowroomNo.Size = New System.Drawing.Size(136, 21)
        Me.txtShowroomNo.TabIndex = 134
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(8, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 24)
        Me.Label5.TabIndex = 133
        Me.Label5.Text = "Customer No"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOrderLevels
        '
        Me.txtOrderLevels.BackColor = System.Drawing.Color.MistyRose
        Me.txtOrderLevels.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderLevels.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrderLevels.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrderLevels.Location = New System.Drawing.Point(88, 8)
        Me.txtOrderLevels.MaxLength = 10
        Me.txtOrderLevels.Name = "txtOrderLevels"
        Me.txtOrderLevels.ReadOnly = True
        Me.txtOrderLevels.Size = New System.Drawing.Size(560, 21)
        Me.txtOrderLevels.TabIndex = 129
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(8, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 24)
        Me.Label3.TabIndex = 130
        Me.Label3.Text = "Order Levels"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tpItems
        '
        Me.tpItems.Controls.Add(Me.pSuppItems)
        Me.tpItems.Controls.Add(Me.Splitter2)
        Me.tpItems.Controls.Add(Me.pSummary)
        Me.tpItems.Controls.Add(Me.Splitter6)
        Me.tpItems.Controls.Add(Me.pItems)
        Me.tpItems.Location = New System.Drawing.Point(4, 22)
        Me.tpItems.Name = "tpItems"
        Me.tpItems.Size = New System.Drawing.Size(658, 540)
        Me.tpItems.TabIndex = 1
        Me.tpItems.Text = "Single Items"
        Me.tpItems.UseVisualStyleBackColor = True
        '
        'pSuppItems
        '
        Me.pSuppItems.Controls.Add(Me.pSingleStat)
        Me.pSuppItems.Controls.Add(Me.pMoreSupps)
        Me.pSuppItems.Controls.Add(Me.dgSuppItems)
        Me.pSuppItems.Controls.Add(Me.Label20)
        Me.pSuppItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pSuppItems.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pSuppItems.Location = New System.Drawing.Point(0, 148)
        Me.pSuppItems.Name = "pSuppItems"
        Me.pSuppItems.Size = New System.Drawing.Size(658, 288)
        Me.pSuppItems.TabIndex = 4
        '
        'pSingleStat
        '
        Me.pSingleStat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pSingleStat.Controls.Add(Me.Label24)
        Me.pSingleStat.Controls.Add(Me.pbSingleStat)
        Me.pSingleStat.Location = New System.Drawing.Point(88, 20)
        Me.pSingleStat.Name = "pSingleStat"
        Me.pSingleStat.Size = New System.Drawing.Size(280, 48)
        Me.pSingleStat.TabIndex = 478
        Me.pSingleStat.Visible = False
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(0, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(278, 16)
        Me.Label24.TabIndex = 334
        Me.Label24.Text = "Getting Items for Order..."
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbSingleStat
        '
        Me.pbSingleStat.Location = New System.Drawing.Point(8, 16)
        Me.pbSingleStat.Name = "pbSingleStat"
        Me.pbSingleStat.Size = New System.Drawing.Size(264, 24)
        Me.pbSingleStat.TabIndex = 0
        '
        'pMoreSupps
        '
        Me.pMoreSupps.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMoreSupps.Controls.Add(Me.btnUseCont)
        Me.pMoreSupps.Controls.Add(Me.btnUseColl)
        Me.pMoreSupps.Controls.Add(Me.btnCancel)
        Me.pMoreSupps.Controls.Add(Me.btnUse)
        Me.pMoreSupps.Controls.Add(Me.lvMoreSupps)
        Me.pMoreSupps.Controls.Add(Me.Label23)
        Me.pMoreSupps.Location = New System.Drawing.Point(88, 76)
        Me.pMoreSupps.Name = "pMoreSupps"
        Me.pMoreSupps.Size = New System.Drawing.Size(496, 148)
        Me.pMoreSupps.TabIndex = 475
        Me.pMoreSupps.Tag = "1"
        Me.pMoreSupps.Visible = False
        '
        'btnUseCont
        '
        Me.btnUseCont.BackColor = System.Drawing.Color.White
        Me.btnUseCont.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUseCont.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUseCont.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUseCont.Location = New System.Drawing.Point(8, 112)
        Me.btnUseCont.Name = "btnUseCont"
        Me.btnUseCont.Size = New System.Drawing.Size(136, 29)
        Me.btnUseCont.TabIndex = 350
        Me.btnUseCont.TabStop = False
        Me.btnUseCont.Text = "Use Continuous Supp"
        Me.btnUseCont.UseVisualStyleBackColor = False
        Me.btnUseCont.Visible = False
        '
        'btnUseColl
        '
        Me.btnUseColl.BackColor = System.Drawing.Color.White
        Me.btnUseColl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUseColl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUseColl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUseColl.Location = New System.Drawing.Point(8, 112)
        Me.btnUseColl.Name = "btnUseColl"
        Me.btnUseColl.Size = New System.Drawing.Size(128, 29)
        Me.btnUseColl.TabIndex = 349
        Me.btnUseColl.TabStop = False
        Me.btnUseColl.Text = "Use Collated Supp"
        Me.btnUseColl.UseVisualStyleBackColor = False
        Me.btnUseColl.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.White
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(400, 112)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 29)
        Me.btnCancel.TabIndex = 348
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnUse
        '
        Me.btnUse.BackColor = System.Drawing.Color.White
        Me.btnUse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUse.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUse.Location = New System.Drawing.Point(8, 112)
        Me.btnUse.Name = "btnUse"
        Me.btnUse.Size = New System.Drawing.Size(80, 29)
        Me.btnUse.TabIndex = 347
        Me.btnUse.TabStop = False
        Me.btnUse.Text = "Use Supp"
        Me.btnUse.UseVisualStyleBackColor = False
        '
        'lvMoreSupps
        '
        Me.lvMoreSupps.BackColor = System.Drawing.Color.MistyRose
        Me.lvMoreSupps.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvMoreSupps.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader15, Me.ColumnHeader17})
        Me.lvMoreSupps.Dock = System.Windows.Forms.DockStyle.Top
        Me.lvMoreSupps.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvMoreSupps.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvMoreSupps.FullRowSelect = True
        Me.lvMoreSupps.GridLines = True
        Me.lvMoreSupps.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvMoreSupps.HideSelection = False
        Me.lvMoreSupps.Location = New System.Drawing.Point(0, 16)
        Me.lvMoreSupps.MultiSelect = False
        Me.lvMoreSupps.Name = "lvMoreSupps"
        Me.lvMoreSupps.Size = New System.Drawing.Size(494, 88)
        Me.lvMoreSupps.TabIndex = 346
        Me.lvMoreSupps.UseCompatibleStateImageBehavior = False
        Me.lvMoreSupps.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Supp Code"
        Me.ColumnHeader1.Width = 65
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Supplier"
        Me.ColumnHeader2.Width = 80
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Item Code"
        Me.ColumnHeader3.Width = 80
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Description"
        Me.ColumnHeader4.Width = 80
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Price"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader5.Width = 50
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Lead Time"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "ID"
        Me.ColumnHeader7.Width = 0
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "SUPPID"
        Me.ColumnHeader8.Width = 0
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "ORDNO"
        Me.ColumnHeader9.Width = 0
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "BOMID"
        Me.ColumnHeader15.Width = 0
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "RANGECOSTID"
        Me.ColumnHeader17.Width = 0
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(0, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(494, 16)
        Me.Label23.TabIndex = 345
        Me.Label23.Text = "Select a Different Supplier"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgSuppItems
        '
        Me.dgSuppItems.AllowUserToAddRows = False
        Me.dgSuppItems.AllowUserToDeleteRows = False
        Me.dgSuppItems.AllowUserToResizeRows = False
        Me.dgSuppItems.BackgroundColor = System.Drawing.Color.MistyRose
        Me.dgSuppItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.ActiveBorder
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.ControlDark
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgSuppItems.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgSuppItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgSuppItems.ContextMenuStrip = Me.cmsSingleItems
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.MistyRose
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.MidnightBlue
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgSuppItems.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgSuppItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgSuppItems.GridColor = System.Drawing.SystemColors.Control
        Me.dgSuppItems.Location = New System.Drawing.Point(0, 16)
        Me.dgSuppItems.MultiSelect = False
        Me.dgSuppItems.Name = "dgSuppItems"
        Me.dgSuppItems.ReadOnly = True
        Me.dgSuppItems.RowHeadersVisible = False
        Me.dgSuppItems.RowTemplate.Height = 17
        Me.dgSuppItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgSuppItems.Size = New System.Drawing.Size(658, 272)
        Me.dgSuppItems.TabIndex = 474
        '
        'cmsSingleItems
        '
        Me.cmsSingleItems.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewOtherSuppliersToolStripMenuItem, Me.DeleteItemToolStripMenuItem})
        Me.cmsSingleItems.Name = "cmsSingleItems"
        Me.cmsSingleItems.Size = New System.Drawing.Size(184, 48)
        '
        'ViewOtherSuppliersToolStripMenuItem
        '
        Me.ViewOtherSuppliersToolStripMenuItem.Name = "ViewOtherSuppliersToolStripMenuItem"
        Me.ViewOtherSuppliersToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.ViewOtherSuppliersToolStripMenuItem.Text = "View Other Suppliers"
        '
        'DeleteItemToolStripMenuItem
        '
        Me.DeleteItemToolStripMenuItem.Name = "DeleteItemToolStripMenuItem"
        Me.DeleteItemToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.DeleteItemToolStripMenuItem.Text = "Delete Item"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label20.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(0, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(658, 16)
        Me.Label20.TabIndex = 333
        Me.Label20.Text = "Supplier Items for Order"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter2.Location = New System.Drawing.Point(0, 436)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(658, 4)
        Me.Splitter2.TabIndex = 336
        Me.Splitter2.TabStop = False
        '
        'pSummary
        '
        Me.pSummary.Controls.Add(Me.lviewSummary)
        Me.pSummary.Controls.Add(Me.Label9)
        Me.pSummary.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pSummary.Location = New System.Drawing.Point(0, 440)
        Me.pSummary.Name = "pSummary"
        Me.pSummary.Size = New System.Drawing.Size(658, 100)
        Me.pSummary.TabIndex = 147
        '
        'lviewSummary
        '
        Me.lviewSummary.BackColor = System.Drawing.Color.MistyRose
        Me.lviewSummary.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewSummary.CheckBoxes = True
        Me.lviewSummary.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader16, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader23, Me.ColumnHeader95, Me.ColumnHeader104})
        Me.lviewSummary.ContextMenuStrip = Me.cmsTickAll
        Me.lviewSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewSummary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewSummary.ForeColor = System.Drawing.Color.White
        Me.lviewSummary.FullRowSelect = True
        Me.lviewSummary.GridLines = True
        Me.lviewSummary.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewSummary.HideSelection = False
        Me.lviewSummary.Location = New System.Drawing.Point(0, 16)
        Me.lviewSummary.MultiSelect = False
        Me.lviewSummary.Name = "lviewSummary"
        Me.lviewSummary.Size = New System.Drawing.Size(658, 84)
        Me.lviewSummary.TabIndex = 333
        Me.lviewSummary.TabStop = False
        Me.lviewSummary.UseCompatibleStateImageBehavior = False
        Me.lviewSummary.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Supplier Name"
        Me.ColumnHeader16.Width = 120
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Qty"
        Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Total Ex VAT £"
        Me.ColumnHeader11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader11.Width = 85
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "VAT £"
        Me.ColumnHeader20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Total £"
        Me.ColumnHeader21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader21.Width = 70
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = ""
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Total Qty"
        Me.ColumnHeader13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Total Ex VAT£"
        Me.ColumnHeader14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader14.Width = 80
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "VAT £"
        Me.ColumnHeader18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Total £"
        Me.ColumnHeader19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader19.Width = 70
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "SUPPID"
        Me.ColumnHeader23.Width = 0
        '
        'ColumnHeader95
        '
        Me.ColumnHeader95.Text = "Min Spend Message"
        Me.ColumnHeader95.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader95.Width = 120
        '
        'ColumnHeader104
        '
        Me.ColumnHeader104.Text = "B2BI"
        Me.ColumnHeader104.Width = 0
        '
        'cmsTickAll
        '
        Me.cmsTickAll.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TickAllToolStripMenuItem1, Me.UnTickAllToolStripMenuItem1, Me.ReGenerateXMLFileToolStripMenuItem})
        Me.cmsTickAll.Name = "cmsTickAll"
        Me.cmsTickAll.Size = New System.Drawing.Size(186, 70)
        '
        'TickAllToolStripMenuItem1
        '
        Me.TickAllToolStripMenuItem1.Name = "TickAllToolStripMenuItem1"
        Me.TickAllToolStripMenuItem1.Size = New System.Drawing.Size(185, 22)
        Me.TickAllToolStripMenuItem1.Text = "Tick All"
        '
        'UnTickAllToolStripMenuItem1
        '
        Me.UnTickAllToolStripMenuItem1.Name = "UnTickAllToolStripMenuItem1"
        Me.UnTickAllToolStripMenuItem1.Size = New System.Drawing.Size(185, 22)
        Me.UnTickAllToolStripMenuItem1.Text = "Un-Tick All"
        '
        'ReGenerateXMLFileToolStripMenuItem
        '
        Me.ReGenerateXMLFileToolStripMenuItem.Name = "ReGenerateXMLFileToolStripMenuItem"
        Me.ReGenerateXMLFileToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.ReGenerateXMLFileToolStripMenuItem.Text = "Re Generate XML File"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(658, 16)
        Me.Label9.TabIndex = 332
        Me.Label9.Text = "Order Summary"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter6
        '
        Me.Splitter6.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter6.Location = New System.Drawing.Point(0, 144)
        Me.Splitter6.Name = "Splitter6"
        Me.Splitter6.Size = New System.Drawing.Size(658, 4)
        Me.Splitter6.TabIndex = 6
        Me.Splitter6.TabStop = False
        '
        'pItems
        '
        Me.pItems.Controls.Add(Me.pNotes)
        Me.pItems.Controls.Add(Me.dgItems)
        Me.pItems.Controls.Add(Me.SplitContainer1)
        Me.pItems.Controls.Add(Me.Panel1)
        Me.pItems.Controls.Add(Me.Label22)
        Me.pItems.Dock = System.Windows.Forms.DockStyle.Top
        Me.pItems.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pItems.Location = New System.Drawing.Point(0, 0)
        Me.pItems.Name = "pItems"
        Me.pItems.Size = New System.Drawing.Size(658, 144)
        Me.pItems.TabIndex = 5
        '
        'pNotes
        '
        Me.pNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pNotes.Controls.Add(Me.lblItemNotes)
        Me.pNotes.Controls.Add(Me.btCloseNotes)
        Me.pNotes.Controls.Add(Me.txtItemNotes)
        Me.pNotes.Location = New System.Drawing.Point(16, 24)
        Me.pNotes.Name = "pNotes"
        Me.pNotes.Size = New System.Drawing.Size(272, 106)
        Me.pNotes.TabIndex = 150
        Me.pNotes.Visible = False
        '
        'lblItemNotes
        '
        Me.lblItemNotes.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.lblItemNotes.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblItemNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemNotes.ForeColor = System.Drawing.Color.Navy
        Me.lblItemNotes.Location = New System.Drawing.Point(0, 0)
        Me.lblItemNotes.Name = "lblItemNotes"
        Me.lblItemNotes.Size = New System.Drawing.Size(270, 16)
        Me.lblItemNotes.TabIndex = 259
        Me.lblItemNotes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btCloseNotes
        '
        Me.btCloseNotes.BackColor = System.Drawing.Color.White
        Me.btCloseNotes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCloseNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCloseNotes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCloseNotes.ImageList = Me.ilSmall
        Me.btCloseNotes.Location = New System.Drawing.Point(96, 72)
        Me.btCloseNotes.Name = "btCloseNotes"
        Me.btCloseNotes.Size = New System.Drawing.Size(80, 24)
        Me.btCloseNotes.TabIndex = 258
        Me.btCloseNotes.TabStop = False
        Me.btCloseNotes.Text = "Close"
        Me.btCloseNotes.UseVisualStyleBackColor = False
        '
        'ilSmall
        '
        Me.ilSmall.ImageStream = CType(resources.GetObject("ilSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilSmall.Images.SetKeyName(0, "Refresh.bmp")
        Me.ilSmall.Images.SetKeyName(1, "barcode.ico")
        '
        'txtItemNotes
        '
        Me.txtItemNotes.BackColor = System.Drawing.Color.MistyRose
        Me.txtItemNotes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtItemNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtItemNotes.Location = New System.Drawing.Point(0, 16)
        Me.txtItemNotes.MaxLength = 10
        Me.txtItemNotes.Multiline = True
        Me.txtItemNotes.Name = "txtItemNotes"
        Me.txtItemNotes.ReadOnly = True
        Me.txtItemNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtItemNotes.Size = New System.Drawing.Size(272, 48)
        Me.txtItemNotes.TabIndex = 148
        '
        'dgItems
        '
        Me.dgItems.AllowUserToAddRows = False
        Me.dgItems.AllowUserToDeleteRows = False
        Me.dgItems.AllowUserToOrderColumns = True
        Me.dgItems.AllowUserToResizeRows = False
        Me.dgItems.BackgroundColor = System.Drawing.Color.MistyRose
        Me.dgItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.ActiveBorder
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.ControlDark
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgItems.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgItems.ContextMenuStrip = Me.cmsItems
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.MistyRose
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.MidnightBlue
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgItems.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgItems.GridColor = System.Drawing.SystemColors.Control
        Me.dgItems.Location = New System.Drawing.Point(0, 16)
        Me.dgItems.MultiSelect = False
        Me.dgItems.Name = "dgItems"
        Me.dgItems.ReadOnly = True
        Me.dgItems.RowHeadersVisible = False
        Me.dgItems.RowTemplate.Height = 17
        Me.dgItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgItems.Size = New System.Drawing.Size(296, 128)
        Me.dgItems.TabIndex = 473
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Right
        Me.SplitContainer1.Location = New System.Drawing.Point(296, 16)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtOrderNotes)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtIntOrderNotes)
        Me.SplitContainer1.Size = New System.Drawing.Size(144, 128)
        Me.SplitContainer1.SplitterDistance = 63
        Me.SplitContainer1.TabIndex = 474
        '
        'txtOrderNotes
        '
        Me.txtOrderNotes.BackColor = System.Drawing.Color.MistyRose
        Me.txtOrderNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOrderNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrderNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrderNotes.Location = New System.Drawing.Point(0, 0)
        Me.txtOrderNotes.MaxLength = 0
        Me.txtOrderNotes.Multiline = True
        Me.txtOrderNotes.Name = "txtOrderNotes"
        Me.txtOrderNotes.ReadOnly = True
        Me.txtOrderNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOrderNotes.Size = New System.Drawing.Size(144, 63)
        Me.txtOrderNotes.TabIndex = 367
        '
        'txtIntOrderNotes
        '
        Me.txtIntOrderNotes.BackColor = System.Drawing.Color.MistyRose
        Me.txtIntOrderNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIntOrderNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtIntOrderNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIntOrderNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtIntOrderNotes.Location = New System.Drawing.Point(0, 0)
        Me.txtIntOrderNotes.MaxLength = 0
        Me.txtIntOrderNotes.Multiline = True
        Me.txtIntOrderNotes.Name = "txtIntOrderNotes"
        Me.txtIntOrderNotes.ReadOnly = True
        Me.txtIntOrderNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtIntOrderNotes.Size = New System.Drawing.Size(144, 61)
        Me.txtIntOrderNotes.TabIndex = 368
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtPONotes)
        Me.Panel1.Controls.Add(Me.chkDD)
        Me.Panel1.Controls.Add(Me.dtpItemDelDate)
        Me.Panel1.Controls.Add(Me.chkItemDelDate)
        Me.Panel1.Controls.Add(Me.btGeneratePO)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(440, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(218, 128)
        Me.Panel1.TabIndex = 339
        '
        'txtPONotes
        '
        Me.txtPONotes.BackColor = System.Drawing.Color.Honeydew
        Me.txtPONotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPONotes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtPONotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPONotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPONotes.Location = New System.Drawing.Point(0, 80)
        Me.txtPONotes.MaxLength = 0
        Me.txtPONotes.Multiline = True
        Me.txtPONotes.Name = "txtPONotes"
        Me.txtPONotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPONotes.Size = New System.Drawing.Size(218, 48)
        Me.txtPONotes.TabIndex = 264
        '
        'chkDD
        '
        Me.chkDD.AutoSize = True
        Me.chkDD.BackColor = System.Drawing.Color.Transparent
        Me.chkDD.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkDD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDD.ForeColor = System.Drawing.Color.Navy
        Me.chkDD.Location = New System.Drawing.Point(8, 32)
        Me.chkDD.Name = "chkDD"
        Me.chkDD.Size = New System.Drawing.Size(62, 30)
        Me.chkDD.TabIndex = 263
        Me.chkDD.Text = "Direct" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Delivery"
        Me.chkDD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDD.UseVisualStyleBackColor = False
        '
        'dtpItemDelDate
        '
        Me.dtpItemDelDate.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpItemDelDate.Enabled = False
        Me.dtpItemDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpItemDelDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpItemDelDate.Location = New System.Drawing.Point(120, 8)
        Me.dtpItemDelDate.Name = "dtpItemDelDate"
        Me.dtpItemDelDate.Size = New System.Drawing.Size(97, 21)
        Me.dtpItemDelDate.TabIndex = 261
        '
        'chkItemDelDate
        '
        Me.chkItemDelDate.AutoSize = True
        Me.chkItemDelDate.BackColor = System.Drawing.Color.Transparent
        Me.chkItemDelDate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkItemDelDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkItemDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkItemDelDate.ForeColor = System.Drawing.Color.Navy
        Me.chkItemDelDate.Location = New System.Drawing.Point(0, 8)
        Me.chkItemDelDate.Name = "chkItemDelDate"
        Me.chkItemDelDate.Size = New System.Drawing.Size(107, 17)
        Me.chkItemDelDate.TabIndex = 262
        Me.chkItemDelDate.Text = "Request Del Date"
        Me.chkItemDelDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkItemDelDate.UseVisualStyleBackColor = False
        '
        'btGeneratePO
        '
        Me.btGeneratePO.BackColor = System.Drawing.Color.White
        Me.btGeneratePO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btGeneratePO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGeneratePO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btGeneratePO.ImageList = Me.ilSmall
        Me.btGeneratePO.Location = New System.Drawing.Point(96, 32)
        Me.btGeneratePO.Name = "btGeneratePO"
        Me.btGeneratePO.Size = New System.Drawing.Size(120, 40)
        Me.btGeneratePO.TabIndex = 259
        Me.btGeneratePO.TabStop = False
        Me.btGeneratePO.Text = "No Items to Buy"
        Me.btGeneratePO.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label22.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(0, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(658, 16)
        Me.Label22.TabIndex = 338
        Me.Label22.Text = "Items for Order"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tpCollated
        '
        Me.tpCollated.BackColor = System.Drawing.Color.Transparent
        Me.tpCollated.Controls.Add(Me.tcCollated)
        Me.tpCollated.Location = New System.Drawing.Point(4, 22)
        Me.tpCollated.Name = "tpCollated"
        Me.tpCollated.Size = New System.Drawing.Size(658, 540)
        Me.tpCollated.TabIndex = 2
        Me.tpCollated.Text = "Collated Items"
        Me.tpCollated.UseVisualStyleBackColor = True
        '
        'tcCollated
        '
        Me.tcCollated.Controls.Add(Me.tpCommercial)
        Me.tcCollated.Controls.Add(Me.tpRetail)
        Me.tcCollated.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcCollated.Location = New System.Drawing.Point(0, 0)
        Me.tcCollated.Multiline = True
        Me.tcCollated.Name = "tcCollated"
        Me.tcCollated.SelectedIndex = 0
        Me.tcCollated.Size = New System.Drawing.Size(658, 540)
        Me.tcCollated.TabIndex = 338
        '
        'tpCommercial
        '
        Me.tpCommercial.BackColor = System.Drawing.Color.Transparent
        Me.tpCommercial.Controls.Add(Me.pCommItems)
        Me.tpCommercial.Controls.Add(Me.Splitter8)
        Me.tpCommercial.Controls.Add(Me.pCommSummary)
        Me.tpCommercial.Controls.Add(Me.Splitter7)
        Me.tpCommercial.Controls.Add(Me.pCommOrds)
        Me.tpCommercial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tpCommercial.Location = New System.Drawing.Point(4, 22)
        Me.tpCommercial.Name = "tpCommercial"
        Me.tpCommercial.Padding = New System.Windows.Forms.Padding(3)
        Me.tpCommercial.Size = New System.Drawing.Size(650, 514)
        Me.tpCommercial.TabIndex = 0
        Me.tpCommercial.Text = "Commercial"
        Me.tpCommercial.UseVisualStyleBackColor = True
        '
        'pCommItems
        '
        Me.pCommItems.Controls.Add(Me.pProgress)
        Me.pCommItems.Controls.Add(Me.dgColComSuppItems)
        Me.pCommItems.Controls.Add(Me.Label25)
        Me.pCommItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pCommItems.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pCommItems.Location = New System.Drawing.Point(3, 132)
        Me.pCommItems.Name = "pCommItems"
        Me.pCommItems.Size = New System.Drawing.Size(644, 275)
        Me.pCommItems.TabIndex = 8
        '
        'pProgress
        '
        Me.pProgress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pProgress.Controls.Add(Me.lblProgHead)
        Me.pProgress.Controls.Add(Me.pb1)
        Me.pProgress.Location = New System.Drawing.Point(182, 104)
        Me.pProgress.Name = "pProgress"
        Me.pProgress.Size = New System.Drawing.Size(280, 48)
        Me.pProgress.TabIndex = 335
        Me.pProgress.Visible = False
        '
        'lblProgHead
        '
        Me.lblProgHead.BackColor = System.Drawing.Color.Transparent
        Me.lblProgHead.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblProgHead.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgHead.ForeColor = System.Drawing.Color.Navy
        Me.lblProgHead.Location = New System.Drawing.Point(0, 0)
        Me.lblProgHead.Name = "lblProgHead"
        Me.lblProgHead.Size = New System.Drawing.Size(278, 16)
        Me.lblProgHead.TabIndex = 334
        Me.lblProgHead.Text = "Collating Commercial Orders..."
        Me.lblProgHead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pb1
        '
        Me.pb1.Location = New System.Drawing.Point(8, 16)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(264, 24)
        Me.pb1.TabIndex = 0
        '
        'dgColComSuppItems
        '
        Me.dgColComSuppItems.AllowUserToAddRows = False
        Me.dgColComSuppItems.AllowUserToDeleteRows = False
        Me.dgColComSuppItems.AllowUserToResizeRows = False
        Me.dgColComSuppItems.BackgroundColor = System.Drawing.Color.LightCyan
        Me.dgColComSuppItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.ActiveBorder
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.ControlDark
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgColComSuppItems.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgColComSuppItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgColComSuppItems.ContextMenuStrip = Me.cmsCollatedItems
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.MistyRose
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.MidnightBlue
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgColComSuppItems.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgColComSuppItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgColComSuppItems.GridColor = System.Drawing.SystemColors.Control
        Me.dgColComSuppItems.Location = New System.Drawing.Point(0, 16)
        Me.dgColComSuppItems.MultiSelect = False
        Me.dgColComSuppItems.Name = "dgColComSuppItems"
        Me.dgColComSuppItems.ReadOnly = True
        Me.dgColComSuppItems.RowHeadersVisible = False
        Me.dgColComSuppItems.RowTemplate.Height = 17
        Me.dgColComSuppItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgColComSuppItems.Size = New System.Drawing.Size(644, 259)
        Me.dgColComSuppItems.TabIndex = 475
        '
        'cmsCollatedItems
        '
        Me.cmsCollatedItems.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem5})
        Me.cmsCollatedItems.Name = "cmsSingleItems"
        Me.cmsCollatedItems.Size = New System.Drawing.Size(184, 26)
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(183, 22)
        Me.ToolStripMenuItem5.Text = "View Other Suppliers"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label25.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(0, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(644, 16)
        Me.Label25.TabIndex = 333
        Me.Label25.Text = "Supplier Items for Orders"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter8
        '
        Me.Splitter8.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter8.Location = New System.Drawing.Point(3, 407)
        Me.Splitter8.Name = "Splitter8"
        Me.Splitter8.Size = New System.Drawing.Size(644, 4)
        Me.Splitter8.TabIndex = 337
        Me.Splitter8.TabStop = False
        '
        'pCommSummary
        '
        Me.pCommSummary.Controls.Add(Me.lviewComSummary)
        Me.pCommSummary.Controls.Add(Me.Label26)
        Me.pCommSummary.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pCommSummary.Location = New System.Drawing.Point(3, 411)
        Me.pCommSummary.Name = "pCommSummary"
        Me.pCommSummary.Size = New System.Drawing.Size(644, 100)
        Me.pCommSummary.TabIndex = 338
        '
        'lviewComSummary
        '
        Me.lviewComSummary.BackColor = System.Drawing.Color.LightCyan
        Me.lviewComSummary.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewComSummary.CheckBoxes = True
        Me.lviewComSummary.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader42, Me.ColumnHeader43, Me.ColumnHeader44, Me.ColumnHeader45, Me.ColumnHeader46, Me.ColumnHeader47, Me.ColumnHeader48, Me.ColumnHeader49, Me.ColumnHeader50, Me.ColumnHeader51, Me.ColumnHeader52, Me.ColumnHeader96})
        Me.lviewComSummary.ContextMenuStrip = Me.cmsTickAll
        Me.lviewComSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewComSummary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewComSummary.ForeColor = System.Drawing.Color.White
        Me.lviewComSummary.FullRowSelect = True
        Me.lviewComSummary.GridLines = True
        Me.lviewComSummary.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewComSummary.HideSelection = False
        Me.lviewComSummary.Location = New System.Drawing.Point(0, 16)
        Me.lviewComSummary.MultiSelect = False
        Me.lviewComSummary.Name = "lviewComSummary"
        Me.lviewComSummary.Size = New System.Drawing.Size(644, 84)
        Me.lviewComSummary.TabIndex = 333
        Me.lviewComSummary.TabStop = False
        Me.lviewComSummary.UseCompatibleStateImageBehavior = False
        Me.lviewComSummary.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader42
        '
        Me.ColumnHeader42.Text = "Supplier Name"
        Me.ColumnHeader42.Width = 120
        '
        'ColumnHeader43
        '
        Me.ColumnHeader43.Text = "Qty"
        Me.ColumnHeader43.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader44
        '
        Me.ColumnHeader44.Text = "Total Ex VAT £"
        Me.ColumnHeader44.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader44.Width = 85
        '
        'ColumnHeader45
        '
        Me.ColumnHeader45.Text = "VAT £"
        Me.ColumnHeader45.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader46
        '
        Me.ColumnHeader46.Text = "Total £"
        Me.ColumnHeader46.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader46.Width = 70
        '
        'ColumnHeader47
        '
        Me.ColumnHeader47.Text = ""
        Me.ColumnHeader47.Width = 30
        '
        'ColumnHeader48
        '
        Me.ColumnHeader48.Text = "Total Qty"
        Me.ColumnHeader48.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader49
        '
        Me.ColumnHeader49.Text = "Total Ex VAT£"
        Me.ColumnHeader49.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader49.Width = 80
        '
        'ColumnHeader50
        '
        Me.ColumnHeader50.Text = "VAT £"
        Me.ColumnHeader50.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader51
        '
        Me.ColumnHeader51.Text = "Total £"
        Me.ColumnHeader51.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader51.Width = 70
        '
        'ColumnHeader52
        '
        Me.ColumnHeader52.Text = "SUPPID"
        Me.ColumnHeader52.Width = 0
        '
        'ColumnHeader96
        '
        Me.ColumnHeader96.Text = "Min Spend Message"
        Me.ColumnHeader96.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader96.Width = 120
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label26.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(0, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(644, 16)
        Me.Label26.TabIndex = 332
        Me.Label26.Text = "Commercial Order Summary"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter7
        '
        Me.Splitter7.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter7.Location = New System.Drawing.Point(3, 128)
        Me.Splitter7.Name = "Splitter7"
        Me.Splitter7.Size = New System.Drawing.Size(644, 4)
        Me.Splitter7.TabIndex = 7
        Me.Splitter7.TabStop = False
        '
        'pCommOrds
        '
        Me.pCommOrds.Controls.Add(Me.lvComOrds)
        Me.pCommOrds.Controls.Add(Me.Panel3)
        Me.pCommOrds.Controls.Add(Me.lblCommHead)
        Me.pCommOrds.Dock = System.Windows.Forms.DockStyle.Top
        Me.pCommOrds.Location = New System.Drawing.Point(3, 3)
        Me.pCommOrds.Name = "pCommOrds"
        Me.pCommOrds.Size = New System.Drawing.Size(644, 125)
        Me.pCommOrds.TabIndex = 6
        '
        'lvComOrds
        '
        Me.lvComOrds.BackColor = System.Drawing.Color.LightCyan
        Me.lvComOrds.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvComOrds.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader22, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader30, Me.ColumnHeader31, Me.ColumnHeader32})
        Me.lvComOrds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvComOrds.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvComOrds.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvComOrds.FullRowSelect = True
        Me.lvComOrds.GridLines = True
        Me.lvComOrds.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvComOrds.HideSelection = False
        Me.lvComOrds.Location = New System.Drawing.Point(0, 16)
        Me.lvComOrds.MultiSelect = False
        Me.lvComOrds.Name = "lvComOrds"
        Me.lvComOrds.Size = New System.Drawing.Size(506, 109)
        Me.lvComOrds.TabIndex = 340
        Me.lvComOrds.TabStop = False
        Me.lvComOrds.UseCompatibleStateImageBehavior = False
        Me.lvComOrds.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "Order No"
        Me.ColumnHeader22.Width = 90
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.DisplayIndex = 4
        Me.ColumnHeader24.Text = "Del Date"
        Me.ColumnHeader24.Width = 80
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.DisplayIndex = 5
        Me.ColumnHeader25.Text = "Customer"
        Me.ColumnHeader25.Width = 100
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.DisplayIndex = 6
        Me.ColumnHeader26.Text = "Outlet"
        Me.ColumnHeader26.Width = 100
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.DisplayIndex = 1
        Me.ColumnHeader27.Text = "Door"
        '
    End Sub


End Class
