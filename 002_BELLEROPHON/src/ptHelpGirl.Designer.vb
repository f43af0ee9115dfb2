<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ptHelpGirl
    Inherits System.Windows.Forms.UserControl

    'ptHelpGirl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ptHelpGirl))
        Me.pbFace = New System.Windows.Forms.PictureBox()
        Me.tStop = New System.Windows.Forms.Timer(Me.components)
        Me.tBlink = New System.Windows.Forms.Timer(Me.components)
        Me.ilEmo = New System.Windows.Forms.ImageList(Me.components)
        Me.ilStd = New System.Windows.Forms.ImageList(Me.components)
        Me.ilEmp = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.pbFace, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbFace
        '
        Me.pbFace.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbFace.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbFace.Location = New System.Drawing.Point(0, 0)
        Me.pbFace.Name = "pbFace"
        Me.pbFace.Size = New System.Drawing.Size(200, 150)
        Me.pbFace.TabIndex = 0
        Me.pbFace.TabStop = False
        '
        'tBlink
        '
        Me.tBlink.Enabled = True
        Me.tBlink.Interval = 3000
        '
        'ilEmo
        '
        Me.ilEmo.ImageStream = CType(resources.GetObject("ilEmo.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilEmo.TransparentColor = System.Drawing.Color.Transparent
        Me.ilEmo.Images.SetKeyName(0, "HG0blink.png")
        Me.ilEmo.Images.SetKeyName(1, "HGhappy.png")
        Me.ilEmo.Images.SetKeyName(2, "HGsad.png")
        Me.ilEmo.Images.SetKeyName(3, "HGafraid.png")
        Me.ilEmo.Images.SetKeyName(4, "HGAngry.png")
        Me.ilEmo.Images.SetKeyName(5, "HGDisgusted.png")
        Me.ilEmo.Images.SetKeyName(6, "HGsuprised.png")
        '
        'ilStd
        '
        Me.ilStd.ImageStream = CType(resources.GetObject("ilStd.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilStd.TransparentColor = System.Drawing.Color.Transparent
        Me.ilStd.Images.SetKeyName(0, "HG0.png")
        Me.ilStd.Images.SetKeyName(1, "HGaa.png")
        Me.ilStd.Images.SetKeyName(2, "HGeh.png")
        Me.ilStd.Images.SetKeyName(3, "HGer.png")
        Me.ilStd.Images.SetKeyName(4, "HGf.png")
        Me.ilStd.Images.SetKeyName(5, "HGih.png")
        Me.ilStd.Images.SetKeyName(6, "HGiy.png")
        Me.ilStd.Images.SetKeyName(7, "Hgk.png")
        Me.ilStd.Images.SetKeyName(8, "HGl.png")
        Me.ilStd.Images.SetKeyName(9, "HGm.png")
        Me.ilStd.Images.SetKeyName(10, "HGow.png")
        Me.ilStd.Images.SetKeyName(11, "HGs.png")
        Me.ilStd.Images.SetKeyName(12, "HGsh.png")
        Me.ilStd.Images.SetKeyName(13, "HGt.png")
        Me.ilStd.Images.SetKeyName(14, "HGth.png")
        Me.ilStd.Images.SetKeyName(15, "HGuw.png")
        Me.ilStd.Images.SetKeyName(16, "HGw.png")
        '
        'ilEmp
        '
        Me.ilEmp.ImageStream = CType(resources.GetObject("ilEmp.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilEmp.TransparentColor = System.Drawing.Color.Transparent
        Me.ilEmp.Images.SetKeyName(0, "HG0.png")
        Me.ilEmp.Images.SetKeyName(1, "HGaa(Odd).png")
        Me.ilEmp.Images.SetKeyName(2, "HGeh(Ed).png")
        Me.ilEmp.Images.SetKeyName(3, "HGer(hURt).png")
        Me.ilEmp.Images.SetKeyName(4, "HGf(Fee).png")
        Me.ilEmp.Images.SetKeyName(5, "HGih(It).png")
        Me.ilEmp.Images.SetKeyName(6, "HGiy(Eat).png")
        Me.ilEmp.Images.SetKeyName(7, "HGk(Key).png")
        Me.ilEmp.Images.SetKeyName(8, "HGl(Lee).png")
        Me.ilEmp.Images.SetKeyName(9, "HGm(Me).png")
        Me.ilEmp.Images.SetKeyName(10, "HGow(OAt).png")
        Me.ilEmp.Images.SetKeyName(11, "HGs(sea).png")
        Me.ilEmp.Images.SetKeyName(12, "HGsh(SHe).png")
        Me.ilEmp.Images.SetKeyName(13, "HGt(Tea).png")
        Me.ilEmp.Images.SetKeyName(14, "HGth(THeta).png")
        Me.ilEmp.Images.SetKeyName(15, "HGuw(tWO).png")
        Me.ilEmp.Images.SetKeyName(16, "HGw(We).png")
        '
        'ptHelpGirl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pbFace)
        Me.Name = "ptHelpGirl"
        Me.Size = New System.Drawing.Size(200, 150)
        CType(Me.pbFace, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbFace As System.Windows.Forms.PictureBox
    Friend WithEvents tStop As System.Windows.Forms.Timer
    Friend WithEvents tBlink As System.Windows.Forms.Timer
    Friend WithEvents ilEmo As System.Windows.Forms.ImageList
    Friend WithEvents ilStd As System.Windows.Forms.ImageList
    Friend WithEvents ilEmp As System.Windows.Forms.ImageList

End Class
