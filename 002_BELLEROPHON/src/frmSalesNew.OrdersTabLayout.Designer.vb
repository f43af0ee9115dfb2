Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalesNew))
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'Label125
        '
        Me.Label125.ForeColor = System.Drawing.Color.Navy
        Me.Label125.Location = New System.Drawing.Point(64, 56)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(53, 21)
        Me.Label125.TabIndex = 327
        Me.Label125.Text = "Carcass"
        Me.Label125.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btRangeCopy
        '
        Me.btRangeCopy.BackColor = System.Drawing.Color.White
        Me.btRangeCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRangeCopy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRangeCopy.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRangeCopy.Location = New System.Drawing.Point(248, 32)
        Me.btRangeCopy.Name = "btRangeCopy"
        Me.btRangeCopy.Size = New System.Drawing.Size(25, 21)
        Me.btRangeCopy.TabIndex = 329
        Me.btRangeCopy.TabStop = False
        Me.btRangeCopy.Text = "..."
        Me.btRangeCopy.UseVisualStyleBackColor = False
        '
        'btFindOrder
        '
        Me.btFindOrder.BackColor = System.Drawing.Color.White
        Me.btFindOrder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btFindOrder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFindOrder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btFindOrder.Location = New System.Drawing.Point(248, 8)
        Me.btFindOrder.Name = "btFindOrder"
        Me.btFindOrder.Size = New System.Drawing.Size(25, 21)
        Me.btFindOrder.TabIndex = 329
        Me.btFindOrder.TabStop = False
        Me.btFindOrder.Text = "..."
        Me.btFindOrder.UseVisualStyleBackColor = False
        '
        'pErrors
        '
        Me.pErrors.Controls.Add(Me.rtErrors)
        Me.pErrors.Controls.Add(Me.btHide)
        Me.pErrors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pErrors.Location = New System.Drawing.Point(0, 16)
        Me.pErrors.Name = "pErrors"
        Me.pErrors.Size = New System.Drawing.Size(738, 471)
        Me.pErrors.TabIndex = 474
        Me.pErrors.Visible = False
        '
        'rtErrors
        '
        Me.rtErrors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtErrors.Location = New System.Drawing.Point(0, 0)
        Me.rtErrors.Name = "rtErrors"
        Me.rtErrors.Size = New System.Drawing.Size(738, 439)
        Me.rtErrors.TabIndex = 475
        Me.rtErrors.Text = ""
        '
        'btHide
        '
        Me.btHide.BackColor = System.Drawing.Color.White
        Me.btHide.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btHide.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btHide.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btHide.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btHide.Location = New System.Drawing.Point(0, 439)
        Me.btHide.Name = "btHide"
        Me.btHide.Size = New System.Drawing.Size(738, 32)
        Me.btHide.TabIndex = 476
        Me.btHide.TabStop = False
        Me.btHide.Text = "Hide Me"
        Me.btHide.UseVisualStyleBackColor = False
        '
        'dgOrders
        '
        Me.dgOrders.AllowUserToAddRows = False
        Me.dgOrders.AllowUserToDeleteRows = False
        Me.dgOrders.AllowUserToOrderColumns = True
        Me.dgOrders.AllowUserToResizeRows = False
        Me.dgOrders.BackgroundColor = System.Drawing.Color.MistyRose
        Me.dgOrders.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.ActiveBorder
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.ControlDark
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgOrders.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgOrders.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgOrders.ContextMenuStrip = Me.cmsCopy
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.MistyRose
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.MidnightBlue
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgOrders.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgOrders.GridColor = System.Drawing.SystemColors.Control
        Me.dgOrders.Location = New System.Drawing.Point(0, 16)
        Me.dgOrders.MultiSelect = False
        Me.dgOrders.Name = "dgOrders"
        Me.dgOrders.ReadOnly = True
        Me.dgOrders.RowHeadersVisible = False
        Me.dgOrders.RowTemplate.Height = 17
        Me.dgOrders.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgOrders.Size = New System.Drawing.Size(738, 471)
        Me.dgOrders.TabIndex = 472
        '
        'cmsCopy
        '
        Me.cmsCopy.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.CopyOrderToolStripMenuItem, Me.ToolStripMenuItem3, Me.PrintFactoryOrderForToolStripMenuItem, Me.ViewOrdersToolStripMenuItem})
        Me.cmsCopy.Name = "cmsSOFilter"
        Me.cmsCopy.Size = New System.Drawing.Size(193, 98)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem2.Text = "Copy List Information"
        '
        'CopyOrderToolStripMenuItem
        '
        Me.CopyOrderToolStripMenuItem.Name = "CopyOrderToolStripMenuItem"
        Me.CopyOrderToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.CopyOrderToolStripMenuItem.Text = "Copy Order..."
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(189, 6)
        '
        'PrintFactoryOrderForToolStripMenuItem
        '
        Me.PrintFactoryOrderForToolStripMenuItem.Name = "PrintFactoryOrderForToolStripMenuItem"
        Me.PrintFactoryOrderForToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.PrintFactoryOrderForToolStripMenuItem.Text = "Print Factory Order for"
        '
        'ViewOrdersToolStripMenuItem
        '
        Me.ViewOrdersToolStripMenuItem.Name = "ViewOrdersToolStripMenuItem"
        Me.ViewOrdersToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.ViewOrdersToolStripMenuItem.Text = "View Orders"
        '
        'lblSOOrderCount
        '
        Me.lblSOOrderCount.BackColor = System.Drawing.SystemColors.Control
        Me.lblSOOrderCount.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSOOrderCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSOOrderCount.ForeColor = System.Drawing.Color.Navy
        Me.lblSOOrderCount.Location = New System.Drawing.Point(0, 0)
        Me.lblSOOrderCount.Name = "lblSOOrderCount"
        Me.lblSOOrderCount.Size = New System.Drawing.Size(738, 16)
        Me.lblSOOrderCount.TabIndex = 211
        Me.lblSOOrderCount.Text = "Orders (0)"
        Me.lblSOOrderCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter3
        '
        Me.Splitter3.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Splitter3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter3.Location = New System.Drawing.Point(220, 487)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Splitter3.Size = New System.Drawing.Size(738, 4)
        Me.Splitter3.TabIndex = 304
        Me.Splitter3.TabStop = False
        '
        'pSOSummary
        '
        Me.pSOSummary.Controls.Add(Me.lviewSOSummary)
        Me.pSOSummary.Controls.Add(Me.chkSummary)
        Me.pSOSummary.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pSOSummary.Location = New System.Drawing.Point(220, 491)
        Me.pSOSummary.Name = "pSOSummary"
        Me.pSOSummary.Size = New System.Drawing.Size(738, 79)
        Me.pSOSummary.TabIndex = 303
        '
        'lviewSOSummary
        '
        Me.lviewSOSummary.BackColor = System.Drawing.Color.MistyRose
        Me.lviewSOSummary.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewSOSummary.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader36, Me.ColumnHeader37, Me.ColumnHeader38, Me.ColumnHeader39, Me.ColumnHeader40, Me.ColumnHeader35, Me.ColumnHeader41, Me.ColumnHeader42, Me.ColumnHeader43, Me.ColumnHeader44, Me.ColumnHeader45, Me.ColumnHeader46, Me.ColumnHeader47, Me.ColumnHeader48, Me.ColumnHeader50})
        Me.lviewSOSummary.ContextMenuStrip = Me.cmsCopy
        Me.lviewSOSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewSOSummary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewSOSummary.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewSOSummary.FullRowSelect = True
        Me.lviewSOSummary.GridLines = True
        Me.lviewSOSummary.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewSOSummary.HideSelection = False
        Me.lviewSOSummary.Location = New System.Drawing.Point(88, 0)
        Me.lviewSOSummary.MultiSelect = False
        Me.lviewSOSummary.Name = "lviewSOSummary"
        Me.lviewSOSummary.Size = New System.Drawing.Size(650, 79)
        Me.lviewSOSummary.TabIndex = 210
        Me.lviewSOSummary.TabStop = False
        Me.lviewSOSummary.UseCompatibleStateImageBehavior = False
        Me.lviewSOSummary.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader36
        '
        Me.ColumnHeader36.Text = "Units"
        '
        'ColumnHeader37
        '
        Me.ColumnHeader37.Text = "Furn £"
        Me.ColumnHeader37.Width = 80
        '
        'ColumnHeader38
        '
        Me.ColumnHeader38.Text = "Appl £"
        Me.ColumnHeader38.Width = 80
        '
        'ColumnHeader39
        '
        Me.ColumnHeader39.DisplayIndex = 4
        Me.ColumnHeader39.Text = "Tile £"
        Me.ColumnHeader39.Width = 80
        '
        'ColumnHeader40
        '
        Me.ColumnHeader40.DisplayIndex = 5
        Me.ColumnHeader40.Text = "Fit £"
        Me.ColumnHeader40.Width = 80
        '
        'ColumnHeader35
        '
        Me.ColumnHeader35.DisplayIndex = 6
        Me.ColumnHeader35.Text = "Floor £"
        Me.ColumnHeader35.Width = 80
        '
        'ColumnHeader41
        '
        Me.ColumnHeader41.DisplayIndex = 7
        Me.ColumnHeader41.Text = "Env Charge £"
        Me.ColumnHeader41.Width = 80
        '
        'ColumnHeader42
        '
        Me.ColumnHeader42.DisplayIndex = 8
        Me.ColumnHeader42.Text = "Tile Fit £"
        Me.ColumnHeader42.Width = 80
        '
        'ColumnHeader43
        '
        Me.ColumnHeader43.DisplayIndex = 9
        Me.ColumnHeader43.Text = "Floor Fit £"
        Me.ColumnHeader43.Width = 80
        '
        'ColumnHeader44
        '
        Me.ColumnHeader44.DisplayIndex = 10
        Me.ColumnHeader44.Text = "Part P £"
        Me.ColumnHeader44.Width = 80
        '
        'ColumnHeader45
        '
        Me.ColumnHeader45.DisplayIndex = 11
        Me.ColumnHeader45.Text = "Carri £"
        Me.ColumnHeader45.Width = 80
        '
        'ColumnHeader46
        '
        Me.ColumnHeader46.DisplayIndex = 12
        Me.ColumnHeader46.Text = "Load Out £"
        Me.ColumnHeader46.Width = 80
        '
        'ColumnHeader47
        '
        Me.ColumnHeader47.DisplayIndex = 13
        Me.ColumnHeader47.Text = "Covering £"
        Me.ColumnHeader47.Width = 80
        '
        'ColumnHeader48
        '
        Me.ColumnHeader48.DisplayIndex = 14
        Me.ColumnHeader48.Text = "Solid Surfaces £"
        Me.ColumnHeader48.Width = 90
        '
        'ColumnHeader50
        '
        Me.ColumnHeader50.DisplayIndex = 3
        Me.ColumnHeader50.Text = "Non Vat Appl £"
        Me.ColumnHeader50.Width = 90
        '
        'chkSummary
        '
        Me.chkSummary.BackColor = System.Drawing.Color.Transparent
        Me.chkSummary.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkSummary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkSummary.ForeColor = System.Drawing.Color.Navy
        Me.chkSummary.Location = New System.Drawing.Point(0, 0)
        Me.chkSummary.Name = "chkSummary"
        Me.chkSummary.Size = New System.Drawing.Size(88, 79)
        Me.chkSummary.TabIndex = 211
        Me.chkSummary.Text = "Show Summary on Refresh"
        Me.chkSummary.UseVisualStyleBackColor = False
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Splitter2.Location = New System.Drawing.Point(216, 0)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Splitter2.Size = New System.Drawing.Size(4, 570)
        Me.Splitter2.TabIndex = 302
        Me.Splitter2.TabStop = False
        '
        'pSOFilter
        '
        Me.pSOFilter.ContextMenuStrip = Me.cmsSOFilter
        Me.pSOFilter.Controls.Add(Me.TextBox3)
        Me.pSOFilter.Controls.Add(Me.Label134)
        Me.pSOFilter.Controls.Add(Me.txtPONum)
        Me.pSOFilter.Controls.Add(Me.btnPOSearch)
        Me.pSOFilter.Controls.Add(Me.cboxTextOpts)
        Me.pSOFilter.Controls.Add(Me.txtSearchText)
        Me.pSOFilter.Controls.Add(Me.btnFindText)
        Me.pSOFilter.Controls.Add(Me.Label132)
        Me.pSOFilter.Controls.Add(Me.tbCopyDraw)
        Me.pSOFilter.Controls.Add(Me.tbCopyDoor)
        Me.pSOFilter.Controls.Add(Me.tbCopyWtop)
        Me.pSOFilter.Controls.Add(Me.btnRefreshSOrds)
        Me.pSOFilter.Controls.Add(Me.chkboxToFollow)
        Me.pSOFilter.Controls.Add(Me.tbCopyCarc)
        Me.pSOFilter.Controls.Add(Me.tbCopyRange)
        Me.pSOFilter.Controls.Add(Me.txtFindCustRef)
        Me.pSOFilter.Controls.Add(Me.chkboxIncFilter)
        Me.pSOFilter.Controls.Add(Me.Label122)
        Me.pSOFilter.Controls.Add(Me.cboxSOrdProg)
        Me.pSOFilter.Controls.Add(Me.cboxSOColour)
        Me.pSOFilter.Controls.Add(Me.cboxSOutlets)
        Me.pSOFilter.Controls.Add(Me.btnFindCustRef)
        Me.pSOFilter.Controls.Add(Me.Label112)
        Me.pSOFilter.Controls.Add(Me.cboxSOCustType)
        Me.pSOFilter.Controls.Add(Me.Label73)
        Me.pSOFilter.Controls.Add(Me.txtSO)
        Me.pSOFilter.Controls.Add(Me.Label72)
        Me.pSOFilter.Controls.Add(Me.Label71)
        Me.pSOFilter.Controls.Add(Me.cboxSMainOrdType)
        Me.pSOFilter.Controls.Add(Me.Label70)
        Me.pSOFilter.Controls.Add(Me.btnStartNew)
        Me.pSOFilter.Controls.Add(Me.Label69)
        Me.pSOFilter.Controls.Add(Me.cboxSOrdStatus)
        Me.pSOFilter.Controls.Add(Me.rbDelDate)
        Me.pSOFilter.Controls.Add(Me.rbOrdDate)
        Me.pSOFilter.Controls.Add(Me.btnFindSO)
        Me.pSOFilter.Controls.Add(Me.txtFindSO)
        Me.pSOFilter.Controls.Add(Me.Label57)
        Me.pSOFilter.Controls.Add(Me.Label68)
        Me.pSOFilter.Controls.Add(Me.dtpSOTo)
        Me.pSOFilter.Controls.Add(Me.Label42)
        Me.pSOFilter.Controls.Add(Me.dtpSOFrom)
        Me.pSOFilter.Dock = System.Windows.Forms.DockStyle.Left
        Me.pSOFilter.Location = New System.Drawing.Point(0, 0)
        Me.pSOFilter.Name = "pSOFilter"
        Me.pSOFilter.Size = New System.Drawing.Size(216, 570)
        Me.pSOFilter.TabIndex = 0
        '
        'cmsSOFilter
        '
        Me.cmsSOFilter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetFilterToDefaultsToolStripMenuItem})
        Me.cmsSOFilter.Name = "cmsSOFilter"
        Me.cmsSOFilter.Size = New System.Drawing.Size(192, 26)
        '
        'ResetFilterToDefaultsToolStripMenuItem
        '
        Me.ResetFilterToDefaultsToolStripMenuItem.Name = "ResetFilterToDefaultsToolStripMenuItem"
        Me.ResetFilterToDefaultsToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ResetFilterToDefaultsToolStripMenuItem.Text = "Reset Filter to Defaults"
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.Honeydew
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox3.Location = New System.Drawing.Point(58, 419)
        Me.TextBox3.MaxLength = 25
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(22, 21)
        Me.TextBox3.TabIndex = 340
        Me.TextBox3.TabStop = False
        Me.TextBox3.Tag = ""
        Me.TextBox3.Text = "PO"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label134
        '
        Me.Label134.BackColor = System.Drawing.Color.Transparent
        Me.Label134.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label134.ForeColor = System.Drawing.Color.Navy
        Me.Label134.Location = New System.Drawing.Point(3, 421)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(53, 16)
        Me.Label134.TabIndex = 339
        Me.Label134.Text = "Find"
        Me.Label134.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPONum
        '
        Me.txtPONum.BackColor = System.Drawing.Color.Honeydew
        Me.txtPONum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPONum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPONum.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPONum.Location = New System.Drawing.Point(80, 419)
        Me.txtPONum.MaxLength = 30
        Me.txtPONum.Name = "txtPONum"
        Me.txtPONum.Size = New System.Drawing.Size(105, 21)
        Me.txtPONum.TabIndex = 337
        Me.txtPONum.Tag = ""
        '
        'btnPOSearch
        '
        Me.btnPOSearch.BackColor = System.Drawing.Color.White
        Me.btnPOSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPOSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPOSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPOSearch.Location = New System.Drawing.Point(184, 419)
        Me.btnPOSearch.Name = "btnPOSearch"
        Me.btnPOSearch.Size = New System.Drawing.Size(25, 21)
        Me.btnPOSearch.TabIndex = 338
        Me.btnPOSearch.TabStop = False
        Me.btnPOSearch.Text = "..."
        Me.btnPOSearch.UseVisualStyleBackColor = False
        '
        'cboxTextOpts
        '
        Me.cboxTextOpts.BackColor = System.Drawing.Color.Honeydew
        Me.cboxTextOpts.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxTextOpts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxTextOpts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxTextOpts.ItemHeight = 13
        Me.cboxTextOpts.Items.AddRange(New Object() {"ALL Text", "Order Note Text", "Internal Note Text", "Item Note Text"})
        Me.cboxTextOpts.Location = New System.Drawing.Point(88, 366)
        Me.cboxTextOpts.MaxLength = 25
        Me.cboxTextOpts.Name = "cboxTextOpts"
        Me.cboxTextOpts.Size = New System.Drawing.Size(120, 21)
        Me.cboxTextOpts.TabIndex = 336
        Me.cboxTextOpts.Text = "ALL Text"
        '
        'txtSearchText
        '
        Me.txtSearchText.BackColor = System.Drawing.Color.Honeydew
        Me.txtSearchText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearchText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchText.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSearchText.Location = New System.Drawing.Point(59, 392)
        Me.txtSearchText.MaxLength = 30
        Me.txtSearchText.Name = "txtSearchText"
        Me.txtSearchText.Size = New System.Drawing.Size(126, 21)
        Me.txtSearchText.TabIndex = 334
        Me.txtSearchText.Tag = ""
        '
        'btnFindText
        '
        Me.btnFindText.BackColor = System.Drawing.Color.White
        Me.btnFindText.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindText.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFindText.Location = New System.Drawing.Point(184, 392)
        Me.btnFindText.Name = "btnFindText"
        Me.btnFindText.Size = New System.Drawing.Size(25, 21)
        Me.btnFindText.TabIndex = 335
        Me.btnFindText.TabStop = False
        Me.btnFindText.Text = "..."
        Me.btnFindText.UseVisualStyleBackColor = False
        '
        'Label132
        '
        Me.Label132.BackColor = System.Drawing.Color.Transparent
        Me.Label132.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label132.ForeColor = System.Drawing.Color.Navy
        Me.Label132.Location = New System.Drawing.Point(0, 368)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(88, 16)
        Me.Label132.TabIndex = 333
        Me.Label132.Text = "Find SO's With"
        Me.Label132.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbCopyDraw
        '
        Me.tbCopyDraw.BackColor = System.Drawing.Color.Honeydew
        Me.tbCopyDraw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCopyDraw.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCopyDraw.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCopyDraw.Location = New System.Drawing.Point(128, 544)
        Me.tbCopyDraw.MaxLength = 30
        Me.tbCopyDraw.Name = "tbCopyDraw"
        Me.tbCopyDraw.Size = New System.Drawing.Size(84, 21)
        Me.tbCopyDraw.TabIndex = 332
        Me.tbCopyDraw.Tag = ""
        Me.tbCopyDraw.Text = "0"
        Me.tbCopyDraw.Visible = False
        '
        'tbCopyDoor
        '
        Me.tbCopyDoor.BackColor = System.Drawing.Color.Honeydew
        Me.tbCopyDoor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCopyDoor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCopyDoor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCopyDoor.Location = New System.Drawing.Point(128, 520)
        Me.tbCopyDoor.MaxLength = 30
        Me.tbCopyDoor.Name = "tbCopyDoor"
        Me.tbCopyDoor.Size = New System.Drawing.Size(84, 21)
        Me.tbCopyDoor.TabIndex = 331
        Me.tbCopyDoor.Tag = ""
        Me.tbCopyDoor.Text = "0"
        Me.tbCopyDoor.Visible = False
        '
        'tbCopyWtop
        '
        Me.tbCopyWtop.BackColor = System.Drawing.Color.Honeydew
        Me.tbCopyWtop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCopyWtop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCopyWtop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCopyWtop.Location = New System.Drawing.Point(128, 496)
        Me.tbCopyWtop.MaxLength = 30
        Me.tbCopyWtop.Name = "tbCopyWtop"
        Me.tbCopyWtop.Size = New System.Drawing.Size(84, 21)
        Me.tbCopyWtop.TabIndex = 330
        Me.tbCopyWtop.Tag = ""
        Me.tbCopyWtop.Visible = False
        '
        'btnRefreshSOrds
        '
        Me.btnRefreshSOrds.BackColor = System.Drawing.Color.White
        Me.btnRefreshSOrds.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshSOrds.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshSOrds.Image = CType(resources.GetObject("btnRefreshSOrds.Image"), System.Drawing.Image)
        Me.btnRefreshSOrds.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshSOrds.Location = New System.Drawing.Point(8, 232)
        Me.btnRefreshSOrds.Name = "btnRefreshSOrds"
        Me.btnRefreshSOrds.Size = New System.Drawing.Size(200, 28)
        Me.btnRefreshSOrds.TabIndex = 303
        Me.btnRefreshSOrds.TabStop = False
        Me.btnRefreshSOrds.Text = "Refresh List"
        Me.btnRefreshSOrds.UseVisualStyleBackColor = False
        '
        'chkboxToFollow
        '
        Me.chkboxToFollow.AutoSize = True
        Me.chkboxToFollow.BackColor = System.Drawing.Color.Transparent
        Me.chkboxToFollow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxToFollow.ForeColor = System.Drawing.Color.Navy
        Me.chkboxToFollow.Location = New System.Drawing.Point(8, 214)
        Me.chkboxToFollow.Name = "chkboxToFollow"
        Me.chkboxToFollow.Size = New System.Drawing.Size(173, 17)
        Me.chkboxToFollow.TabIndex = 329
        Me.chkboxToFollow.Text = "Show only ToFollow Orders"
        Me.chkboxToFollow.UseVisualStyleBackColor = False
        '
        'tbCopyCarc
        '
        Me.tbCopyCarc.BackColor = System.Drawing.Color.Honeydew
        Me.tbCopyCarc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCopyCarc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCopyCarc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCopyCarc.Location = New System.Drawing.Point(8, 520)
        Me.tbCopyCarc.MaxLength = 30
        Me.tbCopyCarc.Name = "tbCopyCarc"
        Me.tbCopyCarc.Size = New System.Drawing.Size(84, 21)
        Me.tbCopyCarc.TabIndex = 328
        Me.tbCopyCarc.Tag = ""
        Me.tbCopyCarc.Visible = False
        '
        'tbCopyRange
        '
        Me.tbCopyRange.BackColor = System.Drawing.Color.Honeydew
        Me.tbCopyRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCopyRange.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCopyRange.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCopyRange.Location = New System.Drawing.Point(8, 496)
        Me.tbCopyRange.MaxLength = 30
        Me.tbCopyRange.Name = "tbCopyRange"
        Me.tbCopyRange.Size = New System.Drawing.Size(84, 21)
        Me.tbCopyRange.TabIndex = 328
        Me.tbCopyRange.Tag = ""
        Me.tbCopyRange.Visible = False
        '
        'txtFindCustRef
        '
        Me.txtFindCustRef.BackColor = System.Drawing.Color.Honeydew
        Me.txtFindCustRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindCustRef.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindCustRef.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindCustRef.Location = New System.Drawing.Point(59, 288)
        Me.txtFindCustRef.MaxLength = 50
        Me.txtFindCustRef.Name = "txtFindCustRef"
        Me.txtFindCustRef.Size = New System.Drawing.Size(126, 21)
        Me.txtFindCustRef.TabIndex = 320
        Me.txtFindCustRef.Tag = ""
        '
        'chkboxIncFilter
        '
        Me.chkboxIncFilter.AutoSize = True
        Me.chkboxIncFilter.BackColor = System.Drawing.Color.Transparent
        Me.chkboxIncFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxIncFilter.ForeColor = System.Drawing.Color.Navy
        Me.chkboxIncFilter.Location = New System.Drawing.Point(8, 308)
        Me.chkboxIncFilter.Name = "chkboxIncFilter"
        Me.chkboxIncFilter.Size = New System.Drawing.Size(142, 17)
        Me.chkboxIncFilter.TabIndex = 324
        Me.chkboxIncFilter.Text = "Include Above Filters"
        Me.chkboxIncFilter.UseVisualStyleBackColor = False
        '
        'Label122
        '
        Me.Label122.BackColor = System.Drawing.Color.Transparent
        Me.Label122.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label122.ForeColor = System.Drawing.Color.Navy
        Me.Label122.Location = New System.Drawing.Point(8, 84)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(80, 16)
        Me.Label122.TabIndex = 323
        Me.Label122.Text = "Order Prog"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboxSOrdProg
        '
        Me.cboxSOrdProg.BackColor = System.Drawing.Color.Honeydew
        Me.cboxSOrdProg.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxSOrdProg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxSOrdProg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxSOrdProg.ItemHeight = 13
        Me.cboxSOrdProg.Location = New System.Drawing.Point(88, 84)
        Me.cboxSOrdProg.MaxLength = 25
        Me.cboxSOrdProg.Name = "cboxSOrdProg"
        Me.cboxSOrdProg.Size = New System.Drawing.Size(120, 21)
        Me.cboxSOrdProg.TabIndex = 322
        Me.cboxSOrdProg.Text = "ALL"
        '
        'cboxSOColour
        '
        Me.cboxSOColour.BackColor = System.Drawing.Color.Honeydew
        Me.cboxSOColour.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxSOColour.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxSOColour.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxSOColour.ItemHeight = 13
        Me.cboxSOColour.Location = New System.Drawing.Point(48, 192)
        Me.cboxSOColour.MaxLength = 25
        Me.cboxSOColour.Name = "cboxSOColour"
        Me.cboxSOColour.Size = New System.Drawing.Size(160, 21)
        Me.cboxSOColour.TabIndex = 317
        Me.cboxSOColour.Text = "ALL"
        '
        'cboxSOutlets
        '
        Me.cboxSOutlets.BackColor = System.Drawing.Color.Honeydew
        Me.cboxSOutlets.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxSOutlets.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxSOutlets.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxSOutlets.ItemHeight = 13
        Me.cboxSOutlets.Location = New System.Drawing.Point(48, 132)
        Me.cboxSOutlets.MaxLength = 25
        Me.cboxSOutlets.Name = "cboxSOutlets"
        Me.cboxSOutlets.Size = New System.Drawing.Size(160, 21)
        Me.cboxSOutlets.TabIndex = 310
        Me.cboxSOutlets.Text = "ALL"
        '
        'btnFindCustRef
        '
        Me.btnFindCustRef.BackColor = System.Drawing.Color.White
        Me.btnFindCustRef.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindCustRef.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindCustRef.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFindCustRef.Location = New System.Drawing.Point(184, 288)
        Me.btnFindCustRef.Name = "btnFindCustRef"
        Me.btnFindCustRef.Size = New System.Drawing.Size(25, 21)
        Me.btnFindCustRef.TabIndex = 321
        Me.btnFindCustRef.TabStop = False
        Me.btnFindCustRef.Text = "..."
        Me.btnFindCustRef.UseVisualStyleBackColor = False
        '
        'Label112
        '
        Me.Label112.BackColor = System.Drawing.Color.Transparent
        Me.Label112.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.ForeColor = System.Drawing.Color.Navy
        Me.Label112.Location = New System.Drawing.Point(0, 288)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(60, 16)
        Me.Label112.TabIndex = 319
        Me.Label112.Text = "Cust Ref"
        Me.Label112.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboxSOCustType
        '
        Me.cboxSOCustType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxSOCustType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxSOCustType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxSOCustType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxSOCustType.ItemHeight = 13
        Me.cboxSOCustType.Location = New System.Drawing.Point(8, 168)
        Me.cboxSOCustType.MaxLength = 25
        Me.cboxSOCustType.Name = "cboxSOCustType"
        Me.cboxSOCustType.Size = New System.Drawing.Size(200, 21)
        Me.cboxSOCustType.TabIndex = 315
        Me.cboxSOCustType.Text = "ALL"
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.Navy
        Me.Label73.Location = New System.Drawing.Point(8, 192)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(48, 16)
        Me.Label73.TabIndex = 318
        Me.Label73.Text = "Colour"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSO
        '
        Me.txtSO.BackColor = System.Drawing.Color.Honeydew
        Me.txtSO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSO.Location = New System.Drawing.Point(59, 264)
        Me.txtSO.MaxLength = 25
        Me.txtSO.Name = "txtSO"
        Me.txtSO.ReadOnly = True
        Me.txtSO.Size = New System.Drawing.Size(22, 21)
        Me.txtSO.TabIndex = 299
        Me.txtSO.TabStop = False
        Me.txtSO.Tag = ""
        Me.txtSO.Text = "SO"
        Me.txtSO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.Navy
        Me.Label72.Location = New System.Drawing.Point(8, 152)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(200, 16)
        Me.Label72.TabIndex = 316
        Me.Label72.Text = "Customer Type"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.Navy
        Me.Label71.Location = New System.Drawing.Point(8, 108)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(72, 16)
        Me.Label71.TabIndex = 313
        Me.Label71.Text = "Order Type"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboxSMainOrdType
        '
        Me.cboxSMainOrdType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxSMainOrdType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxSMainOrdType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxSMainOrdType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxSMainOrdType.ItemHeight = 13
        Me.cboxSMainOrdType.Location = New System.Drawing.Point(88, 108)
        Me.cboxSMainOrdType.MaxLength = 25
        Me.cboxSMainOrdType.Name = "cboxSMainOrdType"
        Me.cboxSMainOrdType.Size = New System.Drawing.Size(120, 21)
        Me.cboxSMainOrdType.TabIndex = 312
        Me.cboxSMainOrdType.Text = "ALL"
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Navy
        Me.Label70.Location = New System.Drawing.Point(8, 132)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(48, 16)
        Me.Label70.TabIndex = 311
        Me.Label70.Text = "Outlet"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnStartNew
        '
        Me.btnStartNew.BackColor = System.Drawing.Color.White
        Me.btnStartNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStartNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartNew.Image = CType(resources.GetObject("btnStartNew.Image"), System.Drawing.Image)
        Me.btnStartNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStartNew.Location = New System.Drawing.Point(8, 328)
        Me.btnStartNew.Name = "btnStartNew"
        Me.btnStartNew.Size = New System.Drawing.Size(200, 32)
        Me.btnStartNew.TabIndex = 309
        Me.btnStartNew.TabStop = False
        Me.btnStartNew.Text = "Start New Order"
        Me.btnStartNew.UseVisualStyleBackColor = False
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Navy
        Me.Label69.Location = New System.Drawing.Point(8, 60)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(80, 16)
        Me.Label69.TabIndex = 307
        Me.Label69.Text = "Order Status"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboxSOrdStatus
        '
        Me.cboxSOrdStatus.BackColor = System.Drawing.Color.Honeydew
        Me.cboxSOrdStatus.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxSOrdStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxSOrdStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxSOrdStatus.ItemHeight = 13
        Me.cboxSOrdStatus.Location = New System.Drawing.Point(88, 60)
        Me.cboxSOrdStatus.MaxLength = 25
        Me.cboxSOrdStatus.Name = "cboxSOrdStatus"
        Me.cboxSOrdStatus.Size = New System.Drawing.Size(120, 21)
        Me.cboxSOrdStatus.TabIndex = 306
        Me.cboxSOrdStatus.Text = "ALL"
        '
        'rbDelDate
        '
        Me.rbDelDate.AutoSize = True
        Me.rbDelDate.BackColor = System.Drawing.Color.Transparent
        Me.rbDelDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbDelDate.ForeColor = System.Drawing.Color.Navy
        Me.rbDelDate.Location = New System.Drawing.Point(112, 40)
        Me.rbDelDate.Name = "rbDelDate"
        Me.rbDelDate.Size = New System.Drawing.Size(101, 17)
        Me.rbDelDate.TabIndex = 305
        Me.rbDelDate.Text = "Delivery Date"
        Me.rbDelDate.UseVisualStyleBackColor = False
        '
        'rbOrdDate
        '
        Me.rbOrdDate.AutoSize = True
        Me.rbOrdDate.BackColor = System.Drawing.Color.Transparent
        Me.rbOrdDate.Checked = True
        Me.rbOrdDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbOrdDate.ForeColor = System.Drawing.Color.Navy
        Me.rbOrdDate.Location = New System.Drawing.Point(8, 40)
        Me.rbOrdDate.Name = "rbOrdDate"
        Me.rbOrdDate.Size = New System.Drawing.Size(86, 17)
        Me.rbOrdDate.TabIndex = 304
        Me.rbOrdDate.TabStop = True
        Me.rbOrdDate.Text = "Order Date"
        Me.rbOrdDate.UseVisualStyleBackColor = False
        '
        'btnFindSO
        '
        Me.btnFindSO.BackColor = System.Drawing.Color.White
        Me.btnFindSO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindSO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindSO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFindSO.Location = New System.Drawing.Point(184, 264)
        Me.btnFindSO.Name = "btnFindSO"
        Me.btnFindSO.Size = New System.Drawing.Size(25, 21)
        Me.btnFindSO.TabIndex = 302
        Me.btnFindSO.TabStop = False
        Me.btnFindSO.Text = "..."
        Me.btnFindSO.UseVisualStyleBackColor = False
        '
        'txtFindSO
        '
        Me.txtFindSO.BackColor = System.Drawing.Color.Honeydew
        Me.txtFindSO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindSO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindSO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindSO.Location = New System.Drawing.Point(80, 264)
        Me.txtFindSO.MaxLength = 12
        Me.txtFindSO.Name = "txtFindSO"
        Me.txtFindSO.Size = New System.Drawing.Size(105, 21)
        Me.txtFindSO.TabIndex = 301
        Me.txtFindSO.Tag = ""
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Navy
        Me.Label57.Location = New System.Drawing.Point(8, 264)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(53, 16)
        Me.Label57.TabIndex = 300
        Me.Label57.Text = "Find"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Navy
        Me.Label68.Location = New System.Drawing.Point(112, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(72, 16)
        Me.Label68.TabIndex = 283
        Me.Label68.Text = "Date To"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpSOTo
        '
        Me.dtpSOTo.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpSOTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpSOTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpSOTo.Location = New System.Drawing.Point(112, 16)
        Me.dtpSOTo.Name = "dtpSOTo"
        Me.dtpSOTo.Size = New System.Drawing.Size(96, 21)
        Me.dtpSOTo.TabIndex = 282
        Me.dtpSOTo.TabStop = False
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Navy
        Me.Label42.Location = New System.Drawing.Point(8, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(72, 16)
        Me.Label42.TabIndex = 281
        Me.Label42.Text = "Date From"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpSOFrom
        '
        Me.dtpSOFrom.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpSOFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpSOFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpSOFrom.Location = New System.Drawing.Point(8, 16)
        Me.dtpSOFrom.Name = "dtpSOFrom"
        Me.dtpSOFrom.Size = New System.Drawing.Size(96, 21)
        Me.dtpSOFrom.TabIndex = 280
        Me.dtpSOFrom.TabStop = False
        '
        'tpCustDetails
        '
        Me.tpCustDetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.tpCustDetails.Controls.Add(Me.lblCUSTADDID)
        Me.tpCustDetails.Controls.Add(Me.pCustDetails)
        Me.tpCustDetails.Controls.Add(Me.txtCustNo)
        Me.tpCustDetails.Controls.Add(Me.lblCustType)
        Me.tpCustDetails.Controls.Add(Me.txtSecCode)
        Me.tpCustDetails.Controls.Add(Me.Label108)
        Me.tpCustDetails.Controls.Add(Me.lblOUTLETID)
        Me.tpCustDetails.Controls.Add(Me.btnLUOutlets)
        Me.tpCustDetails.Controls.Add(Me.lblOutletDisc)
        Me.tpCustDetails.Controls.Add(Me.pPostCodes)
        Me.tpCustDetails.Controls.Add(Me.btnUpdateCust)
        Me.tpCustDetails.Controls.Add(Me.txtOutlet)
        Me.tpCustDetails.Controls.Add(Me.Label81)
        Me.tpCustDetails.Controls.Add(Me.txtLastModByDate)
        Me.tpCustDetails.Controls.Add(Me.txtAddedByDate)
        Me.tpCustDetails.Controls.Add(Me.txtLastModBy)
        Me.tpCustDetails.Controls.Add(Me.Label75)
        Me.tpCustDetails.Controls.Add(Me.txtAddedBy)
        Me.tpCustDetails.Controls.Add(Me.Label74)
        Me.tpCustDetails.Controls.Add(Me.lblCUSTID)
        Me.tpCustDetails.Controls.Add(Me.txtCustEmail)
        Me.tpCustDetails.Controls.Add(Me.Label63)
        Me.tpCustDetails.Controls.Add(Me.txtCustFaxNo)
        Me.tpCustDetails.Controls.Add(Me.Label62)
        Me.tpCustDetails.Controls.Add(Me.txtCustMobileNo)
        Me.tpCustDetails.Controls.Add(Me.Label61)
        Me.tpCustDetails.Controls.Add(Me.txtCustTelNo)
        Me.tpCustDetails.Controls.Add(Me.Label1)
        Me.tpCustDetails.Controls.Add(Me.btnCustRefSearch)
        Me.tpCustDetails.Controls.Add(Me.cboxContactTitle)
        Me.tpCustDetails.Controls.Add(Me.btnFind)
        Me.tpCustDetails.Controls.Add(Me.txtPostCode)
        Me.tpCustDetails.Controls.Add(Me.Label12)
        Me.tpCustDetails.Controls.Add(Me.txtCounty)
        Me.tpCustDetails.Controls.Add(Me.Label11)
        Me.tpCustDetails.Controls.Add(Me.txtTown)
        Me.tpCustDetails.Controls.Add(Me.Label10)
        Me.tpCustDetails.Controls.Add(Me.txtLocality)
        Me.tpCustDetails.Controls.Add(Me.Label9)
        Me.tpCustDetails.Controls.Add(Me.txtStreet)
        Me.tpCustDetails.Controls.Add(Me.Label8)
        Me.tpCustDetails.Controls.Add(Me.txtProperty)
        Me.tpCustDetails.Controls.Add(Me.Label7)
        Me.tpCustDetails.Controls.Add(Me.txtContactSurname)
        Me.tpCustDetails.Controls.Add(Me.Label6)
        Me.tpCustDetails.Controls.Add(Me.txtContactForename)
        Me.tpCustDetails.Controls.Add(Me.Label5)
        Me.tpCustDetails.Controls.Add(Me.Label4)
        Me.tpCustDetails.Controls.Add(Me.txtCustName)
        Me.tpCustDetails.Controls.Add(Me.Label2)
        Me.tpCustDetails.Controls.Add(Me.Label3)
        Me.tpCustDetails.Controls.Add(Me.txtCustRefNo)
        Me.tpCustDetails.Controls.Add(Me.btnAddNewCust)
        Me.tpCustDetails.Location = New System.Drawing.Point(4, 22)
        Me.tpCustDetails.Name = "tpCustDetails"
        Me.tpCustDetails.Size = New System.Drawing.Size(958, 570)
        Me.tpCustDetails.TabIndex = 0
        Me.tpCustDetails.Text = "Customer Details"
        Me.tpCustDetails.UseVisualStyleBackColor = True
        '
        'lblCUSTADDID
        '
        Me.lblCUSTADDID.BackColor = System.Drawing.Color.Transparent
        Me.lblCUSTADDID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCUSTADDID.ForeColor = System.Drawing.Color.Navy
        Me.lblCUSTADDID.Location = New System.Drawing.Point(320, 144)
        Me.lblCUSTADDID.Name = "lblCUSTADDID"
        Me.lblCUSTADDID.Size = New System.Drawing.Size(112, 24)
        Me.lblCUSTADDID.TabIndex = 314
        Me.lblCUSTADDID.Text = "0"
        Me.lblCUSTADDID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCUSTADDID.Visible = False
        '
        'pCustDetails
        '
        Me.pCustDetails.BackColor = System.Drawing.Color.MistyRose
        Me.pCustDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pCustDetails.Controls.Add(Me.lblCusts)
        Me.pCustDetails.Controls.Add(Me.btnUseCustDetails)
        Me.pCustDetails.Controls.Add(Me.btnCancelCustDetails)
        Me.pCustDetails.Controls.Add(Me.lviewCustDetails)
        Me.pCustDetails.Location = New System.Drawing.Point(456, 8)
        Me.pCustDetails.Name = "pCustDetails"
        Me.pCustDetails.Size = New System.Drawing.Size(480, 160)
        Me.pCustDetails.TabIndex = 279
        Me.pCustDetails.Visible = False
        '
        'lblCusts
        '
        Me.lblCusts.BackColor = System.Drawing.Color.Transparent
        Me.lblCusts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCusts.ForeColor = System.Drawing.Color.Navy
        Me.lblCusts.Location = New System.Drawing.Point(264, 120)
        Me.lblCusts.Name = "lblCusts"
        Me.lblCusts.Size = New System.Drawing.Size(208, 24)
        Me.lblCusts.TabIndex = 255
        Me.lblCusts.Text = "Records Found (0)"
        Me.lblCusts.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnUseCustDetails
        '
        Me.btnUseCustDetails.BackColor = System.Drawing.Color.White
        Me.btnUseCustDetails.Enabled = False
        Me.btnUseCustDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    End Sub

#End Region

End Class
