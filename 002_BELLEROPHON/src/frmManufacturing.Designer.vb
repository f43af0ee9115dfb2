Partial Class frmManufacturing
    Inherits System.Windows.Forms.Form

    Friend WithEvents tcManageRoutes As System.Windows.Forms.TabControl
    Friend WithEvents tpManageRoutesMain As System.Windows.Forms.TabPage
    Friend WithEvents ilTopBtns As System.Windows.Forms.ImageList
    Friend WithEvents pButts As System.Windows.Forms.Panel
    Friend WithEvents btLabels As System.Windows.Forms.Button
    Friend WithEvents btMillMissing As System.Windows.Forms.Button
    Friend WithEvents btnFactOrdersSF As System.Windows.Forms.Button
    Friend WithEvents btCutList As System.Windows.Forms.Button
    Friend WithEvents btnFactOrders As System.Windows.Forms.Button
    Friend WithEvents btREMAIN As System.Windows.Forms.Button
    Friend WithEvents btSAWS As System.Windows.Forms.Button
    Friend WithEvents bProdPlan As System.Windows.Forms.Button
    Friend WithEvents btBatchSched As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnVenMull As System.Windows.Forms.Button
    Friend WithEvents btBatch As System.Windows.Forms.Button
    Friend WithEvents frmWorktops As System.Windows.Forms.Button
    Friend WithEvents btCapEst As System.Windows.Forms.Button
    Friend WithEvents btnWorktops1 As System.Windows.Forms.Button
    Friend WithEvents ilTCDispatchMain As System.Windows.Forms.ImageList
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmManufacturing))
        Me.pTop = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pMain = New System.Windows.Forms.Panel()
        Me.tcManageRoutes = New System.Windows.Forms.TabControl()
        Me.tpManageRoutesMain = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnWorktops1 = New System.Windows.Forms.Button()
        Me.btCapEst = New System.Windows.Forms.Button()
        Me.frmWorktops = New System.Windows.Forms.Button()
        Me.btBatch = New System.Windows.Forms.Button()
        Me.btnVenMull = New System.Windows.Forms.Button()
        Me.ilTopBtns = New System.Windows.Forms.ImageList(Me.components)
        Me.ilTCDispatchMain = New System.Windows.Forms.ImageList(Me.components)
        Me.pButts = New System.Windows.Forms.Panel()
        Me.btBatchSched = New System.Windows.Forms.Button()
        Me.btLabels = New System.Windows.Forms.Button()
        Me.btMillMissing = New System.Windows.Forms.Button()
        Me.btnFactOrdersSF = New System.Windows.Forms.Button()
        Me.btCutList = New System.Windows.Forms.Button()
        Me.btnFactOrders = New System.Windows.Forms.Button()
        Me.btREMAIN = New System.Windows.Forms.Button()
        Me.btSAWS = New System.Windows.Forms.Button()
        Me.bProdPlan = New System.Windows.Forms.Button()
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.tcManageRoutes.SuspendLayout()
        Me.tpManageRoutesMain.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pButts.SuspendLayout()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(990, 20)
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
        Me.Label1.Size = New System.Drawing.Size(988, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Manufacturing Module"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.Controls.Add(Me.tcManageRoutes)
        Me.pMain.Controls.Add(Me.pButts)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 20)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(990, 572)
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
        Me.tcManageRoutes.Size = New System.Drawing.Size(990, 516)
        Me.tcManageRoutes.TabIndex = 10
        '
        'tpManageRoutesMain
        '
        Me.tpManageRoutesMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.tpManageRoutesMain.Controls.Add(Me.Panel1)
        Me.tpManageRoutesMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpManageRoutesMain.ImageIndex = 0
        Me.tpManageRoutesMain.Location = New System.Drawing.Point(4, 23)
        Me.tpManageRoutesMain.Name = "tpManageRoutesMain"
        Me.tpManageRoutesMain.Size = New System.Drawing.Size(982, 489)
        Me.tpManageRoutesMain.TabIndex = 0
        Me.tpManageRoutesMain.Text = "Manufacturing Sub Menu"
        Me.tpManageRoutesMain.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btnWorktops1)
        Me.Panel1.Controls.Add(Me.btCapEst)
        Me.Panel1.Controls.Add(Me.frmWorktops)
        Me.Panel1.Controls.Add(Me.btBatch)
        Me.Panel1.Controls.Add(Me.btnVenMull)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(982, 56)
        Me.Panel1.TabIndex = 3
        '
        'btnWorktops1
        '
        Me.btnWorktops1.BackColor = System.Drawing.Color.White
        Me.btnWorktops1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWorktops1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWorktops1.Image = CType(resources.GetObject("btnWorktops1.Image"), System.Drawing.Image)
        Me.btnWorktops1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnWorktops1.Location = New System.Drawing.Point(520, 8)
        Me.btnWorktops1.Name = "btnWorktops1"
        Me.btnWorktops1.Size = New System.Drawing.Size(152, 40)
        Me.btnWorktops1.TabIndex = 9
        Me.btnWorktops1.Text = "Worktops Beta"
        Me.btnWorktops1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnWorktops1.UseMnemonic = False
        Me.btnWorktops1.UseVisualStyleBackColor = False
        '
        'btCapEst
        '
        Me.btCapEst.BackColor = System.Drawing.Color.White
        Me.btCapEst.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCapEst.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCapEst.Image = CType(resources.GetObject("btCapEst.Image"), System.Drawing.Image)
        Me.btCapEst.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCapEst.Location = New System.Drawing.Point(400, 8)
        Me.btCapEst.Name = "btCapEst"
        Me.btCapEst.Size = New System.Drawing.Size(110, 40)
        Me.btCapEst.TabIndex = 8
        Me.btCapEst.Text = "Capacity" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Forecast"
        Me.btCapEst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btCapEst.UseVisualStyleBackColor = False
        '
        'frmWorktops
        '
        Me.frmWorktops.BackColor = System.Drawing.Color.White
        Me.frmWorktops.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.frmWorktops.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmWorktops.Image = CType(resources.GetObject("frmWorktops.Image"), System.Drawing.Image)
        Me.frmWorktops.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.frmWorktops.Location = New System.Drawing.Point(272, 8)
        Me.frmWorktops.Name = "frmWorktops"
        Me.frmWorktops.Size = New System.Drawing.Size(122, 40)
        Me.frmWorktops.TabIndex = 0
        Me.frmWorktops.Text = "Worktops"
        Me.frmWorktops.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.frmWorktops.UseMnemonic = False
        Me.frmWorktops.UseVisualStyleBackColor = False
        '
        'btBatch
        '
        Me.btBatch.BackColor = System.Drawing.Color.White
        Me.btBatch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btBatch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btBatch.Image = CType(resources.GetObject("btBatch.Image"), System.Drawing.Image)
        Me.btBatch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btBatch.Location = New System.Drawing.Point(182, 8)
        Me.btBatch.Name = "btBatch"
        Me.btBatch.Size = New System.Drawing.Size(82, 40)
        Me.btBatch.TabIndex = 0
        Me.btBatch.Text = "Batch" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Lists"
        Me.btBatch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btBatch.UseMnemonic = False
        Me.btBatch.UseVisualStyleBackColor = False
        '
        'btnVenMull
        '
        Me.btnVenMull.BackColor = System.Drawing.Color.White
        Me.btnVenMull.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVenMull.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVenMull.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVenMull.ImageIndex = 2
        Me.btnVenMull.ImageList = Me.ilTopBtns
        Me.btnVenMull.Location = New System.Drawing.Point(6, 8)
        Me.btnVenMull.Name = "btnVenMull"
        Me.btnVenMull.Size = New System.Drawing.Size(170, 40)
        Me.btnVenMull.TabIndex = 0
        Me.btnVenMull.Text = "Veneers, Mullions," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Specials & Sprayshop"
        Me.btnVenMull.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnVenMull.UseMnemonic = False
        Me.btnVenMull.UseVisualStyleBackColor = False
        '
        'ilTopBtns
        '
        Me.ilTopBtns.ImageStream = CType(resources.GetObject("ilTopBtns.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilTopBtns.TransparentColor = System.Drawing.Color.Transparent
        Me.ilTopBtns.Images.SetKeyName(0, "repair.ico")
        Me.ilTopBtns.Images.SetKeyName(1, "propertiesORoptions.ico")
        Me.ilTopBtns.Images.SetKeyName(2, "DRAG1PG.ICO")
        Me.ilTopBtns.Images.SetKeyName(3, "281-6.ico")
        Me.ilTopBtns.Images.SetKeyName(4, "418-1.ico")
        Me.ilTopBtns.Images.SetKeyName(5, "16-1.ico")
        '
        'ilTCDispatchMain
        '
        Me.ilTCDispatchMain.ImageStream = CType(resources.GetObject("ilTCDispatchMain.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilTCDispatchMain.TransparentColor = System.Drawing.Color.Transparent
        Me.ilTCDispatchMain.Images.SetKeyName(0, "Maintenance_32.ico")
        Me.ilTCDispatchMain.Images.SetKeyName(1, "repair.ico")
        Me.ilTCDispatchMain.Images.SetKeyName(2, "DRAG1PG.ICO")
        Me.ilTCDispatchMain.Images.SetKeyName(3, "281-6.ico")
        Me.ilTCDispatchMain.Images.SetKeyName(4, "418-1.ico")
        '
        'pButts
        '
        Me.pButts.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.pButts.Controls.Add(Me.btBatchSched)
        Me.pButts.Controls.Add(Me.btLabels)
        Me.pButts.Controls.Add(Me.btMillMissing)
        Me.pButts.Controls.Add(Me.btnFactOrdersSF)
        Me.pButts.Controls.Add(Me.btCutList)
        Me.pButts.Controls.Add(Me.btnFactOrders)
        Me.pButts.Controls.Add(Me.btREMAIN)
        Me.pButts.Controls.Add(Me.btSAWS)
        Me.pButts.Controls.Add(Me.bProdPlan)
        Me.pButts.Dock = System.Windows.Forms.DockStyle.Top
        Me.pButts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pButts.Location = New System.Drawing.Point(0, 0)
        Me.pButts.Name = "pButts"
        Me.pButts.Size = New System.Drawing.Size(990, 56)
        Me.pButts.TabIndex = 2
        '
        'btBatchSched
        '
        Me.btBatchSched.BackColor = System.Drawing.Color.White
        Me.btBatchSched.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btBatchSched.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btBatchSched.Image = CType(resources.GetObject("btBatchSched.Image"), System.Drawing.Image)
        Me.btBatchSched.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btBatchSched.Location = New System.Drawing.Point(897, 8)
        Me.btBatchSched.Name = "btBatchSched"
        Me.btBatchSched.Size = New System.Drawing.Size(89, 40)
        Me.btBatchSched.TabIndex = 7
        Me.btBatchSched.Text = "Batch" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Schedule"
        Me.btBatchSched.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btBatchSched.UseVisualStyleBackColor = False
        '
        'btLabels
        '
        Me.btLabels.BackColor = System.Drawing.Color.White
        Me.btLabels.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btLabels.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLabels.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btLabels.ImageIndex = 5
        Me.btLabels.ImageList = Me.ilTopBtns
        Me.btLabels.Location = New System.Drawing.Point(798, 8)
        Me.btLabels.Name = "btLabels"
        Me.btLabels.Size = New System.Drawing.Size(93, 40)
        Me.btLabels.TabIndex = 7
        Me.btLabels.Text = "Multi" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Labels"
        Me.btLabels.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btLabels.UseVisualStyleBackColor = False
        '
        'btMillMissing
        '
        Me.btMillMissing.BackColor = System.Drawing.Color.White
        Me.btMillMissing.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btMillMissing.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btMillMissing.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btMillMissing.ImageIndex = 4
        Me.btMillMissing.ImageList = Me.ilTopBtns
        Me.btMillMissing.Location = New System.Drawing.Point(456, 8)
        Me.btMillMissing.Name = "btMillMissing"
        Me.btMillMissing.Size = New System.Drawing.Size(104, 40)
        Me.btMillMissing.TabIndex = 4
        Me.btMillMissing.Text = "Mill Missing" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Parts"
        Me.btMillMissing.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btMillMissing.UseVisualStyleBackColor = False
        '
        'btnFactOrdersSF
        '
        Me.btnFactOrdersSF.BackColor = System.Drawing.Color.White
        Me.btnFactOrdersSF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFactOrdersSF.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFactOrdersSF.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFactOrdersSF.ImageIndex = 2
        Me.btnFactOrdersSF.ImageList = Me.ilTopBtns
        Me.btnFactOrdersSF.Location = New System.Drawing.Point(664, 8)
        Me.btnFactOrdersSF.Name = "btnFactOrdersSF"
        Me.btnFactOrdersSF.Size = New System.Drawing.Size(128, 40)
        Me.btnFactOrdersSF.TabIndex = 6
        Me.btnFactOrdersSF.Text = "    Factory Orders Shop Floor"
        Me.btnFactOrdersSF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFactOrdersSF.UseVisualStyleBackColor = False
        '
        'btCutList
        '
        Me.btCutList.BackColor = System.Drawing.Color.White
        Me.btCutList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCutList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCutList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCutList.ImageIndex = 1
        Me.btCutList.ImageList = Me.ilTopBtns
        Me.btCutList.Location = New System.Drawing.Point(120, 8)
        Me.btCutList.Name = "btCutList"
        Me.btCutList.Size = New System.Drawing.Size(88, 40)
        Me.btCutList.TabIndex = 1
        Me.btCutList.Text = "Cutting" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Lists"
        Me.btCutList.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btCutList.UseVisualStyleBackColor = False
        '
        'btnFactOrders
        '
        Me.btnFactOrders.BackColor = System.Drawing.Color.White
        Me.btnFactOrders.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFactOrders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFactOrders.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFactOrders.ImageIndex = 2
        Me.btnFactOrders.ImageList = Me.ilTopBtns
        Me.btnFactOrders.Location = New System.Drawing.Point(568, 8)
        Me.btnFactOrders.Name = "btnFactOrders"
        Me.btnFactOrders.Size = New System.Drawing.Size(88, 40)
        Me.btnFactOrders.TabIndex = 5
        Me.btnFactOrders.Text = "Factory" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Orders"
        Me.btnFactOrders.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFactOrders.UseVisualStyleBackColor = False
        '
        'btREMAIN
        '
        Me.btREMAIN.BackColor = System.Drawing.Color.White
        Me.btREMAIN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btREMAIN.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btREMAIN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btREMAIN.ImageIndex = 4
        Me.btREMAIN.ImageList = Me.ilTopBtns
        Me.btREMAIN.Location = New System.Drawing.Point(320, 8)
        Me.btREMAIN.Name = "btREMAIN"
        Me.btREMAIN.Size = New System.Drawing.Size(128, 40)
        Me.btREMAIN.TabIndex = 3
        Me.btREMAIN.Text = "Orders Awating Cutting"
        Me.btREMAIN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btREMAIN.UseVisualStyleBackColor = False
        '
        'btSAWS
        '
        Me.btSAWS.BackColor = System.Drawing.Color.White
        Me.btSAWS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSAWS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSAWS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btSAWS.ImageIndex = 3
        Me.btSAWS.ImageList = Me.ilTopBtns
        Me.btSAWS.Location = New System.Drawing.Point(216, 8)
        Me.btSAWS.Name = "btSAWS"
        Me.btSAWS.Size = New System.Drawing.Size(96, 40)
        Me.btSAWS.TabIndex = 2
        Me.btSAWS.Text = "Saw" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Queues"
        Me.btSAWS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btSAWS.UseVisualStyleBackColor = False
        '
        'bProdPlan
        '
        Me.bProdPlan.BackColor = System.Drawing.Color.White
        Me.bProdPlan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bProdPlan.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bProdPlan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bProdPlan.ImageIndex = 0
        Me.bProdPlan.ImageList = Me.ilTopBtns
        Me.bProdPlan.Location = New System.Drawing.Point(8, 8)
        Me.bProdPlan.Name = "bProdPlan"
        Me.bProdPlan.Size = New System.Drawing.Size(104, 40)
        Me.bProdPlan.TabIndex = 0
        Me.bProdPlan.Text = "Production Planning"
        Me.bProdPlan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bProdPlan.UseVisualStyleBackColor = False
        '
        'frmManufacturing
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(990, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmManufacturing"
        Me.Text = "frmManageRoutes"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.tcManageRoutes.ResumeLayout(False)
        Me.tpManageRoutesMain.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pButts.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
