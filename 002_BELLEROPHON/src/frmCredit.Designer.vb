Partial Class frmCredit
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

    Private components As System.ComponentModel.IContainer

    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents pLeft As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblSOOrderCount As System.Windows.Forms.Label
    Friend WithEvents pFilter As System.Windows.Forms.Panel
    Friend WithEvents txtSO As System.Windows.Forms.TextBox
    Friend WithEvents btnFindSO As System.Windows.Forms.Button
    Friend WithEvents txtFindSO As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents rbDelDate As System.Windows.Forms.RadioButton
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents rbOrdDate As System.Windows.Forms.RadioButton
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnCreditList As System.Windows.Forms.Button
    Friend WithEvents btnShowCredNote As System.Windows.Forms.Button
    Friend WithEvents lvOrders As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tcCredit As System.Windows.Forms.TabControl
    Friend WithEvents tpAdjustments As System.Windows.Forms.TabPage
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pPayments As System.Windows.Forms.Panel
    Friend WithEvents pDetails As System.Windows.Forms.Panel
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtOrdNo As System.Windows.Forms.TextBox
    Friend WithEvents txtOrdDate As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDelDate As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents txtCustRef As System.Windows.Forms.TextBox
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents txtDefCarcass As System.Windows.Forms.TextBox
    Friend WithEvents txtDefRange As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtCustName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lvItems As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lvAdjustments As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblCreditHead As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnAmend As System.Windows.Forms.Button
    Friend WithEvents btnAddNew As System.Windows.Forms.Button
    Friend WithEvents txtModDate As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtModBy As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtAddDate As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtAddBy As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtpPaymentDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtAdjustment As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnAdjustments As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCredit))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.tcCredit = New System.Windows.Forms.TabControl
        Me.tpAdjustments = New System.Windows.Forms.TabPage
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pPayments = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lvAdjustments = New System.Windows.Forms.ListView
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.lblCreditHead = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnRemove = New System.Windows.Forms.Button
        Me.btnAmend = New System.Windows.Forms.Button
        Me.btnAddNew = New System.Windows.Forms.Button
        Me.txtModDate = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtModBy = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtAddDate = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtAddBy = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.dtpPaymentDate = New System.Windows.Forms.DateTimePicker
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtDesc = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtAdjustment = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.pDetails = New System.Windows.Forms.Panel
        Me.lvItems = New System.Windows.Forms.ListView
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtOrdNo = New System.Windows.Forms.TextBox
        Me.txtOrdDate = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtDelDate = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.txtCustRef = New System.Windows.Forms.TextBox
        Me.Label111 = New System.Windows.Forms.Label
        Me.txtDefCarcass = New System.Windows.Forms.TextBox
        Me.txtDefRange = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtCustName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.pLeft = New System.Windows.Forms.Panel
        Me.lvOrders = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnAdjustments = New System.Windows.Forms.Button
        Me.btnShowCredNote = New System.Windows.Forms.Button
        Me.btnCreditList = New System.Windows.Forms.Button
        Me.lblSOOrderCount = New System.Windows.Forms.Label
        Me.pFilter = New System.Windows.Forms.Panel
        Me.txtSO = New System.Windows.Forms.TextBox
        Me.btnFindSO = New System.Windows.Forms.Button
        Me.txtFindSO = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.rbDelDate = New System.Windows.Forms.RadioButton
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.rbOrdDate = New System.Windows.Forms.RadioButton
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.tcCredit.SuspendLayout()
        Me.tpAdjustments.SuspendLayout()
        Me.pPayments.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pDetails.SuspendLayout()
        Me.pLeft.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pFilter.SuspendLayout()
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
        Me.Label1.Text = "Credit Notes"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(968, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.tcCredit)
        Me.pMain.Controls.Add(Me.pLeft)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(968, 612)
        Me.pMain.TabIndex = 30
        '
        'tcCredit
        '
        Me.tcCredit.Controls.Add(Me.tpAdjustments)
        Me.tcCredit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcCredit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcCredit.Location = New System.Drawing.Point(216, 0)
        Me.tcCredit.Name = "tcCredit"
        Me.tcCredit.SelectedIndex = 0
        Me.tcCredit.Size = New System.Drawing.Size(750, 610)
        Me.tcCredit.TabIndex = 305
        '
        'tpAdjustments
        '
        Me.tpAdjustments.Controls.Add(Me.Splitter1)
        Me.tpAdjustments.Controls.Add(Me.pPayments)
        Me.tpAdjustments.Controls.Add(Me.pDetails)
        Me.tpAdjustments.Location = New System.Drawing.Point(4, 22)
        Me.tpAdjustments.Name = "tpAdjustments"
        Me.tpAdjustments.Size = New System.Drawing.Size(742, 584)
        Me.tpAdjustments.TabIndex = 0
        Me.tpAdjustments.Tag = "True"
        Me.tpAdjustments.Text = "Credit Adjustments"
        Me.tpAdjustments.UseVisualStyleBackColor = True
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Enabled = False
        Me.Splitter1.Location = New System.Drawing.Point(0, 224)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Splitter1.Size = New System.Drawing.Size(742, 4)
        Me.Splitter1.TabIndex = 430
        Me.Splitter1.TabStop = False
        '
        'pPayments
        '
        Me.pPayments.BackColor = System.Drawing.Color.Transparent
        Me.pPayments.Controls.Add(Me.Panel3)
        Me.pPayments.Controls.Add(Me.Panel2)
        Me.pPayments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pPayments.Location = New System.Drawing.Point(0, 224)
        Me.pPayments.Name = "pPayments"
        Me.pPayments.Size = New System.Drawing.Size(742, 360)
        Me.pPayments.TabIndex = 381
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lvAdjustments)
        Me.Panel3.Controls.Add(Me.lblCreditHead)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 144)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(742, 216)
        Me.Panel3.TabIndex = 382
        '
        'lvAdjustments
        '
        Me.lvAdjustments.BackColor = System.Drawing.Color.MistyRose
        Me.lvAdjustments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvAdjustments.CheckBoxes = True
        Me.lvAdjustments.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11})
        Me.lvAdjustments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvAdjustments.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvAdjustments.ForeColor = System.Drawing.Color.Green
        Me.lvAdjustments.FullRowSelect = True
        Me.lvAdjustments.GridLines = True
        Me.lvAdjustments.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvAdjustments.HideSelection = False
        Me.lvAdjustments.Location = New System.Drawing.Point(0, 16)
        Me.lvAdjustments.MultiSelect = False
        Me.lvAdjustments.Name = "lvAdjustments"
        Me.lvAdjustments.Size = New System.Drawing.Size(742, 200)
        Me.lvAdjustments.TabIndex = 381
        Me.lvAdjustments.TabStop = False
        Me.lvAdjustments.UseCompatibleStateImageBehavior = False
        Me.lvAdjustments.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "New Credit £"
        Me.ColumnHeader4.Width = 75
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Description"
        Me.ColumnHeader5.Width = 120
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Credit Date"
        Me.ColumnHeader6.Width = 80
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Added By"
        Me.ColumnHeader7.Width = 100
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Date Added"
        Me.ColumnHeader8.Width = 105
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Last Mod By"
        Me.ColumnHeader9.Width = 100
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Date Mod"
        Me.ColumnHeader10.Width = 105
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "ID"
        '
        'lblCreditHead
        '
        Me.lblCreditHead.BackColor = System.Drawing.Color.Transparent
        Me.lblCreditHead.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblCreditHead.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditHead.ForeColor = System.Drawing.Color.Navy
        Me.lblCreditHead.Location = New System.Drawing.Point(0, 0)
        Me.lblCreditHead.Name = "lblCreditHead"
        Me.lblCreditHead.Size = New System.Drawing.Size(742, 16)
        Me.lblCreditHead.TabIndex = 382
        Me.lblCreditHead.Text = "Credit Adjustments"
        Me.lblCreditHead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.btnClear)
        Me.Panel2.Controls.Add(Me.btnRemove)
        Me.Panel2.Controls.Add(Me.btnAmend)
        Me.Panel2.Controls.Add(Me.btnAddNew)
        Me.Panel2.Controls.Add(Me.txtModDate)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.txtModBy)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.txtAddDate)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.txtAddBy)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.dtpPaymentDate)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.txtDesc)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.txtAdjustment)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(742, 144)
        Me.Panel2.TabIndex = 381
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(742, 16)
        Me.Label4.TabIndex = 382
        Me.Label4.Text = "Adjustment Details"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnClear
        '
        Me.btnClear.BackColor = System.Drawing.Color.White
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClear.Location = New System.Drawing.Point(528, 32)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(96, 32)
        Me.btnClear.TabIndex = 465
        Me.btnClear.TabStop = False
        Me.btnClear.Text = "Clear Info"
        Me.btnClear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClear.UseVisualStyleBackColor = False
        '
        'btnRemove
        '
        Me.btnRemove.BackColor = System.Drawing.Color.White
        Me.btnRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemove.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemove.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRemove.Location = New System.Drawing.Point(632, 104)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(96, 32)
        Me.btnRemove.TabIndex = 464
        Me.btnRemove.TabStop = False
        Me.btnRemove.Text = "Remove Ticked"
        Me.btnRemove.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemove.UseVisualStyleBackColor = False
        '
        'btnAmend
        '
        Me.btnAmend.BackColor = System.Drawing.Color.White
        Me.btnAmend.Enabled = False
        Me.btnAmend.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAmend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAmend.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAmend.Location = New System.Drawing.Point(528, 104)
        Me.btnAmend.Name = "btnAmend"
        Me.btnAmend.Size = New System.Drawing.Size(96, 32)
        Me.btnAmend.TabIndex = 463
        Me.btnAmend.TabStop = False
        Me.btnAmend.Text = "Amend"
        Me.btnAmend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAmend.UseVisualStyleBackColor = False
        '
        'btnAddNew
        '
        Me.btnAddNew.BackColor = System.Drawing.Color.White
        Me.btnAddNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddNew.Location = New System.Drawing.Point(424, 104)
        Me.btnAddNew.Name = "btnAddNew"
        Me.btnAddNew.Size = New System.Drawing.Size(96, 32)
        Me.btnAddNew.TabIndex = 450
        Me.btnAddNew.TabStop = False
        Me.btnAddNew.Text = "Add New"
        Me.btnAddNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddNew.UseVisualStyleBackColor = False
        '
        'txtModDate
        '
        Me.txtModDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtModDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtModDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtModDate.Location = New System.Drawing.Point(248, 112)
        Me.txtModDate.MaxLength = 0
        Me.txtModDate.Name = "txtModDate"
        Me.txtModDate.ReadOnly = True
        Me.txtModDate.Size = New System.Drawing.Size(120, 21)
        Me.txtModDate.TabIndex = 462
        Me.txtModDate.TabStop = False
        Me.txtModDate.Tag = ""
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(248, 96)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 16)
        Me.Label11.TabIndex = 461
        Me.Label11.Text = "Date Mod"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtModBy
        '
        Me.txtModBy.BackColor = System.Drawing.Color.MistyRose
        Me.txtModBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtModBy.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtModBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtModBy.Location = New System.Drawing.Point(16, 112)
        Me.txtModBy.MaxLength = 0
        Me.txtModBy.Name = "txtModBy"
        Me.txtModBy.ReadOnly = True
        Me.txtModBy.Size = New System.Drawing.Size(224, 21)
        Me.txtModBy.TabIndex = 460
        Me.txtModBy.TabStop = False
        Me.txtModBy.Tag = ""
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(16, 96)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 16)
        Me.Label12.TabIndex = 459
        Me.Label12.Text = "Last Mod By"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAddDate
        '
        Me.txtAddDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtAddDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAddDate.Location = New System.Drawing.Point(248, 72)
        Me.txtAddDate.MaxLength = 0
        Me.txtAddDate.Name = "txtAddDate"
        Me.txtAddDate.ReadOnly = True
        Me.txtAddDate.Size = New System.Drawing.Size(120, 21)
        Me.txtAddDate.TabIndex = 458
        Me.txtAddDate.TabStop = False
        Me.txtAddDate.Tag = ""
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(248, 56)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 16)
        Me.Label10.TabIndex = 457
        Me.Label10.Text = "Date Added"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAddBy
        '
        Me.txtAddBy.BackColor = System.Drawing.Color.MistyRose
        Me.txtAddBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddBy.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAddBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAddBy.Location = New System.Drawing.Point(16, 72)
        Me.txtAddBy.MaxLength = 0
        Me.txtAddBy.Name = "txtAddBy"
        Me.txtAddBy.ReadOnly = True
        Me.txtAddBy.Size = New System.Drawing.Size(224, 21)
        Me.txtAddBy.TabIndex = 456
        Me.txtAddBy.TabStop = False
        Me.txtAddBy.Tag = ""
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(16, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 16)
        Me.Label9.TabIndex = 455
        Me.Label9.Text = "Added By"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpPaymentDate
        '
        Me.dtpPaymentDate.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpPaymentDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpPaymentDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpPaymentDate.Location = New System.Drawing.Point(424, 32)
        Me.dtpPaymentDate.Name = "dtpPaymentDate"
        Me.dtpPaymentDate.Size = New System.Drawing.Size(96, 21)
        Me.dtpPaymentDate.TabIndex = 449
        Me.dtpPaymentDate.TabStop = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(416, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 16)
        Me.Label8.TabIndex = 454
        Me.Label8.Text = "Adjustment Date"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDesc
        '
        Me.txtDesc.BackColor = System.Drawing.Color.Honeydew
        Me.txtDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDesc.Location = New System.Drawing.Point(112, 32)
        Me.txtDesc.MaxLength = 50
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(296, 21)
        Me.txtDesc.TabIndex = 452
        Me.txtDesc.Tag = ""
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(112, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 16)
        Me.Label7.TabIndex = 453
        Me.Label7.Text = "Description"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAdjustment
        '
        Me.txtAdjustment.BackColor = System.Drawing.Color.Honeydew
        Me.txtAdjustment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdjustment.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdjustment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAdjustment.Location = New System.Drawing.Point(16, 32)
        Me.txtAdjustment.MaxLength = 11
        Me.txtAdjustment.Name = "txtAdjustment"
        Me.txtAdjustment.Size = New System.Drawing.Size(72, 21)
        Me.txtAdjustment.TabIndex = 451
        Me.txtAdjustment.Tag = ""
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(16, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 16)
        Me.Label6.TabIndex = 448
        Me.Label6.Text = "New Credit £"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pDetails
        '
        Me.pDetails.Controls.Add(Me.lvItems)
        Me.pDetails.Controls.Add(Me.TextBox2)
        Me.pDetails.Controls.Add(Me.Label5)
        Me.pDetails.Controls.Add(Me.txtOrdNo)
        Me.pDetails.Controls.Add(Me.txtOrdDate)
        Me.pDetails.Controls.Add(Me.Label3)
        Me.pDetails.Controls.Add(Me.txtDelDate)
        Me.pDetails.Controls.Add(Me.Label58)
        Me.pDetails.Controls.Add(Me.txtCustRef)
        Me.pDetails.Controls.Add(Me.Label111)
        Me.pDetails.Controls.Add(Me.txtDefCarcass)
        Me.pDetails.Controls.Add(Me.txtDefRange)
        Me.pDetails.Controls.Add(Me.Label36)
        Me.pDetails.Controls.Add(Me.Label35)
        Me.pDetails.Controls.Add(Me.txtCustName)
        Me.pDetails.Controls.Add(Me.Label2)
        Me.pDetails.Dock = System.Windows.Forms.DockStyle.Top
        Me.pDetails.Location = New System.Drawing.Point(0, 0)
        Me.pDetails.Name = "pDetails"
        Me.pDetails.Size = New System.Drawing.Size(742, 224)
        Me.pDetails.TabIndex = 382
        '
        'lvItems
        '
        Me.lvItems.BackColor = System.Drawing.Color.MistyRose
        Me.lvItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19})
        Me.lvItems.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lvItems.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvItems.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvItems.FullRowSelect = True
        Me.lvItems.GridLines = True
        Me.lvItems.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvItems.HideSelection = False
        Me.lvItems.Location = New System.Drawing.Point(0, 88)
        Me.lvItems.MultiSelect = False
        Me.lvItems.Name = "lvItems"
        Me.lvItems.Size = New System.Drawing.Size(742, 136)
        Me.lvItems.TabIndex = 430
        Me.lvItems.TabStop = False
        Me.lvItems.UseCompatibleStateImageBehavior = False
        Me.lvItems.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Qty"
        Me.ColumnHeader12.Width = 40
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Code"
        Me.ColumnHeader13.Width = 100
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Handing"
        Me.ColumnHeader14.Width = 55
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Description"
        Me.ColumnHeader15.Width = 120
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Range"
        Me.ColumnHeader16.Width = 100
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Carcass"
        Me.ColumnHeader17.Width = 100
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Price £"
        Me.ColumnHeader18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "ITEMID"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.MistyRose
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox2.Location = New System.Drawing.Point(448, 8)
        Me.TextBox2.MaxLength = 25
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(22, 21)
        Me.TextBox2.TabIndex = 401
        Me.TextBox2.TabStop = False
        Me.TextBox2.Tag = ""
        Me.TextBox2.Text = "SO"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(358, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 16)
        Me.Label5.TabIndex = 415
        Me.Label5.Text = "Order No"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOrdNo
        '
        Me.txtOrdNo.BackColor = System.Drawing.Color.MistyRose
        Me.txtOrdNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrdNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrdNo.Location = New System.Drawing.Point(469, 8)
        Me.txtOrdNo.MaxLength = 0
        Me.txtOrdNo.Name = "txtOrdNo"
        Me.txtOrdNo.ReadOnly = True
        Me.txtOrdNo.Size = New System.Drawing.Size(105, 21)
        Me.txtOrdNo.TabIndex = 402
        Me.txtOrdNo.TabStop = False
        Me.txtOrdNo.Tag = ""
        '
        'txtOrdDate
        '
        Me.txtOrdDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtOrdDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrdDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrdDate.Location = New System.Drawing.Point(448, 56)
        Me.txtOrdDate.MaxLength = 0
        Me.txtOrdDate.Name = "txtOrdDate"
        Me.txtOrdDate.ReadOnly = True
        Me.txtOrdDate.Size = New System.Drawing.Size(120, 21)
        Me.txtOrdDate.TabIndex = 414
        Me.txtOrdDate.TabStop = False
        Me.txtOrdDate.Tag = ""
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(358, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 16)
        Me.Label3.TabIndex = 413
        Me.Label3.Text = "Order Date"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDelDate
        '
        Me.txtDelDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtDelDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDelDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDelDate.Location = New System.Drawing.Point(656, 56)
        Me.txtDelDate.MaxLength = 0
        Me.txtDelDate.Name = "txtDelDate"
        Me.txtDelDate.ReadOnly = True
        Me.txtDelDate.Size = New System.Drawing.Size(79, 21)
        Me.txtDelDate.TabIndex = 412
        Me.txtDelDate.TabStop = False
        Me.txtDelDate.Tag = ""
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Navy
        Me.Label58.Location = New System.Drawing.Point(575, 58)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(88, 16)
        Me.Label58.TabIndex = 411
        Me.Label58.Text = "Delivery Date"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCustRef
        '
        Me.txtCustRef.BackColor = System.Drawing.Color.MistyRose
        Me.txtCustRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustRef.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustRef.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustRef.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustRef.Location = New System.Drawing.Point(448, 32)
        Me.txtCustRef.MaxLength = 30
        Me.txtCustRef.Name = "txtCustRef"
        Me.txtCustRef.ReadOnly = True
        Me.txtCustRef.Size = New System.Drawing.Size(240, 21)
        Me.txtCustRef.TabIndex = 410
        Me.txtCustRef.TabStop = False
        Me.txtCustRef.Tag = ""
        '
        'Label111
        '
        Me.Label111.BackColor = System.Drawing.Color.Transparent
        Me.Label111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.ForeColor = System.Drawing.Color.Navy
        Me.Label111.Location = New System.Drawing.Point(344, 32)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(104, 24)
        Me.Label111.TabIndex = 409
        Me.Label111.Text = "Customer Ref"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDefCarcass
        '
        Me.txtDefCarcass.BackColor = System.Drawing.Color.MistyRose
        Me.txtDefCarcass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDefCarcass.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDefCarcass.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefCarcass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDefCarcass.Location = New System.Drawing.Point(104, 56)
        Me.txtDefCarcass.MaxLength = 0
        Me.txtDefCarcass.Name = "txtDefCarcass"
        Me.txtDefCarcass.ReadOnly = True
        Me.txtDefCarcass.Size = New System.Drawing.Size(240, 21)
        Me.txtDefCarcass.TabIndex = 408
        Me.txtDefCarcass.TabStop = False
        Me.txtDefCarcass.Tag = ""
        '
        'txtDefRange
        '
        Me.txtDefRange.BackColor = System.Drawing.Color.MistyRose
        Me.txtDefRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDefRange.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDefRange.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefRange.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDefRange.Location = New System.Drawing.Point(104, 32)
        Me.txtDefRange.MaxLength = 0
        Me.txtDefRange.Name = "txtDefRange"
        Me.txtDefRange.ReadOnly = True
        Me.txtDefRange.Size = New System.Drawing.Size(240, 21)
        Me.txtDefRange.TabIndex = 407
        Me.txtDefRange.TabStop = False
        Me.txtDefRange.Tag = ""
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Navy
        Me.Label36.Location = New System.Drawing.Point(0, 56)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(104, 24)
        Me.Label36.TabIndex = 406
        Me.Label36.Text = "Default Colour"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Navy
        Me.Label35.Location = New System.Drawing.Point(8, 32)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(96, 24)
        Me.Label35.TabIndex = 405
        Me.Label35.Text = "Default Range"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustName
        '
        Me.txtCustName.BackColor = System.Drawing.Color.MistyRose
        Me.txtCustName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustName.Location = New System.Drawing.Point(104, 8)
        Me.txtCustName.MaxLength = 25
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.ReadOnly = True
        Me.txtCustName.Size = New System.Drawing.Size(240, 21)
        Me.txtCustName.TabIndex = 398
        Me.txtCustName.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(32, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 24)
        Me.Label2.TabIndex = 397
        Me.Label2.Text = "Customer"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pLeft
        '
        Me.pLeft.Controls.Add(Me.lvOrders)
        Me.pLeft.Controls.Add(Me.Panel1)
        Me.pLeft.Controls.Add(Me.lblSOOrderCount)
        Me.pLeft.Controls.Add(Me.pFilter)
        Me.pLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pLeft.Location = New System.Drawing.Point(0, 0)
        Me.pLeft.Name = "pLeft"
        Me.pLeft.Size = New System.Drawing.Size(216, 610)
        Me.pLeft.TabIndex = 1
        '
        'lvOrders
        '
        Me.lvOrders.BackColor = System.Drawing.Color.MistyRose
        Me.lvOrders.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvOrders.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvOrders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvOrders.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvOrders.FullRowSelect = True
        Me.lvOrders.GridLines = True
        Me.lvOrders.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvOrders.HideSelection = False
        Me.lvOrders.Location = New System.Drawing.Point(0, 128)
        Me.lvOrders.MultiSelect = False
        Me.lvOrders.Name = "lvOrders"
        Me.lvOrders.Size = New System.Drawing.Size(216, 328)
        Me.lvOrders.TabIndex = 380
        Me.lvOrders.TabStop = False
        Me.lvOrders.UseCompatibleStateImageBehavior = False
        Me.lvOrders.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Order No"
        Me.ColumnHeader1.Width = 80
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Customer"
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Outlet"
        Me.ColumnHeader3.Width = 100
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnAdjustments)
        Me.Panel1.Controls.Add(Me.btnShowCredNote)
        Me.Panel1.Controls.Add(Me.btnCreditList)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 456)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(216, 154)
        Me.Panel1.TabIndex = 315
        '
        'btnAdjustments
        '
        Me.btnAdjustments.BackColor = System.Drawing.Color.White
        Me.btnAdjustments.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdjustments.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdjustments.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdjustments.Location = New System.Drawing.Point(8, 8)
        Me.btnAdjustments.Name = "btnAdjustments"
        Me.btnAdjustments.Size = New System.Drawing.Size(200, 32)
        Me.btnAdjustments.TabIndex = 322
        Me.btnAdjustments.TabStop = False
        Me.btnAdjustments.Text = "Show Adjustments" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for Selected"
        Me.btnAdjustments.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAdjustments.UseVisualStyleBackColor = False
        '
        'btnShowCredNote
        '
        Me.btnShowCredNote.BackColor = System.Drawing.Color.White
        Me.btnShowCredNote.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowCredNote.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowCredNote.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShowCredNote.ImageIndex = 0
        Me.btnShowCredNote.Location = New System.Drawing.Point(8, 112)
        Me.btnShowCredNote.Name = "btnShowCredNote"
        Me.btnShowCredNote.Size = New System.Drawing.Size(200, 32)
        Me.btnShowCredNote.TabIndex = 321
        Me.btnShowCredNote.TabStop = False
        Me.btnShowCredNote.Text = "Show Credit Note for Selected"
        Me.btnShowCredNote.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShowCredNote.UseVisualStyleBackColor = False
        '
        'btnCreditList
        '
        Me.btnCreditList.BackColor = System.Drawing.Color.White
        Me.btnCreditList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCreditList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreditList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCreditList.ImageIndex = 0
        Me.btnCreditList.Location = New System.Drawing.Point(8, 72)
        Me.btnCreditList.Name = "btnCreditList"
        Me.btnCreditList.Size = New System.Drawing.Size(200, 32)
        Me.btnCreditList.TabIndex = 320
        Me.btnCreditList.TabStop = False
        Me.btnCreditList.Text = "Show Credit List for Dates"
        Me.btnCreditList.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCreditList.UseVisualStyleBackColor = False
        '
        'lblSOOrderCount
        '
        Me.lblSOOrderCount.BackColor = System.Drawing.SystemColors.Control
        Me.lblSOOrderCount.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSOOrderCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSOOrderCount.ForeColor = System.Drawing.Color.Navy
        Me.lblSOOrderCount.Location = New System.Drawing.Point(0, 112)
        Me.lblSOOrderCount.Name = "lblSOOrderCount"
        Me.lblSOOrderCount.Size = New System.Drawing.Size(216, 16)
        Me.lblSOOrderCount.TabIndex = 305
        Me.lblSOOrderCount.Text = "Orders (0)"
        Me.lblSOOrderCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pFilter
        '
        Me.pFilter.Controls.Add(Me.txtSO)
        Me.pFilter.Controls.Add(Me.btnFindSO)
        Me.pFilter.Controls.Add(Me.txtFindSO)
        Me.pFilter.Controls.Add(Me.Label57)
        Me.pFilter.Controls.Add(Me.btnRefresh)
        Me.pFilter.Controls.Add(Me.rbDelDate)
        Me.pFilter.Controls.Add(Me.dtpFrom)
        Me.pFilter.Controls.Add(Me.rbOrdDate)
        Me.pFilter.Controls.Add(Me.Label42)
        Me.pFilter.Controls.Add(Me.Label68)
        Me.pFilter.Controls.Add(Me.dtpTo)
        Me.pFilter.Dock = System.Windows.Forms.DockStyle.Top
        Me.pFilter.Location = New System.Drawing.Point(0, 0)
        Me.pFilter.Name = "pFilter"
        Me.pFilter.Size = New System.Drawing.Size(216, 112)
        Me.pFilter.TabIndex = 304
        '
        'txtSO
        '
        Me.txtSO.BackColor = System.Drawing.Color.Honeydew
        Me.txtSO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSO.Location = New System.Drawing.Point(59, 56)
        Me.txtSO.MaxLength = 25
        Me.txtSO.Name = "txtSO"
        Me.txtSO.ReadOnly = True
        Me.txtSO.Size = New System.Drawing.Size(22, 21)
        Me.txtSO.TabIndex = 313
        Me.txtSO.TabStop = False
        Me.txtSO.Tag = ""
        Me.txtSO.Text = "SO"
        Me.txtSO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnFindSO
        '
        Me.btnFindSO.BackColor = System.Drawing.Color.White
        Me.btnFindSO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindSO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindSO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFindSO.Location = New System.Drawing.Point(184, 56)
        Me.btnFindSO.Name = "btnFindSO"
        Me.btnFindSO.Size = New System.Drawing.Size(25, 21)
        Me.btnFindSO.TabIndex = 316
        Me.btnFindSO.TabStop = False
        Me.btnFindSO.Text = "..."
        Me.btnFindSO.UseVisualStyleBackColor = False
        '
        'txtFindSO
        '
        Me.txtFindSO.BackColor = System.Drawing.Color.Honeydew
        Me.txtFindSO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindSO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindSO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindSO.Location = New System.Drawing.Point(80, 56)
        Me.txtFindSO.MaxLength = 12
        Me.txtFindSO.Name = "txtFindSO"
        Me.txtFindSO.Size = New System.Drawing.Size(105, 21)
        Me.txtFindSO.TabIndex = 315
        Me.txtFindSO.Tag = ""
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Navy
        Me.Label57.Location = New System.Drawing.Point(8, 56)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(53, 16)
        Me.Label57.TabIndex = 314
        Me.Label57.Text = "Find"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.White
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.Location = New System.Drawing.Point(8, 80)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(200, 24)
        Me.btnRefresh.TabIndex = 312
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh List"
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'rbDelDate
        '
        Me.rbDelDate.AutoSize = True
        Me.rbDelDate.BackColor = System.Drawing.Color.Transparent
        Me.rbDelDate.Checked = True
        Me.rbDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDelDate.ForeColor = System.Drawing.Color.Navy
        Me.rbDelDate.Location = New System.Drawing.Point(112, 40)
        Me.rbDelDate.Name = "rbDelDate"
        Me.rbDelDate.Size = New System.Drawing.Size(102, 17)
        Me.rbDelDate.TabIndex = 311
        Me.rbDelDate.TabStop = True
        Me.rbDelDate.Text = "Delivery Date"
        Me.rbDelDate.UseVisualStyleBackColor = False
        '
        'dtpFrom
        '
        Me.dtpFrom.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpFrom.Location = New System.Drawing.Point(8, 16)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(96, 21)
        Me.dtpFrom.TabIndex = 306
        Me.dtpFrom.TabStop = False
        '
        'rbOrdDate
        '
        Me.rbOrdDate.AutoSize = True
        Me.rbOrdDate.BackColor = System.Drawing.Color.Transparent
        Me.rbOrdDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOrdDate.ForeColor = System.Drawing.Color.Navy
        Me.rbOrdDate.Location = New System.Drawing.Point(8, 40)
        Me.rbOrdDate.Name = "rbOrdDate"
        Me.rbOrdDate.Size = New System.Drawing.Size(87, 17)
        Me.rbOrdDate.TabIndex = 310
        Me.rbOrdDate.Text = "Order Date"
        Me.rbOrdDate.UseVisualStyleBackColor = False
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Navy
        Me.Label42.Location = New System.Drawing.Point(8, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(72, 16)
        Me.Label42.TabIndex = 307
        Me.Label42.Text = "Date From"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Navy
        Me.Label68.Location = New System.Drawing.Point(112, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(72, 16)
        Me.Label68.TabIndex = 309
        Me.Label68.Text = "Date To"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpTo
        '
        Me.dtpTo.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpTo.Location = New System.Drawing.Point(112, 16)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(96, 21)
        Me.dtpTo.TabIndex = 308
        Me.dtpTo.TabStop = False
        '
        'frmCredit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(968, 640)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCredit"
        Me.ShowInTaskbar = False
        Me.Text = "frmBlank"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.tcCredit.ResumeLayout(False)
        Me.tpAdjustments.ResumeLayout(False)
        Me.pPayments.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pDetails.ResumeLayout(False)
        Me.pDetails.PerformLayout()
        Me.pLeft.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pFilter.ResumeLayout(False)
        Me.pFilter.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
