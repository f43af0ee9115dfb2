<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPOAll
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPOAll))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.pPOItems = New System.Windows.Forms.Panel
        Me.lviewItems = New System.Windows.Forms.ListView
        Me.lblPOItemHeading = New System.Windows.Forms.Label
        Me.pPOMain = New System.Windows.Forms.Panel
        Me.btnUnOrdItem = New System.Windows.Forms.Button
        Me.ilistSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.lblSuppName = New System.Windows.Forms.Label
        Me.lblReqDelDate = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.btnUnOrder = New System.Windows.Forms.Button
        Me.lblStatusDate = New System.Windows.Forms.Label
        Me.lblStatusTime = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblOrderStatus = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblAuthTime = New System.Windows.Forms.Label
        Me.lblAuthDate = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lblAuthBy = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.lblTime = New System.Windows.Forms.Label
        Me.lblVAT = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblOrderNo = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblTotal = New System.Windows.Forms.Label
        Me.lblTotalExVAT = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblOrderedBy = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblCustName = New System.Windows.Forms.Label
        Me.lblPOMainHeading = New System.Windows.Forms.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pPOList = New System.Windows.Forms.Panel
        Me.lviewPOList = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.cmsPOs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewOrdersAgainstPOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lblListHead = New System.Windows.Forms.Label
        Me.pPOSearch = New System.Windows.Forms.Panel
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CBpoSearch = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtFindPO = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtProdCode = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboxSuppliers = New System.Windows.Forms.ComboBox
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.Label23 = New System.Windows.Forms.Label
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pPOItems.SuspendLayout()
        Me.pPOMain.SuspendLayout()
        Me.pPOList.SuspendLayout()
        Me.cmsPOs.SuspendLayout()
        Me.pPOSearch.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.CBpoSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'pTop
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(928, 20)
        Me.pTop.TabIndex = 3
        'Label1
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(926, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "All P.O.'s"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Splitter4
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(928, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        'pMain
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.pPOItems)
        Me.pMain.Controls.Add(Me.pPOMain)
        Me.pMain.Controls.Add(Me.Splitter1)
        Me.pMain.Controls.Add(Me.pPOList)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(928, 564)
        Me.pMain.TabIndex = 30
        'pPOItems
        Me.pPOItems.Controls.Add(Me.lviewItems)
        Me.pPOItems.Controls.Add(Me.lblPOItemHeading)
        Me.pPOItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pPOItems.Location = New System.Drawing.Point(308, 216)
        Me.pPOItems.Name = "pPOItems"
        Me.pPOItems.Size = New System.Drawing.Size(618, 346)
        Me.pPOItems.TabIndex = 6
        'lviewItems
        Me.lviewItems.BackColor = System.Drawing.Color.MistyRose
        Me.lviewItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewItems.CheckBoxes = True
        Me.lviewItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewItems.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewItems.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewItems.FullRowSelect = True
        Me.lviewItems.GridLines = True
        Me.lviewItems.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewItems.HideSelection = False
        Me.lviewItems.Location = New System.Drawing.Point(0, 16)
        Me.lviewItems.MultiSelect = False
        Me.lviewItems.Name = "lviewItems"
        Me.lviewItems.Size = New System.Drawing.Size(618, 330)
        Me.lviewItems.TabIndex = 103
        Me.lviewItems.TabStop = False
        Me.lviewItems.UseCompatibleStateImageBehavior = False
        Me.lviewItems.View = System.Windows.Forms.View.Details
        'lblPOItemHeading
        Me.lblPOItemHeading.BackColor = System.Drawing.Color.White
        Me.lblPOItemHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPOItemHeading.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPOItemHeading.ForeColor = System.Drawing.Color.Black
        Me.lblPOItemHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblPOItemHeading.Name = "lblPOItemHeading"
        Me.lblPOItemHeading.Size = New System.Drawing.Size(618, 16)
        Me.lblPOItemHeading.TabIndex = 102
        Me.lblPOItemHeading.Text = "P.O. Items"
        Me.lblPOItemHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pPOMain
        Me.pPOMain.Controls.Add(Me.btnUnOrdItem)
        Me.pPOMain.Controls.Add(Me.lblSuppName)
        Me.pPOMain.Controls.Add(Me.lblReqDelDate)
        Me.pPOMain.Controls.Add(Me.Label25)
        Me.pPOMain.Controls.Add(Me.btnUnOrder)
        Me.pPOMain.Controls.Add(Me.lblStatusDate)
        Me.pPOMain.Controls.Add(Me.lblStatusTime)
        Me.pPOMain.Controls.Add(Me.Label16)
        Me.pPOMain.Controls.Add(Me.Label13)
        Me.pPOMain.Controls.Add(Me.Label7)
        Me.pPOMain.Controls.Add(Me.lblOrderStatus)
        Me.pPOMain.Controls.Add(Me.Label3)
        Me.pPOMain.Controls.Add(Me.lblAuthTime)
        Me.pPOMain.Controls.Add(Me.lblAuthDate)
        Me.pPOMain.Controls.Add(Me.Label15)
        Me.pPOMain.Controls.Add(Me.lblAuthBy)
        Me.pPOMain.Controls.Add(Me.Label17)
        Me.pPOMain.Controls.Add(Me.Label34)
        Me.pPOMain.Controls.Add(Me.lblTime)
        Me.pPOMain.Controls.Add(Me.lblVAT)
        Me.pPOMain.Controls.Add(Me.lblDate)
        Me.pPOMain.Controls.Add(Me.Label10)
        Me.pPOMain.Controls.Add(Me.lblOrderNo)
        Me.pPOMain.Controls.Add(Me.Label8)
        Me.pPOMain.Controls.Add(Me.lblTotal)
        Me.pPOMain.Controls.Add(Me.lblTotalExVAT)
        Me.pPOMain.Controls.Add(Me.Label9)
        Me.pPOMain.Controls.Add(Me.Label11)
        Me.pPOMain.Controls.Add(Me.Label12)
        Me.pPOMain.Controls.Add(Me.lblOrderedBy)
        Me.pPOMain.Controls.Add(Me.Label6)
        Me.pPOMain.Controls.Add(Me.Label5)
        Me.pPOMain.Controls.Add(Me.Label14)
        Me.pPOMain.Controls.Add(Me.lblCustName)
        Me.pPOMain.Controls.Add(Me.lblPOMainHeading)
        Me.pPOMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.pPOMain.Location = New System.Drawing.Point(308, 0)
        Me.pPOMain.Name = "pPOMain"
        Me.pPOMain.Size = New System.Drawing.Size(618, 216)
        Me.pPOMain.TabIndex = 5
        'btnUnOrdItem
        Me.btnUnOrdItem.BackColor = System.Drawing.Color.White
        Me.btnUnOrdItem.Enabled = False
        Me.btnUnOrdItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUnOrdItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnOrdItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUnOrdItem.ImageIndex = 1
        Me.btnUnOrdItem.ImageList = Me.ilistSmall
        Me.btnUnOrdItem.Location = New System.Drawing.Point(152, 176)
        Me.btnUnOrdItem.Name = "btnUnOrdItem"
        Me.btnUnOrdItem.Size = New System.Drawing.Size(192, 32)
        Me.btnUnOrdItem.TabIndex = 167
        Me.btnUnOrdItem.TabStop = False
        Me.btnUnOrdItem.Text = "Un-Order the Selected Item"
        Me.btnUnOrdItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUnOrdItem.UseVisualStyleBackColor = False
        'ilistSmall
        Me.ilistSmall.ImageStream = CType(resources.GetObject("ilistSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilistSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilistSmall.Images.SetKeyName(0, "")
        Me.ilistSmall.Images.SetKeyName(1, "")
        Me.ilistSmall.Images.SetKeyName(2, "")
        'lblSuppName
        Me.lblSuppName.BackColor = System.Drawing.Color.MistyRose
        Me.lblSuppName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSuppName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSuppName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSuppName.Location = New System.Drawing.Point(80, 16)
        Me.lblSuppName.Name = "lblSuppName"
        Me.lblSuppName.Size = New System.Drawing.Size(232, 24)
        Me.lblSuppName.TabIndex = 104
        Me.lblSuppName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSuppName.UseMnemonic = False
        'lblReqDelDate
        Me.lblReqDelDate.BackColor = System.Drawing.Color.MistyRose
        Me.lblReqDelDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblReqDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReqDelDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblReqDelDate.Location = New System.Drawing.Point(384, 16)
        Me.lblReqDelDate.Name = "lblReqDelDate"
        Me.lblReqDelDate.Size = New System.Drawing.Size(80, 24)
        Me.lblReqDelDate.TabIndex = 166
        Me.lblReqDelDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label25
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(304, 16)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(80, 32)
        Me.Label25.TabIndex = 165
        Me.Label25.Text = "Requested" & vbCrLf & "Del Date"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'btnUnOrder
        Me.btnUnOrder.BackColor = System.Drawing.Color.White
        Me.btnUnOrder.Enabled = False
        Me.btnUnOrder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUnOrder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnOrder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUnOrder.ImageIndex = 1
        Me.btnUnOrder.ImageList = Me.ilistSmall
        Me.btnUnOrder.Location = New System.Drawing.Point(8, 176)
        Me.btnUnOrder.Name = "btnUnOrder"
        Me.btnUnOrder.Size = New System.Drawing.Size(136, 32)
        Me.btnUnOrder.TabIndex = 147
        Me.btnUnOrder.TabStop = False
        Me.btnUnOrder.Text = "Un-Order this P.O."
        Me.btnUnOrder.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUnOrder.UseVisualStyleBackColor = False
        'lblStatusDate
        Me.lblStatusDate.BackColor = System.Drawing.Color.MistyRose
        Me.lblStatusDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStatusDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblStatusDate.Location = New System.Drawing.Point(384, 144)
        Me.lblStatusDate.Name = "lblStatusDate"
        Me.lblStatusDate.Size = New System.Drawing.Size(80, 24)
        Me.lblStatusDate.TabIndex = 143
        Me.lblStatusDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblStatusTime
        Me.lblStatusTime.BackColor = System.Drawing.Color.MistyRose
        Me.lblStatusTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStatusTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblStatusTime.Location = New System.Drawing.Point(296, 144)
        Me.lblStatusTime.Name = "lblStatusTime"
        Me.lblStatusTime.Size = New System.Drawing.Size(48, 24)
        Me.lblStatusTime.TabIndex = 142
        Me.lblStatusTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label16
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(344, 152)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 8)
        Me.Label16.TabIndex = 141
        Me.Label16.Text = "Date"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label13
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(256, 152)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 8)
        Me.Label13.TabIndex = 140
        Me.Label13.Text = "Time"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label7
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(0, 144)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 24)
        Me.Label7.TabIndex = 139
        Me.Label7.Text = "Order Status"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblOrderStatus
        Me.lblOrderStatus.BackColor = System.Drawing.Color.MistyRose
        Me.lblOrderStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOrderStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblOrderStatus.Location = New System.Drawing.Point(80, 144)
        Me.lblOrderStatus.Name = "lblOrderStatus"
        Me.lblOrderStatus.Size = New System.Drawing.Size(176, 24)
        Me.lblOrderStatus.TabIndex = 138
        Me.lblOrderStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label3
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(256, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 8)
        Me.Label3.TabIndex = 137
        Me.Label3.Text = "Time"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblAuthTime
        Me.lblAuthTime.BackColor = System.Drawing.Color.MistyRose
        Me.lblAuthTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAuthTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAuthTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAuthTime.Location = New System.Drawing.Point(296, 112)
        Me.lblAuthTime.Name = "lblAuthTime"
        Me.lblAuthTime.Size = New System.Drawing.Size(48, 24)
        Me.lblAuthTime.TabIndex = 136
        Me.lblAuthTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblAuthDate
        Me.lblAuthDate.BackColor = System.Drawing.Color.MistyRose
        Me.lblAuthDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAuthDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAuthDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAuthDate.Location = New System.Drawing.Point(384, 112)
        Me.lblAuthDate.Name = "lblAuthDate"
        Me.lblAuthDate.Size = New System.Drawing.Size(80, 24)
        Me.lblAuthDate.TabIndex = 135
        Me.lblAuthDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label15
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(344, 120)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 8)
        Me.Label15.TabIndex = 134
        Me.Label15.Text = "Date"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblAuthBy
        Me.lblAuthBy.BackColor = System.Drawing.Color.MistyRose
        Me.lblAuthBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAuthBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAuthBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAuthBy.Location = New System.Drawing.Point(80, 112)
        Me.lblAuthBy.Name = "lblAuthBy"
        Me.lblAuthBy.Size = New System.Drawing.Size(176, 24)
        Me.lblAuthBy.TabIndex = 133
        Me.lblAuthBy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label17
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(8, 112)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 24)
        Me.Label17.TabIndex = 132
        Me.Label17.Text = "Authorised By"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label34
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(256, 88)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(40, 8)
        Me.Label34.TabIndex = 127
        Me.Label34.Text = "Time"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblTime
        Me.lblTime.BackColor = System.Drawing.Color.MistyRose
        Me.lblTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTime.Location = New System.Drawing.Point(296, 80)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(48, 24)
        Me.lblTime.TabIndex = 126
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblVAT
        Me.lblVAT.BackColor = System.Drawing.Color.MistyRose
        Me.lblVAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVAT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblVAT.Location = New System.Drawing.Point(536, 80)
        Me.lblVAT.Name = "lblVAT"
        Me.lblVAT.Size = New System.Drawing.Size(80, 24)
        Me.lblVAT.TabIndex = 122
        Me.lblVAT.Text = "0.00"
        Me.lblVAT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblDate
        Me.lblDate.BackColor = System.Drawing.Color.MistyRose
        Me.lblDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDate.Location = New System.Drawing.Point(384, 80)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(80, 24)
        Me.lblDate.TabIndex = 121
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label10
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(344, 88)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 8)
        Me.Label10.TabIndex = 120
        Me.Label10.Text = "Date"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblOrderNo
        Me.lblOrderNo.BackColor = System.Drawing.Color.MistyRose
        Me.lblOrderNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOrderNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblOrderNo.Location = New System.Drawing.Point(536, 16)
        Me.lblOrderNo.Name = "lblOrderNo"
        Me.lblOrderNo.Size = New System.Drawing.Size(80, 24)
        Me.lblOrderNo.TabIndex = 119
        Me.lblOrderNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label8
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(480, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 16)
        Me.Label8.TabIndex = 118
        Me.Label8.Text = "P.O. No"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblTotal
        Me.lblTotal.BackColor = System.Drawing.Color.MistyRose
        Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTotal.Location = New System.Drawing.Point(536, 112)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(80, 24)
        Me.lblTotal.TabIndex = 116
        Me.lblTotal.Text = "0.00"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblTotalExVAT
        Me.lblTotalExVAT.BackColor = System.Drawing.Color.MistyRose
        Me.lblTotalExVAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalExVAT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalExVAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTotalExVAT.Location = New System.Drawing.Point(536, 48)
        Me.lblTotalExVAT.Name = "lblTotalExVAT"
        Me.lblTotalExVAT.Size = New System.Drawing.Size(80, 24)
        Me.lblTotalExVAT.TabIndex = 115
        Me.lblTotalExVAT.Text = "0.00"
        Me.lblTotalExVAT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label9
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(480, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 24)
        Me.Label9.TabIndex = 114
        Me.Label9.Text = "Total £"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label11
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(480, 80)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 24)
        Me.Label11.TabIndex = 113
        Me.Label11.Text = "VAT £"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label12
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(448, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 24)
        Me.Label12.TabIndex = 112
        Me.Label12.Text = "Total Ex VAT £"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblOrderedBy
        Me.lblOrderedBy.BackColor = System.Drawing.Color.MistyRose
        Me.lblOrderedBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOrderedBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderedBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblOrderedBy.Location = New System.Drawing.Point(80, 80)
        Me.lblOrderedBy.Name = "lblOrderedBy"
        Me.lblOrderedBy.Size = New System.Drawing.Size(176, 24)
        Me.lblOrderedBy.TabIndex = 110
        Me.lblOrderedBy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label6
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(0, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 24)
        Me.Label6.TabIndex = 108
        Me.Label6.Text = "Created By"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label5
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(16, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 24)
        Me.Label5.TabIndex = 107
        Me.Label5.Text = "Customer Name"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label14
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(24, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 24)
        Me.Label14.TabIndex = 106
        Me.Label14.Text = "Supplier Name"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblCustName
        Me.lblCustName.BackColor = System.Drawing.Color.MistyRose
        Me.lblCustName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCustName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblCustName.Location = New System.Drawing.Point(80, 48)
        Me.lblCustName.Name = "lblCustName"
        Me.lblCustName.Size = New System.Drawing.Size(232, 24)
        Me.lblCustName.TabIndex = 105
        Me.lblCustName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCustName.UseMnemonic = False
        'lblPOMainHeading
        Me.lblPOMainHeading.BackColor = System.Drawing.Color.White
        Me.lblPOMainHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPOMainHeading.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPOMainHeading.ForeColor = System.Drawing.Color.Black
        Me.lblPOMainHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblPOMainHeading.Name = "lblPOMainHeading"
        Me.lblPOMainHeading.Size = New System.Drawing.Size(618, 16)
        Me.lblPOMainHeading.TabIndex = 103
        Me.lblPOMainHeading.Text = "P.O. Main Details"
        Me.lblPOMainHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Splitter1
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter1.Enabled = False
        Me.Splitter1.Location = New System.Drawing.Point(304, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(4, 562)
        Me.Splitter1.TabIndex = 7
        Me.Splitter1.TabStop = False
        'pPOList
        Me.pPOList.Controls.Add(Me.lviewPOList)
        Me.pPOList.Controls.Add(Me.lblListHead)
        Me.pPOList.Controls.Add(Me.pPOSearch)
        Me.pPOList.Dock = System.Windows.Forms.DockStyle.Left
        Me.pPOList.Location = New System.Drawing.Point(0, 0)
        Me.pPOList.Name = "pPOList"
        Me.pPOList.Size = New System.Drawing.Size(304, 562)
        Me.pPOList.TabIndex = 4
        'lviewPOList
        Me.lviewPOList.BackColor = System.Drawing.Color.MistyRose
        Me.lviewPOList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewPOList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader5, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lviewPOList.ContextMenuStrip = Me.cmsPOs
        Me.lviewPOList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewPOList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewPOList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewPOList.FullRowSelect = True
        Me.lviewPOList.GridLines = True
        Me.lviewPOList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewPOList.HideSelection = False
        Me.lviewPOList.Location = New System.Drawing.Point(0, 168)
        Me.lviewPOList.MultiSelect = False
        Me.lviewPOList.Name = "lviewPOList"
        Me.lviewPOList.Size = New System.Drawing.Size(304, 394)
        Me.lviewPOList.SmallImageList = Me.ilistSmall
        Me.lviewPOList.TabIndex = 102
        Me.lviewPOList.TabStop = False
        Me.lviewPOList.UseCompatibleStateImageBehavior = False
        Me.lviewPOList.View = System.Windows.Forms.View.Details
        'ColumnHeader1
        Me.ColumnHeader1.Text = "P.O. No"
        Me.ColumnHeader1.Width = 70
        'ColumnHeader5
        Me.ColumnHeader5.Text = "S.O. No"
        Me.ColumnHeader5.Width = 78
        'ColumnHeader2
        Me.ColumnHeader2.Text = "Authorised Status"
        Me.ColumnHeader2.Width = 110
        'ColumnHeader3
        Me.ColumnHeader3.Text = "Created By"
        Me.ColumnHeader3.Width = 100
        'ColumnHeader4
        Me.ColumnHeader4.Text = "Order Status"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader4.Width = 90
        'cmsPOs
        Me.cmsPOs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewOrdersAgainstPOToolStripMenuItem})
        Me.cmsPOs.Name = "cmsPOs"
        Me.cmsPOs.Size = New System.Drawing.Size(209, 26)
        'ViewOrdersAgainstPOToolStripMenuItem
        Me.ViewOrdersAgainstPOToolStripMenuItem.Name = "ViewOrdersAgainstPOToolStripMenuItem"
        Me.ViewOrdersAgainstPOToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.ViewOrdersAgainstPOToolStripMenuItem.Text = "View Orders Against P.O. "
        'lblListHead
        Me.lblListHead.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lblListHead.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblListHead.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListHead.ForeColor = System.Drawing.Color.Navy
        Me.lblListHead.Location = New System.Drawing.Point(0, 152)
        Me.lblListHead.Name = "lblListHead"
        Me.lblListHead.Size = New System.Drawing.Size(304, 16)
        Me.lblListHead.TabIndex = 142
        Me.lblListHead.Text = "0 P.O.'s"
        Me.lblListHead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pPOSearch
        Me.pPOSearch.Controls.Add(Me.btnRefresh)
        Me.pPOSearch.Controls.Add(Me.Panel1)
        Me.pPOSearch.Controls.Add(Me.Label18)
        Me.pPOSearch.Controls.Add(Me.txtProdCode)
        Me.pPOSearch.Controls.Add(Me.Label4)
        Me.pPOSearch.Controls.Add(Me.cboxSuppliers)
        Me.pPOSearch.Controls.Add(Me.dtpTo)
        Me.pPOSearch.Controls.Add(Me.Label23)
        Me.pPOSearch.Controls.Add(Me.dtpFrom)
        Me.pPOSearch.Controls.Add(Me.Label22)
        Me.pPOSearch.Controls.Add(Me.Label2)
        Me.pPOSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.pPOSearch.Location = New System.Drawing.Point(0, 0)
        Me.pPOSearch.Name = "pPOSearch"
        Me.pPOSearch.Size = New System.Drawing.Size(304, 152)
        Me.pPOSearch.TabIndex = 0
        'btnRefresh
        Me.btnRefresh.BackColor = System.Drawing.Color.White
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.ImageList = Me.ilistSmall
        Me.btnRefresh.Location = New System.Drawing.Point(0, 96)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(304, 24)
        Me.btnRefresh.TabIndex = 141
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh List"
        Me.btnRefresh.UseVisualStyleBackColor = False
        'Panel1
        Me.Panel1.Controls.Add(Me.CBpoSearch)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.txtFindPO)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 120)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(304, 32)
        Me.Panel1.TabIndex = 334
        'CBpoSearch
        Me.CBpoSearch.EditValue = "P.O."
        Me.CBpoSearch.Location = New System.Drawing.Point(48, 6)
        Me.CBpoSearch.Name = "CBpoSearch"
        Me.CBpoSearch.Properties.Appearance.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.CBpoSearch.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CBpoSearch.Properties.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.CBpoSearch.Properties.Appearance.Options.UseBackColor = True
        Me.CBpoSearch.Properties.Appearance.Options.UseFont = True
        Me.CBpoSearch.Properties.Appearance.Options.UseForeColor = True
        Me.CBpoSearch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CBpoSearch.Properties.Items.AddRange(New Object() {"P.O.", "S.O."})
        Me.CBpoSearch.Size = New System.Drawing.Size(51, 20)
        Me.CBpoSearch.TabIndex = 330
        'Label27
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(105, 6)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(23, 19)
        Me.Label27.TabIndex = 334
        Me.Label27.Text = "No"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label24
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(11, 7)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(34, 19)
        Me.Label24.TabIndex = 333
        Me.Label24.Text = "Find "
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtFindPO
        Me.txtFindPO.BackColor = System.Drawing.Color.Honeydew
        Me.txtFindPO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindPO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFindPO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindPO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindPO.Location = New System.Drawing.Point(135, 5)
        Me.txtFindPO.MaxLength = 12
        Me.txtFindPO.Name = "txtFindPO"
        Me.txtFindPO.Size = New System.Drawing.Size(104, 21)
        Me.txtFindPO.TabIndex = 328
        'Label18
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(0, 72)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 16)
        Me.Label18.TabIndex = 333
        Me.Label18.Text = "Product Code"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtProdCode
        Me.txtProdCode.BackColor = System.Drawing.Color.Honeydew
        Me.txtProdCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProdCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProdCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProdCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtProdCode.Location = New System.Drawing.Point(88, 72)
        Me.txtProdCode.MaxLength = 12
        Me.txtProdCode.Name = "txtProdCode"
        Me.txtProdCode.Size = New System.Drawing.Size(184, 21)
        Me.txtProdCode.TabIndex = 332
        'Label4
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(8, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 16)
        Me.Label4.TabIndex = 331
        Me.Label4.Text = "By Supplier"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cboxSuppliers
        Me.cboxSuppliers.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboxSuppliers.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboxSuppliers.BackColor = System.Drawing.Color.Honeydew
        Me.cboxSuppliers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboxSuppliers.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxSuppliers.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxSuppliers.FormattingEnabled = True
        Me.cboxSuppliers.Location = New System.Drawing.Point(88, 48)
        Me.cboxSuppliers.Name = "cboxSuppliers"
        Me.cboxSuppliers.Size = New System.Drawing.Size(200, 22)
        Me.cboxSuppliers.TabIndex = 330
        'dtpTo
        Me.dtpTo.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.CustomFormat = ""
        Me.dtpTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpTo.Location = New System.Drawing.Point(184, 24)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(104, 21)
        Me.dtpTo.TabIndex = 326
        Me.dtpTo.TabStop = False
        'Label23
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(152, 24)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(32, 16)
        Me.Label23.TabIndex = 327
        Me.Label23.Text = "To"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'dtpFrom
        Me.dtpFrom.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.CustomFormat = ""
        Me.dtpFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpFrom.Location = New System.Drawing.Point(48, 24)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(104, 21)
        Me.dtpFrom.TabIndex = 324
        Me.dtpFrom.TabStop = False
        'Label22
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(8, 24)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 16)
        Me.Label22.TabIndex = 325
        Me.Label22.Text = "From"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label2
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(304, 16)
        Me.Label2.TabIndex = 101
        Me.Label2.Text = "P.O. List"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'frmPOAll
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(928, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPOAll"
        Me.Text = "frmBlank"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pPOItems.ResumeLayout(False)
        Me.pPOMain.ResumeLayout(False)
        Me.pPOList.ResumeLayout(False)
        Me.cmsPOs.ResumeLayout(False)
        Me.pPOSearch.ResumeLayout(False)
        Me.pPOSearch.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.CBpoSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents lblListHead As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtFindPO As System.Windows.Forms.TextBox
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents btnUnOrder As System.Windows.Forms.Button
    Friend WithEvents cmsPOs As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewOrdersAgainstPOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblReqDelDate As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboxSuppliers As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtProdCode As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents CBpoSearch As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents btnUnOrdItem As System.Windows.Forms.Button

    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents pPOList As System.Windows.Forms.Panel
    Friend WithEvents lviewPOList As System.Windows.Forms.ListView
    Friend WithEvents pPOSearch As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pPOMain As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblAuthTime As System.Windows.Forms.Label
    Friend WithEvents lblAuthDate As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblAuthBy As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents lblVAT As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblOrderNo As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblTotalExVAT As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblOrderedBy As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblCustName As System.Windows.Forms.Label
    Friend WithEvents lblSuppName As System.Windows.Forms.Label
    Friend WithEvents lblPOMainHeading As System.Windows.Forms.Label
    Friend WithEvents pPOItems As System.Windows.Forms.Panel
    Friend WithEvents lviewItems As System.Windows.Forms.ListView
    Friend WithEvents lblPOItemHeading As System.Windows.Forms.Label
    Friend WithEvents ilistSmall As System.Windows.Forms.ImageList
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblStatusTime As System.Windows.Forms.Label
    Friend WithEvents lblStatusDate As System.Windows.Forms.Label
    Friend WithEvents lblOrderStatus As System.Windows.Forms.Label

End Class
