<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMsgBoxOKNew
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMsgBoxOKNew))
        Me.lMessage = New DevExpress.XtraEditors.LabelControl()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.pError = New System.Windows.Forms.PictureBox()
        CType(Me.pError, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lMessage
        '
        Me.lMessage.Appearance.Options.UseTextOptions = True
        Me.lMessage.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lMessage.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lMessage.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lMessage.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lMessage.Location = New System.Drawing.Point(62, 4)
        Me.lMessage.Name = "lMessage"
        Me.lMessage.Size = New System.Drawing.Size(240, 61)
        Me.lMessage.TabIndex = 22
        Me.lMessage.Text = "Thisd is s long message to test that I have set up the message alignment stuff ri" & _
            "ught even if i havent it needs to be ok so there "
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(127, 71)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(74, 20)
        Me.Button1.TabIndex = 21
        Me.Button1.Text = "OK"
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(2, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(54, 53)
        Me.Panel2.TabIndex = 20
        '
        'pError
        '
        Me.pError.Image = CType(resources.GetObject("pError.Image"), System.Drawing.Image)
        Me.pError.Location = New System.Drawing.Point(22, 60)
        Me.pError.Name = "pError"
        Me.pError.Size = New System.Drawing.Size(16, 16)
        Me.pError.TabIndex = 19
        Me.pError.TabStop = False
        Me.pError.Visible = False
        '
        'Appearance
        '
        Me.Appearance.Options.UseTextOptions = True
        Me.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Appearance.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        '
        'frmMsgBoxOKNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(306, 95)
        Me.Controls.Add(Me.lMessage)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pError)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMsgBoxOKNew"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmMsgBoxOKNew"
        Me.TopMost = True
        CType(Me.pError, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lMessage As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pError As System.Windows.Forms.PictureBox
End Class
