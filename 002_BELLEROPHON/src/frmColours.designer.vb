<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmColours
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
    Friend WithEvents btProdSearch As System.Windows.Forms.Button
    Friend WithEvents tbSYSID As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btMatPick As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmColours))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.pSuppChanges = New System.Windows.Forms.Panel
        Me.lvChanges = New System.Windows.Forms.ListView
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.btnCopyList = New System.Windows.Forms.Button
        Me.btnCloseChanges = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnAddCode = New System.Windows.Forms.Button
        Me.btnRemoveCode = New System.Windows.Forms.Button
        Me.txtAddIgnoreCode = New System.Windows.Forms.TextBox
        Me.lbIgnoreCodes = New System.Windows.Forms.ListBox
        Me.cbIgnoreCodes = New System.Windows.Forms.CheckBox
        Me.pb1 = New System.Windows.Forms.ProgressBar
        Me.Label12 = New System.Windows.Forms.Label
        Me.cbIgnoreUnPub = New System.Windows.Forms.CheckBox
        Me.cbBoughtIn = New System.Windows.Forms.CheckBox
        Me.cbMadeIn = New System.Windows.Forms.CheckBox
        Me.btAddColToProd = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtAvailBy = New System.Windows.Forms.TextBox
        Me.txtAddBy = New System.Windows.Forms.TextBox
        Me.ChkAvailable = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.tbMatDesc = New System.Windows.Forms.TextBox
        Me.tbMatCode = New System.Windows.Forms.TextBox
        Me.btMatPick = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.tbMatSYSID = New System.Windows.Forms.TextBox
        Me.btAddMatProd = New System.Windows.Forms.Button
        Me.tbProdCode = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.btProdSearch = New System.Windows.Forms.Button
        Me.btRefreshCols = New System.Windows.Forms.Button
        Me.lvProds = New System.Windows.Forms.ListView
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.btRemoveMatCols = New System.Windows.Forms.Button
        Me.tbCode = New System.Windows.Forms.TextBox
        Me.tbDescription = New System.Windows.Forms.TextBox
        Me.tbColourName = New System.Windows.Forms.TextBox
        Me.btAmend = New System.Windows.Forms.Button
        Me.btClear = New System.Windows.Forms.Button
        Me.tbSYSID = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btColPick = New System.Windows.Forms.Button
        Me.tbCol = New System.Windows.Forms.Label
        Me.lvMatCols = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.lvColours = New System.Windows.Forms.ListView
        Me.ColName = New System.Windows.Forms.ColumnHeader
        Me.ColDesc = New System.Windows.Forms.ColumnHeader
        Me.ColourCode = New System.Windows.Forms.ColumnHeader
        Me.Colour = New System.Windows.Forms.ColumnHeader
        Me.SYSID = New System.Windows.Forms.ColumnHeader
        Me.Available = New System.Windows.Forms.ColumnHeader
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.btRemove = New System.Windows.Forms.Button
        Me.btAdd = New System.Windows.Forms.Button
        Me.cdPick = New System.Windows.Forms.ColorDialog
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pSuppChanges.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(968, 23)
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
        Me.Label1.Size = New System.Drawing.Size(966, 21)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Colours"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 23)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(968, 6)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.pSuppChanges)
        Me.pMain.Controls.Add(Me.Panel1)
        Me.pMain.Controls.Add(Me.Label11)
        Me.pMain.Controls.Add(Me.Label10)
        Me.pMain.Controls.Add(Me.txtAvailBy)
        Me.pMain.Controls.Add(Me.txtAddBy)
        Me.pMain.Controls.Add(Me.ChkAvailable)
        Me.pMain.Controls.Add(Me.Button1)
        Me.pMain.Controls.Add(Me.ListBox1)
        Me.pMain.Controls.Add(Me.GroupBox1)
        Me.pMain.Controls.Add(Me.btRefreshCols)
        Me.pMain.Controls.Add(Me.lvProds)
        Me.pMain.Controls.Add(Me.btRemoveMatCols)
        Me.pMain.Controls.Add(Me.tbCode)
        Me.pMain.Controls.Add(Me.tbDescription)
        Me.pMain.Controls.Add(Me.tbColourName)
        Me.pMain.Controls.Add(Me.btAmend)
        Me.pMain.Controls.Add(Me.btClear)
        Me.pMain.Controls.Add(Me.tbSYSID)
        Me.pMain.Controls.Add(Me.Label4)
        Me.pMain.Controls.Add(Me.btColPick)
        Me.pMain.Controls.Add(Me.tbCol)
        Me.pMain.Controls.Add(Me.lvMatCols)
        Me.pMain.Controls.Add(Me.lvColours)
        Me.pMain.Controls.Add(Me.Label3)
        Me.pMain.Controls.Add(Me.Label2)
        Me.pMain.Controls.Add(Me.Label7)
        Me.pMain.Controls.Add(Me.Label6)
        Me.pMain.Controls.Add(Me.Label75)
        Me.pMain.Controls.Add(Me.btRemove)
        Me.pMain.Controls.Add(Me.btAdd)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pMain.Location = New System.Drawing.Point(0, 29)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(968, 611)
        Me.pMain.TabIndex = 30
        '
        'pSuppChanges
        '
        Me.pSuppChanges.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pSuppChanges.Controls.Add(Me.lvChanges)
        Me.pSuppChanges.Controls.Add(Me.btnCopyList)
        Me.pSuppChanges.Controls.Add(Me.btnCloseChanges)
        Me.pSuppChanges.Location = New System.Drawing.Point(512, 248)
        Me.pSuppChanges.Name = "pSuppChanges"
        Me.pSuppChanges.Size = New System.Drawing.Size(424, 248)
        Me.pSuppChanges.TabIndex = 336
        Me.pSuppChanges.Visible = False
        '
        'lvChanges
        '
        Me.lvChanges.BackColor = System.Drawing.Color.MistyRose
        Me.lvChanges.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvChanges.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader14})
        Me.lvChanges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvChanges.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvChanges.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvChanges.FullRowSelect = True
        Me.lvChanges.GridLines = True
        Me.lvChanges.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvChanges.HideSelection = False
        Me.lvChanges.Location = New System.Drawing.Point(0, 0)
        Me.lvChanges.MultiSelect = False
        Me.lvChanges.Name = "lvChanges"
        Me.lvChanges.Size = New System.Drawing.Size(422, 184)
        Me.lvChanges.TabIndex = 337
        Me.lvChanges.TabStop = False
        Me.lvChanges.UseCompatibleStateImageBehavior = False
        Me.lvChanges.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = ""
        Me.ColumnHeader14.Width = 380
        '
        'btnCopyList
        '
        Me.btnCopyList.BackColor = System.Drawing.Color.White
        Me.btnCopyList.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCopyList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCopyList.Location = New System.Drawing.Point(0, 184)
        Me.btnCopyList.Name = "btnCopyList"
        Me.btnCopyList.Size = New System.Drawing.Size(422, 31)
        Me.btnCopyList.TabIndex = 338
        Me.btnCopyList.TabStop = False
        Me.btnCopyList.Text = "Copy List to Clipboard"
        Me.btnCopyList.UseVisualStyleBackColor = False
        '
        'btnCloseChanges
        '
        Me.btnCloseChanges.BackColor = System.Drawing.Color.White
        Me.btnCloseChanges.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCloseChanges.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseChanges.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseChanges.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCloseChanges.Location = New System.Drawing.Point(0, 215)
        Me.btnCloseChanges.Name = "btnCloseChanges"
        Me.btnCloseChanges.Size = New System.Drawing.Size(422, 31)
        Me.btnCloseChanges.TabIndex = 336
        Me.btnCloseChanges.TabStop = False
        Me.btnCloseChanges.Text = "Close"
        Me.btnCloseChanges.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnAddCode)
        Me.Panel1.Controls.Add(Me.btnRemoveCode)
        Me.Panel1.Controls.Add(Me.txtAddIgnoreCode)
        Me.Panel1.Controls.Add(Me.lbIgnoreCodes)
        Me.Panel1.Controls.Add(Me.cbIgnoreCodes)
        Me.Panel1.Controls.Add(Me.pb1)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.cbIgnoreUnPub)
        Me.Panel1.Controls.Add(Me.cbBoughtIn)
        Me.Panel1.Controls.Add(Me.cbMadeIn)
        Me.Panel1.Controls.Add(Me.btAddColToProd)
        Me.Panel1.Location = New System.Drawing.Point(8, 256)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(776, 72)
        Me.Panel1.TabIndex = 142
        '
        'btnAddCode
        '
        Me.btnAddCode.BackColor = System.Drawing.Color.White
        Me.btnAddCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddCode.Image = CType(resources.GetObject("btnAddCode.Image"), System.Drawing.Image)
        Me.btnAddCode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddCode.Location = New System.Drawing.Point(656, 8)
        Me.btnAddCode.Name = "btnAddCode"
        Me.btnAddCode.Size = New System.Drawing.Size(33, 21)
        Me.btnAddCode.TabIndex = 359
        Me.btnAddCode.TabStop = False
        Me.btnAddCode.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAddCode.UseVisualStyleBackColor = False
        '
        'btnRemoveCode
        '
        Me.btnRemoveCode.BackColor = System.Drawing.Color.White
        Me.btnRemoveCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveCode.Image = CType(resources.GetObject("btnRemoveCode.Image"), System.Drawing.Image)
        Me.btnRemoveCode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRemoveCode.Location = New System.Drawing.Point(656, 32)
        Me.btnRemoveCode.Name = "btnRemoveCode"
        Me.btnRemoveCode.Size = New System.Drawing.Size(32, 21)
        Me.btnRemoveCode.TabIndex = 358
        Me.btnRemoveCode.TabStop = False
        Me.btnRemoveCode.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnRemoveCode.UseVisualStyleBackColor = False
        '
        'txtAddIgnoreCode
        '
        Me.txtAddIgnoreCode.BackColor = System.Drawing.Color.Honeydew
        Me.txtAddIgnoreCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddIgnoreCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAddIgnoreCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddIgnoreCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAddIgnoreCode.Location = New System.Drawing.Point(688, 8)
        Me.txtAddIgnoreCode.MaxLength = 10
        Me.txtAddIgnoreCode.Name = "txtAddIgnoreCode"
        Me.txtAddIgnoreCode.Size = New System.Drawing.Size(80, 21)
        Me.txtAddIgnoreCode.TabIndex = 357
        '
        'lbIgnoreCodes
        '
        Me.lbIgnoreCodes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbIgnoreCodes.FormattingEnabled = True
        Me.lbIgnoreCodes.Items.AddRange(New Object() {"JH", "MG", "#"})
        Me.lbIgnoreCodes.Location = New System.Drawing.Point(568, 8)
        Me.lbIgnoreCodes.Name = "lbIgnoreCodes"
        Me.lbIgnoreCodes.Size = New System.Drawing.Size(80, 41)
        Me.lbIgnoreCodes.TabIndex = 356
        '
        'cbIgnoreCodes
        '
        Me.cbIgnoreCodes.Checked = True
        Me.cbIgnoreCodes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbIgnoreCodes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbIgnoreCodes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbIgnoreCodes.ForeColor = System.Drawing.Color.Navy
        Me.cbIgnoreCodes.Location = New System.Drawing.Point(440, 8)
        Me.cbIgnoreCodes.Name = "cbIgnoreCodes"
        Me.cbIgnoreCodes.Size = New System.Drawing.Size(128, 32)
        Me.cbIgnoreCodes.TabIndex = 355
        Me.cbIgnoreCodes.Text = "and Ignore Codes that Start With"
        Me.cbIgnoreCodes.UseVisualStyleBackColor = True
        '
        'pb1
        '
        Me.pb1.Location = New System.Drawing.Point(56, 52)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(152, 16)
        Me.pb1.TabIndex = 354
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(-8, 52)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 13)
        Me.Label12.TabIndex = 353
        Me.Label12.Text = "Progress"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbIgnoreUnPub
        '
        Me.cbIgnoreUnPub.Checked = True
        Me.cbIgnoreUnPub.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbIgnoreUnPub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbIgnoreUnPub.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbIgnoreUnPub.ForeColor = System.Drawing.Color.Navy
        Me.cbIgnoreUnPub.Location = New System.Drawing.Point(344, 0)
        Me.cbIgnoreUnPub.Name = "cbIgnoreUnPub"
        Me.cbIgnoreUnPub.Size = New System.Drawing.Size(96, 48)
        Me.cbIgnoreUnPub.TabIndex = 352
        Me.cbIgnoreUnPub.Text = "Ignore UnPublished Codes"
        Me.cbIgnoreUnPub.UseVisualStyleBackColor = True
        '
        'cbBoughtIn
        '
        Me.cbBoughtIn.AutoSize = True
        Me.cbBoughtIn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbBoughtIn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBoughtIn.ForeColor = System.Drawing.Color.Navy
        Me.cbBoughtIn.Location = New System.Drawing.Point(216, 24)
        Me.cbBoughtIn.Name = "cbBoughtIn"
        Me.cbBoughtIn.Size = New System.Drawing.Size(123, 17)
        Me.cbBoughtIn.TabIndex = 150
        Me.cbBoughtIn.Text = "Include Bought In"
        Me.cbBoughtIn.UseVisualStyleBackColor = True
        '
        'cbMadeIn
        '
        Me.cbMadeIn.AutoSize = True
        Me.cbMadeIn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbMadeIn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMadeIn.ForeColor = System.Drawing.Color.Navy
        Me.cbMadeIn.Location = New System.Drawing.Point(216, 8)
        Me.cbMadeIn.Name = "cbMadeIn"
        Me.cbMadeIn.Size = New System.Drawing.Size(114, 17)
        Me.cbMadeIn.TabIndex = 149
        Me.cbMadeIn.Text = "Include Made In"
        Me.cbMadeIn.UseVisualStyleBackColor = True
        '
        'btAddColToProd
        '
        Me.btAddColToProd.BackColor = System.Drawing.Color.Transparent
        Me.btAddColToProd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddColToProd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddColToProd.Image = CType(resources.GetObject("btAddColToProd.Image"), System.Drawing.Image)
        Me.btAddColToProd.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btAddColToProd.Location = New System.Drawing.Point(8, 8)
        Me.btAddColToProd.Name = "btAddColToProd"
        Me.btAddColToProd.Size = New System.Drawing.Size(200, 40)
        Me.btAddColToProd.TabIndex = 141
        Me.btAddColToProd.TabStop = False
        Me.btAddColToProd.Text = "Add Selected Colour to Products Based On Ticked Colour"
        Me.btAddColToProd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAddColToProd.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(26, 228)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(155, 14)
        Me.Label11.TabIndex = 134
        Me.Label11.Text = "Available/Unavailable By"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(115, 201)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 14)
        Me.Label10.TabIndex = 133
        Me.Label10.Text = "Added by"
        '
        'txtAvailBy
        '
        Me.txtAvailBy.BackColor = System.Drawing.Color.MistyRose
        Me.txtAvailBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAvailBy.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAvailBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAvailBy.Location = New System.Drawing.Point(187, 223)
        Me.txtAvailBy.Name = "txtAvailBy"
        Me.txtAvailBy.Size = New System.Drawing.Size(325, 22)
        Me.txtAvailBy.TabIndex = 132
        '
        'txtAddBy
        '
        Me.txtAddBy.BackColor = System.Drawing.Color.MistyRose
        Me.txtAddBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddBy.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAddBy.Location = New System.Drawing.Point(187, 199)
        Me.txtAddBy.Name = "txtAddBy"
        Me.txtAddBy.Size = New System.Drawing.Size(325, 22)
        Me.txtAddBy.TabIndex = 131
        '
        'ChkAvailable
        '
        Me.ChkAvailable.AutoSize = True
        Me.ChkAvailable.Checked = True
        Me.ChkAvailable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkAvailable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkAvailable.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkAvailable.ForeColor = System.Drawing.Color.Navy
        Me.ChkAvailable.Location = New System.Drawing.Point(520, 136)
        Me.ChkAvailable.Name = "ChkAvailable"
        Me.ChkAvailable.Size = New System.Drawing.Size(77, 18)
        Me.ChkAvailable.TabIndex = 130
        Me.ChkAvailable.Text = "Available"
        Me.ChkAvailable.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(864, 64)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 129
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(719, 29)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(120, 95)
        Me.ListBox1.TabIndex = 128
        Me.ListBox1.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tbMatDesc)
        Me.GroupBox1.Controls.Add(Me.tbMatCode)
        Me.GroupBox1.Controls.Add(Me.btMatPick)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.tbMatSYSID)
        Me.GroupBox1.Controls.Add(Me.btAddMatProd)
        Me.GroupBox1.Controls.Add(Me.tbProdCode)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.btProdSearch)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox1.Location = New System.Drawing.Point(417, 438)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(327, 146)
        Me.GroupBox1.TabIndex = 127
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Material Type"
        '
        'tbMatDesc
        '
        Me.tbMatDesc.BackColor = System.Drawing.Color.MistyRose
        Me.tbMatDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMatDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMatDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbMatDesc.Location = New System.Drawing.Point(88, 39)
        Me.tbMatDesc.Name = "tbMatDesc"
        Me.tbMatDesc.ReadOnly = True
        Me.tbMatDesc.Size = New System.Drawing.Size(150, 21)
        Me.tbMatDesc.TabIndex = 119
        '
        'tbMatCode
        '
        Me.tbMatCode.BackColor = System.Drawing.Color.MistyRose
        Me.tbMatCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMatCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMatCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbMatCode.Location = New System.Drawing.Point(6, 39)
        Me.tbMatCode.Name = "tbMatCode"
        Me.tbMatCode.ReadOnly = True
        Me.tbMatCode.Size = New System.Drawing.Size(76, 21)
        Me.tbMatCode.TabIndex = 118
        '
        'btMatPick
        '
        Me.btMatPick.BackColor = System.Drawing.Color.Transparent
        Me.btMatPick.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btMatPick.Font = New System.Drawing.Font("Tahoma", 6.25!, System.Drawing.FontStyle.Bold)
        Me.btMatPick.ForeColor = System.Drawing.Color.Black
        Me.btMatPick.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btMatPick.Location = New System.Drawing.Point(237, 39)
        Me.btMatPick.Name = "btMatPick"
        Me.btMatPick.Size = New System.Drawing.Size(24, 21)
        Me.btMatPick.TabIndex = 117
        Me.btMatPick.Text = "..."
        Me.btMatPick.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btMatPick.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(6, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 16)
        Me.Label5.TabIndex = 120
        Me.Label5.Text = "Type Code"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(85, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 16)
        Me.Label9.TabIndex = 121
        Me.Label9.Text = "Description"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbMatSYSID
        '
        Me.tbMatSYSID.BackColor = System.Drawing.Color.MistyRose
        Me.tbMatSYSID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMatSYSID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMatSYSID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbMatSYSID.Location = New System.Drawing.Point(175, 10)
        Me.tbMatSYSID.Name = "tbMatSYSID"
        Me.tbMatSYSID.ReadOnly = True
        Me.tbMatSYSID.Size = New System.Drawing.Size(120, 21)
        Me.tbMatSYSID.TabIndex = 122
        Me.tbMatSYSID.Visible = False
        '
        'btAddMatProd
        '
        Me.btAddMatProd.BackColor = System.Drawing.Color.Transparent
        Me.btAddMatProd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddMatProd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddMatProd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAddMatProd.Location = New System.Drawing.Point(7, 114)
        Me.btAddMatProd.Name = "btAddMatProd"
        Me.btAddMatProd.Size = New System.Drawing.Size(298, 22)
        Me.btAddMatProd.TabIndex = 125
        Me.btAddMatProd.Text = "Add Material Type and Product to Selected Colour"
        Me.btAddMatProd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAddMatProd.UseVisualStyleBackColor = False
        '
        'tbProdCode
        '
        Me.tbProdCode.BackColor = System.Drawing.Color.Honeydew
        Me.tbProdCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbProdCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbProdCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbProdCode.Location = New System.Drawing.Point(7, 87)
        Me.tbProdCode.Name = "tbProdCode"
        Me.tbProdCode.Size = New System.Drawing.Size(220, 21)
        Me.tbProdCode.TabIndex = 115
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(4, 68)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(308, 16)
        Me.Label8.TabIndex = 96
        Me.Label8.Text = "Search for Product Code"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btProdSearch
        '
        Me.btProdSearch.BackColor = System.Drawing.Color.Transparent
        Me.btProdSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btProdSearch.Font = New System.Drawing.Font("Tahoma", 6.25!, System.Drawing.FontStyle.Bold)
        Me.btProdSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btProdSearch.Location = New System.Drawing.Point(226, 87)
        Me.btProdSearch.Name = "btProdSearch"
        Me.btProdSearch.Size = New System.Drawing.Size(24, 21)
        Me.btProdSearch.TabIndex = 108
        Me.btProdSearch.Text = "..."
        Me.btProdSearch.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btProdSearch.UseVisualStyleBackColor = False
        '
        'btRefreshCols
        '
        Me.btRefreshCols.BackColor = System.Drawing.Color.Transparent
        Me.btRefreshCols.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRefreshCols.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRefreshCols.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRefreshCols.Location = New System.Drawing.Point(8, 197)
        Me.btRefreshCols.Name = "btRefreshCols"
        Me.btRefreshCols.Size = New System.Drawing.Size(96, 23)
        Me.btRefreshCols.TabIndex = 126
        Me.btRefreshCols.Text = "Refresh List"
        Me.btRefreshCols.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRefreshCols.UseVisualStyleBackColor = False
        '
        'lvProds
        '
        Me.lvProds.BackColor = System.Drawing.Color.MistyRose
        Me.lvProds.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvProds.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9})
        Me.lvProds.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvProds.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvProds.FullRowSelect = True
        Me.lvProds.GridLines = True
        Me.lvProds.HideSelection = False
        Me.lvProds.Location = New System.Drawing.Point(8, 464)
        Me.lvProds.MultiSelect = False
        Me.lvProds.Name = "lvProds"
        Me.lvProds.Size = New System.Drawing.Size(400, 113)
        Me.lvProds.TabIndex = 94
        Me.lvProds.UseCompatibleStateImageBehavior = False
        Me.lvProds.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Our Code"
        Me.ColumnHeader7.Width = 129
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Description"
        Me.ColumnHeader8.Width = 243
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "SYSID"
        Me.ColumnHeader9.Width = 0
        '
        'btRemoveMatCols
        '
        Me.btRemoveMatCols.BackColor = System.Drawing.Color.Transparent
        Me.btRemoveMatCols.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRemoveMatCols.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRemoveMatCols.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRemoveMatCols.Location = New System.Drawing.Point(466, 352)
        Me.btRemoveMatCols.Name = "btRemoveMatCols"
        Me.btRemoveMatCols.Size = New System.Drawing.Size(195, 23)
        Me.btRemoveMatCols.TabIndex = 123
        Me.btRemoveMatCols.Text = "Remove Checked"
        Me.btRemoveMatCols.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRemoveMatCols.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btRemoveMatCols.UseVisualStyleBackColor = False
        '
        'tbCode
        '
        Me.tbCode.BackColor = System.Drawing.Color.Honeydew
        Me.tbCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCode.Location = New System.Drawing.Point(518, 68)
        Me.tbCode.MaxLength = 5
        Me.tbCode.Name = "tbCode"
        Me.tbCode.Size = New System.Drawing.Size(103, 21)
        Me.tbCode.TabIndex = 115
        '
        'tbDescription
        '
        Me.tbDescription.BackColor = System.Drawing.Color.Honeydew
        Me.tbDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDescription.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbDescription.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbDescription.Location = New System.Drawing.Point(518, 110)
        Me.tbDescription.MaxLength = 40
        Me.tbDescription.Name = "tbDescription"
        Me.tbDescription.Size = New System.Drawing.Size(189, 21)
        Me.tbDescription.TabIndex = 115
        '
        'tbColourName
        '
        Me.tbColourName.BackColor = System.Drawing.Color.Honeydew
        Me.tbColourName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbColourName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbColourName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbColourName.Location = New System.Drawing.Point(518, 27)
        Me.tbColourName.MaxLength = 40
        Me.tbColourName.Name = "tbColourName"
        Me.tbColourName.Size = New System.Drawing.Size(189, 21)
        Me.tbColourName.TabIndex = 115
        '
        'btAmend
        '
        Me.btAmend.BackColor = System.Drawing.Color.Transparent
        Me.btAmend.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAmend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAmend.Image = CType(resources.GetObject("btAmend.Image"), System.Drawing.Image)
        Me.btAmend.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAmend.Location = New System.Drawing.Point(520, 194)
        Me.btAmend.Name = "btAmend"
        Me.btAmend.Size = New System.Drawing.Size(200, 24)
        Me.btAmend.TabIndex = 83
        Me.btAmend.Text = "Amend Current Colour"
        Me.btAmend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAmend.UseVisualStyleBackColor = False
        '
        'btClear
        '
        Me.btClear.BackColor = System.Drawing.Color.Transparent
        Me.btClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btClear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btClear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btClear.Location = New System.Drawing.Point(520, 224)
        Me.btClear.Name = "btClear"
        Me.btClear.Size = New System.Drawing.Size(200, 23)
        Me.btClear.TabIndex = 112
        Me.btClear.Text = "Clear Current Info"
        Me.btClear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btClear.UseVisualStyleBackColor = False
        '
        'tbSYSID
        '
        Me.tbSYSID.BackColor = System.Drawing.Color.MistyRose
        Me.tbSYSID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSYSID.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSYSID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbSYSID.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.tbSYSID.Location = New System.Drawing.Point(233, 70)
        Me.tbSYSID.Name = "tbSYSID"
        Me.tbSYSID.Size = New System.Drawing.Size(136, 20)
        Me.tbSYSID.TabIndex = 114
        Me.tbSYSID.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(8, 440)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(449, 21)
        Me.Label4.TabIndex = 116
        Me.Label4.Text = "Select a Material  Type then select a Product from the List below"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btColPick
        '
        Me.btColPick.BackColor = System.Drawing.Color.Transparent
        Me.btColPick.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btColPick.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btColPick.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btColPick.Location = New System.Drawing.Point(677, 68)
        Me.btColPick.Name = "btColPick"
        Me.btColPick.Size = New System.Drawing.Size(30, 21)
        Me.btColPick.TabIndex = 108
        Me.btColPick.Text = "..."
        Me.btColPick.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btColPick.UseVisualStyleBackColor = False
        '
        'tbCol
        '
        Me.tbCol.BackColor = System.Drawing.Color.White
        Me.tbCol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCol.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCol.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCol.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.tbCol.Location = New System.Drawing.Point(631, 68)
        Me.tbCol.Name = "tbCol"
        Me.tbCol.Size = New System.Drawing.Size(49, 21)
        Me.tbCol.TabIndex = 93
        '
        'lvMatCols
        '
        Me.lvMatCols.BackColor = System.Drawing.Color.MistyRose
        Me.lvMatCols.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvMatCols.CheckBoxes = True
        Me.lvMatCols.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader6, Me.ColumnHeader10, Me.ColumnHeader3})
        Me.lvMatCols.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvMatCols.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvMatCols.FullRowSelect = True
        Me.lvMatCols.GridLines = True
        Me.lvMatCols.HideSelection = False
        Me.lvMatCols.Location = New System.Drawing.Point(8, 352)
        Me.lvMatCols.MultiSelect = False
        Me.lvMatCols.Name = "lvMatCols"
        Me.lvMatCols.Size = New System.Drawing.Size(449, 80)
        Me.lvMatCols.TabIndex = 94
        Me.lvMatCols.UseCompatibleStateImageBehavior = False
        Me.lvMatCols.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Mat Type"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Description"
        Me.ColumnHeader2.Width = 150
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Prod Code"
        Me.ColumnHeader6.Width = 100
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Description"
        Me.ColumnHeader10.Width = 135
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "SYSID"
        Me.ColumnHeader3.Width = 0
        '
        'lvColours
        '
        Me.lvColours.BackColor = System.Drawing.Color.MistyRose
        Me.lvColours.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvColours.CheckBoxes = True
        Me.lvColours.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColName, Me.ColDesc, Me.ColourCode, Me.Colour, Me.SYSID, Me.Available})
        Me.lvColours.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvColours.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvColours.FullRowSelect = True
        Me.lvColours.GridLines = True
        Me.lvColours.HideSelection = False
        Me.lvColours.Location = New System.Drawing.Point(8, 8)
        Me.lvColours.MultiSelect = False
        Me.lvColours.Name = "lvColours"
        Me.lvColours.Size = New System.Drawing.Size(504, 183)
        Me.lvColours.TabIndex = 94
        Me.lvColours.UseCompatibleStateImageBehavior = False
        Me.lvColours.View = System.Windows.Forms.View.Details
        '
        'ColName
        '
        Me.ColName.Text = "Colour Name"
        Me.ColName.Width = 138
        '
        'ColDesc
        '
        Me.ColDesc.Text = "Colour Description"
        Me.ColDesc.Width = 129
        '
        'ColourCode
        '
        Me.ColourCode.Text = "Colour Code"
        Me.ColourCode.Width = 78
        '
        'Colour
        '
        Me.Colour.Text = "Colour"
        Me.Colour.Width = 80
        '
        'SYSID
        '
        Me.SYSID.Text = "SYSID"
        Me.SYSID.Width = 0
        '
        'Available
        '
        Me.Available.Text = "Available"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(628, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 17)
        Me.Label3.TabIndex = 90
        Me.Label3.Text = "Colour"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(8, 331)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(400, 18)
        Me.Label2.TabIndex = 90
        Me.Label2.Text = "Existing Material Colour Matches for Above Selected Colour"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(515, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(174, 16)
        Me.Label7.TabIndex = 90
        Me.Label7.Text = "Colour Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(515, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(92, 17)
        Me.Label6.TabIndex = 90
        Me.Label6.Text = "Code"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.Navy
        Me.Label75.Location = New System.Drawing.Point(515, 93)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(189, 14)
        Me.Label75.TabIndex = 90
        Me.Label75.Text = "Colour Description"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btRemove
        '
        Me.btRemove.BackColor = System.Drawing.Color.Transparent
        Me.btRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRemove.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btRemove.Image = CType(resources.GetObject("btRemove.Image"), System.Drawing.Image)
        Me.btRemove.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRemove.Location = New System.Drawing.Point(816, 128)
        Me.btRemove.Name = "btRemove"
        Me.btRemove.Size = New System.Drawing.Size(142, 23)
        Me.btRemove.TabIndex = 84
        Me.btRemove.Text = "Remove Checked"
        Me.btRemove.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRemove.UseVisualStyleBackColor = False
        Me.btRemove.Visible = False
        '
        'btAdd
        '
        Me.btAdd.BackColor = System.Drawing.Color.Transparent
        Me.btAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAdd.Image = CType(resources.GetObject("btAdd.Image"), System.Drawing.Image)
        Me.btAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAdd.Location = New System.Drawing.Point(520, 164)
        Me.btAdd.Name = "btAdd"
        Me.btAdd.Size = New System.Drawing.Size(200, 24)
        Me.btAdd.TabIndex = 83
        Me.btAdd.Text = "Add as new colour"
        Me.btAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAdd.UseVisualStyleBackColor = False
        '
        'cdPick
        '
        Me.cdPick.Color = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        '
        'frmColours
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(968, 640)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmColours"
        Me.Text = "frmHelpMe"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pMain.PerformLayout()
        Me.pSuppChanges.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents btClear As System.Windows.Forms.Button
    Friend WithEvents btColPick As System.Windows.Forms.Button
    Friend WithEvents lvColours As System.Windows.Forms.ListView
    Public WithEvents ColDesc As System.Windows.Forms.ColumnHeader
    Friend WithEvents Colour As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents btRemove As System.Windows.Forms.Button
    Friend WithEvents btAdd As System.Windows.Forms.Button
    Friend WithEvents tbCol As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lvProds As System.Windows.Forms.ListView
    Public WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvMatCols As System.Windows.Forms.ListView
    Public WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents SYSID As System.Windows.Forms.ColumnHeader
    Friend WithEvents btAmend As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbCode As System.Windows.Forms.TextBox
    Friend WithEvents tbProdCode As System.Windows.Forms.TextBox
    Friend WithEvents tbDescription As System.Windows.Forms.TextBox
    Friend WithEvents tbColourName As System.Windows.Forms.TextBox
    Friend WithEvents ColName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColourCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents cdPick As System.Windows.Forms.ColorDialog
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbMatDesc As System.Windows.Forms.TextBox
    Friend WithEvents tbMatCode As System.Windows.Forms.TextBox
    Friend WithEvents tbMatSYSID As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btRemoveMatCols As System.Windows.Forms.Button
    Friend WithEvents btAddMatProd As System.Windows.Forms.Button
    Friend WithEvents btRefreshCols As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ChkAvailable As System.Windows.Forms.CheckBox
    Friend WithEvents Available As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtAvailBy As System.Windows.Forms.TextBox
    Friend WithEvents txtAddBy As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btAddColToProd As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cbBoughtIn As System.Windows.Forms.CheckBox
    Friend WithEvents cbMadeIn As System.Windows.Forms.CheckBox
    Friend WithEvents cbIgnoreUnPub As System.Windows.Forms.CheckBox
    Friend WithEvents pSuppChanges As System.Windows.Forms.Panel
    Friend WithEvents lvChanges As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnCopyList As System.Windows.Forms.Button
    Friend WithEvents btnCloseChanges As System.Windows.Forms.Button
    Friend WithEvents pb1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnAddCode As System.Windows.Forms.Button
    Friend WithEvents btnRemoveCode As System.Windows.Forms.Button
    Friend WithEvents txtAddIgnoreCode As System.Windows.Forms.TextBox
    Friend WithEvents lbIgnoreCodes As System.Windows.Forms.ListBox
    Friend WithEvents cbIgnoreCodes As System.Windows.Forms.CheckBox
End Class
