Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalesNew))
        '
        'btnUseCustDetails
        '
        Me.btnUseCustDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUseCustDetails.Image = CType(resources.GetObject("btnUseCustDetails.Image"), System.Drawing.Image)
        Me.btnUseCustDetails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUseCustDetails.Location = New System.Drawing.Point(8, 120)
        Me.btnUseCustDetails.Name = "btnUseCustDetails"
        Me.btnUseCustDetails.Size = New System.Drawing.Size(104, 32)
        Me.btnUseCustDetails.TabIndex = 253
        Me.btnUseCustDetails.TabStop = False
        Me.btnUseCustDetails.Text = "Use Details"
        Me.btnUseCustDetails.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUseCustDetails.UseVisualStyleBackColor = False
        '
        'btnCancelCustDetails
        '
        Me.btnCancelCustDetails.BackColor = System.Drawing.Color.White
        Me.btnCancelCustDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelCustDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelCustDetails.Image = CType(resources.GetObject("btnCancelCustDetails.Image"), System.Drawing.Image)
        Me.btnCancelCustDetails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelCustDetails.Location = New System.Drawing.Point(144, 120)
        Me.btnCancelCustDetails.Name = "btnCancelCustDetails"
        Me.btnCancelCustDetails.Size = New System.Drawing.Size(104, 32)
        Me.btnCancelCustDetails.TabIndex = 252
        Me.btnCancelCustDetails.TabStop = False
        Me.btnCancelCustDetails.Text = "Cancel"
        Me.btnCancelCustDetails.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelCustDetails.UseVisualStyleBackColor = False
        '
        'lviewCustDetails
        '
        Me.lviewCustDetails.BackColor = System.Drawing.Color.MistyRose
        Me.lviewCustDetails.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewCustDetails.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader15, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader1, Me.ColumnHeader68})
        Me.lviewCustDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewCustDetails.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewCustDetails.FullRowSelect = True
        Me.lviewCustDetails.GridLines = True
        Me.lviewCustDetails.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewCustDetails.HideSelection = False
        Me.lviewCustDetails.Location = New System.Drawing.Point(0, 0)
        Me.lviewCustDetails.MultiSelect = False
        Me.lviewCustDetails.Name = "lviewCustDetails"
        Me.lviewCustDetails.Size = New System.Drawing.Size(480, 120)
        Me.lviewCustDetails.TabIndex = 250
        Me.lviewCustDetails.TabStop = False
        Me.lviewCustDetails.UseCompatibleStateImageBehavior = False
        Me.lviewCustDetails.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "SYSID"
        Me.ColumnHeader15.Width = 0
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Customer No"
        Me.ColumnHeader20.Width = 80
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Account No"
        Me.ColumnHeader21.Width = 80
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "Name"
        Me.ColumnHeader22.Width = 200
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Address1"
        Me.ColumnHeader1.Width = 100
        '
        'ColumnHeader68
        '
        Me.ColumnHeader68.Text = "CUSTADDID"
        Me.ColumnHeader68.Width = 0
        '
        'txtCustNo
        '
        Me.txtCustNo.BackColor = System.Drawing.Color.MistyRose
        Me.txtCustNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustNo.Location = New System.Drawing.Point(440, 24)
        Me.txtCustNo.MaxLength = 25
        Me.txtCustNo.Name = "txtCustNo"
        Me.txtCustNo.ReadOnly = True
        Me.txtCustNo.Size = New System.Drawing.Size(96, 21)
        Me.txtCustNo.TabIndex = 313
        '
        'lblCustType
        '
        Me.lblCustType.BackColor = System.Drawing.Color.Transparent
        Me.lblCustType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustType.ForeColor = System.Drawing.Color.Navy
        Me.lblCustType.Location = New System.Drawing.Point(168, 0)
        Me.lblCustType.Name = "lblCustType"
        Me.lblCustType.Size = New System.Drawing.Size(112, 24)
        Me.lblCustType.TabIndex = 312
        Me.lblCustType.Text = "CustType"
        Me.lblCustType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCustType.Visible = False
        '
        'txtSecCode
        '
        Me.txtSecCode.BackColor = System.Drawing.Color.Honeydew
        Me.txtSecCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSecCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSecCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSecCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSecCode.Location = New System.Drawing.Point(440, 72)
        Me.txtSecCode.MaxLength = 6
        Me.txtSecCode.Name = "txtSecCode"
        Me.txtSecCode.Size = New System.Drawing.Size(96, 21)
        Me.txtSecCode.TabIndex = 310
        Me.txtSecCode.TabStop = False
        '
        'Label108
        '
        Me.Label108.BackColor = System.Drawing.Color.Transparent
        Me.Label108.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.ForeColor = System.Drawing.Color.Navy
        Me.Label108.Location = New System.Drawing.Point(432, 56)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(112, 16)
        Me.Label108.TabIndex = 311
        Me.Label108.Text = "Security Code"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOUTLETID
        '
        Me.lblOUTLETID.BackColor = System.Drawing.Color.Transparent
        Me.lblOUTLETID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOUTLETID.ForeColor = System.Drawing.Color.Navy
        Me.lblOUTLETID.Location = New System.Drawing.Point(0, 72)
        Me.lblOUTLETID.Name = "lblOUTLETID"
        Me.lblOUTLETID.Size = New System.Drawing.Size(112, 24)
        Me.lblOUTLETID.TabIndex = 309
        Me.lblOUTLETID.Text = "0"
        Me.lblOUTLETID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblOUTLETID.Visible = False
        '
        'btnLUOutlets
        '
        Me.btnLUOutlets.BackColor = System.Drawing.Color.White
        Me.btnLUOutlets.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUOutlets.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUOutlets.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUOutlets.Location = New System.Drawing.Point(407, 72)
        Me.btnLUOutlets.Name = "btnLUOutlets"
        Me.btnLUOutlets.Size = New System.Drawing.Size(25, 21)
        Me.btnLUOutlets.TabIndex = 308
        Me.btnLUOutlets.TabStop = False
        Me.btnLUOutlets.Text = "..."
        Me.btnLUOutlets.UseVisualStyleBackColor = False
        '
        'lblOutletDisc
        '
        Me.lblOutletDisc.BackColor = System.Drawing.Color.Transparent
        Me.lblOutletDisc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutletDisc.ForeColor = System.Drawing.Color.Navy
        Me.lblOutletDisc.Location = New System.Drawing.Point(384, 120)
        Me.lblOutletDisc.Name = "lblOutletDisc"
        Me.lblOutletDisc.Size = New System.Drawing.Size(48, 24)
        Me.lblOutletDisc.TabIndex = 307
        Me.lblOutletDisc.Text = "0"
        Me.lblOutletDisc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblOutletDisc.Visible = False
        '
        'pPostCodes
        '
        Me.pPostCodes.BackColor = System.Drawing.Color.MistyRose
        Me.pPostCodes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pPostCodes.Controls.Add(Me.lblCustsPCode)
        Me.pPostCodes.Controls.Add(Me.btnUseDetails)
        Me.pPostCodes.Controls.Add(Me.btnCancel)
        Me.pPostCodes.Controls.Add(Me.lviewAddresses)
        Me.pPostCodes.Location = New System.Drawing.Point(456, 176)
        Me.pPostCodes.Name = "pPostCodes"
        Me.pPostCodes.Size = New System.Drawing.Size(480, 160)
        Me.pPostCodes.TabIndex = 251
        Me.pPostCodes.Visible = False
        '
        'lblCustsPCode
        '
        Me.lblCustsPCode.BackColor = System.Drawing.Color.Transparent
        Me.lblCustsPCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustsPCode.ForeColor = System.Drawing.Color.Navy
        Me.lblCustsPCode.Location = New System.Drawing.Point(264, 120)
        Me.lblCustsPCode.Name = "lblCustsPCode"
        Me.lblCustsPCode.Size = New System.Drawing.Size(208, 24)
        Me.lblCustsPCode.TabIndex = 256
        Me.lblCustsPCode.Text = "Records Found (0)"
        Me.lblCustsPCode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnUseDetails
        '
        Me.btnUseDetails.BackColor = System.Drawing.Color.White
        Me.btnUseDetails.Enabled = False
        Me.btnUseDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUseDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUseDetails.Image = CType(resources.GetObject("btnUseDetails.Image"), System.Drawing.Image)
        Me.btnUseDetails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUseDetails.Location = New System.Drawing.Point(8, 120)
        Me.btnUseDetails.Name = "btnUseDetails"
        Me.btnUseDetails.Size = New System.Drawing.Size(104, 32)
        Me.btnUseDetails.TabIndex = 253
        Me.btnUseDetails.TabStop = False
        Me.btnUseDetails.Text = "Use Details"
        Me.btnUseDetails.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUseDetails.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.White
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(144, 120)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(104, 32)
        Me.btnCancel.TabIndex = 252
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'lviewAddresses
        '
        Me.lviewAddresses.BackColor = System.Drawing.Color.MistyRose
        Me.lviewAddresses.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewAddresses.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.PostCode, Me.Street, Me.Locality, Me.Town, Me.County})
        Me.lviewAddresses.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewAddresses.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewAddresses.FullRowSelect = True
        Me.lviewAddresses.GridLines = True
        Me.lviewAddresses.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewAddresses.HideSelection = False
        Me.lviewAddresses.Location = New System.Drawing.Point(0, 0)
        Me.lviewAddresses.MultiSelect = False
        Me.lviewAddresses.Name = "lviewAddresses"
        Me.lviewAddresses.Size = New System.Drawing.Size(480, 120)
        Me.lviewAddresses.TabIndex = 250
        Me.lviewAddresses.TabStop = False
        Me.lviewAddresses.UseCompatibleStateImageBehavior = False
        Me.lviewAddresses.View = System.Windows.Forms.View.Details
        '
        'PostCode
        '
        Me.PostCode.Text = "PostCode"
        '
        'Street
        '
        Me.Street.Text = "Street"
        Me.Street.Width = 100
        '
        'Locality
        '
        Me.Locality.Text = "Locality"
        Me.Locality.Width = 100
        '
        'Town
        '
        Me.Town.Text = "Town"
        Me.Town.Width = 100
        '
        'County
        '
        Me.County.Text = "County"
        Me.County.Width = 100
        '
        'btnUpdateCust
        '
        Me.btnUpdateCust.BackColor = System.Drawing.Color.White
        Me.btnUpdateCust.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdateCust.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateCust.Image = CType(resources.GetObject("btnUpdateCust.Image"), System.Drawing.Image)
        Me.btnUpdateCust.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdateCust.Location = New System.Drawing.Point(168, 344)
        Me.btnUpdateCust.Name = "btnUpdateCust"
        Me.btnUpdateCust.Size = New System.Drawing.Size(137, 32)
        Me.btnUpdateCust.TabIndex = 306
        Me.btnUpdateCust.TabStop = False
        Me.btnUpdateCust.Text = "Update Customer"
        Me.btnUpdateCust.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdateCust.UseVisualStyleBackColor = False
        Me.btnUpdateCust.Visible = False
        '
        'txtOutlet
        '
        Me.txtOutlet.BackColor = System.Drawing.Color.MistyRose
        Me.txtOutlet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOutlet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutlet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOutlet.Location = New System.Drawing.Point(168, 72)
        Me.txtOutlet.MaxLength = 25
        Me.txtOutlet.Name = "txtOutlet"
        Me.txtOutlet.ReadOnly = True
        Me.txtOutlet.Size = New System.Drawing.Size(240, 21)
        Me.txtOutlet.TabIndex = 305
        '
        'Label81
        '
        Me.Label81.BackColor = System.Drawing.Color.Transparent
        Me.Label81.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.Navy
        Me.Label81.Location = New System.Drawing.Point(104, 72)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(56, 24)
        Me.Label81.TabIndex = 304
        Me.Label81.Text = "Outlet"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLastModByDate
        '
        Me.txtLastModByDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtLastModByDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLastModByDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastModByDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtLastModByDate.Location = New System.Drawing.Point(736, 352)
        Me.txtLastModByDate.MaxLength = 0
        Me.txtLastModByDate.Name = "txtLastModByDate"
        Me.txtLastModByDate.ReadOnly = True
        Me.txtLastModByDate.Size = New System.Drawing.Size(120, 21)
        Me.txtLastModByDate.TabIndex = 303
        Me.txtLastModByDate.TabStop = False
        '
        'txtAddedByDate
        '
        Me.txtAddedByDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtAddedByDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddedByDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddedByDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAddedByDate.Location = New System.Drawing.Point(736, 328)
        Me.txtAddedByDate.MaxLength = 0
        Me.txtAddedByDate.Name = "txtAddedByDate"
        Me.txtAddedByDate.ReadOnly = True
        Me.txtAddedByDate.Size = New System.Drawing.Size(120, 21)
        Me.txtAddedByDate.TabIndex = 302
        Me.txtAddedByDate.TabStop = False
        '
        'txtLastModBy
        '
        Me.txtLastModBy.BackColor = System.Drawing.Color.MistyRose
        Me.txtLastModBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLastModBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastModBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtLastModBy.Location = New System.Drawing.Point(488, 352)
        Me.txtLastModBy.MaxLength = 0
        Me.txtLastModBy.Name = "txtLastModBy"
        Me.txtLastModBy.ReadOnly = True
        Me.txtLastModBy.Size = New System.Drawing.Size(240, 21)
        Me.txtLastModBy.TabIndex = 301
        Me.txtLastModBy.TabStop = False
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.Navy
        Me.Label75.Location = New System.Drawing.Point(352, 352)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(136, 24)
        Me.Label75.TabIndex = 300
        Me.Label75.Text = "Order Last Modified By"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddedBy
        '
        Me.txtAddedBy.BackColor = System.Drawing.Color.MistyRose
        Me.txtAddedBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddedBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddedBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAddedBy.Location = New System.Drawing.Point(488, 328)
        Me.txtAddedBy.MaxLength = 0
        Me.txtAddedBy.Name = "txtAddedBy"
        Me.txtAddedBy.ReadOnly = True
        Me.txtAddedBy.Size = New System.Drawing.Size(240, 21)
        Me.txtAddedBy.TabIndex = 299
        Me.txtAddedBy.TabStop = False
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.Navy
        Me.Label74.Location = New System.Drawing.Point(392, 328)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(96, 24)
        Me.Label74.TabIndex = 298
        Me.Label74.Text = "Order Added By"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCUSTID
        '
        Me.lblCUSTID.BackColor = System.Drawing.Color.Transparent
        Me.lblCUSTID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCUSTID.ForeColor = System.Drawing.Color.Navy
        Me.lblCUSTID.Location = New System.Drawing.Point(320, 96)
        Me.lblCUSTID.Name = "lblCUSTID"
        Me.lblCUSTID.Size = New System.Drawing.Size(112, 24)
        Me.lblCUSTID.TabIndex = 297
        Me.lblCUSTID.Text = "0"
        Me.lblCUSTID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCUSTID.Visible = False
        '
        'txtCustEmail
        '
        Me.txtCustEmail.BackColor = System.Drawing.Color.MistyRose
        Me.txtCustEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustEmail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustEmail.Location = New System.Drawing.Point(488, 248)
        Me.txtCustEmail.MaxLength = 50
        Me.txtCustEmail.Name = "txtCustEmail"
        Me.txtCustEmail.ReadOnly = True
        Me.txtCustEmail.Size = New System.Drawing.Size(280, 21)
        Me.txtCustEmail.TabIndex = 293
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Navy
        Me.Label63.Location = New System.Drawing.Point(424, 248)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(64, 24)
        Me.Label63.TabIndex = 292
        Me.Label63.Text = "Email"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustFaxNo
        '
        Me.txtCustFaxNo.BackColor = System.Drawing.Color.MistyRose
        Me.txtCustFaxNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustFaxNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustFaxNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustFaxNo.Location = New System.Drawing.Point(488, 224)
        Me.txtCustFaxNo.MaxLength = 15
        Me.txtCustFaxNo.Name = "txtCustFaxNo"
        Me.txtCustFaxNo.ReadOnly = True
        Me.txtCustFaxNo.Size = New System.Drawing.Size(128, 21)
        Me.txtCustFaxNo.TabIndex = 291
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Navy
        Me.Label62.Location = New System.Drawing.Point(424, 224)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(64, 24)
        Me.Label62.TabIndex = 290
        Me.Label62.Text = "Fax No"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustMobileNo
        '
        Me.txtCustMobileNo.BackColor = System.Drawing.Color.MistyRose
        Me.txtCustMobileNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustMobileNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustMobileNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustMobileNo.Location = New System.Drawing.Point(488, 200)
        Me.txtCustMobileNo.MaxLength = 15
        Me.txtCustMobileNo.Name = "txtCustMobileNo"
        Me.txtCustMobileNo.ReadOnly = True
        Me.txtCustMobileNo.Size = New System.Drawing.Size(128, 21)
        Me.txtCustMobileNo.TabIndex = 289
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Navy
        Me.Label61.Location = New System.Drawing.Point(424, 200)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(64, 24)
        Me.Label61.TabIndex = 288
        Me.Label61.Text = "Mobile No"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustTelNo
        '
        Me.txtCustTelNo.BackColor = System.Drawing.Color.MistyRose
        Me.txtCustTelNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustTelNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustTelNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustTelNo.Location = New System.Drawing.Point(488, 176)
        Me.txtCustTelNo.MaxLength = 15
        Me.txtCustTelNo.Name = "txtCustTelNo"
        Me.txtCustTelNo.ReadOnly = True
        Me.txtCustTelNo.Size = New System.Drawing.Size(128, 21)
        Me.txtCustTelNo.TabIndex = 287
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(424, 176)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 24)
        Me.Label1.TabIndex = 286
        Me.Label1.Text = "Tel No"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCustRefSearch
        '
        Me.btnCustRefSearch.BackColor = System.Drawing.Color.White
        Me.btnCustRefSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCustRefSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustRefSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCustRefSearch.Location = New System.Drawing.Point(407, 24)
        Me.btnCustRefSearch.Name = "btnCustRefSearch"
        Me.btnCustRefSearch.Size = New System.Drawing.Size(25, 21)
        Me.btnCustRefSearch.TabIndex = 278
        Me.btnCustRefSearch.TabStop = False
        Me.btnCustRefSearch.Text = "..."
        Me.btnCustRefSearch.UseVisualStyleBackColor = False
        '
        'cboxContactTitle
        '
        Me.cboxContactTitle.BackColor = System.Drawing.Color.MistyRose
        Me.cboxContactTitle.Enabled = False
        Me.cboxContactTitle.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxContactTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxContactTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxContactTitle.ItemHeight = 13
        Me.cboxContactTitle.Items.AddRange(New Object() {"Mr.", "Mrs.", "Miss."})
        Me.cboxContactTitle.Location = New System.Drawing.Point(168, 104)
        Me.cboxContactTitle.MaxLength = 25
        Me.cboxContactTitle.Name = "cboxContactTitle"
        Me.cboxContactTitle.Size = New System.Drawing.Size(104, 21)
        Me.cboxContactTitle.TabIndex = 277
        '
        'btnFind
        '
        Me.btnFind.BackColor = System.Drawing.Color.White
        Me.btnFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFind.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFind.Location = New System.Drawing.Point(263, 296)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(25, 21)
        Me.btnFind.TabIndex = 249
        Me.btnFind.TabStop = False
        Me.btnFind.Text = "..."
        Me.btnFind.UseVisualStyleBackColor = False
        Me.btnFind.Visible = False
        '
        'txtPostCode
        '
        Me.txtPostCode.BackColor = System.Drawing.Color.MistyRose
        Me.txtPostCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPostCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPostCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPostCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPostCode.Location = New System.Drawing.Point(168, 296)
        Me.txtPostCode.MaxLength = 25
        Me.txtPostCode.Name = "txtPostCode"
        Me.txtPostCode.ReadOnly = True
        Me.txtPostCode.Size = New System.Drawing.Size(96, 21)
        Me.txtPostCode.TabIndex = 239
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(88, 296)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 24)
        Me.Label12.TabIndex = 238
        Me.Label12.Text = "Post Code"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCounty
        '
        Me.txtCounty.BackColor = System.Drawing.Color.MistyRose
        Me.txtCounty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCounty.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCounty.Location = New System.Drawing.Point(168, 272)
        Me.txtCounty.MaxLength = 25
        Me.txtCounty.Name = "txtCounty"
        Me.txtCounty.ReadOnly = True
        Me.txtCounty.Size = New System.Drawing.Size(240, 21)
        Me.txtCounty.TabIndex = 237
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(88, 272)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 24)
        Me.Label11.TabIndex = 236
        Me.Label11.Text = "County"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTown
        '
        Me.txtTown.BackColor = System.Drawing.Color.MistyRose
        Me.txtTown.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTown.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTown.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTown.Location = New System.Drawing.Point(168, 248)
        Me.txtTown.MaxLength = 25
        Me.txtTown.Name = "txtTown"
        Me.txtTown.ReadOnly = True
        Me.txtTown.Size = New System.Drawing.Size(240, 21)
        Me.txtTown.TabIndex = 235
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(88, 248)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 24)
        Me.Label10.TabIndex = 234
        Me.Label10.Text = "Town"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLocality
        '
        Me.txtLocality.BackColor = System.Drawing.Color.MistyRose
        Me.txtLocality.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLocality.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocality.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtLocality.Location = New System.Drawing.Point(168, 224)
        Me.txtLocality.MaxLength = 25
        Me.txtLocality.Name = "txtLocality"
        Me.txtLocality.ReadOnly = True
        Me.txtLocality.Size = New System.Drawing.Size(240, 21)
        Me.txtLocality.TabIndex = 233
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(88, 224)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 24)
        Me.Label9.TabIndex = 232
        Me.Label9.Text = "Locality"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStreet
        '
        Me.txtStreet.BackColor = System.Drawing.Color.MistyRose
        Me.txtStreet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStreet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStreet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtStreet.Location = New System.Drawing.Point(168, 200)
        Me.txtStreet.MaxLength = 25
        Me.txtStreet.Name = "txtStreet"
        Me.txtStreet.ReadOnly = True
        Me.txtStreet.Size = New System.Drawing.Size(240, 21)
        Me.txtStreet.TabIndex = 231
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(88, 200)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 24)
        Me.Label8.TabIndex = 230
        Me.Label8.Text = "Street"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProperty
        '
        Me.txtProperty.BackColor = System.Drawing.Color.MistyRose
        Me.txtProperty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProperty.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProperty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtProperty.Location = New System.Drawing.Point(168, 176)
        Me.txtProperty.MaxLength = 25
        Me.txtProperty.Name = "txtProperty"
        Me.txtProperty.ReadOnly = True
        Me.txtProperty.Size = New System.Drawing.Size(240, 21)
        Me.txtProperty.TabIndex = 229
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(88, 176)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 24)
        Me.Label7.TabIndex = 228
        Me.Label7.Text = "Property"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContactSurname
        '
        Me.txtContactSurname.BackColor = System.Drawing.Color.MistyRose
        Me.txtContactSurname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContactSurname.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactSurname.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtContactSurname.Location = New System.Drawing.Point(168, 152)
        Me.txtContactSurname.MaxLength = 25
        Me.txtContactSurname.Name = "txtContactSurname"
        Me.txtContactSurname.ReadOnly = True
        Me.txtContactSurname.Size = New System.Drawing.Size(176, 21)
        Me.txtContactSurname.TabIndex = 227
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(56, 152)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 24)
        Me.Label6.TabIndex = 226
        Me.Label6.Text = "Contact Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContactForename
        '
        Me.txtContactForename.BackColor = System.Drawing.Color.MistyRose
        Me.txtContactForename.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContactForename.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactForename.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtContactForename.Location = New System.Drawing.Point(168, 128)
        Me.txtContactForename.MaxLength = 25
        Me.txtContactForename.Name = "txtContactForename"
        Me.txtContactForename.ReadOnly = True
        Me.txtContactForename.Size = New System.Drawing.Size(176, 21)
        Me.txtContactForename.TabIndex = 225
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(56, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 24)
        Me.Label5.TabIndex = 224
        Me.Label5.Text = "Contact Forename"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(56, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 24)
        Me.Label4.TabIndex = 222
        Me.Label4.Text = "Contact Title"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustName
        '
        Me.txtCustName.BackColor = System.Drawing.Color.MistyRose
        Me.txtCustName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustName.Location = New System.Drawing.Point(168, 48)
        Me.txtCustName.MaxLength = 25
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.ReadOnly = True
        Me.txtCustName.Size = New System.Drawing.Size(240, 21)
        Me.txtCustName.TabIndex = 221
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 24)
        Me.Label2.TabIndex = 220
        Me.Label2.Text = "Customer/Company Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(16, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(152, 24)
        Me.Label3.TabIndex = 219
        Me.Label3.Text = "Customer Reference No *"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustRefNo
        '
        Me.txtCustRefNo.BackColor = System.Drawing.Color.Honeydew
        Me.txtCustRefNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustRefNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustRefNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustRefNo.Location = New System.Drawing.Point(168, 24)
        Me.txtCustRefNo.MaxLength = 25
        Me.txtCustRefNo.Name = "txtCustRefNo"
        Me.txtCustRefNo.Size = New System.Drawing.Size(240, 21)
        Me.txtCustRefNo.TabIndex = 218
        '
        'btnAddNewCust
        '
        Me.btnAddNewCust.BackColor = System.Drawing.Color.White
        Me.btnAddNewCust.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddNewCust.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddNewCust.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddNewCust.ImageIndex = 7
        Me.btnAddNewCust.ImageList = Me.ilSmall
        Me.btnAddNewCust.Location = New System.Drawing.Point(792, 392)
        Me.btnAddNewCust.Name = "btnAddNewCust"
        Me.btnAddNewCust.Size = New System.Drawing.Size(144, 32)
        Me.btnAddNewCust.TabIndex = 280
        Me.btnAddNewCust.TabStop = False
        Me.btnAddNewCust.Text = "Add as New Customer"
        Me.btnAddNewCust.UseVisualStyleBackColor = False
        Me.btnAddNewCust.Visible = False
        '
        'ilSmall
        '
        Me.ilSmall.ImageStream = CType(resources.GetObject("ilSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilSmall.Images.SetKeyName(0, "")
        Me.ilSmall.Images.SetKeyName(1, "")
        Me.ilSmall.Images.SetKeyName(2, "")
        Me.ilSmall.Images.SetKeyName(3, "")
        Me.ilSmall.Images.SetKeyName(4, "")
        Me.ilSmall.Images.SetKeyName(5, "")
        Me.ilSmall.Images.SetKeyName(6, "ARW06DN.ICO")
        Me.ilSmall.Images.SetKeyName(7, "")
        Me.ilSmall.Images.SetKeyName(8, "")
        Me.ilSmall.Images.SetKeyName(9, "ARW06RT.ICO")
        '
        'tpDelivery
        '
        Me.tpDelivery.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.tpDelivery.Controls.Add(Me.btnCopyFromCust)
        Me.tpDelivery.Controls.Add(Me.cboxContactTitleDel)
        Me.tpDelivery.Controls.Add(Me.lblDELADDID)
        Me.tpDelivery.Controls.Add(Me.btnUpdateDel)
        Me.tpDelivery.Controls.Add(Me.lblDELID)
        Me.tpDelivery.Controls.Add(Me.pDelDetails)
        Me.tpDelivery.Controls.Add(Me.btnAddNewDel)
        Me.tpDelivery.Controls.Add(Me.btnCustRefSearchDel)
        Me.tpDelivery.Controls.Add(Me.pPostCodesDel)
        Me.tpDelivery.Controls.Add(Me.btnFindDel)
        Me.tpDelivery.Controls.Add(Me.txtEmailDel)
        Me.tpDelivery.Controls.Add(Me.Label18)
        Me.tpDelivery.Controls.Add(Me.txtFaxDel)
        Me.tpDelivery.Controls.Add(Me.Label19)
        Me.tpDelivery.Controls.Add(Me.txtMobileDel)
        Me.tpDelivery.Controls.Add(Me.Label20)
        Me.tpDelivery.Controls.Add(Me.txtTelDel)
        Me.tpDelivery.Controls.Add(Me.Label21)
        Me.tpDelivery.Controls.Add(Me.txtPostCodeDel)
        Me.tpDelivery.Controls.Add(Me.Label22)
        Me.tpDelivery.Controls.Add(Me.txtCountyDel)
        Me.tpDelivery.Controls.Add(Me.Label23)
        Me.tpDelivery.Controls.Add(Me.txtTownDel)
        Me.tpDelivery.Controls.Add(Me.Label24)
        Me.tpDelivery.Controls.Add(Me.txtLocalityDel)
        Me.tpDelivery.Controls.Add(Me.Label25)
        Me.tpDelivery.Controls.Add(Me.txtSite)
        Me.tpDelivery.Controls.Add(Me.Label26)
        Me.tpDelivery.Controls.Add(Me.txtPlot)
        Me.tpDelivery.Controls.Add(Me.Label27)
        Me.tpDelivery.Controls.Add(Me.txtContactSurnameDel)
        Me.tpDelivery.Controls.Add(Me.Label28)
        Me.tpDelivery.Controls.Add(Me.txtContactForenameDel)
        Me.tpDelivery.Controls.Add(Me.Label29)
        Me.tpDelivery.Controls.Add(Me.Label30)
        Me.tpDelivery.Controls.Add(Me.txtCompanyName)
        Me.tpDelivery.Controls.Add(Me.Label31)
        Me.tpDelivery.Controls.Add(Me.Label17)
        Me.tpDelivery.Controls.Add(Me.txtCustRefDel)
        Me.tpDelivery.Controls.Add(Me.cboxShowDefDels)
        Me.tpDelivery.Location = New System.Drawing.Point(4, 22)
        Me.tpDelivery.Name = "tpDelivery"
        Me.tpDelivery.Size = New System.Drawing.Size(958, 570)
        Me.tpDelivery.TabIndex = 1
        Me.tpDelivery.Text = "Delivery Details"
        Me.tpDelivery.UseVisualStyleBackColor = True
        '
        'btnCopyFromCust
        '
        Me.btnCopyFromCust.BackColor = System.Drawing.Color.White
        Me.btnCopyFromCust.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyFromCust.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyFromCust.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCopyFromCust.ImageIndex = 9
        Me.btnCopyFromCust.ImageList = Me.ilSmall
        Me.btnCopyFromCust.Location = New System.Drawing.Point(16, 344)
        Me.btnCopyFromCust.Name = "btnCopyFromCust"
        Me.btnCopyFromCust.Size = New System.Drawing.Size(137, 32)
        Me.btnCopyFromCust.TabIndex = 310
        Me.btnCopyFromCust.TabStop = False
        Me.btnCopyFromCust.Text = "Copy Details From Customer"
        Me.btnCopyFromCust.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCopyFromCust.UseVisualStyleBackColor = False
        '
        'cboxContactTitleDel
        '
        Me.cboxContactTitleDel.BackColor = System.Drawing.Color.MistyRose
        Me.cboxContactTitleDel.Enabled = False
        Me.cboxContactTitleDel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxContactTitleDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxContactTitleDel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxContactTitleDel.ItemHeight = 13
        Me.cboxContactTitleDel.Items.AddRange(New Object() {"Mr.", "Mrs.", "Miss."})
        Me.cboxContactTitleDel.Location = New System.Drawing.Point(168, 104)
        Me.cboxContactTitleDel.MaxLength = 25
        Me.cboxContactTitleDel.Name = "cboxContactTitleDel"
        Me.cboxContactTitleDel.Size = New System.Drawing.Size(104, 21)
        Me.cboxContactTitleDel.TabIndex = 309
        '
        'lblDELADDID
        '
        Me.lblDELADDID.BackColor = System.Drawing.Color.Transparent
        Me.lblDELADDID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDELADDID.ForeColor = System.Drawing.Color.Navy
        Me.lblDELADDID.Location = New System.Drawing.Point(312, 96)
        Me.lblDELADDID.Name = "lblDELADDID"
        Me.lblDELADDID.Size = New System.Drawing.Size(112, 24)
        Me.lblDELADDID.TabIndex = 308
        Me.lblDELADDID.Text = "0"
        Me.lblDELADDID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDELADDID.Visible = False
        '
        'btnUpdateDel
        '
        Me.btnUpdateDel.BackColor = System.Drawing.Color.White
        Me.btnUpdateDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdateDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateDel.Image = CType(resources.GetObject("btnUpdateDel.Image"), System.Drawing.Image)
        Me.btnUpdateDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdateDel.Location = New System.Drawing.Point(168, 344)
        Me.btnUpdateDel.Name = "btnUpdateDel"
        Me.btnUpdateDel.Size = New System.Drawing.Size(137, 32)
        Me.btnUpdateDel.TabIndex = 307
        Me.btnUpdateDel.TabStop = False
        Me.btnUpdateDel.Text = "Update Delivery"
        Me.btnUpdateDel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdateDel.UseVisualStyleBackColor = False
        Me.btnUpdateDel.Visible = False
        '
        'lblDELID
        '
        Me.lblDELID.BackColor = System.Drawing.Color.Transparent
        Me.lblDELID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDELID.ForeColor = System.Drawing.Color.Navy
        Me.lblDELID.Location = New System.Drawing.Point(312, 72)
        Me.lblDELID.Name = "lblDELID"
        Me.lblDELID.Size = New System.Drawing.Size(112, 24)
        Me.lblDELID.TabIndex = 298
        Me.lblDELID.Text = "0"
        Me.lblDELID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDELID.Visible = False
        '
        'pDelDetails
        '
        Me.pDelDetails.BackColor = System.Drawing.Color.MistyRose
        Me.pDelDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pDelDetails.Controls.Add(Me.lblDelCusts)
        Me.pDelDetails.Controls.Add(Me.btnUseDelDetails)
        Me.pDelDetails.Controls.Add(Me.btnCancelDelDetails)
        Me.pDelDetails.Controls.Add(Me.lviewDelDetails)
        Me.pDelDetails.Location = New System.Drawing.Point(457, 10)
        Me.pDelDetails.Name = "pDelDetails"
        Me.pDelDetails.Size = New System.Drawing.Size(480, 160)
        Me.pDelDetails.TabIndex = 281
        Me.pDelDetails.Visible = False
        '
        'lblDelCusts
        '
        Me.lblDelCusts.BackColor = System.Drawing.Color.Transparent
        Me.lblDelCusts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDelCusts.ForeColor = System.Drawing.Color.Navy
        Me.lblDelCusts.Location = New System.Drawing.Point(264, 120)
        Me.lblDelCusts.Name = "lblDelCusts"
        Me.lblDelCusts.Size = New System.Drawing.Size(208, 24)
        Me.lblDelCusts.TabIndex = 254
        Me.lblDelCusts.Text = "Records Found (0)"
        Me.lblDelCusts.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnUseDelDetails
        '
        Me.btnUseDelDetails.BackColor = System.Drawing.Color.White
        Me.btnUseDelDetails.Enabled = False
        Me.btnUseDelDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUseDelDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUseDelDetails.Image = CType(resources.GetObject("btnUseDelDetails.Image"), System.Drawing.Image)
        Me.btnUseDelDetails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUseDelDetails.Location = New System.Drawing.Point(8, 120)
        Me.btnUseDelDetails.Name = "btnUseDelDetails"
        Me.btnUseDelDetails.Size = New System.Drawing.Size(104, 32)
        Me.btnUseDelDetails.TabIndex = 253
        Me.btnUseDelDetails.TabStop = False
        Me.btnUseDelDetails.Text = "Use Details"
        Me.btnUseDelDetails.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUseDelDetails.UseVisualStyleBackColor = False
        '
        'btnCancelDelDetails
        '
        Me.btnCancelDelDetails.BackColor = System.Drawing.Color.White
        Me.btnCancelDelDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    End Sub

End Class
