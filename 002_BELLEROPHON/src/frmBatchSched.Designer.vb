<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBatchSched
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
    Friend WithEvents lblFont As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBatchSched))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.MachineRefreshDropdown = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cbSaw2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.btnFindOrdNo = New System.Windows.Forms.Button
        Me.txtFindOrd = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnFindBatchNo = New System.Windows.Forms.Button
        Me.tbFindBatch = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtTo = New System.Windows.Forms.DateTimePicker
        Me.dtFrom = New System.Windows.Forms.DateTimePicker
        Me.cbSaw = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.rbThree = New System.Windows.Forms.RadioButton
        Me.rbTwo = New System.Windows.Forms.RadioButton
        Me.rbOne = New System.Windows.Forms.RadioButton
        Me.btDown = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.btMoveSaw = New System.Windows.Forms.Button
        Me.btUp = New System.Windows.Forms.Button
        Me.lblFont = New System.Windows.Forms.Label
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.lbBatchShed = New System.Windows.Forms.ListView
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lRemain = New System.Windows.Forms.Label
        Me.lCut = New System.Windows.Forms.Label
        Me.lTot = New System.Windows.Forms.Label
        Me.hiddenBatchRefreshList = New DevExpress.XtraEditors.ListBoxControl
        Me.hiddenBatchtoMachineList = New DevExpress.XtraEditors.ListBoxControl
        Me.lvOrders = New System.Windows.Forms.ListView
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.tunits = New System.Windows.Forms.Label
        Me.tParts = New System.Windows.Forms.Label
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.MachineRefreshDropdown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbSaw2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.hiddenBatchRefreshList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hiddenBatchtoMachineList, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pTop.Size = New System.Drawing.Size(954, 20)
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
        Me.Label1.Size = New System.Drawing.Size(952, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Batch Schedule"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(954, 8)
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
        Me.pMain.Size = New System.Drawing.Size(954, 566)
        Me.pMain.TabIndex = 30
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.MachineRefreshDropdown)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cbSaw2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnFindOrdNo)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtFindOrd)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label7)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnFindBatchNo)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tbFindBatch)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnRefresh)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dtTo)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dtFrom)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cbSaw)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.rbThree)
        Me.SplitContainer1.Panel1.Controls.Add(Me.rbTwo)
        Me.SplitContainer1.Panel1.Controls.Add(Me.rbOne)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btDown)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btMoveSaw)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btUp)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblFont)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(952, 564)
        Me.SplitContainer1.SplitterDistance = 174
        Me.SplitContainer1.TabIndex = 1
        '
        'MachineRefreshDropdown
        '
        Me.MachineRefreshDropdown.Location = New System.Drawing.Point(8, 148)
        Me.MachineRefreshDropdown.Name = "MachineRefreshDropdown"
        Me.MachineRefreshDropdown.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.MachineRefreshDropdown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.MachineRefreshDropdown.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.MachineRefreshDropdown.Size = New System.Drawing.Size(160, 20)
        Me.MachineRefreshDropdown.TabIndex = 522
        '
        'cbSaw2
        '
        Me.cbSaw2.Location = New System.Drawing.Point(10, 305)
        Me.cbSaw2.Name = "cbSaw2"
        Me.cbSaw2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.cbSaw2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbSaw2.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.cbSaw2.Size = New System.Drawing.Size(158, 20)
        Me.cbSaw2.TabIndex = 521
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Honeydew
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox1.Location = New System.Drawing.Point(9, 472)
        Me.TextBox1.MaxLength = 12
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(24, 21)
        Me.TextBox1.TabIndex = 520
        Me.TextBox1.Tag = ""
        Me.TextBox1.Text = "SO"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnFindOrdNo
        '
        Me.btnFindOrdNo.BackColor = System.Drawing.Color.White
        Me.btnFindOrdNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindOrdNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindOrdNo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFindOrdNo.Location = New System.Drawing.Point(135, 472)
        Me.btnFindOrdNo.Name = "btnFindOrdNo"
        Me.btnFindOrdNo.Size = New System.Drawing.Size(33, 21)
        Me.btnFindOrdNo.TabIndex = 519
        Me.btnFindOrdNo.TabStop = False
        Me.btnFindOrdNo.Text = "..."
        Me.btnFindOrdNo.UseVisualStyleBackColor = False
        '
        'txtFindOrd
        '
        Me.txtFindOrd.BackColor = System.Drawing.Color.Honeydew
        Me.txtFindOrd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindOrd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFindOrd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindOrd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindOrd.Location = New System.Drawing.Point(32, 472)
        Me.txtFindOrd.MaxLength = 12
        Me.txtFindOrd.Name = "txtFindOrd"
        Me.txtFindOrd.Size = New System.Drawing.Size(104, 21)
        Me.txtFindOrd.TabIndex = 518
        Me.txtFindOrd.Tag = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(32, 456)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 13)
        Me.Label7.TabIndex = 517
        Me.Label7.Text = "Find Order No"
        '
        'btnFindBatchNo
        '
        Me.btnFindBatchNo.BackColor = System.Drawing.Color.White
        Me.btnFindBatchNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindBatchNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindBatchNo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFindBatchNo.Location = New System.Drawing.Point(136, 432)
        Me.btnFindBatchNo.Name = "btnFindBatchNo"
        Me.btnFindBatchNo.Size = New System.Drawing.Size(33, 21)
        Me.btnFindBatchNo.TabIndex = 516
        Me.btnFindBatchNo.TabStop = False
        Me.btnFindBatchNo.Text = "..."
        Me.btnFindBatchNo.UseVisualStyleBackColor = False
        '
        'tbFindBatch
        '
        Me.tbFindBatch.BackColor = System.Drawing.Color.Honeydew
        Me.tbFindBatch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFindBatch.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbFindBatch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFindBatch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbFindBatch.Location = New System.Drawing.Point(33, 432)
        Me.tbFindBatch.MaxLength = 12
        Me.tbFindBatch.Name = "tbFindBatch"
        Me.tbFindBatch.Size = New System.Drawing.Size(104, 21)
        Me.tbFindBatch.TabIndex = 515
        Me.tbFindBatch.Tag = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(33, 416)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 13)
        Me.Label6.TabIndex = 514
        Me.Label6.Text = "Find Batch No"
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.White
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefresh.Location = New System.Drawing.Point(8, 112)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(162, 30)
        Me.btnRefresh.TabIndex = 512
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh Batch List"
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(8, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 32)
        Me.Label5.TabIndex = 513
        Me.Label5.Text = "Change the Dates then Click 'Refresh Batch List'"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dtTo
        '
        Me.dtTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTo.Location = New System.Drawing.Point(4, 58)
        Me.dtTo.Name = "dtTo"
        Me.dtTo.Size = New System.Drawing.Size(162, 21)
        Me.dtTo.TabIndex = 509
        '
        'dtFrom
        '
        Me.dtFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtFrom.Location = New System.Drawing.Point(4, 19)
        Me.dtFrom.Name = "dtFrom"
        Me.dtFrom.Size = New System.Drawing.Size(162, 21)
        Me.dtFrom.TabIndex = 509
        '
        'cbSaw
        '
        Me.cbSaw.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSaw.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSaw.FormattingEnabled = True
        Me.cbSaw.Items.AddRange(New Object() {"Schelling One", "Schelling Two", "Schelling Three"})
        Me.cbSaw.Location = New System.Drawing.Point(8, 304)
        Me.cbSaw.Name = "cbSaw"
        Me.cbSaw.Size = New System.Drawing.Size(162, 21)
        Me.cbSaw.TabIndex = 508
        Me.cbSaw.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(7, 288)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(138, 13)
        Me.Label4.TabIndex = 510
        Me.Label4.Text = "Move Batch to Machine"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(4, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 13)
        Me.Label3.TabIndex = 510
        Me.Label3.Text = "Show Batches To"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(3, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(117, 13)
        Me.Label2.TabIndex = 510
        Me.Label2.Text = "Show Batches From"
        '
        'rbThree
        '
        Me.rbThree.AutoSize = True
        Me.rbThree.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbThree.ForeColor = System.Drawing.Color.Navy
        Me.rbThree.Location = New System.Drawing.Point(9, 192)
        Me.rbThree.Name = "rbThree"
        Me.rbThree.Size = New System.Drawing.Size(111, 17)
        Me.rbThree.TabIndex = 507
        Me.rbThree.Text = "Schelling Three"
        Me.rbThree.UseVisualStyleBackColor = True
        Me.rbThree.Visible = False
        '
        'rbTwo
        '
        Me.rbTwo.AutoSize = True
        Me.rbTwo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTwo.ForeColor = System.Drawing.Color.Navy
        Me.rbTwo.Location = New System.Drawing.Point(9, 169)
        Me.rbTwo.Name = "rbTwo"
        Me.rbTwo.Size = New System.Drawing.Size(101, 17)
        Me.rbTwo.TabIndex = 507
        Me.rbTwo.Text = "Schelling Two"
        Me.rbTwo.UseVisualStyleBackColor = True
        Me.rbTwo.Visible = False
        '
        'rbOne
        '
        Me.rbOne.AutoSize = True
        Me.rbOne.Checked = True
        Me.rbOne.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOne.ForeColor = System.Drawing.Color.Navy
        Me.rbOne.Location = New System.Drawing.Point(9, 146)
        Me.rbOne.Name = "rbOne"
        Me.rbOne.Size = New System.Drawing.Size(100, 17)
        Me.rbOne.TabIndex = 507
        Me.rbOne.TabStop = True
        Me.rbOne.Text = "Schelling One"
        Me.rbOne.UseVisualStyleBackColor = True
        Me.rbOne.Visible = False
        '
        'btDown
        '
        Me.btDown.BackColor = System.Drawing.Color.White
        Me.btDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btDown.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDown.Image = CType(resources.GetObject("btDown.Image"), System.Drawing.Image)
        Me.btDown.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btDown.Location = New System.Drawing.Point(8, 251)
        Me.btDown.Name = "btDown"
        Me.btDown.Size = New System.Drawing.Size(162, 30)
        Me.btDown.TabIndex = 506
        Me.btDown.TabStop = False
        Me.btDown.Text = "Move Batch Down"
        Me.btDown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btDown.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(8, 368)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(162, 44)
        Me.Button1.TabIndex = 506
        Me.Button1.TabStop = False
        Me.Button1.Text = "Print Batch List Barcodes"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btMoveSaw
        '
        Me.btMoveSaw.BackColor = System.Drawing.Color.White
        Me.btMoveSaw.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btMoveSaw.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btMoveSaw.Image = CType(resources.GetObject("btMoveSaw.Image"), System.Drawing.Image)
        Me.btMoveSaw.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btMoveSaw.Location = New System.Drawing.Point(8, 332)
        Me.btMoveSaw.Name = "btMoveSaw"
        Me.btMoveSaw.Size = New System.Drawing.Size(162, 30)
        Me.btMoveSaw.TabIndex = 506
        Me.btMoveSaw.TabStop = False
        Me.btMoveSaw.Text = "Move Selected Batch"
        Me.btMoveSaw.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btMoveSaw.UseVisualStyleBackColor = False
        '
        'btUp
        '
        Me.btUp.BackColor = System.Drawing.Color.White
        Me.btUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btUp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btUp.Image = CType(resources.GetObject("btUp.Image"), System.Drawing.Image)
        Me.btUp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btUp.Location = New System.Drawing.Point(8, 215)
        Me.btUp.Name = "btUp"
        Me.btUp.Size = New System.Drawing.Size(162, 30)
        Me.btUp.TabIndex = 506
        Me.btUp.TabStop = False
        Me.btUp.Text = "Move Batch Up"
        Me.btUp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btUp.UseVisualStyleBackColor = False
        '
        'lblFont
        '
        Me.lblFont.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFont.ForeColor = System.Drawing.Color.Navy
        Me.lblFont.Location = New System.Drawing.Point(64, 324)
        Me.lblFont.Name = "lblFont"
        Me.lblFont.Size = New System.Drawing.Size(56, 24)
        Me.lblFont.TabIndex = 511
        Me.lblFont.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.SplitContainer2.Panel1.Controls.Add(Me.lbBatchShed)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.hiddenBatchRefreshList)
        Me.SplitContainer2.Panel2.Controls.Add(Me.hiddenBatchtoMachineList)
        Me.SplitContainer2.Panel2.Controls.Add(Me.lvOrders)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer2.Size = New System.Drawing.Size(774, 564)
        Me.SplitContainer2.SplitterDistance = 327
        Me.SplitContainer2.TabIndex = 453
        '
        'lbBatchShed
        '
        Me.lbBatchShed.BackColor = System.Drawing.Color.MistyRose
        Me.lbBatchShed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbBatchShed.CheckBoxes = True
        Me.lbBatchShed.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader13, Me.ColumnHeader14})
        Me.lbBatchShed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbBatchShed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbBatchShed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbBatchShed.FullRowSelect = True
        Me.lbBatchShed.GridLines = True
        Me.lbBatchShed.HideSelection = False
        Me.lbBatchShed.Location = New System.Drawing.Point(0, 20)
        Me.lbBatchShed.MultiSelect = False
        Me.lbBatchShed.Name = "lbBatchShed"
        Me.lbBatchShed.Size = New System.Drawing.Size(774, 307)
        Me.lbBatchShed.TabIndex = 453
        Me.lbBatchShed.TabStop = False
        Me.lbBatchShed.UseCompatibleStateImageBehavior = False
        Me.lbBatchShed.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Width = 0
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Batch Number"
        Me.ColumnHeader12.Width = 80
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Batch Date"
        Me.ColumnHeader1.Width = 80
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Batch Time"
        Me.ColumnHeader2.Width = 80
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Colour"
        Me.ColumnHeader3.Width = 120
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "No. of Parts"
        Me.ColumnHeader4.Width = 80
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Parts Cut"
        Me.ColumnHeader5.Width = 80
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Parts Left"
        Me.ColumnHeader9.Width = 80
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Batch Status"
        Me.ColumnHeader10.Width = 80
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Batch Type"
        Me.ColumnHeader13.Width = 80
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "User"
        Me.ColumnHeader14.Width = 80
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lRemain)
        Me.Panel1.Controls.Add(Me.lCut)
        Me.Panel1.Controls.Add(Me.lTot)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(774, 20)
        Me.Panel1.TabIndex = 454
        '
        'lRemain
        '
        Me.lRemain.AutoSize = True
        Me.lRemain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lRemain.ForeColor = System.Drawing.Color.Navy
        Me.lRemain.Location = New System.Drawing.Point(249, 2)
        Me.lRemain.Name = "lRemain"
        Me.lRemain.Size = New System.Drawing.Size(82, 13)
        Me.lRemain.TabIndex = 510
        Me.lRemain.Text = "Total Remain"
        '
        'lCut
        '
        Me.lCut.AutoSize = True
        Me.lCut.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lCut.ForeColor = System.Drawing.Color.Navy
        Me.lCut.Location = New System.Drawing.Point(126, 2)
        Me.lCut.Name = "lCut"
        Me.lCut.Size = New System.Drawing.Size(58, 13)
        Me.lCut.TabIndex = 510
        Me.lCut.Text = "Total Cut"
        '
        'lTot
        '
        Me.lTot.AutoSize = True
        Me.lTot.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lTot.ForeColor = System.Drawing.Color.Navy
        Me.lTot.Location = New System.Drawing.Point(3, 2)
        Me.lTot.Name = "lTot"
        Me.lTot.Size = New System.Drawing.Size(69, 13)
        Me.lTot.TabIndex = 510
        Me.lTot.Text = "Total Parts"
        '
        'hiddenBatchRefreshList
        '
        Me.hiddenBatchRefreshList.Location = New System.Drawing.Point(666, 130)
        Me.hiddenBatchRefreshList.Name = "hiddenBatchRefreshList"
        Me.hiddenBatchRefreshList.Size = New System.Drawing.Size(96, 40)
        Me.hiddenBatchRefreshList.TabIndex = 523
        Me.hiddenBatchRefreshList.Visible = False
        '
        'hiddenBatchtoMachineList
        '
        Me.hiddenBatchtoMachineList.Location = New System.Drawing.Point(667, 179)
        Me.hiddenBatchtoMachineList.Name = "hiddenBatchtoMachineList"
        Me.hiddenBatchtoMachineList.Size = New System.Drawing.Size(96, 43)
        Me.hiddenBatchtoMachineList.TabIndex = 522
        Me.hiddenBatchtoMachineList.Visible = False
        '
        'lvOrders
        '
        Me.lvOrders.BackColor = System.Drawing.Color.MistyRose
        Me.lvOrders.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvOrders.CheckBoxes = True
        Me.lvOrders.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader15, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.lvOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvOrders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvOrders.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvOrders.FullRowSelect = True
        Me.lvOrders.GridLines = True
        Me.lvOrders.HideSelection = False
        Me.lvOrders.Location = New System.Drawing.Point(0, 20)
        Me.lvOrders.MultiSelect = False
        Me.lvOrders.Name = "lvOrders"
        Me.lvOrders.Size = New System.Drawing.Size(774, 213)
        Me.lvOrders.TabIndex = 454
        Me.lvOrders.TabStop = False
        Me.lvOrders.UseCompatibleStateImageBehavior = False
        Me.lvOrders.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Order No"
        Me.ColumnHeader15.Width = 120
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Colour"
        Me.ColumnHeader6.Width = 120
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "No of Parts"
        Me.ColumnHeader7.Width = 80
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "No of Units"
        Me.ColumnHeader8.Width = 80
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.tunits)
        Me.Panel2.Controls.Add(Me.tParts)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(774, 20)
        Me.Panel2.TabIndex = 455
        '
        'tunits
        '
        Me.tunits.AutoSize = True
        Me.tunits.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tunits.ForeColor = System.Drawing.Color.Navy
        Me.tunits.Location = New System.Drawing.Point(126, 4)
        Me.tunits.Name = "tunits"
        Me.tunits.Size = New System.Drawing.Size(68, 13)
        Me.tunits.TabIndex = 510
        Me.tunits.Text = "Total Units"
        '
        'tParts
        '
        Me.tParts.AutoSize = True
        Me.tParts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tParts.ForeColor = System.Drawing.Color.Navy
        Me.tParts.Location = New System.Drawing.Point(3, 4)
        Me.tParts.Name = "tParts"
        Me.tParts.Size = New System.Drawing.Size(69, 13)
        Me.tParts.TabIndex = 510
        Me.tParts.Text = "Total Parts"
        '
        'frmBatchSched
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(954, 594)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmBatchSched"
        Me.Text = "frmBlank"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.MachineRefreshDropdown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbSaw2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.hiddenBatchRefreshList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hiddenBatchtoMachineList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents rbThree As System.Windows.Forms.RadioButton
    Friend WithEvents rbTwo As System.Windows.Forms.RadioButton
    Friend WithEvents rbOne As System.Windows.Forms.RadioButton
    Friend WithEvents btDown As System.Windows.Forms.Button
    Friend WithEvents btUp As System.Windows.Forms.Button
    Friend WithEvents cbSaw As System.Windows.Forms.ComboBox
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents lbBatchShed As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvOrders As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lRemain As System.Windows.Forms.Label
    Friend WithEvents lCut As System.Windows.Forms.Label
    Friend WithEvents lTot As System.Windows.Forms.Label
    Friend WithEvents tunits As System.Windows.Forms.Label
    Friend WithEvents tParts As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btMoveSaw As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnFindBatchNo As System.Windows.Forms.Button
    Friend WithEvents tbFindBatch As System.Windows.Forms.TextBox
    Friend WithEvents btnFindOrdNo As System.Windows.Forms.Button
    Friend WithEvents txtFindOrd As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents cbSaw2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents hiddenBatchtoMachineList As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents MachineRefreshDropdown As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents hiddenBatchRefreshList As DevExpress.XtraEditors.ListBoxControl
End Class
