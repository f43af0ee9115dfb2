<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTargets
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dgvEdit = New System.Windows.Forms.DataGridView
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rbItem = New System.Windows.Forms.RadioButton
        Me.rbOrd = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbCount = New System.Windows.Forms.RadioButton
        Me.rbSum = New System.Windows.Forms.RadioButton
        Me.rbMin = New System.Windows.Forms.RadioButton
        Me.rbMax = New System.Windows.Forms.RadioButton
        Me.rbAve = New System.Windows.Forms.RadioButton
        Me.Button2 = New System.Windows.Forms.Button
        Me.lv7 = New System.Windows.Forms.ListView
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.lv6 = New System.Windows.Forms.ListView
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.lv5 = New System.Windows.Forms.ListView
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.lv4 = New System.Windows.Forms.ListView
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.tbCrit = New System.Windows.Forms.TextBox
        Me.lv3 = New System.Windows.Forms.ListView
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.lv2 = New System.Windows.Forms.ListView
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.lvStat = New System.Windows.Forms.ListView
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader
        Me.lv1 = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.lvData = New System.Windows.Forms.ListView
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader
        Me.lvProd = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cbType = New System.Windows.Forms.ComboBox
        Me.cbSub = New System.Windows.Forms.ComboBox
        Me.cbYears = New System.Windows.Forms.ComboBox
        Me.btUpdate = New System.Windows.Forms.Button
        Me.btNew = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbTarget = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.tbName = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.pMain = New System.Windows.Forms.Panel
        Me.cbdatafieldsys = New System.Windows.Forms.ComboBox
        Me.cbordstatsys = New System.Windows.Forms.ComboBox
        Me.dgvDiv = New System.Windows.Forms.DataGridView
        Me.Label4 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.dgvSub = New System.Windows.Forms.DataGridView
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.dgvInd = New System.Windows.Forms.DataGridView
        Me.Label3 = New System.Windows.Forms.Label
        Me.pTop.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.pMain.SuspendLayout()
        CType(Me.dgvDiv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgvSub, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.dgvInd, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Label1.Text = "Performance Targets"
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
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvEdit)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1000, 274)
        Me.Panel1.TabIndex = 53
        '
        'dgvEdit
        '
        Me.dgvEdit.AllowUserToAddRows = False
        Me.dgvEdit.AllowUserToDeleteRows = False
        Me.dgvEdit.BackgroundColor = System.Drawing.Color.Honeydew
        Me.dgvEdit.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvEdit.GridColor = System.Drawing.Color.MidnightBlue
        Me.dgvEdit.Location = New System.Drawing.Point(0, 55)
        Me.dgvEdit.Name = "dgvEdit"
        Me.dgvEdit.Size = New System.Drawing.Size(1000, 71)
        Me.dgvEdit.TabIndex = 53
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GroupBox2)
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.lv7)
        Me.Panel3.Controls.Add(Me.lv6)
        Me.Panel3.Controls.Add(Me.lv5)
        Me.Panel3.Controls.Add(Me.lv4)
        Me.Panel3.Controls.Add(Me.tbCrit)
        Me.Panel3.Controls.Add(Me.lv3)
        Me.Panel3.Controls.Add(Me.lv2)
        Me.Panel3.Controls.Add(Me.lvStat)
        Me.Panel3.Controls.Add(Me.lv1)
        Me.Panel3.Controls.Add(Me.lvData)
        Me.Panel3.Controls.Add(Me.lvProd)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 126)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1000, 148)
        Me.Panel3.TabIndex = 54
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.rbItem)
        Me.GroupBox2.Controls.Add(Me.rbOrd)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(339, 111)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(159, 31)
        Me.GroupBox2.TabIndex = 52
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Query Detail"
        '
        'rbItem
        '
        Me.rbItem.AutoSize = True
        Me.rbItem.BackColor = System.Drawing.Color.Transparent
        Me.rbItem.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbItem.Location = New System.Drawing.Point(83, 11)
        Me.rbItem.Name = "rbItem"
        Me.rbItem.Size = New System.Drawing.Size(68, 15)
        Me.rbItem.TabIndex = 0
        Me.rbItem.Text = "Item Level"
        Me.rbItem.UseVisualStyleBackColor = False
        '
        'rbOrd
        '
        Me.rbOrd.AutoSize = True
        Me.rbOrd.BackColor = System.Drawing.Color.Transparent
        Me.rbOrd.Checked = True
        Me.rbOrd.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOrd.Location = New System.Drawing.Point(6, 11)
        Me.rbOrd.Name = "rbOrd"
        Me.rbOrd.Size = New System.Drawing.Size(72, 15)
        Me.rbOrd.TabIndex = 0
        Me.rbOrd.TabStop = True
        Me.rbOrd.Text = "Order Level"
        Me.rbOrd.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.rbCount)
        Me.GroupBox1.Controls.Add(Me.rbSum)
        Me.GroupBox1.Controls.Add(Me.rbMin)
        Me.GroupBox1.Controls.Add(Me.rbMax)
        Me.GroupBox1.Controls.Add(Me.rbAve)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(100, 111)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(233, 31)
        Me.GroupBox1.TabIndex = 52
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Function"
        '
        'rbCount
        '
        Me.rbCount.AutoSize = True
        Me.rbCount.BackColor = System.Drawing.Color.Transparent
        Me.rbCount.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCount.Location = New System.Drawing.Point(54, 11)
        Me.rbCount.Name = "rbCount"
        Me.rbCount.Size = New System.Drawing.Size(48, 15)
        Me.rbCount.TabIndex = 0
        Me.rbCount.Text = "Count"
        Me.rbCount.UseVisualStyleBackColor = False
        '
        'rbSum
        '
        Me.rbSum.AutoSize = True
        Me.rbSum.BackColor = System.Drawing.Color.Transparent
        Me.rbSum.Checked = True
        Me.rbSum.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSum.Location = New System.Drawing.Point(6, 11)
        Me.rbSum.Name = "rbSum"
        Me.rbSum.Size = New System.Drawing.Size(42, 15)
        Me.rbSum.TabIndex = 0
        Me.rbSum.TabStop = True
        Me.rbSum.Text = "Sum"
        Me.rbSum.UseVisualStyleBackColor = False
        '
        'rbMin
        '
        Me.rbMin.AutoSize = True
        Me.rbMin.BackColor = System.Drawing.Color.Transparent
        Me.rbMin.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbMin.Location = New System.Drawing.Point(192, 11)
        Me.rbMin.Name = "rbMin"
        Me.rbMin.Size = New System.Drawing.Size(38, 15)
        Me.rbMin.TabIndex = 0
        Me.rbMin.Text = "Min"
        Me.rbMin.UseVisualStyleBackColor = False
        '
        'rbMax
        '
        Me.rbMax.AutoSize = True
        Me.rbMax.BackColor = System.Drawing.Color.Transparent
        Me.rbMax.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbMax.Location = New System.Drawing.Point(155, 11)
        Me.rbMax.Name = "rbMax"
        Me.rbMax.Size = New System.Drawing.Size(40, 15)
        Me.rbMax.TabIndex = 0
        Me.rbMax.Text = "Max"
        Me.rbMax.UseVisualStyleBackColor = False
        '
        'rbAve
        '
        Me.rbAve.AutoSize = True
        Me.rbAve.BackColor = System.Drawing.Color.Transparent
        Me.rbAve.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbAve.Location = New System.Drawing.Point(100, 11)
        Me.rbAve.Name = "rbAve"
        Me.rbAve.Size = New System.Drawing.Size(59, 15)
        Me.rbAve.TabIndex = 0
        Me.rbAve.Text = "Average"
        Me.rbAve.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(500, 114)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(59, 28)
        Me.Button2.TabIndex = 59
        Me.Button2.Text = "View SQL"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'lv7
        '
        Me.lv7.BackColor = System.Drawing.Color.MistyRose
        Me.lv7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lv7.CheckBoxes = True
        Me.lv7.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader15, Me.ColumnHeader16})
        Me.lv7.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lv7.ForeColor = System.Drawing.Color.Maroon
        Me.lv7.Location = New System.Drawing.Point(900, 30)
        Me.lv7.Name = "lv7"
        Me.lv7.Size = New System.Drawing.Size(98, 79)
        Me.lv7.TabIndex = 58
        Me.lv7.UseCompatibleStateImageBehavior = False
        Me.lv7.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Level 7"
        Me.ColumnHeader15.Width = 80
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Width = 0
        '
        'lv6
        '
        Me.lv6.BackColor = System.Drawing.Color.MistyRose
        Me.lv6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lv6.CheckBoxes = True
        Me.lv6.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader13, Me.ColumnHeader14})
        Me.lv6.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lv6.ForeColor = System.Drawing.Color.Maroon
        Me.lv6.Location = New System.Drawing.Point(800, 30)
        Me.lv6.Name = "lv6"
        Me.lv6.Size = New System.Drawing.Size(98, 79)
        Me.lv6.TabIndex = 58
        Me.lv6.UseCompatibleStateImageBehavior = False
        Me.lv6.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Level 6"
        Me.ColumnHeader13.Width = 80
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Width = 0
        '
        'lv5
        '
        Me.lv5.BackColor = System.Drawing.Color.MistyRose
        Me.lv5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lv5.CheckBoxes = True
        Me.lv5.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader12})
        Me.lv5.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lv5.ForeColor = System.Drawing.Color.Maroon
        Me.lv5.Location = New System.Drawing.Point(700, 30)
        Me.lv5.Name = "lv5"
        Me.lv5.Size = New System.Drawing.Size(98, 79)
        Me.lv5.TabIndex = 58
        Me.lv5.UseCompatibleStateImageBehavior = False
        Me.lv5.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Level 5"
        Me.ColumnHeader11.Width = 80
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Width = 0
        '
        'lv4
        '
        Me.lv4.BackColor = System.Drawing.Color.MistyRose
        Me.lv4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lv4.CheckBoxes = True
        Me.lv4.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader10})
        Me.lv4.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lv4.ForeColor = System.Drawing.Color.Maroon
        Me.lv4.Location = New System.Drawing.Point(600, 30)
        Me.lv4.Name = "lv4"
        Me.lv4.Size = New System.Drawing.Size(98, 79)
        Me.lv4.TabIndex = 58
        Me.lv4.UseCompatibleStateImageBehavior = False
        Me.lv4.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Level 4"
        Me.ColumnHeader9.Width = 80
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Width = 0
        '
        'tbCrit
        '
        Me.tbCrit.BackColor = System.Drawing.Color.Honeydew
        Me.tbCrit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCrit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCrit.Location = New System.Drawing.Point(0, 121)
        Me.tbCrit.Name = "tbCrit"
        Me.tbCrit.Size = New System.Drawing.Size(98, 21)
        Me.tbCrit.TabIndex = 54
        '
        'lv3
        '
        Me.lv3.BackColor = System.Drawing.Color.MistyRose
        Me.lv3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lv3.CheckBoxes = True
        Me.lv3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8})
        Me.lv3.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lv3.ForeColor = System.Drawing.Color.Maroon
        Me.lv3.Location = New System.Drawing.Point(500, 30)
        Me.lv3.Name = "lv3"
        Me.lv3.Size = New System.Drawing.Size(98, 79)
        Me.lv3.TabIndex = 58
        Me.lv3.UseCompatibleStateImageBehavior = False
        Me.lv3.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Level 3"
        Me.ColumnHeader7.Width = 80
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Width = 0
        '
        'lv2
        '
        Me.lv2.BackColor = System.Drawing.Color.MistyRose
        Me.lv2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lv2.CheckBoxes = True
        Me.lv2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lv2.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lv2.ForeColor = System.Drawing.Color.Maroon
        Me.lv2.Location = New System.Drawing.Point(400, 30)
        Me.lv2.Name = "lv2"
        Me.lv2.Size = New System.Drawing.Size(98, 79)
        Me.lv2.TabIndex = 58
        Me.lv2.UseCompatibleStateImageBehavior = False
        Me.lv2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Level 2"
        Me.ColumnHeader5.Width = 80
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Width = 0
        '
        'lvStat
        '
        Me.lvStat.BackColor = System.Drawing.Color.Azure
        Me.lvStat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvStat.CheckBoxes = True
        Me.lvStat.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader17, Me.ColumnHeader18})
        Me.lvStat.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvStat.ForeColor = System.Drawing.Color.Maroon
        Me.lvStat.Location = New System.Drawing.Point(200, 30)
        Me.lvStat.Name = "lvStat"
        Me.lvStat.Size = New System.Drawing.Size(98, 79)
        Me.lvStat.TabIndex = 58
        Me.lvStat.UseCompatibleStateImageBehavior = False
        Me.lvStat.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Status"
        Me.ColumnHeader17.Width = 80
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Width = 0
        '
        'lv1
        '
        Me.lv1.BackColor = System.Drawing.Color.MistyRose
        Me.lv1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lv1.CheckBoxes = True
        Me.lv1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lv1.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lv1.ForeColor = System.Drawing.Color.Maroon
        Me.lv1.Location = New System.Drawing.Point(300, 30)
        Me.lv1.Name = "lv1"
        Me.lv1.Size = New System.Drawing.Size(98, 79)
        Me.lv1.TabIndex = 58
        Me.lv1.UseCompatibleStateImageBehavior = False
        Me.lv1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Level 1"
        Me.ColumnHeader3.Width = 80
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Width = 0
        '
        'lvData
        '
        Me.lvData.BackColor = System.Drawing.Color.Honeydew
        Me.lvData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvData.CheckBoxes = True
        Me.lvData.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader19, Me.ColumnHeader20})
        Me.lvData.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvData.ForeColor = System.Drawing.Color.Maroon
        Me.lvData.Location = New System.Drawing.Point(0, 30)
        Me.lvData.Name = "lvData"
        Me.lvData.Size = New System.Drawing.Size(98, 79)
        Me.lvData.TabIndex = 58
        Me.lvData.UseCompatibleStateImageBehavior = False
        Me.lvData.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Field Name"
        Me.ColumnHeader19.Width = 80
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Width = 0
        '
        'lvProd
        '
        Me.lvProd.BackColor = System.Drawing.Color.PapayaWhip
        Me.lvProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvProd.CheckBoxes = True
        Me.lvProd.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvProd.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvProd.ForeColor = System.Drawing.Color.Maroon
        Me.lvProd.Location = New System.Drawing.Point(100, 30)
        Me.lvProd.Name = "lvProd"
        Me.lvProd.Size = New System.Drawing.Size(98, 79)
        Me.lvProd.TabIndex = 58
        Me.lvProd.UseCompatibleStateImageBehavior = False
        Me.lvProd.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Product Type"
        Me.ColumnHeader1.Width = 80
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 0
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(561, 114)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(98, 28)
        Me.Button1.TabIndex = 55
        Me.Button1.Text = "Reset Data"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(201, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(79, 13)
        Me.Label20.TabIndex = 53
        Me.Label20.Text = "Order Status"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(-2, 111)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 11)
        Me.Label12.TabIndex = 53
        Me.Label12.Text = "Criteria"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 13)
        Me.Label11.TabIndex = 53
        Me.Label11.Text = "Data Fields"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(100, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(88, 13)
        Me.Label19.TabIndex = 53
        Me.Label19.Text = "Product Types"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(297, 16)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(76, 13)
        Me.Label18.TabIndex = 53
        Me.Label18.Text = "Order Types"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Snow
        Me.Label10.Location = New System.Drawing.Point(0, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(1000, 16)
        Me.Label10.TabIndex = 51
        Me.Label10.Text = "Data to Monitor"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cbType)
        Me.Panel2.Controls.Add(Me.cbSub)
        Me.Panel2.Controls.Add(Me.cbYears)
        Me.Panel2.Controls.Add(Me.btUpdate)
        Me.Panel2.Controls.Add(Me.btNew)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.tbTarget)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.tbName)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1000, 55)
        Me.Panel2.TabIndex = 0
        '
        'cbType
        '
        Me.cbType.BackColor = System.Drawing.Color.MistyRose
        Me.cbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbType.ForeColor = System.Drawing.Color.Maroon
        Me.cbType.FormattingEnabled = True
        Me.cbType.Items.AddRange(New Object() {"Division", "Sub Division", "Individual"})
        Me.cbType.Location = New System.Drawing.Point(375, 28)
        Me.cbType.Name = "cbType"
        Me.cbType.Size = New System.Drawing.Size(95, 21)
        Me.cbType.TabIndex = 56
        '
        'cbSub
        '
        Me.cbSub.BackColor = System.Drawing.Color.MistyRose
        Me.cbSub.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSub.ForeColor = System.Drawing.Color.Maroon
        Me.cbSub.FormattingEnabled = True
        Me.cbSub.Location = New System.Drawing.Point(476, 28)
        Me.cbSub.Name = "cbSub"
        Me.cbSub.Size = New System.Drawing.Size(148, 21)
        Me.cbSub.TabIndex = 56
        '
        'cbYears
        '
        Me.cbYears.BackColor = System.Drawing.Color.MistyRose
        Me.cbYears.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbYears.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbYears.ForeColor = System.Drawing.Color.Maroon
        Me.cbYears.FormattingEnabled = True
        Me.cbYears.Location = New System.Drawing.Point(48, 28)
        Me.cbYears.Name = "cbYears"
        Me.cbYears.Size = New System.Drawing.Size(92, 21)
        Me.cbYears.TabIndex = 56
        '
        'btUpdate
        '
        Me.btUpdate.BackColor = System.Drawing.Color.White
        Me.btUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btUpdate.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btUpdate.Location = New System.Drawing.Point(831, 27)
        Me.btUpdate.Name = "btUpdate"
        Me.btUpdate.Size = New System.Drawing.Size(84, 21)
        Me.btUpdate.TabIndex = 55
        Me.btUpdate.Text = "Update Targets"
        Me.btUpdate.UseVisualStyleBackColor = False
        '
        'btNew
        '
        Me.btNew.BackColor = System.Drawing.Color.White
        Me.btNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btNew.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNew.Location = New System.Drawing.Point(757, 27)
        Me.btNew.Name = "btNew"
        Me.btNew.Size = New System.Drawing.Size(68, 21)
        Me.btNew.TabIndex = 55
        Me.btNew.Text = "New Target"
        Me.btNew.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Maroon
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Snow
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(1000, 24)
        Me.Label5.TabIndex = 50
        Me.Label5.Text = "Modify Targets - (Divisions)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbTarget
        '
        Me.tbTarget.BackColor = System.Drawing.Color.Honeydew
        Me.tbTarget.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTarget.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTarget.Location = New System.Drawing.Point(673, 27)
        Me.tbTarget.Name = "tbTarget"
        Me.tbTarget.Size = New System.Drawing.Size(78, 21)
        Me.tbTarget.TabIndex = 54
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(630, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 22)
        Me.Label7.TabIndex = 53
        Me.Label7.Text = "Target"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbName
        '
        Me.tbName.BackColor = System.Drawing.Color.Honeydew
        Me.tbName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbName.Location = New System.Drawing.Point(180, 27)
        Me.tbName.Name = "tbName"
        Me.tbName.Size = New System.Drawing.Size(131, 21)
        Me.tbName.TabIndex = 52
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 22)
        Me.Label8.TabIndex = 51
        Me.Label8.Text = "Year"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(146, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(86, 22)
        Me.Label9.TabIndex = 51
        Me.Label9.Text = "Name"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(317, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 22)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = "Target For"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 302)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1000, 446)
        Me.TabControl1.TabIndex = 54
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.pMain)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(992, 419)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Division Targets"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.cbdatafieldsys)
        Me.pMain.Controls.Add(Me.cbordstatsys)
        Me.pMain.Controls.Add(Me.dgvDiv)
        Me.pMain.Controls.Add(Me.Label4)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(3, 3)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(986, 413)
        Me.pMain.TabIndex = 31
        '
        'cbdatafieldsys
        '
        Me.cbdatafieldsys.BackColor = System.Drawing.Color.MistyRose
        Me.cbdatafieldsys.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbdatafieldsys.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbdatafieldsys.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbdatafieldsys.ForeColor = System.Drawing.Color.Maroon
        Me.cbdatafieldsys.FormattingEnabled = True
        Me.cbdatafieldsys.Location = New System.Drawing.Point(849, 194)
        Me.cbdatafieldsys.Name = "cbdatafieldsys"
        Me.cbdatafieldsys.Size = New System.Drawing.Size(114, 19)
        Me.cbdatafieldsys.TabIndex = 57
        Me.cbdatafieldsys.Visible = False
        '
        'cbordstatsys
        '
        Me.cbordstatsys.BackColor = System.Drawing.Color.MistyRose
        Me.cbordstatsys.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbordstatsys.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbordstatsys.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbordstatsys.ForeColor = System.Drawing.Color.Maroon
        Me.cbordstatsys.FormattingEnabled = True
        Me.cbordstatsys.Location = New System.Drawing.Point(849, 147)
        Me.cbordstatsys.Name = "cbordstatsys"
        Me.cbordstatsys.Size = New System.Drawing.Size(114, 19)
        Me.cbordstatsys.TabIndex = 57
        Me.cbordstatsys.Visible = False
        '
        'dgvDiv
        '
        Me.dgvDiv.AllowUserToAddRows = False
        Me.dgvDiv.AllowUserToDeleteRows = False
        Me.dgvDiv.BackgroundColor = System.Drawing.Color.MistyRose
        Me.dgvDiv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDiv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDiv.GridColor = System.Drawing.Color.MidnightBlue
        Me.dgvDiv.Location = New System.Drawing.Point(0, 24)
        Me.dgvDiv.Name = "dgvDiv"
        Me.dgvDiv.ReadOnly = True
        Me.dgvDiv.Size = New System.Drawing.Size(984, 387)
        Me.dgvDiv.TabIndex = 56
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Snow
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(984, 24)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "Division Targets"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgvSub)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(992, 420)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Sub Division Targets"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgvSub
        '
        Me.dgvSub.AllowUserToAddRows = False
        Me.dgvSub.AllowUserToDeleteRows = False
        Me.dgvSub.BackgroundColor = System.Drawing.Color.MistyRose
        Me.dgvSub.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSub.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSub.GridColor = System.Drawing.Color.MidnightBlue
        Me.dgvSub.Location = New System.Drawing.Point(3, 27)
        Me.dgvSub.Name = "dgvSub"
        Me.dgvSub.ReadOnly = True
        Me.dgvSub.Size = New System.Drawing.Size(986, 390)
        Me.dgvSub.TabIndex = 55
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Snow
        Me.Label2.Location = New System.Drawing.Point(3, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(986, 24)
        Me.Label2.TabIndex = 54
        Me.Label2.Text = "Sub Division Targets"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.dgvInd)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(992, 420)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Individual Targets"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'dgvInd
        '
        Me.dgvInd.AllowUserToAddRows = False
        Me.dgvInd.AllowUserToDeleteRows = False
        Me.dgvInd.BackgroundColor = System.Drawing.Color.MistyRose
        Me.dgvInd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvInd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvInd.GridColor = System.Drawing.Color.MidnightBlue
        Me.dgvInd.Location = New System.Drawing.Point(3, 27)
        Me.dgvInd.Name = "dgvInd"
        Me.dgvInd.ReadOnly = True
        Me.dgvInd.Size = New System.Drawing.Size(986, 390)
        Me.dgvInd.TabIndex = 55
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Snow
        Me.Label3.Location = New System.Drawing.Point(3, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(986, 24)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "Individuals Targets"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmTargets
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1000, 748)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmTargets"
        Me.Text = "frmBlank"
        Me.pTop.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        CType(Me.dgvDiv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgvSub, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.dgvInd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbName As System.Windows.Forms.TextBox
    Friend WithEvents tbTarget As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btNew As System.Windows.Forms.Button
    Friend WithEvents cbYears As System.Windows.Forms.ComboBox
    Friend WithEvents btUpdate As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cbType As System.Windows.Forms.ComboBox
    Friend WithEvents cbSub As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents dgvDiv As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dgvSub As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgvInd As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbCount As System.Windows.Forms.RadioButton
    Friend WithEvents rbSum As System.Windows.Forms.RadioButton
    Friend WithEvents rbAve As System.Windows.Forms.RadioButton
    Friend WithEvents rbMin As System.Windows.Forms.RadioButton
    Friend WithEvents rbMax As System.Windows.Forms.RadioButton
    Friend WithEvents lvProd As System.Windows.Forms.ListView
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cbordstatsys As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cbdatafieldsys As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents lv7 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lv6 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lv5 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lv4 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lv3 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lv2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lv1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvStat As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvData As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tbCrit As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbItem As System.Windows.Forms.RadioButton
    Friend WithEvents rbOrd As System.Windows.Forms.RadioButton
    Friend WithEvents dgvEdit As System.Windows.Forms.DataGridView
End Class
