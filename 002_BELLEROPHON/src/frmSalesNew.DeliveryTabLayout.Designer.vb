Partial Class frmSalesNew
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalesNew))
        Me.btnCancelDelDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelDelDetails.Image = CType(resources.GetObject("btnCancelDelDetails.Image"), System.Drawing.Image)
        Me.btnCancelDelDetails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelDelDetails.Location = New System.Drawing.Point(144, 120)
        Me.btnCancelDelDetails.Name = "btnCancelDelDetails"
        Me.btnCancelDelDetails.Size = New System.Drawing.Size(104, 32)
        Me.btnCancelDelDetails.TabIndex = 252
        Me.btnCancelDelDetails.TabStop = False
        Me.btnCancelDelDetails.Text = "Cancel"
        Me.btnCancelDelDetails.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelDelDetails.UseVisualStyleBackColor = False
        '
        'lviewDelDetails
        '
        Me.lviewDelDetails.BackColor = System.Drawing.Color.MistyRose
        Me.lviewDelDetails.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewDelDetails.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lviewDelDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewDelDetails.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewDelDetails.FullRowSelect = True
        Me.lviewDelDetails.GridLines = True
        Me.lviewDelDetails.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewDelDetails.HideSelection = False
        Me.lviewDelDetails.Location = New System.Drawing.Point(0, 0)
        Me.lviewDelDetails.MultiSelect = False
        Me.lviewDelDetails.Name = "lviewDelDetails"
        Me.lviewDelDetails.Size = New System.Drawing.Size(480, 120)
        Me.lviewDelDetails.TabIndex = 250
        Me.lviewDelDetails.TabStop = False
        Me.lviewDelDetails.UseCompatibleStateImageBehavior = False
        Me.lviewDelDetails.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "SYSID"
        Me.ColumnHeader16.Width = 0
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Customer No"
        Me.ColumnHeader17.Width = 80
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Account No"
        Me.ColumnHeader18.Width = 80
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Name"
        Me.ColumnHeader19.Width = 200
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Address1"
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "DELID"
        Me.ColumnHeader3.Width = 0
        '
        'btnAddNewDel
        '
        Me.btnAddNewDel.BackColor = System.Drawing.Color.White
        Me.btnAddNewDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddNewDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddNewDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddNewDel.ImageIndex = 7
        Me.btnAddNewDel.ImageList = Me.ilSmall
        Me.btnAddNewDel.Location = New System.Drawing.Point(568, 344)
        Me.btnAddNewDel.Name = "btnAddNewDel"
        Me.btnAddNewDel.Size = New System.Drawing.Size(176, 32)
        Me.btnAddNewDel.TabIndex = 282
        Me.btnAddNewDel.TabStop = False
        Me.btnAddNewDel.Text = "Add as New Delivery Address"
        Me.btnAddNewDel.UseVisualStyleBackColor = False
        Me.btnAddNewDel.Visible = False
        '
        'btnCustRefSearchDel
        '
        Me.btnCustRefSearchDel.BackColor = System.Drawing.Color.White
        Me.btnCustRefSearchDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCustRefSearchDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustRefSearchDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCustRefSearchDel.Location = New System.Drawing.Point(407, 24)
        Me.btnCustRefSearchDel.Name = "btnCustRefSearchDel"
        Me.btnCustRefSearchDel.Size = New System.Drawing.Size(25, 21)
        Me.btnCustRefSearchDel.TabIndex = 280
        Me.btnCustRefSearchDel.TabStop = False
        Me.btnCustRefSearchDel.Text = "..."
        Me.btnCustRefSearchDel.UseVisualStyleBackColor = False
        '
        'pPostCodesDel
        '
        Me.pPostCodesDel.BackColor = System.Drawing.Color.MistyRose
        Me.pPostCodesDel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pPostCodesDel.Controls.Add(Me.lblDelPCode)
        Me.pPostCodesDel.Controls.Add(Me.btnUseDel)
        Me.pPostCodesDel.Controls.Add(Me.btnCancelDel)
        Me.pPostCodesDel.Controls.Add(Me.lviewAddressDel)
        Me.pPostCodesDel.Location = New System.Drawing.Point(456, 176)
        Me.pPostCodesDel.Name = "pPostCodesDel"
        Me.pPostCodesDel.Size = New System.Drawing.Size(480, 160)
        Me.pPostCodesDel.TabIndex = 279
        Me.pPostCodesDel.Visible = False
        '
        'lblDelPCode
        '
        Me.lblDelPCode.BackColor = System.Drawing.Color.Transparent
        Me.lblDelPCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDelPCode.ForeColor = System.Drawing.Color.Navy
        Me.lblDelPCode.Location = New System.Drawing.Point(264, 120)
        Me.lblDelPCode.Name = "lblDelPCode"
        Me.lblDelPCode.Size = New System.Drawing.Size(208, 24)
        Me.lblDelPCode.TabIndex = 255
        Me.lblDelPCode.Text = "Records Found (0)"
        Me.lblDelPCode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnUseDel
        '
        Me.btnUseDel.BackColor = System.Drawing.Color.White
        Me.btnUseDel.Enabled = False
        Me.btnUseDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUseDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUseDel.Image = CType(resources.GetObject("btnUseDel.Image"), System.Drawing.Image)
        Me.btnUseDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUseDel.Location = New System.Drawing.Point(8, 120)
        Me.btnUseDel.Name = "btnUseDel"
        Me.btnUseDel.Size = New System.Drawing.Size(104, 32)
        Me.btnUseDel.TabIndex = 253
        Me.btnUseDel.TabStop = False
        Me.btnUseDel.Text = "Use Details"
        Me.btnUseDel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUseDel.UseVisualStyleBackColor = False
        '
        'btnCancelDel
        '
        Me.btnCancelDel.BackColor = System.Drawing.Color.White
        Me.btnCancelDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelDel.Image = CType(resources.GetObject("btnCancelDel.Image"), System.Drawing.Image)
        Me.btnCancelDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelDel.Location = New System.Drawing.Point(144, 120)
        Me.btnCancelDel.Name = "btnCancelDel"
        Me.btnCancelDel.Size = New System.Drawing.Size(104, 32)
        Me.btnCancelDel.TabIndex = 252
        Me.btnCancelDel.TabStop = False
        Me.btnCancelDel.Text = "Cancel"
        Me.btnCancelDel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelDel.UseVisualStyleBackColor = False
        '
        'lviewAddressDel
        '
        Me.lviewAddressDel.BackColor = System.Drawing.Color.MistyRose
        Me.lviewAddressDel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewAddressDel.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11})
        Me.lviewAddressDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewAddressDel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewAddressDel.FullRowSelect = True
        Me.lviewAddressDel.GridLines = True
        Me.lviewAddressDel.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewAddressDel.HideSelection = False
        Me.lviewAddressDel.Location = New System.Drawing.Point(0, 0)
        Me.lviewAddressDel.MultiSelect = False
        Me.lviewAddressDel.Name = "lviewAddressDel"
        Me.lviewAddressDel.Size = New System.Drawing.Size(480, 120)
        Me.lviewAddressDel.TabIndex = 250
        Me.lviewAddressDel.TabStop = False
        Me.lviewAddressDel.UseCompatibleStateImageBehavior = False
        Me.lviewAddressDel.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "PostCode"
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Street"
        Me.ColumnHeader8.Width = 100
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Locality"
        Me.ColumnHeader9.Width = 100
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Town"
        Me.ColumnHeader10.Width = 100
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "County"
        Me.ColumnHeader11.Width = 100
        '
        'btnFindDel
        '
        Me.btnFindDel.BackColor = System.Drawing.Color.White
        Me.btnFindDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFindDel.Location = New System.Drawing.Point(263, 296)
        Me.btnFindDel.Name = "btnFindDel"
        Me.btnFindDel.Size = New System.Drawing.Size(25, 21)
        Me.btnFindDel.TabIndex = 277
        Me.btnFindDel.TabStop = False
        Me.btnFindDel.Text = "..."
        Me.btnFindDel.UseVisualStyleBackColor = False
        Me.btnFindDel.Visible = False
        '
        'txtEmailDel
        '
        Me.txtEmailDel.BackColor = System.Drawing.Color.MistyRose
        Me.txtEmailDel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmailDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailDel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtEmailDel.Location = New System.Drawing.Point(488, 248)
        Me.txtEmailDel.MaxLength = 25
        Me.txtEmailDel.Name = "txtEmailDel"
        Me.txtEmailDel.ReadOnly = True
        Me.txtEmailDel.Size = New System.Drawing.Size(264, 21)
        Me.txtEmailDel.TabIndex = 275
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(416, 248)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 24)
        Me.Label18.TabIndex = 274
        Me.Label18.Text = "Email"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFaxDel
        '
        Me.txtFaxDel.BackColor = System.Drawing.Color.MistyRose
        Me.txtFaxDel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFaxDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFaxDel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFaxDel.Location = New System.Drawing.Point(488, 224)
        Me.txtFaxDel.MaxLength = 25
        Me.txtFaxDel.Name = "txtFaxDel"
        Me.txtFaxDel.ReadOnly = True
        Me.txtFaxDel.Size = New System.Drawing.Size(128, 21)
        Me.txtFaxDel.TabIndex = 273
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(416, 224)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(72, 24)
        Me.Label19.TabIndex = 272
        Me.Label19.Text = "Fax No"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMobileDel
        '
        Me.txtMobileDel.BackColor = System.Drawing.Color.MistyRose
        Me.txtMobileDel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMobileDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobileDel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtMobileDel.Location = New System.Drawing.Point(488, 200)
        Me.txtMobileDel.MaxLength = 25
        Me.txtMobileDel.Name = "txtMobileDel"
        Me.txtMobileDel.ReadOnly = True
        Me.txtMobileDel.Size = New System.Drawing.Size(128, 21)
        Me.txtMobileDel.TabIndex = 271
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(416, 200)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, 24)
        Me.Label20.TabIndex = 270
        Me.Label20.Text = "Mobile No"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTelDel
        '
        Me.txtTelDel.BackColor = System.Drawing.Color.MistyRose
        Me.txtTelDel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTelDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelDel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTelDel.Location = New System.Drawing.Point(488, 176)
        Me.txtTelDel.MaxLength = 25
        Me.txtTelDel.Name = "txtTelDel"
        Me.txtTelDel.ReadOnly = True
        Me.txtTelDel.Size = New System.Drawing.Size(128, 21)
        Me.txtTelDel.TabIndex = 269
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(416, 176)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(72, 24)
        Me.Label21.TabIndex = 268
        Me.Label21.Text = "Tel No"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPostCodeDel
        '
        Me.txtPostCodeDel.BackColor = System.Drawing.Color.MistyRose
        Me.txtPostCodeDel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPostCodeDel.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPostCodeDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPostCodeDel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPostCodeDel.Location = New System.Drawing.Point(168, 296)
        Me.txtPostCodeDel.MaxLength = 25
        Me.txtPostCodeDel.Name = "txtPostCodeDel"
        Me.txtPostCodeDel.ReadOnly = True
        Me.txtPostCodeDel.Size = New System.Drawing.Size(96, 21)
        Me.txtPostCodeDel.TabIndex = 267
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(56, 296)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(112, 24)
        Me.Label22.TabIndex = 266
        Me.Label22.Text = "Post Code"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCountyDel
        '
        Me.txtCountyDel.BackColor = System.Drawing.Color.MistyRose
        Me.txtCountyDel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCountyDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCountyDel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCountyDel.Location = New System.Drawing.Point(168, 272)
        Me.txtCountyDel.MaxLength = 25
        Me.txtCountyDel.Name = "txtCountyDel"
        Me.txtCountyDel.ReadOnly = True
        Me.txtCountyDel.Size = New System.Drawing.Size(240, 21)
        Me.txtCountyDel.TabIndex = 265
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(56, 272)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(112, 24)
        Me.Label23.TabIndex = 264
        Me.Label23.Text = "County"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTownDel
        '
        Me.txtTownDel.BackColor = System.Drawing.Color.MistyRose
        Me.txtTownDel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTownDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTownDel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTownDel.Location = New System.Drawing.Point(168, 248)
        Me.txtTownDel.MaxLength = 25
        Me.txtTownDel.Name = "txtTownDel"
        Me.txtTownDel.ReadOnly = True
        Me.txtTownDel.Size = New System.Drawing.Size(240, 21)
        Me.txtTownDel.TabIndex = 263
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(56, 248)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(112, 24)
        Me.Label24.TabIndex = 262
        Me.Label24.Text = "Town"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLocalityDel
        '
        Me.txtLocalityDel.BackColor = System.Drawing.Color.MistyRose
        Me.txtLocalityDel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLocalityDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocalityDel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtLocalityDel.Location = New System.Drawing.Point(168, 224)
        Me.txtLocalityDel.MaxLength = 25
        Me.txtLocalityDel.Name = "txtLocalityDel"
        Me.txtLocalityDel.ReadOnly = True
        Me.txtLocalityDel.Size = New System.Drawing.Size(240, 21)
        Me.txtLocalityDel.TabIndex = 261
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(56, 224)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(112, 24)
        Me.Label25.TabIndex = 260
        Me.Label25.Text = "Locality"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSite
        '
        Me.txtSite.BackColor = System.Drawing.Color.MistyRose
        Me.txtSite.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSite.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSite.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSite.Location = New System.Drawing.Point(168, 200)
        Me.txtSite.MaxLength = 25
        Me.txtSite.Name = "txtSite"
        Me.txtSite.ReadOnly = True
        Me.txtSite.Size = New System.Drawing.Size(240, 21)
        Me.txtSite.TabIndex = 259
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(56, 200)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(112, 24)
        Me.Label26.TabIndex = 258
        Me.Label26.Text = "Street/Site"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPlot
        '
        Me.txtPlot.BackColor = System.Drawing.Color.MistyRose
        Me.txtPlot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPlot.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPlot.Location = New System.Drawing.Point(168, 176)
        Me.txtPlot.MaxLength = 25
        Me.txtPlot.Name = "txtPlot"
        Me.txtPlot.ReadOnly = True
        Me.txtPlot.Size = New System.Drawing.Size(240, 21)
        Me.txtPlot.TabIndex = 257
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(56, 176)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(112, 24)
        Me.Label27.TabIndex = 256
        Me.Label27.Text = "Property/Plot"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContactSurnameDel
        '
        Me.txtContactSurnameDel.BackColor = System.Drawing.Color.MistyRose
        Me.txtContactSurnameDel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContactSurnameDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactSurnameDel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtContactSurnameDel.Location = New System.Drawing.Point(168, 152)
        Me.txtContactSurnameDel.MaxLength = 25
        Me.txtContactSurnameDel.Name = "txtContactSurnameDel"
        Me.txtContactSurnameDel.ReadOnly = True
        Me.txtContactSurnameDel.Size = New System.Drawing.Size(176, 21)
        Me.txtContactSurnameDel.TabIndex = 255
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(48, 152)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(120, 24)
        Me.Label28.TabIndex = 254
        Me.Label28.Text = "Contact Surname"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContactForenameDel
        '
        Me.txtContactForenameDel.BackColor = System.Drawing.Color.MistyRose
        Me.txtContactForenameDel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContactForenameDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactForenameDel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtContactForenameDel.Location = New System.Drawing.Point(168, 128)
        Me.txtContactForenameDel.MaxLength = 25
        Me.txtContactForenameDel.Name = "txtContactForenameDel"
        Me.txtContactForenameDel.ReadOnly = True
        Me.txtContactForenameDel.Size = New System.Drawing.Size(176, 21)
        Me.txtContactForenameDel.TabIndex = 253
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(48, 128)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(120, 24)
        Me.Label29.TabIndex = 252
        Me.Label29.Text = "Contact Forename"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Navy
        Me.Label30.Location = New System.Drawing.Point(48, 104)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 24)
        Me.Label30.TabIndex = 250
        Me.Label30.Text = "Contact Title"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCompanyName
        '
        Me.txtCompanyName.BackColor = System.Drawing.Color.MistyRose
        Me.txtCompanyName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompanyName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCompanyName.Location = New System.Drawing.Point(168, 48)
        Me.txtCompanyName.MaxLength = 25
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(240, 21)
        Me.txtCompanyName.TabIndex = 249
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(8, 48)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(160, 24)
        Me.Label31.TabIndex = 248
        Me.Label31.Text = "Customer/Company Name"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(16, 24)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(152, 24)
        Me.Label17.TabIndex = 221
        Me.Label17.Text = "Customer Reference No *"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustRefDel
        '
        Me.txtCustRefDel.BackColor = System.Drawing.Color.Honeydew
        Me.txtCustRefDel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustRefDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustRefDel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustRefDel.Location = New System.Drawing.Point(168, 24)
        Me.txtCustRefDel.MaxLength = 25
        Me.txtCustRefDel.Name = "txtCustRefDel"
        Me.txtCustRefDel.Size = New System.Drawing.Size(240, 21)
        Me.txtCustRefDel.TabIndex = 220
        '
        'cboxShowDefDels
        '
        Me.cboxShowDefDels.AutoSize = True
        Me.cboxShowDefDels.BackColor = System.Drawing.Color.Transparent
        Me.cboxShowDefDels.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboxShowDefDels.ForeColor = System.Drawing.Color.Navy
        Me.cboxShowDefDels.Location = New System.Drawing.Point(438, 24)
        Me.cboxShowDefDels.Name = "cboxShowDefDels"
        Me.cboxShowDefDels.Size = New System.Drawing.Size(237, 17)
        Me.cboxShowDefDels.TabIndex = 325
        Me.cboxShowDefDels.Text = "Only Show Default Delivery Addresses"
        Me.cboxShowDefDels.UseVisualStyleBackColor = False
        '
        'tpOrderInfo
        '
        Me.tpOrderInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.tpOrderInfo.Controls.Add(Me.btnLUAliases)
        Me.tpOrderInfo.Controls.Add(Me.Label115)
        Me.tpOrderInfo.Controls.Add(Me.btnUpdateCustRef)
        Me.tpOrderInfo.Controls.Add(Me.btnChangeHandles)
        Me.tpOrderInfo.Controls.Add(Me.btnUseReqDate)
        Me.tpOrderInfo.Controls.Add(Me.btnLUPaymentMethod)
        Me.tpOrderInfo.Controls.Add(Me.txtPaymentMethod)
        Me.tpOrderInfo.Controls.Add(Me.Label133)
        Me.tpOrderInfo.Controls.Add(Me.btnUpdateNotes)
        Me.tpOrderInfo.Controls.Add(Me.btGetWorktop)
        Me.tpOrderInfo.Controls.Add(Me.txtDefWorktop)
        Me.tpOrderInfo.Controls.Add(Me.Label126)
        Me.tpOrderInfo.Controls.Add(Me.pCollection)
        Me.tpOrderInfo.Controls.Add(Me.chkCollection)
        Me.tpOrderInfo.Controls.Add(Me.txtFOC2)
        Me.tpOrderInfo.Controls.Add(Me.Label76)
        Me.tpOrderInfo.Controls.Add(Me.btnLUDefHandle)
        Me.tpOrderInfo.Controls.Add(Me.txtDefDrawerHandle)
        Me.tpOrderInfo.Controls.Add(Me.Label118)
        Me.tpOrderInfo.Controls.Add(Me.btnLUDefDrawerHandle)
        Me.tpOrderInfo.Controls.Add(Me.btnAddIntNote)
        Me.tpOrderInfo.Controls.Add(Me.Label117)
        Me.tpOrderInfo.Controls.Add(Me.txtIntNote)
        Me.tpOrderInfo.Controls.Add(Me.Label116)
        Me.tpOrderInfo.Controls.Add(Me.txtAddIntNote)
        Me.tpOrderInfo.Controls.Add(Me.txtReqAppTime)
        Me.tpOrderInfo.Controls.Add(Me.txtCustRef)
        Me.tpOrderInfo.Controls.Add(Me.Label111)
        Me.tpOrderInfo.Controls.Add(Me.btnUseAppDate)
        Me.tpOrderInfo.Controls.Add(Me.btnLUFOC2)
        Me.tpOrderInfo.Controls.Add(Me.btnLUFOC1)
        Me.tpOrderInfo.Controls.Add(Me.txtFOC1)
        Me.tpOrderInfo.Controls.Add(Me.btnLULevel7)
        Me.tpOrderInfo.Controls.Add(Me.txtLevel7)
        Me.tpOrderInfo.Controls.Add(Me.btnLULevel6)
        Me.tpOrderInfo.Controls.Add(Me.txtLevel6)
        Me.tpOrderInfo.Controls.Add(Me.btnLUlevel5)
        Me.tpOrderInfo.Controls.Add(Me.txtLevel5)
        Me.tpOrderInfo.Controls.Add(Me.btnLULevel4)
        Me.tpOrderInfo.Controls.Add(Me.txtLevel4)
        Me.tpOrderInfo.Controls.Add(Me.btnLULevel3)
        Me.tpOrderInfo.Controls.Add(Me.txtLevel3)
        Me.tpOrderInfo.Controls.Add(Me.btnLULevel2)
        Me.tpOrderInfo.Controls.Add(Me.txtLevel2)
        Me.tpOrderInfo.Controls.Add(Me.btnLULevel1)
        Me.tpOrderInfo.Controls.Add(Me.txtLevel1)
        Me.tpOrderInfo.Controls.Add(Me.btnLUCustAge)
        Me.tpOrderInfo.Controls.Add(Me.txtCustAge)
        Me.tpOrderInfo.Controls.Add(Me.btnLUSourceDetail)
        Me.tpOrderInfo.Controls.Add(Me.txtSourceDetail)
        Me.tpOrderInfo.Controls.Add(Me.btnLUSourceMaster)
        Me.tpOrderInfo.Controls.Add(Me.txtSourceMaster)
        Me.tpOrderInfo.Controls.Add(Me.txtDefHandle)
        Me.tpOrderInfo.Controls.Add(Me.btnLUDefCarcass)
        Me.tpOrderInfo.Controls.Add(Me.txtDefCarcass)
        Me.tpOrderInfo.Controls.Add(Me.btnLUDefRange)
        Me.tpOrderInfo.Controls.Add(Me.txtDefRange)
        Me.tpOrderInfo.Controls.Add(Me.btnLUContactPerson)
        Me.tpOrderInfo.Controls.Add(Me.txtContactPerson)
        Me.tpOrderInfo.Controls.Add(Me.btnLUSalesPerson)
        Me.tpOrderInfo.Controls.Add(Me.txtSalesPerson)
        Me.tpOrderInfo.Controls.Add(Me.btnUpdateInfo)
        Me.tpOrderInfo.Controls.Add(Me.Label80)
        Me.tpOrderInfo.Controls.Add(Me.btnLinkOrder)
        Me.tpOrderInfo.Controls.Add(Me.TextBox1)
        Me.tpOrderInfo.Controls.Add(Me.txtLinkOrder)
        Me.tpOrderInfo.Controls.Add(Me.Label77)
        Me.tpOrderInfo.Controls.Add(Me.Label66)
        Me.tpOrderInfo.Controls.Add(Me.Label65)
        Me.tpOrderInfo.Controls.Add(Me.Label64)
        Me.tpOrderInfo.Controls.Add(Me.Label53)
        Me.tpOrderInfo.Controls.Add(Me.Label16)
        Me.tpOrderInfo.Controls.Add(Me.Label15)
        Me.tpOrderInfo.Controls.Add(Me.Label14)
        Me.tpOrderInfo.Controls.Add(Me.Label13)
        Me.tpOrderInfo.Controls.Add(Me.btnClearAppDate)
        Me.tpOrderInfo.Controls.Add(Me.txtReqAppDate)
        Me.tpOrderInfo.Controls.Add(Me.Label52)
        Me.tpOrderInfo.Controls.Add(Me.Label51)
        Me.tpOrderInfo.Controls.Add(Me.dtpReqAppDate)
        Me.tpOrderInfo.Controls.Add(Me.Label50)
        Me.tpOrderInfo.Controls.Add(Me.Label43)
        Me.tpOrderInfo.Controls.Add(Me.txtNotes)
        Me.tpOrderInfo.Controls.Add(Me.txtCustBudget)
        Me.tpOrderInfo.Controls.Add(Me.Label41)
        Me.tpOrderInfo.Controls.Add(Me.Label40)
        Me.tpOrderInfo.Controls.Add(Me.Label39)
        Me.tpOrderInfo.Controls.Add(Me.Label38)
        Me.tpOrderInfo.Controls.Add(Me.Label37)
        Me.tpOrderInfo.Controls.Add(Me.Label36)
        Me.tpOrderInfo.Controls.Add(Me.Label35)
        Me.tpOrderInfo.Controls.Add(Me.Label34)
        Me.tpOrderInfo.Controls.Add(Me.Label33)
        Me.tpOrderInfo.Controls.Add(Me.Label32)
        Me.tpOrderInfo.Controls.Add(Me.txtDelDate)
        Me.tpOrderInfo.Controls.Add(Me.btnClearDelDate)
        Me.tpOrderInfo.Controls.Add(Me.dtpDelDate)
        Me.tpOrderInfo.Location = New System.Drawing.Point(4, 22)
        Me.tpOrderInfo.Name = "tpOrderInfo"
        Me.tpOrderInfo.Size = New System.Drawing.Size(958, 570)
        Me.tpOrderInfo.TabIndex = 2
        Me.tpOrderInfo.Text = "Order Information"
        Me.tpOrderInfo.UseVisualStyleBackColor = True
        '
        'btnLUAliases
        '
        Me.btnLUAliases.BackColor = System.Drawing.Color.White
        Me.btnLUAliases.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUAliases.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUAliases.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUAliases.Location = New System.Drawing.Point(433, 120)
        Me.btnLUAliases.Name = "btnLUAliases"
        Me.btnLUAliases.Size = New System.Drawing.Size(59, 21)
        Me.btnLUAliases.TabIndex = 383
        Me.btnLUAliases.TabStop = False
        Me.btnLUAliases.Text = "Aliases"
        Me.btnLUAliases.UseVisualStyleBackColor = False
        '
        'Label115
        '
        Me.Label115.BackColor = System.Drawing.Color.Transparent
        Me.Label115.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label115.Location = New System.Drawing.Point(507, 112)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(119, 40)
        Me.Label115.TabIndex = 361
        Me.Label115.Text = "Requested Appointment Time"
        Me.Label115.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnUpdateCustRef
        '
        Me.btnUpdateCustRef.BackColor = System.Drawing.Color.White
        Me.btnUpdateCustRef.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdateCustRef.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateCustRef.Image = CType(resources.GetObject("btnUpdateCustRef.Image"), System.Drawing.Image)
        Me.btnUpdateCustRef.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdateCustRef.Location = New System.Drawing.Point(367, 95)
        Me.btnUpdateCustRef.Name = "btnUpdateCustRef"
        Me.btnUpdateCustRef.Size = New System.Drawing.Size(73, 23)
        Me.btnUpdateCustRef.TabIndex = 374
        Me.btnUpdateCustRef.TabStop = False
        Me.btnUpdateCustRef.Text = "Update"
        Me.btnUpdateCustRef.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdateCustRef.UseVisualStyleBackColor = False
        '
        'btnChangeHandles
        '
        Me.btnChangeHandles.BackColor = System.Drawing.Color.White
        Me.btnChangeHandles.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChangeHandles.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeHandles.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnChangeHandles.Location = New System.Drawing.Point(432, 192)
        Me.btnChangeHandles.Name = "btnChangeHandles"
        Me.btnChangeHandles.Size = New System.Drawing.Size(112, 23)
        Me.btnChangeHandles.TabIndex = 382
        Me.btnChangeHandles.TabStop = False
        Me.btnChangeHandles.Text = "Change Handles"
        Me.btnChangeHandles.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnChangeHandles.UseVisualStyleBackColor = False
        '
        'btnUseReqDate
        '
        Me.btnUseReqDate.BackColor = System.Drawing.Color.White
        Me.btnUseReqDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUseReqDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUseReqDate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUseReqDate.Location = New System.Drawing.Point(424, 72)
        Me.btnUseReqDate.Name = "btnUseReqDate"
        Me.btnUseReqDate.Size = New System.Drawing.Size(40, 21)
        Me.btnUseReqDate.TabIndex = 357
        Me.btnUseReqDate.TabStop = False
        Me.btnUseReqDate.Text = "Use"
        Me.btnUseReqDate.UseVisualStyleBackColor = False
        '
        'btnLUPaymentMethod
        '
        Me.btnLUPaymentMethod.BackColor = System.Drawing.Color.White
        Me.btnLUPaymentMethod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUPaymentMethod.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUPaymentMethod.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUPaymentMethod.Location = New System.Drawing.Point(743, 56)
        Me.btnLUPaymentMethod.Name = "btnLUPaymentMethod"
        Me.btnLUPaymentMethod.Size = New System.Drawing.Size(25, 21)
        Me.btnLUPaymentMethod.TabIndex = 381
        Me.btnLUPaymentMethod.TabStop = False
        Me.btnLUPaymentMethod.Text = "..."
        Me.btnLUPaymentMethod.UseVisualStyleBackColor = False
        '
        'txtPaymentMethod
        '
        Me.txtPaymentMethod.BackColor = System.Drawing.Color.Honeydew
        Me.txtPaymentMethod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPaymentMethod.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaymentMethod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPaymentMethod.Location = New System.Drawing.Point(576, 56)
        Me.txtPaymentMethod.MaxLength = 0
        Me.txtPaymentMethod.Name = "txtPaymentMethod"
        Me.txtPaymentMethod.Size = New System.Drawing.Size(168, 21)
        Me.txtPaymentMethod.TabIndex = 380
        Me.txtPaymentMethod.TabStop = False
        Me.txtPaymentMethod.Tag = ""
        '
        'Label133
        '
        Me.Label133.BackColor = System.Drawing.Color.Transparent
        Me.Label133.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label133.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label133.Location = New System.Drawing.Point(464, 56)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(112, 24)
        Me.Label133.TabIndex = 379
        Me.Label133.Text = "Payment Method"
        Me.Label133.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnUpdateNotes
        '
        Me.btnUpdateNotes.BackColor = System.Drawing.Color.White
        Me.btnUpdateNotes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdateNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateNotes.Image = CType(resources.GetObject("btnUpdateNotes.Image"), System.Drawing.Image)
        Me.btnUpdateNotes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdateNotes.Location = New System.Drawing.Point(552, 232)
        Me.btnUpdateNotes.Name = "btnUpdateNotes"
        Me.btnUpdateNotes.Size = New System.Drawing.Size(73, 24)
        Me.btnUpdateNotes.TabIndex = 378
        Me.btnUpdateNotes.TabStop = False
        Me.btnUpdateNotes.Text = "Update"
        Me.btnUpdateNotes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdateNotes.UseVisualStyleBackColor = False
        '
        'btGetWorktop
        '
        Me.btGetWorktop.BackColor = System.Drawing.Color.White
        Me.btGetWorktop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btGetWorktop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGetWorktop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btGetWorktop.Location = New System.Drawing.Point(407, 168)
        Me.btGetWorktop.Name = "btGetWorktop"
        Me.btGetWorktop.Size = New System.Drawing.Size(25, 21)
        Me.btGetWorktop.TabIndex = 377
        Me.btGetWorktop.TabStop = False
        Me.btGetWorktop.Text = "..."
        Me.btGetWorktop.UseVisualStyleBackColor = False
        '
        'txtDefWorktop
        '
        Me.txtDefWorktop.BackColor = System.Drawing.Color.Honeydew
        Me.txtDefWorktop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDefWorktop.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDefWorktop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefWorktop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDefWorktop.Location = New System.Drawing.Point(168, 168)
        Me.txtDefWorktop.MaxLength = 0
        Me.txtDefWorktop.Name = "txtDefWorktop"
        Me.txtDefWorktop.Size = New System.Drawing.Size(240, 21)
        Me.txtDefWorktop.TabIndex = 5
        Me.txtDefWorktop.Tag = ""
        '
        'Label126
        '
        Me.Label126.BackColor = System.Drawing.Color.Transparent
        Me.Label126.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label126.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label126.Location = New System.Drawing.Point(8, 168)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(160, 24)
        Me.Label126.TabIndex = 375
        Me.Label126.Text = "Default Worktop"
        Me.Label126.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pCollection
        '
        Me.pCollection.BackColor = System.Drawing.Color.Transparent
        Me.pCollection.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pCollection.Controls.Add(Me.pCollectionOther)
        Me.pCollection.Controls.Add(Me.rbUseOther)
        Me.pCollection.Controls.Add(Me.rbUseDel)
        Me.pCollection.Controls.Add(Me.Label120)
        Me.pCollection.Controls.Add(Me.txtCollectRef)
        Me.pCollection.Controls.Add(Me.Label79)
        Me.pCollection.Location = New System.Drawing.Point(632, 296)
        Me.pCollection.Name = "pCollection"
        Me.pCollection.Size = New System.Drawing.Size(320, 104)
        Me.pCollection.TabIndex = 372
        Me.pCollection.Visible = False
        '
        'pCollectionOther
        '
        Me.pCollectionOther.Controls.Add(Me.lblCOLLDELID)
        Me.pCollectionOther.Controls.Add(Me.btnLUOther)
        Me.pCollectionOther.Controls.Add(Me.Label121)
        Me.pCollectionOther.Controls.Add(Me.txtCustCollection)
        Me.pCollectionOther.Location = New System.Drawing.Point(0, 64)
        Me.pCollectionOther.Name = "pCollectionOther"
        Me.pCollectionOther.Size = New System.Drawing.Size(320, 40)
        Me.pCollectionOther.TabIndex = 380
        Me.pCollectionOther.Visible = False
        '
        'lblCOLLDELID
        '
        Me.lblCOLLDELID.BackColor = System.Drawing.Color.Transparent
        Me.lblCOLLDELID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCOLLDELID.ForeColor = System.Drawing.Color.Navy
        Me.lblCOLLDELID.Location = New System.Drawing.Point(200, 24)
        Me.lblCOLLDELID.Name = "lblCOLLDELID"
        Me.lblCOLLDELID.Size = New System.Drawing.Size(112, 16)
        Me.lblCOLLDELID.TabIndex = 377
        Me.lblCOLLDELID.Text = "0"
        Me.lblCOLLDELID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCOLLDELID.Visible = False
        '
        'btnLUOther
        '
        Me.btnLUOther.BackColor = System.Drawing.Color.White
        Me.btnLUOther.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUOther.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUOther.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUOther.Location = New System.Drawing.Point(288, 0)
        Me.btnLUOther.Name = "btnLUOther"
        Me.btnLUOther.Size = New System.Drawing.Size(25, 21)
        Me.btnLUOther.TabIndex = 376
        Me.btnLUOther.TabStop = False
        Me.btnLUOther.Text = "..."
        Me.btnLUOther.UseVisualStyleBackColor = False
        '
        'Label121
        '
        Me.Label121.BackColor = System.Drawing.Color.Transparent
        Me.Label121.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.ForeColor = System.Drawing.Color.Navy
        Me.Label121.Location = New System.Drawing.Point(0, 0)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(129, 24)
        Me.Label121.TabIndex = 375
        Me.Label121.Text = "Search for Customer"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustCollection
        '
        Me.txtCustCollection.BackColor = System.Drawing.Color.Honeydew
        Me.txtCustCollection.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustCollection.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustCollection.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustCollection.Location = New System.Drawing.Point(129, 0)
        Me.txtCustCollection.MaxLength = 25
        Me.txtCustCollection.Name = "txtCustCollection"
        Me.txtCustCollection.Size = New System.Drawing.Size(160, 21)
        Me.txtCustCollection.TabIndex = 374
        '
        'rbUseOther
        '
        Me.rbUseOther.AutoSize = True
        Me.rbUseOther.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbUseOther.ForeColor = System.Drawing.Color.Navy
        Me.rbUseOther.Location = New System.Drawing.Point(216, 40)
        Me.rbUseOther.Name = "rbUseOther"
        Me.rbUseOther.Size = New System.Drawing.Size(80, 17)
        Me.rbUseOther.TabIndex = 379
        Me.rbUseOther.Text = "Use Other"
        Me.rbUseOther.UseVisualStyleBackColor = True
        '
        'rbUseDel
        '
        Me.rbUseDel.AutoSize = True
        Me.rbUseDel.Checked = True
        Me.rbUseDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbUseDel.ForeColor = System.Drawing.Color.Navy
        Me.rbUseDel.Location = New System.Drawing.Point(104, 40)
        Me.rbUseDel.Name = "rbUseDel"
        Me.rbUseDel.Size = New System.Drawing.Size(95, 17)
        Me.rbUseDel.TabIndex = 378
        Me.rbUseDel.TabStop = True
        Me.rbUseDel.Text = "Use Delivery"
        Me.rbUseDel.UseVisualStyleBackColor = True
        '
        'Label120
        '
        Me.Label120.BackColor = System.Drawing.Color.Transparent
        Me.Label120.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.ForeColor = System.Drawing.Color.Navy
        Me.Label120.Location = New System.Drawing.Point(8, 32)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(80, 32)
        Me.Label120.TabIndex = 377
        Me.Label120.Text = "Collection Address"
        Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCollectRef
        '
        Me.txtCollectRef.BackColor = System.Drawing.Color.Honeydew
        Me.txtCollectRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCollectRef.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCollectRef.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCollectRef.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCollectRef.Location = New System.Drawing.Point(88, 8)
        Me.txtCollectRef.MaxLength = 30
        Me.txtCollectRef.Name = "txtCollectRef"
        Me.txtCollectRef.Size = New System.Drawing.Size(224, 21)
        Me.txtCollectRef.TabIndex = 374
        Me.txtCollectRef.Tag = ""
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.Transparent
        Me.Label79.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.Navy
        Me.Label79.Location = New System.Drawing.Point(0, 8)
        Me.Label79.Name = "Label79"
    End Sub

End Class
