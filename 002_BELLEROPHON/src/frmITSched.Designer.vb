Partial Class frmITSched
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents pOptions As System.Windows.Forms.Panel
    Friend WithEvents pLeft As System.Windows.Forms.Panel
    Friend WithEvents pSched As System.Windows.Forms.Panel
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents cboxGivenTo As System.Windows.Forms.ComboBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents dtpJumpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents ITSched As BELLEROPHON.Scheduler
    Friend WithEvents btnFWeek As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnBWeek As System.Windows.Forms.Button
    Friend WithEvents btnFMonth As System.Windows.Forms.Button
    Friend WithEvents btnBMonth As System.Windows.Forms.Button
    Friend WithEvents lviewJobs As System.Windows.Forms.ListView
    Friend WithEvents lblJobStats As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents cboxStatus As System.Windows.Forms.ComboBox
    Friend WithEvents btnRefreshSched As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmITSched))
        Me.pTop = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Splitter4 = New System.Windows.Forms.Splitter()
        Me.pMain = New System.Windows.Forms.Panel()
        Me.pSched = New System.Windows.Forms.Panel()
        Me.btnBMonth = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnFMonth = New System.Windows.Forms.Button()
        Me.btnFWeek = New System.Windows.Forms.Button()
        Me.btnBWeek = New System.Windows.Forms.Button()
        Me.ITSched = New BELLEROPHON.Scheduler()
        Me.pLeft = New System.Windows.Forms.Panel()
        Me.lviewJobs = New System.Windows.Forms.ListView()
        Me.lblJobStats = New System.Windows.Forms.Label()
        Me.pOptions = New System.Windows.Forms.Panel()
        Me.btnRefreshSched = New System.Windows.Forms.Button()
        Me.cboxStatus = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.dtpJumpTo = New System.Windows.Forms.DateTimePicker()
        Me.cboxGivenTo = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pSched.SuspendLayout()
        Me.pLeft.SuspendLayout()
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
        Me.pTop.Size = New System.Drawing.Size(816, 20)
        Me.pTop.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(814, 20)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "IT HelpDesk Scheduler"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(816, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.pSched)
        Me.pMain.Controls.Add(Me.pLeft)
        Me.pMain.Controls.Add(Me.pOptions)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(816, 540)
        Me.pMain.TabIndex = 30
        '
        'pSched
        '
        Me.pSched.Controls.Add(Me.btnBMonth)
        Me.pSched.Controls.Add(Me.btnFMonth)
        Me.pSched.Controls.Add(Me.btnFWeek)
        Me.pSched.Controls.Add(Me.btnBWeek)
        Me.pSched.Controls.Add(Me.ITSched)
        Me.pSched.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pSched.Location = New System.Drawing.Point(232, 48)
        Me.pSched.Name = "pSched"
        Me.pSched.Size = New System.Drawing.Size(582, 490)
        Me.pSched.TabIndex = 2
        '
        'btnBMonth
        '
        Me.btnBMonth.BackColor = System.Drawing.Color.White
        Me.btnBMonth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBMonth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBMonth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBMonth.ImageIndex = 1
        Me.btnBMonth.ImageList = Me.ImageList1
        Me.btnBMonth.Location = New System.Drawing.Point(0, 0)
        Me.btnBMonth.Name = "btnBMonth"
        Me.btnBMonth.Size = New System.Drawing.Size(80, 24)
        Me.btnBMonth.TabIndex = 85
        Me.btnBMonth.Text = "1 Month"
        Me.btnBMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBMonth.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        '
        'btnFMonth
        '
        Me.btnFMonth.BackColor = System.Drawing.Color.White
        Me.btnFMonth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFMonth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFMonth.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFMonth.ImageIndex = 0
        Me.btnFMonth.ImageList = Me.ImageList1
        Me.btnFMonth.Location = New System.Drawing.Point(408, 0)
        Me.btnFMonth.Name = "btnFMonth"
        Me.btnFMonth.Size = New System.Drawing.Size(80, 24)
        Me.btnFMonth.TabIndex = 84
        Me.btnFMonth.Text = "1 Month"
        Me.btnFMonth.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFMonth.UseVisualStyleBackColor = False
        '
        'btnFWeek
        '
        Me.btnFWeek.BackColor = System.Drawing.Color.White
        Me.btnFWeek.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFWeek.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFWeek.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFWeek.ImageIndex = 0
        Me.btnFWeek.ImageList = Me.ImageList1
        Me.btnFWeek.Location = New System.Drawing.Point(336, 0)
        Me.btnFWeek.Name = "btnFWeek"
        Me.btnFWeek.Size = New System.Drawing.Size(72, 24)
        Me.btnFWeek.TabIndex = 83
        Me.btnFWeek.Text = "1 Week"
        Me.btnFWeek.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFWeek.UseVisualStyleBackColor = False
        '
        'btnBWeek
        '
        Me.btnBWeek.BackColor = System.Drawing.Color.White
        Me.btnBWeek.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBWeek.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBWeek.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBWeek.ImageIndex = 1
        Me.btnBWeek.ImageList = Me.ImageList1
        Me.btnBWeek.Location = New System.Drawing.Point(80, 0)
        Me.btnBWeek.Name = "btnBWeek"
        Me.btnBWeek.Size = New System.Drawing.Size(72, 24)
        Me.btnBWeek.TabIndex = 84
        Me.btnBWeek.Text = "1 Week"
        Me.btnBWeek.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBWeek.UseVisualStyleBackColor = False
        '
        'ITSched
        '
        Me.ITSched.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ITSched.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ITSched.ForeColor = System.Drawing.Color.Olive
        Me.ITSched.Location = New System.Drawing.Point(0, 0)
        Me.ITSched.Name = "ITSched"
        Me.ITSched.Size = New System.Drawing.Size(582, 490)
        Me.ITSched.TabIndex = 1
        '
        'pLeft
        '
        Me.pLeft.Controls.Add(Me.lviewJobs)
        Me.pLeft.Controls.Add(Me.lblJobStats)
        Me.pLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pLeft.Location = New System.Drawing.Point(0, 48)
        Me.pLeft.Name = "pLeft"
        Me.pLeft.Size = New System.Drawing.Size(232, 490)
        Me.pLeft.TabIndex = 1
        '
        'lviewJobs
        '
        Me.lviewJobs.AllowColumnReorder = True
        Me.lviewJobs.BackColor = System.Drawing.Color.Honeydew
        Me.lviewJobs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lviewJobs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewJobs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewJobs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewJobs.FullRowSelect = True
        Me.lviewJobs.GridLines = True
        Me.lviewJobs.Location = New System.Drawing.Point(0, 20)
        Me.lviewJobs.MultiSelect = False
        Me.lviewJobs.Name = "lviewJobs"
        Me.lviewJobs.Size = New System.Drawing.Size(232, 470)
        Me.lviewJobs.TabIndex = 17
        Me.lviewJobs.TabStop = False
        Me.lviewJobs.UseCompatibleStateImageBehavior = False
        Me.lviewJobs.View = System.Windows.Forms.View.Details
        '
        'lblJobStats
        '
        Me.lblJobStats.BackColor = System.Drawing.Color.White
        Me.lblJobStats.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJobStats.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblJobStats.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJobStats.ForeColor = System.Drawing.Color.Black
        Me.lblJobStats.Location = New System.Drawing.Point(0, 0)
        Me.lblJobStats.Name = "lblJobStats"
        Me.lblJobStats.Size = New System.Drawing.Size(232, 20)
        Me.lblJobStats.TabIndex = 79
        Me.lblJobStats.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pOptions
        '
        Me.pOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pOptions.Controls.Add(Me.btnRefreshSched)
        Me.pOptions.Controls.Add(Me.cboxStatus)
        Me.pOptions.Controls.Add(Me.Label39)
        Me.pOptions.Controls.Add(Me.Label41)
        Me.pOptions.Controls.Add(Me.dtpJumpTo)
        Me.pOptions.Controls.Add(Me.cboxGivenTo)
        Me.pOptions.Controls.Add(Me.Label38)
        Me.pOptions.Dock = System.Windows.Forms.DockStyle.Top
        Me.pOptions.Location = New System.Drawing.Point(0, 0)
        Me.pOptions.Name = "pOptions"
        Me.pOptions.Size = New System.Drawing.Size(814, 48)
        Me.pOptions.TabIndex = 0
        '
        'btnRefreshSched
        '
        Me.btnRefreshSched.BackColor = System.Drawing.Color.White
        Me.btnRefreshSched.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshSched.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshSched.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshSched.Location = New System.Drawing.Point(736, 6)
        Me.btnRefreshSched.Name = "btnRefreshSched"
        Me.btnRefreshSched.Size = New System.Drawing.Size(72, 34)
        Me.btnRefreshSched.TabIndex = 85
        Me.btnRefreshSched.Text = "Refresh Scheduler"
        Me.btnRefreshSched.UseVisualStyleBackColor = False
        '
        'cboxStatus
        '
        Me.cboxStatus.BackColor = System.Drawing.Color.Honeydew
        Me.cboxStatus.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxStatus.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxStatus.Location = New System.Drawing.Point(340, 12)
        Me.cboxStatus.MaxLength = 25
        Me.cboxStatus.Name = "cboxStatus"
        Me.cboxStatus.Size = New System.Drawing.Size(192, 24)
        Me.cboxStatus.TabIndex = 80
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Navy
        Me.Label39.Location = New System.Drawing.Point(280, 18)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(58, 16)
        Me.Label39.TabIndex = 79
        Me.Label39.Text = "Status"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Navy
        Me.Label41.Location = New System.Drawing.Point(544, 18)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(64, 16)
        Me.Label41.TabIndex = 78
        Me.Label41.Text = "Jump To"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpJumpTo
        '
        Me.dtpJumpTo.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpJumpTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpJumpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpJumpTo.Location = New System.Drawing.Point(612, 12)
        Me.dtpJumpTo.Name = "dtpJumpTo"
        Me.dtpJumpTo.Size = New System.Drawing.Size(112, 23)
        Me.dtpJumpTo.TabIndex = 77
        Me.dtpJumpTo.TabStop = False
        '
        'cboxGivenTo
        '
        Me.cboxGivenTo.BackColor = System.Drawing.Color.Honeydew
        Me.cboxGivenTo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxGivenTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxGivenTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxGivenTo.Location = New System.Drawing.Point(72, 12)
        Me.cboxGivenTo.Name = "cboxGivenTo"
        Me.cboxGivenTo.Size = New System.Drawing.Size(200, 24)
        Me.cboxGivenTo.TabIndex = 48
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Navy
        Me.Label38.Location = New System.Drawing.Point(8, 18)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(64, 16)
        Me.Label38.TabIndex = 47
        Me.Label38.Text = "Given To"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmITSched
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(816, 568)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmITSched"
        Me.Text = "frmITSched"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pSched.ResumeLayout(False)
        Me.pLeft.ResumeLayout(False)
        Me.pOptions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
