Partial Class frmPOCollation1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ColumnHeader27.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader27.Width = 35
        Me.ColumnHeader30.DisplayIndex = 2
        Me.ColumnHeader30.Text = "Appl"
        Me.ColumnHeader30.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader30.Width = 35
        Me.ColumnHeader31.DisplayIndex = 3
        Me.ColumnHeader31.Text = "Other"
        Me.ColumnHeader31.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader31.Width = 40
        Me.ColumnHeader32.Text = "Order Type"
        Me.ColumnHeader32.Width = 70
        Me.Panel3.Controls.Add(Me.btnGenerateCommercial)
        Me.Panel3.Controls.Add(Me.dtpComDeldate)
        Me.Panel3.Controls.Add(Me.chkComDelDate)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(506, 16)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(138, 109)
        Me.Panel3.TabIndex = 339
        '
        'btnGenerateCommercial
        '
        Me.btnGenerateCommercial.BackColor = System.Drawing.Color.White
        Me.btnGenerateCommercial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGenerateCommercial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGenerateCommercial.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGenerateCommercial.ImageList = Me.ilSmall
        Me.btnGenerateCommercial.Location = New System.Drawing.Point(8, 64)
        Me.btnGenerateCommercial.Name = "btnGenerateCommercial"
        Me.btnGenerateCommercial.Size = New System.Drawing.Size(120, 40)
        Me.btnGenerateCommercial.TabIndex = 260
        Me.btnGenerateCommercial.TabStop = False
        Me.btnGenerateCommercial.Text = "No Items to Buy"
        Me.btnGenerateCommercial.UseVisualStyleBackColor = False
        '
        'dtpComDeldate
        '
        Me.dtpComDeldate.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpComDeldate.Enabled = False
        Me.dtpComDeldate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpComDeldate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpComDeldate.Location = New System.Drawing.Point(24, 24)
        Me.dtpComDeldate.Name = "dtpComDeldate"
        Me.dtpComDeldate.Size = New System.Drawing.Size(97, 21)
        Me.dtpComDeldate.TabIndex = 263
        '
        'chkComDelDate
        '
        Me.chkComDelDate.AutoSize = True
        Me.chkComDelDate.BackColor = System.Drawing.Color.Transparent
        Me.chkComDelDate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkComDelDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkComDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkComDelDate.ForeColor = System.Drawing.Color.Navy
        Me.chkComDelDate.Location = New System.Drawing.Point(8, 8)
        Me.chkComDelDate.Name = "chkComDelDate"
        Me.chkComDelDate.Size = New System.Drawing.Size(107, 17)
        Me.chkComDelDate.TabIndex = 264
        Me.chkComDelDate.Text = "Request Del Date"
        Me.chkComDelDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkComDelDate.UseVisualStyleBackColor = False
        '
        'lblCommHead
        '
        Me.lblCommHead.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.lblCommHead.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblCommHead.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommHead.ForeColor = System.Drawing.Color.Navy
        Me.lblCommHead.Location = New System.Drawing.Point(0, 0)
        Me.lblCommHead.Name = "lblCommHead"
        Me.lblCommHead.Size = New System.Drawing.Size(644, 16)
        Me.lblCommHead.TabIndex = 338
        Me.lblCommHead.Text = "Commercial Orders"
        Me.lblCommHead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tpRetail
        '
        Me.tpRetail.Controls.Add(Me.pRetItems)
        Me.tpRetail.Controls.Add(Me.Splitter10)
        Me.tpRetail.Controls.Add(Me.Splitter9)
        Me.tpRetail.Controls.Add(Me.pRetOrds)
        Me.tpRetail.Controls.Add(Me.pRetSummary)
        Me.tpRetail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tpRetail.Location = New System.Drawing.Point(4, 22)
        Me.tpRetail.Name = "tpRetail"
        Me.tpRetail.Padding = New System.Windows.Forms.Padding(3)
        Me.tpRetail.Size = New System.Drawing.Size(650, 514)
        Me.tpRetail.TabIndex = 1
        Me.tpRetail.Text = "Retail"
        Me.tpRetail.UseVisualStyleBackColor = True
        '
        'pRetItems
        '
        Me.pRetItems.Controls.Add(Me.dgColRetSuppItems)
        Me.pRetItems.Controls.Add(Me.Label28)
        Me.pRetItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pRetItems.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pRetItems.Location = New System.Drawing.Point(3, 132)
        Me.pRetItems.Name = "pRetItems"
        Me.pRetItems.Size = New System.Drawing.Size(644, 275)
        Me.pRetItems.TabIndex = 9
        '
        'dgColRetSuppItems
        '
        Me.dgColRetSuppItems.AllowUserToAddRows = False
        Me.dgColRetSuppItems.AllowUserToDeleteRows = False
        Me.dgColRetSuppItems.AllowUserToResizeRows = False
        Me.dgColRetSuppItems.BackgroundColor = System.Drawing.Color.Honeydew
        Me.dgColRetSuppItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.ActiveBorder
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.ControlDark
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgColRetSuppItems.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgColRetSuppItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgColRetSuppItems.ContextMenuStrip = Me.cmsCollatedItems
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.MistyRose
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.MidnightBlue
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgColRetSuppItems.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgColRetSuppItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgColRetSuppItems.GridColor = System.Drawing.SystemColors.Control
        Me.dgColRetSuppItems.Location = New System.Drawing.Point(0, 16)
        Me.dgColRetSuppItems.MultiSelect = False
        Me.dgColRetSuppItems.Name = "dgColRetSuppItems"
        Me.dgColRetSuppItems.ReadOnly = True
        Me.dgColRetSuppItems.RowHeadersVisible = False
        Me.dgColRetSuppItems.RowTemplate.Height = 17
        Me.dgColRetSuppItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgColRetSuppItems.Size = New System.Drawing.Size(644, 259)
        Me.dgColRetSuppItems.TabIndex = 475
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label28.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(0, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(644, 16)
        Me.Label28.TabIndex = 333
        Me.Label28.Text = "Supplier Items for Orders"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter10
        '
        Me.Splitter10.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter10.Location = New System.Drawing.Point(3, 407)
        Me.Splitter10.Name = "Splitter10"
        Me.Splitter10.Size = New System.Drawing.Size(644, 4)
        Me.Splitter10.TabIndex = 340
        Me.Splitter10.TabStop = False
        '
        'Splitter9
        '
        Me.Splitter9.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter9.Location = New System.Drawing.Point(3, 128)
        Me.Splitter9.Name = "Splitter9"
        Me.Splitter9.Size = New System.Drawing.Size(644, 4)
        Me.Splitter9.TabIndex = 8
        Me.Splitter9.TabStop = False
        '
        'pRetOrds
        '
        Me.pRetOrds.Controls.Add(Me.lvRetOrds)
        Me.pRetOrds.Controls.Add(Me.Panel4)
        Me.pRetOrds.Controls.Add(Me.lblRetHead)
        Me.pRetOrds.Dock = System.Windows.Forms.DockStyle.Top
        Me.pRetOrds.Location = New System.Drawing.Point(3, 3)
        Me.pRetOrds.Name = "pRetOrds"
        Me.pRetOrds.Size = New System.Drawing.Size(644, 125)
        Me.pRetOrds.TabIndex = 7
        '
        'lvRetOrds
        '
        Me.lvRetOrds.BackColor = System.Drawing.Color.Honeydew
        Me.lvRetOrds.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvRetOrds.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader28, Me.ColumnHeader29, Me.ColumnHeader33, Me.ColumnHeader34, Me.ColumnHeader35, Me.ColumnHeader36, Me.ColumnHeader37, Me.ColumnHeader38})
        Me.lvRetOrds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvRetOrds.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvRetOrds.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvRetOrds.FullRowSelect = True
        Me.lvRetOrds.GridLines = True
        Me.lvRetOrds.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvRetOrds.HideSelection = False
        Me.lvRetOrds.Location = New System.Drawing.Point(0, 16)
        Me.lvRetOrds.MultiSelect = False
        Me.lvRetOrds.Name = "lvRetOrds"
        Me.lvRetOrds.Size = New System.Drawing.Size(506, 109)
        Me.lvRetOrds.TabIndex = 341
        Me.lvRetOrds.TabStop = False
        Me.lvRetOrds.UseCompatibleStateImageBehavior = False
        Me.lvRetOrds.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "Order No"
        Me.ColumnHeader28.Width = 90
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.DisplayIndex = 4
        Me.ColumnHeader29.Text = "Del Date"
        Me.ColumnHeader29.Width = 80
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.DisplayIndex = 5
        Me.ColumnHeader33.Text = "Customer"
        Me.ColumnHeader33.Width = 100
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.DisplayIndex = 6
        Me.ColumnHeader34.Text = "Outlet"
        Me.ColumnHeader34.Width = 100
        '
        'ColumnHeader35
        '
        Me.ColumnHeader35.DisplayIndex = 1
        Me.ColumnHeader35.Text = "Door"
        Me.ColumnHeader35.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader35.Width = 35
        '
        'ColumnHeader36
        '
        Me.ColumnHeader36.DisplayIndex = 2
        Me.ColumnHeader36.Text = "Appl"
        Me.ColumnHeader36.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader36.Width = 35
        '
        'ColumnHeader37
        '
        Me.ColumnHeader37.DisplayIndex = 3
        Me.ColumnHeader37.Text = "Other"
        Me.ColumnHeader37.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader37.Width = 40
        '
        'ColumnHeader38
        '
        Me.ColumnHeader38.Text = "Order Type"
        Me.ColumnHeader38.Width = 70
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.btnGenerateRetail)
        Me.Panel4.Controls.Add(Me.dtpRetDelDate)
        Me.Panel4.Controls.Add(Me.chkRetDelDate)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(506, 16)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(138, 109)
        Me.Panel4.TabIndex = 339
        '
        'btnGenerateRetail
        '
        Me.btnGenerateRetail.BackColor = System.Drawing.Color.White
        Me.btnGenerateRetail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGenerateRetail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGenerateRetail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGenerateRetail.ImageList = Me.ilSmall
        Me.btnGenerateRetail.Location = New System.Drawing.Point(8, 64)
        Me.btnGenerateRetail.Name = "btnGenerateRetail"
        Me.btnGenerateRetail.Size = New System.Drawing.Size(120, 40)
        Me.btnGenerateRetail.TabIndex = 261
        Me.btnGenerateRetail.TabStop = False
        Me.btnGenerateRetail.Text = "No Items to Buy"
        Me.btnGenerateRetail.UseVisualStyleBackColor = False
        '
        'dtpRetDelDate
        '
        Me.dtpRetDelDate.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpRetDelDate.Enabled = False
        Me.dtpRetDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpRetDelDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpRetDelDate.Location = New System.Drawing.Point(24, 24)
        Me.dtpRetDelDate.Name = "dtpRetDelDate"
        Me.dtpRetDelDate.Size = New System.Drawing.Size(97, 21)
        Me.dtpRetDelDate.TabIndex = 265
        '
        'chkRetDelDate
        '
        Me.chkRetDelDate.AutoSize = True
        Me.chkRetDelDate.BackColor = System.Drawing.Color.Transparent
        Me.chkRetDelDate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRetDelDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRetDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRetDelDate.ForeColor = System.Drawing.Color.Navy
        Me.chkRetDelDate.Location = New System.Drawing.Point(8, 8)
        Me.chkRetDelDate.Name = "chkRetDelDate"
        Me.chkRetDelDate.Size = New System.Drawing.Size(107, 17)
        Me.chkRetDelDate.TabIndex = 266
        Me.chkRetDelDate.Text = "Request Del Date"
        Me.chkRetDelDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRetDelDate.UseVisualStyleBackColor = False
        '
        'lblRetHead
        '
        Me.lblRetHead.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.lblRetHead.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblRetHead.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRetHead.ForeColor = System.Drawing.Color.Navy
        Me.lblRetHead.Location = New System.Drawing.Point(0, 0)
        Me.lblRetHead.Name = "lblRetHead"
        Me.lblRetHead.Size = New System.Drawing.Size(644, 16)
        Me.lblRetHead.TabIndex = 338
        Me.lblRetHead.Text = "Retail Orders"
        Me.lblRetHead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pRetSummary
        '
        Me.pRetSummary.Controls.Add(Me.lviewRetSummary)
        Me.pRetSummary.Controls.Add(Me.Label29)
        Me.pRetSummary.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pRetSummary.Location = New System.Drawing.Point(3, 411)
        Me.pRetSummary.Name = "pRetSummary"
        Me.pRetSummary.Size = New System.Drawing.Size(644, 100)
        Me.pRetSummary.TabIndex = 339
        '
        'lviewRetSummary
        '
        Me.lviewRetSummary.BackColor = System.Drawing.Color.Honeydew
        Me.lviewRetSummary.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewRetSummary.CheckBoxes = True
        Me.lviewRetSummary.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader67, Me.ColumnHeader68, Me.ColumnHeader69, Me.ColumnHeader70, Me.ColumnHeader71, Me.ColumnHeader72, Me.ColumnHeader73, Me.ColumnHeader74, Me.ColumnHeader75, Me.ColumnHeader76, Me.ColumnHeader77, Me.ColumnHeader97})
        Me.lviewRetSummary.ContextMenuStrip = Me.cmsTickAll
        Me.lviewRetSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewRetSummary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewRetSummary.ForeColor = System.Drawing.Color.White
        Me.lviewRetSummary.FullRowSelect = True
        Me.lviewRetSummary.GridLines = True
        Me.lviewRetSummary.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewRetSummary.HideSelection = False
        Me.lviewRetSummary.Location = New System.Drawing.Point(0, 16)
        Me.lviewRetSummary.MultiSelect = False
        Me.lviewRetSummary.Name = "lviewRetSummary"
        Me.lviewRetSummary.Size = New System.Drawing.Size(644, 84)
        Me.lviewRetSummary.TabIndex = 333
        Me.lviewRetSummary.TabStop = False
        Me.lviewRetSummary.UseCompatibleStateImageBehavior = False
        Me.lviewRetSummary.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader67
        '
        Me.ColumnHeader67.Text = "Supplier Name"
        Me.ColumnHeader67.Width = 120
        '
        'ColumnHeader68
        '
        Me.ColumnHeader68.Text = "Qty"
        Me.ColumnHeader68.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader69
        '
        Me.ColumnHeader69.Text = "Total Ex VAT £"
        Me.ColumnHeader69.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader69.Width = 85
        '
        'ColumnHeader70
        '
        Me.ColumnHeader70.Text = "VAT £"
        Me.ColumnHeader70.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader71
        '
        Me.ColumnHeader71.Text = "Total £"
        Me.ColumnHeader71.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader71.Width = 70
        '
        'ColumnHeader72
        '
        Me.ColumnHeader72.Text = ""
        Me.ColumnHeader72.Width = 30
        '
        'ColumnHeader73
        '
        Me.ColumnHeader73.Text = "Total Qty"
        Me.ColumnHeader73.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader74
        '
        Me.ColumnHeader74.Text = "Total Ex VAT£"
        Me.ColumnHeader74.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader74.Width = 80
        '
        'ColumnHeader75
        '
        Me.ColumnHeader75.Text = "VAT £"
        Me.ColumnHeader75.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader76
        '
        Me.ColumnHeader76.Text = "Total £"
        Me.ColumnHeader76.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader76.Width = 70
        '
        'ColumnHeader77
        '
        Me.ColumnHeader77.Text = "SUPPID"
        Me.ColumnHeader77.Width = 0
        '
        'ColumnHeader97
        '
        Me.ColumnHeader97.Text = "Min Spend Message"
        Me.ColumnHeader97.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader97.Width = 120
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label29.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(0, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(644, 16)
        Me.Label29.TabIndex = 332
        Me.Label29.Text = "Retail Order Summary"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tpContinuous
        '
        Me.tpContinuous.Controls.Add(Me.tcCont)
        Me.tpContinuous.Location = New System.Drawing.Point(4, 22)
        Me.tpContinuous.Name = "tpContinuous"
        Me.tpContinuous.Size = New System.Drawing.Size(658, 540)
        Me.tpContinuous.TabIndex = 3
        Me.tpContinuous.Text = "Continuous Items"
        Me.tpContinuous.UseVisualStyleBackColor = True
        '
        'tcCont
        '
        Me.tcCont.Controls.Add(Me.tpContCom)
        Me.tcCont.Controls.Add(Me.tpContRet)
        Me.tcCont.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcCont.Location = New System.Drawing.Point(0, 0)
        Me.tcCont.Multiline = True
        Me.tcCont.Name = "tcCont"
        Me.tcCont.SelectedIndex = 0
        Me.tcCont.Size = New System.Drawing.Size(658, 540)
        Me.tcCont.TabIndex = 339
        '
        'tpContCom
        '
        Me.tpContCom.BackColor = System.Drawing.Color.Transparent
        Me.tpContCom.Controls.Add(Me.Panel6)
        Me.tpContCom.Controls.Add(Me.Splitter3)
        Me.tpContCom.Controls.Add(Me.Panel8)
        Me.tpContCom.Controls.Add(Me.Splitter11)
        Me.tpContCom.Controls.Add(Me.Panel9)
        Me.tpContCom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tpContCom.Location = New System.Drawing.Point(4, 22)
        Me.tpContCom.Name = "tpContCom"
        Me.tpContCom.Padding = New System.Windows.Forms.Padding(3)
        Me.tpContCom.Size = New System.Drawing.Size(650, 514)
        Me.tpContCom.TabIndex = 0
        Me.tpContCom.Text = "Commercial"
        Me.tpContCom.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.pContStat)
        Me.Panel6.Controls.Add(Me.dgContComItems)
        Me.Panel6.Controls.Add(Me.Label31)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel6.Location = New System.Drawing.Point(3, 132)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(644, 275)
        Me.Panel6.TabIndex = 8
        '
        'pContStat
        '
        Me.pContStat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pContStat.Controls.Add(Me.lblContStatHeading)
        Me.pContStat.Controls.Add(Me.pbContStat)
        Me.pContStat.Location = New System.Drawing.Point(192, 104)
        Me.pContStat.Name = "pContStat"
        Me.pContStat.Size = New System.Drawing.Size(280, 48)
        Me.pContStat.TabIndex = 335
        Me.pContStat.Visible = False
        '
        'lblContStatHeading
        '
        Me.lblContStatHeading.BackColor = System.Drawing.Color.Transparent
        Me.lblContStatHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblContStatHeading.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContStatHeading.ForeColor = System.Drawing.Color.Navy
        Me.lblContStatHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblContStatHeading.Name = "lblContStatHeading"
        Me.lblContStatHeading.Size = New System.Drawing.Size(278, 16)
        Me.lblContStatHeading.TabIndex = 334
        Me.lblContStatHeading.Text = "Continuous..."
        Me.lblContStatHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbContStat
        '
        Me.pbContStat.Location = New System.Drawing.Point(8, 16)
        Me.pbContStat.Name = "pbContStat"
        Me.pbContStat.Size = New System.Drawing.Size(264, 24)
        Me.pbContStat.TabIndex = 0
        '
        'dgContComItems
        '
        Me.dgContComItems.AllowUserToAddRows = False
        Me.dgContComItems.AllowUserToDeleteRows = False
        Me.dgContComItems.AllowUserToResizeRows = False
        Me.dgContComItems.BackgroundColor = System.Drawing.Color.LightCyan
        Me.dgContComItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.ActiveBorder
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.ControlDark
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgContComItems.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgContComItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgContComItems.ContextMenuStrip = Me.cmsContItems
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.MistyRose
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.MidnightBlue
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgContComItems.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgContComItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgContComItems.GridColor = System.Drawing.SystemColors.Control
        Me.dgContComItems.Location = New System.Drawing.Point(0, 16)
        Me.dgContComItems.MultiSelect = False
        Me.dgContComItems.Name = "dgContComItems"
        Me.dgContComItems.ReadOnly = True
        Me.dgContComItems.RowHeadersVisible = False
        Me.dgContComItems.RowTemplate.Height = 17
        Me.dgContComItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgContComItems.Size = New System.Drawing.Size(644, 259)
        Me.dgContComItems.TabIndex = 475
        '
        'cmsContItems
        '
        Me.cmsContItems.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem6, Me.DeleteItemToolStripMenuItem1})
        Me.cmsContItems.Name = "cmsSingleItems"
        Me.cmsContItems.Size = New System.Drawing.Size(184, 48)
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(183, 22)
        Me.ToolStripMenuItem6.Text = "View Other Suppliers"
        '
        'DeleteItemToolStripMenuItem1
        '
        Me.DeleteItemToolStripMenuItem1.Name = "DeleteItemToolStripMenuItem1"
        Me.DeleteItemToolStripMenuItem1.Size = New System.Drawing.Size(183, 22)
        Me.DeleteItemToolStripMenuItem1.Text = "Delete Item"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label31.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(0, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(644, 16)
        Me.Label31.TabIndex = 333
        Me.Label31.Text = "Supplier Items for Orders"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter3
        '
        Me.Splitter3.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter3.Location = New System.Drawing.Point(3, 407)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(644, 4)
        Me.Splitter3.TabIndex = 337
        Me.Splitter3.TabStop = False
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.lvContComSummary)
        Me.Panel8.Controls.Add(Me.Label32)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(3, 411)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(644, 100)
        Me.Panel8.TabIndex = 338
        '
        'lvContComSummary
        '
        Me.lvContComSummary.BackColor = System.Drawing.Color.LightCyan
        Me.lvContComSummary.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvContComSummary.CheckBoxes = True
        Me.lvContComSummary.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader39, Me.ColumnHeader40, Me.ColumnHeader41, Me.ColumnHeader53, Me.ColumnHeader54, Me.ColumnHeader55, Me.ColumnHeader56, Me.ColumnHeader57, Me.ColumnHeader58, Me.ColumnHeader59, Me.ColumnHeader60, Me.ColumnHeader61})
        Me.lvContComSummary.ContextMenuStrip = Me.cmsTickAll
        Me.lvContComSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvContComSummary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvContComSummary.ForeColor = System.Drawing.Color.White
        Me.lvContComSummary.FullRowSelect = True
        Me.lvContComSummary.GridLines = True
        Me.lvContComSummary.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvContComSummary.HideSelection = False
        Me.lvContComSummary.Location = New System.Drawing.Point(0, 16)
        Me.lvContComSummary.MultiSelect = False
        Me.lvContComSummary.Name = "lvContComSummary"
        Me.lvContComSummary.Size = New System.Drawing.Size(644, 84)
        Me.lvContComSummary.TabIndex = 333
        Me.lvContComSummary.TabStop = False
        Me.lvContComSummary.UseCompatibleStateImageBehavior = False
        Me.lvContComSummary.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader39
        '
        Me.ColumnHeader39.Text = "Supplier Name"
        Me.ColumnHeader39.Width = 120
        '
        'ColumnHeader40
        '
        Me.ColumnHeader40.Text = "Qty"
        Me.ColumnHeader40.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader41
        '
        Me.ColumnHeader41.Text = "Total Ex VAT £"
        Me.ColumnHeader41.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader41.Width = 85
        '
        'ColumnHeader53
        '
        Me.ColumnHeader53.Text = "VAT £"
        Me.ColumnHeader53.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader54
        '
        Me.ColumnHeader54.Text = "Total £"
        Me.ColumnHeader54.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader54.Width = 70
        '
        'ColumnHeader55
        '
        Me.ColumnHeader55.Text = ""
        Me.ColumnHeader55.Width = 30
        '
        'ColumnHeader56
        '
        Me.ColumnHeader56.Text = "Total Qty"
        Me.ColumnHeader56.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader57
        '
        Me.ColumnHeader57.Text = "Total Ex VAT£"
        Me.ColumnHeader57.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader57.Width = 80
        '
        'ColumnHeader58
        '
        Me.ColumnHeader58.Text = "VAT £"
        Me.ColumnHeader58.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader59
        '
        Me.ColumnHeader59.Text = "Total £"
        Me.ColumnHeader59.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader59.Width = 70
        '
        'ColumnHeader60
        '
        Me.ColumnHeader60.Text = "SUPPID"
        Me.ColumnHeader60.Width = 0
        '
        'ColumnHeader61
        '
        Me.ColumnHeader61.Text = "Min Spend Message"
        Me.ColumnHeader61.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader61.Width = 120
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label32.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(0, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(644, 16)
        Me.Label32.TabIndex = 332
        Me.Label32.Text = "Commercial Order Summary"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter11
        '
        Me.Splitter11.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter11.Location = New System.Drawing.Point(3, 128)
        Me.Splitter11.Name = "Splitter11"
        Me.Splitter11.Size = New System.Drawing.Size(644, 4)
        Me.Splitter11.TabIndex = 7
        Me.Splitter11.TabStop = False
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.lvContComOrds)
        Me.Panel9.Controls.Add(Me.Panel10)
        Me.Panel9.Controls.Add(Me.lblContComHeading)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(3, 3)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(644, 125)
        Me.Panel9.TabIndex = 6
        '
        'lvContComOrds
        '
        Me.lvContComOrds.BackColor = System.Drawing.Color.LightCyan
        Me.lvContComOrds.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvContComOrds.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader62, Me.ColumnHeader63, Me.ColumnHeader64, Me.ColumnHeader65, Me.ColumnHeader66, Me.ColumnHeader78, Me.ColumnHeader79, Me.ColumnHeader80})
        Me.lvContComOrds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvContComOrds.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvContComOrds.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvContComOrds.FullRowSelect = True
        Me.lvContComOrds.GridLines = True
        Me.lvContComOrds.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvContComOrds.HideSelection = False
        Me.lvContComOrds.Location = New System.Drawing.Point(0, 16)
        Me.lvContComOrds.MultiSelect = False
        Me.lvContComOrds.Name = "lvContComOrds"
        Me.lvContComOrds.Size = New System.Drawing.Size(506, 109)
        Me.lvContComOrds.TabIndex = 340
        Me.lvContComOrds.TabStop = False
        Me.lvContComOrds.UseCompatibleStateImageBehavior = False
        Me.lvContComOrds.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader62
        '
        Me.ColumnHeader62.Text = "Order No"
        Me.ColumnHeader62.Width = 90
        '
        'ColumnHeader63
        '
        Me.ColumnHeader63.DisplayIndex = 4
        Me.ColumnHeader63.Text = "Del Date"
        Me.ColumnHeader63.Width = 80
        '
        'ColumnHeader64
        '
        Me.ColumnHeader64.DisplayIndex = 5
        Me.ColumnHeader64.Text = "Customer"
        Me.ColumnHeader64.Width = 100
        '
        'ColumnHeader65
        '
        Me.ColumnHeader65.DisplayIndex = 6
        Me.ColumnHeader65.Text = "Outlet"
        Me.ColumnHeader65.Width = 100
        '
        'ColumnHeader66
        '
        Me.ColumnHeader66.DisplayIndex = 1
        Me.ColumnHeader66.Text = "Door"
        Me.ColumnHeader66.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader66.Width = 35
        '
        'ColumnHeader78
        '
        Me.ColumnHeader78.DisplayIndex = 2
        Me.ColumnHeader78.Text = "Appl"
        Me.ColumnHeader78.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader78.Width = 35
        '
        'ColumnHeader79
        '
        Me.ColumnHeader79.DisplayIndex = 3
        Me.ColumnHeader79.Text = "Other"
        Me.ColumnHeader79.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader79.Width = 40
        '
        'ColumnHeader80
        '
        Me.ColumnHeader80.Text = "Order Type"
        Me.ColumnHeader80.Width = 70
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.btnContGenerateCom)
        Me.Panel10.Controls.Add(Me.dtpContComDelDate)
        Me.Panel10.Controls.Add(Me.chkContComDelDate)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel10.Location = New System.Drawing.Point(506, 16)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(138, 109)
        Me.Panel10.TabIndex = 339
        '
        'btnContGenerateCom
        '
        Me.btnContGenerateCom.BackColor = System.Drawing.Color.White
        Me.btnContGenerateCom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnContGenerateCom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContGenerateCom.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnContGenerateCom.ImageList = Me.ilSmall
        Me.btnContGenerateCom.Location = New System.Drawing.Point(8, 64)
        Me.btnContGenerateCom.Name = "btnContGenerateCom"
        Me.btnContGenerateCom.Size = New System.Drawing.Size(120, 40)
        Me.btnContGenerateCom.TabIndex = 260
        Me.btnContGenerateCom.TabStop = False
        Me.btnContGenerateCom.Text = "No Items to Buy"
        Me.btnContGenerateCom.UseVisualStyleBackColor = False
        '
        'dtpContComDelDate
        '
        Me.dtpContComDelDate.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpContComDelDate.Enabled = False
        Me.dtpContComDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpContComDelDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpContComDelDate.Location = New System.Drawing.Point(24, 24)
        Me.dtpContComDelDate.Name = "dtpContComDelDate"
        Me.dtpContComDelDate.Size = New System.Drawing.Size(97, 21)
        Me.dtpContComDelDate.TabIndex = 263
        '
        'chkContComDelDate
        '
        Me.chkContComDelDate.AutoSize = True
        Me.chkContComDelDate.BackColor = System.Drawing.Color.Transparent
        Me.chkContComDelDate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkContComDelDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkContComDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkContComDelDate.ForeColor = System.Drawing.Color.Navy
        Me.chkContComDelDate.Location = New System.Drawing.Point(8, 8)
        Me.chkContComDelDate.Name = "chkContComDelDate"
        Me.chkContComDelDate.Size = New System.Drawing.Size(107, 17)
        Me.chkContComDelDate.TabIndex = 264
        Me.chkContComDelDate.Text = "Request Del Date"
        Me.chkContComDelDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkContComDelDate.UseVisualStyleBackColor = False
        '
        'lblContComHeading
        '
        Me.lblContComHeading.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.lblContComHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblContComHeading.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContComHeading.ForeColor = System.Drawing.Color.Navy
        Me.lblContComHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblContComHeading.Name = "lblContComHeading"
        Me.lblContComHeading.Size = New System.Drawing.Size(644, 16)
        Me.lblContComHeading.TabIndex = 338
        Me.lblContComHeading.Text = "Commercial Orders"
        Me.lblContComHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tpContRet
        '
        Me.tpContRet.Controls.Add(Me.Panel11)
        Me.tpContRet.Controls.Add(Me.Splitter12)
        Me.tpContRet.Controls.Add(Me.Splitter13)
        Me.tpContRet.Controls.Add(Me.Panel12)
        Me.tpContRet.Controls.Add(Me.Panel14)
        Me.tpContRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tpContRet.Location = New System.Drawing.Point(4, 22)
        Me.tpContRet.Name = "tpContRet"
        Me.tpContRet.Padding = New System.Windows.Forms.Padding(3)
        Me.tpContRet.Size = New System.Drawing.Size(650, 514)
        Me.tpContRet.TabIndex = 1
        Me.tpContRet.Text = "Retail"
        Me.tpContRet.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.dgContRetItems)
        Me.Panel11.Controls.Add(Me.Label34)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel11.Location = New System.Drawing.Point(3, 132)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(644, 275)
        Me.Panel11.TabIndex = 9
        '
        'dgContRetItems
        '
        Me.dgContRetItems.AllowUserToAddRows = False
        Me.dgContRetItems.AllowUserToDeleteRows = False
        Me.dgContRetItems.AllowUserToResizeRows = False
        Me.dgContRetItems.BackgroundColor = System.Drawing.Color.Honeydew
        Me.dgContRetItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.ActiveBorder
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.ControlDark
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgContRetItems.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgContRetItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgContRetItems.ContextMenuStrip = Me.cmsContItems
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.MistyRose
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.MidnightBlue
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgContRetItems.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgContRetItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgContRetItems.GridColor = System.Drawing.SystemColors.Control
        Me.dgContRetItems.Location = New System.Drawing.Point(0, 16)
        Me.dgContRetItems.MultiSelect = False
        Me.dgContRetItems.Name = "dgContRetItems"
        Me.dgContRetItems.ReadOnly = True
        Me.dgContRetItems.RowHeadersVisible = False
        Me.dgContRetItems.RowTemplate.Height = 17
        Me.dgContRetItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgContRetItems.Size = New System.Drawing.Size(644, 259)
        Me.dgContRetItems.TabIndex = 475
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label34.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(0, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(644, 16)
        Me.Label34.TabIndex = 333
        Me.Label34.Text = "Supplier Items for Orders"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter12
        '
        Me.Splitter12.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter12.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter12.Location = New System.Drawing.Point(3, 407)
        Me.Splitter12.Name = "Splitter12"
        Me.Splitter12.Size = New System.Drawing.Size(644, 4)
        Me.Splitter12.TabIndex = 340
        Me.Splitter12.TabStop = False
        '
        'Splitter13
        '
        Me.Splitter13.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter13.Location = New System.Drawing.Point(3, 128)
        Me.Splitter13.Name = "Splitter13"
        Me.Splitter13.Size = New System.Drawing.Size(644, 4)
        Me.Splitter13.TabIndex = 8
        Me.Splitter13.TabStop = False
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.lvContRetOrds)
        Me.Panel12.Controls.Add(Me.Panel13)
        Me.Panel12.Controls.Add(Me.lblContRetHeading)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel12.Location = New System.Drawing.Point(3, 3)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(644, 125)
        Me.Panel12.TabIndex = 7
        '
        'lvContRetOrds
        '
        Me.lvContRetOrds.BackColor = System.Drawing.Color.Honeydew
        Me.lvContRetOrds.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvContRetOrds.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader81, Me.ColumnHeader82, Me.ColumnHeader83, Me.ColumnHeader84, Me.ColumnHeader85, Me.ColumnHeader86, Me.ColumnHeader87, Me.ColumnHeader88})
        Me.lvContRetOrds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvContRetOrds.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvContRetOrds.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvContRetOrds.FullRowSelect = True
        Me.lvContRetOrds.GridLines = True
        Me.lvContRetOrds.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvContRetOrds.HideSelection = False
        Me.lvContRetOrds.Location = New System.Drawing.Point(0, 16)
        Me.lvContRetOrds.MultiSelect = False
        Me.lvContRetOrds.Name = "lvContRetOrds"
        Me.lvContRetOrds.Size = New System.Drawing.Size(506, 109)
        Me.lvContRetOrds.TabIndex = 341
        Me.lvContRetOrds.TabStop = False
        Me.lvContRetOrds.UseCompatibleStateImageBehavior = False
        Me.lvContRetOrds.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader81
        '
        Me.ColumnHeader81.Text = "Order No"
        Me.ColumnHeader81.Width = 90
        '
        'ColumnHeader82
        '
        Me.ColumnHeader82.DisplayIndex = 4
        Me.ColumnHeader82.Text = "Del Date"
        Me.ColumnHeader82.Width = 80
        '
        'ColumnHeader83
        '
        Me.ColumnHeader83.DisplayIndex = 5
        Me.ColumnHeader83.Text = "Customer"
        Me.ColumnHeader83.Width = 100
        '
        'ColumnHeader84
        '
        Me.ColumnHeader84.DisplayIndex = 6
        Me.ColumnHeader84.Text = "Outlet"
        Me.ColumnHeader84.Width = 100
        '
        'ColumnHeader85
        '
        Me.ColumnHeader85.DisplayIndex = 1
        Me.ColumnHeader85.Text = "Door"
        Me.ColumnHeader85.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader85.Width = 35
        '
        'ColumnHeader86
        '
        Me.ColumnHeader86.DisplayIndex = 2
        Me.ColumnHeader86.Text = "Appl"
        Me.ColumnHeader86.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader86.Width = 35
        '
        'ColumnHeader87
        '
        Me.ColumnHeader87.DisplayIndex = 3
        Me.ColumnHeader87.Text = "Other"
        Me.ColumnHeader87.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader87.Width = 40
        '
        'ColumnHeader88
        '
        Me.ColumnHeader88.Text = "Order Type"
        Me.ColumnHeader88.Width = 70
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.btnContGenerateRet)
        Me.Panel13.Controls.Add(Me.dtpContRetDelDate)
        Me.Panel13.Controls.Add(Me.chkContRetDelDate)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel13.Location = New System.Drawing.Point(506, 16)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(138, 109)
        Me.Panel13.TabIndex = 339
        '
        'btnContGenerateRet
        '
        Me.btnContGenerateRet.BackColor = System.Drawing.Color.White
        Me.btnContGenerateRet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnContGenerateRet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContGenerateRet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnContGenerateRet.ImageList = Me.ilSmall
        Me.btnContGenerateRet.Location = New System.Drawing.Point(8, 64)
        Me.btnContGenerateRet.Name = "btnContGenerateRet"
        Me.btnContGenerateRet.Size = New System.Drawing.Size(120, 40)
        Me.btnContGenerateRet.TabIndex = 261
        Me.btnContGenerateRet.TabStop = False
        Me.btnContGenerateRet.Text = "No Items to Buy"
        Me.btnContGenerateRet.UseVisualStyleBackColor = False
        '
        'dtpContRetDelDate
        '
        Me.dtpContRetDelDate.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpContRetDelDate.Enabled = False
        Me.dtpContRetDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpContRetDelDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpContRetDelDate.Location = New System.Drawing.Point(24, 24)
        Me.dtpContRetDelDate.Name = "dtpContRetDelDate"
        Me.dtpContRetDelDate.Size = New System.Drawing.Size(97, 21)
        Me.dtpContRetDelDate.TabIndex = 265
        '
        'chkContRetDelDate
        '
        Me.chkContRetDelDate.AutoSize = True
        Me.chkContRetDelDate.BackColor = System.Drawing.Color.Transparent
        Me.chkContRetDelDate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkContRetDelDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkContRetDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkContRetDelDate.ForeColor = System.Drawing.Color.Navy
        Me.chkContRetDelDate.Location = New System.Drawing.Point(8, 8)
        Me.chkContRetDelDate.Name = "chkContRetDelDate"
        Me.chkContRetDelDate.Size = New System.Drawing.Size(107, 17)
        Me.chkContRetDelDate.TabIndex = 266
        Me.chkContRetDelDate.Text = "Request Del Date"
        Me.chkContRetDelDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkContRetDelDate.UseVisualStyleBackColor = False
        '
        'lblContRetHeading
        '
        Me.lblContRetHeading.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.lblContRetHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblContRetHeading.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContRetHeading.ForeColor = System.Drawing.Color.Navy
        Me.lblContRetHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblContRetHeading.Name = "lblContRetHeading"
        Me.lblContRetHeading.Size = New System.Drawing.Size(644, 16)
        Me.lblContRetHeading.TabIndex = 338
        Me.lblContRetHeading.Text = "Retail Orders"
        Me.lblContRetHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.lvContRetSummary)
        Me.Panel14.Controls.Add(Me.Label36)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel14.Location = New System.Drawing.Point(3, 411)
        Me.Panel14.Name = "Panel14"
    End Sub

End Class
