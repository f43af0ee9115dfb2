Partial Public Class frmFactOrdBOM
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFactOrdBOM))
        Me.pTop = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Splitter4 = New System.Windows.Forms.Splitter()
        Me.pMain = New System.Windows.Forms.Panel()
        Me.lvBOM = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader34 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader35 = New System.Windows.Forms.ColumnHeader()
        Me.pStruct = New System.Windows.Forms.Panel()
        Me.lbl_GROOVE_4 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl_GROOVE_1 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl_GROOVE_2 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl_GROOVE_3 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl_EDGE_4 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl_EDGE_1 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl_EDGE_2 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl_EDGE_3 = New DevExpress.XtraEditors.LabelControl()
        Me.lLongDesc = New System.Windows.Forms.Label()
        Me.lNoImage = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pbDrawing = New System.Windows.Forms.PictureBox()
        Me.pbEdgeWood = New System.Windows.Forms.PictureBox()
        Me.pbLeftEdge = New System.Windows.Forms.PictureBox()
        Me.pbBottomEdge = New System.Windows.Forms.PictureBox()
        Me.pbRightEdge = New System.Windows.Forms.PictureBox()
        Me.pbTopEdge = New System.Windows.Forms.PictureBox()
        Me.pbLeftGroove = New System.Windows.Forms.PictureBox()
        Me.pbGrooveWood = New System.Windows.Forms.PictureBox()
        Me.pbBottomGroove = New System.Windows.Forms.PictureBox()
        Me.pbRightGroove = New System.Windows.Forms.PictureBox()
        Me.pbTopGroove = New System.Windows.Forms.PictureBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.rbht = New System.Windows.Forms.RadioButton()
        Me.rbhN = New System.Windows.Forms.RadioButton()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lzd = New System.Windows.Forms.Label()
        Me.lyd = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lXd = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.rbhr = New System.Windows.Forms.RadioButton()
        Me.rbhl = New System.Windows.Forms.RadioButton()
        Me.cbG3 = New System.Windows.Forms.CheckBox()
        Me.cbG2 = New System.Windows.Forms.CheckBox()
        Me.cbG1 = New System.Windows.Forms.CheckBox()
        Me.cbG4 = New System.Windows.Forms.CheckBox()
        Me.cbE2 = New System.Windows.Forms.CheckBox()
        Me.cbE3 = New System.Windows.Forms.CheckBox()
        Me.cbE4 = New System.Windows.Forms.CheckBox()
        Me.cbE1 = New System.Windows.Forms.CheckBox()
        Me.pbGroove = New System.Windows.Forms.PictureBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.pn4 = New System.Windows.Forms.Panel()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.lgz4 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.lgy4 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.lgx4 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.pn3 = New System.Windows.Forms.Panel()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.lgz3 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.lgy3 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.lgx3 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.pn2 = New System.Windows.Forms.Panel()
        Me.lgy2 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lgx2 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lgz2 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.pn1 = New System.Windows.Forms.Panel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lgz1 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.lgy1 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.lgx1 = New System.Windows.Forms.Label()
        Me.lMatType = New System.Windows.Forms.Label()
        Me.lMATTYPECODE = New System.Windows.Forms.Label()
        Me.pbEdge = New System.Windows.Forms.PictureBox()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pStruct.SuspendLayout()
        CType(Me.pbDrawing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEdgeWood, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbLeftEdge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBottomEdge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbRightEdge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTopEdge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbLeftGroove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbGrooveWood, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBottomGroove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbRightGroove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTopGroove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbGroove, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.pn4.SuspendLayout()
        Me.pn3.SuspendLayout()
        Me.pn2.SuspendLayout()
        Me.pn1.SuspendLayout()
        CType(Me.pbEdge, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Label1.Text = "BOMs"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(720, 4)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.lvBOM)
        Me.pMain.Controls.Add(Me.pStruct)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 24)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(720, 544)
        Me.pMain.TabIndex = 30
        '
        'lvBOM
        '
        Me.lvBOM.BackColor = System.Drawing.Color.MistyRose
        Me.lvBOM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvBOM.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader34, Me.ColumnHeader35, Me.ColumnHeader1})
        Me.lvBOM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvBOM.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvBOM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvBOM.FullRowSelect = True
        Me.lvBOM.GridLines = True
        Me.lvBOM.Location = New System.Drawing.Point(0, 364)
        Me.lvBOM.MultiSelect = False
        Me.lvBOM.Name = "lvBOM"
        Me.lvBOM.Size = New System.Drawing.Size(718, 178)
        Me.lvBOM.TabIndex = 148
        Me.lvBOM.UseCompatibleStateImageBehavior = False
        Me.lvBOM.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Description"
        Me.ColumnHeader2.Width = 160
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Our Code"
        Me.ColumnHeader3.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "ID"
        Me.ColumnHeader5.Width = 0
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "SYSID"
        Me.ColumnHeader6.Width = 0
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "X"
        Me.ColumnHeader14.Width = 40
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Y"
        Me.ColumnHeader15.Width = 40
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Z"
        Me.ColumnHeader16.Width = 40
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.Text = "Qty"
        Me.ColumnHeader34.Width = 40
        '
        'ColumnHeader35
        '
        Me.ColumnHeader35.Text = "Handing"
        '
        'pStruct
        '
        Me.pStruct.BackColor = System.Drawing.Color.Transparent
        Me.pStruct.Controls.Add(Me.lbl_GROOVE_4)
        Me.pStruct.Controls.Add(Me.lbl_GROOVE_1)
        Me.pStruct.Controls.Add(Me.lbl_GROOVE_2)
        Me.pStruct.Controls.Add(Me.lbl_GROOVE_3)
        Me.pStruct.Controls.Add(Me.lbl_EDGE_4)
        Me.pStruct.Controls.Add(Me.lbl_EDGE_1)
        Me.pStruct.Controls.Add(Me.lbl_EDGE_2)
        Me.pStruct.Controls.Add(Me.lbl_EDGE_3)
        Me.pStruct.Controls.Add(Me.lLongDesc)
        Me.pStruct.Controls.Add(Me.lNoImage)
        Me.pStruct.Controls.Add(Me.Label23)
        Me.pStruct.Controls.Add(Me.Label2)
        Me.pStruct.Controls.Add(Me.pbDrawing)
        Me.pStruct.Controls.Add(Me.pbEdgeWood)
        Me.pStruct.Controls.Add(Me.pbLeftEdge)
        Me.pStruct.Controls.Add(Me.pbBottomEdge)
        Me.pStruct.Controls.Add(Me.pbRightEdge)
        Me.pStruct.Controls.Add(Me.pbTopEdge)
        Me.pStruct.Controls.Add(Me.pbLeftGroove)
        Me.pStruct.Controls.Add(Me.pbGrooveWood)
        Me.pStruct.Controls.Add(Me.pbBottomGroove)
        Me.pStruct.Controls.Add(Me.pbRightGroove)
        Me.pStruct.Controls.Add(Me.pbTopGroove)
        Me.pStruct.Controls.Add(Me.Label20)
        Me.pStruct.Controls.Add(Me.rbht)
        Me.pStruct.Controls.Add(Me.rbhN)
        Me.pStruct.Controls.Add(Me.Label62)
        Me.pStruct.Controls.Add(Me.Label21)
        Me.pStruct.Controls.Add(Me.Label22)
        Me.pStruct.Controls.Add(Me.lzd)
        Me.pStruct.Controls.Add(Me.lyd)
        Me.pStruct.Controls.Add(Me.Label24)
        Me.pStruct.Controls.Add(Me.Label25)
        Me.pStruct.Controls.Add(Me.lXd)
        Me.pStruct.Controls.Add(Me.Label26)
        Me.pStruct.Controls.Add(Me.Label27)
        Me.pStruct.Controls.Add(Me.Label28)
        Me.pStruct.Controls.Add(Me.rbhr)
        Me.pStruct.Controls.Add(Me.rbhl)
        Me.pStruct.Controls.Add(Me.cbG3)
        Me.pStruct.Controls.Add(Me.cbG2)
        Me.pStruct.Controls.Add(Me.cbG1)
        Me.pStruct.Controls.Add(Me.cbG4)
        Me.pStruct.Controls.Add(Me.cbE2)
        Me.pStruct.Controls.Add(Me.cbE3)
        Me.pStruct.Controls.Add(Me.cbE4)
        Me.pStruct.Controls.Add(Me.cbE1)
        Me.pStruct.Controls.Add(Me.pbGroove)
        Me.pStruct.Controls.Add(Me.Label29)
        Me.pStruct.Controls.Add(Me.Panel3)
        Me.pStruct.Controls.Add(Me.lMatType)
        Me.pStruct.Controls.Add(Me.lMATTYPECODE)
        Me.pStruct.Controls.Add(Me.pbEdge)
        Me.pStruct.Dock = System.Windows.Forms.DockStyle.Top
        Me.pStruct.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pStruct.Location = New System.Drawing.Point(0, 0)
        Me.pStruct.Name = "pStruct"
        Me.pStruct.Size = New System.Drawing.Size(718, 364)
        Me.pStruct.TabIndex = 147
        '
        'lbl_GROOVE_4
        '
        Me.lbl_GROOVE_4.Appearance.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_GROOVE_4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lbl_GROOVE_4.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_GROOVE_4.Appearance.Options.UseBackColor = True
        Me.lbl_GROOVE_4.Appearance.Options.UseFont = True
        Me.lbl_GROOVE_4.Appearance.Options.UseForeColor = True
        Me.lbl_GROOVE_4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl_GROOVE_4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lbl_GROOVE_4.Location = New System.Drawing.Point(3, 288)
        Me.lbl_GROOVE_4.MaximumSize = New System.Drawing.Size(32, 15)
        Me.lbl_GROOVE_4.MinimumSize = New System.Drawing.Size(32, 15)
        Me.lbl_GROOVE_4.Name = "lbl_GROOVE_4"
        Me.lbl_GROOVE_4.Size = New System.Drawing.Size(32, 15)
        Me.lbl_GROOVE_4.TabIndex = 334
        '
        'lbl_GROOVE_1
        '
        Me.lbl_GROOVE_1.Appearance.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_GROOVE_1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lbl_GROOVE_1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_GROOVE_1.Appearance.Options.UseBackColor = True
        Me.lbl_GROOVE_1.Appearance.Options.UseFont = True
        Me.lbl_GROOVE_1.Appearance.Options.UseForeColor = True
        Me.lbl_GROOVE_1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl_GROOVE_1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lbl_GROOVE_1.Location = New System.Drawing.Point(136, 185)
        Me.lbl_GROOVE_1.MaximumSize = New System.Drawing.Size(32, 15)
        Me.lbl_GROOVE_1.MinimumSize = New System.Drawing.Size(32, 15)
        Me.lbl_GROOVE_1.Name = "lbl_GROOVE_1"
        Me.lbl_GROOVE_1.Size = New System.Drawing.Size(32, 15)
        Me.lbl_GROOVE_1.TabIndex = 333
        '
        'lbl_GROOVE_2
        '
        Me.lbl_GROOVE_2.Appearance.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_GROOVE_2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lbl_GROOVE_2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_GROOVE_2.Appearance.Options.UseBackColor = True
        Me.lbl_GROOVE_2.Appearance.Options.UseFont = True
        Me.lbl_GROOVE_2.Appearance.Options.UseForeColor = True
        Me.lbl_GROOVE_2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl_GROOVE_2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lbl_GROOVE_2.Location = New System.Drawing.Point(190, 288)
        Me.lbl_GROOVE_2.MaximumSize = New System.Drawing.Size(32, 15)
        Me.lbl_GROOVE_2.MinimumSize = New System.Drawing.Size(32, 15)
        Me.lbl_GROOVE_2.Name = "lbl_GROOVE_2"
        Me.lbl_GROOVE_2.Size = New System.Drawing.Size(32, 15)
        Me.lbl_GROOVE_2.TabIndex = 332
        '
        'lbl_GROOVE_3
        '
        Me.lbl_GROOVE_3.Appearance.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_GROOVE_3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lbl_GROOVE_3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_GROOVE_3.Appearance.Options.UseBackColor = True
        Me.lbl_GROOVE_3.Appearance.Options.UseFont = True
        Me.lbl_GROOVE_3.Appearance.Options.UseForeColor = True
        Me.lbl_GROOVE_3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl_GROOVE_3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lbl_GROOVE_3.Location = New System.Drawing.Point(136, 349)
        Me.lbl_GROOVE_3.MaximumSize = New System.Drawing.Size(32, 15)
        Me.lbl_GROOVE_3.MinimumSize = New System.Drawing.Size(32, 15)
        Me.lbl_GROOVE_3.Name = "lbl_GROOVE_3"
        Me.lbl_GROOVE_3.Size = New System.Drawing.Size(32, 15)
        Me.lbl_GROOVE_3.TabIndex = 331
        '
        'lbl_EDGE_4
        '
        Me.lbl_EDGE_4.Appearance.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_EDGE_4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lbl_EDGE_4.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_EDGE_4.Appearance.Options.UseBackColor = True
        Me.lbl_EDGE_4.Appearance.Options.UseFont = True
        Me.lbl_EDGE_4.Appearance.Options.UseForeColor = True
        Me.lbl_EDGE_4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl_EDGE_4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lbl_EDGE_4.Location = New System.Drawing.Point(3, 104)
        Me.lbl_EDGE_4.MaximumSize = New System.Drawing.Size(32, 15)
        Me.lbl_EDGE_4.MinimumSize = New System.Drawing.Size(32, 15)
        Me.lbl_EDGE_4.Name = "lbl_EDGE_4"
        Me.lbl_EDGE_4.Size = New System.Drawing.Size(32, 15)
        Me.lbl_EDGE_4.TabIndex = 330
        '
        'lbl_EDGE_1
        '
        Me.lbl_EDGE_1.Appearance.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_EDGE_1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lbl_EDGE_1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_EDGE_1.Appearance.Options.UseBackColor = True
        Me.lbl_EDGE_1.Appearance.Options.UseFont = True
        Me.lbl_EDGE_1.Appearance.Options.UseForeColor = True
        Me.lbl_EDGE_1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl_EDGE_1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lbl_EDGE_1.Location = New System.Drawing.Point(126, 1)
        Me.lbl_EDGE_1.MaximumSize = New System.Drawing.Size(32, 15)
        Me.lbl_EDGE_1.MinimumSize = New System.Drawing.Size(32, 15)
        Me.lbl_EDGE_1.Name = "lbl_EDGE_1"
        Me.lbl_EDGE_1.Size = New System.Drawing.Size(32, 15)
        Me.lbl_EDGE_1.TabIndex = 329
        '
        'lbl_EDGE_2
        '
        Me.lbl_EDGE_2.Appearance.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_EDGE_2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lbl_EDGE_2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_EDGE_2.Appearance.Options.UseBackColor = True
        Me.lbl_EDGE_2.Appearance.Options.UseFont = True
        Me.lbl_EDGE_2.Appearance.Options.UseForeColor = True
        Me.lbl_EDGE_2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl_EDGE_2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lbl_EDGE_2.Location = New System.Drawing.Point(190, 104)
        Me.lbl_EDGE_2.MinimumSize = New System.Drawing.Size(32, 15)
        Me.lbl_EDGE_2.Name = "lbl_EDGE_2"
        Me.lbl_EDGE_2.Size = New System.Drawing.Size(32, 15)
        Me.lbl_EDGE_2.TabIndex = 328
        '
        'lbl_EDGE_3
        '
        Me.lbl_EDGE_3.Appearance.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_EDGE_3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lbl_EDGE_3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_EDGE_3.Appearance.Options.UseBackColor = True
        Me.lbl_EDGE_3.Appearance.Options.UseFont = True
        Me.lbl_EDGE_3.Appearance.Options.UseForeColor = True
        Me.lbl_EDGE_3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl_EDGE_3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lbl_EDGE_3.Location = New System.Drawing.Point(126, 164)
        Me.lbl_EDGE_3.MaximumSize = New System.Drawing.Size(32, 15)
        Me.lbl_EDGE_3.MinimumSize = New System.Drawing.Size(32, 15)
        Me.lbl_EDGE_3.Name = "lbl_EDGE_3"
        Me.lbl_EDGE_3.Size = New System.Drawing.Size(32, 15)
        Me.lbl_EDGE_3.TabIndex = 327
        '
        'lLongDesc
        '
        Me.lLongDesc.BackColor = System.Drawing.Color.MistyRose
        Me.lLongDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lLongDesc.Enabled = False
        Me.lLongDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLongDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lLongDesc.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lLongDesc.Location = New System.Drawing.Point(480, 48)
        Me.lLongDesc.Name = "lLongDesc"
        Me.lLongDesc.Size = New System.Drawing.Size(232, 48)
        Me.lLongDesc.TabIndex = 184
        '
        'lNoImage
        '
        Me.lNoImage.BackColor = System.Drawing.Color.White
        Me.lNoImage.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lNoImage.ForeColor = System.Drawing.Color.DimGray
        Me.lNoImage.Location = New System.Drawing.Point(488, 160)
        Me.lNoImage.Name = "lNoImage"
        Me.lNoImage.Size = New System.Drawing.Size(136, 32)
        Me.lNoImage.TabIndex = 183
        Me.lNoImage.Text = "No Image Available"
        Me.lNoImage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lNoImage.Visible = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Enabled = False
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(376, 64)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(32, 21)
        Me.Label23.TabIndex = 171
        Me.Label23.Text = "mm"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Enabled = False
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(400, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 40)
        Me.Label2.TabIndex = 181
        Me.Label2.Text = "Item Long Desc:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pbDrawing
        '
        Me.pbDrawing.BackColor = System.Drawing.Color.White
        Me.pbDrawing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbDrawing.InitialImage = Nothing
        Me.pbDrawing.Location = New System.Drawing.Point(480, 104)
        Me.pbDrawing.Name = "pbDrawing"
        Me.pbDrawing.Size = New System.Drawing.Size(152, 152)
        Me.pbDrawing.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbDrawing.TabIndex = 180
        Me.pbDrawing.TabStop = False
        '
        'pbEdgeWood
        '
        Me.pbEdgeWood.BackColor = System.Drawing.Color.Goldenrod
        Me.pbEdgeWood.BackgroundImage = CType(resources.GetObject("pbEdgeWood.BackgroundImage"), System.Drawing.Image)
        Me.pbEdgeWood.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbEdgeWood.Enabled = False
        Me.pbEdgeWood.InitialImage = Nothing
        Me.pbEdgeWood.Location = New System.Drawing.Point(56, 56)
        Me.pbEdgeWood.Name = "pbEdgeWood"
        Me.pbEdgeWood.Size = New System.Drawing.Size(112, 64)
        Me.pbEdgeWood.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbEdgeWood.TabIndex = 153
        Me.pbEdgeWood.TabStop = False
        '
        'pbLeftEdge
        '
        Me.pbLeftEdge.BackColor = System.Drawing.Color.Goldenrod
        Me.pbLeftEdge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbLeftEdge.Enabled = False
        Me.pbLeftEdge.Location = New System.Drawing.Point(48, 48)
        Me.pbLeftEdge.Name = "pbLeftEdge"
        Me.pbLeftEdge.Size = New System.Drawing.Size(4, 85)
        Me.pbLeftEdge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbLeftEdge.TabIndex = 157
        Me.pbLeftEdge.TabStop = False
        Me.pbLeftEdge.Visible = False
        '
        'pbBottomEdge
        '
        Me.pbBottomEdge.BackColor = System.Drawing.Color.Goldenrod
        Me.pbBottomEdge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbBottomEdge.Enabled = False
        Me.pbBottomEdge.Location = New System.Drawing.Point(56, 128)
        Me.pbBottomEdge.Name = "pbBottomEdge"
        Me.pbBottomEdge.Size = New System.Drawing.Size(112, 4)
        Me.pbBottomEdge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbBottomEdge.TabIndex = 156
        Me.pbBottomEdge.TabStop = False
        Me.pbBottomEdge.Visible = False
        '
        'pbRightEdge
        '
        Me.pbRightEdge.BackColor = System.Drawing.Color.Goldenrod
        Me.pbRightEdge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbRightEdge.Enabled = False
        Me.pbRightEdge.Location = New System.Drawing.Point(176, 48)
        Me.pbRightEdge.Name = "pbRightEdge"
        Me.pbRightEdge.Size = New System.Drawing.Size(4, 85)
        Me.pbRightEdge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbRightEdge.TabIndex = 158
        Me.pbRightEdge.TabStop = False
        Me.pbRightEdge.Visible = False
        '
        'pbTopEdge
        '
        Me.pbTopEdge.BackColor = System.Drawing.Color.Goldenrod
        Me.pbTopEdge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTopEdge.Enabled = False
        Me.pbTopEdge.Location = New System.Drawing.Point(56, 48)
        Me.pbTopEdge.Name = "pbTopEdge"
        Me.pbTopEdge.Size = New System.Drawing.Size(112, 4)
        Me.pbTopEdge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbTopEdge.TabIndex = 155
        Me.pbTopEdge.TabStop = False
        Me.pbTopEdge.Visible = False
        '
        'pbLeftGroove
        '
        Me.pbLeftGroove.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pbLeftGroove.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbLeftGroove.Enabled = False
        Me.pbLeftGroove.Location = New System.Drawing.Point(48, 232)
        Me.pbLeftGroove.Name = "pbLeftGroove"
        Me.pbLeftGroove.Size = New System.Drawing.Size(4, 85)
        Me.pbLeftGroove.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbLeftGroove.TabIndex = 161
        Me.pbLeftGroove.TabStop = False
        Me.pbLeftGroove.Visible = False
        '
        'pbGrooveWood
        '
        Me.pbGrooveWood.BackColor = System.Drawing.Color.Goldenrod
        Me.pbGrooveWood.BackgroundImage = CType(resources.GetObject("pbGrooveWood.BackgroundImage"), System.Drawing.Image)
        Me.pbGrooveWood.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbGrooveWood.Enabled = False
        Me.pbGrooveWood.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pbGrooveWood.Location = New System.Drawing.Point(56, 240)
        Me.pbGrooveWood.Name = "pbGrooveWood"
        Me.pbGrooveWood.Size = New System.Drawing.Size(112, 64)
        Me.pbGrooveWood.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbGrooveWood.TabIndex = 154
        Me.pbGrooveWood.TabStop = False
        '
        'pbBottomGroove
        '
        Me.pbBottomGroove.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pbBottomGroove.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbBottomGroove.Enabled = False
        Me.pbBottomGroove.Location = New System.Drawing.Point(56, 312)
        Me.pbBottomGroove.Name = "pbBottomGroove"
        Me.pbBottomGroove.Size = New System.Drawing.Size(112, 4)
        Me.pbBottomGroove.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbBottomGroove.TabIndex = 160
        Me.pbBottomGroove.TabStop = False
        Me.pbBottomGroove.Visible = False
        '
        'pbRightGroove
        '
        Me.pbRightGroove.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pbRightGroove.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbRightGroove.Enabled = False
        Me.pbRightGroove.Location = New System.Drawing.Point(176, 232)
        Me.pbRightGroove.Name = "pbRightGroove"
        Me.pbRightGroove.Size = New System.Drawing.Size(4, 85)
        Me.pbRightGroove.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbRightGroove.TabIndex = 162
        Me.pbRightGroove.TabStop = False
        Me.pbRightGroove.Visible = False
        '
        'pbTopGroove
        '
        Me.pbTopGroove.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pbTopGroove.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbTopGroove.Enabled = False
        Me.pbTopGroove.Location = New System.Drawing.Point(56, 232)
        Me.pbTopGroove.Name = "pbTopGroove"
        Me.pbTopGroove.Size = New System.Drawing.Size(112, 4)
        Me.pbTopGroove.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbTopGroove.TabIndex = 159
        Me.pbTopGroove.TabStop = False
        Me.pbTopGroove.Visible = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Enabled = False
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(232, 48)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(136, 16)
        Me.Label20.TabIndex = 176
        Me.Label20.Text = "Dimensions"
        '
        'rbht
        '
        Me.rbht.BackColor = System.Drawing.Color.Transparent
        Me.rbht.Enabled = False
        Me.rbht.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbht.ForeColor = System.Drawing.Color.Navy
        Me.rbht.Location = New System.Drawing.Point(232, 184)
        Me.rbht.Name = "rbht"
        Me.rbht.Size = New System.Drawing.Size(136, 24)
        Me.rbht.TabIndex = 149
        Me.rbht.Text = "Top Handed"
        Me.rbht.UseVisualStyleBackColor = False
        '
        'rbhN
        '
        Me.rbhN.BackColor = System.Drawing.Color.Transparent
        Me.rbhN.Checked = True
        Me.rbhN.Enabled = False
        Me.rbhN.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbhN.ForeColor = System.Drawing.Color.Navy
        Me.rbhN.Location = New System.Drawing.Point(232, 208)
        Me.rbhN.Name = "rbhN"
        Me.rbhN.Size = New System.Drawing.Size(136, 24)
        Me.rbhN.TabIndex = 175
        Me.rbhN.TabStop = True
        Me.rbhN.Text = "No Handing"
        Me.rbhN.UseVisualStyleBackColor = False
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Enabled = False
        Me.Label62.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Navy
        Me.Label62.Location = New System.Drawing.Point(232, 240)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(168, 16)
        Me.Label62.TabIndex = 174
        Me.Label62.Text = "Groove Dimensions"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Enabled = False
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(376, 112)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(32, 21)
        Me.Label21.TabIndex = 173
        Me.Label21.Text = "mm"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Enabled = False
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(376, 88)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(32, 21)
        Me.Label22.TabIndex = 172
        Me.Label22.Text = "mm"
        '
        'lzd
        '
        Me.lzd.BackColor = System.Drawing.Color.MistyRose
        Me.lzd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lzd.Enabled = False
        Me.lzd.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lzd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lzd.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lzd.Location = New System.Drawing.Point(304, 112)
        Me.lzd.Name = "lzd"
        Me.lzd.Size = New System.Drawing.Size(72, 20)
        Me.lzd.TabIndex = 170
        Me.lzd.Text = "18"
        '
        'lyd
        '
        Me.lyd.BackColor = System.Drawing.Color.MistyRose
        Me.lyd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lyd.Enabled = False
        Me.lyd.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lyd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lyd.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lyd.Location = New System.Drawing.Point(304, 88)
        Me.lyd.Name = "lyd"
        Me.lyd.Size = New System.Drawing.Size(72, 20)
        Me.lyd.TabIndex = 169
        Me.lyd.Text = "300"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Enabled = False
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(232, 112)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(64, 21)
        Me.Label24.TabIndex = 168
        Me.Label24.Text = "Z: Depth"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Enabled = False
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(232, 88)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(72, 21)
        Me.Label25.TabIndex = 167
        Me.Label25.Text = "Y: Length"
        '
        'lXd
        '
        Me.lXd.BackColor = System.Drawing.Color.MistyRose
        Me.lXd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lXd.Enabled = False
        Me.lXd.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lXd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lXd.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lXd.Location = New System.Drawing.Point(304, 64)
        Me.lXd.Name = "lXd"
        Me.lXd.Size = New System.Drawing.Size(72, 20)
        Me.lXd.TabIndex = 166
        Me.lXd.Text = "600"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Enabled = False
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(232, 64)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(72, 21)
        Me.Label26.TabIndex = 163
        Me.Label26.Text = "X: Width"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Enabled = False
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(232, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(136, 16)
        Me.Label27.TabIndex = 152
        Me.Label27.Text = "Material Type"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Enabled = False
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(40, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(56, 16)
        Me.Label28.TabIndex = 150
        Me.Label28.Text = "Edged"
        '
        'rbhr
        '
        Me.rbhr.BackColor = System.Drawing.Color.Transparent
        Me.rbhr.Enabled = False
        Me.rbhr.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbhr.ForeColor = System.Drawing.Color.Navy
        Me.rbhr.Location = New System.Drawing.Point(232, 160)
        Me.rbhr.Name = "rbhr"
        Me.rbhr.Size = New System.Drawing.Size(136, 24)
        Me.rbhr.TabIndex = 148
        Me.rbhr.Text = "Right Handed"
        Me.rbhr.UseVisualStyleBackColor = False
        '
        'rbhl
        '
        Me.rbhl.BackColor = System.Drawing.Color.Transparent
        Me.rbhl.Enabled = False
        Me.rbhl.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbhl.ForeColor = System.Drawing.Color.Navy
        Me.rbhl.Location = New System.Drawing.Point(232, 136)
        Me.rbhl.Name = "rbhl"
        Me.rbhl.Size = New System.Drawing.Size(136, 24)
        Me.rbhl.TabIndex = 147
        Me.rbhl.Text = "Left Handed"
        Me.rbhl.UseVisualStyleBackColor = False
        '
        'cbG3
        '
        Me.cbG3.BackColor = System.Drawing.Color.Transparent
        Me.cbG3.Enabled = False
        Me.cbG3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbG3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbG3.Location = New System.Drawing.Point(106, 344)
        Me.cbG3.Name = "cbG3"
        Me.cbG3.Size = New System.Drawing.Size(30, 24)
        Me.cbG3.TabIndex = 146
        Me.cbG3.Text = "3"
        Me.cbG3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbG3.UseVisualStyleBackColor = False
        '
        'cbG2
        '
        Me.cbG2.BackColor = System.Drawing.Color.Transparent
        Me.cbG2.Enabled = False
        Me.cbG2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbG2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbG2.Location = New System.Drawing.Point(192, 264)
        Me.cbG2.Name = "cbG2"
        Me.cbG2.Size = New System.Drawing.Size(32, 24)
        Me.cbG2.TabIndex = 145
        Me.cbG2.Text = "2"
        Me.cbG2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbG2.UseVisualStyleBackColor = False
        '
        'cbG1
        '
        Me.cbG1.BackColor = System.Drawing.Color.Transparent
        Me.cbG1.Enabled = False
        Me.cbG1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbG1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbG1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbG1.Location = New System.Drawing.Point(106, 184)
        Me.cbG1.Name = "cbG1"
        Me.cbG1.Size = New System.Drawing.Size(32, 16)
        Me.cbG1.TabIndex = 144
        Me.cbG1.Text = "1"
        Me.cbG1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbG1.UseVisualStyleBackColor = False
        '
        'cbG4
        '
        Me.cbG4.BackColor = System.Drawing.Color.Transparent
        Me.cbG4.Enabled = False
        Me.cbG4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbG4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbG4.Location = New System.Drawing.Point(8, 264)
        Me.cbG4.Name = "cbG4"
        Me.cbG4.Size = New System.Drawing.Size(32, 24)
        Me.cbG4.TabIndex = 143
        Me.cbG4.Text = "4"
        Me.cbG4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbG4.UseVisualStyleBackColor = False
        '
        'cbE2
        '
        Me.cbE2.BackColor = System.Drawing.Color.Transparent
        Me.cbE2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbE2.Enabled = False
        Me.cbE2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbE2.Location = New System.Drawing.Point(192, 80)
        Me.cbE2.Name = "cbE2"
        Me.cbE2.Size = New System.Drawing.Size(16, 24)
        Me.cbE2.TabIndex = 142
        Me.cbE2.UseVisualStyleBackColor = False
        '
        'cbE3
        '
        Me.cbE3.BackColor = System.Drawing.Color.Transparent
        Me.cbE3.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbE3.Enabled = False
        Me.cbE3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbE3.Location = New System.Drawing.Point(104, 160)
        Me.cbE3.Name = "cbE3"
        Me.cbE3.Size = New System.Drawing.Size(16, 24)
        Me.cbE3.TabIndex = 141
        Me.cbE3.UseVisualStyleBackColor = False
        '
        'cbE4
        '
        Me.cbE4.BackColor = System.Drawing.Color.Transparent
        Me.cbE4.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbE4.Enabled = False
        Me.cbE4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbE4.Location = New System.Drawing.Point(16, 80)
        Me.cbE4.Name = "cbE4"
        Me.cbE4.Size = New System.Drawing.Size(16, 24)
        Me.cbE4.TabIndex = 140
        Me.cbE4.UseVisualStyleBackColor = False
        '
        'cbE1
        '
        Me.cbE1.BackColor = System.Drawing.Color.Transparent
        Me.cbE1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbE1.Enabled = False
        Me.cbE1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbE1.Location = New System.Drawing.Point(104, 0)
        Me.cbE1.Name = "cbE1"
        Me.cbE1.Size = New System.Drawing.Size(16, 16)
        Me.cbE1.TabIndex = 139
        Me.cbE1.UseVisualStyleBackColor = False
        '
        'pbGroove
        '
        Me.pbGroove.BackColor = System.Drawing.Color.White
        Me.pbGroove.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbGroove.Enabled = False
        Me.pbGroove.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pbGroove.InitialImage = Nothing
        Me.pbGroove.Location = New System.Drawing.Point(40, 200)
        Me.pbGroove.Name = "pbGroove"
        Me.pbGroove.Size = New System.Drawing.Size(144, 144)
        Me.pbGroove.TabIndex = 138
        Me.pbGroove.TabStop = False
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Enabled = False
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(40, 184)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(72, 24)
        Me.Label29.TabIndex = 151
        Me.Label29.Text = "Grooved"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.pn4)
        Me.Panel3.Controls.Add(Me.pn3)
        Me.Panel3.Controls.Add(Me.pn2)
        Me.Panel3.Controls.Add(Me.pn1)
        Me.Panel3.Enabled = False
        Me.Panel3.Location = New System.Drawing.Point(224, 256)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(336, 104)
        Me.Panel3.TabIndex = 178
        '
        'pn4
        '
        Me.pn4.Controls.Add(Me.Label61)
        Me.pn4.Controls.Add(Me.Label49)
        Me.pn4.Controls.Add(Me.lgz4)
        Me.pn4.Controls.Add(Me.Label51)
        Me.pn4.Controls.Add(Me.Label52)
        Me.pn4.Controls.Add(Me.lgy4)
        Me.pn4.Controls.Add(Me.Label54)
        Me.pn4.Controls.Add(Me.Label55)
        Me.pn4.Controls.Add(Me.lgx4)
        Me.pn4.Controls.Add(Me.Label57)
        Me.pn4.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn4.Location = New System.Drawing.Point(0, 72)
        Me.pn4.Name = "pn4"
        Me.pn4.Size = New System.Drawing.Size(336, 24)
        Me.pn4.TabIndex = 135
        Me.pn4.Visible = False
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Navy
        Me.Label61.Location = New System.Drawing.Point(8, 8)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(16, 21)
        Me.Label61.TabIndex = 126
        Me.Label61.Text = "4"
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Navy
        Me.Label49.Location = New System.Drawing.Point(280, 8)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(32, 16)
        Me.Label49.TabIndex = 122
        Me.Label49.Text = "mm"
        '
        'lgz4
        '
        Me.lgz4.BackColor = System.Drawing.Color.MistyRose
        Me.lgz4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lgz4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgz4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lgz4.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lgz4.Location = New System.Drawing.Point(232, 8)
        Me.lgz4.Name = "lgz4"
        Me.lgz4.Size = New System.Drawing.Size(48, 16)
        Me.lgz4.TabIndex = 121
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Navy
        Me.Label51.Location = New System.Drawing.Point(216, 8)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(16, 21)
        Me.Label51.TabIndex = 120
        Me.Label51.Text = "Z"
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Navy
        Me.Label52.Location = New System.Drawing.Point(184, 8)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(32, 16)
        Me.Label52.TabIndex = 119
        Me.Label52.Text = "mm,"
        '
        'lgy4
        '
        Me.lgy4.BackColor = System.Drawing.Color.MistyRose
        Me.lgy4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lgy4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgy4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lgy4.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lgy4.Location = New System.Drawing.Point(136, 8)
        Me.lgy4.Name = "lgy4"
        Me.lgy4.Size = New System.Drawing.Size(48, 16)
        Me.lgy4.TabIndex = 118
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Navy
        Me.Label54.Location = New System.Drawing.Point(120, 8)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(16, 21)
        Me.Label54.TabIndex = 117
        Me.Label54.Text = "Y"
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Navy
        Me.Label55.Location = New System.Drawing.Point(88, 8)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(32, 16)
        Me.Label55.TabIndex = 116
        Me.Label55.Text = "mm,#"
        '
        'lgx4
        '
        Me.lgx4.BackColor = System.Drawing.Color.MistyRose
        Me.lgx4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lgx4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgx4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lgx4.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lgx4.Location = New System.Drawing.Point(40, 8)
        Me.lgx4.Name = "lgx4"
        Me.lgx4.Size = New System.Drawing.Size(48, 16)
        Me.lgx4.TabIndex = 115
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Navy
        Me.Label57.Location = New System.Drawing.Point(24, 8)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(16, 21)
        Me.Label57.TabIndex = 114
        Me.Label57.Text = "X"
        '
        'pn3
        '
        Me.pn3.Controls.Add(Me.Label60)
        Me.pn3.Controls.Add(Me.Label40)
        Me.pn3.Controls.Add(Me.lgz3)
        Me.pn3.Controls.Add(Me.Label42)
        Me.pn3.Controls.Add(Me.Label43)
        Me.pn3.Controls.Add(Me.lgy3)
        Me.pn3.Controls.Add(Me.Label45)
        Me.pn3.Controls.Add(Me.Label46)
        Me.pn3.Controls.Add(Me.lgx3)
        Me.pn3.Controls.Add(Me.Label48)
        Me.pn3.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn3.Location = New System.Drawing.Point(0, 48)
        Me.pn3.Name = "pn3"
        Me.pn3.Size = New System.Drawing.Size(336, 24)
        Me.pn3.TabIndex = 134
        Me.pn3.Visible = False
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Navy
        Me.Label60.Location = New System.Drawing.Point(8, 8)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(16, 21)
        Me.Label60.TabIndex = 125
        Me.Label60.Text = "3"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Navy
        Me.Label40.Location = New System.Drawing.Point(280, 8)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(32, 16)
        Me.Label40.TabIndex = 113
        Me.Label40.Text = "mm"
        '
        'lgz3
        '
        Me.lgz3.BackColor = System.Drawing.Color.MistyRose
        Me.lgz3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lgz3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgz3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lgz3.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lgz3.Location = New System.Drawing.Point(232, 8)
        Me.lgz3.Name = "lgz3"
        Me.lgz3.Size = New System.Drawing.Size(48, 16)
        Me.lgz3.TabIndex = 112
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Navy
        Me.Label42.Location = New System.Drawing.Point(216, 8)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(16, 21)
        Me.Label42.TabIndex = 111
        Me.Label42.Text = "Z"
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Navy
        Me.Label43.Location = New System.Drawing.Point(184, 8)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(32, 16)
        Me.Label43.TabIndex = 110
        Me.Label43.Text = "mm,"
        '
        'lgy3
        '
        Me.lgy3.BackColor = System.Drawing.Color.MistyRose
        Me.lgy3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lgy3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgy3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lgy3.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lgy3.Location = New System.Drawing.Point(136, 8)
        Me.lgy3.Name = "lgy3"
        Me.lgy3.Size = New System.Drawing.Size(48, 16)
        Me.lgy3.TabIndex = 109
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Navy
        Me.Label45.Location = New System.Drawing.Point(120, 8)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(16, 21)
        Me.Label45.TabIndex = 108
        Me.Label45.Text = "Y"
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Navy
        Me.Label46.Location = New System.Drawing.Point(88, 8)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(32, 16)
        Me.Label46.TabIndex = 107
        Me.Label46.Text = "mm,#"
        '
        'lgx3
        '
        Me.lgx3.BackColor = System.Drawing.Color.MistyRose
        Me.lgx3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lgx3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgx3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lgx3.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lgx3.Location = New System.Drawing.Point(40, 8)
        Me.lgx3.Name = "lgx3"
        Me.lgx3.Size = New System.Drawing.Size(48, 16)
        Me.lgx3.TabIndex = 106
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Navy
        Me.Label48.Location = New System.Drawing.Point(24, 8)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(16, 21)
        Me.Label48.TabIndex = 105
        Me.Label48.Text = "X"
        '
        'pn2
        '
        Me.pn2.Controls.Add(Me.lgy2)
        Me.pn2.Controls.Add(Me.Label36)
        Me.pn2.Controls.Add(Me.Label37)
        Me.pn2.Controls.Add(Me.lgx2)
        Me.pn2.Controls.Add(Me.Label39)
        Me.pn2.Controls.Add(Me.Label59)
        Me.pn2.Controls.Add(Me.Label31)
        Me.pn2.Controls.Add(Me.lgz2)
        Me.pn2.Controls.Add(Me.Label33)
        Me.pn2.Controls.Add(Me.Label34)
        Me.pn2.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn2.Location = New System.Drawing.Point(0, 24)
        Me.pn2.Name = "pn2"
        Me.pn2.Size = New System.Drawing.Size(336, 24)
        Me.pn2.TabIndex = 131
        Me.pn2.Visible = False
        '
        'lgy2
        '
        Me.lgy2.BackColor = System.Drawing.Color.MistyRose
        Me.lgy2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lgy2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgy2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lgy2.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lgy2.Location = New System.Drawing.Point(136, 8)
        Me.lgy2.Name = "lgy2"
        Me.lgy2.Size = New System.Drawing.Size(48, 16)
        Me.lgy2.TabIndex = 100
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Navy
        Me.Label36.Location = New System.Drawing.Point(120, 8)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(16, 21)
        Me.Label36.TabIndex = 99
        Me.Label36.Text = "Y"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Navy
        Me.Label37.Location = New System.Drawing.Point(88, 8)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(32, 16)
        Me.Label37.TabIndex = 98
        Me.Label37.Text = "mm,#"
        '
        'lgx2
        '
        Me.lgx2.BackColor = System.Drawing.Color.MistyRose
        Me.lgx2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lgx2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgx2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lgx2.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lgx2.Location = New System.Drawing.Point(40, 8)
        Me.lgx2.Name = "lgx2"
        Me.lgx2.Size = New System.Drawing.Size(48, 16)
        Me.lgx2.TabIndex = 97
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Navy
        Me.Label39.Location = New System.Drawing.Point(24, 8)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(16, 21)
        Me.Label39.TabIndex = 96
        Me.Label39.Text = "X"
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Navy
        Me.Label59.Location = New System.Drawing.Point(8, 8)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(16, 21)
        Me.Label59.TabIndex = 124
        Me.Label59.Text = "2"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(280, 8)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(32, 16)
        Me.Label31.TabIndex = 104
        Me.Label31.Text = "mm"
        '
        'lgz2
        '
        Me.lgz2.BackColor = System.Drawing.Color.MistyRose
        Me.lgz2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lgz2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgz2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lgz2.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lgz2.Location = New System.Drawing.Point(232, 8)
        Me.lgz2.Name = "lgz2"
        Me.lgz2.Size = New System.Drawing.Size(48, 16)
        Me.lgz2.TabIndex = 103
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Navy
        Me.Label33.Location = New System.Drawing.Point(216, 8)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(16, 21)
        Me.Label33.TabIndex = 102
        Me.Label33.Text = "Z"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(184, 8)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(32, 16)
        Me.Label34.TabIndex = 101
        Me.Label34.Text = "mm,"
        '
        'pn1
        '
        Me.pn1.BackColor = System.Drawing.Color.Transparent
        Me.pn1.Controls.Add(Me.Label30)
        Me.pn1.Controls.Add(Me.lgz1)
        Me.pn1.Controls.Add(Me.Label32)
        Me.pn1.Controls.Add(Me.Label35)
        Me.pn1.Controls.Add(Me.lgy1)
        Me.pn1.Controls.Add(Me.Label38)
        Me.pn1.Controls.Add(Me.Label41)
        Me.pn1.Controls.Add(Me.Label58)
        Me.pn1.Controls.Add(Me.Label44)
        Me.pn1.Controls.Add(Me.lgx1)
        Me.pn1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn1.Location = New System.Drawing.Point(0, 0)
        Me.pn1.Name = "pn1"
        Me.pn1.Size = New System.Drawing.Size(336, 24)
        Me.pn1.TabIndex = 132
        Me.pn1.Visible = False
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Navy
        Me.Label30.Location = New System.Drawing.Point(280, 8)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(32, 16)
        Me.Label30.TabIndex = 95
        Me.Label30.Text = "mm"
        '
        'lgz1
        '
        Me.lgz1.BackColor = System.Drawing.Color.MistyRose
        Me.lgz1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lgz1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgz1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lgz1.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lgz1.Location = New System.Drawing.Point(232, 8)
        Me.lgz1.Name = "lgz1"
        Me.lgz1.Size = New System.Drawing.Size(48, 16)
        Me.lgz1.TabIndex = 94
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(216, 8)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(16, 21)
        Me.Label32.TabIndex = 93
        Me.Label32.Text = "Z"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Navy
        Me.Label35.Location = New System.Drawing.Point(184, 8)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(32, 16)
        Me.Label35.TabIndex = 92
        Me.Label35.Text = "mm,"
        '
        'lgy1
        '
        Me.lgy1.BackColor = System.Drawing.Color.MistyRose
        Me.lgy1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lgy1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgy1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lgy1.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lgy1.Location = New System.Drawing.Point(136, 8)
        Me.lgy1.Name = "lgy1"
        Me.lgy1.Size = New System.Drawing.Size(48, 16)
        Me.lgy1.TabIndex = 91
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Navy
        Me.Label38.Location = New System.Drawing.Point(120, 8)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(16, 21)
        Me.Label38.TabIndex = 90
        Me.Label38.Text = "Y"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Navy
        Me.Label41.Location = New System.Drawing.Point(88, 8)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(32, 16)
        Me.Label41.TabIndex = 89
        Me.Label41.Text = "mm,#"
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Navy
        Me.Label58.Location = New System.Drawing.Point(8, 8)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(16, 21)
        Me.Label58.TabIndex = 123
        Me.Label58.Text = "1"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Navy
        Me.Label44.Location = New System.Drawing.Point(24, 8)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(16, 21)
        Me.Label44.TabIndex = 87
        Me.Label44.Text = "X"
        '
        'lgx1
        '
        Me.lgx1.BackColor = System.Drawing.Color.MistyRose
        Me.lgx1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lgx1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgx1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lgx1.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lgx1.Location = New System.Drawing.Point(40, 8)
        Me.lgx1.Name = "lgx1"
        Me.lgx1.Size = New System.Drawing.Size(48, 16)
        Me.lgx1.TabIndex = 88
        '
        'lMatType
        '
        Me.lMatType.BackColor = System.Drawing.Color.MistyRose
        Me.lMatType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lMatType.Enabled = False
        Me.lMatType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMatType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lMatType.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lMatType.Location = New System.Drawing.Point(232, 16)
        Me.lMatType.Name = "lMatType"
        Me.lMatType.Size = New System.Drawing.Size(296, 24)
        Me.lMatType.TabIndex = 165
        Me.lMatType.Text = "18mm MFC"
        '
        'lMATTYPECODE
        '
        Me.lMATTYPECODE.BackColor = System.Drawing.Color.MistyRose
        Me.lMATTYPECODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lMATTYPECODE.Enabled = False
        Me.lMATTYPECODE.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMATTYPECODE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lMATTYPECODE.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lMATTYPECODE.Location = New System.Drawing.Point(464, 16)
        Me.lMATTYPECODE.Name = "lMATTYPECODE"
        Me.lMATTYPECODE.Size = New System.Drawing.Size(72, 24)
        Me.lMATTYPECODE.TabIndex = 164
        Me.lMATTYPECODE.Visible = False
        '
        'pbEdge
        '
        Me.pbEdge.BackColor = System.Drawing.Color.White
        Me.pbEdge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbEdge.Enabled = False
        Me.pbEdge.InitialImage = Nothing
        Me.pbEdge.Location = New System.Drawing.Point(40, 16)
        Me.pbEdge.Name = "pbEdge"
        Me.pbEdge.Size = New System.Drawing.Size(144, 144)
        Me.pbEdge.TabIndex = 137
        Me.pbEdge.TabStop = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Mat Type"
        Me.ColumnHeader1.Width = 100
        '
        'frmFactOrdBOM
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(720, 568)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmFactOrdBOM"
        Me.Text = "frmBlank"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pStruct.ResumeLayout(False)
        CType(Me.pbDrawing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbEdgeWood, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLeftEdge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBottomEdge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbRightEdge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTopEdge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLeftGroove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbGrooveWood, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBottomGroove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbRightGroove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTopGroove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbGroove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.pn4.ResumeLayout(False)
        Me.pn3.ResumeLayout(False)
        Me.pn2.ResumeLayout(False)
        Me.pn1.ResumeLayout(False)
        CType(Me.pbEdge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
