<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReports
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.tcMain = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.dgvDiv = New System.Windows.Forms.DataGridView
        Me.pRepOpts = New System.Windows.Forms.Panel
        Me.cboxCustType = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkbUsePickers = New System.Windows.Forms.CheckBox
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.pBot = New System.Windows.Forms.Panel
        Me.lblRepCount = New System.Windows.Forms.Label
        Me.btRun = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.tcMain.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgvDiv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pRepOpts.SuspendLayout()
        Me.pBot.SuspendLayout()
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
        Me.Label1.Text = "Reports"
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
        Me.pMain.Controls.Add(Me.tcMain)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(720, 540)
        Me.pMain.TabIndex = 30
        '
        'tcMain
        '
        Me.tcMain.Controls.Add(Me.TabPage1)
        Me.tcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcMain.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcMain.Location = New System.Drawing.Point(0, 0)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(718, 538)
        Me.tcMain.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgvDiv)
        Me.TabPage1.Controls.Add(Me.pRepOpts)
        Me.TabPage1.Controls.Add(Me.pBot)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(710, 511)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Reports Main"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'dgvDiv
        '
        Me.dgvDiv.AllowUserToAddRows = False
        Me.dgvDiv.AllowUserToDeleteRows = False
        Me.dgvDiv.BackgroundColor = System.Drawing.Color.MistyRose
        Me.dgvDiv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDiv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDiv.GridColor = System.Drawing.Color.MidnightBlue
        Me.dgvDiv.Location = New System.Drawing.Point(3, 64)
        Me.dgvDiv.MultiSelect = False
        Me.dgvDiv.Name = "dgvDiv"
        Me.dgvDiv.ReadOnly = True
        Me.dgvDiv.RowHeadersVisible = False
        Me.dgvDiv.Size = New System.Drawing.Size(704, 408)
        Me.dgvDiv.TabIndex = 58
        '
        'pRepOpts
        '
        Me.pRepOpts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pRepOpts.Controls.Add(Me.cboxCustType)
        Me.pRepOpts.Controls.Add(Me.Label4)
        Me.pRepOpts.Controls.Add(Me.Label3)
        Me.pRepOpts.Controls.Add(Me.Label2)
        Me.pRepOpts.Controls.Add(Me.chkbUsePickers)
        Me.pRepOpts.Controls.Add(Me.dtpFrom)
        Me.pRepOpts.Controls.Add(Me.dtpTo)
        Me.pRepOpts.Dock = System.Windows.Forms.DockStyle.Top
        Me.pRepOpts.Location = New System.Drawing.Point(3, 27)
        Me.pRepOpts.Name = "pRepOpts"
        Me.pRepOpts.Size = New System.Drawing.Size(704, 37)
        Me.pRepOpts.TabIndex = 62
        '
        'cboxCustType
        '
        Me.cboxCustType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxCustType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxCustType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxCustType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxCustType.Items.AddRange(New Object() {"RKHE", "N", "BUTI", "NODSG"})
        Me.cboxCustType.Location = New System.Drawing.Point(592, 8)
        Me.cboxCustType.MaxLength = 10
        Me.cboxCustType.Name = "cboxCustType"
        Me.cboxCustType.Size = New System.Drawing.Size(107, 21)
        Me.cboxCustType.TabIndex = 69
        Me.cboxCustType.Text = "RKHE"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(472, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 16)
        Me.Label4.TabIndex = 68
        Me.Label4.Text = "for Customer Types"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(336, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 16)
        Me.Label3.TabIndex = 67
        Me.Label3.Text = "To"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(176, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 16)
        Me.Label2.TabIndex = 66
        Me.Label2.Text = "From"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkbUsePickers
        '
        Me.chkbUsePickers.BackColor = System.Drawing.Color.Transparent
        Me.chkbUsePickers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkbUsePickers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbUsePickers.ForeColor = System.Drawing.Color.Navy
        Me.chkbUsePickers.Location = New System.Drawing.Point(8, 0)
        Me.chkbUsePickers.Name = "chkbUsePickers"
        Me.chkbUsePickers.Size = New System.Drawing.Size(176, 32)
        Me.chkbUsePickers.TabIndex = 65
        Me.chkbUsePickers.Text = "For the Intake/Output Reports Use these options"
        Me.chkbUsePickers.UseVisualStyleBackColor = False
        '
        'dtpFrom
        '
        Me.dtpFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFrom.Location = New System.Drawing.Point(224, 8)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(112, 21)
        Me.dtpFrom.TabIndex = 62
        '
        'dtpTo
        '
        Me.dtpTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTo.Location = New System.Drawing.Point(360, 8)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(112, 21)
        Me.dtpTo.TabIndex = 63
        '
        'pBot
        '
        Me.pBot.Controls.Add(Me.lblRepCount)
        Me.pBot.Controls.Add(Me.btRun)
        Me.pBot.Controls.Add(Me.btnRefresh)
        Me.pBot.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pBot.Location = New System.Drawing.Point(3, 472)
        Me.pBot.Name = "pBot"
        Me.pBot.Size = New System.Drawing.Size(704, 36)
        Me.pBot.TabIndex = 61
        '
        'lblRepCount
        '
        Me.lblRepCount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRepCount.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRepCount.ForeColor = System.Drawing.Color.Navy
        Me.lblRepCount.Location = New System.Drawing.Point(216, 0)
        Me.lblRepCount.Name = "lblRepCount"
        Me.lblRepCount.Size = New System.Drawing.Size(272, 36)
        Me.lblRepCount.TabIndex = 61
        Me.lblRepCount.Text = "lblRepCount"
        Me.lblRepCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btRun
        '
        Me.btRun.BackColor = System.Drawing.Color.White
        Me.btRun.Dock = System.Windows.Forms.DockStyle.Right
        Me.btRun.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRun.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRun.Location = New System.Drawing.Point(488, 0)
        Me.btRun.Name = "btRun"
        Me.btRun.Size = New System.Drawing.Size(216, 36)
        Me.btRun.TabIndex = 57
        Me.btRun.Text = "Run Selected Report"
        Me.btRun.UseVisualStyleBackColor = False
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.White
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(0, 0)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(216, 36)
        Me.btnRefresh.TabIndex = 60
        Me.btnRefresh.Text = "Refresh Report List"
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Maroon
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Snow
        Me.Label5.Location = New System.Drawing.Point(3, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(704, 24)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "Report List"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmReports
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(720, 568)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmReports"
        Me.Text = "frmReports"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.tcMain.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.dgvDiv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pRepOpts.ResumeLayout(False)
        Me.pBot.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents tcMain As System.Windows.Forms.TabControl
    Friend WithEvents dgvDiv As System.Windows.Forms.DataGridView
    Friend WithEvents btRun As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pBot As System.Windows.Forms.Panel
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents lblRepCount As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents pRepOpts As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkbUsePickers As System.Windows.Forms.CheckBox
    Friend WithEvents cboxCustType As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
End Class
