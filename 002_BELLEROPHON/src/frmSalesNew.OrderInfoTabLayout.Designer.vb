Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalesNew))
        '
        'Label79
        '
        Me.Label79.Size = New System.Drawing.Size(88, 16)
        Me.Label79.TabIndex = 375
        Me.Label79.Text = "Collection Ref"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkCollection
        '
        Me.chkCollection.AutoSize = True
        Me.chkCollection.BackColor = System.Drawing.Color.Transparent
        Me.chkCollection.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkCollection.ForeColor = System.Drawing.Color.Navy
        Me.chkCollection.Location = New System.Drawing.Point(632, 280)
        Me.chkCollection.Name = "chkCollection"
        Me.chkCollection.Size = New System.Drawing.Size(132, 17)
        Me.chkCollection.TabIndex = 373
        Me.chkCollection.TabStop = False
        Me.chkCollection.Text = "Collection Required"
        Me.chkCollection.UseVisualStyleBackColor = False
        '
        'txtFOC2
        '
        Me.txtFOC2.BackColor = System.Drawing.Color.Honeydew
        Me.txtFOC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFOC2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFOC2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFOC2.Location = New System.Drawing.Point(433, 329)
        Me.txtFOC2.MaxLength = 0
        Me.txtFOC2.Name = "txtFOC2"
        Me.txtFOC2.Size = New System.Drawing.Size(152, 21)
        Me.txtFOC2.TabIndex = 17
        Me.txtFOC2.Tag = ""
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.Transparent
        Me.Label76.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label76.Location = New System.Drawing.Point(344, 329)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(96, 24)
        Me.Label76.TabIndex = 371
        Me.Label76.Text = "-FOC Reason->"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnLUDefHandle
        '
        Me.btnLUDefHandle.BackColor = System.Drawing.Color.White
        Me.btnLUDefHandle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUDefHandle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUDefHandle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUDefHandle.Location = New System.Drawing.Point(231, 193)
        Me.btnLUDefHandle.Name = "btnLUDefHandle"
        Me.btnLUDefHandle.Size = New System.Drawing.Size(25, 21)
        Me.btnLUDefHandle.TabIndex = 328
        Me.btnLUDefHandle.TabStop = False
        Me.btnLUDefHandle.Text = "..."
        Me.btnLUDefHandle.UseVisualStyleBackColor = False
        '
        'txtDefDrawerHandle
        '
        Me.txtDefDrawerHandle.BackColor = System.Drawing.Color.Honeydew
        Me.txtDefDrawerHandle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDefDrawerHandle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDefDrawerHandle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefDrawerHandle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDefDrawerHandle.Location = New System.Drawing.Point(344, 193)
        Me.txtDefDrawerHandle.MaxLength = 0
        Me.txtDefDrawerHandle.Name = "txtDefDrawerHandle"
        Me.txtDefDrawerHandle.Size = New System.Drawing.Size(64, 21)
        Me.txtDefDrawerHandle.TabIndex = 7
        Me.txtDefDrawerHandle.Tag = ""
        '
        'Label118
        '
        Me.Label118.BackColor = System.Drawing.Color.Transparent
        Me.Label118.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label118.Location = New System.Drawing.Point(255, 193)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(93, 24)
        Me.Label118.TabIndex = 370
        Me.Label118.Text = "Drawer Handle"
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnLUDefDrawerHandle
        '
        Me.btnLUDefDrawerHandle.BackColor = System.Drawing.Color.White
        Me.btnLUDefDrawerHandle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUDefDrawerHandle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUDefDrawerHandle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUDefDrawerHandle.Location = New System.Drawing.Point(407, 193)
        Me.btnLUDefDrawerHandle.Name = "btnLUDefDrawerHandle"
        Me.btnLUDefDrawerHandle.Size = New System.Drawing.Size(25, 21)
        Me.btnLUDefDrawerHandle.TabIndex = 369
        Me.btnLUDefDrawerHandle.TabStop = False
        Me.btnLUDefDrawerHandle.Text = "..."
        Me.btnLUDefDrawerHandle.UseVisualStyleBackColor = False
        '
        'btnAddIntNote
        '
        Me.btnAddIntNote.BackColor = System.Drawing.Color.White
        Me.btnAddIntNote.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddIntNote.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddIntNote.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddIntNote.Location = New System.Drawing.Point(736, 193)
        Me.btnAddIntNote.Name = "btnAddIntNote"
        Me.btnAddIntNote.Size = New System.Drawing.Size(104, 21)
        Me.btnAddIntNote.TabIndex = 365
        Me.btnAddIntNote.TabStop = False
        Me.btnAddIntNote.Text = "Add to Notes"
        Me.btnAddIntNote.UseVisualStyleBackColor = False
        '
        'Label117
        '
        Me.Label117.BackColor = System.Drawing.Color.Transparent
        Me.Label117.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label117.Location = New System.Drawing.Point(632, 200)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(88, 16)
        Me.Label117.TabIndex = 367
        Me.Label117.Text = "Internal Notes"
        Me.Label117.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIntNote
        '
        Me.txtIntNote.BackColor = System.Drawing.Color.MistyRose
        Me.txtIntNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIntNote.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIntNote.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtIntNote.Location = New System.Drawing.Point(632, 216)
        Me.txtIntNote.MaxLength = 0
        Me.txtIntNote.Multiline = True
        Me.txtIntNote.Name = "txtIntNote"
        Me.txtIntNote.ReadOnly = True
        Me.txtIntNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtIntNote.Size = New System.Drawing.Size(320, 56)
        Me.txtIntNote.TabIndex = 366
        Me.txtIntNote.TabStop = False
        '
        'Label116
        '
        Me.Label116.BackColor = System.Drawing.Color.Transparent
        Me.Label116.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label116.Location = New System.Drawing.Point(632, 144)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(320, 16)
        Me.Label116.TabIndex = 364
        Me.Label116.Text = "Add to Internal Notes"
        Me.Label116.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAddIntNote
        '
        Me.txtAddIntNote.BackColor = System.Drawing.Color.Honeydew
        Me.txtAddIntNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddIntNote.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddIntNote.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAddIntNote.Location = New System.Drawing.Point(632, 160)
        Me.txtAddIntNote.MaxLength = 0
        Me.txtAddIntNote.Multiline = True
        Me.txtAddIntNote.Name = "txtAddIntNote"
        Me.txtAddIntNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAddIntNote.Size = New System.Drawing.Size(320, 32)
        Me.txtAddIntNote.TabIndex = 363
        Me.txtAddIntNote.TabStop = False
        '
        'txtReqAppTime
        '
        Me.txtReqAppTime.BackColor = System.Drawing.Color.Honeydew
        Me.txtReqAppTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReqAppTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReqAppTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtReqAppTime.Location = New System.Drawing.Point(632, 120)
        Me.txtReqAppTime.MaxLength = 50
        Me.txtReqAppTime.Name = "txtReqAppTime"
        Me.txtReqAppTime.Size = New System.Drawing.Size(248, 21)
        Me.txtReqAppTime.TabIndex = 362
        Me.txtReqAppTime.TabStop = False
        Me.txtReqAppTime.Tag = ""
        '
        'txtCustRef
        '
        Me.txtCustRef.BackColor = System.Drawing.Color.Honeydew
        Me.txtCustRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustRef.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustRef.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustRef.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustRef.Location = New System.Drawing.Point(168, 96)
        Me.txtCustRef.MaxLength = 50
        Me.txtCustRef.Name = "txtCustRef"
        Me.txtCustRef.Size = New System.Drawing.Size(200, 21)
        Me.txtCustRef.TabIndex = 2
        Me.txtCustRef.Tag = ""
        '
        'Label111
        '
        Me.Label111.BackColor = System.Drawing.Color.Transparent
        Me.Label111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.ForeColor = System.Drawing.Color.Navy
        Me.Label111.Location = New System.Drawing.Point(8, 96)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(160, 24)
        Me.Label111.TabIndex = 359
        Me.Label111.Text = "Customer Ref"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnUseAppDate
        '
        Me.btnUseAppDate.BackColor = System.Drawing.Color.White
        Me.btnUseAppDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUseAppDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUseAppDate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUseAppDate.Location = New System.Drawing.Point(888, 96)
        Me.btnUseAppDate.Name = "btnUseAppDate"
        Me.btnUseAppDate.Size = New System.Drawing.Size(40, 21)
        Me.btnUseAppDate.TabIndex = 358
        Me.btnUseAppDate.TabStop = False
        Me.btnUseAppDate.Text = "Use"
        Me.btnUseAppDate.UseVisualStyleBackColor = False
        '
        'btnLUFOC2
        '
        Me.btnLUFOC2.BackColor = System.Drawing.Color.White
        Me.btnLUFOC2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUFOC2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUFOC2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUFOC2.Location = New System.Drawing.Point(584, 329)
        Me.btnLUFOC2.Name = "btnLUFOC2"
        Me.btnLUFOC2.Size = New System.Drawing.Size(25, 21)
        Me.btnLUFOC2.TabIndex = 356
        Me.btnLUFOC2.TabStop = False
        Me.btnLUFOC2.Text = "..."
        Me.btnLUFOC2.UseVisualStyleBackColor = False
        '
        'btnLUFOC1
        '
        Me.btnLUFOC1.BackColor = System.Drawing.Color.White
        Me.btnLUFOC1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUFOC1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUFOC1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUFOC1.Location = New System.Drawing.Point(584, 305)
        Me.btnLUFOC1.Name = "btnLUFOC1"
        Me.btnLUFOC1.Size = New System.Drawing.Size(25, 21)
        Me.btnLUFOC1.TabIndex = 354
        Me.btnLUFOC1.TabStop = False
        Me.btnLUFOC1.Text = "..."
        Me.btnLUFOC1.UseVisualStyleBackColor = False
        '
        'txtFOC1
        '
        Me.txtFOC1.BackColor = System.Drawing.Color.Honeydew
        Me.txtFOC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFOC1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFOC1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFOC1.Location = New System.Drawing.Point(433, 305)
        Me.txtFOC1.MaxLength = 0
        Me.txtFOC1.Name = "txtFOC1"
        Me.txtFOC1.Size = New System.Drawing.Size(152, 21)
        Me.txtFOC1.TabIndex = 16
        Me.txtFOC1.Tag = ""
        '
        'btnLULevel7
        '
        Me.btnLULevel7.BackColor = System.Drawing.Color.White
        Me.btnLULevel7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLULevel7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLULevel7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLULevel7.Location = New System.Drawing.Point(319, 377)
        Me.btnLULevel7.Name = "btnLULevel7"
        Me.btnLULevel7.Size = New System.Drawing.Size(25, 21)
        Me.btnLULevel7.TabIndex = 352
        Me.btnLULevel7.TabStop = False
        Me.btnLULevel7.Text = "..."
        Me.btnLULevel7.UseVisualStyleBackColor = False
        '
        'txtLevel7
        '
        Me.txtLevel7.BackColor = System.Drawing.Color.Honeydew
        Me.txtLevel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLevel7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevel7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtLevel7.Location = New System.Drawing.Point(168, 377)
        Me.txtLevel7.MaxLength = 0
        Me.txtLevel7.Name = "txtLevel7"
        Me.txtLevel7.Size = New System.Drawing.Size(152, 21)
        Me.txtLevel7.TabIndex = 14
        Me.txtLevel7.Tag = ""
        '
        'btnLULevel6
        '
        Me.btnLULevel6.BackColor = System.Drawing.Color.White
        Me.btnLULevel6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLULevel6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLULevel6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLULevel6.Location = New System.Drawing.Point(319, 353)
        Me.btnLULevel6.Name = "btnLULevel6"
        Me.btnLULevel6.Size = New System.Drawing.Size(25, 21)
        Me.btnLULevel6.TabIndex = 350
        Me.btnLULevel6.TabStop = False
        Me.btnLULevel6.Text = "..."
        Me.btnLULevel6.UseVisualStyleBackColor = False
        '
        'txtLevel6
        '
        Me.txtLevel6.BackColor = System.Drawing.Color.Honeydew
        Me.txtLevel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLevel6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevel6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtLevel6.Location = New System.Drawing.Point(168, 353)
        Me.txtLevel6.MaxLength = 0
        Me.txtLevel6.Name = "txtLevel6"
        Me.txtLevel6.ReadOnly = True
        Me.txtLevel6.Size = New System.Drawing.Size(152, 21)
        Me.txtLevel6.TabIndex = 13
        Me.txtLevel6.Tag = ""
        '
        'btnLUlevel5
        '
        Me.btnLUlevel5.BackColor = System.Drawing.Color.White
        Me.btnLUlevel5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUlevel5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUlevel5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUlevel5.Location = New System.Drawing.Point(319, 329)
        Me.btnLUlevel5.Name = "btnLUlevel5"
        Me.btnLUlevel5.Size = New System.Drawing.Size(25, 21)
        Me.btnLUlevel5.TabIndex = 348
        Me.btnLUlevel5.TabStop = False
        Me.btnLUlevel5.Text = "..."
        Me.btnLUlevel5.UseVisualStyleBackColor = False
        '
        'txtLevel5
        '
        Me.txtLevel5.BackColor = System.Drawing.Color.Honeydew
        Me.txtLevel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLevel5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevel5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtLevel5.Location = New System.Drawing.Point(168, 329)
        Me.txtLevel5.MaxLength = 0
        Me.txtLevel5.Name = "txtLevel5"
        Me.txtLevel5.Size = New System.Drawing.Size(152, 21)
        Me.txtLevel5.TabIndex = 12
        Me.txtLevel5.Tag = ""
        '
        'btnLULevel4
        '
        Me.btnLULevel4.BackColor = System.Drawing.Color.White
        Me.btnLULevel4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLULevel4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLULevel4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLULevel4.Location = New System.Drawing.Point(319, 305)
        Me.btnLULevel4.Name = "btnLULevel4"
        Me.btnLULevel4.Size = New System.Drawing.Size(25, 21)
        Me.btnLULevel4.TabIndex = 346
        Me.btnLULevel4.TabStop = False
        Me.btnLULevel4.Text = "..."
        Me.btnLULevel4.UseVisualStyleBackColor = False
        '
        'txtLevel4
        '
        Me.txtLevel4.BackColor = System.Drawing.Color.Honeydew
        Me.txtLevel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLevel4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtLevel4.Location = New System.Drawing.Point(168, 305)
        Me.txtLevel4.MaxLength = 0
        Me.txtLevel4.Name = "txtLevel4"
        Me.txtLevel4.ReadOnly = True
        Me.txtLevel4.Size = New System.Drawing.Size(152, 21)
        Me.txtLevel4.TabIndex = 11
        Me.txtLevel4.Tag = ""
        '
        'btnLULevel3
        '
        Me.btnLULevel3.BackColor = System.Drawing.Color.White
        Me.btnLULevel3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLULevel3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLULevel3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLULevel3.Location = New System.Drawing.Point(319, 281)
        Me.btnLULevel3.Name = "btnLULevel3"
        Me.btnLULevel3.Size = New System.Drawing.Size(25, 21)
        Me.btnLULevel3.TabIndex = 344
        Me.btnLULevel3.TabStop = False
        Me.btnLULevel3.Text = "..."
        Me.btnLULevel3.UseVisualStyleBackColor = False
        '
        'txtLevel3
        '
        Me.txtLevel3.BackColor = System.Drawing.Color.Honeydew
        Me.txtLevel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLevel3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtLevel3.Location = New System.Drawing.Point(168, 281)
        Me.txtLevel3.MaxLength = 0
        Me.txtLevel3.Name = "txtLevel3"
        Me.txtLevel3.Size = New System.Drawing.Size(152, 21)
        Me.txtLevel3.TabIndex = 10
        Me.txtLevel3.Tag = ""
        '
        'btnLULevel2
        '
        Me.btnLULevel2.BackColor = System.Drawing.Color.White
        Me.btnLULevel2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLULevel2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLULevel2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLULevel2.Location = New System.Drawing.Point(319, 257)
        Me.btnLULevel2.Name = "btnLULevel2"
        Me.btnLULevel2.Size = New System.Drawing.Size(25, 21)
        Me.btnLULevel2.TabIndex = 342
        Me.btnLULevel2.TabStop = False
        Me.btnLULevel2.Text = "..."
        Me.btnLULevel2.UseVisualStyleBackColor = False
        '
        'txtLevel2
        '
        Me.txtLevel2.BackColor = System.Drawing.Color.Honeydew
        Me.txtLevel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLevel2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtLevel2.Location = New System.Drawing.Point(168, 257)
        Me.txtLevel2.MaxLength = 0
        Me.txtLevel2.Name = "txtLevel2"
        Me.txtLevel2.Size = New System.Drawing.Size(152, 21)
        Me.txtLevel2.TabIndex = 9
        Me.txtLevel2.Tag = ""
        '
        'btnLULevel1
        '
        Me.btnLULevel1.BackColor = System.Drawing.Color.White
        Me.btnLULevel1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLULevel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLULevel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLULevel1.Location = New System.Drawing.Point(319, 233)
        Me.btnLULevel1.Name = "btnLULevel1"
        Me.btnLULevel1.Size = New System.Drawing.Size(25, 21)
        Me.btnLULevel1.TabIndex = 340
        Me.btnLULevel1.TabStop = False
        Me.btnLULevel1.Text = "..."
        Me.btnLULevel1.UseVisualStyleBackColor = False
        '
        'txtLevel1
        '
        Me.txtLevel1.BackColor = System.Drawing.Color.Honeydew
        Me.txtLevel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLevel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtLevel1.Location = New System.Drawing.Point(168, 233)
        Me.txtLevel1.MaxLength = 0
        Me.txtLevel1.Name = "txtLevel1"
        Me.txtLevel1.Size = New System.Drawing.Size(152, 21)
        Me.txtLevel1.TabIndex = 8
        Me.txtLevel1.Tag = ""
        '
        'btnLUCustAge
        '
        Me.btnLUCustAge.BackColor = System.Drawing.Color.White
        Me.btnLUCustAge.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUCustAge.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUCustAge.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUCustAge.Location = New System.Drawing.Point(920, 8)
        Me.btnLUCustAge.Name = "btnLUCustAge"
        Me.btnLUCustAge.Size = New System.Drawing.Size(25, 21)
        Me.btnLUCustAge.TabIndex = 334
        Me.btnLUCustAge.TabStop = False
        Me.btnLUCustAge.Text = "..."
        Me.btnLUCustAge.UseVisualStyleBackColor = False
        '
        'txtCustAge
        '
        Me.txtCustAge.BackColor = System.Drawing.Color.Honeydew
        Me.txtCustAge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustAge.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustAge.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustAge.Location = New System.Drawing.Point(849, 8)
        Me.txtCustAge.MaxLength = 0
        Me.txtCustAge.Name = "txtCustAge"
        Me.txtCustAge.Size = New System.Drawing.Size(72, 21)
        Me.txtCustAge.TabIndex = 333
        Me.txtCustAge.TabStop = False
        Me.txtCustAge.Tag = ""
        '
        'btnLUSourceDetail
        '
        Me.btnLUSourceDetail.BackColor = System.Drawing.Color.White
        Me.btnLUSourceDetail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUSourceDetail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUSourceDetail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUSourceDetail.Location = New System.Drawing.Point(743, 32)
        Me.btnLUSourceDetail.Name = "btnLUSourceDetail"
        Me.btnLUSourceDetail.Size = New System.Drawing.Size(25, 21)
        Me.btnLUSourceDetail.TabIndex = 332
        Me.btnLUSourceDetail.TabStop = False
        Me.btnLUSourceDetail.Text = "..."
        Me.btnLUSourceDetail.UseVisualStyleBackColor = False
        '
        'txtSourceDetail
        '
        Me.txtSourceDetail.BackColor = System.Drawing.Color.Honeydew
        Me.txtSourceDetail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSourceDetail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSourceDetail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSourceDetail.Location = New System.Drawing.Point(576, 32)
        Me.txtSourceDetail.MaxLength = 0
        Me.txtSourceDetail.Name = "txtSourceDetail"
        Me.txtSourceDetail.Size = New System.Drawing.Size(168, 21)
        Me.txtSourceDetail.TabIndex = 331
        Me.txtSourceDetail.TabStop = False
        Me.txtSourceDetail.Tag = ""
        '
        'btnLUSourceMaster
        '
        Me.btnLUSourceMaster.BackColor = System.Drawing.Color.White
        Me.btnLUSourceMaster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUSourceMaster.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUSourceMaster.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUSourceMaster.Location = New System.Drawing.Point(743, 8)
        Me.btnLUSourceMaster.Name = "btnLUSourceMaster"
        Me.btnLUSourceMaster.Size = New System.Drawing.Size(25, 21)
        Me.btnLUSourceMaster.TabIndex = 330
        Me.btnLUSourceMaster.TabStop = False
        Me.btnLUSourceMaster.Text = "..."
        Me.btnLUSourceMaster.UseVisualStyleBackColor = False
        '
        'txtSourceMaster
        '
        Me.txtSourceMaster.BackColor = System.Drawing.Color.Honeydew
        Me.txtSourceMaster.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSourceMaster.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSourceMaster.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSourceMaster.Location = New System.Drawing.Point(576, 8)
        Me.txtSourceMaster.MaxLength = 0
        Me.txtSourceMaster.Name = "txtSourceMaster"
        Me.txtSourceMaster.Size = New System.Drawing.Size(168, 21)
        Me.txtSourceMaster.TabIndex = 329
        Me.txtSourceMaster.TabStop = False
        Me.txtSourceMaster.Tag = ""
        '
        'txtDefHandle
        '
        Me.txtDefHandle.BackColor = System.Drawing.Color.Honeydew
        Me.txtDefHandle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDefHandle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDefHandle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefHandle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDefHandle.Location = New System.Drawing.Point(168, 193)
        Me.txtDefHandle.MaxLength = 0
        Me.txtDefHandle.Name = "txtDefHandle"
        Me.txtDefHandle.Size = New System.Drawing.Size(64, 21)
        Me.txtDefHandle.TabIndex = 6
        Me.txtDefHandle.Tag = ""
        '
        'btnLUDefCarcass
        '
        Me.btnLUDefCarcass.BackColor = System.Drawing.Color.White
        Me.btnLUDefCarcass.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUDefCarcass.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUDefCarcass.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUDefCarcass.Location = New System.Drawing.Point(407, 144)
        Me.btnLUDefCarcass.Name = "btnLUDefCarcass"
        Me.btnLUDefCarcass.Size = New System.Drawing.Size(25, 21)
        Me.btnLUDefCarcass.TabIndex = 326
        Me.btnLUDefCarcass.TabStop = False
        Me.btnLUDefCarcass.Text = "..."
        Me.btnLUDefCarcass.UseVisualStyleBackColor = False
        '
        'txtDefCarcass
        '
        Me.txtDefCarcass.BackColor = System.Drawing.Color.Honeydew
        Me.txtDefCarcass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDefCarcass.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDefCarcass.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefCarcass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDefCarcass.Location = New System.Drawing.Point(168, 144)
        Me.txtDefCarcass.MaxLength = 0
        Me.txtDefCarcass.Name = "txtDefCarcass"
        Me.txtDefCarcass.Size = New System.Drawing.Size(240, 21)
        Me.txtDefCarcass.TabIndex = 4
        Me.txtDefCarcass.Tag = ""
        '
        'btnLUDefRange
        '
        Me.btnLUDefRange.BackColor = System.Drawing.Color.White
        Me.btnLUDefRange.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUDefRange.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUDefRange.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUDefRange.Location = New System.Drawing.Point(407, 120)
        Me.btnLUDefRange.Name = "btnLUDefRange"
        Me.btnLUDefRange.Size = New System.Drawing.Size(25, 21)
        Me.btnLUDefRange.TabIndex = 324
        Me.btnLUDefRange.TabStop = False
        Me.btnLUDefRange.Text = "..."
        Me.btnLUDefRange.UseVisualStyleBackColor = False
        '
        'txtDefRange
        '
        Me.txtDefRange.BackColor = System.Drawing.Color.Honeydew
        Me.txtDefRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDefRange.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDefRange.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefRange.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDefRange.Location = New System.Drawing.Point(168, 120)
        Me.txtDefRange.MaxLength = 0
        Me.txtDefRange.Name = "txtDefRange"
        Me.txtDefRange.Size = New System.Drawing.Size(240, 21)
        Me.txtDefRange.TabIndex = 3
        Me.txtDefRange.Tag = ""
        '
        'btnLUContactPerson
        '
        Me.btnLUContactPerson.BackColor = System.Drawing.Color.White
        Me.btnLUContactPerson.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUContactPerson.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUContactPerson.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUContactPerson.Location = New System.Drawing.Point(359, 32)
        Me.btnLUContactPerson.Name = "btnLUContactPerson"
        Me.btnLUContactPerson.Size = New System.Drawing.Size(25, 21)
        Me.btnLUContactPerson.TabIndex = 321
        Me.btnLUContactPerson.TabStop = False
        Me.btnLUContactPerson.Text = "..."
        Me.btnLUContactPerson.UseVisualStyleBackColor = False
        '
        'txtContactPerson
        '
        Me.txtContactPerson.BackColor = System.Drawing.Color.Honeydew
        Me.txtContactPerson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContactPerson.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactPerson.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtContactPerson.Location = New System.Drawing.Point(168, 32)
        Me.txtContactPerson.MaxLength = 0
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.Size = New System.Drawing.Size(192, 21)
        Me.txtContactPerson.TabIndex = 1
        Me.txtContactPerson.Tag = ""
        '
        'btnLUSalesPerson
        '
        Me.btnLUSalesPerson.BackColor = System.Drawing.Color.White
        Me.btnLUSalesPerson.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUSalesPerson.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUSalesPerson.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUSalesPerson.Location = New System.Drawing.Point(359, 8)
        Me.btnLUSalesPerson.Name = "btnLUSalesPerson"
        Me.btnLUSalesPerson.Size = New System.Drawing.Size(25, 21)
        Me.btnLUSalesPerson.TabIndex = 319
        Me.btnLUSalesPerson.TabStop = False
        Me.btnLUSalesPerson.Text = "..."
        Me.btnLUSalesPerson.UseVisualStyleBackColor = False
        '
        'txtSalesPerson
        '
        Me.txtSalesPerson.BackColor = System.Drawing.Color.Honeydew
        Me.txtSalesPerson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalesPerson.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalesPerson.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSalesPerson.Location = New System.Drawing.Point(168, 8)
        Me.txtSalesPerson.MaxLength = 0
        Me.txtSalesPerson.Name = "txtSalesPerson"
        Me.txtSalesPerson.Size = New System.Drawing.Size(192, 21)
        Me.txtSalesPerson.TabIndex = 0
        Me.txtSalesPerson.Tag = ""
        '
        'btnUpdateInfo
        '
        Me.btnUpdateInfo.BackColor = System.Drawing.Color.White
        Me.btnUpdateInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdateInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateInfo.Image = CType(resources.GetObject("btnUpdateInfo.Image"), System.Drawing.Image)
        Me.btnUpdateInfo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdateInfo.Location = New System.Drawing.Point(350, 376)
        Me.btnUpdateInfo.Name = "btnUpdateInfo"
        Me.btnUpdateInfo.Size = New System.Drawing.Size(258, 23)
        Me.btnUpdateInfo.TabIndex = 19
        Me.btnUpdateInfo.Text = "Update Order Info"
        Me.btnUpdateInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdateInfo.UseVisualStyleBackColor = False
        Me.btnUpdateInfo.Visible = False
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Transparent
        Me.Label80.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label80.Location = New System.Drawing.Point(344, 353)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(112, 24)
        Me.Label80.TabIndex = 314
        Me.Label80.Text = "-Link Order No--->"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnLinkOrder
        '
        Me.btnLinkOrder.BackColor = System.Drawing.Color.White
        Me.btnLinkOrder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLinkOrder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLinkOrder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLinkOrder.Location = New System.Drawing.Point(584, 353)
        Me.btnLinkOrder.Name = "btnLinkOrder"
        Me.btnLinkOrder.Size = New System.Drawing.Size(25, 21)
        Me.btnLinkOrder.TabIndex = 313
        Me.btnLinkOrder.TabStop = False
        Me.btnLinkOrder.Text = "..."
        Me.btnLinkOrder.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Honeydew
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox1.Location = New System.Drawing.Point(459, 353)
        Me.TextBox1.MaxLength = 25
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(22, 21)
        Me.TextBox1.TabIndex = 311
        Me.TextBox1.TabStop = False
        Me.TextBox1.Tag = "1"
        Me.TextBox1.Text = "SO"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLinkOrder
        '
        Me.txtLinkOrder.BackColor = System.Drawing.Color.Honeydew
        Me.txtLinkOrder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLinkOrder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLinkOrder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtLinkOrder.Location = New System.Drawing.Point(480, 353)
        Me.txtLinkOrder.MaxLength = 12
        Me.txtLinkOrder.Name = "txtLinkOrder"
        Me.txtLinkOrder.Size = New System.Drawing.Size(105, 21)
        Me.txtLinkOrder.TabIndex = 18
        Me.txtLinkOrder.Tag = ""
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label77.Location = New System.Drawing.Point(344, 305)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(96, 24)
        Me.Label77.TabIndex = 308
        Me.Label77.Text = "-FOC Reason->"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Navy
        Me.Label66.Location = New System.Drawing.Point(48, 377)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(120, 24)
        Me.Label66.TabIndex = 297
        Me.Label66.Text = "Full/Sundry(7)"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Navy
        Me.Label65.Location = New System.Drawing.Point(40, 353)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(128, 24)
        Me.Label65.TabIndex = 295
        Me.Label65.Text = "New/Additional(6)"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Navy
        Me.Label64.Location = New System.Drawing.Point(24, 329)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(144, 24)
        Me.Label64.TabIndex = 293
        Me.Label64.Text = "Cross Charge Type(5)"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Navy
        Me.Label53.Location = New System.Drawing.Point(64, 305)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(104, 24)
        Me.Label53.TabIndex = 291
        Me.Label53.Text = "Charge Type(4)"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(56, 281)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(112, 24)
        Me.Label16.TabIndex = 289
        Me.Label16.Text = "Schedule Type(3)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(24, 217)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(144, 16)
        Me.Label15.TabIndex = 288
        Me.Label15.Text = "Order Categorisation"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(104, 257)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 24)
        Me.Label14.TabIndex = 286
        Me.Label14.Text = "Type(2)"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(80, 233)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 24)
        Me.Label13.TabIndex = 284
        Me.Label13.Text = "Category(1)"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnClearAppDate
        '
        Me.btnClearAppDate.BackColor = System.Drawing.Color.White
        Me.btnClearAppDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearAppDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearAppDate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearAppDate.Location = New System.Drawing.Point(719, 96)
        Me.btnClearAppDate.Name = "btnClearAppDate"
        Me.btnClearAppDate.Size = New System.Drawing.Size(48, 21)
        Me.btnClearAppDate.TabIndex = 282
        Me.btnClearAppDate.TabStop = False
        Me.btnClearAppDate.Text = "Clear"
        Me.btnClearAppDate.UseVisualStyleBackColor = False
        '
        'txtReqAppDate
        '
        Me.txtReqAppDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtReqAppDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReqAppDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReqAppDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtReqAppDate.Location = New System.Drawing.Point(632, 96)
        Me.txtReqAppDate.MaxLength = 0
        Me.txtReqAppDate.Name = "txtReqAppDate"
        Me.txtReqAppDate.ReadOnly = True
        Me.txtReqAppDate.Size = New System.Drawing.Size(88, 21)
        Me.txtReqAppDate.TabIndex = 281
        Me.txtReqAppDate.TabStop = False
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label52.Location = New System.Drawing.Point(776, 80)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(104, 16)
        Me.Label52.TabIndex = 280
        Me.Label52.Text = "Pick Date"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label51.Location = New System.Drawing.Point(312, 56)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(112, 16)
        Me.Label51.TabIndex = 279
        Me.Label51.Text = "Pick Date"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpReqAppDate
        '
        Me.dtpReqAppDate.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpReqAppDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpReqAppDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpReqAppDate.Location = New System.Drawing.Point(776, 97)
        Me.dtpReqAppDate.Name = "dtpReqAppDate"
        Me.dtpReqAppDate.Size = New System.Drawing.Size(104, 21)
        Me.dtpReqAppDate.TabIndex = 263
        Me.dtpReqAppDate.TabStop = False
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label50.Location = New System.Drawing.Point(514, 80)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(116, 36)
        Me.Label50.TabIndex = 262
        Me.Label50.Text = "Requested Appointment Date"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label43.Location = New System.Drawing.Point(352, 217)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(264, 16)
        Me.Label43.TabIndex = 261
        Me.Label43.Text = "Order Notes (Not for Products or Appliances)"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.Color.Honeydew
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNotes.Location = New System.Drawing.Point(352, 233)
        Me.txtNotes.MaxLength = 0
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(200, 71)
        Me.txtNotes.TabIndex = 15
        '
        'txtCustBudget
        '
        Me.txtCustBudget.BackColor = System.Drawing.Color.Honeydew
        Me.txtCustBudget.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustBudget.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustBudget.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustBudget.Location = New System.Drawing.Point(848, 32)
        Me.txtCustBudget.MaxLength = 6
        Me.txtCustBudget.Name = "txtCustBudget"
        Me.txtCustBudget.Size = New System.Drawing.Size(72, 21)
        Me.txtCustBudget.TabIndex = 255
        Me.txtCustBudget.TabStop = False
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label41.Location = New System.Drawing.Point(769, 7)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(80, 24)
        Me.Label41.TabIndex = 242
        Me.Label41.Text = "Age Bracket"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label40.Location = New System.Drawing.Point(784, 32)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(64, 24)
        Me.Label40.TabIndex = 240
        Me.Label40.Text = "Budget £"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label39.Location = New System.Drawing.Point(480, 32)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(96, 24)
        Me.Label39.TabIndex = 238
        Me.Label39.Text = "Source Detail"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label38.Location = New System.Drawing.Point(480, 8)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(96, 24)
        Me.Label38.TabIndex = 236
        Me.Label38.Text = "Source Master"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Transparent
    End Sub

#End Region


    End Class
