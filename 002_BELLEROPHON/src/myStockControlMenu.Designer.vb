<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myStockControlMenu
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
    Friend WithEvents pTop As System.Windows.Forms.Panel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(myStockControlMenu))
        Me.pMain = New System.Windows.Forms.Panel
        Me.tcStockMain = New System.Windows.Forms.TabControl
        Me.tpStockMain = New System.Windows.Forms.TabPage
        Me.pCenter = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnStockImport = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnExports = New System.Windows.Forms.Button
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.pButts = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.btStockRec = New System.Windows.Forms.Button
        Me.btStockVal = New System.Windows.Forms.Button
        Me.btStockLoc = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.btSuppliers = New System.Windows.Forms.Button
        Me.btRanges = New System.Windows.Forms.Button
        Me.btColours = New System.Windows.Forms.Button
        Me.btTypes = New System.Windows.Forms.Button
        Me.btRoutes = New System.Windows.Forms.Button
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.pMain.SuspendLayout()
        Me.tcStockMain.SuspendLayout()
        Me.tpStockMain.SuspendLayout()
        Me.pCenter.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pButts.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.pTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.Controls.Add(Me.tcStockMain)
        Me.pMain.Controls.Add(Me.pButts)
        Me.pMain.Controls.Add(Me.pTop)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 0)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(1000, 700)
        Me.pMain.TabIndex = 7
        '
        'tcStockMain
        '
        Me.tcStockMain.Controls.Add(Me.tpStockMain)
        Me.tcStockMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcStockMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcStockMain.ImageList = Me.ImageList2
        Me.tcStockMain.Location = New System.Drawing.Point(0, 76)
        Me.tcStockMain.Name = "tcStockMain"
        Me.tcStockMain.Padding = New System.Drawing.Point(0, 0)
        Me.tcStockMain.SelectedIndex = 0
        Me.tcStockMain.Size = New System.Drawing.Size(1000, 624)
        Me.tcStockMain.TabIndex = 2
        '
        'tpStockMain
        '
        Me.tpStockMain.Controls.Add(Me.pCenter)
        Me.tpStockMain.ImageIndex = 0
        Me.tpStockMain.Location = New System.Drawing.Point(4, 23)
        Me.tpStockMain.Name = "tpStockMain"
        Me.tpStockMain.Size = New System.Drawing.Size(992, 597)
        Me.tpStockMain.TabIndex = 0
        Me.tpStockMain.Text = "Stock Sub Menu"
        Me.tpStockMain.UseVisualStyleBackColor = True
        '
        'pCenter
        '
        Me.pCenter.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.pCenter.Controls.Add(Me.Panel1)
        Me.pCenter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pCenter.Location = New System.Drawing.Point(0, 0)
        Me.pCenter.Name = "pCenter"
        Me.pCenter.Size = New System.Drawing.Size(992, 597)
        Me.pCenter.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btnStockImport)
        Me.Panel1.Controls.Add(Me.btnExports)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(992, 56)
        Me.Panel1.TabIndex = 39
        '
        'btnStockImport
        '
        Me.btnStockImport.BackColor = System.Drawing.Color.White
        Me.btnStockImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStockImport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStockImport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStockImport.ImageIndex = 2
        Me.btnStockImport.ImageList = Me.ImageList1
        Me.btnStockImport.Location = New System.Drawing.Point(134, 8)
        Me.btnStockImport.Name = "btnStockImport"
        Me.btnStockImport.Size = New System.Drawing.Size(210, 40)
        Me.btnStockImport.TabIndex = 31
        Me.btnStockImport.Text = "Supplier Stock Import/Export"
        Me.btnStockImport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStockImport.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        Me.ImageList1.Images.SetKeyName(8, "")
        Me.ImageList1.Images.SetKeyName(9, "100-182.ico")
        '
        'btnExports
        '
        Me.btnExports.BackColor = System.Drawing.Color.White
        Me.btnExports.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExports.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExports.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExports.ImageIndex = 6
        Me.btnExports.ImageList = Me.ImageList1
        Me.btnExports.Location = New System.Drawing.Point(8, 8)
        Me.btnExports.Name = "btnExports"
        Me.btnExports.Size = New System.Drawing.Size(120, 40)
        Me.btnExports.TabIndex = 30
        Me.btnExports.Text = "Stock Export"
        Me.btnExports.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExports.UseVisualStyleBackColor = False
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "")
        Me.ImageList2.Images.SetKeyName(1, "")
        Me.ImageList2.Images.SetKeyName(2, "")
        Me.ImageList2.Images.SetKeyName(3, "")
        Me.ImageList2.Images.SetKeyName(4, "")
        Me.ImageList2.Images.SetKeyName(5, "")
        Me.ImageList2.Images.SetKeyName(6, "")
        Me.ImageList2.Images.SetKeyName(7, "")
        Me.ImageList2.Images.SetKeyName(8, "")
        '
        'pButts
        '
        Me.pButts.Controls.Add(Me.Panel5)
        Me.pButts.Dock = System.Windows.Forms.DockStyle.Top
        Me.pButts.Location = New System.Drawing.Point(0, 20)
        Me.pButts.Name = "pButts"
        Me.pButts.Size = New System.Drawing.Size(1000, 56)
        Me.pButts.TabIndex = 1
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel5.Controls.Add(Me.Button2)
        Me.Panel5.Controls.Add(Me.btStockRec)
        Me.Panel5.Controls.Add(Me.btStockVal)
        Me.Panel5.Controls.Add(Me.btStockLoc)
        Me.Panel5.Controls.Add(Me.Button1)
        Me.Panel5.Controls.Add(Me.btSuppliers)
        Me.Panel5.Controls.Add(Me.btRanges)
        Me.Panel5.Controls.Add(Me.btColours)
        Me.Panel5.Controls.Add(Me.btTypes)
        Me.Panel5.Controls.Add(Me.btRoutes)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1000, 56)
        Me.Panel5.TabIndex = 38
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(880, 8)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(96, 40)
        Me.Button2.TabIndex = 66
        Me.Button2.Text = "Update" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Products"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = False
        '
        'btStockRec
        '
        Me.btStockRec.BackColor = System.Drawing.Color.White
        Me.btStockRec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btStockRec.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btStockRec.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btStockRec.ImageIndex = 0
        Me.btStockRec.ImageList = Me.ImageList1
        Me.btStockRec.Location = New System.Drawing.Point(8, 8)
        Me.btStockRec.Name = "btStockRec"
        Me.btStockRec.Size = New System.Drawing.Size(88, 40)
        Me.btStockRec.TabIndex = 30
        Me.btStockRec.Text = "Stock Records"
        Me.btStockRec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btStockRec.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btStockRec.UseVisualStyleBackColor = False
        '
        'btStockVal
        '
        Me.btStockVal.BackColor = System.Drawing.Color.White
        Me.btStockVal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btStockVal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btStockVal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btStockVal.ImageIndex = 1
        Me.btStockVal.ImageList = Me.ImageList1
        Me.btStockVal.Location = New System.Drawing.Point(192, 8)
        Me.btStockVal.Name = "btStockVal"
        Me.btStockVal.Size = New System.Drawing.Size(104, 40)
        Me.btStockVal.TabIndex = 33
        Me.btStockVal.Text = "Stock Valuations"
        Me.btStockVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btStockVal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btStockVal.UseVisualStyleBackColor = False
        '
        'btStockLoc
        '
        Me.btStockLoc.BackColor = System.Drawing.Color.White
        Me.btStockLoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btStockLoc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btStockLoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btStockLoc.ImageIndex = 7
        Me.btStockLoc.ImageList = Me.ImageList1
        Me.btStockLoc.Location = New System.Drawing.Point(304, 8)
        Me.btStockLoc.Name = "btStockLoc"
        Me.btStockLoc.Size = New System.Drawing.Size(96, 40)
        Me.btStockLoc.TabIndex = 74
        Me.btStockLoc.Text = "Locations"
        Me.btStockLoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btStockLoc.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.ImageIndex = 9
        Me.Button1.ImageList = Me.ImageList1
        Me.Button1.Location = New System.Drawing.Point(104, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 40)
        Me.Button1.TabIndex = 77
        Me.Button1.Text = "Stock Take"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btSuppliers
        '
        Me.btSuppliers.BackColor = System.Drawing.Color.White
        Me.btSuppliers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSuppliers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSuppliers.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btSuppliers.ImageIndex = 2
        Me.btSuppliers.ImageList = Me.ImageList1
        Me.btSuppliers.Location = New System.Drawing.Point(408, 8)
        Me.btSuppliers.Name = "btSuppliers"
        Me.btSuppliers.Size = New System.Drawing.Size(96, 40)
        Me.btSuppliers.TabIndex = 72
        Me.btSuppliers.Text = "Suppliers"
        Me.btSuppliers.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btSuppliers.UseVisualStyleBackColor = False
        '
        'btRanges
        '
        Me.btRanges.BackColor = System.Drawing.Color.White
        Me.btRanges.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRanges.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRanges.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRanges.ImageIndex = 4
        Me.btRanges.ImageList = Me.ImageList1
        Me.btRanges.Location = New System.Drawing.Point(512, 8)
        Me.btRanges.Name = "btRanges"
        Me.btRanges.Size = New System.Drawing.Size(88, 40)
        Me.btRanges.TabIndex = 70
        Me.btRanges.Text = "Ranges"
        Me.btRanges.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRanges.UseVisualStyleBackColor = False
        '
        'btColours
        '
        Me.btColours.BackColor = System.Drawing.Color.White
        Me.btColours.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btColours.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btColours.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btColours.ImageIndex = 3
        Me.btColours.ImageList = Me.ImageList1
        Me.btColours.Location = New System.Drawing.Point(608, 8)
        Me.btColours.Name = "btColours"
        Me.btColours.Size = New System.Drawing.Size(89, 40)
        Me.btColours.TabIndex = 68
        Me.btColours.Text = "Colours"
        Me.btColours.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btColours.UseVisualStyleBackColor = False
        '
        'btTypes
        '
        Me.btTypes.BackColor = System.Drawing.Color.White
        Me.btTypes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btTypes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btTypes.Image = CType(resources.GetObject("btTypes.Image"), System.Drawing.Image)
        Me.btTypes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btTypes.Location = New System.Drawing.Point(704, 8)
        Me.btTypes.Name = "btTypes"
        Me.btTypes.Size = New System.Drawing.Size(84, 40)
        Me.btTypes.TabIndex = 66
        Me.btTypes.Text = "M.R.P."
        Me.btTypes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btTypes.UseVisualStyleBackColor = False
        '
        'btRoutes
        '
        Me.btRoutes.BackColor = System.Drawing.Color.White
        Me.btRoutes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRoutes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRoutes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRoutes.ImageIndex = 5
        Me.btRoutes.ImageList = Me.ImageList1
        Me.btRoutes.Location = New System.Drawing.Point(792, 8)
        Me.btRoutes.Name = "btRoutes"
        Me.btRoutes.Size = New System.Drawing.Size(80, 40)
        Me.btRoutes.TabIndex = 64
        Me.btRoutes.Text = "Routes"
        Me.btRoutes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRoutes.UseVisualStyleBackColor = False
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(1000, 20)
        Me.pTop.TabIndex = 4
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
        Me.Label1.Text = "Stock and Product Control Module"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'myStockControlMenu
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.pMain)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "myStockControlMenu"
        Me.Text = "myUserMenu"
        Me.pMain.ResumeLayout(False)
        Me.tcStockMain.ResumeLayout(False)
        Me.tpStockMain.ResumeLayout(False)
        Me.pCenter.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pButts.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.pTop.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnExports As System.Windows.Forms.Button
    Friend WithEvents btnStockImport As System.Windows.Forms.Button
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents pButts As System.Windows.Forms.Panel
    Friend WithEvents btStockVal As System.Windows.Forms.Button
    Friend WithEvents btStockRec As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btRoutes As System.Windows.Forms.Button
    Friend WithEvents btTypes As System.Windows.Forms.Button
    Friend WithEvents btStockLoc As System.Windows.Forms.Button
    Friend WithEvents btSuppliers As System.Windows.Forms.Button
    Friend WithEvents btRanges As System.Windows.Forms.Button
    Friend WithEvents btColours As System.Windows.Forms.Button
    Friend WithEvents tcStockMain As System.Windows.Forms.TabControl
    Friend WithEvents tpStockMain As System.Windows.Forms.TabPage
    Friend WithEvents pCenter As System.Windows.Forms.Panel
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
End Class
