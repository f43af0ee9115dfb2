<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmswitchuser
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pcgrad As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnSwitch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tPass As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tUser As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblPassword As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblUserName As DevExpress.XtraEditors.LabelControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmswitchuser))
        Me.pcgrad = New DevExpress.XtraEditors.PanelControl
        Me.tUser = New DevExpress.XtraEditors.TextEdit
        Me.lblUserName = New DevExpress.XtraEditors.LabelControl
        Me.tPass = New DevExpress.XtraEditors.TextEdit
        Me.lblPassword = New DevExpress.XtraEditors.LabelControl
        Me.btnSwitch = New DevExpress.XtraEditors.SimpleButton
        CType(Me.pcgrad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pcgrad.SuspendLayout()
        CType(Me.tUser.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tPass.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pcgrad
        '
        Me.pcgrad.Controls.Add(Me.tUser)
        Me.pcgrad.Controls.Add(Me.lblUserName)
        Me.pcgrad.Controls.Add(Me.tPass)
        Me.pcgrad.Controls.Add(Me.lblPassword)
        Me.pcgrad.Controls.Add(Me.btnSwitch)
        Me.pcgrad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pcgrad.Location = New System.Drawing.Point(0, 0)
        Me.pcgrad.Name = "pcgrad"
        Me.pcgrad.Size = New System.Drawing.Size(327, 42)
        Me.pcgrad.TabIndex = 8
        '
        'tUser
        '
        Me.tUser.Location = New System.Drawing.Point(6, 16)
        Me.tUser.Name = "tUser"
        Me.tUser.Size = New System.Drawing.Size(96, 20)
        Me.tUser.TabIndex = 0
        '
        'lblUserName
        '
        Me.lblUserName.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblUserName.Appearance.Options.UseBackColor = True
        Me.lblUserName.Location = New System.Drawing.Point(12, 4)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(52, 13)
        Me.lblUserName.TabIndex = 18
        Me.lblUserName.Text = "User Name"
        '
        'tPass
        '
        Me.tPass.Location = New System.Drawing.Point(112, 16)
        Me.tPass.Name = "tPass"
        Me.tPass.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tPass.Size = New System.Drawing.Size(96, 20)
        Me.tPass.TabIndex = 1
        '
        'lblPassword
        '
        Me.lblPassword.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblPassword.Appearance.Options.UseBackColor = True
        Me.lblPassword.Location = New System.Drawing.Point(116, 4)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(46, 13)
        Me.lblPassword.TabIndex = 19
        Me.lblPassword.Text = "Password"
        '
        'btnSwitch
        '
        Me.btnSwitch.Location = New System.Drawing.Point(216, 13)
        Me.btnSwitch.Name = "btnSwitch"
        Me.btnSwitch.Size = New System.Drawing.Size(104, 23)
        Me.btnSwitch.TabIndex = 2
        Me.btnSwitch.Text = "Switch User"
        '
        'frmswitchuser
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(327, 42)
        Me.Controls.Add(Me.pcgrad)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmswitchuser"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enter the New User Name and Password"
        CType(Me.pcgrad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pcgrad.ResumeLayout(False)
        Me.pcgrad.PerformLayout()
        CType(Me.tUser.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tPass.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
