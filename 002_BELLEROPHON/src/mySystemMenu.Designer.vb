<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mySystemMenu
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents pButts As System.Windows.Forms.Panel
    Friend WithEvents tcSystemMain As System.Windows.Forms.TabControl
    Friend WithEvents tpSystemMain As System.Windows.Forms.TabPage
    Friend WithEvents btnStaff As System.Windows.Forms.Button
    Friend WithEvents ilBig As System.Windows.Forms.ImageList
    Friend WithEvents ilSmall As System.Windows.Forms.ImageList
    Friend WithEvents btnUser As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mySystemMenu))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.pMain = New System.Windows.Forms.Panel
        Me.tcSystemMain = New System.Windows.Forms.TabControl
        Me.tpSystemMain = New System.Windows.Forms.TabPage
        Me.btSecurity = New System.Windows.Forms.Button
        Me.ilBig = New System.Windows.Forms.ImageList(Me.components)
        Me.ilSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.pButts = New System.Windows.Forms.Panel
        Me.btnCRMEvents = New System.Windows.Forms.Button
        Me.btnTaskMaint = New System.Windows.Forms.Button
        Me.btnLUMaint = New System.Windows.Forms.Button
        Me.btnUserSec = New System.Windows.Forms.Button
        Me.btnReports = New System.Windows.Forms.Button
        Me.btnManage = New System.Windows.Forms.Button
        Me.btnSysAlerts = New System.Windows.Forms.Button
        Me.btnUser = New System.Windows.Forms.Button
        Me.btnStaff = New System.Windows.Forms.Button
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.tcSystemMain.SuspendLayout()
        Me.tpSystemMain.SuspendLayout()
        Me.pButts.SuspendLayout()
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
        Me.Label1.Text = "System Module"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.tcSystemMain)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 76)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(968, 564)
        Me.pMain.TabIndex = 30
        '
        'tcSystemMain
        '
        Me.tcSystemMain.Controls.Add(Me.tpSystemMain)
        Me.tcSystemMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcSystemMain.ImageList = Me.ilSmall
        Me.tcSystemMain.Location = New System.Drawing.Point(0, 0)
        Me.tcSystemMain.Name = "tcSystemMain"
        Me.tcSystemMain.SelectedIndex = 0
        Me.tcSystemMain.Size = New System.Drawing.Size(966, 562)
        Me.tcSystemMain.TabIndex = 0
        '
        'tpSystemMain
        '
        Me.tpSystemMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.tpSystemMain.Controls.Add(Me.btSecurity)
        Me.tpSystemMain.ImageIndex = 0
        Me.tpSystemMain.Location = New System.Drawing.Point(4, 23)
        Me.tpSystemMain.Name = "tpSystemMain"
        Me.tpSystemMain.Size = New System.Drawing.Size(958, 535)
        Me.tpSystemMain.TabIndex = 0
        Me.tpSystemMain.Text = "System Main"
        '
        'btSecurity
        '
        Me.btSecurity.BackColor = System.Drawing.Color.White
        Me.btSecurity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSecurity.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSecurity.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btSecurity.ImageIndex = 6
        Me.btSecurity.ImageList = Me.ilBig
        Me.btSecurity.Location = New System.Drawing.Point(855, 0)
        Me.btSecurity.Name = "btSecurity"
        Me.btSecurity.Size = New System.Drawing.Size(96, 40)
        Me.btSecurity.TabIndex = 34
        Me.btSecurity.Text = "System" & Microsoft.VisualBasic.vbCrLf & "Security"
        Me.btSecurity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btSecurity.UseVisualStyleBackColor = False
        Me.btSecurity.Visible = False
        '
        'ilBig
        '
        Me.ilBig.ImageStream = CType(resources.GetObject("ilBig.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilBig.TransparentColor = System.Drawing.Color.Transparent
        Me.ilBig.Images.SetKeyName(0, "")
        Me.ilBig.Images.SetKeyName(1, "")
        Me.ilBig.Images.SetKeyName(2, "418-1.ico")
        Me.ilBig.Images.SetKeyName(3, "1-108.ico")
        Me.ilBig.Images.SetKeyName(4, "Maintenance_32.ico")
        Me.ilBig.Images.SetKeyName(5, "Report 1.ico")
        Me.ilBig.Images.SetKeyName(6, "shell32_dll_Ico52_ico_Ico1.ico")
        '
        'ilSmall
        '
        Me.ilSmall.ImageStream = CType(resources.GetObject("ilSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilSmall.Images.SetKeyName(0, "")
        Me.ilSmall.Images.SetKeyName(1, "")
        Me.ilSmall.Images.SetKeyName(2, "")
        Me.ilSmall.Images.SetKeyName(3, "418-1.ico")
        Me.ilSmall.Images.SetKeyName(4, "shell32_dll_Ico52_ico_Ico1.ico")
        Me.ilSmall.Images.SetKeyName(5, "Maintenance_32.ico")
        Me.ilSmall.Images.SetKeyName(6, "Report 1.ico")
        '
        'pButts
        '
        Me.pButts.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.pButts.Controls.Add(Me.btnCRMEvents)
        Me.pButts.Controls.Add(Me.btnTaskMaint)
        Me.pButts.Controls.Add(Me.btnLUMaint)
        Me.pButts.Controls.Add(Me.btnUserSec)
        Me.pButts.Controls.Add(Me.btnReports)
        Me.pButts.Controls.Add(Me.btnManage)
        Me.pButts.Controls.Add(Me.btnSysAlerts)
        Me.pButts.Controls.Add(Me.btnUser)
        Me.pButts.Controls.Add(Me.btnStaff)
        Me.pButts.Dock = System.Windows.Forms.DockStyle.Top
        Me.pButts.Location = New System.Drawing.Point(0, 20)
        Me.pButts.Name = "pButts"
        Me.pButts.Size = New System.Drawing.Size(968, 56)
        Me.pButts.TabIndex = 31
        '
        'btnCRMEvents
        '
        Me.btnCRMEvents.BackColor = System.Drawing.Color.White
        Me.btnCRMEvents.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCRMEvents.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCRMEvents.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCRMEvents.ImageIndex = 4
        Me.btnCRMEvents.ImageList = Me.ilBig
        Me.btnCRMEvents.Location = New System.Drawing.Point(872, 8)
        Me.btnCRMEvents.Name = "btnCRMEvents"
        Me.btnCRMEvents.Size = New System.Drawing.Size(84, 40)
        Me.btnCRMEvents.TabIndex = 42
        Me.btnCRMEvents.Text = "CRM" & Microsoft.VisualBasic.vbCrLf & "Events"
        Me.btnCRMEvents.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCRMEvents.UseMnemonic = False
        Me.btnCRMEvents.UseVisualStyleBackColor = False
        '
        'btnTaskMaint
        '
        Me.btnTaskMaint.BackColor = System.Drawing.Color.White
        Me.btnTaskMaint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTaskMaint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTaskMaint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTaskMaint.ImageIndex = 4
        Me.btnTaskMaint.ImageList = Me.ilBig
        Me.btnTaskMaint.Location = New System.Drawing.Point(758, 8)
        Me.btnTaskMaint.Name = "btnTaskMaint"
        Me.btnTaskMaint.Size = New System.Drawing.Size(106, 40)
        Me.btnTaskMaint.TabIndex = 41
        Me.btnTaskMaint.Text = "CRM Task" & Microsoft.VisualBasic.vbCrLf & "Admin"
        Me.btnTaskMaint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTaskMaint.UseMnemonic = False
        Me.btnTaskMaint.UseVisualStyleBackColor = False
        '
        'btnLUMaint
        '
        Me.btnLUMaint.BackColor = System.Drawing.Color.White
        Me.btnLUMaint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUMaint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUMaint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUMaint.ImageIndex = 4
        Me.btnLUMaint.ImageList = Me.ilBig
        Me.btnLUMaint.Location = New System.Drawing.Point(632, 8)
        Me.btnLUMaint.Name = "btnLUMaint"
        Me.btnLUMaint.Size = New System.Drawing.Size(120, 40)
        Me.btnLUMaint.TabIndex = 40
        Me.btnLUMaint.Text = "LookUp Maintenance"
        Me.btnLUMaint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLUMaint.UseMnemonic = False
        Me.btnLUMaint.UseVisualStyleBackColor = False
        '
        'btnUserSec
        '
        Me.btnUserSec.BackColor = System.Drawing.Color.White
        Me.btnUserSec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserSec.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUserSec.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUserSec.ImageIndex = 6
        Me.btnUserSec.ImageList = Me.ilBig
        Me.btnUserSec.Location = New System.Drawing.Point(278, 8)
        Me.btnUserSec.Name = "btnUserSec"
        Me.btnUserSec.Size = New System.Drawing.Size(120, 40)
        Me.btnUserSec.TabIndex = 39
        Me.btnUserSec.Text = "User & Group Security"
        Me.btnUserSec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUserSec.UseMnemonic = False
        Me.btnUserSec.UseVisualStyleBackColor = False
        '
        'btnReports
        '
        Me.btnReports.BackColor = System.Drawing.Color.White
        Me.btnReports.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReports.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReports.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReports.ImageIndex = 5
        Me.btnReports.ImageList = Me.ilBig
        Me.btnReports.Location = New System.Drawing.Point(536, 8)
        Me.btnReports.Name = "btnReports"
        Me.btnReports.Size = New System.Drawing.Size(88, 40)
        Me.btnReports.TabIndex = 38
        Me.btnReports.Text = "Report" & Microsoft.VisualBasic.vbCrLf & "Store"
        Me.btnReports.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnReports.UseVisualStyleBackColor = False
        '
        'btnManage
        '
        Me.btnManage.BackColor = System.Drawing.Color.White
        Me.btnManage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnManage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnManage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnManage.ImageIndex = 4
        Me.btnManage.ImageList = Me.ilBig
        Me.btnManage.Location = New System.Drawing.Point(404, 8)
        Me.btnManage.Name = "btnManage"
        Me.btnManage.Size = New System.Drawing.Size(124, 40)
        Me.btnManage.TabIndex = 37
        Me.btnManage.Text = "Purchase Management"
        Me.btnManage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnManage.UseVisualStyleBackColor = False
        '
        'btnSysAlerts
        '
        Me.btnSysAlerts.BackColor = System.Drawing.Color.White
        Me.btnSysAlerts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSysAlerts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSysAlerts.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSysAlerts.ImageIndex = 2
        Me.btnSysAlerts.ImageList = Me.ilBig
        Me.btnSysAlerts.Location = New System.Drawing.Point(184, 8)
        Me.btnSysAlerts.Name = "btnSysAlerts"
        Me.btnSysAlerts.Size = New System.Drawing.Size(88, 40)
        Me.btnSysAlerts.TabIndex = 34
        Me.btnSysAlerts.Text = "System" & Microsoft.VisualBasic.vbCrLf & "Alerts"
        Me.btnSysAlerts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSysAlerts.UseVisualStyleBackColor = False
        '
        'btnUser
        '
        Me.btnUser.BackColor = System.Drawing.Color.White
        Me.btnUser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUser.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUser.ImageIndex = 1
        Me.btnUser.ImageList = Me.ilBig
        Me.btnUser.Location = New System.Drawing.Point(96, 8)
        Me.btnUser.Name = "btnUser"
        Me.btnUser.Size = New System.Drawing.Size(80, 40)
        Me.btnUser.TabIndex = 33
        Me.btnUser.Text = "Users"
        Me.btnUser.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUser.UseVisualStyleBackColor = False
        '
        'btnStaff
        '
        Me.btnStaff.BackColor = System.Drawing.Color.White
        Me.btnStaff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStaff.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStaff.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStaff.ImageIndex = 0
        Me.btnStaff.ImageList = Me.ilBig
        Me.btnStaff.Location = New System.Drawing.Point(8, 8)
        Me.btnStaff.Name = "btnStaff"
        Me.btnStaff.Size = New System.Drawing.Size(80, 40)
        Me.btnStaff.TabIndex = 32
        Me.btnStaff.Text = "Staff"
        Me.btnStaff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStaff.UseVisualStyleBackColor = False
        '
        'mySystemMenu
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(968, 640)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.pButts)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "mySystemMenu"
        Me.Text = "frmSystemMenu"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.tcSystemMain.ResumeLayout(False)
        Me.tpSystemMain.ResumeLayout(False)
        Me.pButts.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btSecurity As System.Windows.Forms.Button
    Friend WithEvents btnManage As System.Windows.Forms.Button
    Friend WithEvents btnReports As System.Windows.Forms.Button
    Friend WithEvents btnUserSec As System.Windows.Forms.Button
    Friend WithEvents btnLUMaint As System.Windows.Forms.Button
    Friend WithEvents btnTaskMaint As System.Windows.Forms.Button
    Friend WithEvents btnCRMEvents As System.Windows.Forms.Button
    Friend WithEvents btnSysAlerts As System.Windows.Forms.Button

#End Region

End Class
