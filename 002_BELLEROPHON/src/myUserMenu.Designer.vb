Partial Class myUserMenu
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
    Friend WithEvents tcUserMenu As System.Windows.Forms.TabControl
    Friend WithEvents tpUserMain As System.Windows.Forms.TabPage
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btShort As System.Windows.Forms.Button
    Friend WithEvents btnSysAlerts As System.Windows.Forms.Button
    Friend WithEvents btnCRMAlerts As System.Windows.Forms.Button
    Friend WithEvents iListSmall As System.Windows.Forms.ImageList
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents pButts As System.Windows.Forms.Panel
    Friend WithEvents pCenter As System.Windows.Forms.Panel
    Friend WithEvents btnInteract As System.Windows.Forms.Button
    Friend WithEvents btnAlerts As System.Windows.Forms.Button
    Friend WithEvents btnCust As System.Windows.Forms.Button
    Friend WithEvents btnInternet As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(myUserMenu))
        Me.pMain = New System.Windows.Forms.Panel
        Me.pCenter = New System.Windows.Forms.Panel
        Me.tcUserMenu = New System.Windows.Forms.TabControl
        Me.tpUserMain = New System.Windows.Forms.TabPage
        Me.btShort = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnAlerts = New System.Windows.Forms.Button
        Me.iListSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.pButts = New System.Windows.Forms.Panel
        Me.btnSysAlerts = New System.Windows.Forms.Button
        Me.btnInternet = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnInteract = New System.Windows.Forms.Button
        Me.btnCust = New System.Windows.Forms.Button
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnCRMAlerts = New System.Windows.Forms.Button
        Me.pMain.SuspendLayout()
        Me.pCenter.SuspendLayout()
        Me.tcUserMenu.SuspendLayout()
        Me.tpUserMain.SuspendLayout()
        Me.pButts.SuspendLayout()
        Me.pTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.Controls.Add(Me.pCenter)
        Me.pMain.Controls.Add(Me.pButts)
        Me.pMain.Controls.Add(Me.pTop)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 0)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(928, 592)
        Me.pMain.TabIndex = 7
        '
        'pCenter
        '
        Me.pCenter.Controls.Add(Me.tcUserMenu)
        Me.pCenter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pCenter.Location = New System.Drawing.Point(0, 76)
        Me.pCenter.Name = "pCenter"
        Me.pCenter.Size = New System.Drawing.Size(928, 516)
        Me.pCenter.TabIndex = 2
        '
        'tcUserMenu
        '
        Me.tcUserMenu.Controls.Add(Me.tpUserMain)
        Me.tcUserMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcUserMenu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcUserMenu.ImageList = Me.iListSmall
        Me.tcUserMenu.Location = New System.Drawing.Point(0, 0)
        Me.tcUserMenu.Name = "tcUserMenu"
        Me.tcUserMenu.SelectedIndex = 0
        Me.tcUserMenu.Size = New System.Drawing.Size(928, 516)
        Me.tcUserMenu.TabIndex = 4
        '
        'tpUserMain
        '
        Me.tpUserMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.tpUserMain.Controls.Add(Me.btShort)
        Me.tpUserMain.Controls.Add(Me.btnAlerts)
        Me.tpUserMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpUserMain.ImageIndex = 0
        Me.tpUserMain.Location = New System.Drawing.Point(4, 23)
        Me.tpUserMain.Name = "tpUserMain"
        Me.tpUserMain.Size = New System.Drawing.Size(920, 489)
        Me.tpUserMain.TabIndex = 0
        Me.tpUserMain.Text = "User Main"
        Me.tpUserMain.UseVisualStyleBackColor = True
        '
        'btShort
        '
        Me.btShort.BackColor = System.Drawing.Color.White
        Me.btShort.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btShort.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btShort.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btShort.ImageIndex = 5
        Me.btShort.ImageList = Me.ImageList1
        Me.btShort.Location = New System.Drawing.Point(808, 8)
        Me.btShort.Name = "btShort"
        Me.btShort.Size = New System.Drawing.Size(104, 40)
        Me.btShort.TabIndex = 45
        Me.btShort.Text = "My Shortcuts"
        Me.btShort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btShort.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btShort.UseVisualStyleBackColor = False
        Me.btShort.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "HelpCtr_exe_Ico3_ico_Ico1.ico")
        Me.ImageList1.Images.SetKeyName(5, "9609.ico")
        '
        'btnAlerts
        '
        Me.btnAlerts.BackColor = System.Drawing.Color.White
        Me.btnAlerts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAlerts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAlerts.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAlerts.ImageIndex = 1
        Me.btnAlerts.ImageList = Me.ImageList1
        Me.btnAlerts.Location = New System.Drawing.Point(696, 8)
        Me.btnAlerts.Name = "btnAlerts"
        Me.btnAlerts.Size = New System.Drawing.Size(104, 40)
        Me.btnAlerts.TabIndex = 33
        Me.btnAlerts.Text = "My Alerts"
        Me.btnAlerts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAlerts.UseVisualStyleBackColor = False
        Me.btnAlerts.Visible = False
        '
        'iListSmall
        '
        Me.iListSmall.ImageStream = CType(resources.GetObject("iListSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.iListSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.iListSmall.Images.SetKeyName(0, "Preferences.ico")
        Me.iListSmall.Images.SetKeyName(1, "0115 - Display Properties.ico")
        Me.iListSmall.Images.SetKeyName(2, "Exclaim.ico")
        Me.iListSmall.Images.SetKeyName(3, "0120 - Computer Info.ico")
        Me.iListSmall.Images.SetKeyName(4, "0017 - Dial-Up Networking.ico")
        Me.iListSmall.Images.SetKeyName(5, "HelpCtr_exe_Ico3_ico_Ico1.ico")
        Me.iListSmall.Images.SetKeyName(6, "9609.ico")
        '
        'pButts
        '
        Me.pButts.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.pButts.Controls.Add(Me.btnCRMAlerts)
        Me.pButts.Controls.Add(Me.btnSysAlerts)
        Me.pButts.Controls.Add(Me.btnInternet)
        Me.pButts.Controls.Add(Me.btnHelp)
        Me.pButts.Controls.Add(Me.btnInteract)
        Me.pButts.Controls.Add(Me.btnCust)
        Me.pButts.Dock = System.Windows.Forms.DockStyle.Top
        Me.pButts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pButts.Location = New System.Drawing.Point(0, 20)
        Me.pButts.Name = "pButts"
        Me.pButts.Size = New System.Drawing.Size(928, 56)
        Me.pButts.TabIndex = 1
        '
        'btnSysAlerts
        '
        Me.btnSysAlerts.BackColor = System.Drawing.Color.White
        Me.btnSysAlerts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSysAlerts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSysAlerts.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSysAlerts.ImageIndex = 1
        Me.btnSysAlerts.ImageList = Me.ImageList1
        Me.btnSysAlerts.Location = New System.Drawing.Point(168, 8)
        Me.btnSysAlerts.Name = "btnSysAlerts"
        Me.btnSysAlerts.Size = New System.Drawing.Size(104, 40)
        Me.btnSysAlerts.TabIndex = 46
        Me.btnSysAlerts.Text = "My System Alerts"
        Me.btnSysAlerts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSysAlerts.UseVisualStyleBackColor = False
        '
        'btnInternet
        '
        Me.btnInternet.BackColor = System.Drawing.Color.White
        Me.btnInternet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInternet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInternet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInternet.ImageIndex = 3
        Me.btnInternet.ImageList = Me.ImageList1
        Me.btnInternet.Location = New System.Drawing.Point(504, 8)
        Me.btnInternet.Name = "btnInternet"
        Me.btnInternet.Size = New System.Drawing.Size(120, 40)
        Me.btnInternet.TabIndex = 37
        Me.btnInternet.Text = "My Internet"
        Me.btnInternet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInternet.UseVisualStyleBackColor = False
        '
        'btnHelp
        '
        Me.btnHelp.BackColor = System.Drawing.Color.White
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHelp.ImageIndex = 4
        Me.btnHelp.ImageList = Me.ImageList1
        Me.btnHelp.Location = New System.Drawing.Point(632, 8)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(104, 40)
        Me.btnHelp.TabIndex = 41
        Me.btnHelp.Text = "Help Me"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHelp.UseVisualStyleBackColor = False
        '
        'btnInteract
        '
        Me.btnInteract.BackColor = System.Drawing.Color.White
        Me.btnInteract.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInteract.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInteract.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInteract.ImageIndex = 2
        Me.btnInteract.ImageList = Me.ImageList1
        Me.btnInteract.Location = New System.Drawing.Point(392, 8)
        Me.btnInteract.Name = "btnInteract"
        Me.btnInteract.Size = New System.Drawing.Size(104, 40)
        Me.btnInteract.TabIndex = 35
        Me.btnInteract.Text = "My User " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Interaction"
        Me.btnInteract.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInteract.UseVisualStyleBackColor = False
        '
        'btnCust
        '
        Me.btnCust.BackColor = System.Drawing.Color.White
        Me.btnCust.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCust.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCust.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCust.ImageIndex = 0
        Me.btnCust.ImageList = Me.ImageList1
        Me.btnCust.Location = New System.Drawing.Point(8, 8)
        Me.btnCust.Name = "btnCust"
        Me.btnCust.Size = New System.Drawing.Size(152, 40)
        Me.btnCust.TabIndex = 30
        Me.btnCust.Text = "My Customisation"
        Me.btnCust.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCust.UseVisualStyleBackColor = False
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(928, 20)
        Me.pTop.TabIndex = 8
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
        Me.Label1.Text = "User Module"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCRMAlerts
        '
        Me.btnCRMAlerts.BackColor = System.Drawing.Color.White
        Me.btnCRMAlerts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCRMAlerts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCRMAlerts.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCRMAlerts.ImageIndex = 1
        Me.btnCRMAlerts.ImageList = Me.ImageList1
        Me.btnCRMAlerts.Location = New System.Drawing.Point(280, 8)
        Me.btnCRMAlerts.Name = "btnCRMAlerts"
        Me.btnCRMAlerts.Size = New System.Drawing.Size(104, 40)
        Me.btnCRMAlerts.TabIndex = 47
        Me.btnCRMAlerts.Text = "My CRM" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Alerts"
        Me.btnCRMAlerts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCRMAlerts.UseVisualStyleBackColor = False
        '
        'myUserMenu
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(928, 592)
        Me.Controls.Add(Me.pMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "myUserMenu"
        Me.Text = "myUserMenu"
        Me.pMain.ResumeLayout(False)
        Me.pCenter.ResumeLayout(False)
        Me.tcUserMenu.ResumeLayout(False)
        Me.tpUserMain.ResumeLayout(False)
        Me.pButts.ResumeLayout(False)
        Me.pTop.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
