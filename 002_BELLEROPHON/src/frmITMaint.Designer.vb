Option Strict Off
Option Explicit On
Partial Class frmITMaint
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
	If Disposing Then
		If Not components Is Nothing Then
			components.Dispose()
		End If
	End If
	MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
	Friend WithEvents pMaint As System.Windows.Forms.Panel
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lboxSystemType As System.Windows.Forms.ListBox
    Friend WithEvents txtAddSystemType As System.Windows.Forms.TextBox
    Friend WithEvents btnAddSystemType As System.Windows.Forms.Button
    Friend WithEvents lboxAffectedSystem As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnAddAffectedSystem As System.Windows.Forms.Button
    Friend WithEvents txtAddAffectedSystem As System.Windows.Forms.TextBox
    Friend WithEvents lboxTasks As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnAddTask As System.Windows.Forms.Button
    Friend WithEvents txtAddTask As System.Windows.Forms.TextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnDelSystemType As System.Windows.Forms.Button
    Friend WithEvents btnDelAffectedSystem As System.Windows.Forms.Button
    Friend WithEvents btnDelTask As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmITMaint))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.pMaint = New System.Windows.Forms.Panel
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.btnDelTask = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnDelAffectedSystem = New System.Windows.Forms.Button
        Me.btnDelSystemType = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnAddTask = New System.Windows.Forms.Button
        Me.txtAddTask = New System.Windows.Forms.TextBox
        Me.lboxTasks = New System.Windows.Forms.ListBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnAddAffectedSystem = New System.Windows.Forms.Button
        Me.txtAddAffectedSystem = New System.Windows.Forms.TextBox
        Me.lboxAffectedSystem = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnAddSystemType = New System.Windows.Forms.Button
        Me.txtAddSystemType = New System.Windows.Forms.TextBox
        Me.lboxSystemType = New System.Windows.Forms.ListBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pMaint.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(816, 20)
        Me.pTop.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(814, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "IT HelpDesk Maintenance"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(816, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.pMaint)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(816, 540)
        Me.pMain.TabIndex = 30
        '
        'pMaint
        '
        Me.pMaint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMaint.Controls.Add(Me.PictureBox4)
        Me.pMaint.Controls.Add(Me.PictureBox3)
        Me.pMaint.Controls.Add(Me.PictureBox2)
        Me.pMaint.Controls.Add(Me.btnDelTask)
        Me.pMaint.Controls.Add(Me.btnDelAffectedSystem)
        Me.pMaint.Controls.Add(Me.btnDelSystemType)
        Me.pMaint.Controls.Add(Me.Label6)
        Me.pMaint.Controls.Add(Me.Label5)
        Me.pMaint.Controls.Add(Me.Label4)
        Me.pMaint.Controls.Add(Me.btnAddTask)
        Me.pMaint.Controls.Add(Me.txtAddTask)
        Me.pMaint.Controls.Add(Me.lboxTasks)
        Me.pMaint.Controls.Add(Me.Label3)
        Me.pMaint.Controls.Add(Me.btnAddAffectedSystem)
        Me.pMaint.Controls.Add(Me.txtAddAffectedSystem)
        Me.pMaint.Controls.Add(Me.lboxAffectedSystem)
        Me.pMaint.Controls.Add(Me.Label2)
        Me.pMaint.Controls.Add(Me.btnAddSystemType)
        Me.pMaint.Controls.Add(Me.txtAddSystemType)
        Me.pMaint.Controls.Add(Me.lboxSystemType)
        Me.pMaint.Controls.Add(Me.Label26)
        Me.pMaint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pMaint.Location = New System.Drawing.Point(8, 8)
        Me.pMaint.Name = "pMaint"
        Me.pMaint.Size = New System.Drawing.Size(800, 488)
        Me.pMaint.TabIndex = 0
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.White
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(687, 320)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox4.TabIndex = 90
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.White
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(687, 184)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 89
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(687, 48)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 88
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'btnDelTask
        '
        Me.btnDelTask.BackColor = System.Drawing.Color.White
        Me.btnDelTask.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelTask.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelTask.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDelTask.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelTask.ImageIndex = 0
        Me.btnDelTask.ImageList = Me.ImageList1
        Me.btnDelTask.Location = New System.Drawing.Point(560, 320)
        Me.btnDelTask.Name = "btnDelTask"
        Me.btnDelTask.Size = New System.Drawing.Size(128, 24)
        Me.btnDelTask.TabIndex = 87
        Me.btnDelTask.Text = "Delete From List"
        Me.btnDelTask.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelTask.UseVisualStyleBackColor = False
        Me.btnDelTask.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        '
        'btnDelAffectedSystem
        '
        Me.btnDelAffectedSystem.BackColor = System.Drawing.Color.White
        Me.btnDelAffectedSystem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelAffectedSystem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelAffectedSystem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDelAffectedSystem.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelAffectedSystem.ImageIndex = 0
        Me.btnDelAffectedSystem.ImageList = Me.ImageList1
        Me.btnDelAffectedSystem.Location = New System.Drawing.Point(560, 184)
        Me.btnDelAffectedSystem.Name = "btnDelAffectedSystem"
        Me.btnDelAffectedSystem.Size = New System.Drawing.Size(128, 24)
        Me.btnDelAffectedSystem.TabIndex = 86
        Me.btnDelAffectedSystem.Text = "Delete From List"
        Me.btnDelAffectedSystem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelAffectedSystem.UseVisualStyleBackColor = False
        Me.btnDelAffectedSystem.Visible = False
        '
        'btnDelSystemType
        '
        Me.btnDelSystemType.BackColor = System.Drawing.Color.White
        Me.btnDelSystemType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelSystemType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelSystemType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDelSystemType.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelSystemType.ImageIndex = 0
        Me.btnDelSystemType.ImageList = Me.ImageList1
        Me.btnDelSystemType.Location = New System.Drawing.Point(560, 48)
        Me.btnDelSystemType.Name = "btnDelSystemType"
        Me.btnDelSystemType.Size = New System.Drawing.Size(128, 24)
        Me.btnDelSystemType.TabIndex = 85
        Me.btnDelSystemType.Text = "Delete From List"
        Me.btnDelSystemType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelSystemType.UseVisualStyleBackColor = False
        Me.btnDelSystemType.Visible = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(24, 304)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(192, 16)
        Me.Label6.TabIndex = 84
        Me.Label6.Text = "Task"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(24, 168)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(192, 16)
        Me.Label5.TabIndex = 83
        Me.Label5.Text = "Affected System"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(24, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(192, 16)
        Me.Label4.TabIndex = 82
        Me.Label4.Text = "System Type"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAddTask
        '
        Me.btnAddTask.BackColor = System.Drawing.Color.White
        Me.btnAddTask.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddTask.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddTask.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAddTask.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddTask.ImageIndex = 0
        Me.btnAddTask.ImageList = Me.ImageList1
        Me.btnAddTask.Location = New System.Drawing.Point(224, 320)
        Me.btnAddTask.Name = "btnAddTask"
        Me.btnAddTask.Size = New System.Drawing.Size(96, 24)
        Me.btnAddTask.TabIndex = 81
        Me.btnAddTask.Text = "Add To List"
        Me.btnAddTask.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddTask.UseVisualStyleBackColor = False
        '
        'txtAddTask
        '
        Me.txtAddTask.BackColor = System.Drawing.Color.Honeydew
        Me.txtAddTask.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddTask.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAddTask.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddTask.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAddTask.Location = New System.Drawing.Point(24, 320)
        Me.txtAddTask.MaxLength = 25
        Me.txtAddTask.Name = "txtAddTask"
        Me.txtAddTask.Size = New System.Drawing.Size(192, 23)
        Me.txtAddTask.TabIndex = 80
        '
        'lboxTasks
        '
        Me.lboxTasks.BackColor = System.Drawing.Color.MistyRose
        Me.lboxTasks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lboxTasks.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lboxTasks.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lboxTasks.HorizontalScrollbar = True
        Me.lboxTasks.ItemHeight = 16
        Me.lboxTasks.Location = New System.Drawing.Point(328, 319)
        Me.lboxTasks.Name = "lboxTasks"
        Me.lboxTasks.Size = New System.Drawing.Size(224, 98)
        Me.lboxTasks.TabIndex = 79
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(328, 296)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(224, 24)
        Me.Label3.TabIndex = 78
        Me.Label3.Text = "Current Tasks"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAddAffectedSystem
        '
        Me.btnAddAffectedSystem.BackColor = System.Drawing.Color.White
        Me.btnAddAffectedSystem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddAffectedSystem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddAffectedSystem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAddAffectedSystem.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddAffectedSystem.ImageIndex = 0
        Me.btnAddAffectedSystem.ImageList = Me.ImageList1
        Me.btnAddAffectedSystem.Location = New System.Drawing.Point(224, 184)
        Me.btnAddAffectedSystem.Name = "btnAddAffectedSystem"
        Me.btnAddAffectedSystem.Size = New System.Drawing.Size(96, 24)
        Me.btnAddAffectedSystem.TabIndex = 77
        Me.btnAddAffectedSystem.Text = "Add To List"
        Me.btnAddAffectedSystem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddAffectedSystem.UseVisualStyleBackColor = False
        '
        'txtAddAffectedSystem
        '
        Me.txtAddAffectedSystem.BackColor = System.Drawing.Color.Honeydew
        Me.txtAddAffectedSystem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddAffectedSystem.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAddAffectedSystem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddAffectedSystem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAddAffectedSystem.Location = New System.Drawing.Point(24, 184)
        Me.txtAddAffectedSystem.MaxLength = 25
        Me.txtAddAffectedSystem.Name = "txtAddAffectedSystem"
        Me.txtAddAffectedSystem.Size = New System.Drawing.Size(192, 23)
        Me.txtAddAffectedSystem.TabIndex = 76
        '
        'lboxAffectedSystem
        '
        Me.lboxAffectedSystem.BackColor = System.Drawing.Color.MistyRose
        Me.lboxAffectedSystem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lboxAffectedSystem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lboxAffectedSystem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lboxAffectedSystem.HorizontalScrollbar = True
        Me.lboxAffectedSystem.ItemHeight = 16
        Me.lboxAffectedSystem.Location = New System.Drawing.Point(328, 183)
        Me.lboxAffectedSystem.Name = "lboxAffectedSystem"
        Me.lboxAffectedSystem.Size = New System.Drawing.Size(224, 98)
        Me.lboxAffectedSystem.TabIndex = 75
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(328, 160)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(224, 24)
        Me.Label2.TabIndex = 74
        Me.Label2.Text = "Current Affected Systems"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAddSystemType
        '
        Me.btnAddSystemType.BackColor = System.Drawing.Color.White
        Me.btnAddSystemType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddSystemType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddSystemType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAddSystemType.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddSystemType.ImageIndex = 0
        Me.btnAddSystemType.ImageList = Me.ImageList1
        Me.btnAddSystemType.Location = New System.Drawing.Point(224, 48)
        Me.btnAddSystemType.Name = "btnAddSystemType"
        Me.btnAddSystemType.Size = New System.Drawing.Size(96, 24)
        Me.btnAddSystemType.TabIndex = 73
        Me.btnAddSystemType.Text = "Add To List"
        Me.btnAddSystemType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddSystemType.UseVisualStyleBackColor = False
        '
        'txtAddSystemType
        '
        Me.txtAddSystemType.BackColor = System.Drawing.Color.Honeydew
        Me.txtAddSystemType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddSystemType.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAddSystemType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddSystemType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAddSystemType.Location = New System.Drawing.Point(24, 48)
        Me.txtAddSystemType.MaxLength = 25
        Me.txtAddSystemType.Name = "txtAddSystemType"
        Me.txtAddSystemType.Size = New System.Drawing.Size(192, 23)
        Me.txtAddSystemType.TabIndex = 66
        '
        'lboxSystemType
        '
        Me.lboxSystemType.BackColor = System.Drawing.Color.MistyRose
        Me.lboxSystemType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lboxSystemType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lboxSystemType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lboxSystemType.HorizontalScrollbar = True
        Me.lboxSystemType.ItemHeight = 16
        Me.lboxSystemType.Location = New System.Drawing.Point(328, 47)
        Me.lboxSystemType.Name = "lboxSystemType"
        Me.lboxSystemType.Size = New System.Drawing.Size(224, 98)
        Me.lboxSystemType.TabIndex = 65
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.White
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(328, 24)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(224, 24)
        Me.Label26.TabIndex = 64
        Me.Label26.Text = "Current System Types"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmITMaint
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(816, 568)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmITMaint"
        Me.Text = "frmITMaint"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pMaint.ResumeLayout(False)
        Me.pMaint.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
