Partial Class frmMessage
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents comPic As System.Windows.Forms.PictureBox
    Friend WithEvents comText As System.Windows.Forms.LinkLabel

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMessage))
        Me.Button3 = New System.Windows.Forms.Button
        Me.comPic = New System.Windows.Forms.PictureBox
        Me.comText = New System.Windows.Forms.LinkLabel
        CType(Me.comPic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(308, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(17, 17)
        Me.Button3.TabIndex = 11
        Me.Button3.UseVisualStyleBackColor = False
        '
        'comPic
        '
        Me.comPic.BackColor = System.Drawing.Color.White
        Me.comPic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.comPic.Location = New System.Drawing.Point(4, 3)
        Me.comPic.Name = "comPic"
        Me.comPic.Size = New System.Drawing.Size(46, 41)
        Me.comPic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.comPic.TabIndex = 9
        Me.comPic.TabStop = False
        '
        'comText
        '
        Me.comText.BackColor = System.Drawing.Color.Transparent
        Me.comText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comText.Location = New System.Drawing.Point(56, 0)
        Me.comText.Name = "comText"
        Me.comText.Size = New System.Drawing.Size(256, 48)
        Me.comText.TabIndex = 12
        Me.comText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.comText.UseMnemonic = False
        '
        'frmMessage
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(330, 48)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.comText)
        Me.Controls.Add(Me.comPic)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMessage"
        Me.ShowInTaskbar = False
        Me.Text = "frmMessage"
        CType(Me.comPic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
