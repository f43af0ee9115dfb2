Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockRecords))
        '
        'lType
        '
        Me.lType.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(64, Byte), CType(0, Byte))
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
        Me.pDetailsHide.Location = New System.Drawing.Point(7, 216)
        Me.pDetailsHide.Name = "pDetailsHide"
        Me.pDetailsHide.Size = New System.Drawing.Size(520, 249)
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
        Me.tbUserInfo.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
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
        Me.lValue.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
        Me.lValue.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lValue.ImageList = Me.ImageList1
        Me.lValue.Location = New System.Drawing.Point(135, 269)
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
        Me.Label63.Location = New System.Drawing.Point(7, 267)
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
        Me.lMCP.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
        Me.lMCP.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lMCP.Location = New System.Drawing.Point(479, 269)
        Me.lMCP.Name = "lMCP"
        Me.lMCP.Size = New System.Drawing.Size(43, 14)
        Me.lMCP.TabIndex = 43
        Me.lMCP.Text = "100"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(64, Byte), CType(64, Byte))
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label2.ImageList = Me.ImageList1
        Me.Label2.Location = New System.Drawing.Point(95, 285)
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
        Me.lComDiscP.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
        Me.lComDiscP.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lComDiscP.Location = New System.Drawing.Point(479, 234)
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
        Me.lRetDiscP.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
        Me.lRetDiscP.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lRetDiscP.Location = New System.Drawing.Point(479, 217)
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
        Me.lComDiscM.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
        Me.lComDiscM.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lComDiscM.Location = New System.Drawing.Point(426, 234)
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
        Me.lRetDiscM.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
        Me.lRetDiscM.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lRetDiscM.Location = New System.Drawing.Point(426, 217)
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
        Me.lMRP.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
        Me.lMRP.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lMRP.Location = New System.Drawing.Point(479, 252)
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
        Me.lMarkUpPerc.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
        Me.lMarkUpPerc.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lMarkUpPerc.ImageList = Me.ImageList1
        Me.lMarkUpPerc.Location = New System.Drawing.Point(198, 252)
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
        Me.lMCM.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
        Me.lMCM.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lMCM.Location = New System.Drawing.Point(426, 269)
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
        Me.lMRm.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
        Me.lMRm.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lMRm.Location = New System.Drawing.Point(426, 251)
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
        Me.lMarkUp.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
        Me.lMarkUp.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lMarkUp.ImageList = Me.ImageList1
        Me.lMarkUp.Location = New System.Drawing.Point(135, 252)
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
        Me.lxm.Location = New System.Drawing.Point(7, 252)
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
        Me.lAvail.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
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
        Me.lRack.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
        Me.lRack.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lRack.ImageList = Me.ImageList1
        Me.lRack.Location = New System.Drawing.Point(319, 337)
        Me.lRack.Name = "lRack"
        Me.lRack.Size = New System.Drawing.Size(72, 24)
        Me.lRack.TabIndex = 35
        Me.lRack.Text = "3"
        '
        'lCurrent
        '
        Me.lCurrent.BackColor = System.Drawing.Color.MistyRose
        Me.lCurrent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lCurrent.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lCurrent.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
        Me.lCurrent.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lCurrent.ImageList = Me.ImageList1
        Me.lCurrent.Location = New System.Drawing.Point(135, 401)
        Me.lCurrent.Name = "lCurrent"
        Me.lCurrent.Size = New System.Drawing.Size(72, 24)
        Me.lCurrent.TabIndex = 36
        Me.lCurrent.Text = "14"
        '
        'lAllocated
        '
        Me.lAllocated.BackColor = System.Drawing.Color.MistyRose
        Me.lAllocated.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lAllocated.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lAllocated.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
        Me.lAllocated.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lAllocated.ImageList = Me.ImageList1
        Me.lAllocated.Location = New System.Drawing.Point(319, 401)
        Me.lAllocated.Name = "lAllocated"
        Me.lAllocated.Size = New System.Drawing.Size(72, 24)
        Me.lAllocated.TabIndex = 36
        Me.lAllocated.Text = "8"
        '
        'lMinLevel
        '
        Me.lMinLevel.BackColor = System.Drawing.Color.MistyRose
        Me.lMinLevel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lMinLevel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMinLevel.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
        Me.lMinLevel.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lMinLevel.ImageList = Me.ImageList1
        Me.lMinLevel.Location = New System.Drawing.Point(319, 369)
        Me.lMinLevel.Name = "lMinLevel"
        Me.lMinLevel.Size = New System.Drawing.Size(72, 24)
        Me.lMinLevel.TabIndex = 36
        Me.lMinLevel.Text = "5"
        '
        'xl9
        '
        Me.xl9.BackColor = System.Drawing.Color.Transparent
        Me.xl9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xl9.ForeColor = System.Drawing.Color.Navy
        Me.xl9.Location = New System.Drawing.Point(223, 369)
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
        Me.lMaxLevel.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
        Me.lMaxLevel.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lMaxLevel.ImageList = Me.ImageList1
        Me.lMaxLevel.Location = New System.Drawing.Point(135, 369)
        Me.lMaxLevel.Name = "lMaxLevel"
        Me.lMaxLevel.Size = New System.Drawing.Size(72, 24)
        Me.lMaxLevel.TabIndex = 36
        Me.lMaxLevel.Text = "23"
        '
        'lBay
        '
        Me.lBay.BackColor = System.Drawing.Color.MistyRose
        Me.lBay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lBay.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBay.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
        Me.lBay.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lBay.ImageList = Me.ImageList1
        Me.lBay.Location = New System.Drawing.Point(447, 337)
        Me.lBay.Name = "lBay"
        Me.lBay.Size = New System.Drawing.Size(72, 24)
        Me.lBay.TabIndex = 35
        Me.lBay.Text = "12"
        '
        'lRow
        '
        Me.lRow.BackColor = System.Drawing.Color.MistyRose
        Me.lRow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lRow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lRow.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
        Me.lRow.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lRow.ImageList = Me.ImageList1
        Me.lRow.Location = New System.Drawing.Point(135, 337)
        Me.lRow.Name = "lRow"
        Me.lRow.Size = New System.Drawing.Size(72, 24)
        Me.lRow.TabIndex = 35
        Me.lRow.Text = "A"
        '
        'lLocation
        '
        Me.lLocation.BackColor = System.Drawing.Color.MistyRose
        Me.lLocation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lLocation.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLocation.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
        Me.lLocation.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lLocation.ImageList = Me.ImageList1
        Me.lLocation.Location = New System.Drawing.Point(135, 305)
        Me.lLocation.Name = "lLocation"
        Me.lLocation.Size = New System.Drawing.Size(384, 24)
        Me.lLocation.TabIndex = 34
        Me.lLocation.Text = "Collation"
        '
        'lListPrice
        '
        Me.lListPrice.BackColor = System.Drawing.Color.MistyRose
        Me.lListPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lListPrice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lListPrice.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
        Me.lListPrice.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lListPrice.ImageList = Me.ImageList1
        Me.lListPrice.Location = New System.Drawing.Point(135, 234)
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
        Me.lCostPrice.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
        Me.lCostPrice.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lCostPrice.ImageList = Me.ImageList1
        Me.lCostPrice.Location = New System.Drawing.Point(135, 217)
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
        Me.xl11.Location = New System.Drawing.Point(223, 401)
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
        Me.xl10.Location = New System.Drawing.Point(7, 401)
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
        Me.xl8.Location = New System.Drawing.Point(7, 369)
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
        Me.xl3.Location = New System.Drawing.Point(7, 234)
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
        Me.xl7.Location = New System.Drawing.Point(399, 337)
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
        Me.Rack.Location = New System.Drawing.Point(231, 337)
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
        Me.xl5.Location = New System.Drawing.Point(7, 337)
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
        Me.xl4.Location = New System.Drawing.Point(7, 305)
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
        Me.xl2.Location = New System.Drawing.Point(7, 214)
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
        Me.kbb1.Location = New System.Drawing.Point(415, 367)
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
        Me.kbb2.Location = New System.Drawing.Point(415, 389)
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
        Me.kbb3.Location = New System.Drawing.Point(415, 411)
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
        Me.lTYPECODE.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(64, Byte), CType(0, Byte))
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
        Me.Label113.Location = New System.Drawing.Point(244, 235)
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
        Me.Label112.Location = New System.Drawing.Point(244, 219)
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
        Me.Label10.Location = New System.Drawing.Point(243, 253)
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
        Me.Label101.Location = New System.Drawing.Point(243, 270)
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
        Me.tpColour.Size = New System.Drawing.Size(543, 496)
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
        Me.Barcode1.CaptionFontAbove = CType(New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel), System.Drawing.Font)
        Me.Barcode1.CaptionFontBelow = CType(New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel), System.Drawing.Font)
        Me.Barcode1.CaptionTopAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode1.CaptionTopColor = System.Drawing.Color.Black
        Me.Barcode1.CaptionTopSpace = "0.10"
        Me.Barcode1.CheckCharacter = True
        Me.Barcode1.CheckCharacterInText = False
        Me.Barcode1.CODABARStartChar = "A"
        Me.Barcode1.CODABARStopChar = "B"
        Me.Barcode1.Code128Set = CType(0, IDAutomation.Windows.Forms.LinearBarCode.Barcode.Code128CharacterSets)
        Me.Barcode1.DataToEncode = "1234567890"
        Me.Barcode1.DoPaint = True
        Me.Barcode1.FitControlToBarcode = True
        Me.Barcode1.ForeColor = System.Drawing.Color.Black
        Me.Barcode1.LeftMarginCM = "0.200"
        Me.Barcode1.Location = New System.Drawing.Point(40, 186)
        Me.Barcode1.Name = "Barcode1"
        Me.Barcode1.NarrowToWideRatio = "2.0"
        Me.Barcode1.PostnetHeightShort = "0.1270"
        Me.Barcode1.PostnetHeightTall = "0.3226"
        Me.Barcode1.PostnetSpacing = "0.066"
        Me.Barcode1.Resolution = CType(2, IDAutomation.Windows.Forms.LinearBarCode.Barcode.Resolutions)
        Me.Barcode1.ResolutionCustomDPI = "200.00"
        Me.Barcode1.ResolutionPrinterToUse = ""
        Me.Barcode1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Barcode1.RotationAngle = CType(0, IDAutomation.Windows.Forms.LinearBarCode.Barcode.RotationAngles)
        Me.Barcode1.ShowText = True
        Me.Barcode1.ShowTextLocation = CType(1, IDAutomation.Windows.Forms.LinearBarCode.Barcode.HRTextPositions)
        Me.Barcode1.Size = New System.Drawing.Size(105, 68)
        Me.Barcode1.SuppSeparationCM = "0.350"
        Me.Barcode1.SymbologyID = CType(2, IDAutomation.Windows.Forms.LinearBarCode.Barcode.Symbologies)
        Me.Barcode1.TabIndex = 74
        Me.Barcode1.TextFontColor = System.Drawing.Color.Black
        Me.Barcode1.TextMarginCM = "0.100"
        Me.Barcode1.TopMarginCM = "0.200"
        Me.Barcode1.UPCESystem = "1"
        Me.Barcode1.Visible = False
        Me.Barcode1.XDimensionCM = "0.0260"
        Me.Barcode1.XDimensionMILS = "10.2362"
        '
        'btUpdateColFromRanges
        '
        Me.btUpdateColFromRanges.BackColor = System.Drawing.Color.Transparent
        Me.btUpdateColFromRanges.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btUpdateColFromRanges.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btUpdateColFromRanges.Image = CType(resources.GetObject("btUpdateColFromRanges.Image"), System.Drawing.Image)
        Me.btUpdateColFromRanges.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btUpdateColFromRanges.Location = New System.Drawing.Point(8, 90)
        Me.btUpdateColFromRanges.Name = "btUpdateColFromRanges"
        Me.btUpdateColFromRanges.Size = New System.Drawing.Size(168, 23)
        Me.btUpdateColFromRanges.TabIndex = 55
        Me.btUpdateColFromRanges.Text = "Update from ranges"
        Me.btUpdateColFromRanges.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btUpdateColFromRanges.UseVisualStyleBackColor = False
        Me.btUpdateColFromRanges.Visible = False
        '
        'btRemoveSelCol
        '
        Me.btRemoveSelCol.BackColor = System.Drawing.Color.Transparent
        Me.btRemoveSelCol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRemoveSelCol.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRemoveSelCol.Image = CType(resources.GetObject("btRemoveSelCol.Image"), System.Drawing.Image)
        Me.btRemoveSelCol.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRemoveSelCol.Location = New System.Drawing.Point(8, 122)
        Me.btRemoveSelCol.Name = "btRemoveSelCol"
        Me.btRemoveSelCol.Size = New System.Drawing.Size(168, 23)
        Me.btRemoveSelCol.TabIndex = 52
        Me.btRemoveSelCol.Text = "Remove ticked Colours"
        Me.btRemoveSelCol.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRemoveSelCol.UseVisualStyleBackColor = False
        '
        'lcAvail
        '
        Me.lcAvail.BackColor = System.Drawing.Color.MistyRose
        Me.lcAvail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lcAvail.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcAvail.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(0, Byte), CType(0, Byte))
        Me.lcAvail.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lcAvail.ImageList = Me.ImageList1
        Me.lcAvail.Location = New System.Drawing.Point(32, 16)
        Me.lcAvail.Name = "lcAvail"
        Me.lcAvail.Size = New System.Drawing.Size(136, 24)
        Me.lcAvail.TabIndex = 49
        Me.lcAvail.Text = "14"
        Me.lcAvail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(0, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(176, 16)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "Available Stock in Colour"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btAddColourSelection
        '
        Me.btAddColourSelection.BackColor = System.Drawing.Color.Transparent
        Me.btAddColourSelection.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddColourSelection.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddColourSelection.Image = CType(resources.GetObject("btAddColourSelection.Image"), System.Drawing.Image)
        Me.btAddColourSelection.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAddColourSelection.Location = New System.Drawing.Point(8, 58)
        Me.btAddColourSelection.Name = "btAddColourSelection"
        Me.btAddColourSelection.Size = New System.Drawing.Size(168, 24)
        Me.btAddColourSelection.TabIndex = 51
        Me.btAddColourSelection.Text = "Add colour selection"
        Me.btAddColourSelection.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAddColourSelection.UseVisualStyleBackColor = False
        '
        'btLabel
        '
        Me.btLabel.BackColor = System.Drawing.Color.Transparent
        Me.btLabel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLabel.Image = CType(resources.GetObject("btLabel.Image"), System.Drawing.Image)
        Me.btLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btLabel.Location = New System.Drawing.Point(8, 154)
        Me.btLabel.Name = "btLabel"
        Me.btLabel.Size = New System.Drawing.Size(168, 23)
        Me.btLabel.TabIndex = 52
        Me.btLabel.Text = "Print Label for Item"
        Me.btLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btLabel.UseVisualStyleBackColor = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Location = New System.Drawing.Point(8, 184)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(168, 72)
        Me.PictureBox2.TabIndex = 75
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.lcMax)
        Me.Panel9.Controls.Add(Me.lcMin)
        Me.Panel9.Controls.Add(Me.lcAllo)
        Me.Panel9.Controls.Add(Me.lcCurr)
        Me.Panel9.Controls.Add(Me.lLocN)
        Me.Panel9.Controls.Add(Me.lBase)
        Me.Panel9.Controls.Add(Me.lcOnOrd)
        Me.Panel9.Controls.Add(Me.lLocSYSID)
        Me.Panel9.Controls.Add(Me.Label126)
        Me.Panel9.Controls.Add(Me.Label72)
        Me.Panel9.Controls.Add(Me.lcCost)
        Me.Panel9.Controls.Add(Me.Label9)
        Me.Panel9.Controls.Add(Me.Label84)
        Me.Panel9.Controls.Add(Me.Label8)
        Me.Panel9.Controls.Add(Me.btGetLocations)
        Me.Panel9.Controls.Add(Me.Label7)
        Me.Panel9.Controls.Add(Me.btnAddNewLoc)
        Me.Panel9.Controls.Add(Me.Label5)
        Me.Panel9.Controls.Add(Me.Label71)
        Me.Panel9.Controls.Add(Me.Label70)
        Me.Panel9.Controls.Add(Me.lLocLev)
        Me.Panel9.Controls.Add(Me.lCODECOLOUR)
        Me.Panel9.Controls.Add(Me.bNextS)
        Me.Panel9.Controls.Add(Me.Label47)
        Me.Panel9.Controls.Add(Me.Label69)
        Me.Panel9.Controls.Add(Me.Label44)
        Me.Panel9.Controls.Add(Me.bPrevS)
        Me.Panel9.Controls.Add(Me.Label41)
        Me.Panel9.Controls.Add(Me.Label67)
        Me.Panel9.Controls.Add(Me.Label38)
        Me.Panel9.Controls.Add(Me.lLocTot)
        Me.Panel9.Controls.Add(Me.lRowv)
        Me.Panel9.Controls.Add(Me.LBayv)
        Me.Panel9.Controls.Add(Me.lRackv)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel9.Location = New System.Drawing.Point(0, 323)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(541, 171)
        Me.Panel9.TabIndex = 82
        '
        'lcMax
        '
        Me.lcMax.BackColor = System.Drawing.Color.Honeydew
        Me.lcMax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lcMax.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcMax.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(64, Byte), CType(0, Byte))
        Me.lcMax.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lcMax.ImageList = Me.ImageList1
        Me.lcMax.Location = New System.Drawing.Point(88, 32)
        Me.lcMax.Name = "lcMax"
        Me.lcMax.Size = New System.Drawing.Size(72, 20)
        Me.lcMax.TabIndex = 47
        '
        'lcMin
        '
        Me.lcMin.BackColor = System.Drawing.Color.Honeydew
        Me.lcMin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lcMin.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcMin.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(64, Byte), CType(0, Byte))
        Me.lcMin.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lcMin.ImageList = Me.ImageList1
        Me.lcMin.Location = New System.Drawing.Point(88, 56)
        Me.lcMin.Name = "lcMin"
        Me.lcMin.Size = New System.Drawing.Size(72, 20)
        Me.lcMin.TabIndex = 45
        '
        'lcAllo
        '
        Me.lcAllo.BackColor = System.Drawing.Color.Honeydew
        Me.lcAllo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lcAllo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcAllo.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(64, Byte), CType(0, Byte))
        Me.lcAllo.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lcAllo.ImageList = Me.ImageList1
        Me.lcAllo.Location = New System.Drawing.Point(88, 104)
        Me.lcAllo.Name = "lcAllo"
        Me.lcAllo.Size = New System.Drawing.Size(72, 20)
        Me.lcAllo.TabIndex = 46
        '
        'lcCurr
        '
        Me.lcCurr.BackColor = System.Drawing.Color.Honeydew
        Me.lcCurr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lcCurr.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcCurr.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(64, Byte), CType(0, Byte))
        Me.lcCurr.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lcCurr.ImageList = Me.ImageList1
        Me.lcCurr.Location = New System.Drawing.Point(88, 80)
        Me.lcCurr.Name = "lcCurr"
        Me.lcCurr.Size = New System.Drawing.Size(72, 20)
        Me.lcCurr.TabIndex = 44
        '
        'lLocN
        '
        Me.lLocN.BackColor = System.Drawing.Color.MistyRose
        Me.lLocN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lLocN.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLocN.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(64, Byte), CType(0, Byte))
        Me.lLocN.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lLocN.ImageList = Me.ImageList1
        Me.lLocN.Location = New System.Drawing.Point(256, 32)
        Me.lLocN.Name = "lLocN"
        Me.lLocN.Size = New System.Drawing.Size(40, 20)
        Me.lLocN.TabIndex = 65
        Me.lLocN.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lBase
        '
        Me.lBase.BackColor = System.Drawing.Color.Honeydew
        Me.lBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lBase.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBase.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(64, Byte), CType(0, Byte))
        Me.lBase.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lBase.ImageList = Me.ImageList1
        Me.lBase.Location = New System.Drawing.Point(256, 64)
        Me.lBase.Name = "lBase"
        Me.lBase.Size = New System.Drawing.Size(224, 20)
        Me.lBase.TabIndex = 60
        '
        'lcOnOrd
        '
        Me.lcOnOrd.BackColor = System.Drawing.Color.Honeydew
        Me.lcOnOrd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lcOnOrd.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcOnOrd.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(64, Byte), CType(0, Byte))
        Me.lcOnOrd.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lcOnOrd.ImageList = Me.ImageList1
        Me.lcOnOrd.Location = New System.Drawing.Point(88, 128)
        Me.lcOnOrd.Name = "lcOnOrd"
        Me.lcOnOrd.Size = New System.Drawing.Size(72, 20)
        Me.lcOnOrd.TabIndex = 81
        '
        'lLocSYSID
        '
        Me.lLocSYSID.BackColor = System.Drawing.Color.Honeydew
        Me.lLocSYSID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lLocSYSID.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLocSYSID.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(64, Byte), CType(0, Byte))
        Me.lLocSYSID.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lLocSYSID.ImageList = Me.ImageList1
        Me.lLocSYSID.Location = New System.Drawing.Point(496, 96)
        Me.lLocSYSID.Name = "lLocSYSID"
        Me.lLocSYSID.Size = New System.Drawing.Size(32, 20)
        Me.lLocSYSID.TabIndex = 66
        Me.lLocSYSID.Visible = False
        '
        'Label126
        '
        Me.Label126.BackColor = System.Drawing.Color.Transparent
        Me.Label126.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label126.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label126.ForeColor = System.Drawing.Color.Navy
        Me.Label126.Location = New System.Drawing.Point(8, 128)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(88, 21)
        Me.Label126.TabIndex = 80
        Me.Label126.Text = "On Order:"
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(64, Byte), CType(64, Byte))
        Me.Label72.Location = New System.Drawing.Point(0, 150)
    End Sub

#End Region

End Class
