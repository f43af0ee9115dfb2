<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalesPerformance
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents tcMain As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btPrint As System.Windows.Forms.Button
    Friend WithEvents cbWeekNo As System.Windows.Forms.CheckBox
    Friend WithEvents cbWeekNos As System.Windows.Forms.ComboBox
    Friend WithEvents cbPeriodTo As System.Windows.Forms.ComboBox
    Friend WithEvents cbPeriodFrom As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lDateFrom As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lDateTo As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbYear As System.Windows.Forms.ComboBox
    Friend WithEvents tbDiffU As System.Windows.Forms.TextBox
    Friend WithEvents rbIntake As System.Windows.Forms.RadioButton
    Friend WithEvents tbGTLYU As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents tbDiff As System.Windows.Forms.TextBox
    Friend WithEvents tbGT As System.Windows.Forms.TextBox
    Friend WithEvents tbGTu As System.Windows.Forms.TextBox
    Friend WithEvents tbGTLY As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pMain As System.Windows.Forms.Panel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalesPerformance))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.tcMain = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btPrint = New System.Windows.Forms.Button
        Me.cbWeekNo = New System.Windows.Forms.CheckBox
        Me.cbWeekNos = New System.Windows.Forms.ComboBox
        Me.cbPeriodTo = New System.Windows.Forms.ComboBox
        Me.cbPeriodFrom = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.lDateFrom = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.lDateTo = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cbYear = New System.Windows.Forms.ComboBox
        Me.tbDiffU = New System.Windows.Forms.TextBox
        Me.rbIntake = New System.Windows.Forms.RadioButton
        Me.tbGTLYU = New System.Windows.Forms.TextBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.tbDiff = New System.Windows.Forms.TextBox
        Me.tbGT = New System.Windows.Forms.TextBox
        Me.tbGTu = New System.Windows.Forms.TextBox
        Me.tbGTLY = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.tcMain.SuspendLayout()
        Me.TabPage1.SuspendLayout()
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
        Me.pTop.Size = New System.Drawing.Size(1000, 20)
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
        Me.Label1.Size = New System.Drawing.Size(998, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Sales Performance Analysis"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(1000, 8)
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
        Me.pMain.Size = New System.Drawing.Size(1000, 720)
        Me.pMain.TabIndex = 30
        '
        'tcMain
        '
        Me.tcMain.Controls.Add(Me.TabPage1)
        Me.tcMain.Controls.Add(Me.TabPage2)
        Me.tcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcMain.Location = New System.Drawing.Point(0, 0)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(998, 718)
        Me.tcMain.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(990, 691)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btPrint)
        Me.Panel2.Controls.Add(Me.cbWeekNo)
        Me.Panel2.Controls.Add(Me.cbWeekNos)
        Me.Panel2.Controls.Add(Me.cbPeriodTo)
        Me.Panel2.Controls.Add(Me.cbPeriodFrom)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.lDateFrom)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.lDateTo)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.cbYear)
        Me.Panel2.Controls.Add(Me.tbDiffU)
        Me.Panel2.Controls.Add(Me.rbIntake)
        Me.Panel2.Controls.Add(Me.tbGTLYU)
        Me.Panel2.Controls.Add(Me.RadioButton2)
        Me.Panel2.Controls.Add(Me.tbDiff)
        Me.Panel2.Controls.Add(Me.tbGT)
        Me.Panel2.Controls.Add(Me.tbGTu)
        Me.Panel2.Controls.Add(Me.tbGTLY)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(3, 27)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(984, 81)
        Me.Panel2.TabIndex = 46
        '
        'btPrint
        '
        Me.btPrint.BackColor = System.Drawing.Color.White
        Me.btPrint.Image = CType(resources.GetObject("btPrint.Image"), System.Drawing.Image)
        Me.btPrint.Location = New System.Drawing.Point(938, 8)
        Me.btPrint.Name = "btPrint"
        Me.btPrint.Size = New System.Drawing.Size(19, 18)
        Me.btPrint.TabIndex = 47
        Me.btPrint.UseVisualStyleBackColor = False
        '
        'cbWeekNo
        '
        Me.cbWeekNo.AutoSize = True
        Me.cbWeekNo.BackColor = System.Drawing.Color.Transparent
        Me.cbWeekNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbWeekNo.Location = New System.Drawing.Point(343, 54)
        Me.cbWeekNo.Name = "cbWeekNo"
        Me.cbWeekNo.Size = New System.Drawing.Size(78, 17)
        Me.cbWeekNo.TabIndex = 46
        Me.cbWeekNo.Text = "Week No."
        Me.cbWeekNo.UseVisualStyleBackColor = False
        '
        'cbWeekNos
        '
        Me.cbWeekNos.BackColor = System.Drawing.Color.MistyRose
        Me.cbWeekNos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbWeekNos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbWeekNos.ForeColor = System.Drawing.Color.Maroon
        Me.cbWeekNos.FormattingEnabled = True
        Me.cbWeekNos.Location = New System.Drawing.Point(435, 49)
        Me.cbWeekNos.Name = "cbWeekNos"
        Me.cbWeekNos.Size = New System.Drawing.Size(71, 22)
        Me.cbWeekNos.TabIndex = 45
        '
        'cbPeriodTo
        '
        Me.cbPeriodTo.BackColor = System.Drawing.Color.MistyRose
        Me.cbPeriodTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPeriodTo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbPeriodTo.ForeColor = System.Drawing.Color.Maroon
        Me.cbPeriodTo.FormattingEnabled = True
        Me.cbPeriodTo.Location = New System.Drawing.Point(343, 22)
        Me.cbPeriodTo.Name = "cbPeriodTo"
        Me.cbPeriodTo.Size = New System.Drawing.Size(163, 22)
        Me.cbPeriodTo.TabIndex = 16
        '
        'cbPeriodFrom
        '
        Me.cbPeriodFrom.BackColor = System.Drawing.Color.MistyRose
        Me.cbPeriodFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPeriodFrom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbPeriodFrom.ForeColor = System.Drawing.Color.Maroon
        Me.cbPeriodFrom.FormattingEnabled = True
        Me.cbPeriodFrom.Location = New System.Drawing.Point(174, 22)
        Me.cbPeriodFrom.Name = "cbPeriodFrom"
        Me.cbPeriodFrom.Size = New System.Drawing.Size(163, 22)
        Me.cbPeriodFrom.TabIndex = 16
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(94, 52)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(21, 18)
        Me.Label29.TabIndex = 21
        Me.Label29.Text = "to"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lDateFrom
        '
        Me.lDateFrom.BackColor = System.Drawing.Color.Transparent
        Me.lDateFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lDateFrom.Location = New System.Drawing.Point(5, 52)
        Me.lDateFrom.Name = "lDateFrom"
        Me.lDateFrom.Size = New System.Drawing.Size(86, 18)
        Me.lDateFrom.TabIndex = 21
        Me.lDateFrom.Text = "01/01/2006"
        Me.lDateFrom.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(163, 18)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Accounting Year"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(513, 11)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(139, 18)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "GrandTotal"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(513, 33)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(146, 18)
        Me.Label15.TabIndex = 30
        Me.Label15.Text = "Grand Total Last Year"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(513, 57)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(146, 18)
        Me.Label28.TabIndex = 30
        Me.Label28.Text = "Difference %"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(340, 4)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(163, 18)
        Me.Label30.TabIndex = 31
        Me.Label30.Text = "Accounting Period To"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lDateTo
        '
        Me.lDateTo.BackColor = System.Drawing.Color.Transparent
        Me.lDateTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lDateTo.Location = New System.Drawing.Point(121, 52)
        Me.lDateTo.Name = "lDateTo"
        Me.lDateTo.Size = New System.Drawing.Size(84, 18)
        Me.lDateTo.TabIndex = 31
        Me.lDateTo.Text = "01/01/2006"
        Me.lDateTo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(171, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(163, 18)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Accounting Period From"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbYear
        '
        Me.cbYear.BackColor = System.Drawing.Color.MistyRose
        Me.cbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbYear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbYear.ForeColor = System.Drawing.Color.Maroon
        Me.cbYear.FormattingEnabled = True
        Me.cbYear.Location = New System.Drawing.Point(5, 22)
        Me.cbYear.Name = "cbYear"
        Me.cbYear.Size = New System.Drawing.Size(163, 22)
        Me.cbYear.TabIndex = 17
        '
        'tbDiffU
        '
        Me.tbDiffU.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbDiffU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDiffU.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbDiffU.ForeColor = System.Drawing.Color.DarkRed
        Me.tbDiffU.Location = New System.Drawing.Point(809, 57)
        Me.tbDiffU.Name = "tbDiffU"
        Me.tbDiffU.Size = New System.Drawing.Size(125, 21)
        Me.tbDiffU.TabIndex = 44
        '
        'rbIntake
        '
        Me.rbIntake.AutoSize = True
        Me.rbIntake.BackColor = System.Drawing.Color.Transparent
        Me.rbIntake.Checked = True
        Me.rbIntake.Location = New System.Drawing.Point(217, 53)
        Me.rbIntake.Name = "rbIntake"
        Me.rbIntake.Size = New System.Drawing.Size(53, 18)
        Me.rbIntake.TabIndex = 32
        Me.rbIntake.TabStop = True
        Me.rbIntake.Text = "Intake"
        Me.rbIntake.UseVisualStyleBackColor = False
        '
        'tbGTLYU
        '
        Me.tbGTLYU.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbGTLYU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbGTLYU.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbGTLYU.ForeColor = System.Drawing.Color.DarkRed
        Me.tbGTLYU.Location = New System.Drawing.Point(809, 33)
        Me.tbGTLYU.Name = "tbGTLYU"
        Me.tbGTLYU.Size = New System.Drawing.Size(125, 21)
        Me.tbGTLYU.TabIndex = 44
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton2.Location = New System.Drawing.Point(278, 53)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(57, 18)
        Me.RadioButton2.TabIndex = 33
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "OutPut"
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        'tbDiff
        '
        Me.tbDiff.BackColor = System.Drawing.Color.RoyalBlue
        Me.tbDiff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDiff.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbDiff.ForeColor = System.Drawing.Color.White
        Me.tbDiff.Location = New System.Drawing.Point(667, 57)
        Me.tbDiff.Name = "tbDiff"
        Me.tbDiff.Size = New System.Drawing.Size(125, 21)
        Me.tbDiff.TabIndex = 44
        '
        'tbGT
        '
        Me.tbGT.BackColor = System.Drawing.Color.RoyalBlue
        Me.tbGT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbGT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbGT.ForeColor = System.Drawing.Color.White
        Me.tbGT.Location = New System.Drawing.Point(667, 8)
        Me.tbGT.Name = "tbGT"
        Me.tbGT.Size = New System.Drawing.Size(125, 21)
        Me.tbGT.TabIndex = 41
        '
        'tbGTu
        '
        Me.tbGTu.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbGTu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbGTu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbGTu.ForeColor = System.Drawing.Color.DarkRed
        Me.tbGTu.Location = New System.Drawing.Point(809, 8)
        Me.tbGTu.Name = "tbGTu"
        Me.tbGTu.Size = New System.Drawing.Size(125, 21)
        Me.tbGTu.TabIndex = 41
        '
        'tbGTLY
        '
        Me.tbGTLY.BackColor = System.Drawing.Color.RoyalBlue
        Me.tbGTLY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbGTLY.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbGTLY.ForeColor = System.Drawing.Color.White
        Me.tbGTLY.Location = New System.Drawing.Point(667, 33)
        Me.tbGTLY.Name = "tbGTLY"
        Me.tbGTLY.Size = New System.Drawing.Size(125, 21)
        Me.tbGTLY.TabIndex = 44
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Snow
        Me.Label4.Location = New System.Drawing.Point(3, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(984, 24)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "Retail Performance Summary"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(990, 692)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'frmSalesPerformance
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1000, 748)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSalesPerformance"
        Me.Text = "frmBlank"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.tcMain.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
