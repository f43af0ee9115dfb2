<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalesOrders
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
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pMain As System.Windows.Forms.Panel
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents tcSalesOrders As System.Windows.Forms.TabControl
    Friend WithEvents tpSalesOrdersMain As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalesOrders))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.pMain = New System.Windows.Forms.Panel
        Me.tcSalesOrders = New System.Windows.Forms.TabControl
        Me.tpSalesOrdersMain = New System.Windows.Forms.TabPage
        Me.ilTabs = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnCusts = New System.Windows.Forms.Button
        Me.ilBtns = New System.Windows.Forms.ImageList(Me.components)
        Me.btnSalesOutlets = New System.Windows.Forms.Button
        Me.btnCustomer = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnLookup = New System.Windows.Forms.Button
        Me.btnView = New System.Windows.Forms.Button
        Me.tShake = New System.Windows.Forms.Timer(Me.components)
        Me.btnPromoCodes = New System.Windows.Forms.Button
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.tcSalesOrders.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(968, 20)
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
        Me.Label1.Size = New System.Drawing.Size(966, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Sales Orders"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.Controls.Add(Me.tcSalesOrders)
        Me.pMain.Controls.Add(Me.Panel1)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 20)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(968, 620)
        Me.pMain.TabIndex = 31
        '
        'tcSalesOrders
        '
        Me.tcSalesOrders.Controls.Add(Me.tpSalesOrdersMain)
        Me.tcSalesOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcSalesOrders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcSalesOrders.ImageList = Me.ilTabs
        Me.tcSalesOrders.Location = New System.Drawing.Point(0, 52)
        Me.tcSalesOrders.Name = "tcSalesOrders"
        Me.tcSalesOrders.SelectedIndex = 0
        Me.tcSalesOrders.Size = New System.Drawing.Size(968, 568)
        Me.tcSalesOrders.TabIndex = 0
        '
        'tpSalesOrdersMain
        '
        Me.tpSalesOrdersMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.tpSalesOrdersMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpSalesOrdersMain.ImageIndex = 0
        Me.tpSalesOrdersMain.Location = New System.Drawing.Point(4, 23)
        Me.tpSalesOrdersMain.Name = "tpSalesOrdersMain"
        Me.tpSalesOrdersMain.Size = New System.Drawing.Size(960, 541)
        Me.tpSalesOrdersMain.TabIndex = 0
        Me.tpSalesOrdersMain.Text = "Sales Orders Main"
        '
        'ilTabs
        '
        Me.ilTabs.ImageStream = CType(resources.GetObject("ilTabs.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilTabs.TransparentColor = System.Drawing.Color.Transparent
        Me.ilTabs.Images.SetKeyName(0, "")
        Me.ilTabs.Images.SetKeyName(1, "")
        Me.ilTabs.Images.SetKeyName(2, "")
        Me.ilTabs.Images.SetKeyName(3, "")
        Me.ilTabs.Images.SetKeyName(4, "")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btnPromoCodes)
        Me.Panel1.Controls.Add(Me.btnCusts)
        Me.Panel1.Controls.Add(Me.btnSalesOutlets)
        Me.Panel1.Controls.Add(Me.btnCustomer)
        Me.Panel1.Controls.Add(Me.btnNew)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(968, 52)
        Me.Panel1.TabIndex = 1
        '
        'btnCusts
        '
        Me.btnCusts.BackColor = System.Drawing.Color.White
        Me.btnCusts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCusts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCusts.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCusts.ImageIndex = 2
        Me.btnCusts.ImageList = Me.ilBtns
        Me.btnCusts.Location = New System.Drawing.Point(136, 6)
        Me.btnCusts.Name = "btnCusts"
        Me.btnCusts.Size = New System.Drawing.Size(128, 40)
        Me.btnCusts.TabIndex = 41
        Me.btnCusts.Text = "Customers"
        Me.btnCusts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCusts.UseVisualStyleBackColor = False
        '
        'ilBtns
        '
        Me.ilBtns.ImageStream = CType(resources.GetObject("ilBtns.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilBtns.TransparentColor = System.Drawing.Color.Transparent
        Me.ilBtns.Images.SetKeyName(0, "")
        Me.ilBtns.Images.SetKeyName(1, "")
        Me.ilBtns.Images.SetKeyName(2, "")
        Me.ilBtns.Images.SetKeyName(3, "")
        '
        'btnSalesOutlets
        '
        Me.btnSalesOutlets.BackColor = System.Drawing.Color.White
        Me.btnSalesOutlets.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalesOutlets.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalesOutlets.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalesOutlets.ImageIndex = 2
        Me.btnSalesOutlets.ImageList = Me.ilBtns
        Me.btnSalesOutlets.Location = New System.Drawing.Point(272, 6)
        Me.btnSalesOutlets.Name = "btnSalesOutlets"
        Me.btnSalesOutlets.Size = New System.Drawing.Size(128, 40)
        Me.btnSalesOutlets.TabIndex = 40
        Me.btnSalesOutlets.Text = "Sales Outlets"
        Me.btnSalesOutlets.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalesOutlets.UseVisualStyleBackColor = False
        '
        'btnCustomer
        '
        Me.btnCustomer.BackColor = System.Drawing.Color.White
        Me.btnCustomer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCustomer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustomer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCustomer.ImageIndex = 2
        Me.btnCustomer.ImageList = Me.ilBtns
        Me.btnCustomer.Location = New System.Drawing.Point(576, 8)
        Me.btnCustomer.Name = "btnCustomer"
        Me.btnCustomer.Size = New System.Drawing.Size(80, 40)
        Me.btnCustomer.TabIndex = 39
        Me.btnCustomer.Text = "Customers"
        Me.btnCustomer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCustomer.UseVisualStyleBackColor = False
        Me.btnCustomer.Visible = False
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.Color.White
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNew.ImageIndex = 3
        Me.btnNew.ImageList = Me.ilBtns
        Me.btnNew.Location = New System.Drawing.Point(8, 6)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(120, 40)
        Me.btnNew.TabIndex = 38
        Me.btnNew.Text = "New/Amend" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Order"
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.btnLookup)
        Me.Panel2.Controls.Add(Me.btnView)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(664, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(304, 52)
        Me.Panel2.TabIndex = 37
        '
        'btnLookup
        '
        Me.btnLookup.BackColor = System.Drawing.Color.White
        Me.btnLookup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLookup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLookup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLookup.ImageIndex = 1
        Me.btnLookup.ImageList = Me.ilBtns
        Me.btnLookup.Location = New System.Drawing.Point(32, 6)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(128, 40)
        Me.btnLookup.TabIndex = 38
        Me.btnLookup.Text = "Lookup Management"
        Me.btnLookup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLookup.UseVisualStyleBackColor = False
        Me.btnLookup.Visible = False
        '
        'btnView
        '
        Me.btnView.BackColor = System.Drawing.Color.White
        Me.btnView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnView.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnView.ImageIndex = 0
        Me.btnView.ImageList = Me.ilBtns
        Me.btnView.Location = New System.Drawing.Point(168, 6)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(128, 40)
        Me.btnView.TabIndex = 32
        Me.btnView.Text = "View Orders"
        Me.btnView.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnView.UseVisualStyleBackColor = False
        Me.btnView.Visible = False
        '
        'tShake
        '
        '
        'btnPromoCodes
        '
        Me.btnPromoCodes.BackColor = System.Drawing.Color.White
        Me.btnPromoCodes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPromoCodes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPromoCodes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPromoCodes.ImageIndex = 1
        Me.btnPromoCodes.ImageList = Me.ilBtns
        Me.btnPromoCodes.Location = New System.Drawing.Point(408, 6)
        Me.btnPromoCodes.Name = "btnPromoCodes"
        Me.btnPromoCodes.Size = New System.Drawing.Size(160, 40)
        Me.btnPromoCodes.TabIndex = 42
        Me.btnPromoCodes.Text = "Promotional Codes"
        Me.btnPromoCodes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPromoCodes.UseVisualStyleBackColor = False
        '
        'frmSalesOrders
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(968, 640)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSalesOrders"
        Me.Text = "frmSalesOrders"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.tcSalesOrders.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ilTabs As System.Windows.Forms.ImageList
    Friend WithEvents ilBtns As System.Windows.Forms.ImageList
	Friend WithEvents btnView As System.Windows.Forms.Button
	Friend WithEvents btnCustomer As System.Windows.Forms.Button
	Friend WithEvents btnLookup As System.Windows.Forms.Button
	Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents tShake As System.Windows.Forms.Timer
    Friend WithEvents btnSalesOutlets As System.Windows.Forms.Button
    Friend WithEvents btnCusts As System.Windows.Forms.Button
    Friend WithEvents btnPromoCodes As System.Windows.Forms.Button
End Class
