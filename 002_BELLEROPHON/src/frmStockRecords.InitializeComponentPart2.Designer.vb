Imports DevExpress.XtraScheduler
Imports ADODB
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.tpStockRec.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpStockRec.ImageIndex = 1
        Me.tpStockRec.Location = New System.Drawing.Point(4, 23)
        Me.tpStockRec.Name = "tpStockRec"
        Me.tpStockRec.Size = New System.Drawing.Size(534, 473)
        Me.tpStockRec.TabIndex = 0
        Me.tpStockRec.Text = "Details"
        Me.tpStockRec.UseVisualStyleBackColor = True
        '
        'btnClearPubDate
        '
        Me.btnClearPubDate.BackColor = System.Drawing.Color.Transparent
        Me.btnClearPubDate.Enabled = False
        Me.btnClearPubDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearPubDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearPubDate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClearPubDate.Location = New System.Drawing.Point(398, 210)
        Me.btnClearPubDate.Name = "btnClearPubDate"
        Me.btnClearPubDate.Size = New System.Drawing.Size(122, 22)
        Me.btnClearPubDate.TabIndex = 73
        Me.btnClearPubDate.Text = "Clear Publish Date"
        Me.btnClearPubDate.UseVisualStyleBackColor = False
        '
        'lblPubDate
        '
        Me.lblPubDate.BackColor = System.Drawing.Color.Transparent
        Me.lblPubDate.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblPubDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblPubDate.ForeColor = System.Drawing.Color.Navy
        Me.lblPubDate.Location = New System.Drawing.Point(151, 213)
        Me.lblPubDate.Name = "lblPubDate"
        Me.lblPubDate.Size = New System.Drawing.Size(90, 23)
        Me.lblPubDate.TabIndex = 72
        Me.lblPubDate.Text = "Publish Date:"
        '
        'dePubDate
        '
        Me.dePubDate.EditValue = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dePubDate.Enabled = False
        Me.dePubDate.Location = New System.Drawing.Point(246, 211)
        Me.dePubDate.Name = "dePubDate"
        Me.dePubDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.dePubDate.Properties.Appearance.BackColor = System.Drawing.Color.Honeydew
        Me.dePubDate.Properties.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.dePubDate.Properties.Appearance.Options.UseBackColor = True
        Me.dePubDate.Properties.Appearance.Options.UseForeColor = True
        Me.dePubDate.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.dePubDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.dePubDate.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.dePubDate.Properties.NullDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dePubDate.Properties.NullText = "Not Set"
        Me.dePubDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dePubDate.Size = New System.Drawing.Size(140, 20)
        Me.dePubDate.TabIndex = 71
        '
        'cbUsePub
        '
        Me.cbUsePub.BackColor = System.Drawing.Color.Transparent
        Me.cbUsePub.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbUsePub.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbUsePub.ForeColor = System.Drawing.Color.Navy
        Me.cbUsePub.Location = New System.Drawing.Point(8, 208)
        Me.cbUsePub.Name = "cbUsePub"
        Me.cbUsePub.Size = New System.Drawing.Size(130, 24)
        Me.cbUsePub.TabIndex = 70
        Me.cbUsePub.Text = "Use Publish Date"
        Me.cbUsePub.UseVisualStyleBackColor = False
        '
        'expChkBox
        '
        Me.expChkBox.BackColor = System.Drawing.Color.Transparent
        Me.expChkBox.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.expChkBox.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.expChkBox.ForeColor = System.Drawing.Color.Navy
        Me.expChkBox.Location = New System.Drawing.Point(8, 182)
        Me.expChkBox.Name = "expChkBox"
        Me.expChkBox.Size = New System.Drawing.Size(130, 24)
        Me.expChkBox.TabIndex = 69
        Me.expChkBox.Text = "Use Expiry Date"
        Me.expChkBox.UseVisualStyleBackColor = False
        '
        'expclear
        '
        Me.expclear.BackColor = System.Drawing.Color.Transparent
        Me.expclear.Enabled = False
        Me.expclear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.expclear.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.expclear.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.expclear.Location = New System.Drawing.Point(398, 183)
        Me.expclear.Name = "expclear"
        Me.expclear.Size = New System.Drawing.Size(122, 23)
        Me.expclear.TabIndex = 68
        Me.expclear.Text = "Clear Expiry Date"
        Me.expclear.UseVisualStyleBackColor = False
        '
        'explbl
        '
        Me.explbl.BackColor = System.Drawing.Color.Transparent
        Me.explbl.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.explbl.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.explbl.ForeColor = System.Drawing.Color.Navy
        Me.explbl.Location = New System.Drawing.Point(151, 188)
        Me.explbl.Name = "explbl"
        Me.explbl.Size = New System.Drawing.Size(90, 23)
        Me.explbl.TabIndex = 67
        Me.explbl.Text = "Expiry Date:"
        '
        'ExpiryDate
        '
        Me.ExpiryDate.EditValue = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.ExpiryDate.Enabled = False
        Me.ExpiryDate.Location = New System.Drawing.Point(246, 185)
        Me.ExpiryDate.Name = "ExpiryDate"
        Me.ExpiryDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.ExpiryDate.Properties.Appearance.BackColor = System.Drawing.Color.Honeydew
        Me.ExpiryDate.Properties.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.ExpiryDate.Properties.Appearance.Options.UseBackColor = True
        Me.ExpiryDate.Properties.Appearance.Options.UseForeColor = True
        Me.ExpiryDate.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.ExpiryDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.ExpiryDate.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.ExpiryDate.Properties.NullDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.ExpiryDate.Properties.NullText = "Not Set"
        Me.ExpiryDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ExpiryDate.Size = New System.Drawing.Size(140, 20)
        Me.ExpiryDate.TabIndex = 66
        '
        'pCollSetFreq
        '
        Me.pCollSetFreq.Controls.Add(Me.btnLUCollSetFreq)
        Me.pCollSetFreq.Controls.Add(Me.lCollSetFreq)
        Me.pCollSetFreq.Controls.Add(Me.Label64)
        Me.pCollSetFreq.Location = New System.Drawing.Point(376, 136)
        Me.pCollSetFreq.Name = "pCollSetFreq"
        Me.pCollSetFreq.Size = New System.Drawing.Size(152, 44)
        Me.pCollSetFreq.TabIndex = 65
        Me.pCollSetFreq.Visible = False
        '
        'btnLUCollSetFreq
        '
        Me.btnLUCollSetFreq.BackColor = System.Drawing.Color.Transparent
        Me.btnLUCollSetFreq.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUCollSetFreq.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUCollSetFreq.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUCollSetFreq.Location = New System.Drawing.Point(120, 20)
        Me.btnLUCollSetFreq.Name = "btnLUCollSetFreq"
        Me.btnLUCollSetFreq.Size = New System.Drawing.Size(32, 24)
        Me.btnLUCollSetFreq.TabIndex = 78
        Me.btnLUCollSetFreq.Text = "..."
        Me.btnLUCollSetFreq.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnLUCollSetFreq.UseVisualStyleBackColor = False
        '
        'lCollSetFreq
        '
        Me.lCollSetFreq.BackColor = System.Drawing.Color.Honeydew
        Me.lCollSetFreq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lCollSetFreq.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lCollSetFreq.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lCollSetFreq.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lCollSetFreq.ImageList = Me.ImageList1
        Me.lCollSetFreq.Location = New System.Drawing.Point(8, 20)
        Me.lCollSetFreq.Name = "lCollSetFreq"
        Me.lCollSetFreq.Size = New System.Drawing.Size(113, 24)
        Me.lCollSetFreq.TabIndex = 66
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Navy
        Me.Label64.Location = New System.Drawing.Point(8, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(136, 24)
        Me.Label64.TabIndex = 65
        Me.Label64.Text = "Collection Set Freq:"
        '
        'chkboxMadeIn
        '
        Me.chkboxMadeIn.BackColor = System.Drawing.Color.Transparent
        Me.chkboxMadeIn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkboxMadeIn.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxMadeIn.ForeColor = System.Drawing.Color.Navy
        Me.chkboxMadeIn.Location = New System.Drawing.Point(96, 160)
        Me.chkboxMadeIn.Name = "chkboxMadeIn"
        Me.chkboxMadeIn.Size = New System.Drawing.Size(80, 24)
        Me.chkboxMadeIn.TabIndex = 56
        Me.chkboxMadeIn.Text = "Made In"
        Me.chkboxMadeIn.UseVisualStyleBackColor = False
        '
        'cAvail
        '
        Me.cAvail.BackColor = System.Drawing.Color.Transparent
        Me.cAvail.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cAvail.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cAvail.ForeColor = System.Drawing.Color.Navy
        Me.cAvail.Location = New System.Drawing.Point(248, 160)
        Me.cAvail.Name = "cAvail"
        Me.cAvail.Size = New System.Drawing.Size(136, 24)
        Me.cAvail.TabIndex = 51
        Me.cAvail.Text = "Available in Guide"
        Me.cAvail.UseVisualStyleBackColor = False
        '
        'lStockType
        '
        Me.lStockType.BackColor = System.Drawing.Color.Honeydew
        Me.lStockType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lStockType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lStockType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lStockType.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lStockType.ImageList = Me.ImageList1
        Me.lStockType.Location = New System.Drawing.Point(56, 136)
        Me.lStockType.Name = "lStockType"
        Me.lStockType.Size = New System.Drawing.Size(192, 24)
        Me.lStockType.TabIndex = 0
        Me.lStockType.Text = "Unit"
        '
        'lShortDesc
        '
        Me.lShortDesc.BackColor = System.Drawing.Color.Honeydew
        Me.lShortDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lShortDesc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lShortDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lShortDesc.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lShortDesc.ImageList = Me.ImageList1
        Me.lShortDesc.Location = New System.Drawing.Point(56, 56)
        Me.lShortDesc.Name = "lShortDesc"
        Me.lShortDesc.Size = New System.Drawing.Size(464, 24)
        Me.lShortDesc.TabIndex = 0
        Me.lShortDesc.Tag = "2"
        Me.lShortDesc.Text = "This is The Short Description"
        Me.lShortDesc.UseMnemonic = False
        '
        'lLongDesc
        '
        Me.lLongDesc.BackColor = System.Drawing.Color.Honeydew
        Me.lLongDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lLongDesc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLongDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lLongDesc.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lLongDesc.ImageList = Me.ImageList1
        Me.lLongDesc.Location = New System.Drawing.Point(56, 88)
        Me.lLongDesc.Name = "lLongDesc"
        Me.lLongDesc.Size = New System.Drawing.Size(464, 40)
        Me.lLongDesc.TabIndex = 2
        Me.lLongDesc.Tag = "3"
        Me.lLongDesc.Text = "This is the longer description field for much more infomation than the short descr" & _
        "iption field"
        Me.lLongDesc.UseMnemonic = False
        '
        'lType
        '
        Me.lType.BackColor = System.Drawing.Color.Honeydew
        Me.lType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lType.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lType.ImageList = Me.ImageList1
        Me.lType.Location = New System.Drawing.Point(304, 136)
        Me.lType.Name = "lType"
        Me.lType.Size = New System.Drawing.Size(64, 24)
        Me.lType.TabIndex = 1
        '
        'Label127
        '
        Me.Label127.BackColor = System.Drawing.Color.Transparent
        Me.Label127.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label127.ForeColor = System.Drawing.Color.Navy
        Me.Label127.Location = New System.Drawing.Point(256, 128)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(48, 40)
        Me.Label127.TabIndex = 64
        Me.Label127.Text = "Sub Type"
        '
        'pDetailsHide
        '
        Me.pDetailsHide.Location = New System.Drawing.Point(2, 236)
        Me.pDetailsHide.Name = "pDetailsHide"
        Me.pDetailsHide.Size = New System.Drawing.Size(520, 229)
        Me.pDetailsHide.TabIndex = 63
        Me.pDetailsHide.Visible = False
        '
        'btnReadOnlyAccess
        '
        Me.btnReadOnlyAccess.BackColor = System.Drawing.Color.Transparent
        Me.btnReadOnlyAccess.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReadOnlyAccess.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReadOnlyAccess.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnReadOnlyAccess.Location = New System.Drawing.Point(407, 457)
        Me.btnReadOnlyAccess.Name = "btnReadOnlyAccess"
        Me.btnReadOnlyAccess.Size = New System.Drawing.Size(120, 26)
        Me.btnReadOnlyAccess.TabIndex = 62
        Me.btnReadOnlyAccess.Text = "Read Only Access"
        Me.btnReadOnlyAccess.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReadOnlyAccess.UseVisualStyleBackColor = False
        Me.btnReadOnlyAccess.Visible = False
        '
        'cPub
        '
        Me.cPub.BackColor = System.Drawing.Color.Transparent
        Me.cPub.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cPub.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cPub.ForeColor = System.Drawing.Color.Navy
        Me.cPub.Location = New System.Drawing.Point(8, 160)
        Me.cPub.Name = "cPub"
        Me.cPub.Size = New System.Drawing.Size(96, 24)
        Me.cPub.TabIndex = 60
        Me.cPub.Text = "Published"
        Me.cPub.UseVisualStyleBackColor = False
        '
        'tbUserInfo
        '
        Me.tbUserInfo.BackColor = System.Drawing.Color.MistyRose
        Me.tbUserInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbUserInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbUserInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbUserInfo.Location = New System.Drawing.Point(7, 435)
        Me.tbUserInfo.Multiline = True
        Me.tbUserInfo.Name = "tbUserInfo"
        Me.tbUserInfo.ReadOnly = True
        Me.tbUserInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbUserInfo.Size = New System.Drawing.Size(520, 24)
        Me.tbUserInfo.TabIndex = 59
        '
        'xl15
        '
        Me.xl15.BackColor = System.Drawing.Color.Transparent
        Me.xl15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xl15.ForeColor = System.Drawing.Color.Navy
        Me.xl15.Location = New System.Drawing.Point(384, 8)
        Me.xl15.Name = "xl15"
        Me.xl15.Size = New System.Drawing.Size(136, 16)
        Me.xl15.TabIndex = 38
        Me.xl15.Text = "Available Stock"
        Me.xl15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkboxTagged
        '
        Me.chkboxTagged.BackColor = System.Drawing.Color.Transparent
        Me.chkboxTagged.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkboxTagged.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxTagged.ForeColor = System.Drawing.Color.Navy
        Me.chkboxTagged.Location = New System.Drawing.Point(176, 160)
        Me.chkboxTagged.Name = "chkboxTagged"
        Me.chkboxTagged.Size = New System.Drawing.Size(72, 24)
        Me.chkboxTagged.TabIndex = 55
        Me.chkboxTagged.Text = "Tagged"
        Me.chkboxTagged.UseVisualStyleBackColor = False
        '
        'lValue
        '
        Me.lValue.BackColor = System.Drawing.Color.MistyRose
        Me.lValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lValue.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lValue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lValue.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lValue.ImageList = Me.ImageList1
        Me.lValue.Location = New System.Drawing.Point(135, 291)
        Me.lValue.Name = "lValue"
        Me.lValue.Size = New System.Drawing.Size(100, 15)
        Me.lValue.TabIndex = 49
        Me.lValue.Text = "£140"
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Navy
        Me.Label63.Location = New System.Drawing.Point(7, 289)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(91, 36)
        Me.Label63.TabIndex = 48
        Me.Label63.Text = "Value of Stock (current price):"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Navy
        Me.Label56.Location = New System.Drawing.Point(8, 88)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(48, 40)
        Me.Label56.TabIndex = 47
        Me.Label56.Text = "Long Desc"
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Navy
        Me.Label53.Location = New System.Drawing.Point(8, 48)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(56, 32)
        Me.Label53.TabIndex = 46
        Me.Label53.Text = "Short Desc"
        '
        'lXCode
        '
        Me.lXCode.Location = New System.Drawing.Point(256, 8)
        Me.lXCode.Name = "lXCode"
        Me.lXCode.Size = New System.Drawing.Size(100, 23)
        Me.lXCode.TabIndex = 45
        Me.lXCode.Text = "hiddenCode"
        Me.lXCode.Visible = False
        '
        'lMCP
        '
        Me.lMCP.BackColor = System.Drawing.Color.MistyRose
        Me.lMCP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lMCP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMCP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lMCP.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lMCP.Location = New System.Drawing.Point(479, 291)
        Me.lMCP.Name = "lMCP"
        Me.lMCP.Size = New System.Drawing.Size(43, 14)
        Me.lMCP.TabIndex = 43
        Me.lMCP.Text = "100"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label2.ImageList = Me.ImageList1
        Me.Label2.Location = New System.Drawing.Point(95, 307)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(440, 19)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "* Levels are totals for all colours for product. ** Fields in red are read only."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lComDiscP
        '
        Me.lComDiscP.BackColor = System.Drawing.Color.MistyRose
        Me.lComDiscP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lComDiscP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lComDiscP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lComDiscP.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lComDiscP.Location = New System.Drawing.Point(479, 256)
        Me.lComDiscP.Name = "lComDiscP"
        Me.lComDiscP.Size = New System.Drawing.Size(43, 14)
        Me.lComDiscP.TabIndex = 43
        Me.lComDiscP.Text = "60"
        '
        'lRetDiscP
        '
        Me.lRetDiscP.BackColor = System.Drawing.Color.MistyRose
        Me.lRetDiscP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lRetDiscP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lRetDiscP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lRetDiscP.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lRetDiscP.Location = New System.Drawing.Point(479, 239)
        Me.lRetDiscP.Name = "lRetDiscP"
        Me.lRetDiscP.Size = New System.Drawing.Size(43, 15)
        Me.lRetDiscP.TabIndex = 43
        Me.lRetDiscP.Text = "50"
        '
        'lComDiscM
        '
        Me.lComDiscM.BackColor = System.Drawing.Color.MistyRose
        Me.lComDiscM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lComDiscM.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lComDiscM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lComDiscM.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lComDiscM.Location = New System.Drawing.Point(426, 256)
        Me.lComDiscM.Name = "lComDiscM"
        Me.lComDiscM.Size = New System.Drawing.Size(47, 15)
        Me.lComDiscM.TabIndex = 43
        Me.lComDiscM.Text = "60"
        '
        'lRetDiscM
        '
        Me.lRetDiscM.BackColor = System.Drawing.Color.MistyRose
        Me.lRetDiscM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lRetDiscM.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lRetDiscM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lRetDiscM.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lRetDiscM.Location = New System.Drawing.Point(426, 239)
        Me.lRetDiscM.Name = "lRetDiscM"
        Me.lRetDiscM.Size = New System.Drawing.Size(47, 15)
        Me.lRetDiscM.TabIndex = 43
        Me.lRetDiscM.Text = "50"
        '
        'lMRP
        '
        Me.lMRP.BackColor = System.Drawing.Color.MistyRose
        Me.lMRP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lMRP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMRP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lMRP.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lMRP.Location = New System.Drawing.Point(479, 274)
        Me.lMRP.Name = "lMRP"
        Me.lMRP.Size = New System.Drawing.Size(43, 15)
        Me.lMRP.TabIndex = 43
        Me.lMRP.Text = "100"
        '
        'lMarkUpPerc
        '
        Me.lMarkUpPerc.BackColor = System.Drawing.Color.MistyRose
        Me.lMarkUpPerc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lMarkUpPerc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMarkUpPerc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lMarkUpPerc.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lMarkUpPerc.ImageList = Me.ImageList1
        Me.lMarkUpPerc.Location = New System.Drawing.Point(198, 274)
        Me.lMarkUpPerc.Name = "lMarkUpPerc"
        Me.lMarkUpPerc.Size = New System.Drawing.Size(37, 15)
        Me.lMarkUpPerc.TabIndex = 43
        Me.lMarkUpPerc.Text = "100"
        '
        'lMCM
        '
        Me.lMCM.BackColor = System.Drawing.Color.MistyRose
        Me.lMCM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lMCM.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMCM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lMCM.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lMCM.Location = New System.Drawing.Point(426, 291)
        Me.lMCM.Name = "lMCM"
        Me.lMCM.Size = New System.Drawing.Size(47, 14)
        Me.lMCM.TabIndex = 41
        Me.lMCM.Text = "£10"
        '
        'lMRm
        '
        Me.lMRm.BackColor = System.Drawing.Color.MistyRose
        Me.lMRm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lMRm.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMRm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lMRm.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lMRm.Location = New System.Drawing.Point(426, 273)
        Me.lMRm.Name = "lMRm"
        Me.lMRm.Size = New System.Drawing.Size(47, 16)
        Me.lMRm.TabIndex = 41
        Me.lMRm.Text = "£10"
        '
        'lMarkUp
        '
        Me.lMarkUp.BackColor = System.Drawing.Color.MistyRose
        Me.lMarkUp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lMarkUp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMarkUp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lMarkUp.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lMarkUp.ImageList = Me.ImageList1
        Me.lMarkUp.Location = New System.Drawing.Point(135, 274)
        Me.lMarkUp.Name = "lMarkUp"
        Me.lMarkUp.Size = New System.Drawing.Size(57, 15)
        Me.lMarkUp.TabIndex = 41
        Me.lMarkUp.Text = "£10"
        '
        'lxm
        '
        Me.lxm.BackColor = System.Drawing.Color.Transparent
        Me.lxm.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lxm.ForeColor = System.Drawing.Color.Navy
        Me.lxm.Location = New System.Drawing.Point(7, 274)
        Me.lxm.Name = "lxm"
        Me.lxm.Size = New System.Drawing.Size(75, 15)
        Me.lxm.TabIndex = 40
        Me.lxm.Text = "Margin £/%:"
        '
        'lAvail
        '
        Me.lAvail.BackColor = System.Drawing.Color.MistyRose
        Me.lAvail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lAvail.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lAvail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lAvail.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lAvail.ImageList = Me.ImageList1
        Me.lAvail.Location = New System.Drawing.Point(384, 24)
        Me.lAvail.Name = "lAvail"
        Me.lAvail.Size = New System.Drawing.Size(136, 24)
        Me.lAvail.TabIndex = 39
        Me.lAvail.Text = "14"
        Me.lAvail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lRack
        '
        Me.lRack.BackColor = System.Drawing.Color.MistyRose
        Me.lRack.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lRack.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lRack.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lRack.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lRack.ImageList = Me.ImageList1
        Me.lRack.Location = New System.Drawing.Point(319, 354)
        Me.lRack.Name = "lRack"
        Me.lRack.Size = New System.Drawing.Size(72, 18)
        Me.lRack.TabIndex = 35
        Me.lRack.Text = "3"
        '
        'lCurrent
        '
        Me.lCurrent.BackColor = System.Drawing.Color.MistyRose
        Me.lCurrent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lCurrent.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lCurrent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lCurrent.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lCurrent.ImageList = Me.ImageList1
        Me.lCurrent.Location = New System.Drawing.Point(135, 411)
        Me.lCurrent.Name = "lCurrent"
        Me.lCurrent.Size = New System.Drawing.Size(72, 18)
        Me.lCurrent.TabIndex = 36
        Me.lCurrent.Text = "14"
        '
        'lAllocated
        '
        Me.lAllocated.BackColor = System.Drawing.Color.MistyRose
        Me.lAllocated.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lAllocated.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lAllocated.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lAllocated.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lAllocated.ImageList = Me.ImageList1
        Me.lAllocated.Location = New System.Drawing.Point(319, 411)
        Me.lAllocated.Name = "lAllocated"
        Me.lAllocated.Size = New System.Drawing.Size(72, 18)
        Me.lAllocated.TabIndex = 36
        Me.lAllocated.Text = "8"
        '
        'lMinLevel
        '
        Me.lMinLevel.BackColor = System.Drawing.Color.MistyRose
        Me.lMinLevel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lMinLevel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMinLevel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lMinLevel.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lMinLevel.ImageList = Me.ImageList1
        Me.lMinLevel.Location = New System.Drawing.Point(319, 379)
        Me.lMinLevel.Name = "lMinLevel"
        Me.lMinLevel.Size = New System.Drawing.Size(72, 18)
        Me.lMinLevel.TabIndex = 36
        Me.lMinLevel.Text = "5"
        '
        'xl9
        '
        Me.xl9.BackColor = System.Drawing.Color.Transparent
        Me.xl9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xl9.ForeColor = System.Drawing.Color.Navy
        Me.xl9.Location = New System.Drawing.Point(223, 379)
        Me.xl9.Name = "xl9"
        Me.xl9.Size = New System.Drawing.Size(112, 21)
        Me.xl9.TabIndex = 24
        Me.xl9.Text = "Av. Min Level:"
        '
        'lMaxLevel
        '
        Me.lMaxLevel.BackColor = System.Drawing.Color.MistyRose
        Me.lMaxLevel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lMaxLevel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMaxLevel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lMaxLevel.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lMaxLevel.ImageList = Me.ImageList1
        Me.lMaxLevel.Location = New System.Drawing.Point(135, 379)
        Me.lMaxLevel.Name = "lMaxLevel"
        Me.lMaxLevel.Size = New System.Drawing.Size(72, 18)
        Me.lMaxLevel.TabIndex = 36
        Me.lMaxLevel.Text = "23"
        '
        'lBay
        '
        Me.lBay.BackColor = System.Drawing.Color.MistyRose
        Me.lBay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lBay.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lBay.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lBay.ImageList = Me.ImageList1
        Me.lBay.Location = New System.Drawing.Point(447, 354)
        Me.lBay.Name = "lBay"
        Me.lBay.Size = New System.Drawing.Size(72, 18)
        Me.lBay.TabIndex = 35
        Me.lBay.Text = "12"
        '
        'lRow
        '
        Me.lRow.BackColor = System.Drawing.Color.MistyRose
        Me.lRow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lRow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lRow.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lRow.ImageList = Me.ImageList1
        Me.lRow.Location = New System.Drawing.Point(135, 354)
        Me.lRow.Name = "lRow"
        Me.lRow.Size = New System.Drawing.Size(72, 18)
        Me.lRow.TabIndex = 35
        Me.lRow.Text = "A"
        '
        'lLocation
        '
        Me.lLocation.BackColor = System.Drawing.Color.MistyRose
        Me.lLocation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lLocation.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLocation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lLocation.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lLocation.ImageList = Me.ImageList1
        Me.lLocation.Location = New System.Drawing.Point(135, 328)
        Me.lLocation.Name = "lLocation"
        Me.lLocation.Size = New System.Drawing.Size(384, 18)
        Me.lLocation.TabIndex = 34
        Me.lLocation.Text = "Collation"
        '
        'lListPrice
        '
        Me.lListPrice.BackColor = System.Drawing.Color.MistyRose
        Me.lListPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lListPrice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lListPrice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lListPrice.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lListPrice.ImageList = Me.ImageList1
        Me.lListPrice.Location = New System.Drawing.Point(135, 256)
        Me.lListPrice.Name = "lListPrice"
        Me.lListPrice.Size = New System.Drawing.Size(100, 15)
        Me.lListPrice.TabIndex = 33
        Me.lListPrice.Text = "£20"
        '
        'lCostPrice
        '
        Me.lCostPrice.BackColor = System.Drawing.Color.MistyRose
        Me.lCostPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lCostPrice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lCostPrice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lCostPrice.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lCostPrice.ImageList = Me.ImageList1
        Me.lCostPrice.Location = New System.Drawing.Point(135, 239)
        Me.lCostPrice.Name = "lCostPrice"
        Me.lCostPrice.Size = New System.Drawing.Size(100, 15)
        Me.lCostPrice.TabIndex = 32
        Me.lCostPrice.Text = "£10"
        '
        'xl1
        '
        Me.xl1.BackColor = System.Drawing.Color.Transparent
        Me.xl1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xl1.ForeColor = System.Drawing.Color.Navy
        Me.xl1.Location = New System.Drawing.Point(8, 128)
        Me.xl1.Name = "xl1"
        Me.xl1.Size = New System.Drawing.Size(56, 32)
        Me.xl1.TabIndex = 30
        Me.xl1.Text = "Stock Type"
        '
        'xl11
        '
        Me.xl11.BackColor = System.Drawing.Color.Transparent
        Me.xl11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.xl11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xl11.ForeColor = System.Drawing.Color.Navy
        Me.xl11.Location = New System.Drawing.Point(223, 411)
        Me.xl11.Name = "xl11"
        Me.xl11.Size = New System.Drawing.Size(88, 21)
        Me.xl11.TabIndex = 28
        Me.xl11.Text = "Allocated:"
        '
        'xl10
        '
        Me.xl10.BackColor = System.Drawing.Color.Transparent
        Me.xl10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xl10.ForeColor = System.Drawing.Color.Navy
        Me.xl10.Location = New System.Drawing.Point(7, 411)
        Me.xl10.Name = "xl10"
        Me.xl10.Size = New System.Drawing.Size(120, 21)
        Me.xl10.TabIndex = 26
        Me.xl10.Text = "Current:"
        '
        'xl8
        '
        Me.xl8.BackColor = System.Drawing.Color.Transparent
        Me.xl8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xl8.ForeColor = System.Drawing.Color.Navy
        Me.xl8.Location = New System.Drawing.Point(7, 379)
        Me.xl8.Name = "xl8"
        Me.xl8.Size = New System.Drawing.Size(112, 21)
        Me.xl8.TabIndex = 22
        Me.xl8.Text = "Av. Max Level:"
        '
        'xl3
        '
        Me.xl3.BackColor = System.Drawing.Color.Transparent
        Me.xl3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xl3.ForeColor = System.Drawing.Color.Navy
        Me.xl3.Location = New System.Drawing.Point(7, 256)
        Me.xl3.Name = "xl3"
        Me.xl3.Size = New System.Drawing.Size(75, 15)
        Me.xl3.TabIndex = 7
        Me.xl3.Text = "Av. List Price:"
        '
        'xl7
        '
        Me.xl7.BackColor = System.Drawing.Color.Transparent
        Me.xl7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xl7.ForeColor = System.Drawing.Color.Navy
        Me.xl7.Location = New System.Drawing.Point(399, 354)
        Me.xl7.Name = "xl7"
        Me.xl7.Size = New System.Drawing.Size(48, 21)
        Me.xl7.TabIndex = 12
        Me.xl7.Text = "Bay:"
        '
        'Rack
        '
        Me.Rack.BackColor = System.Drawing.Color.Transparent
        Me.Rack.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rack.ForeColor = System.Drawing.Color.Navy
        Me.Rack.Location = New System.Drawing.Point(231, 354)
        Me.Rack.Name = "Rack"
        Me.Rack.Size = New System.Drawing.Size(64, 24)
        Me.Rack.TabIndex = 11
        Me.Rack.Text = "Rack:"
        '
        'xl5
        '
        Me.xl5.BackColor = System.Drawing.Color.Transparent
        Me.xl5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xl5.ForeColor = System.Drawing.Color.Navy
        Me.xl5.Location = New System.Drawing.Point(7, 354)
        Me.xl5.Name = "xl5"
        Me.xl5.Size = New System.Drawing.Size(64, 21)
        Me.xl5.TabIndex = 10
        Me.xl5.Text = "Row:"
        '
        'xl4
        '
        Me.xl4.BackColor = System.Drawing.Color.Transparent
        Me.xl4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xl4.ForeColor = System.Drawing.Color.Navy
        Me.xl4.Location = New System.Drawing.Point(7, 327)
        Me.xl4.Name = "xl4"
        Me.xl4.Size = New System.Drawing.Size(112, 21)
        Me.xl4.TabIndex = 9
        Me.xl4.Text = "Location:"
        '
        'xl2
        '
        Me.xl2.BackColor = System.Drawing.Color.Transparent
        Me.xl2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xl2.ForeColor = System.Drawing.Color.Navy
        Me.xl2.Location = New System.Drawing.Point(7, 236)
        Me.xl2.Name = "xl2"
        Me.xl2.Size = New System.Drawing.Size(107, 14)
        Me.xl2.TabIndex = 6
        Me.xl2.Text = "Av. Cost:"
        '
        'kbb1
        '
        Me.kbb1.BackColor = System.Drawing.Color.Transparent
        Me.kbb1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.kbb1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.kbb1.ForeColor = System.Drawing.Color.Navy
        Me.kbb1.Location = New System.Drawing.Point(426, 377)
        Me.kbb1.Name = "kbb1"
        Me.kbb1.Size = New System.Drawing.Size(80, 16)
        Me.kbb1.TabIndex = 51
        Me.kbb1.Text = "Kitchen"
        Me.kbb1.UseVisualStyleBackColor = False
        '
        'kbb2
        '
        Me.kbb2.BackColor = System.Drawing.Color.Transparent
        Me.kbb2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.kbb2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.kbb2.ForeColor = System.Drawing.Color.Navy
        Me.kbb2.Location = New System.Drawing.Point(426, 395)
        Me.kbb2.Name = "kbb2"
        Me.kbb2.Size = New System.Drawing.Size(88, 16)
        Me.kbb2.TabIndex = 51
        Me.kbb2.Text = "Bedroom"
        Me.kbb2.UseVisualStyleBackColor = False
        '
        'kbb3
        '
        Me.kbb3.BackColor = System.Drawing.Color.Transparent
        Me.kbb3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.kbb3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.kbb3.ForeColor = System.Drawing.Color.Navy
        Me.kbb3.Location = New System.Drawing.Point(426, 413)
        Me.kbb3.Name = "kbb3"
        Me.kbb3.Size = New System.Drawing.Size(88, 16)
        Me.kbb3.TabIndex = 51
        Me.kbb3.Text = "Bathroom"
        Me.kbb3.UseVisualStyleBackColor = False
        '
        'lTYPECODE
        '
        Me.lTYPECODE.BackColor = System.Drawing.Color.Honeydew
        Me.lTYPECODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lTYPECODE.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lTYPECODE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lTYPECODE.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lTYPECODE.ImageList = Me.ImageList1
        Me.lTYPECODE.Location = New System.Drawing.Point(200, 136)
        Me.lTYPECODE.Name = "lTYPECODE"
        Me.lTYPECODE.Size = New System.Drawing.Size(56, 24)
        Me.lTYPECODE.TabIndex = 0
        Me.lTYPECODE.Visible = False
        '
        'Label113
        '
        Me.Label113.BackColor = System.Drawing.Color.Transparent
        Me.Label113.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.ForeColor = System.Drawing.Color.Navy
        Me.Label113.Location = New System.Drawing.Point(244, 257)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(142, 14)
        Me.Label113.TabIndex = 42
        Me.Label113.Text = "Commercial Discount:"
        '
        'Label112
        '
        Me.Label112.BackColor = System.Drawing.Color.Transparent
        Me.Label112.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.ForeColor = System.Drawing.Color.Navy
        Me.Label112.Location = New System.Drawing.Point(244, 241)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(110, 15)
        Me.Label112.TabIndex = 42
        Me.Label112.Text = "Retail Discount:"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(243, 275)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(197, 15)
        Me.Label10.TabIndex = 42
        Me.Label10.Text = "Manufacturing - Retail Margin:"
        '
        'Label101
        '
        Me.Label101.BackColor = System.Drawing.Color.Transparent
        Me.Label101.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.ForeColor = System.Drawing.Color.Navy
        Me.Label101.Location = New System.Drawing.Point(243, 292)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(194, 13)
        Me.Label101.TabIndex = 42
        Me.Label101.Text = "Manufacturing - Commercial Margin:"
        '
        'tpColour
        '
        Me.tpColour.BackColor = System.Drawing.Color.Transparent
        Me.tpColour.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpColour.Controls.Add(Me.Panel17)
        Me.tpColour.Controls.Add(Me.Panel9)
        Me.tpColour.Controls.Add(Me.lvColours)
        Me.tpColour.ImageIndex = 1
        Me.tpColour.Location = New System.Drawing.Point(4, 23)
        Me.tpColour.Name = "tpColour"
        Me.tpColour.Size = New System.Drawing.Size(534, 473)
        Me.tpColour.TabIndex = 2
        Me.tpColour.Text = "Colours"
        Me.tpColour.UseVisualStyleBackColor = True
        Me.tpColour.Visible = False
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.Barcode1)
        Me.Panel17.Controls.Add(Me.btUpdateColFromRanges)
        Me.Panel17.Controls.Add(Me.btRemoveSelCol)
        Me.Panel17.Controls.Add(Me.lcAvail)
        Me.Panel17.Controls.Add(Me.Label11)
        Me.Panel17.Controls.Add(Me.btAddColourSelection)
        Me.Panel17.Controls.Add(Me.btLabel)
        Me.Panel17.Controls.Add(Me.PictureBox2)
        Me.Panel17.Location = New System.Drawing.Point(352, 8)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(184, 264)
        Me.Panel17.TabIndex = 83
        '
        'Barcode1
        '
        Me.Barcode1.ApplyTilde = True
        Me.Barcode1.BackColor = System.Drawing.Color.White
        Me.Barcode1.BarHeightCM = "1.000"
        Me.Barcode1.CaptionAbove = ""
        Me.Barcode1.CaptionBelow = ""
        Me.Barcode1.CaptionBottomAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode1.CaptionBottomColor = System.Drawing.Color.Black
        Me.Barcode1.CaptionBottomSpace = "0.10"
        Me.Barcode1.CaptionFontAbove = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode1.CaptionFontBelow = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode1.CaptionTopAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode1.CaptionTopColor = System.Drawing.Color.Black
        Me.Barcode1.CaptionTopSpace = "0.10"
        Me.Barcode1.CheckCharacter = True
        Me.Barcode1.CheckCharacterInText = False
        Me.Barcode1.CODABARStartChar = "A"
        Me.Barcode1.CODABARStopChar = "B"
    End Sub

End Class
