Partial Class frmDispAddVan
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtVanName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtVanCapacity As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAssignDriver As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtVanDistance As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lviewVans As System.Windows.Forms.ListView
    Friend WithEvents SYSID As System.Windows.Forms.ColumnHeader
    Friend WithEvents VanName As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboxVanSize As System.Windows.Forms.ComboBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnDelVan As System.Windows.Forms.Button
    Friend WithEvents btnUpdateVan As System.Windows.Forms.Button
    Friend WithEvents btnSaveVan As System.Windows.Forms.Button
    Friend WithEvents ilSmall As System.Windows.Forms.ImageList
    Friend WithEvents btnNewVan As System.Windows.Forms.Button
    Friend WithEvents txtLastModDate As System.Windows.Forms.TextBox
    Friend WithEvents txtAddDate As System.Windows.Forms.TextBox
    Friend WithEvents txtLastModBy As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtAddedBy As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cbOutlet As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDispAddVan))
        Me.pTop = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Splitter4 = New System.Windows.Forms.Splitter()
        Me.pMain = New System.Windows.Forms.Panel()
        Me.txtLastModDate = New System.Windows.Forms.TextBox()
        Me.txtAddDate = New System.Windows.Forms.TextBox()
        Me.txtLastModBy = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtAddedBy = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btnNewVan = New System.Windows.Forms.Button()
        Me.ilSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnDelVan = New System.Windows.Forms.Button()
        Me.btnUpdateVan = New System.Windows.Forms.Button()
        Me.btnSaveVan = New System.Windows.Forms.Button()
        Me.cbOutlet = New System.Windows.Forms.ComboBox()
        Me.cboxVanSize = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lviewVans = New System.Windows.Forms.ListView()
        Me.SYSID = New System.Windows.Forms.ColumnHeader()
        Me.VanName = New System.Windows.Forms.ColumnHeader()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtVanCapacity = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAssignDriver = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtVanDistance = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtVanName = New System.Windows.Forms.TextBox()
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(928, 20)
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
        Me.Label1.Size = New System.Drawing.Size(926, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Add Van"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(928, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.txtLastModDate)
        Me.pMain.Controls.Add(Me.txtAddDate)
        Me.pMain.Controls.Add(Me.txtLastModBy)
        Me.pMain.Controls.Add(Me.Label18)
        Me.pMain.Controls.Add(Me.txtAddedBy)
        Me.pMain.Controls.Add(Me.Label17)
        Me.pMain.Controls.Add(Me.btnNewVan)
        Me.pMain.Controls.Add(Me.btnRefresh)
        Me.pMain.Controls.Add(Me.btnDelVan)
        Me.pMain.Controls.Add(Me.btnUpdateVan)
        Me.pMain.Controls.Add(Me.btnSaveVan)
        Me.pMain.Controls.Add(Me.cbOutlet)
        Me.pMain.Controls.Add(Me.cboxVanSize)
        Me.pMain.Controls.Add(Me.Label13)
        Me.pMain.Controls.Add(Me.Label16)
        Me.pMain.Controls.Add(Me.Label10)
        Me.pMain.Controls.Add(Me.lviewVans)
        Me.pMain.Controls.Add(Me.Label6)
        Me.pMain.Controls.Add(Me.txtVanCapacity)
        Me.pMain.Controls.Add(Me.Label5)
        Me.pMain.Controls.Add(Me.txtAssignDriver)
        Me.pMain.Controls.Add(Me.Label3)
        Me.pMain.Controls.Add(Me.Label7)
        Me.pMain.Controls.Add(Me.txtVanDistance)
        Me.pMain.Controls.Add(Me.Label2)
        Me.pMain.Controls.Add(Me.Label4)
        Me.pMain.Controls.Add(Me.txtVanName)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(928, 564)
        Me.pMain.TabIndex = 30
        '
        'txtLastModDate
        '
        Me.txtLastModDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtLastModDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLastModDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastModDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtLastModDate.Location = New System.Drawing.Point(752, 192)
        Me.txtLastModDate.MaxLength = 50
        Me.txtLastModDate.Name = "txtLastModDate"
        Me.txtLastModDate.ReadOnly = True
        Me.txtLastModDate.Size = New System.Drawing.Size(120, 21)
        Me.txtLastModDate.TabIndex = 305
        Me.txtLastModDate.TabStop = False
        '
        'txtAddDate
        '
        Me.txtAddDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtAddDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAddDate.Location = New System.Drawing.Point(752, 168)
        Me.txtAddDate.MaxLength = 50
        Me.txtAddDate.Name = "txtAddDate"
        Me.txtAddDate.ReadOnly = True
        Me.txtAddDate.Size = New System.Drawing.Size(120, 21)
        Me.txtAddDate.TabIndex = 304
        Me.txtAddDate.TabStop = False
        '
        'txtLastModBy
        '
        Me.txtLastModBy.BackColor = System.Drawing.Color.MistyRose
        Me.txtLastModBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLastModBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastModBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtLastModBy.Location = New System.Drawing.Point(552, 192)
        Me.txtLastModBy.MaxLength = 50
        Me.txtLastModBy.Name = "txtLastModBy"
        Me.txtLastModBy.ReadOnly = True
        Me.txtLastModBy.Size = New System.Drawing.Size(192, 21)
        Me.txtLastModBy.TabIndex = 302
        Me.txtLastModBy.TabStop = False
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(448, 192)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(104, 24)
        Me.Label18.TabIndex = 303
        Me.Label18.Text = "Last Modified By"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddedBy
        '
        Me.txtAddedBy.BackColor = System.Drawing.Color.MistyRose
        Me.txtAddedBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddedBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddedBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAddedBy.Location = New System.Drawing.Point(552, 168)
        Me.txtAddedBy.MaxLength = 50
        Me.txtAddedBy.Name = "txtAddedBy"
        Me.txtAddedBy.ReadOnly = True
        Me.txtAddedBy.Size = New System.Drawing.Size(192, 21)
        Me.txtAddedBy.TabIndex = 300
        Me.txtAddedBy.TabStop = False
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(480, 168)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 24)
        Me.Label17.TabIndex = 301
        Me.Label17.Text = "Added By"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnNewVan
        '
        Me.btnNewVan.BackColor = System.Drawing.Color.White
        Me.btnNewVan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewVan.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewVan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNewVan.ImageIndex = 7
        Me.btnNewVan.ImageList = Me.ilSmall
        Me.btnNewVan.Location = New System.Drawing.Point(24, 184)
        Me.btnNewVan.Name = "btnNewVan"
        Me.btnNewVan.Size = New System.Drawing.Size(88, 32)
        Me.btnNewVan.TabIndex = 299
        Me.btnNewVan.TabStop = False
        Me.btnNewVan.Text = "New Van"
        Me.btnNewVan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNewVan.UseVisualStyleBackColor = False
        '
        'ilSmall
        '
        Me.ilSmall.ImageStream = CType(resources.GetObject("ilSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilSmall.Images.SetKeyName(0, "DISK.ICO")
        Me.ilSmall.Images.SetKeyName(1, "Delete.bmp")
        Me.ilSmall.Images.SetKeyName(2, "ARW06UP.ICO")
        Me.ilSmall.Images.SetKeyName(3, "Plus.ICO")
        Me.ilSmall.Images.SetKeyName(4, "Refresh.bmp")
        Me.ilSmall.Images.SetKeyName(5, "ARW06DN.ICO")
        Me.ilSmall.Images.SetKeyName(6, "Minus.ICO")
        Me.ilSmall.Images.SetKeyName(7, "SB_New.bmp")
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.White
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.ImageIndex = 4
        Me.btnRefresh.ImageList = Me.ilSmall
        Me.btnRefresh.Location = New System.Drawing.Point(752, 128)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(112, 32)
        Me.btnRefresh.TabIndex = 297
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh List"
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'btnDelVan
        '
        Me.btnDelVan.BackColor = System.Drawing.Color.White
        Me.btnDelVan.Enabled = False
        Me.btnDelVan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelVan.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelVan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelVan.ImageKey = "Delete.bmp"
        Me.btnDelVan.ImageList = Me.ilSmall
        Me.btnDelVan.Location = New System.Drawing.Point(752, 24)
        Me.btnDelVan.Name = "btnDelVan"
        Me.btnDelVan.Size = New System.Drawing.Size(160, 32)
        Me.btnDelVan.TabIndex = 296
        Me.btnDelVan.TabStop = False
        Me.btnDelVan.Text = "Delete Selected Van"
        Me.btnDelVan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelVan.UseVisualStyleBackColor = False
        '
        'btnUpdateVan
        '
        Me.btnUpdateVan.BackColor = System.Drawing.Color.White
        Me.btnUpdateVan.Enabled = False
        Me.btnUpdateVan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdateVan.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateVan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdateVan.ImageIndex = 0
        Me.btnUpdateVan.ImageList = Me.ilSmall
        Me.btnUpdateVan.Location = New System.Drawing.Point(296, 184)
        Me.btnUpdateVan.Name = "btnUpdateVan"
        Me.btnUpdateVan.Size = New System.Drawing.Size(144, 32)
        Me.btnUpdateVan.TabIndex = 295
        Me.btnUpdateVan.TabStop = False
        Me.btnUpdateVan.Text = "Update this Van"
        Me.btnUpdateVan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdateVan.UseVisualStyleBackColor = False
        '
        'btnSaveVan
        '
        Me.btnSaveVan.BackColor = System.Drawing.Color.White
        Me.btnSaveVan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveVan.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveVan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveVan.ImageIndex = 0
        Me.btnSaveVan.ImageList = Me.ilSmall
        Me.btnSaveVan.Location = New System.Drawing.Point(136, 184)
        Me.btnSaveVan.Name = "btnSaveVan"
        Me.btnSaveVan.Size = New System.Drawing.Size(144, 32)
        Me.btnSaveVan.TabIndex = 294
        Me.btnSaveVan.TabStop = False
        Me.btnSaveVan.Text = "Save as New Van"
        Me.btnSaveVan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveVan.UseVisualStyleBackColor = False
        '
        'cbOutlet
        '
        Me.cbOutlet.BackColor = System.Drawing.Color.Honeydew
        Me.cbOutlet.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbOutlet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbOutlet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cbOutlet.Location = New System.Drawing.Point(375, 135)
        Me.cbOutlet.MaxLength = 15
        Me.cbOutlet.Name = "cbOutlet"
        Me.cbOutlet.Size = New System.Drawing.Size(160, 21)
        Me.cbOutlet.TabIndex = 1
        '
        'cboxVanSize
        '
        Me.cboxVanSize.BackColor = System.Drawing.Color.Honeydew
        Me.cboxVanSize.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxVanSize.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxVanSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxVanSize.Location = New System.Drawing.Point(136, 40)
        Me.cboxVanSize.MaxLength = 15
        Me.cboxVanSize.Name = "cboxVanSize"
        Me.cboxVanSize.Size = New System.Drawing.Size(160, 21)
        Me.cboxVanSize.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(192, 104)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 24)
        Me.Label13.TabIndex = 292
        Me.Label13.Text = "Units"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(464, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 24)
        Me.Label16.TabIndex = 291
        Me.Label16.Text = "Existing Vans"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(192, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 24)
        Me.Label10.TabIndex = 290
        Me.Label10.Text = "Miles"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lviewVans
        '
        Me.lviewVans.BackColor = System.Drawing.Color.MistyRose
        Me.lviewVans.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lviewVans.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.SYSID, Me.VanName})
        Me.lviewVans.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewVans.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewVans.FullRowSelect = True
        Me.lviewVans.GridLines = True
        Me.lviewVans.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewVans.HideSelection = False
        Me.lviewVans.Location = New System.Drawing.Point(552, 8)
        Me.lviewVans.MultiSelect = False
        Me.lviewVans.Name = "lviewVans"
        Me.lviewVans.Size = New System.Drawing.Size(192, 152)
        Me.lviewVans.TabIndex = 289
        Me.lviewVans.TabStop = False
        Me.lviewVans.UseCompatibleStateImageBehavior = False
        Me.lviewVans.View = System.Windows.Forms.View.Details
        '
        'SYSID
        '
        Me.SYSID.Text = "SYSID"
        Me.SYSID.Width = 0
        '
        'VanName
        '
        Me.VanName.Text = "Van Name"
        Me.VanName.Width = 150
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(48, 105)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 24)
        Me.Label6.TabIndex = 147
        Me.Label6.Text = "Van Capacity"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVanCapacity
        '
        Me.txtVanCapacity.BackColor = System.Drawing.Color.Honeydew
        Me.txtVanCapacity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVanCapacity.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVanCapacity.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVanCapacity.Location = New System.Drawing.Point(136, 104)
        Me.txtVanCapacity.MaxLength = 4
        Me.txtVanCapacity.Name = "txtVanCapacity"
        Me.txtVanCapacity.Size = New System.Drawing.Size(56, 21)
        Me.txtVanCapacity.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(48, 137)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 24)
        Me.Label5.TabIndex = 145
        Me.Label5.Text = "Assign Driver"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAssignDriver
        '
        Me.txtAssignDriver.BackColor = System.Drawing.Color.Honeydew
        Me.txtAssignDriver.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAssignDriver.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAssignDriver.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAssignDriver.Location = New System.Drawing.Point(136, 136)
        Me.txtAssignDriver.MaxLength = 25
        Me.txtAssignDriver.Name = "txtAssignDriver"
        Me.txtAssignDriver.Size = New System.Drawing.Size(160, 21)
        Me.txtAssignDriver.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(48, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 24)
        Me.Label3.TabIndex = 143
        Me.Label3.Text = "Van Distance"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(311, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 24)
        Me.Label7.TabIndex = 141
        Me.Label7.Text = "Outlet"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVanDistance
        '
        Me.txtVanDistance.BackColor = System.Drawing.Color.Honeydew
        Me.txtVanDistance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVanDistance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVanDistance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVanDistance.Location = New System.Drawing.Point(136, 72)
        Me.txtVanDistance.MaxLength = 4
        Me.txtVanDistance.Name = "txtVanDistance"
        Me.txtVanDistance.Size = New System.Drawing.Size(56, 21)
        Me.txtVanDistance.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(72, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 24)
        Me.Label2.TabIndex = 141
        Me.Label2.Text = "Van Size"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(64, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 24)
        Me.Label4.TabIndex = 139
        Me.Label4.Text = "Van Name"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVanName
        '
        Me.txtVanName.BackColor = System.Drawing.Color.Honeydew
        Me.txtVanName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVanName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVanName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVanName.Location = New System.Drawing.Point(136, 8)
        Me.txtVanName.MaxLength = 20
        Me.txtVanName.Name = "txtVanName"
        Me.txtVanName.Size = New System.Drawing.Size(160, 21)
        Me.txtVanName.TabIndex = 0
        '
        'frmDispAddVan
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(928, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDispAddVan"
        Me.Text = "frmDispAddVan"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
