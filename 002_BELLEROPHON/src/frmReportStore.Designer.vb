Partial Class frmReportStore
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.Button2 = New System.Windows.Forms.Button
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.benProgBar = New DevExpress.XtraEditors.ProgressBarControl
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.btnEdgeConvert = New DevExpress.XtraEditors.SimpleButton
        Me.Button8 = New System.Windows.Forms.Button
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.Button4 = New System.Windows.Forms.Button
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.lvProdConv = New System.Windows.Forms.ListView
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.lblStatus = New System.Windows.Forms.Label
        Me.bttnHelpTransfer = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.lblCOLID = New System.Windows.Forms.Label
        Me.lblStat = New System.Windows.Forms.Label
        Me.cboxCol = New DevExpress.XtraEditors.ComboBoxEdit
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnExport = New System.Windows.Forms.Button
        Me.Label72 = New System.Windows.Forms.Label
        Me.btnImportNew = New System.Windows.Forms.Button
        Me.btnImportUpdate = New System.Windows.Forms.Button
        Me.txtNewRepName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtRepName = New System.Windows.Forms.TextBox
        Me.btnRename = New System.Windows.Forms.Button
        Me.cbSys = New System.Windows.Forms.CheckBox
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.pLeft = New System.Windows.Forms.Panel
        Me.lviewReports = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.lblRepCount = New System.Windows.Forms.Label
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnIntakeAnal = New DevExpress.XtraEditors.SimpleButton
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.benProgBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxCol.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage1.SuspendLayout()
        Me.pLeft.SuspendLayout()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(968, 20)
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
        Me.Label1.Size = New System.Drawing.Size(966, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Report Store"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(968, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.XtraTabControl1)
        Me.pMain.Controls.Add(Me.Splitter2)
        Me.pMain.Controls.Add(Me.pLeft)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(968, 612)
        Me.pMain.TabIndex = 30
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(457, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage2
        Me.XtraTabControl1.Size = New System.Drawing.Size(509, 610)
        Me.XtraTabControl1.TabIndex = 353
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.btnIntakeAnal)
        Me.XtraTabPage2.Controls.Add(Me.SimpleButton3)
        Me.XtraTabPage2.Controls.Add(Me.Button2)
        Me.XtraTabPage2.Controls.Add(Me.TextBox2)
        Me.XtraTabPage2.Controls.Add(Me.benProgBar)
        Me.XtraTabPage2.Controls.Add(Me.Button11)
        Me.XtraTabPage2.Controls.Add(Me.Button10)
        Me.XtraTabPage2.Controls.Add(Me.Button1)
        Me.XtraTabPage2.Controls.Add(Me.Button9)
        Me.XtraTabPage2.Controls.Add(Me.btnEdgeConvert)
        Me.XtraTabPage2.Controls.Add(Me.Button8)
        Me.XtraTabPage2.Controls.Add(Me.SimpleButton2)
        Me.XtraTabPage2.Controls.Add(Me.Button4)
        Me.XtraTabPage2.Controls.Add(Me.SimpleButton1)
        Me.XtraTabPage2.Controls.Add(Me.TextBox1)
        Me.XtraTabPage2.Controls.Add(Me.Button6)
        Me.XtraTabPage2.Controls.Add(Me.Button7)
        Me.XtraTabPage2.Controls.Add(Me.lvProdConv)
        Me.XtraTabPage2.Controls.Add(Me.lblStatus)
        Me.XtraTabPage2.Controls.Add(Me.bttnHelpTransfer)
        Me.XtraTabPage2.Controls.Add(Me.Button5)
        Me.XtraTabPage2.Controls.Add(Me.Button3)
        Me.XtraTabPage2.Controls.Add(Me.lblCOLID)
        Me.XtraTabPage2.Controls.Add(Me.lblStat)
        Me.XtraTabPage2.Controls.Add(Me.cboxCol)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(500, 579)
        Me.XtraTabPage2.Text = "Miscellaneous Tools"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Appearance.Options.UseTextOptions = True
        Me.SimpleButton3.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.SimpleButton3.Location = New System.Drawing.Point(199, 12)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(159, 38)
        Me.SimpleButton3.TabIndex = 353
        Me.SimpleButton3.Text = "Remove Duplicate Suppliers From all Products in all ranges"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(3, 485)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(192, 32)
        Me.Button2.TabIndex = 331
        Me.Button2.TabStop = False
        Me.Button2.Text = "ALEX ROUTINE"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.Honeydew
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox2.Location = New System.Drawing.Point(147, 150)
        Me.TextBox2.MaxLength = 50
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(36, 21)
        Me.TextBox2.TabIndex = 348
        Me.TextBox2.Tag = ""
        Me.TextBox2.Text = "16"
        Me.TextBox2.Visible = False
        '
        'benProgBar
        '
        Me.benProgBar.Location = New System.Drawing.Point(199, 96)
        Me.benProgBar.Name = "benProgBar"
        Me.benProgBar.Size = New System.Drawing.Size(281, 18)
        Me.benProgBar.TabIndex = 352
        Me.benProgBar.Visible = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.White
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button11.Location = New System.Drawing.Point(31, 139)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(152, 32)
        Me.Button11.TabIndex = 347
        Me.Button11.TabStop = False
        Me.Button11.Text = "Supplier Detail Copy"
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button11.UseVisualStyleBackColor = False
        Me.Button11.Visible = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.White
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button10.Location = New System.Drawing.Point(29, 63)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(152, 32)
        Me.Button10.TabIndex = 346
        Me.Button10.TabStop = False
        Me.Button10.Text = "Convert LEVEL 1 Types"
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button10.UseVisualStyleBackColor = False
        Me.Button10.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(3, 445)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(192, 32)
        Me.Button1.TabIndex = 330
        Me.Button1.TabStop = False
        Me.Button1.Text = "SAM ROUTINE"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.White
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button9.Location = New System.Drawing.Point(29, 101)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(152, 32)
        Me.Button9.TabIndex = 345
        Me.Button9.TabStop = False
        Me.Button9.Text = "Run in New Route Types"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button9.UseVisualStyleBackColor = False
        Me.Button9.Visible = False
        '
        'btnEdgeConvert
        '
        Me.btnEdgeConvert.Location = New System.Drawing.Point(361, 252)
        Me.btnEdgeConvert.Name = "btnEdgeConvert"
        Me.btnEdgeConvert.Size = New System.Drawing.Size(139, 40)
        Me.btnEdgeConvert.TabIndex = 351
        Me.btnEdgeConvert.Text = "Tom's Edging Convertor"
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.White
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button8.Location = New System.Drawing.Point(4, 12)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(177, 40)
        Me.Button8.TabIndex = 344
        Me.Button8.TabStop = False
        Me.Button8.Text = "Set INVOICE Addresses as DEFAULT"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button8.UseVisualStyleBackColor = False
        Me.Button8.Visible = False
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(381, 206)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(119, 40)
        Me.SimpleButton2.TabIndex = 350
        Me.SimpleButton2.Text = "Type fix"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.White
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(12, 262)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(177, 40)
        Me.Button4.TabIndex = 335
        Me.Button4.TabStop = False
        Me.Button4.Text = "Delete Multi Colour Locations for Prod Type ->"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = False
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(379, 157)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(119, 40)
        Me.SimpleButton1.TabIndex = 349
        Me.SimpleButton1.Text = "Help desk conversion"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Honeydew
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox1.Location = New System.Drawing.Point(195, 281)
        Me.TextBox1.MaxLength = 50
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(36, 21)
        Me.TextBox1.TabIndex = 336
        Me.TextBox1.Tag = ""
        Me.TextBox1.Text = "9"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.White
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.Location = New System.Drawing.Point(12, 325)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(177, 37)
        Me.Button6.TabIndex = 340
        Me.Button6.TabStop = False
        Me.Button6.Text = "Product Code Conversion Routine"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button6.UseVisualStyleBackColor = False
        Me.Button6.Visible = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.White
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button7.Location = New System.Drawing.Point(12, 368)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(177, 37)
        Me.Button7.TabIndex = 343
        Me.Button7.TabStop = False
        Me.Button7.Text = "Copy List to Clipboard -->"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button7.UseVisualStyleBackColor = False
        Me.Button7.Visible = False
        '
        'lvProdConv
        '
        Me.lvProdConv.BackColor = System.Drawing.Color.MistyRose
        Me.lvProdConv.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvProdConv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4})
        Me.lvProdConv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvProdConv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvProdConv.FullRowSelect = True
        Me.lvProdConv.GridLines = True
        Me.lvProdConv.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvProdConv.HideSelection = False
        Me.lvProdConv.Location = New System.Drawing.Point(201, 313)
        Me.lvProdConv.MultiSelect = False
        Me.lvProdConv.Name = "lvProdConv"
        Me.lvProdConv.Size = New System.Drawing.Size(364, 204)
        Me.lvProdConv.TabIndex = 341
        Me.lvProdConv.TabStop = False
        Me.lvProdConv.UseCompatibleStateImageBehavior = False
        Me.lvProdConv.View = System.Windows.Forms.View.Details
        Me.lvProdConv.Visible = False
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Information"
        Me.ColumnHeader4.Width = 340
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(201, 296)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(41, 14)
        Me.lblStatus.TabIndex = 342
        Me.lblStatus.Text = "Status:"
        Me.lblStatus.Visible = False
        '
        'bttnHelpTransfer
        '
        Me.bttnHelpTransfer.BackColor = System.Drawing.Color.White
        Me.bttnHelpTransfer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bttnHelpTransfer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bttnHelpTransfer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bttnHelpTransfer.Location = New System.Drawing.Point(376, 521)
        Me.bttnHelpTransfer.Name = "bttnHelpTransfer"
        Me.bttnHelpTransfer.Size = New System.Drawing.Size(124, 32)
        Me.bttnHelpTransfer.TabIndex = 334
        Me.bttnHelpTransfer.TabStop = False
        Me.bttnHelpTransfer.Text = "Helpdesk Transfer"
        Me.bttnHelpTransfer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bttnHelpTransfer.UseVisualStyleBackColor = False
        Me.bttnHelpTransfer.Visible = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.White
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.Location = New System.Drawing.Point(189, 157)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(184, 40)
        Me.Button5.TabIndex = 339
        Me.Button5.TabStop = False
        Me.Button5.Text = "Stock Sub Type Conversion"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.White
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(169, 521)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(192, 32)
        Me.Button3.TabIndex = 333
        Me.Button3.TabStop = False
        Me.Button3.Text = "DUPLICATE UNIT SUPPLIERS"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = False
        Me.Button3.Visible = False
        '
        'lblCOLID
        '
        Me.lblCOLID.AutoSize = True
        Me.lblCOLID.Location = New System.Drawing.Point(196, 249)
        Me.lblCOLID.Name = "lblCOLID"
        Me.lblCOLID.Size = New System.Drawing.Size(13, 14)
        Me.lblCOLID.TabIndex = 338
        Me.lblCOLID.Text = "0"
        Me.lblCOLID.Visible = False
        '
        'lblStat
        '
        Me.lblStat.Location = New System.Drawing.Point(201, 53)
        Me.lblStat.Name = "lblStat"
        Me.lblStat.Size = New System.Drawing.Size(372, 17)
        Me.lblStat.TabIndex = 332
        Me.lblStat.Text = "0"
        '
        'cboxCol
        '
        Me.cboxCol.Location = New System.Drawing.Point(189, 226)
        Me.cboxCol.Name = "cboxCol"
        Me.cboxCol.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxCol.Size = New System.Drawing.Size(186, 20)
        Me.cboxCol.TabIndex = 337
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.btnDelete)
        Me.XtraTabPage1.Controls.Add(Me.btnExport)
        Me.XtraTabPage1.Controls.Add(Me.Label72)
        Me.XtraTabPage1.Controls.Add(Me.btnImportNew)
        Me.XtraTabPage1.Controls.Add(Me.btnImportUpdate)
        Me.XtraTabPage1.Controls.Add(Me.txtNewRepName)
        Me.XtraTabPage1.Controls.Add(Me.Label2)
        Me.XtraTabPage1.Controls.Add(Me.txtRepName)
        Me.XtraTabPage1.Controls.Add(Me.btnRename)
        Me.XtraTabPage1.Controls.Add(Me.cbSys)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(500, 579)
        Me.XtraTabPage1.Text = "Report Store Options"
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.White
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.Location = New System.Drawing.Point(3, 246)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(192, 32)
        Me.btnDelete.TabIndex = 328
        Me.btnDelete.TabStop = False
        Me.btnDelete.Text = "Delete Selected Report"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnExport
        '
        Me.btnExport.BackColor = System.Drawing.Color.White
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.Location = New System.Drawing.Point(3, 6)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(192, 32)
        Me.btnExport.TabIndex = 317
        Me.btnExport.TabStop = False
        Me.btnExport.Text = "Export Selected Report..."
        Me.btnExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExport.UseVisualStyleBackColor = False
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.Navy
        Me.Label72.Location = New System.Drawing.Point(3, 190)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(120, 16)
        Me.Label72.TabIndex = 318
        Me.Label72.Text = "New Report Name"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnImportNew
        '
        Me.btnImportNew.BackColor = System.Drawing.Color.White
        Me.btnImportNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImportNew.Location = New System.Drawing.Point(3, 158)
        Me.btnImportNew.Name = "btnImportNew"
        Me.btnImportNew.Size = New System.Drawing.Size(192, 32)
        Me.btnImportNew.TabIndex = 319
        Me.btnImportNew.TabStop = False
        Me.btnImportNew.Text = "Import New Report..."
        Me.btnImportNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnImportNew.UseVisualStyleBackColor = False
        '
        'btnImportUpdate
        '
        Me.btnImportUpdate.BackColor = System.Drawing.Color.White
        Me.btnImportUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImportUpdate.Location = New System.Drawing.Point(3, 94)
        Me.btnImportUpdate.Name = "btnImportUpdate"
        Me.btnImportUpdate.Size = New System.Drawing.Size(192, 40)
        Me.btnImportUpdate.TabIndex = 320
        Me.btnImportUpdate.TabStop = False
        Me.btnImportUpdate.Text = "Import and Replace" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Selected Report..."
        Me.btnImportUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnImportUpdate.UseVisualStyleBackColor = False
        '
        'txtNewRepName
        '
        Me.txtNewRepName.BackColor = System.Drawing.Color.Honeydew
        Me.txtNewRepName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewRepName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewRepName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNewRepName.Location = New System.Drawing.Point(3, 206)
        Me.txtNewRepName.MaxLength = 50
        Me.txtNewRepName.Name = "txtNewRepName"
        Me.txtNewRepName.Size = New System.Drawing.Size(192, 21)
        Me.txtNewRepName.TabIndex = 321
        Me.txtNewRepName.Tag = ""
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(3, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 16)
        Me.Label2.TabIndex = 325
        Me.Label2.Text = "Report Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRepName
        '
        Me.txtRepName.BackColor = System.Drawing.Color.Honeydew
        Me.txtRepName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRepName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRepName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtRepName.Location = New System.Drawing.Point(3, 54)
        Me.txtRepName.MaxLength = 50
        Me.txtRepName.Name = "txtRepName"
        Me.txtRepName.Size = New System.Drawing.Size(192, 21)
        Me.txtRepName.TabIndex = 326
        Me.txtRepName.Tag = ""
        '
        'btnRename
        '
        Me.btnRename.BackColor = System.Drawing.Color.White
        Me.btnRename.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRename.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRename.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRename.Location = New System.Drawing.Point(194, 54)
        Me.btnRename.Name = "btnRename"
        Me.btnRename.Size = New System.Drawing.Size(64, 21)
        Me.btnRename.TabIndex = 327
        Me.btnRename.TabStop = False
        Me.btnRename.Text = "Rename"
        Me.btnRename.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRename.UseVisualStyleBackColor = False
        '
        'cbSys
        '
        Me.cbSys.AutoSize = True
        Me.cbSys.Location = New System.Drawing.Point(201, 209)
        Me.cbSys.Name = "cbSys"
        Me.cbSys.Size = New System.Drawing.Size(97, 18)
        Me.cbSys.TabIndex = 329
        Me.cbSys.Text = "System Report"
        Me.cbSys.UseVisualStyleBackColor = True
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Splitter2.Location = New System.Drawing.Point(453, 0)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Splitter2.Size = New System.Drawing.Size(4, 610)
        Me.Splitter2.TabIndex = 324
        Me.Splitter2.TabStop = False
        '
        'pLeft
        '
        Me.pLeft.Controls.Add(Me.lviewReports)
        Me.pLeft.Controls.Add(Me.lblRepCount)
        Me.pLeft.Controls.Add(Me.btnRefresh)
        Me.pLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pLeft.Location = New System.Drawing.Point(0, 0)
        Me.pLeft.Name = "pLeft"
        Me.pLeft.Size = New System.Drawing.Size(453, 610)
        Me.pLeft.TabIndex = 323
        '
        'lviewReports
        '
        Me.lviewReports.BackColor = System.Drawing.Color.MistyRose
        Me.lviewReports.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewReports.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lviewReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewReports.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewReports.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewReports.FullRowSelect = True
        Me.lviewReports.GridLines = True
        Me.lviewReports.HideSelection = False
        Me.lviewReports.Location = New System.Drawing.Point(0, 16)
        Me.lviewReports.MultiSelect = False
        Me.lviewReports.Name = "lviewReports"
        Me.lviewReports.Size = New System.Drawing.Size(453, 562)
        Me.lviewReports.TabIndex = 211
        Me.lviewReports.TabStop = False
        Me.lviewReports.UseCompatibleStateImageBehavior = False
        Me.lviewReports.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ID"
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Report Name"
        Me.ColumnHeader2.Width = 185
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "System Report"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 85
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Run Count"
        Me.ColumnHeader5.Width = 65
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Last Run Date"
        Me.ColumnHeader6.Width = 100
        '
        'lblRepCount
        '
        Me.lblRepCount.BackColor = System.Drawing.SystemColors.Control
        Me.lblRepCount.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblRepCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRepCount.ForeColor = System.Drawing.Color.Navy
        Me.lblRepCount.Location = New System.Drawing.Point(0, 0)
        Me.lblRepCount.Name = "lblRepCount"
        Me.lblRepCount.Size = New System.Drawing.Size(453, 16)
        Me.lblRepCount.TabIndex = 323
        Me.lblRepCount.Text = "Reports (0)"
        Me.lblRepCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.White
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.Location = New System.Drawing.Point(0, 578)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(453, 32)
        Me.btnRefresh.TabIndex = 322
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh List"
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'btnIntakeAnal
        '
        Me.btnIntakeAnal.Location = New System.Drawing.Point(379, 128)
        Me.btnIntakeAnal.Name = "btnIntakeAnal"
        Me.btnIntakeAnal.Size = New System.Drawing.Size(116, 23)
        Me.btnIntakeAnal.TabIndex = 354
        Me.btnIntakeAnal.Text = "Add Analysis Info"
        '
        'frmReportStore
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(968, 640)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmReportStore"
        Me.Text = "frmReportStore"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        Me.XtraTabPage2.PerformLayout()
        CType(Me.benProgBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboxCol.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        Me.pLeft.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
