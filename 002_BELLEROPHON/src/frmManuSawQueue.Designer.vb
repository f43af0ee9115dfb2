Partial Class frmManuSawQueue
    Inherits System.Windows.Forms.Form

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
  Friend WithEvents pTop As System.Windows.Forms.Panel
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmManuSawQueue))
    Me.pTop = New System.Windows.Forms.Panel()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Splitter4 = New System.Windows.Forms.Splitter()
    Me.ilSmall = New System.Windows.Forms.ImageList(Me.components)
    Me.pMain = New System.Windows.Forms.Panel()
    Me.tcSAWS = New System.Windows.Forms.TabControl()
    Me.rTime = New System.Windows.Forms.Timer(Me.components)
    Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
    Me.pTop.SuspendLayout()
    Me.pMain.SuspendLayout()
    Me.SuspendLayout()
    '
    'pTop
    '
    Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.pTop.Controls.Add(Me.Label1)
    Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
    Me.pTop.Location = New System.Drawing.Point(0, 0)
    Me.pTop.Name = "pTop"
    Me.pTop.Size = New System.Drawing.Size(928, 20)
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
    Me.Label1.Size = New System.Drawing.Size(926, 18)
    Me.Label1.TabIndex = 3
    Me.Label1.Text = "View Machine Queues"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Splitter4
    '
    Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
    Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
    Me.Splitter4.Location = New System.Drawing.Point(0, 20)
    Me.Splitter4.Name = "Splitter4"
    Me.Splitter4.Size = New System.Drawing.Size(928, 8)
    Me.Splitter4.TabIndex = 29
    Me.Splitter4.TabStop = False
    '
    'ilSmall
    '
    Me.ilSmall.ImageStream = CType(resources.GetObject("ilSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ilSmall.TransparentColor = System.Drawing.Color.Transparent
    Me.ilSmall.Images.SetKeyName(0, "ARW06LT.ICO")
    Me.ilSmall.Images.SetKeyName(1, "ARW06RT.ICO")
    Me.ilSmall.Images.SetKeyName(2, "DISK.ICO")
    Me.ilSmall.Images.SetKeyName(3, "Delete.bmp")
    Me.ilSmall.Images.SetKeyName(4, "Refresh.bmp")
    '
    'pMain
    '
    Me.pMain.AllowDrop = True
    Me.pMain.BackColor = System.Drawing.Color.Transparent
    Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.pMain.Controls.Add(Me.tcSAWS)
    Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
    Me.pMain.Location = New System.Drawing.Point(0, 28)
    Me.pMain.Name = "pMain"
    Me.pMain.Size = New System.Drawing.Size(928, 564)
    Me.pMain.TabIndex = 31
    '
    'tcSAWS
    '
    Me.tcSAWS.Dock = System.Windows.Forms.DockStyle.Fill
    Me.tcSAWS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tcSAWS.Location = New System.Drawing.Point(0, 0)
    Me.tcSAWS.Name = "tcSAWS"
    Me.tcSAWS.SelectedIndex = 0
    Me.tcSAWS.Size = New System.Drawing.Size(926, 562)
    Me.tcSAWS.TabIndex = 0
    '
    'rTime
    '
    Me.rTime.Interval = 60000
    '
    'ImageList1
    '
    Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
    Me.ImageList1.Images.SetKeyName(0, "ARW06LT.ICO")
    Me.ImageList1.Images.SetKeyName(1, "ARW06RT.ICO")
    Me.ImageList1.Images.SetKeyName(2, "DISK.ICO")
    Me.ImageList1.Images.SetKeyName(3, "Delete.bmp")
    Me.ImageList1.Images.SetKeyName(4, "Refresh.bmp")
    '
    'frmManuSawQueue
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
    Me.BackColor = System.Drawing.SystemColors.Control
    Me.ClientSize = New System.Drawing.Size(928, 592)
    Me.Controls.Add(Me.pMain)
    Me.Controls.Add(Me.Splitter4)
    Me.Controls.Add(Me.pTop)
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.Name = "frmManuSawQueue"
    Me.Text = "frmDispSched"
    Me.pTop.ResumeLayout(False)
    Me.pMain.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

  Friend WithEvents pMain As System.Windows.Forms.Panel
  Friend WithEvents ilSmall As System.Windows.Forms.ImageList
  Friend WithEvents tcSAWS As System.Windows.Forms.TabControl
  Friend WithEvents rTime As System.Windows.Forms.Timer
  Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

End Class
