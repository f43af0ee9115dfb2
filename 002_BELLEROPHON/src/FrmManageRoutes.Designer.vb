<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class  frmManageRoutes
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnAddVan As System.Windows.Forms.Button
    Friend WithEvents tcManageRoutes As System.Windows.Forms.TabControl
    Friend WithEvents tpManageRoutesMain As System.Windows.Forms.TabPage
    Friend WithEvents ilTopBtns As System.Windows.Forms.ImageList
    Friend WithEvents ilTCDispatchMain As System.Windows.Forms.ImageList
    Friend WithEvents btnViewRoutes As System.Windows.Forms.Button
    Friend WithEvents btnAssignVans As System.Windows.Forms.Button
    Friend WithEvents btnAddRoute As System.Windows.Forms.Button
    Private components As System.ComponentModel.IContainer
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call                     
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pMain As System.Windows.Forms.Panel

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmManageRoutes))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.pMain = New System.Windows.Forms.Panel
        Me.tcManageRoutes = New System.Windows.Forms.TabControl
        Me.tpManageRoutesMain = New System.Windows.Forms.TabPage
        Me.ilTCDispatchMain = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnAssignVans = New System.Windows.Forms.Button
        Me.ilTopBtns = New System.Windows.Forms.ImageList(Me.components)
        Me.btnViewRoutes = New System.Windows.Forms.Button
        Me.btnAddRoute = New System.Windows.Forms.Button
        Me.btnAddVan = New System.Windows.Forms.Button
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.tcManageRoutes.SuspendLayout()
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
        Me.Label1.Text = "Manage Routes"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.Controls.Add(Me.tcManageRoutes)
        Me.pMain.Controls.Add(Me.Panel1)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 20)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(928, 572)
        Me.pMain.TabIndex = 30
        '
        'tcManageRoutes
        '
        Me.tcManageRoutes.Controls.Add(Me.tpManageRoutesMain)
        Me.tcManageRoutes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcManageRoutes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcManageRoutes.ImageList = Me.ilTCDispatchMain
        Me.tcManageRoutes.Location = New System.Drawing.Point(0, 56)
        Me.tcManageRoutes.Name = "tcManageRoutes"
        Me.tcManageRoutes.SelectedIndex = 0
        Me.tcManageRoutes.Size = New System.Drawing.Size(928, 516)
        Me.tcManageRoutes.TabIndex = 3
        '
        'tpManageRoutesMain
        '
        Me.tpManageRoutesMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.tpManageRoutesMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpManageRoutesMain.ImageIndex = 0
        Me.tpManageRoutesMain.Location = New System.Drawing.Point(4, 23)
        Me.tpManageRoutesMain.Name = "tpManageRoutesMain"
        Me.tpManageRoutesMain.Size = New System.Drawing.Size(920, 489)
        Me.tpManageRoutesMain.TabIndex = 0
        Me.tpManageRoutesMain.Text = "Manage Routes Main"
        Me.tpManageRoutesMain.UseVisualStyleBackColor = True
        '
        'ilTCDispatchMain
        '
        Me.ilTCDispatchMain.ImageStream = CType(resources.GetObject("ilTCDispatchMain.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilTCDispatchMain.TransparentColor = System.Drawing.Color.Transparent
        Me.ilTCDispatchMain.Images.SetKeyName(0, "Maintenance_32.ico")
        Me.ilTCDispatchMain.Images.SetKeyName(1, "Truck.ico")
        Me.ilTCDispatchMain.Images.SetKeyName(2, "Reports_32.ico")
        Me.ilTCDispatchMain.Images.SetKeyName(3, "103-27.ico")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btnAssignVans)
        Me.Panel1.Controls.Add(Me.btnViewRoutes)
        Me.Panel1.Controls.Add(Me.btnAddRoute)
        Me.Panel1.Controls.Add(Me.btnAddVan)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(928, 56)
        Me.Panel1.TabIndex = 2
        '
        'btnAssignVans
        '
        Me.btnAssignVans.BackColor = System.Drawing.Color.White
        Me.btnAssignVans.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAssignVans.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAssignVans.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAssignVans.ImageKey = "Truck.ico"
        Me.btnAssignVans.ImageList = Me.ilTopBtns
        Me.btnAssignVans.Location = New System.Drawing.Point(352, 8)
        Me.btnAssignVans.Name = "btnAssignVans"
        Me.btnAssignVans.Size = New System.Drawing.Size(152, 40)
        Me.btnAssignVans.TabIndex = 34
        Me.btnAssignVans.Text = "Assign Vans To Scheduled Routes"
        Me.btnAssignVans.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAssignVans.UseVisualStyleBackColor = False
        '
        'ilTopBtns
        '
        Me.ilTopBtns.ImageStream = CType(resources.GetObject("ilTopBtns.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilTopBtns.TransparentColor = System.Drawing.Color.Transparent
        Me.ilTopBtns.Images.SetKeyName(0, "Truck.ico")
        Me.ilTopBtns.Images.SetKeyName(1, "Reports_32.ico")
        Me.ilTopBtns.Images.SetKeyName(2, "103-27.ico")
        '
        'btnViewRoutes
        '
        Me.btnViewRoutes.BackColor = System.Drawing.Color.White
        Me.btnViewRoutes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewRoutes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewRoutes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnViewRoutes.ImageIndex = 2
        Me.btnViewRoutes.ImageList = Me.ilTopBtns
        Me.btnViewRoutes.Location = New System.Drawing.Point(520, 8)
        Me.btnViewRoutes.Name = "btnViewRoutes"
        Me.btnViewRoutes.Size = New System.Drawing.Size(120, 40)
        Me.btnViewRoutes.TabIndex = 33
        Me.btnViewRoutes.Text = "View Routes"
        Me.btnViewRoutes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnViewRoutes.UseVisualStyleBackColor = False
        '
        'btnAddRoute
        '
        Me.btnAddRoute.BackColor = System.Drawing.Color.White
        Me.btnAddRoute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddRoute.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddRoute.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddRoute.ImageIndex = 1
        Me.btnAddRoute.ImageList = Me.ilTopBtns
        Me.btnAddRoute.Location = New System.Drawing.Point(176, 8)
        Me.btnAddRoute.Name = "btnAddRoute"
        Me.btnAddRoute.Size = New System.Drawing.Size(160, 40)
        Me.btnAddRoute.TabIndex = 32
        Me.btnAddRoute.Text = "Add/Amend Routes"
        Me.btnAddRoute.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddRoute.UseVisualStyleBackColor = False
        '
        'btnAddVan
        '
        Me.btnAddVan.BackColor = System.Drawing.Color.White
        Me.btnAddVan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddVan.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddVan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddVan.ImageKey = "Truck.ico"
        Me.btnAddVan.ImageList = Me.ilTopBtns
        Me.btnAddVan.Location = New System.Drawing.Point(8, 8)
        Me.btnAddVan.Name = "btnAddVan"
        Me.btnAddVan.Size = New System.Drawing.Size(152, 40)
        Me.btnAddVan.TabIndex = 31
        Me.btnAddVan.Text = "Add/Amend Vans"
        Me.btnAddVan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddVan.UseVisualStyleBackColor = False
        '
        'frmManageRoutes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(928, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmManageRoutes"
        Me.Text = "frmManageRoutes"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.tcManageRoutes.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
