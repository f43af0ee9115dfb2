Partial Class frmViewUnAssignedOrds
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
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents lviewOrders As System.Windows.Forms.ListView
    Friend WithEvents OrderNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents Outlet As System.Windows.Forms.ColumnHeader
    Friend WithEvents Cust As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblAssignedOrders As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnRefreshOrders As System.Windows.Forms.Button
    Friend WithEvents pLeft As System.Windows.Forms.Panel
    Friend WithEvents pLeftOpts As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents chkboxIncDate As System.Windows.Forms.CheckBox
    Friend WithEvents cboxRouteNames As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents pRoute As System.Windows.Forms.Panel
    Friend WithEvents lviewScheduledRoutes As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents pRouteOpts As System.Windows.Forms.Panel
    Friend WithEvents chkboxDate As System.Windows.Forms.CheckBox
    Friend WithEvents cboxRoute As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpTo1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpFrom1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnRefreshSchedRoutes As System.Windows.Forms.Button
    Friend WithEvents lblSchedRoute As System.Windows.Forms.Label
    Friend WithEvents btnUpdateOrd As System.Windows.Forms.Button
    Friend WithEvents txtFindOrder As System.Windows.Forms.TextBox
    Friend WithEvents txtSO As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Units As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ActDelDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents OrdDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents tRefresh As System.Windows.Forms.Timer
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmsOrders As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewInternalNotesForOrderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pIntNotes As System.Windows.Forms.Panel
    Friend WithEvents txtIntNote As System.Windows.Forms.TextBox
    Friend WithEvents btnCloseNotes As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmViewUnAssignedOrds))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.pRoute = New System.Windows.Forms.Panel
        Me.lviewScheduledRoutes = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.pRouteOpts = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnUpdateOrd = New System.Windows.Forms.Button
        Me.chkboxDate = New System.Windows.Forms.CheckBox
        Me.cboxRoute = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpTo1 = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtpFrom1 = New System.Windows.Forms.DateTimePicker
        Me.btnRefreshSchedRoutes = New System.Windows.Forms.Button
        Me.lblSchedRoute = New System.Windows.Forms.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pLeft = New System.Windows.Forms.Panel
        Me.pIntNotes = New System.Windows.Forms.Panel
        Me.txtIntNote = New System.Windows.Forms.TextBox
        Me.btnCloseNotes = New System.Windows.Forms.Button
        Me.lviewOrders = New System.Windows.Forms.ListView
        Me.OrderNo = New System.Windows.Forms.ColumnHeader
        Me.Outlet = New System.Windows.Forms.ColumnHeader
        Me.Cust = New System.Windows.Forms.ColumnHeader
        Me.Units = New System.Windows.Forms.ColumnHeader
        Me.ActDelDate = New System.Windows.Forms.ColumnHeader
        Me.OrdDate = New System.Windows.Forms.ColumnHeader
        Me.cmsOrders = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewInternalNotesForOrderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.pLeftOpts = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtFindOrder = New System.Windows.Forms.TextBox
        Me.txtSO = New System.Windows.Forms.TextBox
        Me.cboxRouteNames = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkboxIncDate = New System.Windows.Forms.CheckBox
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.btnRefreshOrders = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.lblAssignedOrders = New System.Windows.Forms.Label
        Me.tRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pRoute.SuspendLayout()
        Me.pRouteOpts.SuspendLayout()
        Me.pLeft.SuspendLayout()
        Me.pIntNotes.SuspendLayout()
        Me.cmsOrders.SuspendLayout()
        Me.pLeftOpts.SuspendLayout()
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
        Me.Label1.Text = "View Orders Not Assigned to Routes"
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
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.pRoute)
        Me.pMain.Controls.Add(Me.Splitter1)
        Me.pMain.Controls.Add(Me.pLeft)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(928, 564)
        Me.pMain.TabIndex = 30
        '
        'pRoute
        '
        Me.pRoute.Controls.Add(Me.lviewScheduledRoutes)
        Me.pRoute.Controls.Add(Me.pRouteOpts)
        Me.pRoute.Controls.Add(Me.lblSchedRoute)
        Me.pRoute.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pRoute.Location = New System.Drawing.Point(476, 0)
        Me.pRoute.Name = "pRoute"
        Me.pRoute.Size = New System.Drawing.Size(450, 562)
        Me.pRoute.TabIndex = 314
        '
        'lviewScheduledRoutes
        '
        Me.lviewScheduledRoutes.BackColor = System.Drawing.Color.MistyRose
        Me.lviewScheduledRoutes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewScheduledRoutes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader8, Me.ColumnHeader1, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader4, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.lviewScheduledRoutes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewScheduledRoutes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewScheduledRoutes.ForeColor = System.Drawing.Color.Black
        Me.lviewScheduledRoutes.FullRowSelect = True
        Me.lviewScheduledRoutes.GridLines = True
        Me.lviewScheduledRoutes.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewScheduledRoutes.HideSelection = False
        Me.lviewScheduledRoutes.Location = New System.Drawing.Point(0, 16)
        Me.lviewScheduledRoutes.MultiSelect = False
        Me.lviewScheduledRoutes.Name = "lviewScheduledRoutes"
        Me.lviewScheduledRoutes.Size = New System.Drawing.Size(450, 456)
        Me.lviewScheduledRoutes.TabIndex = 292
        Me.lviewScheduledRoutes.TabStop = False
        Me.lviewScheduledRoutes.UseCompatibleStateImageBehavior = False
        Me.lviewScheduledRoutes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "SYSID"
        Me.ColumnHeader2.Width = 0
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Scheduled Route"
        Me.ColumnHeader3.Width = 110
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Schedule Date"
        Me.ColumnHeader8.Width = 100
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Schedule Type"
        Me.ColumnHeader1.Width = 85
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Van Assigned"
        Me.ColumnHeader5.Width = 80
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Capacity"
        Me.ColumnHeader6.Width = 55
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "ORDSCHEDID"
        Me.ColumnHeader7.Width = 0
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Assigned"
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Free"
        Me.ColumnHeader9.Width = 40
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "MAINROUTEID"
        Me.ColumnHeader10.Width = 0
        '
        'pRouteOpts
        '
        Me.pRouteOpts.Controls.Add(Me.Label7)
        Me.pRouteOpts.Controls.Add(Me.btnUpdateOrd)
        Me.pRouteOpts.Controls.Add(Me.chkboxDate)
        Me.pRouteOpts.Controls.Add(Me.cboxRoute)
        Me.pRouteOpts.Controls.Add(Me.Label2)
        Me.pRouteOpts.Controls.Add(Me.dtpTo1)
        Me.pRouteOpts.Controls.Add(Me.Label3)
        Me.pRouteOpts.Controls.Add(Me.dtpFrom1)
        Me.pRouteOpts.Controls.Add(Me.btnRefreshSchedRoutes)
        Me.pRouteOpts.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pRouteOpts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pRouteOpts.Location = New System.Drawing.Point(0, 472)
        Me.pRouteOpts.Name = "pRouteOpts"
        Me.pRouteOpts.Size = New System.Drawing.Size(450, 90)
        Me.pRouteOpts.TabIndex = 295
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(72, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 16)
        Me.Label7.TabIndex = 295
        Me.Label7.Text = "Sched Date From"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnUpdateOrd
        '
        Me.btnUpdateOrd.BackColor = System.Drawing.Color.White
        Me.btnUpdateOrd.Enabled = False
        Me.btnUpdateOrd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdateOrd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateOrd.Image = CType(resources.GetObject("btnUpdateOrd.Image"), System.Drawing.Image)
        Me.btnUpdateOrd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdateOrd.Location = New System.Drawing.Point(296, 48)
        Me.btnUpdateOrd.Name = "btnUpdateOrd"
        Me.btnUpdateOrd.Size = New System.Drawing.Size(152, 40)
        Me.btnUpdateOrd.TabIndex = 301
        Me.btnUpdateOrd.TabStop = False
        Me.btnUpdateOrd.Text = "Assign Order with Selected Route"
        Me.btnUpdateOrd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdateOrd.UseVisualStyleBackColor = False
        '
        'chkboxDate
        '
        Me.chkboxDate.Checked = True
        Me.chkboxDate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkboxDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxDate.ForeColor = System.Drawing.Color.Navy
        Me.chkboxDate.Location = New System.Drawing.Point(8, 56)
        Me.chkboxDate.Name = "chkboxDate"
        Me.chkboxDate.Size = New System.Drawing.Size(72, 32)
        Me.chkboxDate.TabIndex = 300
        Me.chkboxDate.Text = "Include Dates"
        Me.chkboxDate.UseVisualStyleBackColor = True
        '
        'cboxRoute
        '
        Me.cboxRoute.BackColor = System.Drawing.Color.MistyRose
        Me.cboxRoute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboxRoute.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxRoute.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxRoute.FormattingEnabled = True
        Me.cboxRoute.Location = New System.Drawing.Point(8, 16)
        Me.cboxRoute.Name = "cboxRoute"
        Me.cboxRoute.Size = New System.Drawing.Size(176, 21)
        Me.cboxRoute.TabIndex = 299
        Me.cboxRoute.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(8, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(176, 16)
        Me.Label2.TabIndex = 298
        Me.Label2.Text = "Show Scheduled Route Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpTo1
        '
        Me.dtpTo1.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTo1.Location = New System.Drawing.Point(184, 64)
        Me.dtpTo1.Name = "dtpTo1"
        Me.dtpTo1.Size = New System.Drawing.Size(104, 21)
        Me.dtpTo1.TabIndex = 296
        Me.dtpTo1.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(192, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 297
        Me.Label3.Text = "Sched Date To"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpFrom1
        '
        Me.dtpFrom1.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFrom1.Location = New System.Drawing.Point(80, 64)
        Me.dtpFrom1.Name = "dtpFrom1"
        Me.dtpFrom1.Size = New System.Drawing.Size(104, 21)
        Me.dtpFrom1.TabIndex = 294
        Me.dtpFrom1.TabStop = False
        '
        'btnRefreshSchedRoutes
        '
        Me.btnRefreshSchedRoutes.BackColor = System.Drawing.Color.White
        Me.btnRefreshSchedRoutes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshSchedRoutes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshSchedRoutes.Image = CType(resources.GetObject("btnRefreshSchedRoutes.Image"), System.Drawing.Image)
        Me.btnRefreshSchedRoutes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshSchedRoutes.Location = New System.Drawing.Point(344, 8)
        Me.btnRefreshSchedRoutes.Name = "btnRefreshSchedRoutes"
        Me.btnRefreshSchedRoutes.Size = New System.Drawing.Size(104, 32)
        Me.btnRefreshSchedRoutes.TabIndex = 293
        Me.btnRefreshSchedRoutes.TabStop = False
        Me.btnRefreshSchedRoutes.Text = "Refresh List"
        Me.btnRefreshSchedRoutes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefreshSchedRoutes.UseVisualStyleBackColor = False
        '
        'lblSchedRoute
        '
        Me.lblSchedRoute.BackColor = System.Drawing.SystemColors.Control
        Me.lblSchedRoute.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSchedRoute.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSchedRoute.ForeColor = System.Drawing.Color.Navy
        Me.lblSchedRoute.Location = New System.Drawing.Point(0, 0)
        Me.lblSchedRoute.Name = "lblSchedRoute"
        Me.lblSchedRoute.Size = New System.Drawing.Size(450, 16)
        Me.lblSchedRoute.TabIndex = 294
        Me.lblSchedRoute.Text = "Scheduled Routes with Vans Assigned"
        Me.lblSchedRoute.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter1.Location = New System.Drawing.Point(472, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(4, 562)
        Me.Splitter1.TabIndex = 313
        Me.Splitter1.TabStop = False
        '
        'pLeft
        '
        Me.pLeft.Controls.Add(Me.pIntNotes)
        Me.pLeft.Controls.Add(Me.lviewOrders)
        Me.pLeft.Controls.Add(Me.pLeftOpts)
        Me.pLeft.Controls.Add(Me.lblAssignedOrders)
        Me.pLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pLeft.Location = New System.Drawing.Point(0, 0)
        Me.pLeft.Name = "pLeft"
        Me.pLeft.Size = New System.Drawing.Size(472, 562)
        Me.pLeft.TabIndex = 312
        '
        'pIntNotes
        '
        Me.pIntNotes.Controls.Add(Me.txtIntNote)
        Me.pIntNotes.Controls.Add(Me.btnCloseNotes)
        Me.pIntNotes.Location = New System.Drawing.Point(96, 128)
        Me.pIntNotes.Name = "pIntNotes"
        Me.pIntNotes.Size = New System.Drawing.Size(344, 104)
        Me.pIntNotes.TabIndex = 368
        Me.pIntNotes.Visible = False
        '
        'txtIntNote
        '
        Me.txtIntNote.BackColor = System.Drawing.Color.MistyRose
        Me.txtIntNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIntNote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtIntNote.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIntNote.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtIntNote.Location = New System.Drawing.Point(0, 0)
        Me.txtIntNote.MaxLength = 0
        Me.txtIntNote.Multiline = True
        Me.txtIntNote.Name = "txtIntNote"
        Me.txtIntNote.ReadOnly = True
        Me.txtIntNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtIntNote.Size = New System.Drawing.Size(344, 72)
        Me.txtIntNote.TabIndex = 367
        '
        'btnCloseNotes
        '
        Me.btnCloseNotes.BackColor = System.Drawing.Color.White
        Me.btnCloseNotes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCloseNotes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseNotes.Image = CType(resources.GetObject("btnCloseNotes.Image"), System.Drawing.Image)
        Me.btnCloseNotes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCloseNotes.Location = New System.Drawing.Point(0, 72)
        Me.btnCloseNotes.Name = "btnCloseNotes"
        Me.btnCloseNotes.Size = New System.Drawing.Size(344, 32)
        Me.btnCloseNotes.TabIndex = 368
        Me.btnCloseNotes.TabStop = False
        Me.btnCloseNotes.Text = "Close"
        Me.btnCloseNotes.UseVisualStyleBackColor = False
        '
        'lviewOrders
        '
        Me.lviewOrders.BackColor = System.Drawing.Color.MistyRose
        Me.lviewOrders.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewOrders.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.OrderNo, Me.Outlet, Me.Cust, Me.Units, Me.ActDelDate, Me.OrdDate})
        Me.lviewOrders.ContextMenuStrip = Me.cmsOrders
        Me.lviewOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewOrders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewOrders.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewOrders.FullRowSelect = True
        Me.lviewOrders.GridLines = True
        Me.lviewOrders.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewOrders.HideSelection = False
        Me.lviewOrders.Location = New System.Drawing.Point(0, 16)
        Me.lviewOrders.MultiSelect = False
        Me.lviewOrders.Name = "lviewOrders"
        Me.lviewOrders.Size = New System.Drawing.Size(472, 456)
        Me.lviewOrders.TabIndex = 290
        Me.lviewOrders.TabStop = False
        Me.lviewOrders.UseCompatibleStateImageBehavior = False
        Me.lviewOrders.View = System.Windows.Forms.View.Details
        '
        'OrderNo
        '
        Me.OrderNo.Text = "Order No"
        Me.OrderNo.Width = 95
        '
        'Outlet
        '
        Me.Outlet.Text = "Outlet"
        Me.Outlet.Width = 85
        '
        'Cust
        '
        Me.Cust.Text = "Customer"
        Me.Cust.Width = 85
        '
        'Units
        '
        Me.Units.Text = "Units"
        Me.Units.Width = 40
        '
        'ActDelDate
        '
        Me.ActDelDate.Text = "Act Del Date"
        Me.ActDelDate.Width = 80
        '
        'OrdDate
        '
        Me.OrdDate.Text = "Order Date"
        Me.OrdDate.Width = 80
        '
        'cmsOrders
        '
        Me.cmsOrders.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewInternalNotesForOrderToolStripMenuItem})
        Me.cmsOrders.Name = "cmsOrders"
        Me.cmsOrders.Size = New System.Drawing.Size(228, 26)
        '
        'ViewInternalNotesForOrderToolStripMenuItem
        '
        Me.ViewInternalNotesForOrderToolStripMenuItem.Name = "ViewInternalNotesForOrderToolStripMenuItem"
        Me.ViewInternalNotesForOrderToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ViewInternalNotesForOrderToolStripMenuItem.Text = "View Internal Notes for Order"
        '
        'pLeftOpts
        '
        Me.pLeftOpts.Controls.Add(Me.Label4)
        Me.pLeftOpts.Controls.Add(Me.Label8)
        Me.pLeftOpts.Controls.Add(Me.txtFindOrder)
        Me.pLeftOpts.Controls.Add(Me.txtSO)
        Me.pLeftOpts.Controls.Add(Me.cboxRouteNames)
        Me.pLeftOpts.Controls.Add(Me.Label6)
        Me.pLeftOpts.Controls.Add(Me.chkboxIncDate)
        Me.pLeftOpts.Controls.Add(Me.dtpTo)
        Me.pLeftOpts.Controls.Add(Me.btnRefreshOrders)
        Me.pLeftOpts.Controls.Add(Me.Label5)
        Me.pLeftOpts.Controls.Add(Me.dtpFrom)
        Me.pLeftOpts.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pLeftOpts.Location = New System.Drawing.Point(0, 472)
        Me.pLeftOpts.Name = "pLeftOpts"
        Me.pLeftOpts.Size = New System.Drawing.Size(472, 90)
        Me.pLeftOpts.TabIndex = 307
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(72, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 16)
        Me.Label4.TabIndex = 309
        Me.Label4.Text = "Order Date From"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(8, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(144, 16)
        Me.Label8.TabIndex = 320
        Me.Label8.Text = "Show Order No"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFindOrder
        '
        Me.txtFindOrder.BackColor = System.Drawing.Color.Honeydew
        Me.txtFindOrder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindOrder.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFindOrder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindOrder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindOrder.Location = New System.Drawing.Point(24, 16)
        Me.txtFindOrder.MaxLength = 12
        Me.txtFindOrder.Name = "txtFindOrder"
        Me.txtFindOrder.Size = New System.Drawing.Size(128, 21)
        Me.txtFindOrder.TabIndex = 318
        '
        'txtSO
        '
        Me.txtSO.BackColor = System.Drawing.Color.Honeydew
        Me.txtSO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSO.Location = New System.Drawing.Point(7, 16)
        Me.txtSO.MaxLength = 0
        Me.txtSO.Name = "txtSO"
        Me.txtSO.ReadOnly = True
        Me.txtSO.Size = New System.Drawing.Size(27, 21)
        Me.txtSO.TabIndex = 319
        Me.txtSO.TabStop = False
        Me.txtSO.Text = "SO"
        '
        'cboxRouteNames
        '
        Me.cboxRouteNames.BackColor = System.Drawing.Color.MistyRose
        Me.cboxRouteNames.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboxRouteNames.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxRouteNames.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxRouteNames.FormattingEnabled = True
        Me.cboxRouteNames.Location = New System.Drawing.Point(288, 64)
        Me.cboxRouteNames.Name = "cboxRouteNames"
        Me.cboxRouteNames.Size = New System.Drawing.Size(176, 21)
        Me.cboxRouteNames.TabIndex = 315
        Me.cboxRouteNames.TabStop = False
        Me.cboxRouteNames.Visible = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(288, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(176, 16)
        Me.Label6.TabIndex = 314
        Me.Label6.Text = "Show Scheduled Route Name"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Visible = False
        '
        'chkboxIncDate
        '
        Me.chkboxIncDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxIncDate.ForeColor = System.Drawing.Color.Navy
        Me.chkboxIncDate.Location = New System.Drawing.Point(8, 56)
        Me.chkboxIncDate.Name = "chkboxIncDate"
        Me.chkboxIncDate.Size = New System.Drawing.Size(72, 32)
        Me.chkboxIncDate.TabIndex = 316
        Me.chkboxIncDate.Text = "Include Dates"
        Me.chkboxIncDate.UseVisualStyleBackColor = True
        '
        'dtpTo
        '
        Me.dtpTo.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTo.Location = New System.Drawing.Point(184, 64)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(104, 21)
        Me.dtpTo.TabIndex = 310
        Me.dtpTo.TabStop = False
        '
        'btnRefreshOrders
        '
        Me.btnRefreshOrders.BackColor = System.Drawing.Color.White
        Me.btnRefreshOrders.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshOrders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshOrders.Image = CType(resources.GetObject("btnRefreshOrders.Image"), System.Drawing.Image)
        Me.btnRefreshOrders.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshOrders.Location = New System.Drawing.Point(176, 8)
        Me.btnRefreshOrders.Name = "btnRefreshOrders"
        Me.btnRefreshOrders.Size = New System.Drawing.Size(104, 32)
        Me.btnRefreshOrders.TabIndex = 307
        Me.btnRefreshOrders.TabStop = False
        Me.btnRefreshOrders.Text = "Refresh List"
        Me.btnRefreshOrders.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefreshOrders.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(192, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 16)
        Me.Label5.TabIndex = 311
        Me.Label5.Text = "Order Date To"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpFrom
        '
        Me.dtpFrom.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFrom.Location = New System.Drawing.Point(80, 64)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(104, 21)
        Me.dtpFrom.TabIndex = 308
        Me.dtpFrom.TabStop = False
        '
        'lblAssignedOrders
        '
        Me.lblAssignedOrders.BackColor = System.Drawing.SystemColors.Control
        Me.lblAssignedOrders.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblAssignedOrders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssignedOrders.ForeColor = System.Drawing.Color.Navy
        Me.lblAssignedOrders.Location = New System.Drawing.Point(0, 0)
        Me.lblAssignedOrders.Name = "lblAssignedOrders"
        Me.lblAssignedOrders.Size = New System.Drawing.Size(472, 16)
        Me.lblAssignedOrders.TabIndex = 306
        Me.lblAssignedOrders.Text = "UnAssigned Orders"
        Me.lblAssignedOrders.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tRefresh
        '
        Me.tRefresh.Enabled = True
        Me.tRefresh.Interval = 300000
        '
        'frmViewUnAssignedOrds
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(928, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmViewUnAssignedOrds"
        Me.Text = "frmViewUnAssignedOrds"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pRoute.ResumeLayout(False)
        Me.pRouteOpts.ResumeLayout(False)
        Me.pLeft.ResumeLayout(False)
        Me.pIntNotes.ResumeLayout(False)
        Me.pIntNotes.PerformLayout()
        Me.cmsOrders.ResumeLayout(False)
        Me.pLeftOpts.ResumeLayout(False)
        Me.pLeftOpts.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
