Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockRecords))
        '
        'lvSupplierPrices
        '
        Me.lvSupplierPrices.Location = New System.Drawing.Point(216, 0)
        Me.lvSupplierPrices.MultiSelect = False
        Me.lvSupplierPrices.Name = "lvSupplierPrices"
        Me.lvSupplierPrices.Size = New System.Drawing.Size(312, 80)
        Me.lvSupplierPrices.TabIndex = 56
        Me.lvSupplierPrices.UseCompatibleStateImageBehavior = False
        Me.lvSupplierPrices.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Code"
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Description"
        Me.ColumnHeader12.Width = 100
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Ret Cost"
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Com Cost"
        Me.ColumnHeader11.Width = 65
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Lead"
        Me.ColumnHeader17.Width = 40
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "ID"
        Me.ColumnHeader18.Width = 0
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "Min Ord Qty"
        Me.ColumnHeader25.Width = 70
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "PackSize"
        Me.ColumnHeader26.Width = 55
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "PackType"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Req Qty"
        '
        'cmsSuppCodes
        '
        Me.cmsSuppCodes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveTickedCodesToolStripMenuItem})
        Me.cmsSuppCodes.Name = "cmsSuppCodes"
        Me.cmsSuppCodes.Size = New System.Drawing.Size(192, 26)
        '
        'RemoveTickedCodesToolStripMenuItem
        '
        Me.RemoveTickedCodesToolStripMenuItem.Name = "RemoveTickedCodesToolStripMenuItem"
        Me.RemoveTickedCodesToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.RemoveTickedCodesToolStripMenuItem.Text = "Remove Ticked Codes"
        '
        'lvSupps
        '
        Me.lvSupps.BackColor = System.Drawing.Color.MistyRose
        Me.lvSupps.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvSupps.CheckBoxes = True
        Me.lvSupps.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader36, Me.ColumnHeader24, Me.ColumnHeader37, Me.ColumnHeader39})
        Me.lvSupps.ContextMenuStrip = Me.cmsDefSupp
        Me.lvSupps.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvSupps.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvSupps.FullRowSelect = True
        Me.lvSupps.GridLines = True
        Me.lvSupps.HideSelection = False
        Me.lvSupps.Location = New System.Drawing.Point(8, 0)
        Me.lvSupps.MultiSelect = False
        Me.lvSupps.Name = "lvSupps"
        Me.lvSupps.Size = New System.Drawing.Size(184, 80)
        Me.lvSupps.TabIndex = 89
        Me.lvSupps.UseCompatibleStateImageBehavior = False
        Me.lvSupps.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader36
        '
        Me.ColumnHeader36.Text = "Suppliers for Range"
        Me.ColumnHeader36.Width = 125
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "Def"
        Me.ColumnHeader24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader24.Width = 30
        '
        'ColumnHeader37
        '
        Me.ColumnHeader37.Text = "SUPPID"
        Me.ColumnHeader37.Width = 0
        '
        'ColumnHeader39
        '
        Me.ColumnHeader39.Text = "ID"
        Me.ColumnHeader39.Width = 0
        '
        'cmsDefSupp
        '
        Me.cmsDefSupp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.RemoveCheckedSuppliersToolStripMenuItem, Me.RemoveDuplicateDefaultSupplierToolStripMenuItem, Me.ChangeSupplierFromToolStripMenuItem, Me.ChangeDefSupplierForThisProductInAllRangesToToolStripMenuItem})
        Me.cmsDefSupp.Name = "cmAll"
        Me.cmsDefSupp.Size = New System.Drawing.Size(362, 120)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(361, 22)
        Me.ToolStripMenuItem1.Text = "Set as Default Supplier"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(358, 6)
        '
        'RemoveCheckedSuppliersToolStripMenuItem
        '
        Me.RemoveCheckedSuppliersToolStripMenuItem.Name = "RemoveCheckedSuppliersToolStripMenuItem"
        Me.RemoveCheckedSuppliersToolStripMenuItem.Size = New System.Drawing.Size(361, 22)
        Me.RemoveCheckedSuppliersToolStripMenuItem.Text = "Remove Checked Suppliers"
        '
        'RemoveDuplicateDefaultSupplierToolStripMenuItem
        '
        Me.RemoveDuplicateDefaultSupplierToolStripMenuItem.Name = "RemoveDuplicateDefaultSupplierToolStripMenuItem"
        Me.RemoveDuplicateDefaultSupplierToolStripMenuItem.Size = New System.Drawing.Size(361, 22)
        Me.RemoveDuplicateDefaultSupplierToolStripMenuItem.Text = "Remove Duplicate Default Supplier"
        '
        'ChangeSupplierFromToolStripMenuItem
        '
        Me.ChangeSupplierFromToolStripMenuItem.Name = "ChangeSupplierFromToolStripMenuItem"
        Me.ChangeSupplierFromToolStripMenuItem.Size = New System.Drawing.Size(361, 22)
        Me.ChangeSupplierFromToolStripMenuItem.Text = "Change Supplier From"
        '
        'ChangeDefSupplierForThisProductInAllRangesToToolStripMenuItem
        '
        Me.ChangeDefSupplierForThisProductInAllRangesToToolStripMenuItem.Name = "ChangeDefSupplierForThisProductInAllRangesToToolStripMenuItem"
        Me.ChangeDefSupplierForThisProductInAllRangesToToolStripMenuItem.Size = New System.Drawing.Size(361, 22)
        Me.ChangeDefSupplierForThisProductInAllRangesToToolStripMenuItem.Text = "Change Def Supplier for this Product in All Ranges to..."
        '
        'lReqQty
        '
        Me.lReqQty.BackColor = System.Drawing.Color.Honeydew
        Me.lReqQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lReqQty.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lReqQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lReqQty.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lReqQty.ImageList = Me.ImageList1
        Me.lReqQty.Location = New System.Drawing.Point(464, 192)
        Me.lReqQty.Name = "lReqQty"
        Me.lReqQty.Size = New System.Drawing.Size(64, 20)
        Me.lReqQty.TabIndex = 91
        Me.lReqQty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Transparent
        Me.Label80.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.Navy
        Me.Label80.Location = New System.Drawing.Point(190, 0)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(32, 21)
        Me.Label80.TabIndex = 90
        Me.Label80.Text = "-->"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbNewSuppCode
        '
        Me.tbNewSuppCode.BackColor = System.Drawing.Color.Honeydew
        Me.tbNewSuppCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbNewSuppCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbNewSuppCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbNewSuppCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbNewSuppCode.Location = New System.Drawing.Point(40, 120)
        Me.tbNewSuppCode.MaxLength = 60
        Me.tbNewSuppCode.Name = "tbNewSuppCode"
        Me.tbNewSuppCode.Size = New System.Drawing.Size(104, 21)
        Me.tbNewSuppCode.TabIndex = 67
        '
        'btAddNewCode
        '
        Me.btAddNewCode.BackColor = System.Drawing.Color.Transparent
        Me.btAddNewCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddNewCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddNewCode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAddNewCode.Location = New System.Drawing.Point(8, 192)
        Me.btAddNewCode.Name = "btAddNewCode"
        Me.btAddNewCode.Size = New System.Drawing.Size(192, 23)
        Me.btAddNewCode.TabIndex = 64
        Me.btAddNewCode.Text = "Add New Code to Supplier"
        Me.btAddNewCode.UseVisualStyleBackColor = False
        '
        'tbNewSuppDesc
        '
        Me.tbNewSuppDesc.BackColor = System.Drawing.Color.Honeydew
        Me.tbNewSuppDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbNewSuppDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbNewSuppDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbNewSuppDesc.Location = New System.Drawing.Point(8, 160)
        Me.tbNewSuppDesc.MaxLength = 75
        Me.tbNewSuppDesc.Multiline = True
        Me.tbNewSuppDesc.Name = "tbNewSuppDesc"
        Me.tbNewSuppDesc.Size = New System.Drawing.Size(192, 28)
        Me.tbNewSuppDesc.TabIndex = 68
        '
        'btGetPackTypes
        '
        Me.btGetPackTypes.BackColor = System.Drawing.Color.Transparent
        Me.btGetPackTypes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btGetPackTypes.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGetPackTypes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btGetPackTypes.Location = New System.Drawing.Point(399, 216)
        Me.btGetPackTypes.Name = "btGetPackTypes"
        Me.btGetPackTypes.Size = New System.Drawing.Size(32, 20)
        Me.btGetPackTypes.TabIndex = 88
        Me.btGetPackTypes.Text = "..."
        Me.btGetPackTypes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btGetPackTypes.UseVisualStyleBackColor = False
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.Navy
        Me.Label77.Location = New System.Drawing.Point(8, 122)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(48, 16)
        Me.Label77.TabIndex = 69
        Me.Label77.Text = "Code"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label119
        '
        Me.Label119.BackColor = System.Drawing.Color.Transparent
        Me.Label119.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.ForeColor = System.Drawing.Color.Navy
        Me.Label119.Location = New System.Drawing.Point(208, 216)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(72, 21)
        Me.Label119.TabIndex = 87
        Me.Label119.Text = "Pack Type"
        Me.Label119.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSuppPriceID
        '
        Me.lblSuppPriceID.BackColor = System.Drawing.Color.Transparent
        Me.lblSuppPriceID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSuppPriceID.ForeColor = System.Drawing.Color.Navy
        Me.lblSuppPriceID.Location = New System.Drawing.Point(352, 160)
        Me.lblSuppPriceID.Name = "lblSuppPriceID"
        Me.lblSuppPriceID.Size = New System.Drawing.Size(88, 16)
        Me.lblSuppPriceID.TabIndex = 71
        Me.lblSuppPriceID.Text = "SPID"
        Me.lblSuppPriceID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSuppPriceID.Visible = False
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.Transparent
        Me.Label79.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.Navy
        Me.Label79.Location = New System.Drawing.Point(8, 144)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(81, 16)
        Me.Label79.TabIndex = 70
        Me.Label79.Text = "Description"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lPackType
        '
        Me.lPackType.BackColor = System.Drawing.Color.Honeydew
        Me.lPackType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lPackType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lPackType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lPackType.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lPackType.ImageList = Me.ImageList1
        Me.lPackType.Location = New System.Drawing.Point(280, 216)
        Me.lPackType.Name = "lPackType"
        Me.lPackType.Size = New System.Drawing.Size(120, 20)
        Me.lPackType.TabIndex = 86
        Me.lPackType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btGetSuppliers
        '
        Me.btGetSuppliers.BackColor = System.Drawing.Color.Transparent
        Me.btGetSuppliers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btGetSuppliers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGetSuppliers.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btGetSuppliers.Location = New System.Drawing.Point(8, 79)
        Me.btGetSuppliers.Name = "btGetSuppliers"
        Me.btGetSuppliers.Size = New System.Drawing.Size(184, 23)
        Me.btGetSuppliers.TabIndex = 72
        Me.btGetSuppliers.Text = "Add New Supplier to Range..."
        Me.btGetSuppliers.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btGetSuppliers.UseVisualStyleBackColor = False
        '
        'Label118
        '
        Me.Label118.BackColor = System.Drawing.Color.Transparent
        Me.Label118.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.ForeColor = System.Drawing.Color.Navy
        Me.Label118.Location = New System.Drawing.Point(216, 192)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(64, 21)
        Me.Label118.TabIndex = 85
        Me.Label118.Text = "Pack Size"
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btClearSupp
        '
        Me.btClearSupp.BackColor = System.Drawing.Color.Transparent
        Me.btClearSupp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btClearSupp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btClearSupp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btClearSupp.Location = New System.Drawing.Point(153, 121)
        Me.btClearSupp.Name = "btClearSupp"
        Me.btClearSupp.Size = New System.Drawing.Size(48, 23)
        Me.btClearSupp.TabIndex = 77
        Me.btClearSupp.Text = "Clear"
        Me.btClearSupp.UseVisualStyleBackColor = False
        '
        'Label117
        '
        Me.Label117.BackColor = System.Drawing.Color.Transparent
        Me.Label117.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.ForeColor = System.Drawing.Color.Navy
        Me.Label117.Location = New System.Drawing.Point(384, 168)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(80, 21)
        Me.Label117.TabIndex = 84
        Me.Label117.Text = "Min Ord Qty"
        Me.Label117.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lPackSize
        '
        Me.lPackSize.BackColor = System.Drawing.Color.Honeydew
        Me.lPackSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lPackSize.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lPackSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lPackSize.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lPackSize.ImageList = Me.ImageList1
        Me.lPackSize.Location = New System.Drawing.Point(280, 192)
        Me.lPackSize.Name = "lPackSize"
        Me.lPackSize.Size = New System.Drawing.Size(64, 20)
        Me.lPackSize.TabIndex = 83
        Me.lPackSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lMinOrdQty
        '
        Me.lMinOrdQty.BackColor = System.Drawing.Color.Honeydew
        Me.lMinOrdQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lMinOrdQty.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMinOrdQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lMinOrdQty.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lMinOrdQty.ImageList = Me.ImageList1
        Me.lMinOrdQty.Location = New System.Drawing.Point(464, 168)
        Me.lMinOrdQty.Name = "lMinOrdQty"
        Me.lMinOrdQty.Size = New System.Drawing.Size(64, 20)
        Me.lMinOrdQty.TabIndex = 82
        Me.lMinOrdQty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btClearPrices
        '
        Me.btClearPrices.BackColor = System.Drawing.Color.Transparent
        Me.btClearPrices.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btClearPrices.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btClearPrices.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btClearPrices.Location = New System.Drawing.Point(480, 216)
        Me.btClearPrices.Name = "btClearPrices"
        Me.btClearPrices.Size = New System.Drawing.Size(48, 23)
        Me.btClearPrices.TabIndex = 66
        Me.btClearPrices.Text = "Clear"
        Me.btClearPrices.UseVisualStyleBackColor = False
        '
        'lRetCost
        '
        Me.lRetCost.BackColor = System.Drawing.Color.Honeydew
        Me.lRetCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lRetCost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lRetCost.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lRetCost.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lRetCost.ImageList = Me.ImageList1
        Me.lRetCost.Location = New System.Drawing.Point(280, 120)
        Me.lRetCost.Name = "lRetCost"
        Me.lRetCost.Size = New System.Drawing.Size(64, 20)
        Me.lRetCost.TabIndex = 53
        Me.lRetCost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lCommCost
        '
        Me.lCommCost.BackColor = System.Drawing.Color.Honeydew
        Me.lCommCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lCommCost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lCommCost.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lCommCost.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lCommCost.ImageList = Me.ImageList1
        Me.lCommCost.Location = New System.Drawing.Point(464, 120)
        Me.lCommCost.Name = "lCommCost"
        Me.lCommCost.Size = New System.Drawing.Size(64, 20)
        Me.lCommCost.TabIndex = 63
        Me.lCommCost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label78
        '
        Me.Label78.BackColor = System.Drawing.Color.Transparent
        Me.Label78.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.Navy
        Me.Label78.Location = New System.Drawing.Point(384, 120)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(80, 21)
        Me.Label78.TabIndex = 62
        Me.Label78.Text = "Com Cost"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lSuppDesc
        '
        Me.lSuppDesc.BackColor = System.Drawing.Color.Honeydew
        Me.lSuppDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lSuppDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSuppDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lSuppDesc.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lSuppDesc.ImageList = Me.ImageList1
        Me.lSuppDesc.Location = New System.Drawing.Point(352, 88)
        Me.lSuppDesc.Name = "lSuppDesc"
        Me.lSuppDesc.Size = New System.Drawing.Size(176, 28)
        Me.lSuppDesc.TabIndex = 61
        '
        'lSuppCode
        '
        Me.lSuppCode.BackColor = System.Drawing.Color.Honeydew
        Me.lSuppCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lSuppCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSuppCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lSuppCode.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lSuppCode.ImageList = Me.ImageList1
        Me.lSuppCode.Location = New System.Drawing.Point(248, 88)
        Me.lSuppCode.Name = "lSuppCode"
        Me.lSuppCode.Size = New System.Drawing.Size(96, 20)
        Me.lSuppCode.TabIndex = 60
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(208, 88)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(40, 21)
        Me.Label29.TabIndex = 59
        Me.Label29.Text = "Code"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.Transparent
        Me.Label76.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.Navy
        Me.Label76.Location = New System.Drawing.Point(208, 120)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(72, 21)
        Me.Label76.TabIndex = 51
        Me.Label76.Text = "Ret Cost"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lLeadT
        '
        Me.lLeadT.BackColor = System.Drawing.Color.Honeydew
        Me.lLeadT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lLeadT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLeadT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lLeadT.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lLeadT.Location = New System.Drawing.Point(280, 168)
        Me.lLeadT.Name = "lLeadT"
        Me.lLeadT.Size = New System.Drawing.Size(48, 20)
        Me.lLeadT.TabIndex = 53
        Me.lLeadT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(208, 168)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(72, 21)
        Me.Label26.TabIndex = 51
        Me.Label26.Text = "Lead Time"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFindRangeR
        '
        Me.txtFindRangeR.BackColor = System.Drawing.Color.Honeydew
        Me.txtFindRangeR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindRangeR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFindRangeR.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindRangeR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindRangeR.Location = New System.Drawing.Point(96, 40)
        Me.txtFindRangeR.MaxLength = 60
        Me.txtFindRangeR.Name = "txtFindRangeR"
        Me.txtFindRangeR.Size = New System.Drawing.Size(248, 21)
        Me.txtFindRangeR.TabIndex = 80
        '
        'Label111
        '
        Me.Label111.BackColor = System.Drawing.Color.Transparent
        Me.Label111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.ForeColor = System.Drawing.Color.Navy
        Me.Label111.Location = New System.Drawing.Point(16, 42)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(80, 16)
        Me.Label111.TabIndex = 81
        Me.Label111.Text = "Find Range"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lLeadTime
        '
        Me.lLeadTime.BackColor = System.Drawing.Color.MistyRose
        Me.lLeadTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lLeadTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLeadTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lLeadTime.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lLeadTime.ImageList = Me.ImageList1
        Me.lLeadTime.Location = New System.Drawing.Point(464, 192)
        Me.lLeadTime.Name = "lLeadTime"
        Me.lLeadTime.Size = New System.Drawing.Size(64, 20)
        Me.lLeadTime.TabIndex = 79
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.Color.Transparent
        Me.Label82.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.Navy
        Me.Label82.Location = New System.Drawing.Point(344, 192)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(120, 16)
        Me.Label82.TabIndex = 78
        Me.Label82.Text = "Lowest Lead Time"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lLpInR
        '
        Me.lLpInR.BackColor = System.Drawing.Color.Honeydew
        Me.lLpInR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lLpInR.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLpInR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lLpInR.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lLpInR.ImageList = Me.ImageList1
        Me.lLpInR.Location = New System.Drawing.Point(464, 168)
        Me.lLpInR.Name = "lLpInR"
        Me.lLpInR.Size = New System.Drawing.Size(64, 20)
        Me.lLpInR.TabIndex = 54
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.Navy
        Me.Label75.Location = New System.Drawing.Point(384, 170)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(80, 16)
        Me.Label75.TabIndex = 52
        Me.Label75.Text = "List Price"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btCopyCosttoAllRanges
        '
        Me.btCopyCosttoAllRanges.BackColor = System.Drawing.Color.Transparent
        Me.btCopyCosttoAllRanges.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCopyCosttoAllRanges.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCopyCosttoAllRanges.Image = CType(resources.GetObject("btCopyCosttoAllRanges.Image"), System.Drawing.Image)
        Me.btCopyCosttoAllRanges.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCopyCosttoAllRanges.Location = New System.Drawing.Point(352, 168)
        Me.btCopyCosttoAllRanges.Name = "btCopyCosttoAllRanges"
        Me.btCopyCosttoAllRanges.Size = New System.Drawing.Size(72, 23)
        Me.btCopyCosttoAllRanges.TabIndex = 50
        Me.btCopyCosttoAllRanges.Text = "Copy Cost to all ranges"
        Me.btCopyCosttoAllRanges.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btCopyCosttoAllRanges.UseVisualStyleBackColor = False
        Me.btCopyCosttoAllRanges.Visible = False
        '
        'tpStruct
        '
        Me.tpStruct.BackColor = System.Drawing.Color.Transparent
        Me.tpStruct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpStruct.Controls.Add(Me.lbl_GROOVE_4)
        Me.tpStruct.Controls.Add(Me.lbl_GROOVE_2)
        Me.tpStruct.Controls.Add(Me.lbl_GROOVE_1)
        Me.tpStruct.Controls.Add(Me.lbl_GROOVE_3)
        Me.tpStruct.Controls.Add(Me.lbl_EDGE_4)
        Me.tpStruct.Controls.Add(Me.lbl_EDGE_2)
        Me.tpStruct.Controls.Add(Me.lbl_EDGE_1)
        Me.tpStruct.Controls.Add(Me.lbl_EDGE_3)
        Me.tpStruct.Controls.Add(Me.Label129)
        Me.tpStruct.Controls.Add(Me.Label66)
        Me.tpStruct.Controls.Add(Me.lWeight)
        Me.tpStruct.Controls.Add(Me.chkboxPostalItem)
        Me.tpStruct.Controls.Add(Me.lHanding)
        Me.tpStruct.Controls.Add(Me.Label121)
        Me.tpStruct.Controls.Add(Me.GroupBox1)
        Me.tpStruct.Controls.Add(Me.btRemoveImage)
        Me.tpStruct.Controls.Add(Me.lNoImage)
        Me.tpStruct.Controls.Add(Me.btAddImage)
        Me.tpStruct.Controls.Add(Me.Label110)
        Me.tpStruct.Controls.Add(Me.Label15)
        Me.tpStruct.Controls.Add(Me.Label62)
        Me.tpStruct.Controls.Add(Me.Label17)
        Me.tpStruct.Controls.Add(Me.Label16)
        Me.tpStruct.Controls.Add(Me.Label13)
        Me.tpStruct.Controls.Add(Me.lzd)
        Me.tpStruct.Controls.Add(Me.lyd)
        Me.tpStruct.Controls.Add(Me.Label6)
        Me.tpStruct.Controls.Add(Me.Label4)
        Me.tpStruct.Controls.Add(Me.lXd)
        Me.tpStruct.Controls.Add(Me.Label3)
        Me.tpStruct.Controls.Add(Me.Label20)
        Me.tpStruct.Controls.Add(Me.Label18)
        Me.tpStruct.Controls.Add(Me.cbG3)
        Me.tpStruct.Controls.Add(Me.cbG2)
        Me.tpStruct.Controls.Add(Me.cbG1)
        Me.tpStruct.Controls.Add(Me.cbG4)
        Me.tpStruct.Controls.Add(Me.cbE2)
        Me.tpStruct.Controls.Add(Me.cbE3)
        Me.tpStruct.Controls.Add(Me.cbE4)
        Me.tpStruct.Controls.Add(Me.cbE1)
        Me.tpStruct.Controls.Add(Me.Label19)
        Me.tpStruct.Controls.Add(Me.Panel3)
        Me.tpStruct.Controls.Add(Me.lMatType)
        Me.tpStruct.Controls.Add(Me.lMATTYPECODE)
        Me.tpStruct.Controls.Add(Me.btLinks)
        Me.tpStruct.Controls.Add(Me.pbDrawing)
        Me.tpStruct.Controls.Add(Me.pbRightGroove)
        Me.tpStruct.Controls.Add(Me.pbLeftGroove)
        Me.tpStruct.Controls.Add(Me.pbBottomGroove)
        Me.tpStruct.Controls.Add(Me.pbTopGroove)
        Me.tpStruct.Controls.Add(Me.pbRightEdge)
        Me.tpStruct.Controls.Add(Me.pbLeftEdge)
        Me.tpStruct.Controls.Add(Me.pbBottomEdge)
        Me.tpStruct.Controls.Add(Me.pbTopEdge)
        Me.tpStruct.Controls.Add(Me.pbGrooveWood)
        Me.tpStruct.Controls.Add(Me.pbEdgeWood)
        Me.tpStruct.Controls.Add(Me.pbEdge)
        Me.tpStruct.Controls.Add(Me.pbGroove)
        Me.tpStruct.ImageIndex = 1
        Me.tpStruct.Location = New System.Drawing.Point(4, 23)
        Me.tpStruct.Name = "tpStruct"
        Me.tpStruct.Size = New System.Drawing.Size(534, 473)
        Me.tpStruct.TabIndex = 6
        Me.tpStruct.Text = "Structure"
        Me.tpStruct.UseVisualStyleBackColor = True
        Me.tpStruct.Visible = False
        '
        'lbl_GROOVE_4
        '
        Me.lbl_GROOVE_4.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_GROOVE_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_GROOVE_4.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_GROOVE_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_GROOVE_4.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_GROOVE_4.ImageList = Me.ImageList1
        Me.lbl_GROOVE_4.Location = New System.Drawing.Point(0, 339)
        Me.lbl_GROOVE_4.Name = "lbl_GROOVE_4"
        Me.lbl_GROOVE_4.Size = New System.Drawing.Size(32, 15)
        Me.lbl_GROOVE_4.TabIndex = 334
        '
        'lbl_GROOVE_2
        '
        Me.lbl_GROOVE_2.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_GROOVE_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_GROOVE_2.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_GROOVE_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_GROOVE_2.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_GROOVE_2.ImageList = Me.ImageList1
        Me.lbl_GROOVE_2.Location = New System.Drawing.Point(176, 339)
        Me.lbl_GROOVE_2.Name = "lbl_GROOVE_2"
        Me.lbl_GROOVE_2.Size = New System.Drawing.Size(32, 15)
        Me.lbl_GROOVE_2.TabIndex = 333
        Me.lbl_GROOVE_2.Text = "+"
        '
        'lbl_GROOVE_1
        '
        Me.lbl_GROOVE_1.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_GROOVE_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_GROOVE_1.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_GROOVE_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_GROOVE_1.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_GROOVE_1.ImageList = Me.ImageList1
        Me.lbl_GROOVE_1.Location = New System.Drawing.Point(118, 238)
        Me.lbl_GROOVE_1.Name = "lbl_GROOVE_1"
        Me.lbl_GROOVE_1.Size = New System.Drawing.Size(32, 15)
        Me.lbl_GROOVE_1.TabIndex = 332
        '
        'lbl_GROOVE_3
        '
        Me.lbl_GROOVE_3.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_GROOVE_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_GROOVE_3.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_GROOVE_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_GROOVE_3.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_GROOVE_3.ImageList = Me.ImageList1
        Me.lbl_GROOVE_3.Location = New System.Drawing.Point(118, 405)
        Me.lbl_GROOVE_3.Name = "lbl_GROOVE_3"
        Me.lbl_GROOVE_3.Size = New System.Drawing.Size(32, 15)
        Me.lbl_GROOVE_3.TabIndex = 331
        '
        'lbl_EDGE_4
        '
        Me.lbl_EDGE_4.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_EDGE_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_EDGE_4.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_EDGE_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_EDGE_4.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_EDGE_4.ImageList = Me.ImageList1
        Me.lbl_EDGE_4.Location = New System.Drawing.Point(0, 149)
        Me.lbl_EDGE_4.Name = "lbl_EDGE_4"
        Me.lbl_EDGE_4.Size = New System.Drawing.Size(32, 15)
        Me.lbl_EDGE_4.TabIndex = 330
        '
        'lbl_EDGE_2
        '
        Me.lbl_EDGE_2.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_EDGE_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_EDGE_2.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_EDGE_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_EDGE_2.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_EDGE_2.ImageList = Me.ImageList1
        Me.lbl_EDGE_2.Location = New System.Drawing.Point(179, 148)
        Me.lbl_EDGE_2.Name = "lbl_EDGE_2"
        Me.lbl_EDGE_2.Size = New System.Drawing.Size(32, 15)
        Me.lbl_EDGE_2.TabIndex = 329
        '
        'lbl_EDGE_1
        '
        Me.lbl_EDGE_1.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_EDGE_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_EDGE_1.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_EDGE_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_EDGE_1.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_EDGE_1.ImageList = Me.ImageList1
        Me.lbl_EDGE_1.Location = New System.Drawing.Point(118, 46)
        Me.lbl_EDGE_1.Name = "lbl_EDGE_1"
        Me.lbl_EDGE_1.Size = New System.Drawing.Size(32, 15)
        Me.lbl_EDGE_1.TabIndex = 328
        '
        'lbl_EDGE_3
        '
        Me.lbl_EDGE_3.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_EDGE_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_EDGE_3.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_EDGE_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_EDGE_3.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_EDGE_3.ImageList = Me.ImageList1
        Me.lbl_EDGE_3.Location = New System.Drawing.Point(118, 213)
        Me.lbl_EDGE_3.Name = "lbl_EDGE_3"
        Me.lbl_EDGE_3.Size = New System.Drawing.Size(32, 15)
        Me.lbl_EDGE_3.TabIndex = 327
        '
        'Label129
        '
        Me.Label129.BackColor = System.Drawing.Color.Transparent
        Me.Label129.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label129.ForeColor = System.Drawing.Color.Navy
        Me.Label129.Location = New System.Drawing.Point(320, 184)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(48, 21)
        Me.Label129.TabIndex = 318
        Me.Label129.Text = "grams"
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Navy
        Me.Label66.Location = New System.Drawing.Point(184, 184)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(64, 21)
        Me.Label66.TabIndex = 317
        Me.Label66.Text = "Weight:"
        '
        'lWeight
        '
        Me.lWeight.BackColor = System.Drawing.Color.Honeydew
        Me.lWeight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lWeight.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lWeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lWeight.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lWeight.ImageList = Me.ImageList1
        Me.lWeight.Location = New System.Drawing.Point(248, 184)
        Me.lWeight.Name = "lWeight"
        Me.lWeight.Size = New System.Drawing.Size(72, 20)
        Me.lWeight.TabIndex = 316
        Me.lWeight.Text = "0"
        '
        'chkboxPostalItem
        '
        Me.chkboxPostalItem.BackColor = System.Drawing.Color.Transparent
        Me.chkboxPostalItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxPostalItem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxPostalItem.ForeColor = System.Drawing.Color.Navy
        Me.chkboxPostalItem.Location = New System.Drawing.Point(248, 208)
        Me.chkboxPostalItem.Name = "chkboxPostalItem"
        Me.chkboxPostalItem.Size = New System.Drawing.Size(120, 24)
        Me.chkboxPostalItem.TabIndex = 315
        Me.chkboxPostalItem.Text = "Postal Item"
        Me.chkboxPostalItem.UseVisualStyleBackColor = False
        '
        'lHanding
        '
        Me.lHanding.BackColor = System.Drawing.Color.Honeydew
        Me.lHanding.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lHanding.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lHanding.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lHanding.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lHanding.ImageList = Me.ImageList1
        Me.lHanding.Location = New System.Drawing.Point(216, 248)
        Me.lHanding.Name = "lHanding"
        Me.lHanding.Size = New System.Drawing.Size(136, 24)
        Me.lHanding.TabIndex = 314
        '
        'Label121
        '
        Me.Label121.BackColor = System.Drawing.Color.Transparent
        Me.Label121.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.ForeColor = System.Drawing.Color.Navy
        Me.Label121.Location = New System.Drawing.Point(216, 232)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(87, 24)
        Me.Label121.TabIndex = 313
        Me.Label121.Text = "Handing"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbEach)
        Me.GroupBox1.Controls.Add(Me.rbArea)
        Me.GroupBox1.Controls.Add(Me.rbLengths)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(331, 409)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(201, 27)
        Me.GroupBox1.TabIndex = 140
        Me.GroupBox1.TabStop = False
        '
        'rbEach
        '
        Me.rbEach.AutoSize = True
        Me.rbEach.Checked = True
        Me.rbEach.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbEach.ForeColor = System.Drawing.Color.Navy
        Me.rbEach.Location = New System.Drawing.Point(146, 7)
        Me.rbEach.Name = "rbEach"
        Me.rbEach.Size = New System.Drawing.Size(51, 17)
        Me.rbEach.TabIndex = 0
        Me.rbEach.TabStop = True
        Me.rbEach.Text = "Each"
        Me.rbEach.UseVisualStyleBackColor = True
        '
        'rbArea
        '
        Me.rbArea.AutoSize = True
        Me.rbArea.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbArea.ForeColor = System.Drawing.Color.Navy
        Me.rbArea.Location = New System.Drawing.Point(82, 7)
        Me.rbArea.Name = "rbArea"
        Me.rbArea.Size = New System.Drawing.Size(52, 17)
        Me.rbArea.TabIndex = 0
        Me.rbArea.Text = "Area"
        Me.rbArea.UseVisualStyleBackColor = True
        '
        'rbLengths
        '
        Me.rbLengths.AutoSize = True
        Me.rbLengths.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbLengths.ForeColor = System.Drawing.Color.Navy
        Me.rbLengths.Location = New System.Drawing.Point(6, 7)
        Me.rbLengths.Name = "rbLengths"
        Me.rbLengths.Size = New System.Drawing.Size(70, 17)
        Me.rbLengths.TabIndex = 0
        Me.rbLengths.Text = "Lengths"
        Me.rbLengths.UseVisualStyleBackColor = True
        '
        'btRemoveImage
        '
        Me.btRemoveImage.BackColor = System.Drawing.Color.Transparent
        Me.btRemoveImage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRemoveImage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRemoveImage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRemoveImage.Location = New System.Drawing.Point(376, 280)
        Me.btRemoveImage.Name = "btRemoveImage"
        Me.btRemoveImage.Size = New System.Drawing.Size(152, 23)
        Me.btRemoveImage.TabIndex = 139
        Me.btRemoveImage.Text = "Remove Image From Item"
        Me.btRemoveImage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRemoveImage.UseVisualStyleBackColor = False
        '
        'lNoImage
        '
        Me.lNoImage.BackColor = System.Drawing.Color.White
        Me.lNoImage.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lNoImage.ForeColor = System.Drawing.Color.DimGray
        Me.lNoImage.Location = New System.Drawing.Point(384, 152)
        Me.lNoImage.Name = "lNoImage"
        Me.lNoImage.Size = New System.Drawing.Size(136, 32)
        Me.lNoImage.TabIndex = 138
        Me.lNoImage.Text = "No Image Available"
        Me.lNoImage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lNoImage.Visible = False
        '
        'btAddImage
        '
        Me.btAddImage.BackColor = System.Drawing.Color.Transparent
        Me.btAddImage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddImage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddImage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAddImage.Location = New System.Drawing.Point(376, 252)
        Me.btAddImage.Name = "btAddImage"
        Me.btAddImage.Size = New System.Drawing.Size(152, 23)
        Me.btAddImage.TabIndex = 137
        Me.btAddImage.Text = "Add/Change Image..."
        Me.btAddImage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAddImage.UseVisualStyleBackColor = False
        '
        'Label110
        '
        Me.Label110.BackColor = System.Drawing.Color.Transparent
        Me.Label110.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.ForeColor = System.Drawing.Color.Navy
        Me.Label110.Location = New System.Drawing.Point(195, 416)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(130, 17)
        Me.Label110.TabIndex = 133
        Me.Label110.Text = "Sold In"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(224, 96)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(136, 16)
        Me.Label15.TabIndex = 133
        Me.Label15.Text = "Dimensions"
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Navy
        Me.Label62.Location = New System.Drawing.Point(216, 280)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(136, 24)
        Me.Label62.TabIndex = 127
        Me.Label62.Text = "Groove Dimensions"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(320, 160)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 21)
        Me.Label17.TabIndex = 86
        Me.Label17.Text = "mm"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(320, 136)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(48, 21)
        Me.Label16.TabIndex = 85
        Me.Label16.Text = "mm"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(320, 112)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 21)
        Me.Label13.TabIndex = 84
        Me.Label13.Text = "mm"
        '
        'lzd
        '
        Me.lzd.BackColor = System.Drawing.Color.Honeydew
        Me.lzd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lzd.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lzd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lzd.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lzd.ImageList = Me.ImageList1
        Me.lzd.Location = New System.Drawing.Point(248, 160)
        Me.lzd.Name = "lzd"
        Me.lzd.Size = New System.Drawing.Size(72, 20)
        Me.lzd.TabIndex = 83
        Me.lzd.Text = "18"
        '
        'lyd
        '
        Me.lyd.BackColor = System.Drawing.Color.Honeydew
        Me.lyd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lyd.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lyd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lyd.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lyd.ImageList = Me.ImageList1
        Me.lyd.Location = New System.Drawing.Point(248, 136)
        Me.lyd.Name = "lyd"
        Me.lyd.Size = New System.Drawing.Size(72, 20)
        Me.lyd.TabIndex = 82
        Me.lyd.Text = "300"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(224, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 21)
        Me.Label6.TabIndex = 81
        Me.Label6.Text = "Z:"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
    End Sub

End Class
