Partial Class myITMenu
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnITmanage As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnITMaint As System.Windows.Forms.Button
    Friend WithEvents tcITMain As System.Windows.Forms.TabControl
    Friend WithEvents tpITMain As System.Windows.Forms.TabPage
    Friend WithEvents pCenter As System.Windows.Forms.Panel
    Friend WithEvents lblPer4 As System.Windows.Forms.Label
    Friend WithEvents lblPer3 As System.Windows.Forms.Label
    Friend WithEvents lblPer2 As System.Windows.Forms.Label
    Friend WithEvents lblPer1 As System.Windows.Forms.Label
    Friend WithEvents lblTot4 As System.Windows.Forms.Label
    Friend WithEvents lblTot3 As System.Windows.Forms.Label
    Friend WithEvents lblTot2 As System.Windows.Forms.Label
    Friend WithEvents lblTot1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnITSched As System.Windows.Forms.Button
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(myITMenu))
        Me.pMain = New System.Windows.Forms.Panel
        Me.tcITMain = New System.Windows.Forms.TabControl
        Me.tpITMain = New System.Windows.Forms.TabPage
        Me.pCenter = New System.Windows.Forms.Panel
        Me.lblHeading = New System.Windows.Forms.Label
        Me.lblPer4 = New System.Windows.Forms.Label
        Me.lblPer3 = New System.Windows.Forms.Label
        Me.lblPer2 = New System.Windows.Forms.Label
        Me.lblPer1 = New System.Windows.Forms.Label
        Me.lblTot4 = New System.Windows.Forms.Label
        Me.lblTot3 = New System.Windows.Forms.Label
        Me.lblTot2 = New System.Windows.Forms.Label
        Me.lblTot1 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnITmanage = New System.Windows.Forms.Button
        Me.btnITSched = New System.Windows.Forms.Button
        Me.btnITMaint = New System.Windows.Forms.Button
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pMain.SuspendLayout()
        Me.tcITMain.SuspendLayout()
        Me.tpITMain.SuspendLayout()
        Me.pCenter.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.Controls.Add(Me.tcITMain)
        Me.pMain.Controls.Add(Me.Panel1)
        Me.pMain.Controls.Add(Me.pTop)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 0)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(1000, 700)
        Me.pMain.TabIndex = 7
        '
        'tcITMain
        '
        Me.tcITMain.Controls.Add(Me.tpITMain)
        Me.tcITMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcITMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcITMain.ImageList = Me.ImageList2
        Me.tcITMain.Location = New System.Drawing.Point(0, 76)
        Me.tcITMain.Name = "tcITMain"
        Me.tcITMain.SelectedIndex = 0
        Me.tcITMain.Size = New System.Drawing.Size(1000, 624)
        Me.tcITMain.TabIndex = 2
        '
        'tpITMain
        '
        Me.tpITMain.Controls.Add(Me.pCenter)
        Me.tpITMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpITMain.ImageIndex = 8
        Me.tpITMain.Location = New System.Drawing.Point(4, 23)
        Me.tpITMain.Name = "tpITMain"
        Me.tpITMain.Size = New System.Drawing.Size(992, 597)
        Me.tpITMain.TabIndex = 0
        Me.tpITMain.Text = "IT Main"
        '
        'pCenter
        '
        Me.pCenter.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.pCenter.Controls.Add(Me.lblHeading)
        Me.pCenter.Controls.Add(Me.lblPer4)
        Me.pCenter.Controls.Add(Me.lblPer3)
        Me.pCenter.Controls.Add(Me.lblPer2)
        Me.pCenter.Controls.Add(Me.lblPer1)
        Me.pCenter.Controls.Add(Me.lblTot4)
        Me.pCenter.Controls.Add(Me.lblTot3)
        Me.pCenter.Controls.Add(Me.lblTot2)
        Me.pCenter.Controls.Add(Me.lblTot1)
        Me.pCenter.Controls.Add(Me.Label8)
        Me.pCenter.Controls.Add(Me.Label7)
        Me.pCenter.Controls.Add(Me.Label6)
        Me.pCenter.Controls.Add(Me.Label5)
        Me.pCenter.Controls.Add(Me.Label4)
        Me.pCenter.Controls.Add(Me.Label2)
        Me.pCenter.Controls.Add(Me.Label1)
        Me.pCenter.Controls.Add(Me.Label3)
        Me.pCenter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pCenter.Location = New System.Drawing.Point(0, 0)
        Me.pCenter.Name = "pCenter"
        Me.pCenter.Size = New System.Drawing.Size(992, 597)
        Me.pCenter.TabIndex = 3
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.Color.Transparent
        Me.lblHeading.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.Firebrick
        Me.lblHeading.Location = New System.Drawing.Point(16, 4)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(560, 24)
        Me.lblHeading.TabIndex = 21
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPer4
        '
        Me.lblPer4.AutoSize = True
        Me.lblPer4.BackColor = System.Drawing.Color.Transparent
        Me.lblPer4.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPer4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPer4.Location = New System.Drawing.Point(376, 496)
        Me.lblPer4.Name = "lblPer4"
        Me.lblPer4.Size = New System.Drawing.Size(77, 23)
        Me.lblPer4.TabIndex = 20
        Me.lblPer4.Text = "lblPer4"
        Me.lblPer4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPer4.Visible = False
        '
        'lblPer3
        '
        Me.lblPer3.AutoSize = True
        Me.lblPer3.BackColor = System.Drawing.Color.Transparent
        Me.lblPer3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPer3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPer3.Location = New System.Drawing.Point(376, 440)
        Me.lblPer3.Name = "lblPer3"
        Me.lblPer3.Size = New System.Drawing.Size(77, 23)
        Me.lblPer3.TabIndex = 19
        Me.lblPer3.Text = "lblPer3"
        Me.lblPer3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPer3.Visible = False
        '
        'lblPer2
        '
        Me.lblPer2.AutoSize = True
        Me.lblPer2.BackColor = System.Drawing.Color.Transparent
        Me.lblPer2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPer2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPer2.Location = New System.Drawing.Point(376, 360)
        Me.lblPer2.Name = "lblPer2"
        Me.lblPer2.Size = New System.Drawing.Size(77, 23)
        Me.lblPer2.TabIndex = 18
        Me.lblPer2.Text = "lblPer2"
        Me.lblPer2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPer2.Visible = False
        '
        'lblPer1
        '
        Me.lblPer1.AutoSize = True
        Me.lblPer1.BackColor = System.Drawing.Color.Transparent
        Me.lblPer1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPer1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPer1.Location = New System.Drawing.Point(376, 296)
        Me.lblPer1.Name = "lblPer1"
        Me.lblPer1.Size = New System.Drawing.Size(77, 23)
        Me.lblPer1.TabIndex = 17
        Me.lblPer1.Text = "lblPer1"
        Me.lblPer1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPer1.Visible = False
        '
        'lblTot4
        '
        Me.lblTot4.AutoSize = True
        Me.lblTot4.BackColor = System.Drawing.Color.Transparent
        Me.lblTot4.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTot4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTot4.Location = New System.Drawing.Point(376, 232)
        Me.lblTot4.Name = "lblTot4"
        Me.lblTot4.Size = New System.Drawing.Size(78, 23)
        Me.lblTot4.TabIndex = 16
        Me.lblTot4.Text = "lblTot4"
        Me.lblTot4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTot4.Visible = False
        '
        'lblTot3
        '
        Me.lblTot3.AutoSize = True
        Me.lblTot3.BackColor = System.Drawing.Color.Transparent
        Me.lblTot3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTot3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTot3.Location = New System.Drawing.Point(376, 176)
        Me.lblTot3.Name = "lblTot3"
        Me.lblTot3.Size = New System.Drawing.Size(78, 23)
        Me.lblTot3.TabIndex = 15
        Me.lblTot3.Text = "lblTot3"
        Me.lblTot3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTot3.Visible = False
        '
        'lblTot2
        '
        Me.lblTot2.AutoSize = True
        Me.lblTot2.BackColor = System.Drawing.Color.Transparent
        Me.lblTot2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTot2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTot2.Location = New System.Drawing.Point(376, 120)
        Me.lblTot2.Name = "lblTot2"
        Me.lblTot2.Size = New System.Drawing.Size(78, 23)
        Me.lblTot2.TabIndex = 14
        Me.lblTot2.Text = "lblTot2"
        Me.lblTot2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTot2.Visible = False
        '
        'lblTot1
        '
        Me.lblTot1.AutoSize = True
        Me.lblTot1.BackColor = System.Drawing.Color.Transparent
        Me.lblTot1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTot1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTot1.Location = New System.Drawing.Point(376, 64)
        Me.lblTot1.Name = "lblTot1"
        Me.lblTot1.Size = New System.Drawing.Size(78, 23)
        Me.lblTot1.TabIndex = 13
        Me.lblTot1.Text = "lblTot1"
        Me.lblTot1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTot1.Visible = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(144, 472)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(320, 24)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Last Months % of Overdue Jobs"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label8.Visible = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(32, 416)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(432, 24)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Last Months % of Jobs Completed on Time"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label7.Visible = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(256, 336)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(200, 24)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "% of Overdue Jobs"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label6.Visible = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(152, 272)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(304, 24)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "% of Jobs Completed On Time"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label5.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(256, 216)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(200, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Total Jobs Overdue"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(240, 152)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(216, 24)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Total Not Completed"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(280, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 24)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Total Completed"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(344, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Total Jobs"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.Visible = False
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "")
        Me.ImageList2.Images.SetKeyName(1, "")
        Me.ImageList2.Images.SetKeyName(2, "")
        Me.ImageList2.Images.SetKeyName(3, "")
        Me.ImageList2.Images.SetKeyName(4, "")
        Me.ImageList2.Images.SetKeyName(5, "")
        Me.ImageList2.Images.SetKeyName(6, "")
        Me.ImageList2.Images.SetKeyName(7, "")
        Me.ImageList2.Images.SetKeyName(8, "")
        Me.ImageList2.Images.SetKeyName(9, "")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 20)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1000, 56)
        Me.Panel1.TabIndex = 1
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel5.Controls.Add(Me.Button1)
        Me.Panel5.Controls.Add(Me.Panel2)
        Me.Panel5.Controls.Add(Me.btnITSched)
        Me.Panel5.Controls.Add(Me.btnITMaint)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1000, 56)
        Me.Panel5.TabIndex = 38
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.ImageIndex = 5
        Me.Button1.ImageList = Me.ImageList1
        Me.Button1.Location = New System.Drawing.Point(8, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(144, 40)
        Me.Button1.TabIndex = 30
        Me.Button1.Text = "IT HelpDesk"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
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
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.btnITmanage)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(832, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(168, 56)
        Me.Panel2.TabIndex = 48
        '
        'btnITmanage
        '
        Me.btnITmanage.BackColor = System.Drawing.Color.White
        Me.btnITmanage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnITmanage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnITmanage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnITmanage.ImageIndex = 6
        Me.btnITmanage.ImageList = Me.ImageList1
        Me.btnITmanage.Location = New System.Drawing.Point(16, 8)
        Me.btnITmanage.Name = "btnITmanage"
        Me.btnITmanage.Size = New System.Drawing.Size(144, 40)
        Me.btnITmanage.TabIndex = 44
        Me.btnITmanage.Text = "IT HelpDesk Management"
        Me.btnITmanage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnITmanage.UseVisualStyleBackColor = False
        '
        'btnITSched
        '
        Me.btnITSched.BackColor = System.Drawing.Color.White
        Me.btnITSched.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnITSched.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnITSched.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnITSched.ImageIndex = 8
        Me.btnITSched.ImageList = Me.ImageList1
        Me.btnITSched.Location = New System.Drawing.Point(328, 8)
        Me.btnITSched.Name = "btnITSched"
        Me.btnITSched.Size = New System.Drawing.Size(144, 40)
        Me.btnITSched.TabIndex = 47
        Me.btnITSched.Text = "IT HelpDesk  Scheduler"
        Me.btnITSched.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnITSched.UseVisualStyleBackColor = False
        '
        'btnITMaint
        '
        Me.btnITMaint.BackColor = System.Drawing.Color.White
        Me.btnITMaint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnITMaint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnITMaint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnITMaint.ImageIndex = 7
        Me.btnITMaint.ImageList = Me.ImageList1
        Me.btnITMaint.Location = New System.Drawing.Point(168, 8)
        Me.btnITMaint.Name = "btnITMaint"
        Me.btnITMaint.Size = New System.Drawing.Size(144, 40)
        Me.btnITMaint.TabIndex = 46
        Me.btnITMaint.Text = "IT HelpDesk     Maintenance"
        Me.btnITMaint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnITMaint.UseVisualStyleBackColor = False
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label9)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(1000, 20)
        Me.pTop.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(998, 18)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "IT Module"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'myITMenu
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.pMain)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "myITMenu"
        Me.Text = "myITMenu"
        Me.pMain.ResumeLayout(False)
        Me.tcITMain.ResumeLayout(False)
        Me.tpITMain.ResumeLayout(False)
        Me.pCenter.ResumeLayout(False)
        Me.pCenter.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pTop.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
