Partial Class myAnalysisMenu
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(myAnalysisMenu))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.pMain = New System.Windows.Forms.Panel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.lvComm = New System.Windows.Forms.ListView
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader31 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.tbCUnitDiff = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.tbCSubTotU = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.tbCSubTotUly = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.tbCDiff = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.tbCSubTotLy = New System.Windows.Forms.TextBox
        Me.tbCSubTot = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.lvRet = New System.Windows.Forms.ListView
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader32 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.tbRUnitsDiff = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.tbRSubTotU = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.tbRSubTotUly = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.tbRDiff = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.tbRSubTotly = New System.Windows.Forms.TextBox
        Me.tbRSubTot = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.lvMan = New System.Windows.Forms.ListView
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader33 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader25 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader26 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader27 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader28 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader29 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader30 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.tbMUnitsDiff = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.tbMSubTotU = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.tbMSubTotUly = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.tbmTotDiff = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.tbMSubTotly = New System.Windows.Forms.TextBox
        Me.tbMSubTot = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cbUseThisYear = New System.Windows.Forms.CheckBox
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.ilTopBtns = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCustAnalysis = New System.Windows.Forms.Button
        Me.ilTCAnalysisMain = New System.Windows.Forms.ImageList(Me.components)
        Me.cmStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToClip = New System.Windows.Forms.ToolStripMenuItem
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.cmStrip.SuspendLayout()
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
        Me.Label1.Text = "Intake Analysis"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.Controls.Add(Me.SplitContainer1)
        Me.pMain.Controls.Add(Me.Panel2)
        Me.pMain.Controls.Add(Me.Label4)
        Me.pMain.Controls.Add(Me.Panel1)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 20)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(968, 620)
        Me.pMain.TabIndex = 30
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 155)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lvComm)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label5)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(968, 465)
        Me.SplitContainer1.SplitterDistance = 152
        Me.SplitContainer1.TabIndex = 46
        '
        'lvComm
        '
        Me.lvComm.BackColor = System.Drawing.Color.MistyRose
        Me.lvComm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvComm.CheckBoxes = True
        Me.lvComm.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader31, Me.ColumnHeader10, Me.ColumnHeader9, Me.ColumnHeader11, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lvComm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvComm.Location = New System.Drawing.Point(0, 63)
        Me.lvComm.Name = "lvComm"
        Me.lvComm.Size = New System.Drawing.Size(968, 89)
        Me.lvComm.TabIndex = 36
        Me.lvComm.UseCompatibleStateImageBehavior = False
        Me.lvComm.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Type"
        Me.ColumnHeader7.Width = 130
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Furn"
        Me.ColumnHeader8.Width = 90
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "Solid Surf."
        Me.ColumnHeader31.Width = 90
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Other"
        Me.ColumnHeader10.Width = 90
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Appl"
        Me.ColumnHeader9.Width = 90
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Total"
        Me.ColumnHeader11.Width = 90
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Total l/y"
        Me.ColumnHeader1.Width = 90
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Total Diff. %"
        Me.ColumnHeader2.Width = 90
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Units"
        Me.ColumnHeader3.Width = 90
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Units l/y"
        Me.ColumnHeader4.Width = 90
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Units Diff. %"
        Me.ColumnHeader5.Width = 90
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.tbCUnitDiff)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.tbCSubTotU)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.tbCSubTotUly)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.tbCDiff)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.tbCSubTotLy)
        Me.Panel3.Controls.Add(Me.tbCSubTot)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 18)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(968, 45)
        Me.Panel3.TabIndex = 37
        '
        'tbCUnitDiff
        '
        Me.tbCUnitDiff.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbCUnitDiff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCUnitDiff.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCUnitDiff.ForeColor = System.Drawing.Color.DarkRed
        Me.tbCUnitDiff.Location = New System.Drawing.Point(632, 21)
        Me.tbCUnitDiff.Name = "tbCUnitDiff"
        Me.tbCUnitDiff.Size = New System.Drawing.Size(100, 21)
        Me.tbCUnitDiff.TabIndex = 38
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(2, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 18)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Sub Total"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(108, 3)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(107, 18)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "Sub Total Last Year"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbCSubTotU
        '
        Me.tbCSubTotU.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbCSubTotU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCSubTotU.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCSubTotU.ForeColor = System.Drawing.Color.DarkRed
        Me.tbCSubTotU.Location = New System.Drawing.Point(420, 21)
        Me.tbCSubTotU.Name = "tbCSubTotU"
        Me.tbCSubTotU.Size = New System.Drawing.Size(100, 21)
        Me.tbCSubTotU.TabIndex = 38
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(214, 3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 18)
        Me.Label16.TabIndex = 25
        Me.Label16.Text = "Difference %"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbCSubTotUly
        '
        Me.tbCSubTotUly.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbCSubTotUly.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCSubTotUly.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCSubTotUly.ForeColor = System.Drawing.Color.DarkRed
        Me.tbCSubTotUly.Location = New System.Drawing.Point(526, 21)
        Me.tbCSubTotUly.Name = "tbCSubTotUly"
        Me.tbCSubTotUly.Size = New System.Drawing.Size(100, 21)
        Me.tbCSubTotUly.TabIndex = 38
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(632, 3)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(100, 18)
        Me.Label25.TabIndex = 25
        Me.Label25.Text = "Difference %"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(526, 3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(100, 18)
        Me.Label19.TabIndex = 25
        Me.Label19.Text = "Sub Total Units l/y"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbCDiff
        '
        Me.tbCDiff.BackColor = System.Drawing.Color.RoyalBlue
        Me.tbCDiff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCDiff.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCDiff.ForeColor = System.Drawing.Color.White
        Me.tbCDiff.Location = New System.Drawing.Point(214, 21)
        Me.tbCDiff.Name = "tbCDiff"
        Me.tbCDiff.Size = New System.Drawing.Size(100, 21)
        Me.tbCDiff.TabIndex = 38
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(417, 3)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(100, 18)
        Me.Label22.TabIndex = 25
        Me.Label22.Text = "Sub Total Units"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbCSubTotLy
        '
        Me.tbCSubTotLy.BackColor = System.Drawing.Color.RoyalBlue
        Me.tbCSubTotLy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCSubTotLy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCSubTotLy.ForeColor = System.Drawing.Color.White
        Me.tbCSubTotLy.Location = New System.Drawing.Point(108, 21)
        Me.tbCSubTotLy.Name = "tbCSubTotLy"
        Me.tbCSubTotLy.Size = New System.Drawing.Size(100, 21)
        Me.tbCSubTotLy.TabIndex = 38
        '
        'tbCSubTot
        '
        Me.tbCSubTot.BackColor = System.Drawing.Color.RoyalBlue
        Me.tbCSubTot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCSubTot.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCSubTot.ForeColor = System.Drawing.Color.White
        Me.tbCSubTot.Location = New System.Drawing.Point(2, 21)
        Me.tbCSubTot.Name = "tbCSubTot"
        Me.tbCSubTot.Size = New System.Drawing.Size(100, 21)
        Me.tbCSubTot.TabIndex = 42
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(968, 18)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Commercial Division"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.lvRet)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Panel4)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label17)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.lvMan)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel5)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label27)
        Me.SplitContainer2.Size = New System.Drawing.Size(968, 309)
        Me.SplitContainer2.SplitterDistance = 181
        Me.SplitContainer2.TabIndex = 0
        '
        'lvRet
        '
        Me.lvRet.BackColor = System.Drawing.Color.MistyRose
        Me.lvRet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvRet.CheckBoxes = True
        Me.lvRet.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader12, Me.ColumnHeader32, Me.ColumnHeader14, Me.ColumnHeader13, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20})
        Me.lvRet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvRet.Location = New System.Drawing.Point(0, 63)
        Me.lvRet.Name = "lvRet"
        Me.lvRet.Size = New System.Drawing.Size(968, 118)
        Me.lvRet.TabIndex = 39
        Me.lvRet.UseCompatibleStateImageBehavior = False
        Me.lvRet.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Outlet"
        Me.ColumnHeader6.Width = 130
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Furn"
        Me.ColumnHeader12.Width = 90
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "Solid Surf."
        Me.ColumnHeader32.Width = 90
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Other"
        Me.ColumnHeader14.Width = 90
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Appl"
        Me.ColumnHeader13.Width = 90
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Total"
        Me.ColumnHeader15.Width = 90
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Total l/y"
        Me.ColumnHeader16.Width = 90
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Total Diff. %"
        Me.ColumnHeader17.Width = 90
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Units"
        Me.ColumnHeader18.Width = 90
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Units l/y"
        Me.ColumnHeader19.Width = 90
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Units Diff. %"
        Me.ColumnHeader20.Width = 90
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.tbRUnitsDiff)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.tbRSubTotU)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.tbRSubTotUly)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.tbRDiff)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.tbRSubTotly)
        Me.Panel4.Controls.Add(Me.tbRSubTot)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 18)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(968, 45)
        Me.Panel4.TabIndex = 40
        '
        'tbRUnitsDiff
        '
        Me.tbRUnitsDiff.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbRUnitsDiff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbRUnitsDiff.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbRUnitsDiff.ForeColor = System.Drawing.Color.DarkRed
        Me.tbRUnitsDiff.Location = New System.Drawing.Point(632, 21)
        Me.tbRUnitsDiff.Name = "tbRUnitsDiff"
        Me.tbRUnitsDiff.Size = New System.Drawing.Size(100, 21)
        Me.tbRUnitsDiff.TabIndex = 38
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(2, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 18)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Sub Total"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(108, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(107, 18)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "Sub Total Last Year"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbRSubTotU
        '
        Me.tbRSubTotU.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbRSubTotU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbRSubTotU.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbRSubTotU.ForeColor = System.Drawing.Color.DarkRed
        Me.tbRSubTotU.Location = New System.Drawing.Point(420, 21)
        Me.tbRSubTotU.Name = "tbRSubTotU"
        Me.tbRSubTotU.Size = New System.Drawing.Size(100, 21)
        Me.tbRSubTotU.TabIndex = 38
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(214, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 18)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "Difference %"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbRSubTotUly
        '
        Me.tbRSubTotUly.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbRSubTotUly.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbRSubTotUly.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbRSubTotUly.ForeColor = System.Drawing.Color.DarkRed
        Me.tbRSubTotUly.Location = New System.Drawing.Point(526, 21)
        Me.tbRSubTotUly.Name = "tbRSubTotUly"
        Me.tbRSubTotUly.Size = New System.Drawing.Size(100, 21)
        Me.tbRSubTotUly.TabIndex = 38
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(632, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 18)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "Difference %"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(526, 3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 18)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Sub Total Units l/y"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbRDiff
        '
        Me.tbRDiff.BackColor = System.Drawing.Color.RoyalBlue
        Me.tbRDiff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbRDiff.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbRDiff.ForeColor = System.Drawing.Color.White
        Me.tbRDiff.Location = New System.Drawing.Point(215, 21)
        Me.tbRDiff.Name = "tbRDiff"
        Me.tbRDiff.Size = New System.Drawing.Size(100, 21)
        Me.tbRDiff.TabIndex = 38
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(417, 3)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 18)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Sub Total Units"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbRSubTotly
        '
        Me.tbRSubTotly.BackColor = System.Drawing.Color.RoyalBlue
        Me.tbRSubTotly.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbRSubTotly.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbRSubTotly.ForeColor = System.Drawing.Color.White
        Me.tbRSubTotly.Location = New System.Drawing.Point(108, 21)
        Me.tbRSubTotly.Name = "tbRSubTotly"
        Me.tbRSubTotly.Size = New System.Drawing.Size(100, 21)
        Me.tbRSubTotly.TabIndex = 38
        '
        'tbRSubTot
        '
        Me.tbRSubTot.BackColor = System.Drawing.Color.RoyalBlue
        Me.tbRSubTot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbRSubTot.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbRSubTot.ForeColor = System.Drawing.Color.White
        Me.tbRSubTot.Location = New System.Drawing.Point(2, 21)
        Me.tbRSubTot.Name = "tbRSubTot"
        Me.tbRSubTot.Size = New System.Drawing.Size(100, 21)
        Me.tbRSubTot.TabIndex = 42
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.White
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(0, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(968, 18)
        Me.Label17.TabIndex = 38
        Me.Label17.Text = "Retail Division"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvMan
        '
        Me.lvMan.BackColor = System.Drawing.Color.MistyRose
        Me.lvMan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvMan.CheckBoxes = True
        Me.lvMan.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader33, Me.ColumnHeader24, Me.ColumnHeader23, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader29, Me.ColumnHeader30})
        Me.lvMan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvMan.Location = New System.Drawing.Point(0, 63)
        Me.lvMan.Name = "lvMan"
        Me.lvMan.Size = New System.Drawing.Size(968, 61)
        Me.lvMan.TabIndex = 39
        Me.lvMan.UseCompatibleStateImageBehavior = False
        Me.lvMan.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Type"
        Me.ColumnHeader21.Width = 130
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "Furn"
        Me.ColumnHeader22.Width = 90
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Text = "Solid Surf."
        Me.ColumnHeader33.Width = 90
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "Other"
        Me.ColumnHeader24.Width = 90
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Appl"
        Me.ColumnHeader23.Width = 90
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "Total"
        Me.ColumnHeader25.Width = 90
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "Total l/y"
        Me.ColumnHeader26.Width = 90
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "Total Diff. %"
        Me.ColumnHeader27.Width = 90
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "Units"
        Me.ColumnHeader28.Width = 90
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "Units l/y"
        Me.ColumnHeader29.Width = 90
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "Units Diff. %"
        Me.ColumnHeader30.Width = 90
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.tbMUnitsDiff)
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Controls.Add(Me.Label20)
        Me.Panel5.Controls.Add(Me.tbMSubTotU)
        Me.Panel5.Controls.Add(Me.Label21)
        Me.Panel5.Controls.Add(Me.tbMSubTotUly)
        Me.Panel5.Controls.Add(Me.Label23)
        Me.Panel5.Controls.Add(Me.Label24)
        Me.Panel5.Controls.Add(Me.tbmTotDiff)
        Me.Panel5.Controls.Add(Me.Label26)
        Me.Panel5.Controls.Add(Me.tbMSubTotly)
        Me.Panel5.Controls.Add(Me.tbMSubTot)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 18)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(968, 45)
        Me.Panel5.TabIndex = 40
        '
        'tbMUnitsDiff
        '
        Me.tbMUnitsDiff.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbMUnitsDiff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMUnitsDiff.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMUnitsDiff.ForeColor = System.Drawing.Color.DarkRed
        Me.tbMUnitsDiff.Location = New System.Drawing.Point(632, 21)
        Me.tbMUnitsDiff.Name = "tbMUnitsDiff"
        Me.tbMUnitsDiff.Size = New System.Drawing.Size(100, 21)
        Me.tbMUnitsDiff.TabIndex = 38
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(2, 3)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(100, 18)
        Me.Label18.TabIndex = 22
        Me.Label18.Text = "Sub Total"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(108, 3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(107, 18)
        Me.Label20.TabIndex = 25
        Me.Label20.Text = "Sub Total Last Year"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbMSubTotU
        '
        Me.tbMSubTotU.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbMSubTotU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMSubTotU.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMSubTotU.ForeColor = System.Drawing.Color.DarkRed
        Me.tbMSubTotU.Location = New System.Drawing.Point(420, 21)
        Me.tbMSubTotU.Name = "tbMSubTotU"
        Me.tbMSubTotU.Size = New System.Drawing.Size(100, 21)
        Me.tbMSubTotU.TabIndex = 38
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(214, 3)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(100, 18)
        Me.Label21.TabIndex = 25
        Me.Label21.Text = "Difference %"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbMSubTotUly
        '
        Me.tbMSubTotUly.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbMSubTotUly.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMSubTotUly.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMSubTotUly.ForeColor = System.Drawing.Color.DarkRed
        Me.tbMSubTotUly.Location = New System.Drawing.Point(526, 21)
        Me.tbMSubTotUly.Name = "tbMSubTotUly"
        Me.tbMSubTotUly.Size = New System.Drawing.Size(100, 21)
        Me.tbMSubTotUly.TabIndex = 38
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(632, 3)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(100, 18)
        Me.Label23.TabIndex = 25
        Me.Label23.Text = "Difference %"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(526, 3)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(100, 18)
        Me.Label24.TabIndex = 25
        Me.Label24.Text = "Sub Total Units l/y"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbmTotDiff
        '
        Me.tbmTotDiff.BackColor = System.Drawing.Color.RoyalBlue
        Me.tbmTotDiff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbmTotDiff.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbmTotDiff.ForeColor = System.Drawing.Color.White
        Me.tbmTotDiff.Location = New System.Drawing.Point(214, 21)
        Me.tbmTotDiff.Name = "tbmTotDiff"
        Me.tbmTotDiff.Size = New System.Drawing.Size(100, 21)
        Me.tbmTotDiff.TabIndex = 38
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(417, 3)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(100, 18)
        Me.Label26.TabIndex = 25
        Me.Label26.Text = "Sub Total Units"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbMSubTotly
        '
        Me.tbMSubTotly.BackColor = System.Drawing.Color.RoyalBlue
        Me.tbMSubTotly.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMSubTotly.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMSubTotly.ForeColor = System.Drawing.Color.White
        Me.tbMSubTotly.Location = New System.Drawing.Point(108, 21)
        Me.tbMSubTotly.Name = "tbMSubTotly"
        Me.tbMSubTotly.Size = New System.Drawing.Size(100, 21)
        Me.tbMSubTotly.TabIndex = 38
        '
        'tbMSubTot
        '
        Me.tbMSubTot.BackColor = System.Drawing.Color.RoyalBlue
        Me.tbMSubTot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMSubTot.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMSubTot.ForeColor = System.Drawing.Color.White
        Me.tbMSubTot.Location = New System.Drawing.Point(2, 21)
        Me.tbMSubTot.Name = "tbMSubTot"
        Me.tbMSubTot.Size = New System.Drawing.Size(100, 21)
        Me.tbMSubTot.TabIndex = 42
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.White
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(0, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(968, 18)
        Me.Label27.TabIndex = 38
        Me.Label27.Text = "Manufacturing Division"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cbUseThisYear)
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
        Me.Panel2.Location = New System.Drawing.Point(0, 74)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(968, 81)
        Me.Panel2.TabIndex = 45
        '
        'cbUseThisYear
        '
        Me.cbUseThisYear.AutoSize = True
        Me.cbUseThisYear.BackColor = System.Drawing.Color.Transparent
        Me.cbUseThisYear.Checked = True
        Me.cbUseThisYear.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbUseThisYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbUseThisYear.Location = New System.Drawing.Point(344, 64)
        Me.cbUseThisYear.Name = "cbUseThisYear"
        Me.cbUseThisYear.Size = New System.Drawing.Size(78, 17)
        Me.cbUseThisYear.TabIndex = 48
        Me.cbUseThisYear.Text = "This Year"
        Me.cbUseThisYear.UseVisualStyleBackColor = False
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
        Me.cbWeekNo.Location = New System.Drawing.Point(344, 48)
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
        Me.cbWeekNos.Size = New System.Drawing.Size(71, 21)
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
        Me.cbPeriodTo.Size = New System.Drawing.Size(163, 21)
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
        Me.cbPeriodFrom.Size = New System.Drawing.Size(163, 21)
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
        Me.cbYear.Size = New System.Drawing.Size(163, 21)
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
        Me.rbIntake.Size = New System.Drawing.Size(56, 17)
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
        Me.RadioButton2.Size = New System.Drawing.Size(59, 17)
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
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(0, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(968, 18)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "Intake Summary Report"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.btnCustAnalysis)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(968, 56)
        Me.Panel1.TabIndex = 1
        Me.Panel1.Visible = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.White
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(833, 8)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(128, 40)
        Me.Button4.TabIndex = 33
        Me.Button4.Text = "Analysis Relationships"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.White
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(384, 8)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(122, 40)
        Me.Button3.TabIndex = 33
        Me.Button3.Text = "Performance Targets"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(126, 8)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(124, 40)
        Me.Button2.TabIndex = 32
        Me.Button2.Text = "Geographical Analysis"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.ImageIndex = 1
        Me.Button1.ImageList = Me.ilTopBtns
        Me.Button1.Location = New System.Drawing.Point(8, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 40)
        Me.Button1.TabIndex = 32
        Me.Button1.Text = "Sales Analysis"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = False
        '
        'ilTopBtns
        '
        Me.ilTopBtns.ImageStream = CType(resources.GetObject("ilTopBtns.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilTopBtns.TransparentColor = System.Drawing.Color.Transparent
        Me.ilTopBtns.Images.SetKeyName(0, "")
        Me.ilTopBtns.Images.SetKeyName(1, "0118 - Pie Chart.ico")
        '
        'btnCustAnalysis
        '
        Me.btnCustAnalysis.BackColor = System.Drawing.Color.White
        Me.btnCustAnalysis.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCustAnalysis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustAnalysis.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCustAnalysis.ImageIndex = 0
        Me.btnCustAnalysis.ImageList = Me.ilTopBtns
        Me.btnCustAnalysis.Location = New System.Drawing.Point(256, 8)
        Me.btnCustAnalysis.Name = "btnCustAnalysis"
        Me.btnCustAnalysis.Size = New System.Drawing.Size(122, 40)
        Me.btnCustAnalysis.TabIndex = 31
        Me.btnCustAnalysis.Text = "Sales Performance"
        Me.btnCustAnalysis.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCustAnalysis.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCustAnalysis.UseVisualStyleBackColor = False
        '
        'ilTCAnalysisMain
        '
        Me.ilTCAnalysisMain.ImageStream = CType(resources.GetObject("ilTCAnalysisMain.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilTCAnalysisMain.TransparentColor = System.Drawing.Color.Transparent
        Me.ilTCAnalysisMain.Images.SetKeyName(0, "")
        Me.ilTCAnalysisMain.Images.SetKeyName(1, "")
        '
        'cmStrip
        '
        Me.cmStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToClip})
        Me.cmStrip.Name = "cmStrip"
        Me.cmStrip.Size = New System.Drawing.Size(172, 26)
        '
        'CopyToClip
        '
        Me.CopyToClip.Name = "CopyToClip"
        Me.CopyToClip.Size = New System.Drawing.Size(171, 22)
        Me.CopyToClip.Text = "Copy to Clipboard"
        '
        'myAnalysisMenu
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(968, 640)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "myAnalysisMenu"
        Me.Text = "myAnalysisMenu"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.cmStrip.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
