Option Strict Off
Option Explicit On
Partial Class frmImageView
#Region "Windows Form Designer generated code "
	Inherits System.Windows.Forms.Form
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents lTopBar As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents pMain As System.Windows.Forms.Panel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pTop = New System.Windows.Forms.Panel()
        Me.lTopBar = New System.Windows.Forms.Label()
        Me.Splitter4 = New System.Windows.Forms.Splitter()
        Me.pMain = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.lTopBar)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(720, 20)
        Me.pTop.TabIndex = 3
        '
        'lTopBar
        '
        Me.lTopBar.BackColor = System.Drawing.Color.White
        Me.lTopBar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lTopBar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lTopBar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lTopBar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lTopBar.Location = New System.Drawing.Point(0, 0)
        Me.lTopBar.Name = "lTopBar"
        Me.lTopBar.Size = New System.Drawing.Size(718, 18)
        Me.lTopBar.TabIndex = 3
        Me.lTopBar.Text = "Blank"
        Me.lTopBar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(720, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.PictureBox2)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(720, 540)
        Me.pMain.TabIndex = 30
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(718, 538)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'frmImageView
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(720, 568)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmImageView"
        Me.Text = "frmBlank"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pMain.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
