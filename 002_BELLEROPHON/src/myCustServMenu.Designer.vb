<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myCustServMenu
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
    Friend WithEvents btnCustServSched As System.Windows.Forms.Button
    Friend WithEvents btnCustServMaint As System.Windows.Forms.Button
    Friend WithEvents lviewSummary As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents cmsSummary As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyListInfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCustServManage As System.Windows.Forms.Button
    Friend WithEvents iListBig As System.Windows.Forms.ImageList
    Friend WithEvents iListSmall As System.Windows.Forms.ImageList

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(myCustServMenu))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.pMain = New System.Windows.Forms.Panel
        Me.tcCustServMain = New System.Windows.Forms.TabControl
        Me.tpCustServMain = New System.Windows.Forms.TabPage
        Me.pCenter = New System.Windows.Forms.Panel
        Me.lviewSummary = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.cmsSummary = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyListInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lblHeading = New System.Windows.Forms.Label
        Me.iListSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.btnCustServSched = New System.Windows.Forms.Button
        Me.iListBig = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCustServMaint = New System.Windows.Forms.Button
        Me.btnCustServLog = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnCustServManage = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.tcCustServMain.SuspendLayout()
        Me.tpCustServMain.SuspendLayout()
        Me.pCenter.SuspendLayout()
        Me.cmsSummary.SuspendLayout()
        Me.Panel5.SuspendLayout()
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
        Me.Label1.Text = "Customer Services Module"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.Controls.Add(Me.tcCustServMain)
        Me.pMain.Controls.Add(Me.Panel5)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 20)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(928, 572)
        Me.pMain.TabIndex = 30
        '
        'tcCustServMain
        '
        Me.tcCustServMain.Controls.Add(Me.tpCustServMain)
        Me.tcCustServMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcCustServMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcCustServMain.ImageList = Me.iListSmall
        Me.tcCustServMain.Location = New System.Drawing.Point(0, 56)
        Me.tcCustServMain.Name = "tcCustServMain"
        Me.tcCustServMain.SelectedIndex = 0
        Me.tcCustServMain.Size = New System.Drawing.Size(928, 516)
        Me.tcCustServMain.TabIndex = 40
        '
        'tpCustServMain
        '
        Me.tpCustServMain.Controls.Add(Me.pCenter)
        Me.tpCustServMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpCustServMain.ImageIndex = 4
        Me.tpCustServMain.Location = New System.Drawing.Point(4, 23)
        Me.tpCustServMain.Name = "tpCustServMain"
        Me.tpCustServMain.Size = New System.Drawing.Size(920, 489)
        Me.tpCustServMain.TabIndex = 0
        Me.tpCustServMain.Text = "Customer Services Main"
        Me.tpCustServMain.UseVisualStyleBackColor = True
        '
        'pCenter
        '
        Me.pCenter.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.pCenter.Controls.Add(Me.lviewSummary)
        Me.pCenter.Controls.Add(Me.lblHeading)
        Me.pCenter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pCenter.Location = New System.Drawing.Point(0, 0)
        Me.pCenter.Name = "pCenter"
        Me.pCenter.Size = New System.Drawing.Size(920, 489)
        Me.pCenter.TabIndex = 3
        '
        'lviewSummary
        '
        Me.lviewSummary.AllowColumnReorder = True
        Me.lviewSummary.BackColor = System.Drawing.Color.Honeydew
        Me.lviewSummary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lviewSummary.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lviewSummary.ContextMenuStrip = Me.cmsSummary
        Me.lviewSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewSummary.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewSummary.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewSummary.FullRowSelect = True
        Me.lviewSummary.GridLines = True
        Me.lviewSummary.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewSummary.HideSelection = False
        Me.lviewSummary.Location = New System.Drawing.Point(0, 24)
        Me.lviewSummary.MultiSelect = False
        Me.lviewSummary.Name = "lviewSummary"
        Me.lviewSummary.Size = New System.Drawing.Size(920, 465)
        Me.lviewSummary.TabIndex = 18
        Me.lviewSummary.TabStop = False
        Me.lviewSummary.UseCompatibleStateImageBehavior = False
        Me.lviewSummary.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Summary Description"
        Me.ColumnHeader1.Width = 450
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Value"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 120
        '
        'cmsSummary
        '
        Me.cmsSummary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyListInfoToolStripMenuItem})
        Me.cmsSummary.Name = "cmsSummary"
        Me.cmsSummary.Size = New System.Drawing.Size(190, 26)
        '
        'CopyListInfoToolStripMenuItem
        '
        Me.CopyListInfoToolStripMenuItem.Name = "CopyListInfoToolStripMenuItem"
        Me.CopyListInfoToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.CopyListInfoToolStripMenuItem.Text = "Copy List Information"
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.Color.Transparent
        Me.lblHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeading.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.Firebrick
        Me.lblHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(920, 24)
        Me.lblHeading.TabIndex = 22
        Me.lblHeading.Text = "** Please Remember to Close Jobs When Completed **"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'iListSmall
        '
        Me.iListSmall.ImageStream = CType(resources.GetObject("iListSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.iListSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.iListSmall.Images.SetKeyName(0, "")
        Me.iListSmall.Images.SetKeyName(1, "")
        Me.iListSmall.Images.SetKeyName(2, "")
        Me.iListSmall.Images.SetKeyName(3, "1050-5.ico")
        Me.iListSmall.Images.SetKeyName(4, "Copy of User-1.ico")
        Me.iListSmall.Images.SetKeyName(5, "Maintenance_32.ico")
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel5.Controls.Add(Me.btnCustServSched)
        Me.Panel5.Controls.Add(Me.btnCustServMaint)
        Me.Panel5.Controls.Add(Me.btnCustServLog)
        Me.Panel5.Controls.Add(Me.Panel2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(928, 56)
        Me.Panel5.TabIndex = 39
        '
        'btnCustServSched
        '
        Me.btnCustServSched.BackColor = System.Drawing.Color.White
        Me.btnCustServSched.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCustServSched.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustServSched.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCustServSched.ImageIndex = 2
        Me.btnCustServSched.ImageList = Me.iListBig
        Me.btnCustServSched.Location = New System.Drawing.Point(312, 8)
        Me.btnCustServSched.Name = "btnCustServSched"
        Me.btnCustServSched.Size = New System.Drawing.Size(160, 40)
        Me.btnCustServSched.TabIndex = 50
        Me.btnCustServSched.Text = "Customer Services" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Log Scheduler"
        Me.btnCustServSched.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCustServSched.UseVisualStyleBackColor = False
        '
        'iListBig
        '
        Me.iListBig.ImageStream = CType(resources.GetObject("iListBig.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.iListBig.TransparentColor = System.Drawing.Color.Transparent
        Me.iListBig.Images.SetKeyName(0, "")
        Me.iListBig.Images.SetKeyName(1, "")
        Me.iListBig.Images.SetKeyName(2, "")
        Me.iListBig.Images.SetKeyName(3, "Maintenance_32.ico")
        Me.iListBig.Images.SetKeyName(4, "1050-5.ico")
        '
        'btnCustServMaint
        '
        Me.btnCustServMaint.BackColor = System.Drawing.Color.White
        Me.btnCustServMaint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCustServMaint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustServMaint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCustServMaint.ImageIndex = 1
        Me.btnCustServMaint.ImageList = Me.iListBig
        Me.btnCustServMaint.Location = New System.Drawing.Point(144, 8)
        Me.btnCustServMaint.Name = "btnCustServMaint"
        Me.btnCustServMaint.Size = New System.Drawing.Size(160, 40)
        Me.btnCustServMaint.TabIndex = 49
        Me.btnCustServMaint.Text = "Customer Services" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Log Maintenance"
        Me.btnCustServMaint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCustServMaint.UseVisualStyleBackColor = False
        '
        'btnCustServLog
        '
        Me.btnCustServLog.BackColor = System.Drawing.Color.White
        Me.btnCustServLog.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCustServLog.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustServLog.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCustServLog.ImageIndex = 4
        Me.btnCustServLog.ImageList = Me.iListBig
        Me.btnCustServLog.Location = New System.Drawing.Point(8, 8)
        Me.btnCustServLog.Name = "btnCustServLog"
        Me.btnCustServLog.Size = New System.Drawing.Size(128, 40)
        Me.btnCustServLog.TabIndex = 30
        Me.btnCustServLog.Text = "Customer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Services Log"
        Me.btnCustServLog.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCustServLog.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.btnCustServManage)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(760, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(168, 56)
        Me.Panel2.TabIndex = 48
        '
        'btnCustServManage
        '
        Me.btnCustServManage.BackColor = System.Drawing.Color.White
        Me.btnCustServManage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCustServManage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustServManage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCustServManage.ImageIndex = 3
        Me.btnCustServManage.ImageList = Me.iListBig
        Me.btnCustServManage.Location = New System.Drawing.Point(4, 8)
        Me.btnCustServManage.Name = "btnCustServManage"
        Me.btnCustServManage.Size = New System.Drawing.Size(160, 40)
        Me.btnCustServManage.TabIndex = 51
        Me.btnCustServManage.Text = "Customer Services" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Management"
        Me.btnCustServManage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCustServManage.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'myCustServMenu
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(928, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "myCustServMenu"
        Me.Text = "myCustServMenu"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.tcCustServMain.ResumeLayout(False)
        Me.tpCustServMain.ResumeLayout(False)
        Me.pCenter.ResumeLayout(False)
        Me.cmsSummary.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnCustServLog As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents tcCustServMain As System.Windows.Forms.TabControl
    Friend WithEvents tpCustServMain As System.Windows.Forms.TabPage
    Friend WithEvents pCenter As System.Windows.Forms.Panel
    Friend WithEvents pMain As System.Windows.Forms.Panel
End Class
