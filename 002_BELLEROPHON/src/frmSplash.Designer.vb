<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplash
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSplash))
        Me.lVer = New System.Windows.Forms.Label()
        Me.picHD = New DevExpress.XtraEditors.PictureEdit()
        Me.picCRM = New DevExpress.XtraEditors.PictureEdit()
        CType(Me.picHD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCRM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lVer
        '
        Me.lVer.AutoSize = True
        Me.lVer.BackColor = System.Drawing.Color.Transparent
        Me.lVer.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lVer.ForeColor = System.Drawing.Color.Black
        Me.lVer.Location = New System.Drawing.Point(3, 179)
        Me.lVer.Name = "lVer"
        Me.lVer.Size = New System.Drawing.Size(68, 13)
        Me.lVer.TabIndex = 0
        Me.lVer.Text = "Version 1.0.1"
        '
        'picHD
        '
        Me.picHD.EditValue = CType(resources.GetObject("picHD.EditValue"), Object)
        Me.picHD.Location = New System.Drawing.Point(264, 12)
        Me.picHD.Name = "picHD"
        Me.picHD.Size = New System.Drawing.Size(80, 47)
        Me.picHD.TabIndex = 1
        Me.picHD.Visible = False
        '
        'picCRM
        '
        Me.picCRM.EditValue = CType(resources.GetObject("picCRM.EditValue"), Object)
        Me.picCRM.Location = New System.Drawing.Point(368, 27)
        Me.picCRM.Name = "picCRM"
        Me.picCRM.Size = New System.Drawing.Size(80, 47)
        Me.picCRM.TabIndex = 2
        Me.picCRM.Visible = False
        '
        'frmSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(501, 201)
        Me.Controls.Add(Me.picCRM)
        Me.Controls.Add(Me.lVer)
        Me.Controls.Add(Me.picHD)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSplash"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSplash"
        Me.TopMost = True
        CType(Me.picHD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCRM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lVer As System.Windows.Forms.Label
    Friend WithEvents picHD As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents picCRM As DevExpress.XtraEditors.PictureEdit
End Class
