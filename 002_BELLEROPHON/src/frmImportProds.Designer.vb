Imports Microsoft.VisualBasic.FileIO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportProds
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportProds))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtLeadTime = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblUnbold = New System.Windows.Forms.Label
        Me.lblBold = New System.Windows.Forms.Label
        Me.txtMin = New System.Windows.Forms.TextBox
        Me.txtMax = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtReqQty = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtPackSize = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtMinOrdQty = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.nListPer = New System.Windows.Forms.NumericUpDown
        Me.cbUplift = New System.Windows.Forms.CheckBox
        Me.rbCom = New System.Windows.Forms.RadioButton
        Me.rbRet = New System.Windows.Forms.RadioButton
        Me.txtProdType = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblProdTypeID = New System.Windows.Forms.Label
        Me.cbSupplier = New System.Windows.Forms.ComboBox
        Me.btnLUProdType = New System.Windows.Forms.Button
        Me.cbSYSSUP = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.tbFileName = New System.Windows.Forms.TextBox
        Me.btnChooseFile = New DevExpress.XtraEditors.SimpleButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.pErrs = New System.Windows.Forms.Panel
        Me.lvErrs = New System.Windows.Forms.ListView
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.btnCopyList = New DevExpress.XtraEditors.SimpleButton
        Me.btnCloseErrs = New DevExpress.XtraEditors.SimpleButton
        Me.dgvImp = New System.Windows.Forms.DataGridView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnViewErrs = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddProds = New DevExpress.XtraEditors.SimpleButton
        Me.btnExport = New DevExpress.XtraEditors.SimpleButton
        Me.pb1 = New DevExpress.XtraEditors.ProgressBarControl
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nListPer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pErrs.SuspendLayout()
        CType(Me.dgvImp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.pb1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(720, 20)
        Me.pTop.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(718, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Supplier Stock Import"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(720, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.SplitContainer1)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(720, 540)
        Me.pMain.TabIndex = 30
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label6)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.pErrs)
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgvImp)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Size = New System.Drawing.Size(718, 538)
        Me.SplitContainer1.SplitterDistance = 257
        Me.SplitContainer1.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtLeadTime)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.lblUnbold)
        Me.GroupBox1.Controls.Add(Me.lblBold)
        Me.GroupBox1.Controls.Add(Me.txtMin)
        Me.GroupBox1.Controls.Add(Me.txtMax)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtReqQty)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtPackSize)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtMinOrdQty)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.nListPer)
        Me.GroupBox1.Controls.Add(Me.cbUplift)
        Me.GroupBox1.Controls.Add(Me.rbCom)
        Me.GroupBox1.Controls.Add(Me.rbRet)
        Me.GroupBox1.Controls.Add(Me.txtProdType)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.lblProdTypeID)
        Me.GroupBox1.Controls.Add(Me.cbSupplier)
        Me.GroupBox1.Controls.Add(Me.btnLUProdType)
        Me.GroupBox1.Controls.Add(Me.cbSYSSUP)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox1.Location = New System.Drawing.Point(0, 81)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(718, 176)
        Me.GroupBox1.TabIndex = 330
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Options"
        '
        'txtLeadTime
        '
        Me.txtLeadTime.BackColor = System.Drawing.Color.Honeydew
        Me.txtLeadTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLeadTime.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLeadTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLeadTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtLeadTime.Location = New System.Drawing.Point(434, 146)
        Me.txtLeadTime.MaxLength = 3
        Me.txtLeadTime.Multiline = True
        Me.txtLeadTime.Name = "txtLeadTime"
        Me.txtLeadTime.Size = New System.Drawing.Size(43, 21)
        Me.txtLeadTime.TabIndex = 345
        Me.txtLeadTime.TabStop = False
        Me.txtLeadTime.Text = "10"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(263, 148)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(160, 13)
        Me.Label12.TabIndex = 344
        Me.Label12.Text = "What is the Lead Time in Days?"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUnbold
        '
        Me.lblUnbold.BackColor = System.Drawing.Color.Transparent
        Me.lblUnbold.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnbold.ForeColor = System.Drawing.Color.Navy
        Me.lblUnbold.Location = New System.Drawing.Point(649, 157)
        Me.lblUnbold.Name = "lblUnbold"
        Me.lblUnbold.Size = New System.Drawing.Size(69, 13)
        Me.lblUnbold.TabIndex = 335
        Me.lblUnbold.Text = "lblUnBold"
        Me.lblUnbold.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUnbold.Visible = False
        '
        'lblBold
        '
        Me.lblBold.BackColor = System.Drawing.Color.Transparent
        Me.lblBold.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBold.ForeColor = System.Drawing.Color.Navy
        Me.lblBold.Location = New System.Drawing.Point(649, 138)
        Me.lblBold.Name = "lblBold"
        Me.lblBold.Size = New System.Drawing.Size(69, 13)
        Me.lblBold.TabIndex = 334
        Me.lblBold.Text = "lblBold"
        Me.lblBold.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBold.Visible = False
        '
        'txtMin
        '
        Me.txtMin.BackColor = System.Drawing.Color.Honeydew
        Me.txtMin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtMin.Location = New System.Drawing.Point(434, 120)
        Me.txtMin.MaxLength = 6
        Me.txtMin.Multiline = True
        Me.txtMin.Name = "txtMin"
        Me.txtMin.Size = New System.Drawing.Size(43, 21)
        Me.txtMin.TabIndex = 343
        Me.txtMin.TabStop = False
        Me.txtMin.Text = "0"
        '
        'txtMax
        '
        Me.txtMax.BackColor = System.Drawing.Color.Honeydew
        Me.txtMax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMax.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMax.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMax.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtMax.Location = New System.Drawing.Point(434, 93)
        Me.txtMax.MaxLength = 6
        Me.txtMax.Multiline = True
        Me.txtMax.Name = "txtMax"
        Me.txtMax.Size = New System.Drawing.Size(43, 21)
        Me.txtMax.TabIndex = 342
        Me.txtMax.TabStop = False
        Me.txtMax.Text = "1"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(263, 122)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(160, 13)
        Me.Label11.TabIndex = 341
        Me.Label11.Text = "What is the Min Range Level?"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(263, 95)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(160, 13)
        Me.Label10.TabIndex = 340
        Me.Label10.Text = "What is the Max Range Level?"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtReqQty
        '
        Me.txtReqQty.BackColor = System.Drawing.Color.Honeydew
        Me.txtReqQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReqQty.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReqQty.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReqQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtReqQty.Location = New System.Drawing.Point(434, 66)
        Me.txtReqQty.MaxLength = 6
        Me.txtReqQty.Multiline = True
        Me.txtReqQty.Name = "txtReqQty"
        Me.txtReqQty.Size = New System.Drawing.Size(43, 21)
        Me.txtReqQty.TabIndex = 339
        Me.txtReqQty.TabStop = False
        Me.txtReqQty.Text = "1"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(292, 68)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(131, 13)
        Me.Label9.TabIndex = 338
        Me.Label9.Text = "What is the Req Qty?"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPackSize
        '
        Me.txtPackSize.BackColor = System.Drawing.Color.Honeydew
        Me.txtPackSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPackSize.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPackSize.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPackSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPackSize.Location = New System.Drawing.Point(434, 41)
        Me.txtPackSize.MaxLength = 6
        Me.txtPackSize.Multiline = True
        Me.txtPackSize.Name = "txtPackSize"
        Me.txtPackSize.Size = New System.Drawing.Size(43, 21)
        Me.txtPackSize.TabIndex = 337
        Me.txtPackSize.TabStop = False
        Me.txtPackSize.Text = "1"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(292, 43)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(131, 13)
        Me.Label8.TabIndex = 336
        Me.Label8.Text = "What is the Pack Size?"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(292, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(131, 13)
        Me.Label7.TabIndex = 335
        Me.Label7.Text = "What is the Min Ord Qty?"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMinOrdQty
        '
        Me.txtMinOrdQty.BackColor = System.Drawing.Color.Honeydew
        Me.txtMinOrdQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMinOrdQty.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMinOrdQty.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinOrdQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtMinOrdQty.Location = New System.Drawing.Point(434, 16)
        Me.txtMinOrdQty.MaxLength = 6
        Me.txtMinOrdQty.Multiline = True
        Me.txtMinOrdQty.Name = "txtMinOrdQty"
        Me.txtMinOrdQty.Size = New System.Drawing.Size(43, 21)
        Me.txtMinOrdQty.TabIndex = 334
        Me.txtMinOrdQty.TabStop = False
        Me.txtMinOrdQty.Text = "1"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(220, 157)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 13)
        Me.Label5.TabIndex = 333
        Me.Label5.Text = "%"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nListPer
        '
        Me.nListPer.DecimalPlaces = 2
        Me.nListPer.Enabled = False
        Me.nListPer.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.nListPer.Location = New System.Drawing.Point(161, 153)
        Me.nListPer.Name = "nListPer"
        Me.nListPer.Size = New System.Drawing.Size(58, 21)
        Me.nListPer.TabIndex = 332
        '
        'cbUplift
        '
        Me.cbUplift.AutoSize = True
        Me.cbUplift.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbUplift.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbUplift.ForeColor = System.Drawing.Color.Navy
        Me.cbUplift.Location = New System.Drawing.Point(6, 155)
        Me.cbUplift.Name = "cbUplift"
        Me.cbUplift.Size = New System.Drawing.Size(139, 17)
        Me.cbUplift.TabIndex = 331
        Me.cbUplift.Text = "Uplift the LIST PRICE by"
        Me.cbUplift.UseVisualStyleBackColor = True
        '
        'rbCom
        '
        Me.rbCom.AutoSize = True
        Me.rbCom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbCom.ForeColor = System.Drawing.Color.Navy
        Me.rbCom.Location = New System.Drawing.Point(6, 132)
        Me.rbCom.Name = "rbCom"
        Me.rbCom.Size = New System.Drawing.Size(235, 17)
        Me.rbCom.TabIndex = 330
        Me.rbCom.Text = "Use COMMERCIAL PRICE as the LIST PRICE"
        Me.rbCom.UseVisualStyleBackColor = True
        '
        'rbRet
        '
        Me.rbRet.AutoSize = True
        Me.rbRet.Checked = True
        Me.rbRet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbRet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRet.ForeColor = System.Drawing.Color.Navy
        Me.rbRet.Location = New System.Drawing.Point(6, 110)
        Me.rbRet.Name = "rbRet"
        Me.rbRet.Size = New System.Drawing.Size(226, 17)
        Me.rbRet.TabIndex = 329
        Me.rbRet.TabStop = True
        Me.rbRet.Text = "Use RETAIL PRICE as the LIST PRICE"
        Me.rbRet.UseVisualStyleBackColor = True
        '
        'txtProdType
        '
        Me.txtProdType.BackColor = System.Drawing.Color.Honeydew
        Me.txtProdType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProdType.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProdType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProdType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtProdType.Location = New System.Drawing.Point(6, 83)
        Me.txtProdType.MaxLength = 40
        Me.txtProdType.Multiline = True
        Me.txtProdType.Name = "txtProdType"
        Me.txtProdType.ReadOnly = True
        Me.txtProdType.Size = New System.Drawing.Size(184, 21)
        Me.txtProdType.TabIndex = 159
        Me.txtProdType.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(6, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 13)
        Me.Label2.TabIndex = 154
        Me.Label2.Text = "Which Supplier is it for?"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProdTypeID
        '
        Me.lblProdTypeID.BackColor = System.Drawing.Color.Transparent
        Me.lblProdTypeID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProdTypeID.ForeColor = System.Drawing.Color.Navy
        Me.lblProdTypeID.Location = New System.Drawing.Point(220, 87)
        Me.lblProdTypeID.Name = "lblProdTypeID"
        Me.lblProdTypeID.Size = New System.Drawing.Size(88, 13)
        Me.lblProdTypeID.TabIndex = 328
        Me.lblProdTypeID.Text = "0"
        Me.lblProdTypeID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblProdTypeID.Visible = False
        '
        'cbSupplier
        '
        Me.cbSupplier.BackColor = System.Drawing.Color.Honeydew
        Me.cbSupplier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSupplier.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSupplier.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cbSupplier.FormattingEnabled = True
        Me.cbSupplier.Location = New System.Drawing.Point(6, 31)
        Me.cbSupplier.Name = "cbSupplier"
        Me.cbSupplier.Size = New System.Drawing.Size(229, 21)
        Me.cbSupplier.TabIndex = 156
        '
        'btnLUProdType
        '
        Me.btnLUProdType.BackColor = System.Drawing.Color.White
        Me.btnLUProdType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUProdType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUProdType.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUProdType.Location = New System.Drawing.Point(189, 83)
        Me.btnLUProdType.Name = "btnLUProdType"
        Me.btnLUProdType.Size = New System.Drawing.Size(25, 21)
        Me.btnLUProdType.TabIndex = 327
        Me.btnLUProdType.TabStop = False
        Me.btnLUProdType.Text = "..."
        Me.btnLUProdType.UseVisualStyleBackColor = False
        '
        'cbSYSSUP
        '
        Me.cbSYSSUP.BackColor = System.Drawing.Color.MistyRose
        Me.cbSYSSUP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSYSSUP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSYSSUP.FormattingEnabled = True
        Me.cbSYSSUP.Location = New System.Drawing.Point(156, 12)
        Me.cbSYSSUP.Name = "cbSYSSUP"
        Me.cbSYSSUP.Size = New System.Drawing.Size(79, 21)
        Me.cbSYSSUP.TabIndex = 157
        Me.cbSYSSUP.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(5, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(229, 31)
        Me.Label3.TabIndex = 158
        Me.Label3.Text = "What Product Type are the Products?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Must all be the One Type)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(0, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(718, 41)
        Me.Label4.TabIndex = 329
        Me.Label4.Text = resources.GetString("Label4.Text")
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tbFileName)
        Me.Panel1.Controls.Add(Me.btnChooseFile)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(718, 40)
        Me.Panel1.TabIndex = 152
        '
        'tbFileName
        '
        Me.tbFileName.BackColor = System.Drawing.Color.MistyRose
        Me.tbFileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFileName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbFileName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbFileName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFileName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbFileName.Location = New System.Drawing.Point(136, 0)
        Me.tbFileName.MaxLength = 40
        Me.tbFileName.Multiline = True
        Me.tbFileName.Name = "tbFileName"
        Me.tbFileName.ReadOnly = True
        Me.tbFileName.Size = New System.Drawing.Size(582, 40)
        Me.tbFileName.TabIndex = 137
        Me.tbFileName.TabStop = False
        Me.tbFileName.Text = "NO FILE SELECTED"
        '
        'btnChooseFile
        '
        Me.btnChooseFile.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnChooseFile.Location = New System.Drawing.Point(0, 0)
        Me.btnChooseFile.Name = "btnChooseFile"
        Me.btnChooseFile.Size = New System.Drawing.Size(136, 40)
        Me.btnChooseFile.TabIndex = 346
        Me.btnChooseFile.Text = "Choose CSV File..."
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(8, 392)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 151
        Me.Label6.Text = "Progress"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pErrs
        '
        Me.pErrs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pErrs.Controls.Add(Me.lvErrs)
        Me.pErrs.Controls.Add(Me.btnCopyList)
        Me.pErrs.Controls.Add(Me.btnCloseErrs)
        Me.pErrs.Location = New System.Drawing.Point(488, 16)
        Me.pErrs.Name = "pErrs"
        Me.pErrs.Size = New System.Drawing.Size(211, 176)
        Me.pErrs.TabIndex = 346
        Me.pErrs.Visible = False
        '
        'lvErrs
        '
        Me.lvErrs.BackColor = System.Drawing.Color.MistyRose
        Me.lvErrs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvErrs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader14})
        Me.lvErrs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvErrs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvErrs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvErrs.FullRowSelect = True
        Me.lvErrs.GridLines = True
        Me.lvErrs.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvErrs.HideSelection = False
        Me.lvErrs.Location = New System.Drawing.Point(0, 0)
        Me.lvErrs.MultiSelect = False
        Me.lvErrs.Name = "lvErrs"
        Me.lvErrs.Size = New System.Drawing.Size(209, 110)
        Me.lvErrs.TabIndex = 337
        Me.lvErrs.TabStop = False
        Me.lvErrs.UseCompatibleStateImageBehavior = False
        Me.lvErrs.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Code"
        Me.ColumnHeader14.Width = 180
        '
        'btnCopyList
        '
        Me.btnCopyList.Appearance.Options.UseTextOptions = True
        Me.btnCopyList.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnCopyList.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCopyList.Location = New System.Drawing.Point(0, 110)
        Me.btnCopyList.Name = "btnCopyList"
        Me.btnCopyList.Size = New System.Drawing.Size(209, 32)
        Me.btnCopyList.TabIndex = 350
        Me.btnCopyList.Text = "Copy List to Clipboard"
        '
        'btnCloseErrs
        '
        Me.btnCloseErrs.Appearance.Options.UseTextOptions = True
        Me.btnCloseErrs.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnCloseErrs.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCloseErrs.Location = New System.Drawing.Point(0, 142)
        Me.btnCloseErrs.Name = "btnCloseErrs"
        Me.btnCloseErrs.Size = New System.Drawing.Size(209, 32)
        Me.btnCloseErrs.TabIndex = 349
        Me.btnCloseErrs.Text = "Close"
        '
        'dgvImp
        '
        Me.dgvImp.BackgroundColor = System.Drawing.Color.LightSteelBlue
        Me.dgvImp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvImp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvImp.Location = New System.Drawing.Point(203, 0)
        Me.dgvImp.Name = "dgvImp"
        Me.dgvImp.Size = New System.Drawing.Size(515, 277)
        Me.dgvImp.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnViewErrs)
        Me.Panel2.Controls.Add(Me.btnAddProds)
        Me.Panel2.Controls.Add(Me.btnExport)
        Me.Panel2.Controls.Add(Me.pb1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(203, 277)
        Me.Panel2.TabIndex = 349
        '
        'btnViewErrs
        '
        Me.btnViewErrs.Appearance.Options.UseTextOptions = True
        Me.btnViewErrs.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnViewErrs.Location = New System.Drawing.Point(0, 92)
        Me.btnViewErrs.Name = "btnViewErrs"
        Me.btnViewErrs.Size = New System.Drawing.Size(200, 40)
        Me.btnViewErrs.TabIndex = 348
        Me.btnViewErrs.Text = "View Error Code List"
        '
        'btnAddProds
        '
        Me.btnAddProds.Appearance.Options.UseTextOptions = True
        Me.btnAddProds.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnAddProds.Location = New System.Drawing.Point(0, 48)
        Me.btnAddProds.Name = "btnAddProds"
        Me.btnAddProds.Size = New System.Drawing.Size(200, 40)
        Me.btnAddProds.TabIndex = 347
        Me.btnAddProds.Text = "Add/Update Stock Based on Options Chosen"
        '
        'btnExport
        '
        Me.btnExport.Appearance.Options.UseTextOptions = True
        Me.btnExport.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnExport.Location = New System.Drawing.Point(0, 4)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(200, 40)
        Me.btnExport.TabIndex = 346
        Me.btnExport.Text = "Export Stock to CSV File Base on Options Chosen..."
        '
        'pb1
        '
        Me.pb1.Location = New System.Drawing.Point(8, 160)
        Me.pb1.Name = "pb1"
        Me.pb1.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.pb1.Properties.ReadOnly = True
        Me.pb1.Properties.ShowTitle = True
        Me.pb1.Size = New System.Drawing.Size(184, 20)
        Me.pb1.TabIndex = 346
        '
        'frmImportProds
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(720, 568)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmImportProds"
        Me.Text = "frmBlank"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nListPer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pErrs.ResumeLayout(False)
        CType(Me.dgvImp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.pb1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvImp As System.Windows.Forms.DataGridView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbFileName As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbSupplier As System.Windows.Forms.ComboBox
    Friend WithEvents cbSYSSUP As System.Windows.Forms.ComboBox
    Friend WithEvents txtProdType As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnLUProdType As System.Windows.Forms.Button
    Friend WithEvents lblProdTypeID As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbUplift As System.Windows.Forms.CheckBox
    Friend WithEvents rbCom As System.Windows.Forms.RadioButton
    Friend WithEvents rbRet As System.Windows.Forms.RadioButton
    Friend WithEvents nListPer As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblUnbold As System.Windows.Forms.Label
    Friend WithEvents lblBold As System.Windows.Forms.Label
    Friend WithEvents txtReqQty As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPackSize As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMinOrdQty As System.Windows.Forms.TextBox
    Friend WithEvents txtMin As System.Windows.Forms.TextBox
    Friend WithEvents txtMax As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtLeadTime As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents pErrs As System.Windows.Forms.Panel
    Friend WithEvents lvErrs As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pb1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents btnChooseFile As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddProds As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnViewErrs As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCloseErrs As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCopyList As DevExpress.XtraEditors.SimpleButton

End Class
