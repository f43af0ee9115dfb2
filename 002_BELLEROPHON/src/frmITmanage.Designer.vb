<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmITmanage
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents lblPerOverdue As System.Windows.Forms.Label
    Friend WithEvents lblPerOnTime As System.Windows.Forms.Label
    Friend WithEvents lblTotOverdue As System.Windows.Forms.Label
    Friend WithEvents lblTotNotComp As System.Windows.Forms.Label
    Friend WithEvents lblTotComp As System.Windows.Forms.Label
    Friend WithEvents lblTotJobs As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnThisMonth As System.Windows.Forms.Button
    Friend WithEvents btnBackMonth As System.Windows.Forms.Button
    Friend WithEvents btnForwardMonth As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboxITPeople As System.Windows.Forms.ComboBox
    Friend WithEvents lviewData As System.Windows.Forms.ListView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents pSummary As System.Windows.Forms.Panel
    Friend WithEvents pDetails As System.Windows.Forms.Panel
    Friend WithEvents pGraph As System.Windows.Forms.Panel
    Friend WithEvents lblGraph As System.Windows.Forms.Label
    Friend WithEvents lblSummary As System.Windows.Forms.Label
    Friend WithEvents pOptions As System.Windows.Forms.Panel
    Friend WithEvents pGraphOpts As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmITmanage))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.pSummary = New System.Windows.Forms.Panel
        Me.lviewData = New System.Windows.Forms.ListView
        Me.pGraph = New System.Windows.Forms.Panel
        Me.pGraphOpts = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblGraph = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pDetails = New System.Windows.Forms.Panel
        Me.pOptions = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.btnThisMonth = New System.Windows.Forms.Button
        Me.btnForwardMonth = New System.Windows.Forms.Button
        Me.btnBackMonth = New System.Windows.Forms.Button
        Me.lblSummary = New System.Windows.Forms.Label
        Me.lblPerOverdue = New System.Windows.Forms.Label
        Me.lblPerOnTime = New System.Windows.Forms.Label
        Me.lblTotOverdue = New System.Windows.Forms.Label
        Me.lblTotNotComp = New System.Windows.Forms.Label
        Me.lblTotComp = New System.Windows.Forms.Label
        Me.lblTotJobs = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.cboxITPeople = New System.Windows.Forms.ComboBox
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pSummary.SuspendLayout()
        Me.pGraph.SuspendLayout()
        Me.pGraphOpts.SuspendLayout()
        Me.pDetails.SuspendLayout()
        Me.pOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(744, 20)
        Me.pTop.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(742, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "IT HelpDesk Management"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(744, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.pSummary)
        Me.pMain.Controls.Add(Me.pGraph)
        Me.pMain.Controls.Add(Me.pDetails)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(744, 540)
        Me.pMain.TabIndex = 30
        '
        'pSummary
        '
        Me.pSummary.BackColor = System.Drawing.Color.Transparent
        Me.pSummary.Controls.Add(Me.lviewData)
        Me.pSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pSummary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pSummary.Location = New System.Drawing.Point(0, 168)
        Me.pSummary.Name = "pSummary"
        Me.pSummary.Size = New System.Drawing.Size(742, 122)
        Me.pSummary.TabIndex = 0
        '
        'lviewData
        '
        Me.lviewData.AllowColumnReorder = True
        Me.lviewData.BackColor = System.Drawing.Color.Honeydew
        Me.lviewData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lviewData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewData.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewData.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewData.FullRowSelect = True
        Me.lviewData.GridLines = True
        Me.lviewData.Location = New System.Drawing.Point(0, 0)
        Me.lviewData.MultiSelect = False
        Me.lviewData.Name = "lviewData"
        Me.lviewData.Size = New System.Drawing.Size(742, 122)
        Me.lviewData.TabIndex = 17
        Me.lviewData.TabStop = False
        Me.lviewData.UseCompatibleStateImageBehavior = False
        Me.lviewData.View = System.Windows.Forms.View.Details
        '
        'pGraph
        '
        Me.pGraph.Controls.Add(Me.pGraphOpts)
        Me.pGraph.Controls.Add(Me.lblGraph)
        Me.pGraph.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pGraph.Location = New System.Drawing.Point(0, 290)
        Me.pGraph.Name = "pGraph"
        Me.pGraph.Size = New System.Drawing.Size(742, 248)
        Me.pGraph.TabIndex = 30
        '
        'pGraphOpts
        '
        Me.pGraphOpts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pGraphOpts.Controls.Add(Me.Label5)
        Me.pGraphOpts.Dock = System.Windows.Forms.DockStyle.Right
        Me.pGraphOpts.Location = New System.Drawing.Point(462, 16)
        Me.pGraphOpts.Name = "pGraphOpts"
        Me.pGraphOpts.Size = New System.Drawing.Size(280, 232)
        Me.pGraphOpts.TabIndex = 30
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(278, 16)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "Graph Options"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGraph
        '
        Me.lblGraph.BackColor = System.Drawing.Color.White
        Me.lblGraph.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblGraph.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGraph.ForeColor = System.Drawing.Color.Black
        Me.lblGraph.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGraph.ImageIndex = 4
        Me.lblGraph.ImageList = Me.ImageList1
        Me.lblGraph.Location = New System.Drawing.Point(0, 0)
        Me.lblGraph.Name = "lblGraph"
        Me.lblGraph.Size = New System.Drawing.Size(742, 16)
        Me.lblGraph.TabIndex = 29
        Me.lblGraph.Text = "Graph"
        Me.lblGraph.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        '
        'pDetails
        '
        Me.pDetails.BackColor = System.Drawing.Color.Transparent
        Me.pDetails.Controls.Add(Me.pOptions)
        Me.pDetails.Controls.Add(Me.lblSummary)
        Me.pDetails.Controls.Add(Me.lblPerOverdue)
        Me.pDetails.Controls.Add(Me.lblPerOnTime)
        Me.pDetails.Controls.Add(Me.lblTotOverdue)
        Me.pDetails.Controls.Add(Me.lblTotNotComp)
        Me.pDetails.Controls.Add(Me.lblTotComp)
        Me.pDetails.Controls.Add(Me.lblTotJobs)
        Me.pDetails.Controls.Add(Me.Label12)
        Me.pDetails.Controls.Add(Me.Label11)
        Me.pDetails.Controls.Add(Me.Label10)
        Me.pDetails.Controls.Add(Me.Label9)
        Me.pDetails.Controls.Add(Me.Label8)
        Me.pDetails.Controls.Add(Me.Label7)
        Me.pDetails.Controls.Add(Me.lblName)
        Me.pDetails.Controls.Add(Me.cboxITPeople)
        Me.pDetails.Dock = System.Windows.Forms.DockStyle.Top
        Me.pDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pDetails.Location = New System.Drawing.Point(0, 0)
        Me.pDetails.Name = "pDetails"
        Me.pDetails.Size = New System.Drawing.Size(742, 168)
        Me.pDetails.TabIndex = 29
        '
        'pOptions
        '
        Me.pOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pOptions.Controls.Add(Me.Label4)
        Me.pOptions.Controls.Add(Me.dtpTo)
        Me.pOptions.Controls.Add(Me.Label2)
        Me.pOptions.Controls.Add(Me.Label3)
        Me.pOptions.Controls.Add(Me.dtpFrom)
        Me.pOptions.Controls.Add(Me.btnThisMonth)
        Me.pOptions.Controls.Add(Me.btnForwardMonth)
        Me.pOptions.Controls.Add(Me.btnBackMonth)
        Me.pOptions.Dock = System.Windows.Forms.DockStyle.Right
        Me.pOptions.Location = New System.Drawing.Point(462, 16)
        Me.pOptions.Name = "pOptions"
        Me.pOptions.Size = New System.Drawing.Size(280, 136)
        Me.pOptions.TabIndex = 73
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.ImageIndex = 5
        Me.Label4.ImageList = Me.ImageList1
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(278, 16)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "Date Filter"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpTo
        '
        Me.dtpTo.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTo.Location = New System.Drawing.Point(160, 48)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(112, 23)
        Me.dtpTo.TabIndex = 22
        Me.dtpTo.TabStop = False
        Me.dtpTo.Value = New Date(2005, 4, 4, 14, 8, 43, 452)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(160, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 16)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "To"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(16, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 16)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "From"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpFrom
        '
        Me.dtpFrom.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFrom.Location = New System.Drawing.Point(16, 48)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(112, 23)
        Me.dtpFrom.TabIndex = 19
        Me.dtpFrom.TabStop = False
        Me.dtpFrom.Value = New Date(2005, 4, 4, 14, 8, 43, 467)
        '
        'btnThisMonth
        '
        Me.btnThisMonth.BackColor = System.Drawing.Color.White
        Me.btnThisMonth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnThisMonth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnThisMonth.Location = New System.Drawing.Point(104, 80)
        Me.btnThisMonth.Name = "btnThisMonth"
        Me.btnThisMonth.Size = New System.Drawing.Size(80, 32)
        Me.btnThisMonth.TabIndex = 27
        Me.btnThisMonth.TabStop = False
        Me.btnThisMonth.Text = "This Month"
        Me.btnThisMonth.UseVisualStyleBackColor = False
        '
        'btnForwardMonth
        '
        Me.btnForwardMonth.BackColor = System.Drawing.Color.White
        Me.btnForwardMonth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForwardMonth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnForwardMonth.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnForwardMonth.ImageIndex = 1
        Me.btnForwardMonth.ImageList = Me.ImageList1
        Me.btnForwardMonth.Location = New System.Drawing.Point(192, 80)
        Me.btnForwardMonth.Name = "btnForwardMonth"
        Me.btnForwardMonth.Size = New System.Drawing.Size(80, 32)
        Me.btnForwardMonth.TabIndex = 25
        Me.btnForwardMonth.TabStop = False
        Me.btnForwardMonth.Text = "1 Month"
        Me.btnForwardMonth.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnForwardMonth.UseVisualStyleBackColor = False
        '
        'btnBackMonth
        '
        Me.btnBackMonth.BackColor = System.Drawing.Color.White
        Me.btnBackMonth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBackMonth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBackMonth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBackMonth.ImageIndex = 0
        Me.btnBackMonth.ImageList = Me.ImageList1
        Me.btnBackMonth.Location = New System.Drawing.Point(16, 80)
        Me.btnBackMonth.Name = "btnBackMonth"
        Me.btnBackMonth.Size = New System.Drawing.Size(80, 32)
        Me.btnBackMonth.TabIndex = 26
        Me.btnBackMonth.TabStop = False
        Me.btnBackMonth.Text = "1 Month"
        Me.btnBackMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBackMonth.UseVisualStyleBackColor = False
        '
        'lblSummary
        '
        Me.lblSummary.BackColor = System.Drawing.Color.White
        Me.lblSummary.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSummary.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSummary.ForeColor = System.Drawing.Color.Black
        Me.lblSummary.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSummary.ImageIndex = 3
        Me.lblSummary.ImageList = Me.ImageList1
        Me.lblSummary.Location = New System.Drawing.Point(0, 152)
        Me.lblSummary.Name = "lblSummary"
        Me.lblSummary.Size = New System.Drawing.Size(742, 16)
        Me.lblSummary.TabIndex = 72
        Me.lblSummary.Text = "Summary Table"
        Me.lblSummary.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPerOverdue
        '
        Me.lblPerOverdue.BackColor = System.Drawing.Color.MistyRose
        Me.lblPerOverdue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPerOverdue.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerOverdue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPerOverdue.Location = New System.Drawing.Point(352, 112)
        Me.lblPerOverdue.Name = "lblPerOverdue"
        Me.lblPerOverdue.Size = New System.Drawing.Size(72, 24)
        Me.lblPerOverdue.TabIndex = 71
        Me.lblPerOverdue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPerOnTime
        '
        Me.lblPerOnTime.BackColor = System.Drawing.Color.MistyRose
        Me.lblPerOnTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPerOnTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerOnTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPerOnTime.Location = New System.Drawing.Point(352, 72)
        Me.lblPerOnTime.Name = "lblPerOnTime"
        Me.lblPerOnTime.Size = New System.Drawing.Size(72, 24)
        Me.lblPerOnTime.TabIndex = 70
        Me.lblPerOnTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotOverdue
        '
        Me.lblTotOverdue.BackColor = System.Drawing.Color.MistyRose
        Me.lblTotOverdue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotOverdue.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotOverdue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTotOverdue.Location = New System.Drawing.Point(352, 32)
        Me.lblTotOverdue.Name = "lblTotOverdue"
        Me.lblTotOverdue.Size = New System.Drawing.Size(80, 24)
        Me.lblTotOverdue.TabIndex = 69
        Me.lblTotOverdue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotNotComp
        '
        Me.lblTotNotComp.BackColor = System.Drawing.Color.MistyRose
        Me.lblTotNotComp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotNotComp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotNotComp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTotNotComp.Location = New System.Drawing.Point(152, 112)
        Me.lblTotNotComp.Name = "lblTotNotComp"
        Me.lblTotNotComp.Size = New System.Drawing.Size(80, 24)
        Me.lblTotNotComp.TabIndex = 68
        Me.lblTotNotComp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotComp
        '
        Me.lblTotComp.BackColor = System.Drawing.Color.MistyRose
        Me.lblTotComp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotComp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotComp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTotComp.Location = New System.Drawing.Point(152, 72)
        Me.lblTotComp.Name = "lblTotComp"
        Me.lblTotComp.Size = New System.Drawing.Size(80, 24)
        Me.lblTotComp.TabIndex = 67
        Me.lblTotComp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotJobs
        '
        Me.lblTotJobs.BackColor = System.Drawing.Color.MistyRose
        Me.lblTotJobs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotJobs.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotJobs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTotJobs.Location = New System.Drawing.Point(152, 32)
        Me.lblTotJobs.Name = "lblTotJobs"
        Me.lblTotJobs.Size = New System.Drawing.Size(80, 24)
        Me.lblTotJobs.TabIndex = 66
        Me.lblTotJobs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(240, 120)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(109, 16)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "% Overdue"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(240, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(112, 32)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "% Completed on Time"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(240, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(112, 16)
        Me.Label10.TabIndex = 33
        Me.Label10.Text = "Total Overdue"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(16, 120)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(136, 16)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "Total Not Complete"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(40, 80)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 16)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Total Completed"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(72, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 16)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "Total Jobs"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.White
        Me.lblName.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.Black
        Me.lblName.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblName.ImageIndex = 2
        Me.lblName.ImageList = Me.ImageList1
        Me.lblName.Location = New System.Drawing.Point(0, 0)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(742, 16)
        Me.lblName.TabIndex = 29
        Me.lblName.Text = "Individual Overall Details"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboxITPeople
        '
        Me.cboxITPeople.BackColor = System.Drawing.Color.Honeydew
        Me.cboxITPeople.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxITPeople.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxITPeople.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxITPeople.ItemHeight = 16
        Me.cboxITPeople.Location = New System.Drawing.Point(8, 32)
        Me.cboxITPeople.Name = "cboxITPeople"
        Me.cboxITPeople.Size = New System.Drawing.Size(48, 24)
        Me.cboxITPeople.TabIndex = 21
        Me.cboxITPeople.Visible = False
        '
        'frmITmanage
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(744, 568)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmITmanage"
        Me.Text = "frmITmanage"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pSummary.ResumeLayout(False)
        Me.pGraph.ResumeLayout(False)
        Me.pGraphOpts.ResumeLayout(False)
        Me.pDetails.ResumeLayout(False)
        Me.pOptions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
