<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmMsgBoxBigNew
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMsgBoxBigNew))
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lMessageOld = New DevExpress.XtraEditors.LabelControl
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton
        Me.lMessage = New DevExpress.XtraEditors.MemoEdit
        CType(Me.lMessage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel2.Location = New System.Drawing.Point(12, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(87, 87)
        Me.Panel2.TabIndex = 16
        '
        'lMessageOld
        '
        Me.lMessageOld.Appearance.Options.UseTextOptions = True
        Me.lMessageOld.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lMessageOld.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lMessageOld.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.lMessageOld.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lMessageOld.Location = New System.Drawing.Point(114, 12)
        Me.lMessageOld.Name = "lMessageOld"
        Me.lMessageOld.Size = New System.Drawing.Size(305, 51)
        Me.lMessageOld.TabIndex = 29
        Me.lMessageOld.Text = "Thisd is s long message to test that I have set up the message alignment stuff ri" & _
            "ught even if i havent it needs to be ok so there "
        Me.lMessageOld.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(12, 153)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(87, 30)
        Me.Button2.TabIndex = 28
        Me.Button2.Text = "CANCEL"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 118)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(87, 29)
        Me.Button1.TabIndex = 27
        Me.Button1.Text = "OK"
        '
        'lMessage
        '
        Me.lMessage.Location = New System.Drawing.Point(114, 12)
        Me.lMessage.Name = "lMessage"
        Me.lMessage.Properties.ReadOnly = True
        Me.lMessage.Size = New System.Drawing.Size(305, 227)
        Me.lMessage.TabIndex = 30
        '
        'frmMsgBoxBigNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(431, 251)
        Me.Controls.Add(Me.lMessage)
        Me.Controls.Add(Me.lMessageOld)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMsgBoxBigNew"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmMsgBoxGibNew"
        Me.TopMost = True
        CType(Me.lMessage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lMessageOld As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lMessage As DevExpress.XtraEditors.MemoEdit
End Class
