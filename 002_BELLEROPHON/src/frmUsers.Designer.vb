Partial Class frmUsers

#Region " Windows Form Designer generated code "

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

    'This call is required by the Windows Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUsers))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.pMain = New System.Windows.Forms.Panel
        Me.tcUsers = New System.Windows.Forms.TabControl
        Me.tpUserMain = New System.Windows.Forms.TabPage
        Me.ilSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.ilBig = New System.Windows.Forms.ImageList(Me.components)
        Me.pBtns = New System.Windows.Forms.Panel
        Me.btnNew = New System.Windows.Forms.Button
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.tcUsers.SuspendLayout()
        Me.pBtns.SuspendLayout()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(976, 20)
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
        Me.Label1.Size = New System.Drawing.Size(974, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Users"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.Controls.Add(Me.tcUsers)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 76)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(976, 540)
        Me.pMain.TabIndex = 30
        '
        'tcUsers
        '
        Me.tcUsers.Controls.Add(Me.tpUserMain)
        Me.tcUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcUsers.ImageList = Me.ilSmall
        Me.tcUsers.Location = New System.Drawing.Point(0, 0)
        Me.tcUsers.Name = "tcUsers"
        Me.tcUsers.SelectedIndex = 0
        Me.tcUsers.Size = New System.Drawing.Size(976, 540)
        Me.tcUsers.TabIndex = 33
        '
        'tpUserMain
        '
        Me.tpUserMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.tpUserMain.ImageIndex = 0
        Me.tpUserMain.Location = New System.Drawing.Point(4, 23)
        Me.tpUserMain.Name = "tpUserMain"
        Me.tpUserMain.Size = New System.Drawing.Size(968, 513)
        Me.tpUserMain.TabIndex = 0
        Me.tpUserMain.Text = "Users Main"
        '
        'ilSmall
        '
        Me.ilSmall.ImageStream = CType(resources.GetObject("ilSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilSmall.Images.SetKeyName(0, "")
        Me.ilSmall.Images.SetKeyName(1, "")
        '
        'ilBig
        '
        Me.ilBig.ImageStream = CType(resources.GetObject("ilBig.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilBig.TransparentColor = System.Drawing.Color.Transparent
        Me.ilBig.Images.SetKeyName(0, "")
        '
        'pBtns
        '
        Me.pBtns.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.pBtns.Controls.Add(Me.btnNew)
        Me.pBtns.Dock = System.Windows.Forms.DockStyle.Top
        Me.pBtns.Location = New System.Drawing.Point(0, 20)
        Me.pBtns.Name = "pBtns"
        Me.pBtns.Size = New System.Drawing.Size(976, 56)
        Me.pBtns.TabIndex = 33
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.Color.White
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNew.ImageIndex = 0
        Me.btnNew.ImageList = Me.ilBig
        Me.btnNew.Location = New System.Drawing.Point(8, 8)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(136, 40)
        Me.btnNew.TabIndex = 33
        Me.btnNew.Text = "New/Amend         Users"
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'frmUsers
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(976, 616)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.pBtns)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmUsers"
        Me.Text = "frmUsers"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.tcUsers.ResumeLayout(False)
        Me.pBtns.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents tcUsers As System.Windows.Forms.TabControl
    Friend WithEvents ilBig As System.Windows.Forms.ImageList
    Friend WithEvents tpUserMain As System.Windows.Forms.TabPage
    Friend WithEvents ilSmall As System.Windows.Forms.ImageList
    Friend WithEvents pBtns As System.Windows.Forms.Panel
    Friend WithEvents btnNew As System.Windows.Forms.Button
#End Region

End Class
