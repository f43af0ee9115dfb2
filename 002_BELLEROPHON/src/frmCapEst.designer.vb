<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCapEst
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
    Friend WithEvents btForward As System.Windows.Forms.Button
    Friend WithEvents btBack As System.Windows.Forms.Button
    Friend WithEvents btThisWeek As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents schedEst As BELLEROPHON.Scheduler
    Friend WithEvents pNavigate As System.Windows.Forms.Panel
    Friend WithEvents btnRefreshSched As System.Windows.Forms.Button
    Friend WithEvents pMain As System.Windows.Forms.Panel
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.pNavigate = New System.Windows.Forms.Panel
        Me.btThisWeek = New System.Windows.Forms.Button
        Me.btForward = New System.Windows.Forms.Button
        Me.btBack = New System.Windows.Forms.Button
        Me.btnRefreshSched = New System.Windows.Forms.Button
        Me.schedEst = New BELLEROPHON.Scheduler
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pNavigate.SuspendLayout()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(720, 20)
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
        Me.Label1.Size = New System.Drawing.Size(718, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Capacity Forecast"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(720, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.SplitContainer1)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(720, 540)
        Me.pMain.TabIndex = 30
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.pNavigate)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.schedEst)
        Me.SplitContainer1.Size = New System.Drawing.Size(718, 538)
        Me.SplitContainer1.SplitterDistance = 34
        Me.SplitContainer1.TabIndex = 0
        '
        'pNavigate
        '
        Me.pNavigate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pNavigate.Controls.Add(Me.btThisWeek)
        Me.pNavigate.Controls.Add(Me.btForward)
        Me.pNavigate.Controls.Add(Me.btBack)
        Me.pNavigate.Controls.Add(Me.btnRefreshSched)
        Me.pNavigate.Dock = System.Windows.Forms.DockStyle.Top
        Me.pNavigate.Location = New System.Drawing.Point(0, 0)
        Me.pNavigate.Name = "pNavigate"
        Me.pNavigate.Size = New System.Drawing.Size(718, 44)
        Me.pNavigate.TabIndex = 3
        '
        'btThisWeek
        '
        Me.btThisWeek.BackColor = System.Drawing.Color.White
        Me.btThisWeek.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btThisWeek.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btThisWeek.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btThisWeek.ImageIndex = 4
        Me.btThisWeek.Location = New System.Drawing.Point(248, 8)
        Me.btThisWeek.Name = "btThisWeek"
        Me.btThisWeek.Size = New System.Drawing.Size(88, 24)
        Me.btThisWeek.TabIndex = 293
        Me.btThisWeek.TabStop = False
        Me.btThisWeek.Text = "This Week"
        Me.btThisWeek.UseVisualStyleBackColor = False
        '
        'btForward
        '
        Me.btForward.BackColor = System.Drawing.Color.White
        Me.btForward.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btForward.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btForward.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btForward.ImageIndex = 4
        Me.btForward.Location = New System.Drawing.Point(344, 8)
        Me.btForward.Name = "btForward"
        Me.btForward.Size = New System.Drawing.Size(80, 24)
        Me.btForward.TabIndex = 292
        Me.btForward.TabStop = False
        Me.btForward.Text = "4 Weeks >"
        Me.btForward.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btForward.UseVisualStyleBackColor = False
        '
        'btBack
        '
        Me.btBack.BackColor = System.Drawing.Color.White
        Me.btBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btBack.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btBack.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btBack.ImageIndex = 4
        Me.btBack.Location = New System.Drawing.Point(160, 8)
        Me.btBack.Name = "btBack"
        Me.btBack.Size = New System.Drawing.Size(80, 24)
        Me.btBack.TabIndex = 291
        Me.btBack.TabStop = False
        Me.btBack.Text = "< 4 Weeks"
        Me.btBack.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btBack.UseVisualStyleBackColor = False
        '
        'btnRefreshSched
        '
        Me.btnRefreshSched.BackColor = System.Drawing.Color.White
        Me.btnRefreshSched.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshSched.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshSched.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshSched.ImageIndex = 4
        Me.btnRefreshSched.Location = New System.Drawing.Point(2, 7)
        Me.btnRefreshSched.Name = "btnRefreshSched"
        Me.btnRefreshSched.Size = New System.Drawing.Size(142, 24)
        Me.btnRefreshSched.TabIndex = 290
        Me.btnRefreshSched.TabStop = False
        Me.btnRefreshSched.Text = "Refresh Current View"
        Me.btnRefreshSched.UseVisualStyleBackColor = False
        '
        'schedEst
        '
        Me.schedEst.Dock = System.Windows.Forms.DockStyle.Fill
        Me.schedEst.Location = New System.Drawing.Point(0, 0)
        Me.schedEst.Name = "schedEst"
        Me.schedEst.Size = New System.Drawing.Size(718, 500)
        Me.schedEst.TabIndex = 0
        '
        'frmCapEst
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(720, 568)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCapEst"
        Me.Text = "frmCapEst"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.pNavigate.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
