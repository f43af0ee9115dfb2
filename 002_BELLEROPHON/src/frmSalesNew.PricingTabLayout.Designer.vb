Partial Class frmSalesNew
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalesNew))
        '
        'chkboxIStore
        '
        Me.chkboxIStore.Location = New System.Drawing.Point(768, 112)
        Me.chkboxIStore.Name = "chkboxIStore"
        Me.chkboxIStore.Size = New System.Drawing.Size(140, 17)
        Me.chkboxIStore.TabIndex = 395
        Me.chkboxIStore.Text = "Deferred for Storage"
        Me.chkboxIStore.UseVisualStyleBackColor = False
        Me.chkboxIStore.Visible = False
        '
        'lblROUTEID
        '
        Me.lblROUTEID.BackColor = System.Drawing.Color.Transparent
        Me.lblROUTEID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblROUTEID.ForeColor = System.Drawing.Color.Navy
        Me.lblROUTEID.Location = New System.Drawing.Point(864, 16)
        Me.lblROUTEID.Name = "lblROUTEID"
        Me.lblROUTEID.Size = New System.Drawing.Size(96, 16)
        Me.lblROUTEID.TabIndex = 378
        Me.lblROUTEID.Text = "0"
        Me.lblROUTEID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblROUTEID.Visible = False
        '
        'pDelDates
        '
        Me.pDelDates.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pDelDates.Controls.Add(Me.btnCancelDelDates)
        Me.pDelDates.Controls.Add(Me.btnUseDate)
        Me.pDelDates.Controls.Add(Me.lblAvailDates)
        Me.pDelDates.Controls.Add(Me.lvAvailDates)
        Me.pDelDates.Location = New System.Drawing.Point(16, 72)
        Me.pDelDates.Name = "pDelDates"
        Me.pDelDates.Size = New System.Drawing.Size(120, 80)
        Me.pDelDates.TabIndex = 376
        Me.pDelDates.Visible = False
        '
        'btnCancelDelDates
        '
        Me.btnCancelDelDates.BackColor = System.Drawing.Color.White
        Me.btnCancelDelDates.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelDelDates.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelDelDates.Image = CType(resources.GetObject("btnCancelDelDates.Image"), System.Drawing.Image)
        Me.btnCancelDelDates.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelDelDates.Location = New System.Drawing.Point(128, 120)
        Me.btnCancelDelDates.Name = "btnCancelDelDates"
        Me.btnCancelDelDates.Size = New System.Drawing.Size(88, 32)
        Me.btnCancelDelDates.TabIndex = 257
        Me.btnCancelDelDates.TabStop = False
        Me.btnCancelDelDates.Text = "Cancel"
        Me.btnCancelDelDates.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelDelDates.UseVisualStyleBackColor = False
        '
        'btnUseDate
        '
        Me.btnUseDate.BackColor = System.Drawing.Color.White
        Me.btnUseDate.Enabled = False
        Me.btnUseDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUseDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUseDate.Image = CType(resources.GetObject("btnUseDate.Image"), System.Drawing.Image)
        Me.btnUseDate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUseDate.Location = New System.Drawing.Point(24, 120)
        Me.btnUseDate.Name = "btnUseDate"
        Me.btnUseDate.Size = New System.Drawing.Size(88, 32)
        Me.btnUseDate.TabIndex = 256
        Me.btnUseDate.TabStop = False
        Me.btnUseDate.Text = "Use Date"
        Me.btnUseDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUseDate.UseVisualStyleBackColor = False
        '
        'lblAvailDates
        '
        Me.lblAvailDates.BackColor = System.Drawing.Color.Transparent
        Me.lblAvailDates.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblAvailDates.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvailDates.ForeColor = System.Drawing.Color.Navy
        Me.lblAvailDates.Location = New System.Drawing.Point(0, 0)
        Me.lblAvailDates.Name = "lblAvailDates"
        Me.lblAvailDates.Size = New System.Drawing.Size(118, 16)
        Me.lblAvailDates.TabIndex = 252
        Me.lblAvailDates.Text = "Please Choose from the below Dates"
        Me.lblAvailDates.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvAvailDates
        '
        Me.lvAvailDates.BackColor = System.Drawing.Color.White
        Me.lvAvailDates.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvAvailDates.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader32, Me.ColumnHeader62, Me.ColumnHeader63, Me.ColumnHeader64, Me.ColumnHeader65, Me.ColumnHeader66, Me.ColumnHeader67})
        Me.lvAvailDates.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvAvailDates.ForeColor = System.Drawing.Color.Black
        Me.lvAvailDates.FullRowSelect = True
        Me.lvAvailDates.GridLines = True
        Me.lvAvailDates.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvAvailDates.HideSelection = False
        Me.lvAvailDates.Location = New System.Drawing.Point(0, 16)
        Me.lvAvailDates.MultiSelect = False
        Me.lvAvailDates.Name = "lvAvailDates"
        Me.lvAvailDates.Size = New System.Drawing.Size(288, 96)
        Me.lvAvailDates.TabIndex = 251
        Me.lvAvailDates.TabStop = False
        Me.lvAvailDates.UseCompatibleStateImageBehavior = False
        Me.lvAvailDates.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "Available Dates"
        Me.ColumnHeader32.Width = 175
        '
        'ColumnHeader62
        '
        Me.ColumnHeader62.Text = "ID"
        Me.ColumnHeader62.Width = 0
        '
        'ColumnHeader63
        '
        Me.ColumnHeader63.Text = "Route Name"
        Me.ColumnHeader63.Width = 125
        '
        'ColumnHeader64
        '
        Me.ColumnHeader64.Text = "Capacity"
        Me.ColumnHeader64.Width = 55
        '
        'ColumnHeader65
        '
        Me.ColumnHeader65.Text = "Used"
        Me.ColumnHeader65.Width = 40
        '
        'ColumnHeader66
        '
        Me.ColumnHeader66.Text = "Free"
        Me.ColumnHeader66.Width = 40
        '
        'ColumnHeader67
        '
        Me.ColumnHeader67.Text = "ROUTEID"
        '
        'cbOverride
        '
        Me.cbOverride.AutoSize = True
        Me.cbOverride.Location = New System.Drawing.Point(921, 168)
        Me.cbOverride.Name = "cbOverride"
        Me.cbOverride.Size = New System.Drawing.Size(15, 14)
        Me.cbOverride.TabIndex = 394
        Me.cbOverride.UseVisualStyleBackColor = True
        Me.cbOverride.Visible = False
        '
        'pCollectDate
        '
        Me.pCollectDate.BackColor = System.Drawing.Color.Transparent
        Me.pCollectDate.Controls.Add(Me.btnChgCollDate)
        Me.pCollectDate.Controls.Add(Me.txtCollectDate)
        Me.pCollectDate.Controls.Add(Me.Label78)
        Me.pCollectDate.Location = New System.Drawing.Point(674, 160)
        Me.pCollectDate.Name = "pCollectDate"
        Me.pCollectDate.Size = New System.Drawing.Size(208, 32)
        Me.pCollectDate.TabIndex = 393
        Me.pCollectDate.Visible = False
        '
        'btnChgCollDate
        '
        Me.btnChgCollDate.BackColor = System.Drawing.Color.White
        Me.btnChgCollDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChgCollDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChgCollDate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnChgCollDate.Location = New System.Drawing.Point(174, 8)
        Me.btnChgCollDate.Name = "btnChgCollDate"
        Me.btnChgCollDate.Size = New System.Drawing.Size(25, 21)
        Me.btnChgCollDate.TabIndex = 393
        Me.btnChgCollDate.Text = "..."
        Me.btnChgCollDate.UseVisualStyleBackColor = False
        '
        'txtCollectDate
        '
        Me.txtCollectDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtCollectDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCollectDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCollectDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCollectDate.Location = New System.Drawing.Point(96, 8)
        Me.txtCollectDate.MaxLength = 0
        Me.txtCollectDate.Name = "txtCollectDate"
        Me.txtCollectDate.ReadOnly = True
        Me.txtCollectDate.Size = New System.Drawing.Size(79, 21)
        Me.txtCollectDate.TabIndex = 392
        Me.txtCollectDate.TabStop = False
        Me.txtCollectDate.Tag = ""
        '
        'Label78
        '
        Me.Label78.BackColor = System.Drawing.Color.Transparent
        Me.Label78.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.Navy
        Me.Label78.Location = New System.Drawing.Point(0, 8)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(96, 24)
        Me.Label78.TabIndex = 391
        Me.Label78.Text = "Collection Date"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblORDSTATID
        '
        Me.lblORDSTATID.BackColor = System.Drawing.Color.Transparent
        Me.lblORDSTATID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblORDSTATID.ForeColor = System.Drawing.Color.Navy
        Me.lblORDSTATID.Location = New System.Drawing.Point(864, 32)
        Me.lblORDSTATID.Name = "lblORDSTATID"
        Me.lblORDSTATID.Size = New System.Drawing.Size(96, 16)
        Me.lblORDSTATID.TabIndex = 389
        Me.lblORDSTATID.Text = "0"
        Me.lblORDSTATID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblORDSTATID.Visible = False
        '
        'Label114
        '
        Me.Label114.BackColor = System.Drawing.Color.Transparent
        Me.Label114.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.ForeColor = System.Drawing.Color.Navy
        Me.Label114.Location = New System.Drawing.Point(800, 16)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(80, 16)
        Me.Label114.TabIndex = 388
        Me.Label114.Text = "Margin %"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMarginPer
        '
        Me.txtMarginPer.BackColor = System.Drawing.Color.MistyRose
        Me.txtMarginPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMarginPer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMarginPer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtMarginPer.Location = New System.Drawing.Point(816, 32)
        Me.txtMarginPer.MaxLength = 11
        Me.txtMarginPer.Name = "txtMarginPer"
        Me.txtMarginPer.ReadOnly = True
        Me.txtMarginPer.Size = New System.Drawing.Size(48, 21)
        Me.txtMarginPer.TabIndex = 387
        Me.txtMarginPer.Tag = ""
        Me.txtMarginPer.Text = "0.00"
        '
        'Label113
        '
        Me.Label113.BackColor = System.Drawing.Color.Transparent
        Me.Label113.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.ForeColor = System.Drawing.Color.Navy
        Me.Label113.Location = New System.Drawing.Point(720, 16)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(80, 16)
        Me.Label113.TabIndex = 386
        Me.Label113.Text = "Margin"
        Me.Label113.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMargin
        '
        Me.txtMargin.BackColor = System.Drawing.Color.MistyRose
        Me.txtMargin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMargin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMargin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtMargin.Location = New System.Drawing.Point(720, 32)
        Me.txtMargin.MaxLength = 11
        Me.txtMargin.Name = "txtMargin"
        Me.txtMargin.ReadOnly = True
        Me.txtMargin.Size = New System.Drawing.Size(80, 21)
        Me.txtMargin.TabIndex = 385
        Me.txtMargin.Tag = ""
        Me.txtMargin.Text = "0.00"
        '
        'Label110
        '
        Me.Label110.BackColor = System.Drawing.Color.Transparent
        Me.Label110.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.ForeColor = System.Drawing.Color.Navy
        Me.Label110.Location = New System.Drawing.Point(224, 16)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(96, 16)
        Me.Label110.TabIndex = 384
        Me.Label110.Text = "Non VAT Appl"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboxNonVATAppl
        '
        Me.cboxNonVATAppl.BackColor = System.Drawing.Color.MistyRose
        Me.cboxNonVATAppl.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxNonVATAppl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxNonVATAppl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxNonVATAppl.ItemHeight = 13
        Me.cboxNonVATAppl.Location = New System.Drawing.Point(232, 56)
        Me.cboxNonVATAppl.MaxLength = 25
        Me.cboxNonVATAppl.Name = "cboxNonVATAppl"
        Me.cboxNonVATAppl.Size = New System.Drawing.Size(80, 21)
        Me.cboxNonVATAppl.TabIndex = 383
        Me.cboxNonVATAppl.TabStop = False
        '
        'txtNonVATAppl
        '
        Me.txtNonVATAppl.BackColor = System.Drawing.Color.Honeydew
        Me.txtNonVATAppl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNonVATAppl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNonVATAppl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNonVATAppl.Location = New System.Drawing.Point(232, 32)
        Me.txtNonVATAppl.MaxLength = 11
        Me.txtNonVATAppl.Name = "txtNonVATAppl"
        Me.txtNonVATAppl.Size = New System.Drawing.Size(80, 21)
        Me.txtNonVATAppl.TabIndex = 382
        Me.txtNonVATAppl.TabStop = False
        Me.txtNonVATAppl.Text = "0.00"
        '
        'txtOverrideVAT
        '
        Me.txtOverrideVAT.BackColor = System.Drawing.Color.Honeydew
        Me.txtOverrideVAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOverrideVAT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOverrideVAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOverrideVAT.Location = New System.Drawing.Point(232, 168)
        Me.txtOverrideVAT.MaxLength = 11
        Me.txtOverrideVAT.Name = "txtOverrideVAT"
        Me.txtOverrideVAT.Size = New System.Drawing.Size(80, 21)
        Me.txtOverrideVAT.TabIndex = 379
        Me.txtOverrideVAT.Tag = ""
        Me.txtOverrideVAT.Text = "0.00"
        Me.txtOverrideVAT.Visible = False
        '
        'chkOverrideVAT
        '
        Me.chkOverrideVAT.AutoSize = True
        Me.chkOverrideVAT.BackColor = System.Drawing.Color.Transparent
        Me.chkOverrideVAT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOverrideVAT.ForeColor = System.Drawing.Color.Navy
        Me.chkOverrideVAT.Location = New System.Drawing.Point(224, 152)
        Me.chkOverrideVAT.Name = "chkOverrideVAT"
        Me.chkOverrideVAT.Size = New System.Drawing.Size(97, 17)
        Me.chkOverrideVAT.TabIndex = 381
        Me.chkOverrideVAT.Text = "Override VAT"
        Me.chkOverrideVAT.UseVisualStyleBackColor = False
        '
        'btnClearActDate
        '
        Me.btnClearActDate.BackColor = System.Drawing.Color.White
        Me.btnClearActDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearActDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearActDate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearActDate.Location = New System.Drawing.Point(880, 136)
        Me.btnClearActDate.Name = "btnClearActDate"
        Me.btnClearActDate.Size = New System.Drawing.Size(48, 21)
        Me.btnClearActDate.TabIndex = 377
        Me.btnClearActDate.Text = "Clear"
        Me.btnClearActDate.UseVisualStyleBackColor = False
        Me.btnClearActDate.Visible = False
        '
        'btnGetDelDates
        '
        Me.btnGetDelDates.BackColor = System.Drawing.Color.White
        Me.btnGetDelDates.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGetDelDates.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGetDelDates.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGetDelDates.Location = New System.Drawing.Point(848, 136)
        Me.btnGetDelDates.Name = "btnGetDelDates"
        Me.btnGetDelDates.Size = New System.Drawing.Size(25, 21)
        Me.btnGetDelDates.TabIndex = 375
        Me.btnGetDelDates.Text = "..."
        Me.btnGetDelDates.UseVisualStyleBackColor = False
        Me.btnGetDelDates.Visible = False
        '
        'txtActDelDate
        '
        Me.txtActDelDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtActDelDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtActDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActDelDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtActDelDate.Location = New System.Drawing.Point(770, 136)
        Me.txtActDelDate.MaxLength = 0
        Me.txtActDelDate.Name = "txtActDelDate"
        Me.txtActDelDate.ReadOnly = True
        Me.txtActDelDate.Size = New System.Drawing.Size(79, 21)
        Me.txtActDelDate.TabIndex = 374
        Me.txtActDelDate.TabStop = False
        Me.txtActDelDate.Tag = ""
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Navy
        Me.Label58.Location = New System.Drawing.Point(689, 138)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(88, 16)
        Me.Label58.TabIndex = 373
        Me.Label58.Text = "Delivery Date"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label109
        '
        Me.Label109.BackColor = System.Drawing.Color.Transparent
        Me.Label109.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.ForeColor = System.Drawing.Color.Navy
        Me.Label109.Location = New System.Drawing.Point(576, 80)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(96, 16)
        Me.Label109.TabIndex = 372
        Me.Label109.Text = "Solid Surfaces"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboxVATSolidSurf
        '
        Me.cboxVATSolidSurf.BackColor = System.Drawing.Color.MistyRose
        Me.cboxVATSolidSurf.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxVATSolidSurf.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxVATSolidSurf.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxVATSolidSurf.ItemHeight = 13
        Me.cboxVATSolidSurf.Location = New System.Drawing.Point(584, 120)
        Me.cboxVATSolidSurf.MaxLength = 25
        Me.cboxVATSolidSurf.Name = "cboxVATSolidSurf"
        Me.cboxVATSolidSurf.Size = New System.Drawing.Size(80, 21)
        Me.cboxVATSolidSurf.TabIndex = 371
        Me.cboxVATSolidSurf.TabStop = False
        '
        'txtSolidSurf
        '
        Me.txtSolidSurf.BackColor = System.Drawing.Color.Honeydew
        Me.txtSolidSurf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSolidSurf.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSolidSurf.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSolidSurf.Location = New System.Drawing.Point(584, 96)
        Me.txtSolidSurf.MaxLength = 11
        Me.txtSolidSurf.Name = "txtSolidSurf"
        Me.txtSolidSurf.Size = New System.Drawing.Size(80, 21)
        Me.txtSolidSurf.TabIndex = 370
        Me.txtSolidSurf.Tag = ""
        Me.txtSolidSurf.Text = "0.00"
        '
        'btnLUOrderProgress
        '
        Me.btnLUOrderProgress.BackColor = System.Drawing.Color.White
        Me.btnLUOrderProgress.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUOrderProgress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUOrderProgress.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUOrderProgress.Location = New System.Drawing.Point(928, 88)
        Me.btnLUOrderProgress.Name = "btnLUOrderProgress"
        Me.btnLUOrderProgress.Size = New System.Drawing.Size(25, 21)
        Me.btnLUOrderProgress.TabIndex = 369
        Me.btnLUOrderProgress.Text = "..."
        Me.btnLUOrderProgress.UseVisualStyleBackColor = False
        '
        'txtOrdProgress
        '
        Me.txtOrdProgress.BackColor = System.Drawing.Color.MistyRose
        Me.txtOrdProgress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrdProgress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdProgress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrdProgress.Location = New System.Drawing.Point(768, 88)
        Me.txtOrdProgress.MaxLength = 0
        Me.txtOrdProgress.Name = "txtOrdProgress"
        Me.txtOrdProgress.Size = New System.Drawing.Size(161, 21)
        Me.txtOrdProgress.TabIndex = 368
        Me.txtOrdProgress.Tag = ""
        '
        'btnLUOrderStatus
        '
        Me.btnLUOrderStatus.BackColor = System.Drawing.Color.White
        Me.btnLUOrderStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUOrderStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUOrderStatus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUOrderStatus.Location = New System.Drawing.Point(928, 64)
        Me.btnLUOrderStatus.Name = "btnLUOrderStatus"
        Me.btnLUOrderStatus.Size = New System.Drawing.Size(25, 21)
        Me.btnLUOrderStatus.TabIndex = 367
        Me.btnLUOrderStatus.Text = "..."
        Me.btnLUOrderStatus.UseVisualStyleBackColor = False
        '
        'txtOrdStatus
        '
        Me.txtOrdStatus.BackColor = System.Drawing.Color.Honeydew
        Me.txtOrdStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrdStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrdStatus.Location = New System.Drawing.Point(768, 64)
        Me.txtOrdStatus.MaxLength = 0
        Me.txtOrdStatus.Name = "txtOrdStatus"
        Me.txtOrdStatus.Size = New System.Drawing.Size(161, 21)
        Me.txtOrdStatus.TabIndex = 366
        Me.txtOrdStatus.Tag = ""
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Navy
        Me.Label59.Location = New System.Drawing.Point(672, 88)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(96, 16)
        Me.Label59.TabIndex = 365
        Me.Label59.Text = "Order Progress"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Navy
        Me.Label60.Location = New System.Drawing.Point(672, 64)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(96, 16)
        Me.Label60.TabIndex = 364
        Me.Label60.Text = "Order Status"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRefreshPrices
        '
        Me.btnRefreshPrices.BackColor = System.Drawing.Color.White
        Me.btnRefreshPrices.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshPrices.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshPrices.Image = CType(resources.GetObject("btnRefreshPrices.Image"), System.Drawing.Image)
        Me.btnRefreshPrices.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshPrices.Location = New System.Drawing.Point(552, 155)
        Me.btnRefreshPrices.Name = "btnRefreshPrices"
        Me.btnRefreshPrices.Size = New System.Drawing.Size(112, 34)
        Me.btnRefreshPrices.TabIndex = 363
        Me.btnRefreshPrices.TabStop = False
        Me.btnRefreshPrices.Text = "Refresh Item Prices"
        Me.btnRefreshPrices.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefreshPrices.UseVisualStyleBackColor = False
        '
        'txtInvGTot
        '
        Me.txtInvGTot.BackColor = System.Drawing.Color.MistyRose
        Me.txtInvGTot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInvGTot.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInvGTot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtInvGTot.Location = New System.Drawing.Point(328, 168)
        Me.txtInvGTot.MaxLength = 0
        Me.txtInvGTot.Name = "txtInvGTot"
        Me.txtInvGTot.ReadOnly = True
        Me.txtInvGTot.Size = New System.Drawing.Size(80, 21)
        Me.txtInvGTot.TabIndex = 289
        Me.txtInvGTot.TabStop = False
        '
        'txtInvVAT
        '
        Me.txtInvVAT.BackColor = System.Drawing.Color.MistyRose
        Me.txtInvVAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInvVAT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInvVAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtInvVAT.Location = New System.Drawing.Point(144, 168)
        Me.txtInvVAT.MaxLength = 11
        Me.txtInvVAT.Name = "txtInvVAT"
        Me.txtInvVAT.ReadOnly = True
        Me.txtInvVAT.Size = New System.Drawing.Size(80, 21)
        Me.txtInvVAT.TabIndex = 289
        Me.txtInvVAT.TabStop = False
        '
        'Label106
        '
        Me.Label106.BackColor = System.Drawing.Color.Transparent
        Me.Label106.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.ForeColor = System.Drawing.Color.Navy
        Me.Label106.Location = New System.Drawing.Point(320, 152)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(88, 17)
        Me.Label106.TabIndex = 288
        Me.Label106.Text = "Grand Total"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label105
        '
        Me.Label105.BackColor = System.Drawing.Color.Transparent
        Me.Label105.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.ForeColor = System.Drawing.Color.Navy
        Me.Label105.Location = New System.Drawing.Point(144, 152)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(80, 17)
        Me.Label105.TabIndex = 288
        Me.Label105.Text = "Calc VAT"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label104
        '
        Me.Label104.BackColor = System.Drawing.Color.Transparent
        Me.Label104.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.ForeColor = System.Drawing.Color.Navy
        Me.Label104.Location = New System.Drawing.Point(56, 152)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(80, 16)
        Me.Label104.TabIndex = 288
        Me.Label104.Text = "Total"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.White
        Me.Label86.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label86.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.Black
        Me.Label86.Location = New System.Drawing.Point(0, 0)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(958, 16)
        Me.Label86.TabIndex = 362
        Me.Label86.Text = "INVOICE DETAILS"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtInvTot
        '
        Me.txtInvTot.BackColor = System.Drawing.Color.MistyRose
        Me.txtInvTot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInvTot.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInvTot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtInvTot.Location = New System.Drawing.Point(56, 168)
        Me.txtInvTot.MaxLength = 0
        Me.txtInvTot.Name = "txtInvTot"
        Me.txtInvTot.ReadOnly = True
        Me.txtInvTot.Size = New System.Drawing.Size(80, 21)
        Me.txtInvTot.TabIndex = 289
        Me.txtInvTot.TabStop = False
        '
        'btnUpdatePricing
        '
        Me.btnUpdatePricing.BackColor = System.Drawing.Color.White
        Me.btnUpdatePricing.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdatePricing.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdatePricing.Image = CType(resources.GetObject("btnUpdatePricing.Image"), System.Drawing.Image)
        Me.btnUpdatePricing.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdatePricing.Location = New System.Drawing.Point(416, 155)
        Me.btnUpdatePricing.Name = "btnUpdatePricing"
        Me.btnUpdatePricing.Size = New System.Drawing.Size(128, 34)
        Me.btnUpdatePricing.TabIndex = 361
        Me.btnUpdatePricing.TabStop = False
        Me.btnUpdatePricing.Text = "Update Invoice Details"
        Me.btnUpdatePricing.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdatePricing.UseVisualStyleBackColor = False
        '
        'Label100
        '
        Me.Label100.BackColor = System.Drawing.Color.Transparent
        Me.Label100.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.ForeColor = System.Drawing.Color.Navy
        Me.Label100.Location = New System.Drawing.Point(496, 80)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(80, 16)
        Me.Label100.TabIndex = 359
        Me.Label100.Text = "Covering"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label99
        '
        Me.Label99.BackColor = System.Drawing.Color.Transparent
        Me.Label99.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.ForeColor = System.Drawing.Color.Navy
        Me.Label99.Location = New System.Drawing.Point(404, 80)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(88, 16)
        Me.Label99.TabIndex = 358
        Me.Label99.Text = "Loading Out"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.Color.Transparent
        Me.Label98.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.Navy
        Me.Label98.Location = New System.Drawing.Point(312, 80)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(104, 16)
        Me.Label98.TabIndex = 357
        Me.Label98.Text = "Carri/Del"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label97
        '
        Me.Label97.BackColor = System.Drawing.Color.Transparent
        Me.Label97.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.ForeColor = System.Drawing.Color.Navy
        Me.Label97.Location = New System.Drawing.Point(232, 80)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(80, 16)
        Me.Label97.TabIndex = 356
        Me.Label97.Text = "Part P"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label96
        '
        Me.Label96.BackColor = System.Drawing.Color.Transparent
        Me.Label96.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ForeColor = System.Drawing.Color.Navy
        Me.Label96.Location = New System.Drawing.Point(128, 80)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(104, 16)
        Me.Label96.TabIndex = 355
        Me.Label96.Text = "Floor Fitting"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label94
        '
        Me.Label94.BackColor = System.Drawing.Color.Transparent
        Me.Label94.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.Navy
        Me.Label94.Location = New System.Drawing.Point(584, 16)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(80, 16)
        Me.Label94.TabIndex = 353
        Me.Label94.Text = "Env Charge"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label93
        '
        Me.Label93.BackColor = System.Drawing.Color.Transparent
        Me.Label93.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.Navy
        Me.Label93.Location = New System.Drawing.Point(496, 16)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(80, 16)
        Me.Label93.TabIndex = 352
        Me.Label93.Text = "Floor"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label92
        '
        Me.Label92.BackColor = System.Drawing.Color.Transparent
        Me.Label92.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.ForeColor = System.Drawing.Color.Navy
        Me.Label92.Location = New System.Drawing.Point(408, 16)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(80, 16)
        Me.Label92.TabIndex = 351
        Me.Label92.Text = "Fitting"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label91
        '
        Me.Label91.BackColor = System.Drawing.Color.Transparent
        Me.Label91.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.Navy
        Me.Label91.Location = New System.Drawing.Point(320, 16)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(80, 16)
        Me.Label91.TabIndex = 350
        Me.Label91.Text = "Tiling"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label90
        '
        Me.Label90.BackColor = System.Drawing.Color.Transparent
        Me.Label90.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.ForeColor = System.Drawing.Color.Navy
        Me.Label90.Location = New System.Drawing.Point(144, 16)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(80, 16)
        Me.Label90.TabIndex = 349
        Me.Label90.Text = "VAT Appl"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.Transparent
        Me.Label89.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.ForeColor = System.Drawing.Color.Navy
        Me.Label89.Location = New System.Drawing.Point(56, 16)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(80, 16)
        Me.Label89.TabIndex = 348
        Me.Label89.Text = "Furniture"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboxVATCover
        '
        Me.cboxVATCover.BackColor = System.Drawing.Color.MistyRose
        Me.cboxVATCover.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxVATCover.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxVATCover.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxVATCover.ItemHeight = 13
        Me.cboxVATCover.Location = New System.Drawing.Point(496, 120)
        Me.cboxVATCover.MaxLength = 25
        Me.cboxVATCover.Name = "cboxVATCover"
        Me.cboxVATCover.Size = New System.Drawing.Size(80, 21)
        Me.cboxVATCover.TabIndex = 347
        Me.cboxVATCover.TabStop = False
        '
        'txtCover
        '
        Me.txtCover.BackColor = System.Drawing.Color.Honeydew
        Me.txtCover.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCover.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCover.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCover.Location = New System.Drawing.Point(496, 96)
        Me.txtCover.MaxLength = 11
        Me.txtCover.Name = "txtCover"
        Me.txtCover.Size = New System.Drawing.Size(80, 21)
        Me.txtCover.TabIndex = 346
        Me.txtCover.Tag = ""
        Me.txtCover.Text = "0.00"
        '
        'cboxVATLoad
        '
        Me.cboxVATLoad.BackColor = System.Drawing.Color.MistyRose
        Me.cboxVATLoad.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxVATLoad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxVATLoad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxVATLoad.ItemHeight = 13
        Me.cboxVATLoad.Location = New System.Drawing.Point(408, 120)
        Me.cboxVATLoad.MaxLength = 25
        Me.cboxVATLoad.Name = "cboxVATLoad"
        Me.cboxVATLoad.Size = New System.Drawing.Size(80, 21)
        Me.cboxVATLoad.TabIndex = 345
        Me.cboxVATLoad.TabStop = False
        '
        'txtLoad
        '
        Me.txtLoad.BackColor = System.Drawing.Color.Honeydew
        Me.txtLoad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLoad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLoad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtLoad.Location = New System.Drawing.Point(408, 96)
        Me.txtLoad.MaxLength = 11
        Me.txtLoad.Name = "txtLoad"
        Me.txtLoad.Size = New System.Drawing.Size(80, 21)
        Me.txtLoad.TabIndex = 344
        Me.txtLoad.Tag = ""
        Me.txtLoad.Text = "0.00"
        '
        'cboxVATCarri
        '
        Me.cboxVATCarri.BackColor = System.Drawing.Color.MistyRose
        Me.cboxVATCarri.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxVATCarri.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxVATCarri.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxVATCarri.ItemHeight = 13
        Me.cboxVATCarri.Location = New System.Drawing.Point(320, 120)
        Me.cboxVATCarri.MaxLength = 25
        Me.cboxVATCarri.Name = "cboxVATCarri"
        Me.cboxVATCarri.Size = New System.Drawing.Size(80, 21)
        Me.cboxVATCarri.TabIndex = 343
        Me.cboxVATCarri.TabStop = False
        '
        'txtCarri
        '
        Me.txtCarri.BackColor = System.Drawing.Color.Honeydew
        Me.txtCarri.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCarri.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCarri.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCarri.Location = New System.Drawing.Point(320, 96)
        Me.txtCarri.MaxLength = 11
        Me.txtCarri.Name = "txtCarri"
        Me.txtCarri.Size = New System.Drawing.Size(80, 21)
        Me.txtCarri.TabIndex = 342
        Me.txtCarri.Tag = ""
        Me.txtCarri.Text = "0.00"
        '
        'cboxVATPartP
        '
        Me.cboxVATPartP.BackColor = System.Drawing.Color.MistyRose
        Me.cboxVATPartP.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxVATPartP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxVATPartP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxVATPartP.ItemHeight = 13
        Me.cboxVATPartP.Location = New System.Drawing.Point(232, 120)
        Me.cboxVATPartP.MaxLength = 25
        Me.cboxVATPartP.Name = "cboxVATPartP"
        Me.cboxVATPartP.Size = New System.Drawing.Size(80, 21)
        Me.cboxVATPartP.TabIndex = 341
        Me.cboxVATPartP.TabStop = False
        '
        'txtPartP
        '
        Me.txtPartP.BackColor = System.Drawing.Color.Honeydew
        Me.txtPartP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPartP.Location = New System.Drawing.Point(232, 96)
        Me.txtPartP.MaxLength = 11
        Me.txtPartP.Name = "txtPartP"
        Me.txtPartP.Size = New System.Drawing.Size(80, 21)
        Me.txtPartP.TabIndex = 340
        Me.txtPartP.Tag = ""
        Me.txtPartP.Text = "0.00"
        '
        'cboxVATFloorFit
        '
        Me.cboxVATFloorFit.BackColor = System.Drawing.Color.MistyRose
        Me.cboxVATFloorFit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxVATFloorFit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxVATFloorFit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxVATFloorFit.ItemHeight = 13
        Me.cboxVATFloorFit.Location = New System.Drawing.Point(144, 120)
        Me.cboxVATFloorFit.MaxLength = 25
        Me.cboxVATFloorFit.Name = "cboxVATFloorFit"
        Me.cboxVATFloorFit.Size = New System.Drawing.Size(80, 21)
        Me.cboxVATFloorFit.TabIndex = 339
        Me.cboxVATFloorFit.TabStop = False
        '
        'txtFloorFit
        '
        Me.txtFloorFit.BackColor = System.Drawing.Color.Honeydew
        Me.txtFloorFit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFloorFit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFloorFit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFloorFit.Location = New System.Drawing.Point(144, 96)
        Me.txtFloorFit.MaxLength = 11
        Me.txtFloorFit.Name = "txtFloorFit"
        Me.txtFloorFit.Size = New System.Drawing.Size(80, 21)
        Me.txtFloorFit.TabIndex = 338
        Me.txtFloorFit.Tag = ""
        Me.txtFloorFit.Text = "0.00"
        '
        'cboxVATTileFit
        '
        Me.cboxVATTileFit.BackColor = System.Drawing.Color.MistyRose
        Me.cboxVATTileFit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxVATTileFit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxVATTileFit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxVATTileFit.ItemHeight = 13
        Me.cboxVATTileFit.Location = New System.Drawing.Point(56, 120)
        Me.cboxVATTileFit.MaxLength = 25
        Me.cboxVATTileFit.Name = "cboxVATTileFit"
        Me.cboxVATTileFit.Size = New System.Drawing.Size(80, 21)
        Me.cboxVATTileFit.TabIndex = 337
        Me.cboxVATTileFit.TabStop = False
        '
        'txtTileFit
        '
        Me.txtTileFit.BackColor = System.Drawing.Color.Honeydew
        Me.txtTileFit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTileFit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTileFit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTileFit.Location = New System.Drawing.Point(56, 96)
        Me.txtTileFit.MaxLength = 11
        Me.txtTileFit.Name = "txtTileFit"
        Me.txtTileFit.Size = New System.Drawing.Size(80, 21)
        Me.txtTileFit.TabIndex = 336
        Me.txtTileFit.Tag = ""
        Me.txtTileFit.Text = "0.00"
        '
        'cboxVATEnv
        '
        Me.cboxVATEnv.BackColor = System.Drawing.Color.MistyRose
        Me.cboxVATEnv.FlatStyle = System.Windows.Forms.FlatStyle.Popup

    End Sub

End Class
