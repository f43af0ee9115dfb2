<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myGoodsInMenu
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
    Friend WithEvents btnDelNotes As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents tcGoodsInMain As System.Windows.Forms.TabControl
    Friend WithEvents ilBig As System.Windows.Forms.ImageList
    Friend WithEvents tpGoodsInMain As System.Windows.Forms.TabPage
    Friend WithEvents ilSmall As System.Windows.Forms.ImageList
    Friend WithEvents pBtns As System.Windows.Forms.Panel
    Friend WithEvents btnExpectedDels As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(myGoodsInMenu))
        Me.pTop = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pMain = New System.Windows.Forms.Panel()
        Me.tcGoodsInMain = New System.Windows.Forms.TabControl()
        Me.tpGoodsInMain = New System.Windows.Forms.TabPage()
        Me.ilSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.ilBig = New System.Windows.Forms.ImageList(Me.components)
        Me.pBtns = New System.Windows.Forms.Panel()
        Me.btnDelNotes = New System.Windows.Forms.Button()
        Me.btnExpectedDels = New System.Windows.Forms.Button()
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.tcGoodsInMain.SuspendLayout()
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
        Me.Label1.Text = "Goods In Module"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.Controls.Add(Me.tcGoodsInMain)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 76)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(976, 540)
        Me.pMain.TabIndex = 30
        '
        'tcGoodsInMain
        '
        Me.tcGoodsInMain.Controls.Add(Me.tpGoodsInMain)
        Me.tcGoodsInMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcGoodsInMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcGoodsInMain.ImageList = Me.ilSmall
        Me.tcGoodsInMain.Location = New System.Drawing.Point(0, 0)
        Me.tcGoodsInMain.Name = "tcGoodsInMain"
        Me.tcGoodsInMain.SelectedIndex = 0
        Me.tcGoodsInMain.Size = New System.Drawing.Size(976, 540)
        Me.tcGoodsInMain.TabIndex = 33
        '
        'tpGoodsInMain
        '
        Me.tpGoodsInMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.tpGoodsInMain.ImageIndex = 2
        Me.tpGoodsInMain.Location = New System.Drawing.Point(4, 23)
        Me.tpGoodsInMain.Name = "tpGoodsInMain"
        Me.tpGoodsInMain.Size = New System.Drawing.Size(968, 513)
        Me.tpGoodsInMain.TabIndex = 0
        Me.tpGoodsInMain.Text = "Goods In Main"
        Me.tpGoodsInMain.UseVisualStyleBackColor = True
        '
        'ilSmall
        '
        Me.ilSmall.ImageStream = CType(resources.GetObject("ilSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilSmall.Images.SetKeyName(0, "")
        Me.ilSmall.Images.SetKeyName(1, "")
        Me.ilSmall.Images.SetKeyName(2, "Box closed.ico")
        Me.ilSmall.Images.SetKeyName(3, "greenPen.ico")
        Me.ilSmall.Images.SetKeyName(4, "009.ico")
        '
        'ilBig
        '
        Me.ilBig.ImageStream = CType(resources.GetObject("ilBig.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilBig.TransparentColor = System.Drawing.Color.Transparent
        Me.ilBig.Images.SetKeyName(0, "")
        Me.ilBig.Images.SetKeyName(1, "009.ico")
        Me.ilBig.Images.SetKeyName(2, "greenPen.ico")
        '
        'pBtns
        '
        Me.pBtns.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.pBtns.Controls.Add(Me.btnDelNotes)
        Me.pBtns.Controls.Add(Me.btnExpectedDels)
        Me.pBtns.Dock = System.Windows.Forms.DockStyle.Top
        Me.pBtns.Location = New System.Drawing.Point(0, 20)
        Me.pBtns.Name = "pBtns"
        Me.pBtns.Size = New System.Drawing.Size(976, 56)
        Me.pBtns.TabIndex = 33
        '
        'btnDelNotes
        '
        Me.btnDelNotes.BackColor = System.Drawing.Color.White
        Me.btnDelNotes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelNotes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelNotes.ImageIndex = 2
        Me.btnDelNotes.ImageList = Me.ilBig
        Me.btnDelNotes.Location = New System.Drawing.Point(8, 8)
        Me.btnDelNotes.Name = "btnDelNotes"
        Me.btnDelNotes.Size = New System.Drawing.Size(96, 40)
        Me.btnDelNotes.TabIndex = 35
        Me.btnDelNotes.Text = "Delivery Notes"
        Me.btnDelNotes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelNotes.UseVisualStyleBackColor = False
        '
        'btnExpectedDels
        '
        Me.btnExpectedDels.BackColor = System.Drawing.Color.White
        Me.btnExpectedDels.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExpectedDels.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExpectedDels.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExpectedDels.ImageIndex = 1
        Me.btnExpectedDels.ImageList = Me.ilBig
        Me.btnExpectedDels.Location = New System.Drawing.Point(112, 8)
        Me.btnExpectedDels.Name = "btnExpectedDels"
        Me.btnExpectedDels.Size = New System.Drawing.Size(160, 40)
        Me.btnExpectedDels.TabIndex = 33
        Me.btnExpectedDels.Text = "Expected/Overdue Deliveries"
        Me.btnExpectedDels.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExpectedDels.UseVisualStyleBackColor = False
        '
        'myGoodsInMenu
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(976, 616)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.pBtns)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "myGoodsInMenu"
        Me.Text = "frmUsers"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.tcGoodsInMain.ResumeLayout(False)
        Me.pBtns.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
