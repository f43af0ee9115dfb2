Partial Class frmPurchasing
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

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

	Friend WithEvents pTop As System.Windows.Forms.Panel
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents pMain As System.Windows.Forms.Panel
	Friend WithEvents tpPurchMain As System.Windows.Forms.TabPage
	Friend WithEvents ilTabs As System.Windows.Forms.ImageList
	Friend WithEvents tcPurchasing As System.Windows.Forms.TabControl
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents ilBtns As System.Windows.Forms.ImageList
	Friend WithEvents btnNew As System.Windows.Forms.Button
	Friend WithEvents btnManage As System.Windows.Forms.Button
	Friend WithEvents btnSuppliers As System.Windows.Forms.Button
	Friend WithEvents btnAuthorise As System.Windows.Forms.Button
	Friend WithEvents btnMyPOs As System.Windows.Forms.Button
	Friend WithEvents btnCustomers As System.Windows.Forms.Button
	Friend WithEvents btnAllPOs As System.Windows.Forms.Button
	Friend WithEvents btPOCollation As System.Windows.Forms.Button
	Friend WithEvents btnCostCentres As System.Windows.Forms.Button
	Friend WithEvents btPOCollationNew As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPurchasing))
        Me.pTop = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pMain = New System.Windows.Forms.Panel()
        Me.tcPurchasing = New System.Windows.Forms.TabControl()
        Me.tpPurchMain = New System.Windows.Forms.TabPage()
        Me.btPOCollationNew = New System.Windows.Forms.Button()
        Me.ilBtns = New System.Windows.Forms.ImageList(Me.components)
        Me.ilTabs = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnCostCentres = New System.Windows.Forms.Button()
        Me.btnManage = New System.Windows.Forms.Button()
        Me.btnCustomers = New System.Windows.Forms.Button()
        Me.btPOCollation = New System.Windows.Forms.Button()
        Me.btnAllPOs = New System.Windows.Forms.Button()
        Me.btnMyPOs = New System.Windows.Forms.Button()
        Me.btnSuppliers = New System.Windows.Forms.Button()
        Me.btnAuthorise = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.tcPurchasing.SuspendLayout()
        Me.tpPurchMain.SuspendLayout()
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
        Me.pTop.Size = New System.Drawing.Size(976, 20)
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
        Me.Label1.Size = New System.Drawing.Size(974, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Purchasing"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.Controls.Add(Me.tcPurchasing)
        Me.pMain.Controls.Add(Me.Panel1)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 20)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(976, 596)
        Me.pMain.TabIndex = 30
        '
        'tcPurchasing
        '
        Me.tcPurchasing.Controls.Add(Me.tpPurchMain)
        Me.tcPurchasing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcPurchasing.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcPurchasing.ImageList = Me.ilTabs
        Me.tcPurchasing.Location = New System.Drawing.Point(0, 56)
        Me.tcPurchasing.Name = "tcPurchasing"
        Me.tcPurchasing.SelectedIndex = 0
        Me.tcPurchasing.Size = New System.Drawing.Size(976, 540)
        Me.tcPurchasing.TabIndex = 0
        '
        'tpPurchMain
        '
        Me.tpPurchMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.tpPurchMain.Controls.Add(Me.btPOCollationNew)
        Me.tpPurchMain.Controls.Add(Me.btnCustomers)
        Me.tpPurchMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpPurchMain.ImageIndex = 0
        Me.tpPurchMain.Location = New System.Drawing.Point(4, 23)
        Me.tpPurchMain.Name = "tpPurchMain"
        Me.tpPurchMain.Size = New System.Drawing.Size(968, 513)
        Me.tpPurchMain.TabIndex = 0
        Me.tpPurchMain.Text = "Purchasing Main"
        '
        'btPOCollationNew
        '
        Me.btPOCollationNew.BackColor = System.Drawing.Color.White
        Me.btPOCollationNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btPOCollationNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPOCollationNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btPOCollationNew.ImageIndex = 6
        Me.btPOCollationNew.ImageList = Me.ilBtns
        Me.btPOCollationNew.Location = New System.Drawing.Point(8, 8)
        Me.btPOCollationNew.Name = "btPOCollationNew"
        Me.btPOCollationNew.Size = New System.Drawing.Size(208, 40)
        Me.btPOCollationNew.TabIndex = 41
        Me.btPOCollationNew.Text = "OLD P.O. Collation for History"
        Me.btPOCollationNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btPOCollationNew.UseVisualStyleBackColor = False
        '
        'ilBtns
        '
        Me.ilBtns.ImageStream = CType(resources.GetObject("ilBtns.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilBtns.TransparentColor = System.Drawing.Color.Transparent
        Me.ilBtns.Images.SetKeyName(0, "")
        Me.ilBtns.Images.SetKeyName(1, "")
        Me.ilBtns.Images.SetKeyName(2, "")
        Me.ilBtns.Images.SetKeyName(3, "")
        Me.ilBtns.Images.SetKeyName(4, "")
        Me.ilBtns.Images.SetKeyName(5, "")
        Me.ilBtns.Images.SetKeyName(6, "")
        '
        'ilTabs
        '
        Me.ilTabs.ImageStream = CType(resources.GetObject("ilTabs.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilTabs.TransparentColor = System.Drawing.Color.Transparent
        Me.ilTabs.Images.SetKeyName(0, "")
        Me.ilTabs.Images.SetKeyName(1, "")
        Me.ilTabs.Images.SetKeyName(2, "")
        Me.ilTabs.Images.SetKeyName(3, "")
        Me.ilTabs.Images.SetKeyName(4, "")
        Me.ilTabs.Images.SetKeyName(5, "")
        Me.ilTabs.Images.SetKeyName(6, "")
        Me.ilTabs.Images.SetKeyName(7, "")
        Me.ilTabs.Images.SetKeyName(8, "")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.btnCostCentres)
        Me.Panel1.Controls.Add(Me.btnManage)
        Me.Panel1.Controls.Add(Me.btPOCollation)
        Me.Panel1.Controls.Add(Me.btnAllPOs)
        Me.Panel1.Controls.Add(Me.btnMyPOs)
        Me.Panel1.Controls.Add(Me.btnSuppliers)
        Me.Panel1.Controls.Add(Me.btnAuthorise)
        Me.Panel1.Controls.Add(Me.btnNew)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(976, 56)
        Me.Panel1.TabIndex = 1
        '
        'btnCostCentres
        '
        Me.btnCostCentres.BackColor = System.Drawing.Color.White
        Me.btnCostCentres.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCostCentres.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCostCentres.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCostCentres.ImageIndex = 4
        Me.btnCostCentres.ImageList = Me.ilBtns
        Me.btnCostCentres.Location = New System.Drawing.Point(722, 8)
        Me.btnCostCentres.Name = "btnCostCentres"
        Me.btnCostCentres.Size = New System.Drawing.Size(88, 40)
        Me.btnCostCentres.TabIndex = 41
        Me.btnCostCentres.Text = "Cost" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Centres"
        Me.btnCostCentres.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCostCentres.UseVisualStyleBackColor = False
        '
        'btnManage
        '
        Me.btnManage.BackColor = System.Drawing.Color.White
        Me.btnManage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnManage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnManage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnManage.ImageIndex = 4
        Me.btnManage.ImageList = Me.ilBtns
        Me.btnManage.Location = New System.Drawing.Point(594, 8)
        Me.btnManage.Name = "btnManage"
        Me.btnManage.Size = New System.Drawing.Size(120, 40)
        Me.btnManage.TabIndex = 36
        Me.btnManage.Text = "Purchase Management"
        Me.btnManage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnManage.UseVisualStyleBackColor = False
        '
        'btnCustomers
        '
        Me.btnCustomers.BackColor = System.Drawing.Color.White
        Me.btnCustomers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCustomers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustomers.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCustomers.ImageIndex = 5
        Me.btnCustomers.ImageList = Me.ilBtns
        Me.btnCustomers.Location = New System.Drawing.Point(250, 8)
        Me.btnCustomers.Name = "btnCustomers"
        Me.btnCustomers.Size = New System.Drawing.Size(104, 40)
        Me.btnCustomers.TabIndex = 37
        Me.btnCustomers.Text = "Customers"
        Me.btnCustomers.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCustomers.UseVisualStyleBackColor = False
        Me.btnCustomers.Visible = False
        '
        'btPOCollation
        '
        Me.btPOCollation.BackColor = System.Drawing.Color.White
        Me.btPOCollation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btPOCollation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPOCollation.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btPOCollation.ImageIndex = 6
        Me.btPOCollation.ImageList = Me.ilBtns
        Me.btPOCollation.Location = New System.Drawing.Point(392, 8)
        Me.btPOCollation.Name = "btPOCollation"
        Me.btPOCollation.Size = New System.Drawing.Size(88, 40)
        Me.btPOCollation.TabIndex = 40
        Me.btPOCollation.Text = "P.O." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Collation"
        Me.btPOCollation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btPOCollation.UseVisualStyleBackColor = False
        '
        'btnAllPOs
        '
        Me.btnAllPOs.BackColor = System.Drawing.Color.White
        Me.btnAllPOs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAllPOs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAllPOs.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAllPOs.ImageIndex = 6
        Me.btnAllPOs.ImageList = Me.ilBtns
        Me.btnAllPOs.Location = New System.Drawing.Point(312, 8)
        Me.btnAllPOs.Name = "btnAllPOs"
        Me.btnAllPOs.Size = New System.Drawing.Size(72, 40)
        Me.btnAllPOs.TabIndex = 39
        Me.btnAllPOs.Text = "All" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "P.O.'s"
        Me.btnAllPOs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAllPOs.UseVisualStyleBackColor = False
        '
        'btnMyPOs
        '
        Me.btnMyPOs.BackColor = System.Drawing.Color.White
        Me.btnMyPOs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMyPOs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMyPOs.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMyPOs.ImageIndex = 1
        Me.btnMyPOs.ImageList = Me.ilBtns
        Me.btnMyPOs.Location = New System.Drawing.Point(232, 8)
        Me.btnMyPOs.Name = "btnMyPOs"
        Me.btnMyPOs.Size = New System.Drawing.Size(72, 40)
        Me.btnMyPOs.TabIndex = 38
        Me.btnMyPOs.Text = "My " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "P.O.'s"
        Me.btnMyPOs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMyPOs.UseVisualStyleBackColor = False
        '
        'btnSuppliers
        '
        Me.btnSuppliers.BackColor = System.Drawing.Color.White
        Me.btnSuppliers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSuppliers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSuppliers.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSuppliers.ImageIndex = 3
        Me.btnSuppliers.ImageList = Me.ilBtns
        Me.btnSuppliers.Location = New System.Drawing.Point(488, 8)
        Me.btnSuppliers.Name = "btnSuppliers"
        Me.btnSuppliers.Size = New System.Drawing.Size(96, 40)
        Me.btnSuppliers.TabIndex = 35
        Me.btnSuppliers.Text = "Suppliers"
        Me.btnSuppliers.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSuppliers.UseVisualStyleBackColor = False
        '
        'btnAuthorise
        '
        Me.btnAuthorise.BackColor = System.Drawing.Color.White
        Me.btnAuthorise.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAuthorise.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAuthorise.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAuthorise.ImageIndex = 2
        Me.btnAuthorise.ImageList = Me.ilBtns
        Me.btnAuthorise.Location = New System.Drawing.Point(128, 8)
        Me.btnAuthorise.Name = "btnAuthorise"
        Me.btnAuthorise.Size = New System.Drawing.Size(96, 40)
        Me.btnAuthorise.TabIndex = 34
        Me.btnAuthorise.Text = "Authorise" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "P.O.'s"
        Me.btnAuthorise.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAuthorise.UseVisualStyleBackColor = False
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.Color.White
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNew.ImageIndex = 0
        Me.btnNew.ImageList = Me.ilBtns
        Me.btnNew.Location = New System.Drawing.Point(8, 8)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(112, 40)
        Me.btnNew.TabIndex = 32
        Me.btnNew.Text = "New/Amend" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "P.O.'s"
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'frmPurchasing
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(976, 616)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPurchasing"
        Me.Text = "frmPurchasing"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.tcPurchasing.ResumeLayout(False)
        Me.tpPurchMain.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
