<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myDispatchMenu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnManageRoutes As System.Windows.Forms.Button
    Friend WithEvents tcDispatchMain As System.Windows.Forms.TabControl
    Friend WithEvents tpDispatchMain As System.Windows.Forms.TabPage
    Friend WithEvents ilTopBtns As System.Windows.Forms.ImageList
    Friend WithEvents ilTCDispatchMain As System.Windows.Forms.ImageList
    Friend WithEvents btnAssignOrders As System.Windows.Forms.Button
    Friend WithEvents bGoodsIn As System.Windows.Forms.Button
    Friend WithEvents btBoxColl As System.Windows.Forms.Button
    Friend WithEvents btDispNotes As System.Windows.Forms.Button
    Friend WithEvents btnRouteSched As System.Windows.Forms.Button
    Private components As System.ComponentModel.IContainer
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pMain As System.Windows.Forms.Panel
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(myDispatchMenu))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.pMain = New System.Windows.Forms.Panel
        Me.tcDispatchMain = New System.Windows.Forms.TabControl
        Me.tpDispatchMain = New System.Windows.Forms.TabPage
        Me.ilTCDispatchMain = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btDispNotes = New System.Windows.Forms.Button
        Me.ilTopBtns = New System.Windows.Forms.ImageList(Me.components)
        Me.btBoxColl = New System.Windows.Forms.Button
        Me.bGoodsIn = New System.Windows.Forms.Button
        Me.btnAssignOrders = New System.Windows.Forms.Button
        Me.btnRouteSched = New System.Windows.Forms.Button
        Me.btnManageRoutes = New System.Windows.Forms.Button
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.tcDispatchMain.SuspendLayout()
        Me.Panel1.SuspendLayout()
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
        Me.Label1.Text = "Dispatch Module"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.Controls.Add(Me.tcDispatchMain)
        Me.pMain.Controls.Add(Me.Panel1)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 20)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(928, 572)
        Me.pMain.TabIndex = 30
        '
        'tcDispatchMain
        '
        Me.tcDispatchMain.Controls.Add(Me.tpDispatchMain)
        Me.tcDispatchMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcDispatchMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcDispatchMain.ImageList = Me.ilTCDispatchMain
        Me.tcDispatchMain.Location = New System.Drawing.Point(0, 56)
        Me.tcDispatchMain.Name = "tcDispatchMain"
        Me.tcDispatchMain.SelectedIndex = 0
        Me.tcDispatchMain.Size = New System.Drawing.Size(928, 516)
        Me.tcDispatchMain.TabIndex = 2
        '
        'tpDispatchMain
        '
        Me.tpDispatchMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.tpDispatchMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpDispatchMain.ImageIndex = 0
        Me.tpDispatchMain.Location = New System.Drawing.Point(4, 23)
        Me.tpDispatchMain.Name = "tpDispatchMain"
        Me.tpDispatchMain.Size = New System.Drawing.Size(920, 489)
        Me.tpDispatchMain.TabIndex = 0
        Me.tpDispatchMain.Text = "Dispatch Main"
        Me.tpDispatchMain.UseVisualStyleBackColor = True
        '
        'ilTCDispatchMain
        '
        Me.ilTCDispatchMain.ImageStream = CType(resources.GetObject("ilTCDispatchMain.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilTCDispatchMain.TransparentColor = System.Drawing.Color.Transparent
        Me.ilTCDispatchMain.Images.SetKeyName(0, "200-63.ico")
        Me.ilTCDispatchMain.Images.SetKeyName(1, "Maintenance_32.ico")
        Me.ilTCDispatchMain.Images.SetKeyName(2, "Calendar.ico")
        Me.ilTCDispatchMain.Images.SetKeyName(3, "128-62.ico")
        Me.ilTCDispatchMain.Images.SetKeyName(4, "16-1.ico")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btDispNotes)
        Me.Panel1.Controls.Add(Me.btBoxColl)
        Me.Panel1.Controls.Add(Me.bGoodsIn)
        Me.Panel1.Controls.Add(Me.btnAssignOrders)
        Me.Panel1.Controls.Add(Me.btnRouteSched)
        Me.Panel1.Controls.Add(Me.btnManageRoutes)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(928, 56)
        Me.Panel1.TabIndex = 1
        '
        'btDispNotes
        '
        Me.btDispNotes.BackColor = System.Drawing.Color.White
        Me.btDispNotes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btDispNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDispNotes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btDispNotes.ImageIndex = 2
        Me.btDispNotes.ImageList = Me.ilTopBtns
        Me.btDispNotes.Location = New System.Drawing.Point(600, 8)
        Me.btDispNotes.Name = "btDispNotes"
        Me.btDispNotes.Size = New System.Drawing.Size(168, 40)
        Me.btDispNotes.TabIndex = 35
        Me.btDispNotes.Text = "Deliveries/To Follows" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and Collection Notes"
        Me.btDispNotes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btDispNotes.UseVisualStyleBackColor = False
        '
        'ilTopBtns
        '
        Me.ilTopBtns.ImageStream = CType(resources.GetObject("ilTopBtns.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilTopBtns.TransparentColor = System.Drawing.Color.Transparent
        Me.ilTopBtns.Images.SetKeyName(0, "Maintenance_32.ico")
        Me.ilTopBtns.Images.SetKeyName(1, "Calendar.ico")
        Me.ilTopBtns.Images.SetKeyName(2, "128-62.ico")
        Me.ilTopBtns.Images.SetKeyName(3, "128-51.ico")
        Me.ilTopBtns.Images.SetKeyName(4, "16-1.ico")
        '
        'btBoxColl
        '
        Me.btBoxColl.BackColor = System.Drawing.Color.White
        Me.btBoxColl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btBoxColl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btBoxColl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btBoxColl.ImageIndex = 4
        Me.btBoxColl.ImageList = Me.ilTopBtns
        Me.btBoxColl.Location = New System.Drawing.Point(464, 8)
        Me.btBoxColl.Name = "btBoxColl"
        Me.btBoxColl.Size = New System.Drawing.Size(128, 40)
        Me.btBoxColl.TabIndex = 34
        Me.btBoxColl.Text = "Factory Order Line Collation"
        Me.btBoxColl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btBoxColl.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btBoxColl.UseVisualStyleBackColor = False
        '
        'bGoodsIn
        '
        Me.bGoodsIn.BackColor = System.Drawing.Color.White
        Me.bGoodsIn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bGoodsIn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bGoodsIn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bGoodsIn.ImageIndex = 2
        Me.bGoodsIn.ImageList = Me.ilTopBtns
        Me.bGoodsIn.Location = New System.Drawing.Point(360, 8)
        Me.bGoodsIn.Name = "bGoodsIn"
        Me.bGoodsIn.Size = New System.Drawing.Size(96, 40)
        Me.bGoodsIn.TabIndex = 34
        Me.bGoodsIn.Text = "Goods In"
        Me.bGoodsIn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bGoodsIn.UseVisualStyleBackColor = False
        '
        'btnAssignOrders
        '
        Me.btnAssignOrders.BackColor = System.Drawing.Color.White
        Me.btnAssignOrders.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAssignOrders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAssignOrders.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAssignOrders.ImageIndex = 3
        Me.btnAssignOrders.ImageList = Me.ilTopBtns
        Me.btnAssignOrders.Location = New System.Drawing.Point(224, 8)
        Me.btnAssignOrders.Name = "btnAssignOrders"
        Me.btnAssignOrders.Size = New System.Drawing.Size(127, 40)
        Me.btnAssignOrders.TabIndex = 33
        Me.btnAssignOrders.Text = "Assign Orders to Routes"
        Me.btnAssignOrders.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAssignOrders.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAssignOrders.UseVisualStyleBackColor = False
        '
        'btnRouteSched
        '
        Me.btnRouteSched.BackColor = System.Drawing.Color.White
        Me.btnRouteSched.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRouteSched.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRouteSched.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRouteSched.ImageIndex = 1
        Me.btnRouteSched.ImageList = Me.ilTopBtns
        Me.btnRouteSched.Location = New System.Drawing.Point(112, 8)
        Me.btnRouteSched.Name = "btnRouteSched"
        Me.btnRouteSched.Size = New System.Drawing.Size(104, 40)
        Me.btnRouteSched.TabIndex = 32
        Me.btnRouteSched.Text = "Route Schedules"
        Me.btnRouteSched.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRouteSched.UseVisualStyleBackColor = False
        '
        'btnManageRoutes
        '
        Me.btnManageRoutes.BackColor = System.Drawing.Color.White
        Me.btnManageRoutes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnManageRoutes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnManageRoutes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnManageRoutes.ImageIndex = 0
        Me.btnManageRoutes.ImageList = Me.ilTopBtns
        Me.btnManageRoutes.Location = New System.Drawing.Point(8, 8)
        Me.btnManageRoutes.Name = "btnManageRoutes"
        Me.btnManageRoutes.Size = New System.Drawing.Size(96, 40)
        Me.btnManageRoutes.TabIndex = 31
        Me.btnManageRoutes.Text = "Manage Routes"
        Me.btnManageRoutes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnManageRoutes.UseVisualStyleBackColor = False
        '
        'myDispatchMenu
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(928, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "myDispatchMenu"
        Me.Text = "myDispatchMenu"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.tcDispatchMain.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
