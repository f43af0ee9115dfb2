<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImport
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
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tbFileName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dgvImp As System.Windows.Forms.DataGridView
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cbComm As System.Windows.Forms.CheckBox
    Friend WithEvents cbRetail As System.Windows.Forms.CheckBox
    Friend WithEvents cbDesc As System.Windows.Forms.CheckBox
    Friend WithEvents cbSupplier As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbSYSSUP As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbList As System.Windows.Forms.CheckBox
    Friend WithEvents cbCode As System.Windows.Forms.CheckBox
    Friend WithEvents cbUseSuppID As System.Windows.Forms.CheckBox
    Friend WithEvents cbUseDelete As System.Windows.Forms.CheckBox
    Friend WithEvents pb1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbUseDelNew As System.Windows.Forms.CheckBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImport))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.cbUseDelNew = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.pb1 = New System.Windows.Forms.ProgressBar
        Me.cbUseSuppID = New System.Windows.Forms.CheckBox
        Me.cbUseDelete = New System.Windows.Forms.CheckBox
        Me.cbSYSSUP = New System.Windows.Forms.ComboBox
        Me.cbList = New System.Windows.Forms.CheckBox
        Me.cbCode = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cbComm = New System.Windows.Forms.CheckBox
        Me.cbRetail = New System.Windows.Forms.CheckBox
        Me.cbDesc = New System.Windows.Forms.CheckBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.tbFileName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cbSupplier = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.dgvImp = New System.Windows.Forms.DataGridView
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.dgvImp, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Label1.Text = "Product Update"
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
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.cbUseDelNew)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.pb1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cbUseSuppID)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cbUseDelete)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cbSYSSUP)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cbList)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cbCode)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cbComm)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cbRetail)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cbDesc)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tbFileName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cbSupplier)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label4)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgvImp)
        Me.SplitContainer1.Size = New System.Drawing.Size(718, 538)
        Me.SplitContainer1.SplitterDistance = 229
        Me.SplitContainer1.TabIndex = 1
        '
        'cbUseDelNew
        '
        Me.cbUseDelNew.AutoSize = True
        Me.cbUseDelNew.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbUseDelNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbUseDelNew.ForeColor = System.Drawing.Color.Navy
        Me.cbUseDelNew.Location = New System.Drawing.Point(0, 320)
        Me.cbUseDelNew.Name = "cbUseDelNew"
        Me.cbUseDelNew.Size = New System.Drawing.Size(229, 17)
        Me.cbUseDelNew.TabIndex = 152
        Me.cbUseDelNew.Text = "Use 'DELETE' Field with 'NEW CODE'"
        Me.cbUseDelNew.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(8, 392)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 151
        Me.Label6.Text = "Progress"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pb1
        '
        Me.pb1.Location = New System.Drawing.Point(8, 408)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(216, 16)
        Me.pb1.TabIndex = 150
        '
        'cbUseSuppID
        '
        Me.cbUseSuppID.AutoSize = True
        Me.cbUseSuppID.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbUseSuppID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbUseSuppID.ForeColor = System.Drawing.Color.Navy
        Me.cbUseSuppID.Location = New System.Drawing.Point(0, 303)
        Me.cbUseSuppID.Name = "cbUseSuppID"
        Me.cbUseSuppID.Size = New System.Drawing.Size(229, 17)
        Me.cbUseSuppID.TabIndex = 149
        Me.cbUseSuppID.Text = "Use 'SUPP ID'"
        Me.cbUseSuppID.UseVisualStyleBackColor = True
        '
        'cbUseDelete
        '
        Me.cbUseDelete.AutoSize = True
        Me.cbUseDelete.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbUseDelete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbUseDelete.ForeColor = System.Drawing.Color.Navy
        Me.cbUseDelete.Location = New System.Drawing.Point(0, 286)
        Me.cbUseDelete.Name = "cbUseDelete"
        Me.cbUseDelete.Size = New System.Drawing.Size(229, 17)
        Me.cbUseDelete.TabIndex = 148
        Me.cbUseDelete.Text = "Use 'DELETE' Field with 'SUPP CODE'"
        Me.cbUseDelete.UseVisualStyleBackColor = True
        '
        'cbSYSSUP
        '
        Me.cbSYSSUP.BackColor = System.Drawing.Color.MistyRose
        Me.cbSYSSUP.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbSYSSUP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSYSSUP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSYSSUP.FormattingEnabled = True
        Me.cbSYSSUP.Location = New System.Drawing.Point(0, 264)
        Me.cbSYSSUP.Name = "cbSYSSUP"
        Me.cbSYSSUP.Size = New System.Drawing.Size(229, 22)
        Me.cbSYSSUP.TabIndex = 143
        Me.cbSYSSUP.Visible = False
        '
        'cbList
        '
        Me.cbList.AutoSize = True
        Me.cbList.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbList.ForeColor = System.Drawing.Color.Navy
        Me.cbList.Location = New System.Drawing.Point(0, 247)
        Me.cbList.Name = "cbList"
        Me.cbList.Size = New System.Drawing.Size(229, 17)
        Me.cbList.TabIndex = 147
        Me.cbList.Text = "Use 'LIST PRICE'"
        Me.cbList.UseVisualStyleBackColor = True
        '
        'cbCode
        '
        Me.cbCode.AutoSize = True
        Me.cbCode.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCode.ForeColor = System.Drawing.Color.Navy
        Me.cbCode.Location = New System.Drawing.Point(0, 230)
        Me.cbCode.Name = "cbCode"
        Me.cbCode.Size = New System.Drawing.Size(229, 17)
        Me.cbCode.TabIndex = 146
        Me.cbCode.Text = "Use 'NEW CODE'"
        Me.cbCode.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Maroon
        Me.Label5.Location = New System.Drawing.Point(0, 320)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(224, 72)
        Me.Label5.TabIndex = 145
        Me.Label5.Text = "Import CSV file format :- DELETE, SUPPID, SUPPNAME, OUR CODE, SUPP CODE, DESCRIPT" & _
            "ION, RETAIL PRICE, COMMERCIAL PRICE, NEW CODE, LIST PRICE"
        '
        'cbComm
        '
        Me.cbComm.AutoSize = True
        Me.cbComm.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbComm.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbComm.ForeColor = System.Drawing.Color.Navy
        Me.cbComm.Location = New System.Drawing.Point(0, 213)
        Me.cbComm.Name = "cbComm"
        Me.cbComm.Size = New System.Drawing.Size(229, 17)
        Me.cbComm.TabIndex = 140
        Me.cbComm.Text = "Use 'COMMERCIAL PRICE'"
        Me.cbComm.UseVisualStyleBackColor = True
        '
        'cbRetail
        '
        Me.cbRetail.AutoSize = True
        Me.cbRetail.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbRetail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRetail.ForeColor = System.Drawing.Color.Navy
        Me.cbRetail.Location = New System.Drawing.Point(0, 196)
        Me.cbRetail.Name = "cbRetail"
        Me.cbRetail.Size = New System.Drawing.Size(229, 17)
        Me.cbRetail.TabIndex = 140
        Me.cbRetail.Text = "Use 'RETAIL PRICE'"
        Me.cbRetail.UseVisualStyleBackColor = True
        '
        'cbDesc
        '
        Me.cbDesc.AutoSize = True
        Me.cbDesc.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDesc.ForeColor = System.Drawing.Color.Navy
        Me.cbDesc.Location = New System.Drawing.Point(0, 179)
        Me.cbDesc.Name = "cbDesc"
        Me.cbDesc.Size = New System.Drawing.Size(229, 17)
        Me.cbDesc.TabIndex = 140
        Me.cbDesc.Text = "Use 'DESCRIPTION'"
        Me.cbDesc.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(0, 137)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(229, 42)
        Me.Button2.TabIndex = 139
        Me.Button2.Text = "Update Data from File Name"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(0, 108)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(229, 29)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Import File Name"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'tbFileName
        '
        Me.tbFileName.BackColor = System.Drawing.Color.MistyRose
        Me.tbFileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFileName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbFileName.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbFileName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFileName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbFileName.Location = New System.Drawing.Point(0, 66)
        Me.tbFileName.MaxLength = 40
        Me.tbFileName.Multiline = True
        Me.tbFileName.Name = "tbFileName"
        Me.tbFileName.ReadOnly = True
        Me.tbFileName.Size = New System.Drawing.Size(229, 42)
        Me.tbFileName.TabIndex = 137
        Me.tbFileName.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(0, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(229, 13)
        Me.Label3.TabIndex = 138
        Me.Label3.Text = "File Name"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbSupplier
        '
        Me.cbSupplier.BackColor = System.Drawing.Color.MistyRose
        Me.cbSupplier.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbSupplier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSupplier.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSupplier.FormattingEnabled = True
        Me.cbSupplier.Location = New System.Drawing.Point(0, 31)
        Me.cbSupplier.Name = "cbSupplier"
        Me.cbSupplier.Size = New System.Drawing.Size(229, 22)
        Me.cbSupplier.TabIndex = 142
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(0, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(229, 13)
        Me.Label2.TabIndex = 141
        Me.Label2.Text = "Supplier"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(229, 18)
        Me.Label4.TabIndex = 144
        Me.Label4.Text = "Update"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvImp
        '
        Me.dgvImp.BackgroundColor = System.Drawing.Color.LightSteelBlue
        Me.dgvImp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvImp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvImp.Location = New System.Drawing.Point(0, 0)
        Me.dgvImp.Name = "dgvImp"
        Me.dgvImp.Size = New System.Drawing.Size(485, 538)
        Me.dgvImp.TabIndex = 0
        '
        'frmImport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(720, 568)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmImport"
        Me.Text = "frmBlank"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.dgvImp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
