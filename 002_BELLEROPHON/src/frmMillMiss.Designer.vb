Partial Class frmMillMiss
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cbReason As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbReasonSys As System.Windows.Forms.ComboBox
    Friend WithEvents lvMissing As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents txtBatchNo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tbRange As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents tbSend As System.Windows.Forms.Button
    Friend WithEvents tbColour As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbQTY As System.Windows.Forms.TextBox
    Friend WithEvents tbPartID As System.Windows.Forms.TextBox
    Friend WithEvents tbDesc As System.Windows.Forms.TextBox
    Friend WithEvents btFind As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbCOLSYS As System.Windows.Forms.TextBox
    Friend WithEvents tbSYSID As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMillMiss))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.lvMissing = New System.Windows.Forms.ListView
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.tbRange = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cbReasonSys = New System.Windows.Forms.ComboBox
        Me.cbReason = New System.Windows.Forms.ComboBox
        Me.txtBatchNo = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbPartID = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.tbColour = New System.Windows.Forms.ComboBox
        Me.tbDesc = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbSend = New System.Windows.Forms.Button
        Me.tbQTY = New System.Windows.Forms.TextBox
        Me.btFind = New System.Windows.Forms.Button
        Me.tbCOLSYS = New System.Windows.Forms.TextBox
        Me.tbSYSID = New System.Windows.Forms.TextBox
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.Panel1.SuspendLayout()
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
        Me.Label1.Text = "Missing Parts"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(720, 4)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.lvMissing)
        Me.pMain.Controls.Add(Me.btnRefresh)
        Me.pMain.Controls.Add(Me.Panel1)
        Me.pMain.Controls.Add(Me.tbCOLSYS)
        Me.pMain.Controls.Add(Me.tbSYSID)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 24)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(720, 544)
        Me.pMain.TabIndex = 30
        '
        'lvMissing
        '
        Me.lvMissing.BackColor = System.Drawing.Color.MistyRose
        Me.lvMissing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvMissing.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lvMissing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvMissing.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvMissing.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvMissing.FullRowSelect = True
        Me.lvMissing.GridLines = True
        Me.lvMissing.HideSelection = False
        Me.lvMissing.Location = New System.Drawing.Point(0, 166)
        Me.lvMissing.MultiSelect = False
        Me.lvMissing.Name = "lvMissing"
        Me.lvMissing.Size = New System.Drawing.Size(718, 346)
        Me.lvMissing.TabIndex = 468
        Me.lvMissing.TabStop = False
        Me.lvMissing.UseCompatibleStateImageBehavior = False
        Me.lvMissing.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Colour"
        Me.ColumnHeader7.Width = 100
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.DisplayIndex = 2
        Me.ColumnHeader8.Text = "Code"
        Me.ColumnHeader8.Width = 80
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.DisplayIndex = 3
        Me.ColumnHeader9.Text = "Material"
        Me.ColumnHeader9.Width = 90
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.DisplayIndex = 4
        Me.ColumnHeader10.Text = "Qty"
        Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader10.Width = 40
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.DisplayIndex = 5
        Me.ColumnHeader15.Text = "X"
        Me.ColumnHeader15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader15.Width = 50
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.DisplayIndex = 6
        Me.ColumnHeader16.Text = "Y"
        Me.ColumnHeader16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader16.Width = 50
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.DisplayIndex = 7
        Me.ColumnHeader17.Text = "Z"
        Me.ColumnHeader17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader17.Width = 50
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.DisplayIndex = 8
        Me.ColumnHeader1.Text = "By User"
        Me.ColumnHeader1.Width = 100
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.DisplayIndex = 9
        Me.ColumnHeader2.Text = "Date"
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.DisplayIndex = 10
        Me.ColumnHeader3.Text = "Reason"
        Me.ColumnHeader3.Width = 120
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.DisplayIndex = 11
        Me.ColumnHeader4.Text = "Batch No"
        Me.ColumnHeader4.Width = 80
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.White
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.Location = New System.Drawing.Point(0, 512)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(718, 30)
        Me.btnRefresh.TabIndex = 470
        Me.btnRefresh.Text = "Refresh List"
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tbRange)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.cbReasonSys)
        Me.Panel1.Controls.Add(Me.cbReason)
        Me.Panel1.Controls.Add(Me.txtBatchNo)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.tbPartID)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.tbColour)
        Me.Panel1.Controls.Add(Me.tbDesc)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.tbSend)
        Me.Panel1.Controls.Add(Me.tbQTY)
        Me.Panel1.Controls.Add(Me.btFind)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(718, 166)
        Me.Panel1.TabIndex = 469
        '
        'tbRange
        '
        Me.tbRange.BackColor = System.Drawing.Color.Honeydew
        Me.tbRange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tbRange.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tbRange.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbRange.FormattingEnabled = True
        Me.tbRange.Location = New System.Drawing.Point(107, 84)
        Me.tbRange.Name = "tbRange"
        Me.tbRange.Size = New System.Drawing.Size(149, 21)
        Me.tbRange.TabIndex = 19
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 87)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(98, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Missing Part Range"
        '
        'cbReasonSys
        '
        Me.cbReasonSys.BackColor = System.Drawing.Color.Honeydew
        Me.cbReasonSys.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbReasonSys.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbReasonSys.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbReasonSys.FormattingEnabled = True
        Me.cbReasonSys.Location = New System.Drawing.Point(520, 40)
        Me.cbReasonSys.Name = "cbReasonSys"
        Me.cbReasonSys.Size = New System.Drawing.Size(128, 21)
        Me.cbReasonSys.TabIndex = 13
        Me.cbReasonSys.Visible = False
        '
        'cbReason
        '
        Me.cbReason.BackColor = System.Drawing.Color.Honeydew
        Me.cbReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbReason.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbReason.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbReason.FormattingEnabled = True
        Me.cbReason.Location = New System.Drawing.Point(263, 42)
        Me.cbReason.Name = "cbReason"
        Me.cbReason.Size = New System.Drawing.Size(249, 21)
        Me.cbReason.TabIndex = 13
        '
        'txtBatchNo
        '
        Me.txtBatchNo.BackColor = System.Drawing.Color.Honeydew
        Me.txtBatchNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBatchNo.Location = New System.Drawing.Point(304, 3)
        Me.txtBatchNo.MaxLength = 10
        Me.txtBatchNo.Name = "txtBatchNo"
        Me.txtBatchNo.Size = New System.Drawing.Size(88, 21)
        Me.txtBatchNo.TabIndex = 17
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(258, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Batch No"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Location = New System.Drawing.Point(0, 148)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(718, 18)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Last 7 Days Missing Parts"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbPartID
        '
        Me.tbPartID.BackColor = System.Drawing.Color.Honeydew
        Me.tbPartID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPartID.Location = New System.Drawing.Point(108, 3)
        Me.tbPartID.Name = "tbPartID"
        Me.tbPartID.Size = New System.Drawing.Size(119, 21)
        Me.tbPartID.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(92, 13)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Missing Part Code"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(263, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Reason Missing"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Description"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 55)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(98, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Missing Part Colour"
        '
        'tbColour
        '
        Me.tbColour.BackColor = System.Drawing.Color.Honeydew
        Me.tbColour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tbColour.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tbColour.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbColour.FormattingEnabled = True
        Me.tbColour.Location = New System.Drawing.Point(108, 55)
        Me.tbColour.Name = "tbColour"
        Me.tbColour.Size = New System.Drawing.Size(149, 21)
        Me.tbColour.TabIndex = 1
        '
        'tbDesc
        '
        Me.tbDesc.BackColor = System.Drawing.Color.MistyRose
        Me.tbDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDesc.Location = New System.Drawing.Point(108, 29)
        Me.tbDesc.Name = "tbDesc"
        Me.tbDesc.ReadOnly = True
        Me.tbDesc.Size = New System.Drawing.Size(149, 21)
        Me.tbDesc.TabIndex = 12
        Me.tbDesc.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 116)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Quantity to cut"
        '
        'tbSend
        '
        Me.tbSend.BackColor = System.Drawing.Color.White
        Me.tbSend.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tbSend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSend.Image = CType(resources.GetObject("tbSend.Image"), System.Drawing.Image)
        Me.tbSend.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbSend.Location = New System.Drawing.Point(263, 106)
        Me.tbSend.Name = "tbSend"
        Me.tbSend.Size = New System.Drawing.Size(249, 33)
        Me.tbSend.TabIndex = 3
        Me.tbSend.Text = "Send Missing Parts to Machine Queues"
        Me.tbSend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tbSend.UseVisualStyleBackColor = False
        '
        'tbQTY
        '
        Me.tbQTY.BackColor = System.Drawing.Color.Honeydew
        Me.tbQTY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbQTY.Location = New System.Drawing.Point(107, 116)
        Me.tbQTY.Name = "tbQTY"
        Me.tbQTY.Size = New System.Drawing.Size(149, 21)
        Me.tbQTY.TabIndex = 2
        Me.tbQTY.Text = "0"
        Me.tbQTY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btFind
        '
        Me.btFind.BackColor = System.Drawing.Color.White
        Me.btFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btFind.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btFind.Location = New System.Drawing.Point(229, 3)
        Me.btFind.Name = "btFind"
        Me.btFind.Size = New System.Drawing.Size(28, 20)
        Me.btFind.TabIndex = 11
        Me.btFind.Text = "..."
        Me.btFind.UseVisualStyleBackColor = False
        '
        'tbCOLSYS
        '
        Me.tbCOLSYS.BackColor = System.Drawing.Color.MistyRose
        Me.tbCOLSYS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCOLSYS.Location = New System.Drawing.Point(8, 200)
        Me.tbCOLSYS.Name = "tbCOLSYS"
        Me.tbCOLSYS.ReadOnly = True
        Me.tbCOLSYS.Size = New System.Drawing.Size(149, 20)
        Me.tbCOLSYS.TabIndex = 12
        Me.tbCOLSYS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tbCOLSYS.Visible = False
        '
        'tbSYSID
        '
        Me.tbSYSID.BackColor = System.Drawing.Color.MistyRose
        Me.tbSYSID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSYSID.Location = New System.Drawing.Point(10, 172)
        Me.tbSYSID.Name = "tbSYSID"
        Me.tbSYSID.ReadOnly = True
        Me.tbSYSID.Size = New System.Drawing.Size(149, 20)
        Me.tbSYSID.TabIndex = 12
        Me.tbSYSID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tbSYSID.Visible = False
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.DisplayIndex = 1
        Me.ColumnHeader5.Text = "Range"
        '
        'frmMillMiss
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(720, 568)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMillMiss"
        Me.Text = "frmBlank"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pMain.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
