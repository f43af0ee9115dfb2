Partial Class frmmanuViewOrders
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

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
    Friend WithEvents btFind3 As System.Windows.Forms.Button
    Friend WithEvents btFind2 As System.Windows.Forms.Button
    Friend WithEvents btFind1 As System.Windows.Forms.Button
    Friend WithEvents tbSearch As System.Windows.Forms.TextBox
    Friend WithEvents btRefresh As System.Windows.Forms.Button
    Friend WithEvents chkBoxFilter As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
#Region "Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents lvService As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lbService As System.Windows.Forms.Label
    Friend WithEvents lvOrders As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lbOrders As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmmanuViewOrders))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.lvService = New System.Windows.Forms.ListView
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.lbService = New System.Windows.Forms.Label
        Me.lvOrders = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader
        Me.lbOrders = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkBoxFilter = New System.Windows.Forms.CheckBox
        Me.btFind3 = New System.Windows.Forms.Button
        Me.btFind2 = New System.Windows.Forms.Button
        Me.btRefresh = New System.Windows.Forms.Button
        Me.btFind1 = New System.Windows.Forms.Button
        Me.tbSearch = New System.Windows.Forms.TextBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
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
        Me.pTop.Size = New System.Drawing.Size(820, 20)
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
        Me.Label1.Size = New System.Drawing.Size(818, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Orders Awaiting Processing"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(820, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.lvService)
        Me.pMain.Controls.Add(Me.lbService)
        Me.pMain.Controls.Add(Me.lvOrders)
        Me.pMain.Controls.Add(Me.lbOrders)
        Me.pMain.Controls.Add(Me.Panel1)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(820, 540)
        Me.pMain.TabIndex = 30
        '
        'lvService
        '
        Me.lvService.BackColor = System.Drawing.Color.MistyRose
        Me.lvService.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvService.CheckBoxes = True
        Me.lvService.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader13, Me.ColumnHeader14})
        Me.lvService.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvService.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvService.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvService.FullRowSelect = True
        Me.lvService.GridLines = True
        Me.lvService.HideSelection = False
        Me.lvService.Location = New System.Drawing.Point(0, 461)
        Me.lvService.Name = "lvService"
        Me.lvService.Size = New System.Drawing.Size(818, 77)
        Me.lvService.TabIndex = 440
        Me.lvService.TabStop = False
        Me.lvService.UseCompatibleStateImageBehavior = False
        Me.lvService.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "SYSID"
        Me.ColumnHeader7.Width = 0
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Customer Name"
        Me.ColumnHeader8.Width = 150
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Customer No"
        Me.ColumnHeader9.Width = 80
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Order No"
        Me.ColumnHeader10.Width = 100
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Colour"
        Me.ColumnHeader11.Width = 135
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Legacy Order No"
        Me.ColumnHeader13.Width = 100
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Delivery Date"
        Me.ColumnHeader14.Width = 82
        '
        'lbService
        '
        Me.lbService.BackColor = System.Drawing.Color.Transparent
        Me.lbService.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbService.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbService.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbService.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbService.Location = New System.Drawing.Point(0, 443)
        Me.lbService.Name = "lbService"
        Me.lbService.Size = New System.Drawing.Size(818, 18)
        Me.lbService.TabIndex = 441
        Me.lbService.Text = "Service Orders"
        Me.lbService.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvOrders
        '
        Me.lvOrders.BackColor = System.Drawing.Color.MistyRose
        Me.lvOrders.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvOrders.CheckBoxes = True
        Me.lvOrders.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader18, Me.ColumnHeader19})
        Me.lvOrders.Dock = System.Windows.Forms.DockStyle.Top
        Me.lvOrders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvOrders.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvOrders.FullRowSelect = True
        Me.lvOrders.GridLines = True
        Me.lvOrders.HideSelection = False
        Me.lvOrders.Location = New System.Drawing.Point(0, 66)
        Me.lvOrders.Name = "lvOrders"
        Me.lvOrders.Size = New System.Drawing.Size(818, 377)
        Me.lvOrders.TabIndex = 439
        Me.lvOrders.TabStop = False
        Me.lvOrders.UseCompatibleStateImageBehavior = False
        Me.lvOrders.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "SYSID"
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Customer Name"
        Me.ColumnHeader2.Width = 150
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Customer No"
        Me.ColumnHeader3.Width = 80
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Order No"
        Me.ColumnHeader4.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Colour"
        Me.ColumnHeader5.Width = 135
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Legacy Order No"
        Me.ColumnHeader18.Width = 100
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Delivery Date"
        Me.ColumnHeader19.Width = 80
        '
        'lbOrders
        '
        Me.lbOrders.BackColor = System.Drawing.Color.Transparent
        Me.lbOrders.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbOrders.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbOrders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbOrders.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbOrders.Location = New System.Drawing.Point(0, 48)
        Me.lbOrders.Name = "lbOrders"
        Me.lbOrders.Size = New System.Drawing.Size(818, 18)
        Me.lbOrders.TabIndex = 442
        Me.lbOrders.Text = "Normal Orders"
        Me.lbOrders.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.chkBoxFilter)
        Me.Panel1.Controls.Add(Me.btFind3)
        Me.Panel1.Controls.Add(Me.btFind2)
        Me.Panel1.Controls.Add(Me.btRefresh)
        Me.Panel1.Controls.Add(Me.btFind1)
        Me.Panel1.Controls.Add(Me.tbSearch)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(818, 48)
        Me.Panel1.TabIndex = 443
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Crimson
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(159, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 14)
        Me.Label4.TabIndex = 511
        Me.Label4.Text = "Delivery in the past"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Yellow
        Me.Label3.Location = New System.Drawing.Point(272, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(125, 14)
        Me.Label3.TabIndex = 510
        Me.Label3.Text = "Delivery < 1 week away"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.LightGreen
        Me.Label2.Location = New System.Drawing.Point(409, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 14)
        Me.Label2.TabIndex = 509
        Me.Label2.Text = "Delivery > 1 week away"
        '
        'chkBoxFilter
        '
        Me.chkBoxFilter.AutoSize = True
        Me.chkBoxFilter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBoxFilter.Location = New System.Drawing.Point(653, 6)
        Me.chkBoxFilter.Name = "chkBoxFilter"
        Me.chkBoxFilter.Size = New System.Drawing.Size(170, 17)
        Me.chkBoxFilter.TabIndex = 508
        Me.chkBoxFilter.Text = "Filter Colour Not Required"
        Me.chkBoxFilter.UseVisualStyleBackColor = True
        '
        'btFind3
        '
        Me.btFind3.BackColor = System.Drawing.Color.White
        Me.btFind3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btFind3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFind3.Image = CType(resources.GetObject("btFind3.Image"), System.Drawing.Image)
        Me.btFind3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btFind3.Location = New System.Drawing.Point(385, 5)
        Me.btFind3.Name = "btFind3"
        Me.btFind3.Size = New System.Drawing.Size(149, 24)
        Me.btFind3.TabIndex = 507
        Me.btFind3.TabStop = False
        Me.btFind3.Text = "Find Customer Name"
        Me.btFind3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btFind3.UseVisualStyleBackColor = False
        '
        'btFind2
        '
        Me.btFind2.BackColor = System.Drawing.Color.White
        Me.btFind2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btFind2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFind2.Image = CType(resources.GetObject("btFind2.Image"), System.Drawing.Image)
        Me.btFind2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btFind2.Location = New System.Drawing.Point(272, 5)
        Me.btFind2.Name = "btFind2"
        Me.btFind2.Size = New System.Drawing.Size(107, 24)
        Me.btFind2.TabIndex = 507
        Me.btFind2.TabStop = False
        Me.btFind2.Text = "Customer No"
        Me.btFind2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btFind2.UseVisualStyleBackColor = False
        '
        'btRefresh
        '
        Me.btRefresh.BackColor = System.Drawing.Color.White
        Me.btRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRefresh.Image = CType(resources.GetObject("btRefresh.Image"), System.Drawing.Image)
        Me.btRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRefresh.Location = New System.Drawing.Point(540, 5)
        Me.btRefresh.Name = "btRefresh"
        Me.btRefresh.Size = New System.Drawing.Size(107, 24)
        Me.btRefresh.TabIndex = 507
        Me.btRefresh.TabStop = False
        Me.btRefresh.Text = "Refresh Lists"
        Me.btRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRefresh.UseVisualStyleBackColor = False
        '
        'btFind1
        '
        Me.btFind1.BackColor = System.Drawing.Color.White
        Me.btFind1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btFind1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFind1.Image = CType(resources.GetObject("btFind1.Image"), System.Drawing.Image)
        Me.btFind1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btFind1.Location = New System.Drawing.Point(159, 5)
        Me.btFind1.Name = "btFind1"
        Me.btFind1.Size = New System.Drawing.Size(107, 24)
        Me.btFind1.TabIndex = 507
        Me.btFind1.TabStop = False
        Me.btFind1.Text = "Find Order No"
        Me.btFind1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btFind1.UseVisualStyleBackColor = False
        '
        'tbSearch
        '
        Me.tbSearch.BackColor = System.Drawing.Color.Honeydew
        Me.tbSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbSearch.Location = New System.Drawing.Point(3, 5)
        Me.tbSearch.MaxLength = 25
        Me.tbSearch.Name = "tbSearch"
        Me.tbSearch.Size = New System.Drawing.Size(150, 21)
        Me.tbSearch.TabIndex = 506
        Me.tbSearch.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 300000
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(31, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(122, 14)
        Me.Label5.TabIndex = 512
        Me.Label5.Text = "LIVE UnCut Orders with"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.MistyRose
        Me.Label6.Location = New System.Drawing.Point(540, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(111, 14)
        Me.Label6.TabIndex = 513
        Me.Label6.Text = "With No Delivery Date"
        '
        'frmmanuViewOrders
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(820, 568)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmmanuViewOrders"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
