<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDispAssignVan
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents lviewVans As System.Windows.Forms.ListView
    Friend WithEvents vSYSID As System.Windows.Forms.ColumnHeader
    Friend WithEvents VanName As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lviewScheduledRoutes As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnRefreshSchedRoutes As System.Windows.Forms.Button
    Friend WithEvents btnRefreshVans As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents vVanSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents vVanDist As System.Windows.Forms.ColumnHeader
    Friend WithEvents vVanCap As System.Windows.Forms.ColumnHeader
    Friend WithEvents vDriver As System.Windows.Forms.ColumnHeader
    Friend WithEvents pLeft As System.Windows.Forms.Panel
    Friend WithEvents pVans As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents btnAssignVan As System.Windows.Forms.Button
    Friend WithEvents lviewVanAssignments As System.Windows.Forms.ListView
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents pVanOpts As System.Windows.Forms.Panel
    Friend WithEvents pAssignmentOpts As System.Windows.Forms.Panel
    Friend WithEvents btnRefreshVanAssignments As System.Windows.Forms.Button
    Friend WithEvents pAssignments As System.Windows.Forms.Panel
    Friend WithEvents vaSYSID As System.Windows.Forms.ColumnHeader
    Friend WithEvents vaVanName As System.Windows.Forms.ColumnHeader
    Friend WithEvents vaDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblAssignedVans As System.Windows.Forms.Label
    Friend WithEvents lblVansLIST As System.Windows.Forms.Label
    Friend WithEvents lblSchedRoute As System.Windows.Forms.Label
    Friend WithEvents btnRemoveVan As System.Windows.Forms.Button
    Friend WithEvents pLeftOpts As System.Windows.Forms.Panel
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents vaRoute As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboxRouteNames As System.Windows.Forms.ComboBox
    Friend WithEvents chkboxIncDate As System.Windows.Forms.CheckBox
    Friend WithEvents vaSchedRouteID As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnChangeVan As System.Windows.Forms.Button
    Friend WithEvents vaCapacity As System.Windows.Forms.ColumnHeader
    Friend WithEvents vaAssigned As System.Windows.Forms.ColumnHeader
    Friend WithEvents dtpAVTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpAVFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tRefreshLists As System.Windows.Forms.Timer
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDispAssignVan))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.pAssignments = New System.Windows.Forms.Panel
        Me.lviewVanAssignments = New System.Windows.Forms.ListView
        Me.vaSYSID = New System.Windows.Forms.ColumnHeader
        Me.vaVanName = New System.Windows.Forms.ColumnHeader
        Me.vaRoute = New System.Windows.Forms.ColumnHeader
        Me.vaDate = New System.Windows.Forms.ColumnHeader
        Me.vaSchedRouteID = New System.Windows.Forms.ColumnHeader
        Me.vaCapacity = New System.Windows.Forms.ColumnHeader
        Me.vaAssigned = New System.Windows.Forms.ColumnHeader
        Me.lblAssignedVans = New System.Windows.Forms.Label
        Me.pAssignmentOpts = New System.Windows.Forms.Panel
        Me.dtpAVTo = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtpAVFrom = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnChangeVan = New System.Windows.Forms.Button
        Me.btnRemoveVan = New System.Windows.Forms.Button
        Me.btnRefreshVanAssignments = New System.Windows.Forms.Button
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.pVans = New System.Windows.Forms.Panel
        Me.lviewVans = New System.Windows.Forms.ListView
        Me.vSYSID = New System.Windows.Forms.ColumnHeader
        Me.VanName = New System.Windows.Forms.ColumnHeader
        Me.vVanSize = New System.Windows.Forms.ColumnHeader
        Me.vVanDist = New System.Windows.Forms.ColumnHeader
        Me.vVanCap = New System.Windows.Forms.ColumnHeader
        Me.vDriver = New System.Windows.Forms.ColumnHeader
        Me.lblVansLIST = New System.Windows.Forms.Label
        Me.pVanOpts = New System.Windows.Forms.Panel
        Me.btnRefreshVans = New System.Windows.Forms.Button
        Me.btnAssignVan = New System.Windows.Forms.Button
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pLeft = New System.Windows.Forms.Panel
        Me.lviewScheduledRoutes = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.pLeftOpts = New System.Windows.Forms.Panel
        Me.chkboxIncDate = New System.Windows.Forms.CheckBox
        Me.cboxRouteNames = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnRefreshSchedRoutes = New System.Windows.Forms.Button
        Me.lblSchedRoute = New System.Windows.Forms.Label
        Me.tRefreshLists = New System.Windows.Forms.Timer(Me.components)
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pAssignments.SuspendLayout()
        Me.pAssignmentOpts.SuspendLayout()
        Me.pVans.SuspendLayout()
        Me.pVanOpts.SuspendLayout()
        Me.pLeft.SuspendLayout()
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
        Me.Label1.Text = "Assign Vans to Scheduled Routes"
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
        Me.pMain.Controls.Add(Me.pAssignments)
        Me.pMain.Controls.Add(Me.pAssignmentOpts)
        Me.pMain.Controls.Add(Me.Splitter2)
        Me.pMain.Controls.Add(Me.pVans)
        Me.pMain.Controls.Add(Me.Splitter1)
        Me.pMain.Controls.Add(Me.pLeft)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(928, 564)
        Me.pMain.TabIndex = 30
        '
        'pAssignments
        '
        Me.pAssignments.Controls.Add(Me.lviewVanAssignments)
        Me.pAssignments.Controls.Add(Me.lblAssignedVans)
        Me.pAssignments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pAssignments.Location = New System.Drawing.Point(324, 164)
        Me.pAssignments.Name = "pAssignments"
        Me.pAssignments.Size = New System.Drawing.Size(448, 398)
        Me.pAssignments.TabIndex = 304
        '
        'lviewVanAssignments
        '
        Me.lviewVanAssignments.BackColor = System.Drawing.Color.MistyRose
        Me.lviewVanAssignments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewVanAssignments.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.vaSYSID, Me.vaVanName, Me.vaRoute, Me.vaDate, Me.vaSchedRouteID, Me.vaCapacity, Me.vaAssigned})
        Me.lviewVanAssignments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewVanAssignments.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewVanAssignments.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewVanAssignments.FullRowSelect = True
        Me.lviewVanAssignments.GridLines = True
        Me.lviewVanAssignments.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewVanAssignments.HideSelection = False
        Me.lviewVanAssignments.Location = New System.Drawing.Point(0, 16)
        Me.lviewVanAssignments.MultiSelect = False
        Me.lviewVanAssignments.Name = "lviewVanAssignments"
        Me.lviewVanAssignments.Size = New System.Drawing.Size(448, 382)
        Me.lviewVanAssignments.TabIndex = 303
        Me.lviewVanAssignments.TabStop = False
        Me.lviewVanAssignments.UseCompatibleStateImageBehavior = False
        Me.lviewVanAssignments.View = System.Windows.Forms.View.Details
        '
        'vaSYSID
        '
        Me.vaSYSID.Text = "SYSID"
        Me.vaSYSID.Width = 0
        '
        'vaVanName
        '
        Me.vaVanName.Text = "Van Name"
        Me.vaVanName.Width = 120
        '
        'vaRoute
        '
        Me.vaRoute.Text = "Scheduled Route"
        Me.vaRoute.Width = 110
        '
        'vaDate
        '
        Me.vaDate.Text = "Schedule Date"
        Me.vaDate.Width = 100
        '
        'vaSchedRouteID
        '
        Me.vaSchedRouteID.Text = "SCHEDROUTEID"
        Me.vaSchedRouteID.Width = 0
        '
        'vaCapacity
        '
        Me.vaCapacity.Text = "Van Capacity"
        Me.vaCapacity.Width = 75
        '
        'vaAssigned
        '
        Me.vaAssigned.Text = "Assigned"
        '
        'lblAssignedVans
        '
        Me.lblAssignedVans.BackColor = System.Drawing.SystemColors.Control
        Me.lblAssignedVans.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblAssignedVans.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssignedVans.ForeColor = System.Drawing.Color.Navy
        Me.lblAssignedVans.Location = New System.Drawing.Point(0, 0)
        Me.lblAssignedVans.Name = "lblAssignedVans"
        Me.lblAssignedVans.Size = New System.Drawing.Size(448, 16)
        Me.lblAssignedVans.TabIndex = 305
        Me.lblAssignedVans.Text = "Assigned Vans"
        Me.lblAssignedVans.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pAssignmentOpts
        '
        Me.pAssignmentOpts.BackColor = System.Drawing.Color.Transparent
        Me.pAssignmentOpts.Controls.Add(Me.dtpAVTo)
        Me.pAssignmentOpts.Controls.Add(Me.Label3)
        Me.pAssignmentOpts.Controls.Add(Me.dtpAVFrom)
        Me.pAssignmentOpts.Controls.Add(Me.Label2)
        Me.pAssignmentOpts.Controls.Add(Me.btnChangeVan)
        Me.pAssignmentOpts.Controls.Add(Me.btnRemoveVan)
        Me.pAssignmentOpts.Controls.Add(Me.btnRefreshVanAssignments)
        Me.pAssignmentOpts.Dock = System.Windows.Forms.DockStyle.Right
        Me.pAssignmentOpts.Location = New System.Drawing.Point(772, 164)
        Me.pAssignmentOpts.Name = "pAssignmentOpts"
        Me.pAssignmentOpts.Size = New System.Drawing.Size(154, 398)
        Me.pAssignmentOpts.TabIndex = 305
        '
        'dtpAVTo
        '
        Me.dtpAVTo.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpAVTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpAVTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpAVTo.Location = New System.Drawing.Point(24, 184)
        Me.dtpAVTo.Name = "dtpAVTo"
        Me.dtpAVTo.Size = New System.Drawing.Size(104, 21)
        Me.dtpAVTo.TabIndex = 303
        Me.dtpAVTo.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(32, 168)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 304
        Me.Label3.Text = "Date To"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpAVFrom
        '
        Me.dtpAVFrom.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpAVFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpAVFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpAVFrom.Location = New System.Drawing.Point(24, 144)
        Me.dtpAVFrom.Name = "dtpAVFrom"
        Me.dtpAVFrom.Size = New System.Drawing.Size(104, 21)
        Me.dtpAVFrom.TabIndex = 301
        Me.dtpAVFrom.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(32, 128)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 302
        Me.Label2.Text = "Date From"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnChangeVan
        '
        Me.btnChangeVan.BackColor = System.Drawing.Color.White
        Me.btnChangeVan.Enabled = False
        Me.btnChangeVan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChangeVan.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeVan.Image = CType(resources.GetObject("btnChangeVan.Image"), System.Drawing.Image)
        Me.btnChangeVan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnChangeVan.Location = New System.Drawing.Point(8, 32)
        Me.btnChangeVan.Name = "btnChangeVan"
        Me.btnChangeVan.Size = New System.Drawing.Size(136, 48)
        Me.btnChangeVan.TabIndex = 300
        Me.btnChangeVan.TabStop = False
        Me.btnChangeVan.Text = "Change Van with Selected From" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Above"
        Me.btnChangeVan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnChangeVan.UseVisualStyleBackColor = False
        '
        'btnRemoveVan
        '
        Me.btnRemoveVan.BackColor = System.Drawing.Color.White
        Me.btnRemoveVan.Enabled = False
        Me.btnRemoveVan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveVan.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveVan.Image = CType(resources.GetObject("btnRemoveVan.Image"), System.Drawing.Image)
        Me.btnRemoveVan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRemoveVan.Location = New System.Drawing.Point(8, 88)
        Me.btnRemoveVan.Name = "btnRemoveVan"
        Me.btnRemoveVan.Size = New System.Drawing.Size(136, 34)
        Me.btnRemoveVan.TabIndex = 299
        Me.btnRemoveVan.TabStop = False
        Me.btnRemoveVan.Text = "      Delete Assigned Van"
        Me.btnRemoveVan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemoveVan.UseVisualStyleBackColor = False
        '
        'btnRefreshVanAssignments
        '
        Me.btnRefreshVanAssignments.BackColor = System.Drawing.Color.White
        Me.btnRefreshVanAssignments.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshVanAssignments.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshVanAssignments.Image = CType(resources.GetObject("btnRefreshVanAssignments.Image"), System.Drawing.Image)
        Me.btnRefreshVanAssignments.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshVanAssignments.Location = New System.Drawing.Point(8, 216)
        Me.btnRefreshVanAssignments.Name = "btnRefreshVanAssignments"
        Me.btnRefreshVanAssignments.Size = New System.Drawing.Size(136, 32)
        Me.btnRefreshVanAssignments.TabIndex = 298
        Me.btnRefreshVanAssignments.TabStop = False
        Me.btnRefreshVanAssignments.Text = "Refresh List"
        Me.btnRefreshVanAssignments.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefreshVanAssignments.UseVisualStyleBackColor = False
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(324, 160)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(602, 4)
        Me.Splitter2.TabIndex = 302
        Me.Splitter2.TabStop = False
        '
        'pVans
        '
        Me.pVans.Controls.Add(Me.lviewVans)
        Me.pVans.Controls.Add(Me.lblVansLIST)
        Me.pVans.Controls.Add(Me.pVanOpts)
        Me.pVans.Dock = System.Windows.Forms.DockStyle.Top
        Me.pVans.Location = New System.Drawing.Point(324, 0)
        Me.pVans.Name = "pVans"
        Me.pVans.Size = New System.Drawing.Size(602, 160)
        Me.pVans.TabIndex = 301
        '
        'lviewVans
        '
        Me.lviewVans.BackColor = System.Drawing.Color.MistyRose
        Me.lviewVans.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewVans.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.vSYSID, Me.VanName, Me.vVanSize, Me.vVanDist, Me.vVanCap, Me.vDriver})
        Me.lviewVans.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewVans.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewVans.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewVans.FullRowSelect = True
        Me.lviewVans.GridLines = True
        Me.lviewVans.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewVans.HideSelection = False
        Me.lviewVans.Location = New System.Drawing.Point(0, 16)
        Me.lviewVans.MultiSelect = False
        Me.lviewVans.Name = "lviewVans"
        Me.lviewVans.Size = New System.Drawing.Size(448, 144)
        Me.lviewVans.TabIndex = 291
        Me.lviewVans.TabStop = False
        Me.lviewVans.UseCompatibleStateImageBehavior = False
        Me.lviewVans.View = System.Windows.Forms.View.Details
        '
        'vSYSID
        '
        Me.vSYSID.Text = "SYSID"
        Me.vSYSID.Width = 0
        '
        'VanName
        '
        Me.VanName.Text = "Van Name"
        Me.VanName.Width = 120
        '
        'vVanSize
        '
        Me.vVanSize.Text = "Van Size"
        Me.vVanSize.Width = 55
        '
        'vVanDist
        '
        Me.vVanDist.Text = "Van Distance"
        Me.vVanDist.Width = 75
        '
        'vVanCap
        '
        Me.vVanCap.Text = "Van Capacity"
        Me.vVanCap.Width = 75
        '
        'vDriver
        '
        Me.vDriver.Text = "Driver"
        Me.vDriver.Width = 100
        '
        'lblVansLIST
        '
        Me.lblVansLIST.BackColor = System.Drawing.SystemColors.Control
        Me.lblVansLIST.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblVansLIST.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVansLIST.ForeColor = System.Drawing.Color.Navy
        Me.lblVansLIST.Location = New System.Drawing.Point(0, 0)
        Me.lblVansLIST.Name = "lblVansLIST"
        Me.lblVansLIST.Size = New System.Drawing.Size(448, 16)
        Me.lblVansLIST.TabIndex = 301
        Me.lblVansLIST.Text = "Available Vans"
        Me.lblVansLIST.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pVanOpts
        '
        Me.pVanOpts.BackColor = System.Drawing.Color.Transparent
        Me.pVanOpts.Controls.Add(Me.btnRefreshVans)
        Me.pVanOpts.Controls.Add(Me.btnAssignVan)
        Me.pVanOpts.Dock = System.Windows.Forms.DockStyle.Right
        Me.pVanOpts.Location = New System.Drawing.Point(448, 0)
        Me.pVanOpts.Name = "pVanOpts"
        Me.pVanOpts.Size = New System.Drawing.Size(154, 160)
        Me.pVanOpts.TabIndex = 300
        '
        'btnRefreshVans
        '
        Me.btnRefreshVans.BackColor = System.Drawing.Color.White
        Me.btnRefreshVans.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshVans.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshVans.Image = CType(resources.GetObject("btnRefreshVans.Image"), System.Drawing.Image)
        Me.btnRefreshVans.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshVans.Location = New System.Drawing.Point(8, 88)
        Me.btnRefreshVans.Name = "btnRefreshVans"
        Me.btnRefreshVans.Size = New System.Drawing.Size(136, 32)
        Me.btnRefreshVans.TabIndex = 298
        Me.btnRefreshVans.TabStop = False
        Me.btnRefreshVans.Text = "Refresh List"
        Me.btnRefreshVans.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefreshVans.UseVisualStyleBackColor = False
        '
        'btnAssignVan
        '
        Me.btnAssignVan.BackColor = System.Drawing.Color.White
        Me.btnAssignVan.Enabled = False
        Me.btnAssignVan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAssignVan.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAssignVan.Image = CType(resources.GetObject("btnAssignVan.Image"), System.Drawing.Image)
        Me.btnAssignVan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAssignVan.Location = New System.Drawing.Point(8, 32)
        Me.btnAssignVan.Name = "btnAssignVan"
        Me.btnAssignVan.Size = New System.Drawing.Size(136, 48)
        Me.btnAssignVan.TabIndex = 299
        Me.btnAssignVan.TabStop = False
        Me.btnAssignVan.Text = "Assign Selected" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Van with Selected Routes"
        Me.btnAssignVan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAssignVan.UseVisualStyleBackColor = False
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter1.Location = New System.Drawing.Point(320, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(4, 562)
        Me.Splitter1.TabIndex = 300
        Me.Splitter1.TabStop = False
        '
        'pLeft
        '
        Me.pLeft.Controls.Add(Me.lviewScheduledRoutes)
        Me.pLeft.Controls.Add(Me.pLeftOpts)
        Me.pLeft.Controls.Add(Me.lblSchedRoute)
        Me.pLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pLeft.Location = New System.Drawing.Point(0, 0)
        Me.pLeft.Name = "pLeft"
        Me.pLeft.Size = New System.Drawing.Size(320, 562)
        Me.pLeft.TabIndex = 299
        '
        'lviewScheduledRoutes
        '
        Me.lviewScheduledRoutes.BackColor = System.Drawing.Color.MistyRose
        Me.lviewScheduledRoutes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewScheduledRoutes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader8, Me.ColumnHeader1, Me.ColumnHeader4})
        Me.lviewScheduledRoutes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewScheduledRoutes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewScheduledRoutes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewScheduledRoutes.FullRowSelect = True
        Me.lviewScheduledRoutes.GridLines = True
        Me.lviewScheduledRoutes.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewScheduledRoutes.HideSelection = False
        Me.lviewScheduledRoutes.Location = New System.Drawing.Point(0, 16)
        Me.lviewScheduledRoutes.Name = "lviewScheduledRoutes"
        Me.lviewScheduledRoutes.Size = New System.Drawing.Size(320, 456)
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
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "ROUTEID"
        Me.ColumnHeader4.Width = 0
        '
        'pLeftOpts
        '
        Me.pLeftOpts.Controls.Add(Me.chkboxIncDate)
        Me.pLeftOpts.Controls.Add(Me.cboxRouteNames)
        Me.pLeftOpts.Controls.Add(Me.Label6)
        Me.pLeftOpts.Controls.Add(Me.dtpTo)
        Me.pLeftOpts.Controls.Add(Me.Label5)
        Me.pLeftOpts.Controls.Add(Me.dtpFrom)
        Me.pLeftOpts.Controls.Add(Me.Label4)
        Me.pLeftOpts.Controls.Add(Me.btnRefreshSchedRoutes)
        Me.pLeftOpts.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pLeftOpts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pLeftOpts.Location = New System.Drawing.Point(0, 472)
        Me.pLeftOpts.Name = "pLeftOpts"
        Me.pLeftOpts.Size = New System.Drawing.Size(320, 90)
        Me.pLeftOpts.TabIndex = 295
        '
        'chkboxIncDate
        '
        Me.chkboxIncDate.Checked = True
        Me.chkboxIncDate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkboxIncDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxIncDate.ForeColor = System.Drawing.Color.Navy
        Me.chkboxIncDate.Location = New System.Drawing.Point(24, 48)
        Me.chkboxIncDate.Name = "chkboxIncDate"
        Me.chkboxIncDate.Size = New System.Drawing.Size(72, 32)
        Me.chkboxIncDate.TabIndex = 300
        Me.chkboxIncDate.Text = "Include Dates"
        Me.chkboxIncDate.UseVisualStyleBackColor = True
        '
        'cboxRouteNames
        '
        Me.cboxRouteNames.BackColor = System.Drawing.Color.MistyRose
        Me.cboxRouteNames.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboxRouteNames.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxRouteNames.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxRouteNames.FormattingEnabled = True
        Me.cboxRouteNames.Location = New System.Drawing.Point(8, 16)
        Me.cboxRouteNames.Name = "cboxRouteNames"
        Me.cboxRouteNames.Size = New System.Drawing.Size(176, 21)
        Me.cboxRouteNames.TabIndex = 299
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(8, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(176, 16)
        Me.Label6.TabIndex = 298
        Me.Label6.Text = "Show Scheduled Route Name"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpTo
        '
        Me.dtpTo.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTo.Location = New System.Drawing.Point(208, 56)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(104, 21)
        Me.dtpTo.TabIndex = 296
        Me.dtpTo.TabStop = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(216, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 16)
        Me.Label5.TabIndex = 297
        Me.Label5.Text = "Date To"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpFrom
        '
        Me.dtpFrom.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFrom.Location = New System.Drawing.Point(96, 56)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(104, 21)
        Me.dtpFrom.TabIndex = 294
        Me.dtpFrom.TabStop = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(104, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 16)
        Me.Label4.TabIndex = 295
        Me.Label4.Text = "Date From"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRefreshSchedRoutes
        '
        Me.btnRefreshSchedRoutes.BackColor = System.Drawing.Color.White
        Me.btnRefreshSchedRoutes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshSchedRoutes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshSchedRoutes.Image = CType(resources.GetObject("btnRefreshSchedRoutes.Image"), System.Drawing.Image)
        Me.btnRefreshSchedRoutes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshSchedRoutes.Location = New System.Drawing.Point(200, 8)
        Me.btnRefreshSchedRoutes.Name = "btnRefreshSchedRoutes"
        Me.btnRefreshSchedRoutes.Size = New System.Drawing.Size(112, 32)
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
        Me.lblSchedRoute.Size = New System.Drawing.Size(320, 16)
        Me.lblSchedRoute.TabIndex = 294
        Me.lblSchedRoute.Text = "Scheduled Routes"
        Me.lblSchedRoute.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tRefreshLists
        '
        Me.tRefreshLists.Enabled = True
        Me.tRefreshLists.Interval = 300000
        '
        'frmDispAssignVan
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(928, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDispAssignVan"
        Me.Text = "frmDispAssignVan"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pAssignments.ResumeLayout(False)
        Me.pAssignmentOpts.ResumeLayout(False)
        Me.pVans.ResumeLayout(False)
        Me.pVanOpts.ResumeLayout(False)
        Me.pLeft.ResumeLayout(False)
        Me.pLeftOpts.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
