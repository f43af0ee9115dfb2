Partial Class frmExport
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

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboxAvail As System.Windows.Forms.CheckBox
    Friend WithEvents cboxPublish As System.Windows.Forms.CheckBox
    Friend WithEvents lvCatTypes As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnExports As System.Windows.Forms.Button
    Friend WithEvents pb1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblProg As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rbBlank As System.Windows.Forms.RadioButton
    Friend WithEvents rbPence As System.Windows.Forms.RadioButton
    Friend WithEvents rbPounds As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cboxConvProd As System.Windows.Forms.CheckBox
    Friend WithEvents lblUnBold As System.Windows.Forms.Label
    Friend WithEvents lblBold As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cboxBath As System.Windows.Forms.CheckBox
    Friend WithEvents cboxBed As System.Windows.Forms.CheckBox
    Friend WithEvents cboxKit As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExport))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboxBath = New System.Windows.Forms.CheckBox
        Me.cboxBed = New System.Windows.Forms.CheckBox
        Me.cboxKit = New System.Windows.Forms.CheckBox
        Me.lblUnBold = New System.Windows.Forms.Label
        Me.lblBold = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cboxConvProd = New System.Windows.Forms.CheckBox
        Me.pb1 = New System.Windows.Forms.ProgressBar
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.rbBlank = New System.Windows.Forms.RadioButton
        Me.rbPence = New System.Windows.Forms.RadioButton
        Me.rbPounds = New System.Windows.Forms.RadioButton
        Me.lblProg = New System.Windows.Forms.Label
        Me.btnExports = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lvCatTypes = New System.Windows.Forms.ListView
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboxAvail = New System.Windows.Forms.CheckBox
        Me.cboxPublish = New System.Windows.Forms.CheckBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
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
        Me.Label1.Text = "Stock Export"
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
        Me.pMain.Controls.Add(Me.GroupBox5)
        Me.pMain.Controls.Add(Me.lblUnBold)
        Me.pMain.Controls.Add(Me.lblBold)
        Me.pMain.Controls.Add(Me.GroupBox4)
        Me.pMain.Controls.Add(Me.pb1)
        Me.pMain.Controls.Add(Me.GroupBox3)
        Me.pMain.Controls.Add(Me.lblProg)
        Me.pMain.Controls.Add(Me.btnExports)
        Me.pMain.Controls.Add(Me.GroupBox2)
        Me.pMain.Controls.Add(Me.GroupBox1)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(968, 612)
        Me.pMain.TabIndex = 30
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.cboxBath)
        Me.GroupBox5.Controls.Add(Me.cboxBed)
        Me.GroupBox5.Controls.Add(Me.cboxKit)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox5.Location = New System.Drawing.Point(296, 104)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(328, 112)
        Me.GroupBox5.TabIndex = 156
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Product Type Availability"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(0, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(328, 13)
        Me.Label3.TabIndex = 158
        Me.Label3.Text = "(Not ticking any options will include all Product Type Availability)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cboxBath
        '
        Me.cboxBath.AutoSize = True
        Me.cboxBath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboxBath.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxBath.Location = New System.Drawing.Point(8, 72)
        Me.cboxBath.Name = "cboxBath"
        Me.cboxBath.Size = New System.Drawing.Size(151, 17)
        Me.cboxBath.TabIndex = 2
        Me.cboxBath.Tag = ""
        Me.cboxBath.Text = "Include 'Bathroom' Product"
        Me.cboxBath.UseVisualStyleBackColor = True
        '
        'cboxBed
        '
        Me.cboxBed.AutoSize = True
        Me.cboxBed.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboxBed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxBed.Location = New System.Drawing.Point(8, 48)
        Me.cboxBed.Name = "cboxBed"
        Me.cboxBed.Size = New System.Drawing.Size(147, 17)
        Me.cboxBed.TabIndex = 1
        Me.cboxBed.Tag = ""
        Me.cboxBed.Text = "Include 'Bedroom' Product"
        Me.cboxBed.UseVisualStyleBackColor = True
        '
        'cboxKit
        '
        Me.cboxKit.AutoSize = True
        Me.cboxKit.Checked = True
        Me.cboxKit.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cboxKit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboxKit.Location = New System.Drawing.Point(8, 24)
        Me.cboxKit.Name = "cboxKit"
        Me.cboxKit.Size = New System.Drawing.Size(163, 17)
        Me.cboxKit.TabIndex = 0
        Me.cboxKit.Tag = ""
        Me.cboxKit.Text = "Include 'Kitchen' Product"
        Me.cboxKit.UseVisualStyleBackColor = True
        '
        'lblUnBold
        '
        Me.lblUnBold.BackColor = System.Drawing.Color.Transparent
        Me.lblUnBold.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnBold.ForeColor = System.Drawing.Color.Navy
        Me.lblUnBold.Location = New System.Drawing.Point(16, 464)
        Me.lblUnBold.Name = "lblUnBold"
        Me.lblUnBold.Size = New System.Drawing.Size(264, 13)
        Me.lblUnBold.TabIndex = 155
        Me.lblUnBold.Text = "UnBold"
        Me.lblUnBold.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblUnBold.Visible = False
        '
        'lblBold
        '
        Me.lblBold.BackColor = System.Drawing.Color.Transparent
        Me.lblBold.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBold.ForeColor = System.Drawing.Color.Navy
        Me.lblBold.Location = New System.Drawing.Point(16, 448)
        Me.lblBold.Name = "lblBold"
        Me.lblBold.Size = New System.Drawing.Size(264, 13)
        Me.lblBold.TabIndex = 154
        Me.lblBold.Text = "Bold"
        Me.lblBold.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblBold.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cboxConvProd)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox4.Location = New System.Drawing.Point(296, 336)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(328, 56)
        Me.GroupBox4.TabIndex = 153
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Product Type Definitions"
        '
        'cboxConvProd
        '
        Me.cboxConvProd.AutoSize = True
        Me.cboxConvProd.Checked = True
        Me.cboxConvProd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cboxConvProd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboxConvProd.Location = New System.Drawing.Point(8, 24)
        Me.cboxConvProd.Name = "cboxConvProd"
        Me.cboxConvProd.Size = New System.Drawing.Size(287, 17)
        Me.cboxConvProd.TabIndex = 2
        Me.cboxConvProd.Text = "Convert our Product Type Definitions to Planits"
        Me.cboxConvProd.UseVisualStyleBackColor = True
        '
        'pb1
        '
        Me.pb1.Location = New System.Drawing.Point(632, 424)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(264, 16)
        Me.pb1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pb1.TabIndex = 151
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbBlank)
        Me.GroupBox3.Controls.Add(Me.rbPence)
        Me.GroupBox3.Controls.Add(Me.rbPounds)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox3.Location = New System.Drawing.Point(296, 224)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(328, 104)
        Me.GroupBox3.TabIndex = 152
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Pricing Options"
        '
        'rbBlank
        '
        Me.rbBlank.AutoSize = True
        Me.rbBlank.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbBlank.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbBlank.Location = New System.Drawing.Point(8, 72)
        Me.rbBlank.Name = "rbBlank"
        Me.rbBlank.Size = New System.Drawing.Size(242, 17)
        Me.rbBlank.TabIndex = 2
        Me.rbBlank.Text = "Show All Prices as 0 where Available in Range"
        Me.rbBlank.UseVisualStyleBackColor = True
        '
        'rbPence
        '
        Me.rbPence.AutoSize = True
        Me.rbPence.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbPence.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPence.Location = New System.Drawing.Point(8, 48)
        Me.rbPence.Name = "rbPence"
        Me.rbPence.Size = New System.Drawing.Size(122, 17)
        Me.rbPence.TabIndex = 1
        Me.rbPence.Text = "Convert All to Pence"
        Me.rbPence.UseVisualStyleBackColor = True
        '
        'rbPounds
        '
        Me.rbPounds.AutoSize = True
        Me.rbPounds.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbPounds.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPounds.Location = New System.Drawing.Point(8, 24)
        Me.rbPounds.Name = "rbPounds"
        Me.rbPounds.Size = New System.Drawing.Size(228, 17)
        Me.rbPounds.TabIndex = 0
        Me.rbPounds.Text = "Leave as Pounds / Pence where Applicable"
        Me.rbPounds.UseVisualStyleBackColor = True
        '
        'lblProg
        '
        Me.lblProg.BackColor = System.Drawing.Color.Transparent
        Me.lblProg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProg.ForeColor = System.Drawing.Color.Navy
        Me.lblProg.Location = New System.Drawing.Point(632, 408)
        Me.lblProg.Name = "lblProg"
        Me.lblProg.Size = New System.Drawing.Size(264, 13)
        Me.lblProg.TabIndex = 150
        Me.lblProg.Text = "Export Progress"
        Me.lblProg.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnExports
        '
        Me.btnExports.BackColor = System.Drawing.Color.White
        Me.btnExports.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExports.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExports.Image = CType(resources.GetObject("btnExports.Image"), System.Drawing.Image)
        Me.btnExports.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExports.Location = New System.Drawing.Point(296, 400)
        Me.btnExports.Name = "btnExports"
        Me.btnExports.Size = New System.Drawing.Size(328, 40)
        Me.btnExports.TabIndex = 31
        Me.btnExports.Text = "Start Export..."
        Me.btnExports.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lvCatTypes)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox2.Location = New System.Drawing.Point(16, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(264, 432)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Catalogue Options (Tick to include)"
        '
        'lvCatTypes
        '
        Me.lvCatTypes.BackColor = System.Drawing.Color.MistyRose
        Me.lvCatTypes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvCatTypes.CheckBoxes = True
        Me.lvCatTypes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader14, Me.ColumnHeader1})
        Me.lvCatTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvCatTypes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvCatTypes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvCatTypes.FullRowSelect = True
        Me.lvCatTypes.GridLines = True
        Me.lvCatTypes.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvCatTypes.HideSelection = False
        Me.lvCatTypes.Location = New System.Drawing.Point(3, 17)
        Me.lvCatTypes.MultiSelect = False
        Me.lvCatTypes.Name = "lvCatTypes"
        Me.lvCatTypes.Size = New System.Drawing.Size(258, 412)
        Me.lvCatTypes.TabIndex = 338
        Me.lvCatTypes.TabStop = False
        Me.lvCatTypes.UseCompatibleStateImageBehavior = False
        Me.lvCatTypes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Type"
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Description"
        Me.ColumnHeader1.Width = 160
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cboxAvail)
        Me.GroupBox1.Controls.Add(Me.cboxPublish)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox1.Location = New System.Drawing.Point(296, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(328, 88)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Product Options"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(0, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(264, 13)
        Me.Label2.TabIndex = 157
        Me.Label2.Text = "(Not ticking any options will include all Products)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cboxAvail
        '
        Me.cboxAvail.AutoSize = True
        Me.cboxAvail.Checked = True
        Me.cboxAvail.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cboxAvail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboxAvail.Location = New System.Drawing.Point(8, 48)
        Me.cboxAvail.Name = "cboxAvail"
        Me.cboxAvail.Size = New System.Drawing.Size(223, 17)
        Me.cboxAvail.TabIndex = 1
        Me.cboxAvail.Text = "Include 'Available In Guide' Product"
        Me.cboxAvail.UseVisualStyleBackColor = True
        '
        'cboxPublish
        '
        Me.cboxPublish.AutoSize = True
        Me.cboxPublish.Checked = True
        Me.cboxPublish.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cboxPublish.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboxPublish.Location = New System.Drawing.Point(8, 24)
        Me.cboxPublish.Name = "cboxPublish"
        Me.cboxPublish.Size = New System.Drawing.Size(175, 17)
        Me.cboxPublish.TabIndex = 0
        Me.cboxPublish.Text = "Include 'Published' Product"
        Me.cboxPublish.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        '
        'frmExport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(968, 640)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmExport"
        Me.Text = "frmITMaint"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
