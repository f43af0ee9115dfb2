<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyLeftBar
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Protected Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public bShowReps As Boolean = False
    Public meSmall As System.Boolean
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cStay As System.Windows.Forms.CheckBox
    Friend WithEvents bAna As System.Windows.Forms.Button
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents bDis As System.Windows.Forms.Button
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents bSto As System.Windows.Forms.Button
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents bMan As System.Windows.Forms.Button
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents bFin As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents bHR As System.Windows.Forms.Button
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents bExit As System.Windows.Forms.Button
    Friend WithEvents bUsr As System.Windows.Forms.Button
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents bSys As System.Windows.Forms.Button
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents bCustServ As System.Windows.Forms.Button
    Friend WithEvents bGoodsIn As System.Windows.Forms.Button
    Friend WithEvents bReports As System.Windows.Forms.Button
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents btData As System.Windows.Forms.Button
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents bIT As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MyLeftBar))
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btData = New System.Windows.Forms.Button
        Me.PictureBox15 = New System.Windows.Forms.PictureBox
        Me.bReports = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PictureBox14 = New System.Windows.Forms.PictureBox
        Me.bGoodsIn = New System.Windows.Forms.Button
        Me.PictureBox12 = New System.Windows.Forms.PictureBox
        Me.bCustServ = New System.Windows.Forms.Button
        Me.PictureBox13 = New System.Windows.Forms.PictureBox
        Me.bIT = New System.Windows.Forms.Button
        Me.bUsr = New System.Windows.Forms.Button
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.bSys = New System.Windows.Forms.Button
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.bExit = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.bAna = New System.Windows.Forms.Button
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.bDis = New System.Windows.Forms.Button
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.bSto = New System.Windows.Forms.Button
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.bMan = New System.Windows.Forms.Button
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.bFin = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.bHR = New System.Windows.Forms.Button
        Me.cStay = New System.Windows.Forms.CheckBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Right
        Me.PictureBox2.Location = New System.Drawing.Point(160, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(8, 640)
        Me.PictureBox2.TabIndex = 11
        Me.PictureBox2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.btData)
        Me.Panel1.Controls.Add(Me.PictureBox15)
        Me.Panel1.Controls.Add(Me.bReports)
        Me.Panel1.Controls.Add(Me.PictureBox14)
        Me.Panel1.Controls.Add(Me.bGoodsIn)
        Me.Panel1.Controls.Add(Me.PictureBox12)
        Me.Panel1.Controls.Add(Me.bCustServ)
        Me.Panel1.Controls.Add(Me.PictureBox13)
        Me.Panel1.Controls.Add(Me.bIT)
        Me.Panel1.Controls.Add(Me.bUsr)
        Me.Panel1.Controls.Add(Me.PictureBox10)
        Me.Panel1.Controls.Add(Me.bSys)
        Me.Panel1.Controls.Add(Me.PictureBox11)
        Me.Panel1.Controls.Add(Me.bExit)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.PictureBox9)
        Me.Panel1.Controls.Add(Me.bAna)
        Me.Panel1.Controls.Add(Me.PictureBox8)
        Me.Panel1.Controls.Add(Me.bDis)
        Me.Panel1.Controls.Add(Me.PictureBox7)
        Me.Panel1.Controls.Add(Me.bSto)
        Me.Panel1.Controls.Add(Me.PictureBox6)
        Me.Panel1.Controls.Add(Me.bMan)
        Me.Panel1.Controls.Add(Me.PictureBox5)
        Me.Panel1.Controls.Add(Me.bFin)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.bHR)
        Me.Panel1.Controls.Add(Me.cStay)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(160, 640)
        Me.Panel1.TabIndex = 12
        '
        'btData
        '
        Me.btData.Dock = System.Windows.Forms.DockStyle.Top
        Me.btData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btData.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btData.Image = CType(resources.GetObject("btData.Image"), System.Drawing.Image)
        Me.btData.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btData.Location = New System.Drawing.Point(8, 398)
        Me.btData.Name = "btData"
        Me.btData.Size = New System.Drawing.Size(152, 32)
        Me.btData.TabIndex = 66
        Me.btData.Text = "Data Explorer"
        Me.btData.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btData.Visible = False
        '
        'PictureBox15
        '
        Me.PictureBox15.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox15.Location = New System.Drawing.Point(8, 392)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(152, 6)
        Me.PictureBox15.TabIndex = 67
        Me.PictureBox15.TabStop = False
        '
        'bReports
        '
        Me.bReports.Dock = System.Windows.Forms.DockStyle.Top
        Me.bReports.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bReports.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bReports.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bReports.ImageIndex = 3
        Me.bReports.ImageList = Me.ImageList1
        Me.bReports.Location = New System.Drawing.Point(8, 360)
        Me.bReports.Name = "bReports"
        Me.bReports.Size = New System.Drawing.Size(152, 32)
        Me.bReports.TabIndex = 64
        Me.bReports.Text = "Reports"
        Me.bReports.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        Me.ImageList1.Images.SetKeyName(8, "")
        Me.ImageList1.Images.SetKeyName(9, "")
        Me.ImageList1.Images.SetKeyName(10, "")
        Me.ImageList1.Images.SetKeyName(11, "Copy of User-1.ico")
        Me.ImageList1.Images.SetKeyName(12, "Box closed.ico")
        '
        'PictureBox14
        '
        Me.PictureBox14.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox14.Location = New System.Drawing.Point(8, 354)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(152, 6)
        Me.PictureBox14.TabIndex = 65
        Me.PictureBox14.TabStop = False
        '
        'bGoodsIn
        '
        Me.bGoodsIn.Dock = System.Windows.Forms.DockStyle.Top
        Me.bGoodsIn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bGoodsIn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bGoodsIn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bGoodsIn.ImageIndex = 12
        Me.bGoodsIn.ImageList = Me.ImageList1
        Me.bGoodsIn.Location = New System.Drawing.Point(8, 322)
        Me.bGoodsIn.Name = "bGoodsIn"
        Me.bGoodsIn.Size = New System.Drawing.Size(152, 32)
        Me.bGoodsIn.TabIndex = 62
        Me.bGoodsIn.Text = "Goods In"
        Me.bGoodsIn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox12
        '
        Me.PictureBox12.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox12.Location = New System.Drawing.Point(8, 316)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(152, 6)
        Me.PictureBox12.TabIndex = 61
        Me.PictureBox12.TabStop = False
        '
        'bCustServ
        '
        Me.bCustServ.Dock = System.Windows.Forms.DockStyle.Top
        Me.bCustServ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bCustServ.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bCustServ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bCustServ.ImageIndex = 11
        Me.bCustServ.ImageList = Me.ImageList1
        Me.bCustServ.Location = New System.Drawing.Point(8, 284)
        Me.bCustServ.Name = "bCustServ"
        Me.bCustServ.Size = New System.Drawing.Size(152, 32)
        Me.bCustServ.TabIndex = 60
        Me.bCustServ.Text = "Customer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Services"
        Me.bCustServ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox13
        '
        Me.PictureBox13.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox13.Location = New System.Drawing.Point(8, 278)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(152, 6)
        Me.PictureBox13.TabIndex = 59
        Me.PictureBox13.TabStop = False
        '
        'bIT
        '
        Me.bIT.Dock = System.Windows.Forms.DockStyle.Top
        Me.bIT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bIT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bIT.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bIT.ImageIndex = 10
        Me.bIT.ImageList = Me.ImageList1
        Me.bIT.Location = New System.Drawing.Point(8, 246)
        Me.bIT.Name = "bIT"
        Me.bIT.Size = New System.Drawing.Size(152, 32)
        Me.bIT.TabIndex = 58
        Me.bIT.Text = "I.T."
        Me.bIT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bUsr
        '
        Me.bUsr.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bUsr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bUsr.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bUsr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bUsr.ImageIndex = 6
        Me.bUsr.ImageList = Me.ImageList1
        Me.bUsr.Location = New System.Drawing.Point(8, 526)
        Me.bUsr.Name = "bUsr"
        Me.bUsr.Size = New System.Drawing.Size(152, 32)
        Me.bUsr.TabIndex = 57
        Me.bUsr.Text = "User"
        Me.bUsr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox10
        '
        Me.PictureBox10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox10.Location = New System.Drawing.Point(8, 558)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(152, 6)
        Me.PictureBox10.TabIndex = 56
        Me.PictureBox10.TabStop = False
        '
        'bSys
        '
        Me.bSys.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bSys.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bSys.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bSys.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bSys.ImageIndex = 7
        Me.bSys.ImageList = Me.ImageList1
        Me.bSys.Location = New System.Drawing.Point(8, 564)
        Me.bSys.Name = "bSys"
        Me.bSys.Size = New System.Drawing.Size(152, 32)
        Me.bSys.TabIndex = 55
        Me.bSys.Text = "System"
        Me.bSys.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox11
        '
        Me.PictureBox11.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox11.Location = New System.Drawing.Point(8, 596)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(152, 6)
        Me.PictureBox11.TabIndex = 54
        Me.PictureBox11.TabStop = False
        '
        'bExit
        '
        Me.bExit.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bExit.ImageIndex = 9
        Me.bExit.ImageList = Me.ImageList1
        Me.bExit.Location = New System.Drawing.Point(8, 602)
        Me.bExit.Name = "bExit"
        Me.bExit.Size = New System.Drawing.Size(152, 32)
        Me.bExit.TabIndex = 53
        Me.bExit.Text = "Exit to Windows"
        Me.bExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox3
        '
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox3.Location = New System.Drawing.Point(8, 634)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(152, 6)
        Me.PictureBox3.TabIndex = 50
        Me.PictureBox3.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox9.Location = New System.Drawing.Point(8, 240)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(152, 6)
        Me.PictureBox9.TabIndex = 46
        Me.PictureBox9.TabStop = False
        '
        'bAna
        '
        Me.bAna.Dock = System.Windows.Forms.DockStyle.Top
        Me.bAna.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bAna.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bAna.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bAna.ImageIndex = 5
        Me.bAna.ImageList = Me.ImageList1
        Me.bAna.Location = New System.Drawing.Point(8, 208)
        Me.bAna.Name = "bAna"
        Me.bAna.Size = New System.Drawing.Size(152, 32)
        Me.bAna.TabIndex = 45
        Me.bAna.Text = "Analysis"
        Me.bAna.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox8
        '
        Me.PictureBox8.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox8.Location = New System.Drawing.Point(8, 202)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(152, 6)
        Me.PictureBox8.TabIndex = 44
        Me.PictureBox8.TabStop = False
        '
        'bDis
        '
        Me.bDis.Dock = System.Windows.Forms.DockStyle.Top
        Me.bDis.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bDis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bDis.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bDis.ImageIndex = 4
        Me.bDis.ImageList = Me.ImageList1
        Me.bDis.Location = New System.Drawing.Point(8, 170)
        Me.bDis.Name = "bDis"
        Me.bDis.Size = New System.Drawing.Size(152, 32)
        Me.bDis.TabIndex = 43
        Me.bDis.Text = "Dispatch"
        Me.bDis.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox7
        '
        Me.PictureBox7.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox7.Location = New System.Drawing.Point(8, 164)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(152, 6)
        Me.PictureBox7.TabIndex = 42
        Me.PictureBox7.TabStop = False
        '
        'bSto
        '
        Me.bSto.Dock = System.Windows.Forms.DockStyle.Top
        Me.bSto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bSto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bSto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bSto.ImageIndex = 3
        Me.bSto.ImageList = Me.ImageList1
        Me.bSto.Location = New System.Drawing.Point(8, 132)
        Me.bSto.Name = "bSto"
        Me.bSto.Size = New System.Drawing.Size(152, 32)
        Me.bSto.TabIndex = 41
        Me.bSto.Text = "Stock"
        Me.bSto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox6
        '
        Me.PictureBox6.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox6.Location = New System.Drawing.Point(8, 126)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(152, 6)
        Me.PictureBox6.TabIndex = 40
        Me.PictureBox6.TabStop = False
        '
        'bMan
        '
        Me.bMan.Dock = System.Windows.Forms.DockStyle.Top
        Me.bMan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bMan.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bMan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bMan.ImageIndex = 2
        Me.bMan.ImageList = Me.ImageList1
        Me.bMan.Location = New System.Drawing.Point(8, 94)
        Me.bMan.Name = "bMan"
        Me.bMan.Size = New System.Drawing.Size(152, 32)
        Me.bMan.TabIndex = 39
        Me.bMan.Text = "Manufacturing"
        Me.bMan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox5
        '
        Me.PictureBox5.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox5.Location = New System.Drawing.Point(8, 88)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(152, 6)
        Me.PictureBox5.TabIndex = 38
        Me.PictureBox5.TabStop = False
        '
        'bFin
        '
        Me.bFin.Dock = System.Windows.Forms.DockStyle.Top
        Me.bFin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bFin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bFin.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bFin.ImageIndex = 1
        Me.bFin.ImageList = Me.ImageList1
        Me.bFin.Location = New System.Drawing.Point(8, 56)
        Me.bFin.Name = "bFin"
        Me.bFin.Size = New System.Drawing.Size(152, 32)
        Me.bFin.TabIndex = 37
        Me.bFin.Text = "Finance"
        Me.bFin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox4
        '
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox4.Location = New System.Drawing.Point(8, 50)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(152, 6)
        Me.PictureBox4.TabIndex = 36
        Me.PictureBox4.TabStop = False
        '
        'bHR
        '
        Me.bHR.Dock = System.Windows.Forms.DockStyle.Top
        Me.bHR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bHR.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bHR.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bHR.ImageIndex = 0
        Me.bHR.ImageList = Me.ImageList1
        Me.bHR.Location = New System.Drawing.Point(8, 18)
        Me.bHR.Name = "bHR"
        Me.bHR.Size = New System.Drawing.Size(152, 32)
        Me.bHR.TabIndex = 35
        Me.bHR.Text = "Human Resources"
        Me.bHR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cStay
        '
        Me.cStay.Dock = System.Windows.Forms.DockStyle.Top
        Me.cStay.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cStay.Location = New System.Drawing.Point(8, 0)
        Me.cStay.Name = "cStay"
        Me.cStay.Size = New System.Drawing.Size(152, 18)
        Me.cStay.TabIndex = 33
        Me.cStay.Text = "On Top"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(8, 640)
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'MyLeftBar
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "MyLeftBar"
        Me.Size = New System.Drawing.Size(168, 640)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


End Class
