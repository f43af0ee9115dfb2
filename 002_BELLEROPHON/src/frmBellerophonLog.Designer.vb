Partial Class frmBellerophonLog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBellerophonLog))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pcgrad = New DevExpress.XtraEditors.PanelControl()
        Me.gcOpts = New DevExpress.XtraEditors.GroupControl()
        Me.chCRM = New DevExpress.XtraEditors.CheckEdit()
        Me.cboxHelpDeskVer = New DevExpress.XtraEditors.CheckEdit()
        Me.txtServerName = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboxDBName = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkboxServer = New DevExpress.XtraEditors.CheckEdit()
        Me.ceTS = New DevExpress.XtraEditors.CheckEdit()
        Me.txtDBName = New DevExpress.XtraEditors.TextEdit()
        Me.chkboxChangeDB = New DevExpress.XtraEditors.CheckEdit()
        Me.pLogin = New DevExpress.XtraEditors.PanelControl()
        Me.tPass = New DevExpress.XtraEditors.TextEdit()
        Me.lblPassword = New DevExpress.XtraEditors.LabelControl()
        Me.tUser = New DevExpress.XtraEditors.TextEdit()
        Me.lblUserName = New DevExpress.XtraEditors.LabelControl()
        Me.button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        CType(Me.pcgrad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcgrad.SuspendLayout()
        CType(Me.gcOpts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcOpts.SuspendLayout()
        CType(Me.chCRM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxHelpDeskVer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtServerName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxDBName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxServer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceTS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDBName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxChangeDB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pLogin.SuspendLayout()
        CType(Me.tPass.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tUser.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 4000
        '
        'pcgrad
        '
        Me.pcgrad.Controls.Add(Me.gcOpts)
        Me.pcgrad.Controls.Add(Me.pLogin)
        Me.pcgrad.Controls.Add(Me.button1)
        Me.pcgrad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pcgrad.Location = New System.Drawing.Point(0, 0)
        Me.pcgrad.Name = "pcgrad"
        Me.pcgrad.Size = New System.Drawing.Size(327, 187)
        Me.pcgrad.TabIndex = 8
        '
        'gcOpts
        '
        Me.gcOpts.Controls.Add(Me.chCRM)
        Me.gcOpts.Controls.Add(Me.cboxHelpDeskVer)
        Me.gcOpts.Controls.Add(Me.txtServerName)
        Me.gcOpts.Controls.Add(Me.cboxDBName)
        Me.gcOpts.Controls.Add(Me.chkboxServer)
        Me.gcOpts.Controls.Add(Me.ceTS)
        Me.gcOpts.Controls.Add(Me.txtDBName)
        Me.gcOpts.Controls.Add(Me.chkboxChangeDB)
        Me.gcOpts.Dock = System.Windows.Forms.DockStyle.Top
        Me.gcOpts.Location = New System.Drawing.Point(3, 3)
        Me.gcOpts.Name = "gcOpts"
        Me.gcOpts.Size = New System.Drawing.Size(321, 100)
        Me.gcOpts.TabIndex = 25
        Me.gcOpts.Text = "Options (Double Click to Show)"
        '
        'chCRM
        '
        Me.chCRM.Location = New System.Drawing.Point(242, 24)
        Me.chCRM.Name = "chCRM"
        Me.chCRM.Properties.Caption = "CRM Ver"
        Me.chCRM.Size = New System.Drawing.Size(74, 18)
        Me.chCRM.TabIndex = 28
        Me.chCRM.TabStop = False
        Me.chCRM.Visible = False
        '
        'cboxHelpDeskVer
        '
        Me.cboxHelpDeskVer.Enabled = False
        Me.cboxHelpDeskVer.Location = New System.Drawing.Point(134, 24)
        Me.cboxHelpDeskVer.Name = "cboxHelpDeskVer"
        Me.cboxHelpDeskVer.Properties.Caption = "Help Desk Version"
        Me.cboxHelpDeskVer.Size = New System.Drawing.Size(112, 18)
        Me.cboxHelpDeskVer.TabIndex = 27
        Me.cboxHelpDeskVer.TabStop = False
        Me.cboxHelpDeskVer.Visible = False
        '
        'txtServerName
        '
        Me.txtServerName.Enabled = False
        Me.txtServerName.Location = New System.Drawing.Point(136, 46)
        Me.txtServerName.Name = "txtServerName"
        Me.txtServerName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtServerName.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtServerName.Size = New System.Drawing.Size(111, 20)
        Me.txtServerName.TabIndex = 4
        '
        'cboxDBName
        '
        Me.cboxDBName.Enabled = False
        Me.cboxDBName.Location = New System.Drawing.Point(136, 72)
        Me.cboxDBName.Name = "cboxDBName"
        Me.cboxDBName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxDBName.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cboxDBName.Size = New System.Drawing.Size(111, 20)
        Me.cboxDBName.TabIndex = 5
        '
        'chkboxServer
        '
        Me.chkboxServer.Location = New System.Drawing.Point(8, 48)
        Me.chkboxServer.Name = "chkboxServer"
        Me.chkboxServer.Properties.Caption = "Change Server Name"
        Me.chkboxServer.Size = New System.Drawing.Size(128, 18)
        Me.chkboxServer.TabIndex = 24
        Me.chkboxServer.TabStop = False
        '
        'ceTS
        '
        Me.ceTS.Location = New System.Drawing.Point(8, 24)
        Me.ceTS.Name = "ceTS"
        Me.ceTS.Properties.Caption = "Remote Access User"
        Me.ceTS.Size = New System.Drawing.Size(144, 18)
        Me.ceTS.TabIndex = 20
        Me.ceTS.TabStop = False
        '
        'txtDBName
        '
        Me.txtDBName.EditValue = ""
        Me.txtDBName.Enabled = False
        Me.txtDBName.Location = New System.Drawing.Point(136, 72)
        Me.txtDBName.Name = "txtDBName"
        Me.txtDBName.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDBName.Size = New System.Drawing.Size(96, 20)
        Me.txtDBName.TabIndex = 21
        Me.txtDBName.TabStop = False
        '
        'chkboxChangeDB
        '
        Me.chkboxChangeDB.Location = New System.Drawing.Point(8, 72)
        Me.chkboxChangeDB.Name = "chkboxChangeDB"
        Me.chkboxChangeDB.Properties.Caption = "Change DB Name"
        Me.chkboxChangeDB.Size = New System.Drawing.Size(104, 18)
        Me.chkboxChangeDB.TabIndex = 22
        Me.chkboxChangeDB.TabStop = False
        '
        'pLogin
        '
        Me.pLogin.Controls.Add(Me.tPass)
        Me.pLogin.Controls.Add(Me.lblPassword)
        Me.pLogin.Controls.Add(Me.tUser)
        Me.pLogin.Controls.Add(Me.lblUserName)
        Me.pLogin.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pLogin.Location = New System.Drawing.Point(3, 99)
        Me.pLogin.Name = "pLogin"
        Me.pLogin.Size = New System.Drawing.Size(321, 58)
        Me.pLogin.TabIndex = 0
        Me.pLogin.TabStop = True
        '
        'tPass
        '
        Me.tPass.Location = New System.Drawing.Point(136, 32)
        Me.tPass.Name = "tPass"
        Me.tPass.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tPass.Size = New System.Drawing.Size(96, 20)
        Me.tPass.TabIndex = 2
        '
        'lblPassword
        '
        Me.lblPassword.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblPassword.Appearance.Options.UseBackColor = True
        Me.lblPassword.Location = New System.Drawing.Point(90, 41)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(46, 13)
        Me.lblPassword.TabIndex = 19
        Me.lblPassword.Text = "Password"
        '
        'tUser
        '
        Me.tUser.Location = New System.Drawing.Point(136, 8)
        Me.tUser.Name = "tUser"
        Me.tUser.Size = New System.Drawing.Size(96, 20)
        Me.tUser.TabIndex = 1
        '
        'lblUserName
        '
        Me.lblUserName.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblUserName.Appearance.Options.UseBackColor = True
        Me.lblUserName.Location = New System.Drawing.Point(84, 17)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(52, 13)
        Me.lblUserName.TabIndex = 18
        Me.lblUserName.Text = "User Name"
        '
        'button1
        '
        Me.button1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.button1.Location = New System.Drawing.Point(3, 157)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(321, 27)
        Me.button1.TabIndex = 3
        Me.button1.Text = "Login"
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Money Twins"
        '
        'frmBellerophonLog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(327, 187)
        Me.Controls.Add(Me.pcgrad)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBellerophonLog"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bellerophon Login"
        CType(Me.pcgrad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcgrad.ResumeLayout(False)
        CType(Me.gcOpts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcOpts.ResumeLayout(False)
        CType(Me.chCRM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboxHelpDeskVer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtServerName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboxDBName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxServer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceTS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDBName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxChangeDB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pLogin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pLogin.ResumeLayout(False)
        Me.pLogin.PerformLayout()
        CType(Me.tPass.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tUser.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pLogin As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cboxDBName As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtServerName As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboxHelpDeskVer As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chCRM As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents pcgrad As DevExpress.XtraEditors.PanelControl
    Friend WithEvents button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents tPass As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tUser As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblPassword As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblUserName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ceTS As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtDBName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkboxChangeDB As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkboxServer As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents gcOpts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
