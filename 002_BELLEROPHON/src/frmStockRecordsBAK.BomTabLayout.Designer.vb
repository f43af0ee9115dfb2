Imports BELLEROPHON
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting

Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

<System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponentPart5()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockRecords))
Me.pn4.Controls.Add(Me.lgx4)
Me.pn4.Controls.Add(Me.Label57)
Me.pn4.Dock = System.Windows.Forms.DockStyle.Top
Me.pn4.Location = New System.Drawing.Point(0, 72)
Me.pn4.Name = "pn4"
Me.pn4.Size = New System.Drawing.Size(336, 24)
Me.pn4.TabIndex = 135
Me.pn4.Visible = False
'
'Label61
'
Me.Label61.BackColor = System.Drawing.Color.Transparent
Me.Label61.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label61.ForeColor = System.Drawing.Color.Navy
Me.Label61.Location = New System.Drawing.Point(8, 8)
Me.Label61.Name = "Label61"
Me.Label61.Size = New System.Drawing.Size(16, 21)
Me.Label61.TabIndex = 126
Me.Label61.Text = "4"
'
'Label49
'
Me.Label49.BackColor = System.Drawing.Color.Transparent
Me.Label49.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label49.ForeColor = System.Drawing.Color.Navy
Me.Label49.Location = New System.Drawing.Point(280, 8)
Me.Label49.Name = "Label49"
Me.Label49.Size = New System.Drawing.Size(32, 16)
Me.Label49.TabIndex = 122
Me.Label49.Text = "mm"
'
'lgz4
'
Me.lgz4.BackColor = System.Drawing.Color.Honeydew
Me.lgz4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lgz4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lgz4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
Me.lgz4.ImageAlign = System.Drawing.ContentAlignment.TopRight
Me.lgz4.ImageList = Me.ImageList1
Me.lgz4.Location = New System.Drawing.Point(232, 8)
Me.lgz4.Name = "lgz4"
Me.lgz4.Size = New System.Drawing.Size(48, 16)
Me.lgz4.TabIndex = 121
'
'Label51
'
Me.Label51.BackColor = System.Drawing.Color.Transparent
Me.Label51.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label51.ForeColor = System.Drawing.Color.Navy
Me.Label51.Location = New System.Drawing.Point(216, 8)
Me.Label51.Name = "Label51"
Me.Label51.Size = New System.Drawing.Size(16, 21)
Me.Label51.TabIndex = 120
Me.Label51.Text = "Z"
'
'Label52
'
Me.Label52.BackColor = System.Drawing.Color.Transparent
Me.Label52.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label52.ForeColor = System.Drawing.Color.Navy
Me.Label52.Location = New System.Drawing.Point(184, 8)
Me.Label52.Name = "Label52"
Me.Label52.Size = New System.Drawing.Size(32, 16)
Me.Label52.TabIndex = 119
Me.Label52.Text = "mm,"
'
'lgy4
'
Me.lgy4.BackColor = System.Drawing.Color.Honeydew
Me.lgy4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lgy4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lgy4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
Me.lgy4.ImageAlign = System.Drawing.ContentAlignment.TopRight
Me.lgy4.ImageList = Me.ImageList1
Me.lgy4.Location = New System.Drawing.Point(136, 8)
Me.lgy4.Name = "lgy4"
Me.lgy4.Size = New System.Drawing.Size(48, 16)
Me.lgy4.TabIndex = 118
'
'Label54
'
Me.Label54.BackColor = System.Drawing.Color.Transparent
Me.Label54.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label54.ForeColor = System.Drawing.Color.Navy
Me.Label54.Location = New System.Drawing.Point(120, 8)
Me.Label54.Name = "Label54"
Me.Label54.Size = New System.Drawing.Size(16, 21)
Me.Label54.TabIndex = 117
Me.Label54.Text = "Y"
'
'Label55
'
Me.Label55.BackColor = System.Drawing.Color.Transparent
Me.Label55.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label55.ForeColor = System.Drawing.Color.Navy
Me.Label55.Location = New System.Drawing.Point(88, 8)
Me.Label55.Name = "Label55"
Me.Label55.Size = New System.Drawing.Size(32, 16)
Me.Label55.TabIndex = 116
Me.Label55.Text = "mm,#"
'
'lgx4
'
Me.lgx4.BackColor = System.Drawing.Color.Honeydew
Me.lgx4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lgx4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lgx4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
Me.lgx4.ImageAlign = System.Drawing.ContentAlignment.TopRight
Me.lgx4.ImageList = Me.ImageList1
Me.lgx4.Location = New System.Drawing.Point(40, 8)
Me.lgx4.Name = "lgx4"
Me.lgx4.Size = New System.Drawing.Size(48, 16)
Me.lgx4.TabIndex = 115
'
'Label57
'
Me.Label57.BackColor = System.Drawing.Color.Transparent
Me.Label57.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label57.ForeColor = System.Drawing.Color.Navy
Me.Label57.Location = New System.Drawing.Point(24, 8)
Me.Label57.Name = "Label57"
Me.Label57.Size = New System.Drawing.Size(16, 21)
Me.Label57.TabIndex = 114
Me.Label57.Text = "X"
'
'pn3
'
Me.pn3.Controls.Add(Me.Label60)
Me.pn3.Controls.Add(Me.Label40)
Me.pn3.Controls.Add(Me.lgz3)
Me.pn3.Controls.Add(Me.Label42)
Me.pn3.Controls.Add(Me.Label43)
Me.pn3.Controls.Add(Me.lgy3)
Me.pn3.Controls.Add(Me.Label45)
Me.pn3.Controls.Add(Me.Label46)
Me.pn3.Controls.Add(Me.lgx3)
Me.pn3.Controls.Add(Me.Label48)
Me.pn3.Dock = System.Windows.Forms.DockStyle.Top
Me.pn3.Location = New System.Drawing.Point(0, 48)
Me.pn3.Name = "pn3"
Me.pn3.Size = New System.Drawing.Size(336, 24)
Me.pn3.TabIndex = 134
Me.pn3.Visible = False
'
'Label60
'
Me.Label60.BackColor = System.Drawing.Color.Transparent
Me.Label60.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label60.ForeColor = System.Drawing.Color.Navy
Me.Label60.Location = New System.Drawing.Point(8, 8)
Me.Label60.Name = "Label60"
Me.Label60.Size = New System.Drawing.Size(16, 21)
Me.Label60.TabIndex = 125
Me.Label60.Text = "3"
'
'Label40
'
Me.Label40.BackColor = System.Drawing.Color.Transparent
Me.Label40.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label40.ForeColor = System.Drawing.Color.Navy
Me.Label40.Location = New System.Drawing.Point(280, 8)
Me.Label40.Name = "Label40"
Me.Label40.Size = New System.Drawing.Size(32, 16)
Me.Label40.TabIndex = 113
Me.Label40.Text = "mm"
'
'lgz3
'
Me.lgz3.BackColor = System.Drawing.Color.Honeydew
Me.lgz3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lgz3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lgz3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
Me.lgz3.ImageAlign = System.Drawing.ContentAlignment.TopRight
Me.lgz3.ImageList = Me.ImageList1
Me.lgz3.Location = New System.Drawing.Point(232, 8)
Me.lgz3.Name = "lgz3"
Me.lgz3.Size = New System.Drawing.Size(48, 16)
Me.lgz3.TabIndex = 112
'
'Label42
'
Me.Label42.BackColor = System.Drawing.Color.Transparent
Me.Label42.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label42.ForeColor = System.Drawing.Color.Navy
Me.Label42.Location = New System.Drawing.Point(216, 8)
Me.Label42.Name = "Label42"
Me.Label42.Size = New System.Drawing.Size(16, 21)
Me.Label42.TabIndex = 111
Me.Label42.Text = "Z"
'
'Label43
'
Me.Label43.BackColor = System.Drawing.Color.Transparent
Me.Label43.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label43.ForeColor = System.Drawing.Color.Navy
Me.Label43.Location = New System.Drawing.Point(184, 8)
Me.Label43.Name = "Label43"
Me.Label43.Size = New System.Drawing.Size(32, 16)
Me.Label43.TabIndex = 110
Me.Label43.Text = "mm,"
'
'lgy3
'
Me.lgy3.BackColor = System.Drawing.Color.Honeydew
Me.lgy3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lgy3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lgy3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
Me.lgy3.ImageAlign = System.Drawing.ContentAlignment.TopRight
Me.lgy3.ImageList = Me.ImageList1
Me.lgy3.Location = New System.Drawing.Point(136, 8)
Me.lgy3.Name = "lgy3"
Me.lgy3.Size = New System.Drawing.Size(48, 16)
Me.lgy3.TabIndex = 109
'
'Label45
'
Me.Label45.BackColor = System.Drawing.Color.Transparent
Me.Label45.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label45.ForeColor = System.Drawing.Color.Navy
Me.Label45.Location = New System.Drawing.Point(120, 8)
Me.Label45.Name = "Label45"
Me.Label45.Size = New System.Drawing.Size(16, 21)
Me.Label45.TabIndex = 108
Me.Label45.Text = "Y"
'
'Label46
'
Me.Label46.BackColor = System.Drawing.Color.Transparent
Me.Label46.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label46.ForeColor = System.Drawing.Color.Navy
Me.Label46.Location = New System.Drawing.Point(88, 8)
Me.Label46.Name = "Label46"
Me.Label46.Size = New System.Drawing.Size(32, 16)
Me.Label46.TabIndex = 107
Me.Label46.Text = "mm,#"
'
'lgx3
'
Me.lgx3.BackColor = System.Drawing.Color.Honeydew
Me.lgx3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lgx3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lgx3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
Me.lgx3.ImageAlign = System.Drawing.ContentAlignment.TopRight
Me.lgx3.ImageList = Me.ImageList1
Me.lgx3.Location = New System.Drawing.Point(40, 8)
Me.lgx3.Name = "lgx3"
Me.lgx3.Size = New System.Drawing.Size(48, 16)
Me.lgx3.TabIndex = 106
'
'Label48
'
Me.Label48.BackColor = System.Drawing.Color.Transparent
Me.Label48.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label48.ForeColor = System.Drawing.Color.Navy
Me.Label48.Location = New System.Drawing.Point(24, 8)
Me.Label48.Name = "Label48"
Me.Label48.Size = New System.Drawing.Size(16, 21)
Me.Label48.TabIndex = 105
Me.Label48.Text = "X"
'
'pn2
'
Me.pn2.Controls.Add(Me.lgy2)
Me.pn2.Controls.Add(Me.Label36)
Me.pn2.Controls.Add(Me.Label37)
Me.pn2.Controls.Add(Me.lgx2)
Me.pn2.Controls.Add(Me.Label39)
Me.pn2.Controls.Add(Me.Label59)
Me.pn2.Controls.Add(Me.Label31)
Me.pn2.Controls.Add(Me.lgz2)
Me.pn2.Controls.Add(Me.Label33)
Me.pn2.Controls.Add(Me.Label34)
Me.pn2.Dock = System.Windows.Forms.DockStyle.Top
Me.pn2.Location = New System.Drawing.Point(0, 24)
Me.pn2.Name = "pn2"
Me.pn2.Size = New System.Drawing.Size(336, 24)
Me.pn2.TabIndex = 131
Me.pn2.Visible = False
'
'lgy2
'
Me.lgy2.BackColor = System.Drawing.Color.Honeydew
Me.lgy2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lgy2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lgy2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
Me.lgy2.ImageAlign = System.Drawing.ContentAlignment.TopRight
Me.lgy2.ImageList = Me.ImageList1
Me.lgy2.Location = New System.Drawing.Point(136, 8)
Me.lgy2.Name = "lgy2"
Me.lgy2.Size = New System.Drawing.Size(48, 16)
Me.lgy2.TabIndex = 100
'
'Label36
'
Me.Label36.BackColor = System.Drawing.Color.Transparent
Me.Label36.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label36.ForeColor = System.Drawing.Color.Navy
Me.Label36.Location = New System.Drawing.Point(120, 8)
Me.Label36.Name = "Label36"
Me.Label36.Size = New System.Drawing.Size(16, 21)
Me.Label36.TabIndex = 99
Me.Label36.Text = "Y"
'
'Label37
'
Me.Label37.BackColor = System.Drawing.Color.Transparent
Me.Label37.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label37.ForeColor = System.Drawing.Color.Navy
Me.Label37.Location = New System.Drawing.Point(88, 8)
Me.Label37.Name = "Label37"
Me.Label37.Size = New System.Drawing.Size(32, 16)
Me.Label37.TabIndex = 98
Me.Label37.Text = "mm,#"
'
'lgx2
'
Me.lgx2.BackColor = System.Drawing.Color.Honeydew
Me.lgx2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lgx2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lgx2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
Me.lgx2.ImageAlign = System.Drawing.ContentAlignment.TopRight
Me.lgx2.ImageList = Me.ImageList1
Me.lgx2.Location = New System.Drawing.Point(40, 8)
Me.lgx2.Name = "lgx2"
Me.lgx2.Size = New System.Drawing.Size(48, 16)
Me.lgx2.TabIndex = 97
'
'Label39
'
Me.Label39.BackColor = System.Drawing.Color.Transparent
Me.Label39.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label39.ForeColor = System.Drawing.Color.Navy
Me.Label39.Location = New System.Drawing.Point(24, 8)
Me.Label39.Name = "Label39"
Me.Label39.Size = New System.Drawing.Size(16, 21)
Me.Label39.TabIndex = 96
Me.Label39.Text = "X"
'
'Label59
'
Me.Label59.BackColor = System.Drawing.Color.Transparent
Me.Label59.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label59.ForeColor = System.Drawing.Color.Navy
Me.Label59.Location = New System.Drawing.Point(8, 8)
Me.Label59.Name = "Label59"
Me.Label59.Size = New System.Drawing.Size(16, 21)
Me.Label59.TabIndex = 124
Me.Label59.Text = "2"
'
'Label31
'
Me.Label31.BackColor = System.Drawing.Color.Transparent
Me.Label31.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label31.ForeColor = System.Drawing.Color.Navy
Me.Label31.Location = New System.Drawing.Point(280, 8)
Me.Label31.Name = "Label31"
Me.Label31.Size = New System.Drawing.Size(32, 16)
Me.Label31.TabIndex = 104
Me.Label31.Text = "mm"
'
'lgz2
'
Me.lgz2.BackColor = System.Drawing.Color.Honeydew
Me.lgz2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lgz2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lgz2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
Me.lgz2.ImageAlign = System.Drawing.ContentAlignment.TopRight
Me.lgz2.ImageList = Me.ImageList1
Me.lgz2.Location = New System.Drawing.Point(232, 8)
Me.lgz2.Name = "lgz2"
Me.lgz2.Size = New System.Drawing.Size(48, 16)
Me.lgz2.TabIndex = 103
'
'Label33
'
Me.Label33.BackColor = System.Drawing.Color.Transparent
Me.Label33.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label33.ForeColor = System.Drawing.Color.Navy
Me.Label33.Location = New System.Drawing.Point(216, 8)
Me.Label33.Name = "Label33"
Me.Label33.Size = New System.Drawing.Size(16, 21)
Me.Label33.TabIndex = 102
Me.Label33.Text = "Z"
'
'Label34
'
Me.Label34.BackColor = System.Drawing.Color.Transparent
Me.Label34.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label34.ForeColor = System.Drawing.Color.Navy
Me.Label34.Location = New System.Drawing.Point(184, 8)
Me.Label34.Name = "Label34"
Me.Label34.Size = New System.Drawing.Size(32, 16)
Me.Label34.TabIndex = 101
Me.Label34.Text = "mm,"
'
'pn1
'
Me.pn1.BackColor = System.Drawing.Color.Transparent
Me.pn1.Controls.Add(Me.Label28)
Me.pn1.Controls.Add(Me.lgz1)
Me.pn1.Controls.Add(Me.Label30)
Me.pn1.Controls.Add(Me.Label25)
Me.pn1.Controls.Add(Me.lgy1)
Me.pn1.Controls.Add(Me.Label27)
Me.pn1.Controls.Add(Me.Label14)
Me.pn1.Controls.Add(Me.Label58)
Me.pn1.Controls.Add(Me.Label24)
Me.pn1.Controls.Add(Me.lgx1)
Me.pn1.Dock = System.Windows.Forms.DockStyle.Top
Me.pn1.Location = New System.Drawing.Point(0, 0)
Me.pn1.Name = "pn1"
Me.pn1.Size = New System.Drawing.Size(336, 24)
Me.pn1.TabIndex = 132
Me.pn1.Visible = False
'
'Label28
'
Me.Label28.BackColor = System.Drawing.Color.Transparent
Me.Label28.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label28.ForeColor = System.Drawing.Color.Navy
Me.Label28.Location = New System.Drawing.Point(280, 8)
Me.Label28.Name = "Label28"
Me.Label28.Size = New System.Drawing.Size(32, 16)
Me.Label28.TabIndex = 95
Me.Label28.Text = "mm"
'
'lgz1
'
Me.lgz1.BackColor = System.Drawing.Color.Honeydew
Me.lgz1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lgz1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lgz1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
Me.lgz1.ImageAlign = System.Drawing.ContentAlignment.TopRight
Me.lgz1.ImageList = Me.ImageList1
Me.lgz1.Location = New System.Drawing.Point(232, 8)
Me.lgz1.Name = "lgz1"
Me.lgz1.Size = New System.Drawing.Size(48, 16)
Me.lgz1.TabIndex = 94
'
'Label30
'
Me.Label30.BackColor = System.Drawing.Color.Transparent
Me.Label30.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label30.ForeColor = System.Drawing.Color.Navy
Me.Label30.Location = New System.Drawing.Point(216, 8)
Me.Label30.Name = "Label30"
Me.Label30.Size = New System.Drawing.Size(16, 21)
Me.Label30.TabIndex = 93
Me.Label30.Text = "Z"
'
'Label25
'
Me.Label25.BackColor = System.Drawing.Color.Transparent
Me.Label25.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label25.ForeColor = System.Drawing.Color.Navy
Me.Label25.Location = New System.Drawing.Point(184, 8)
Me.Label25.Name = "Label25"
Me.Label25.Size = New System.Drawing.Size(32, 16)
Me.Label25.TabIndex = 92
Me.Label25.Text = "mm,"
'
'lgy1
'
Me.lgy1.BackColor = System.Drawing.Color.Honeydew
Me.lgy1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lgy1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lgy1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
Me.lgy1.ImageAlign = System.Drawing.ContentAlignment.TopRight
Me.lgy1.ImageList = Me.ImageList1
Me.lgy1.Location = New System.Drawing.Point(136, 8)
Me.lgy1.Name = "lgy1"
Me.lgy1.Size = New System.Drawing.Size(48, 16)
Me.lgy1.TabIndex = 91
'
'Label27
'
Me.Label27.BackColor = System.Drawing.Color.Transparent
Me.Label27.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label27.ForeColor = System.Drawing.Color.Navy
Me.Label27.Location = New System.Drawing.Point(120, 8)
Me.Label27.Name = "Label27"
Me.Label27.Size = New System.Drawing.Size(16, 21)
Me.Label27.TabIndex = 90
Me.Label27.Text = "Y"
'
'Label14
'
Me.Label14.BackColor = System.Drawing.Color.Transparent
Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label14.ForeColor = System.Drawing.Color.Navy
Me.Label14.Location = New System.Drawing.Point(88, 8)
Me.Label14.Name = "Label14"
Me.Label14.Size = New System.Drawing.Size(32, 16)
Me.Label14.TabIndex = 89
Me.Label14.Text = "mm,#"
'
'Label58
'
Me.Label58.BackColor = System.Drawing.Color.Transparent
Me.Label58.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label58.ForeColor = System.Drawing.Color.Navy
Me.Label58.Location = New System.Drawing.Point(8, 8)
Me.Label58.Name = "Label58"
Me.Label58.Size = New System.Drawing.Size(16, 21)
Me.Label58.TabIndex = 123
Me.Label58.Text = "1"
'
'Label24
'
Me.Label24.BackColor = System.Drawing.Color.Transparent
Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label24.ForeColor = System.Drawing.Color.Navy
Me.Label24.Location = New System.Drawing.Point(24, 8)
Me.Label24.Name = "Label24"
Me.Label24.Size = New System.Drawing.Size(16, 21)
Me.Label24.TabIndex = 87
Me.Label24.Text = "X"
'
'lgx1
'
Me.lgx1.BackColor = System.Drawing.Color.Honeydew
Me.lgx1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lgx1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lgx1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
Me.lgx1.ImageAlign = System.Drawing.ContentAlignment.TopRight
Me.lgx1.ImageList = Me.ImageList1
Me.lgx1.Location = New System.Drawing.Point(40, 8)
Me.lgx1.Name = "lgx1"
Me.lgx1.Size = New System.Drawing.Size(48, 16)
Me.lgx1.TabIndex = 88
'
'lMatType
'
Me.lMatType.BackColor = System.Drawing.Color.Honeydew
Me.lMatType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lMatType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lMatType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
Me.lMatType.ImageAlign = System.Drawing.ContentAlignment.TopRight
Me.lMatType.ImageList = Me.ImageList1
Me.lMatType.Location = New System.Drawing.Point(216, 64)
Me.lMatType.Name = "lMatType"
Me.lMatType.Size = New System.Drawing.Size(312, 24)
Me.lMatType.TabIndex = 79
Me.lMatType.Text = "18mm MFC"
'
'lMATTYPECODE
'
Me.lMATTYPECODE.BackColor = System.Drawing.Color.Honeydew
Me.lMATTYPECODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lMATTYPECODE.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lMATTYPECODE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
Me.lMATTYPECODE.ImageAlign = System.Drawing.ContentAlignment.TopRight
Me.lMATTYPECODE.ImageList = Me.ImageList1
Me.lMATTYPECODE.Location = New System.Drawing.Point(464, 64)
Me.lMATTYPECODE.Name = "lMATTYPECODE"
Me.lMATTYPECODE.Size = New System.Drawing.Size(72, 24)
Me.lMATTYPECODE.TabIndex = 79
Me.lMATTYPECODE.Visible = False
'
'tpBOM
'
Me.tpBOM.BackColor = System.Drawing.Color.Transparent
Me.tpBOM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.tpBOM.Controls.Add(Me.Panel12)
Me.tpBOM.Controls.Add(Me.SplitContainer1)
Me.tpBOM.Controls.Add(Me.lShortDescBOM)
Me.tpBOM.ImageIndex = 1
Me.tpBOM.Location = New System.Drawing.Point(4, 23)
Me.tpBOM.Name = "tpBOM"
Me.tpBOM.Size = New System.Drawing.Size(543, 496)
Me.tpBOM.TabIndex = 3
Me.tpBOM.Text = "BOM"
Me.tpBOM.UseVisualStyleBackColor = True
Me.tpBOM.Visible = False
'
'Panel12
'
Me.Panel12.Controls.Add(Me.cbSYSHAND)
Me.Panel12.Controls.Add(Me.cbHand)
Me.Panel12.Controls.Add(Me.Label120)
Me.Panel12.Controls.Add(Me.Label116)
Me.Panel12.Controls.Add(Me.Label98)
Me.Panel12.Controls.Add(Me.btCopySubFromProduct)
Me.Panel12.Controls.Add(Me.btRemoveSelSub)
Me.Panel12.Controls.Add(Me.btUpdate)
Me.Panel12.Controls.Add(Me.btAddSubFromCode)
Me.Panel12.Controls.Add(Me.tbAddCode)
Me.Panel12.Controls.Add(Me.tbQTY)
Me.Panel12.Dock = System.Windows.Forms.DockStyle.Bottom
Me.Panel12.Location = New System.Drawing.Point(0, 395)
Me.Panel12.Name = "Panel12"
Me.Panel12.Size = New System.Drawing.Size(541, 99)
Me.Panel12.TabIndex = 80
'
'cbSYSHAND
'
Me.cbSYSHAND.FormattingEnabled = True
Me.cbSYSHAND.Location = New System.Drawing.Point(360, 32)
Me.cbSYSHAND.Name = "cbSYSHAND"
Me.cbSYSHAND.Size = New System.Drawing.Size(156, 22)
Me.cbSYSHAND.TabIndex = 78
Me.cbSYSHAND.Visible = False
'
'cbHand
'
Me.cbHand.BackColor = System.Drawing.Color.MistyRose
Me.cbHand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cbHand.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.cbHand.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cbHand.FormattingEnabled = True
Me.cbHand.Location = New System.Drawing.Point(364, 71)
Me.cbHand.Name = "cbHand"
Me.cbHand.Size = New System.Drawing.Size(156, 21)
Me.cbHand.TabIndex = 78
'
'Label120
'
Me.Label120.BackColor = System.Drawing.Color.Transparent
Me.Label120.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label120.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
Me.Label120.ImageAlign = System.Drawing.ContentAlignment.TopRight
Me.Label120.Location = New System.Drawing.Point(302, 73)
Me.Label120.Name = "Label120"
Me.Label120.Size = New System.Drawing.Size(56, 20)
Me.Label120.TabIndex = 77
Me.Label120.Text = "Handing"
Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
'
'Label116
'
Me.Label116.BackColor = System.Drawing.Color.Transparent
Me.Label116.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label116.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
Me.Label116.ImageAlign = System.Drawing.ContentAlignment.TopRight
Me.Label116.Location = New System.Drawing.Point(302, 40)
Me.Label116.Name = "Label116"
Me.Label116.Size = New System.Drawing.Size(56, 20)
Me.Label116.TabIndex = 77
Me.Label116.Text = "QTY"
Me.Label116.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
'
'Label98
'
Me.Label98.BackColor = System.Drawing.Color.Transparent
Me.Label98.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label98.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
Me.Label98.ImageAlign = System.Drawing.ContentAlignment.TopRight
Me.Label98.ImageList = Me.ImageList1
Me.Label98.Location = New System.Drawing.Point(302, 8)
Me.Label98.Name = "Label98"
Me.Label98.Size = New System.Drawing.Size(56, 20)
Me.Label98.TabIndex = 77
Me.Label98.Text = "Code"
Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
'
'btCopySubFromProduct
'
Me.btCopySubFromProduct.BackColor = System.Drawing.Color.Transparent
Me.btCopySubFromProduct.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.btCopySubFromProduct.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.btCopySubFromProduct.Image = CType(resources.GetObject("btCopySubFromProduct.Image"), System.Drawing.Image)
Me.btCopySubFromProduct.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.btCopySubFromProduct.Location = New System.Drawing.Point(8, 40)
Me.btCopySubFromProduct.Name = "btCopySubFromProduct"
Me.btCopySubFromProduct.Size = New System.Drawing.Size(288, 27)
Me.btCopySubFromProduct.TabIndex = 53
Me.btCopySubFromProduct.Text = "Add sub assembly by product code"
Me.btCopySubFromProduct.TextAlign = System.Drawing.ContentAlignment.MiddleRight
Me.btCopySubFromProduct.UseVisualStyleBackColor = False
'
'btRemoveSelSub
'
Me.btRemoveSelSub.BackColor = System.Drawing.Color.Transparent
Me.btRemoveSelSub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.btRemoveSelSub.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.btRemoveSelSub.Image = CType(resources.GetObject("btRemoveSelSub.Image"), System.Drawing.Image)
Me.btRemoveSelSub.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.btRemoveSelSub.Location = New System.Drawing.Point(8, 73)
Me.btRemoveSelSub.Name = "btRemoveSelSub"
Me.btRemoveSelSub.Size = New System.Drawing.Size(288, 22)
Me.btRemoveSelSub.TabIndex = 51
Me.btRemoveSelSub.Text = "Remove ticked sub assemblies"
Me.btRemoveSelSub.TextAlign = System.Drawing.ContentAlignment.MiddleRight
Me.btRemoveSelSub.UseVisualStyleBackColor = False
'
'btUpdate
'
Me.btUpdate.BackColor = System.Drawing.Color.Transparent
Me.btUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.btUpdate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.btUpdate.Image = CType(resources.GetObject("btUpdate.Image"), System.Drawing.Image)
Me.btUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.btUpdate.Location = New System.Drawing.Point(184, 8)
Me.btUpdate.Name = "btUpdate"
Me.btUpdate.Size = New System.Drawing.Size(112, 23)
Me.btUpdate.TabIndex = 50
Me.btUpdate.Text = "Update"
Me.btUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
Me.btUpdate.UseVisualStyleBackColor = False
'
'btAddSubFromCode
'
Me.btAddSubFromCode.BackColor = System.Drawing.Color.Transparent
Me.btAddSubFromCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.btAddSubFromCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.btAddSubFromCode.Image = CType(resources.GetObject("btAddSubFromCode.Image"), System.Drawing.Image)
Me.btAddSubFromCode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.btAddSubFromCode.Location = New System.Drawing.Point(8, 8)
Me.btAddSubFromCode.Name = "btAddSubFromCode"
Me.btAddSubFromCode.Size = New System.Drawing.Size(168, 23)
Me.btAddSubFromCode.TabIndex = 50
Me.btAddSubFromCode.Text = "Add component by code"
Me.btAddSubFromCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
Me.btAddSubFromCode.UseVisualStyleBackColor = False
'
'tbAddCode
'
Me.tbAddCode.BackColor = System.Drawing.Color.Honeydew
Me.tbAddCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.tbAddCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
Me.tbAddCode.Location = New System.Drawing.Point(364, 8)
Me.tbAddCode.Name = "tbAddCode"
Me.tbAddCode.Size = New System.Drawing.Size(156, 20)
Me.tbAddCode.TabIndex = 10
'
'tbQTY
'
Me.tbQTY.BackColor = System.Drawing.Color.Honeydew
Me.tbQTY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.tbQTY.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
Me.tbQTY.Location = New System.Drawing.Point(364, 44)
Me.tbQTY.Name = "tbQTY"
Me.tbQTY.Size = New System.Drawing.Size(156, 20)
Me.tbQTY.TabIndex = 10
'
'SplitContainer1
'
Me.SplitContainer1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.SplitContainer1.Location = New System.Drawing.Point(8, 72)
Me.SplitContainer1.Name = "SplitContainer1"
Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
'
'SplitContainer1.Panel1
'
Me.SplitContainer1.Panel1.Controls.Add(Me.tvBom)
'
'SplitContainer1.Panel2
'
Me.SplitContainer1.Panel2.Controls.Add(Me.lvBOM)
Me.SplitContainer1.Panel2.Controls.Add(Me.Panel15)
Me.SplitContainer1.Size = New System.Drawing.Size(512, 264)
Me.SplitContainer1.SplitterDistance = 105
Me.SplitContainer1.TabIndex = 79
'
'tvBom
'
Me.tvBom.BackColor = System.Drawing.Color.MistyRose
Me.tvBom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.tvBom.Dock = System.Windows.Forms.DockStyle.Fill
Me.tvBom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.tvBom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
Me.tvBom.Location = New System.Drawing.Point(0, 0)
Me.tvBom.Name = "tvBom"
Me.tvBom.Size = New System.Drawing.Size(512, 105)
Me.tvBom.TabIndex = 75
'
'lvBOM
'
Me.lvBOM.BackColor = System.Drawing.Color.MistyRose
Me.lvBOM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lvBOM.CheckBoxes = True
Me.lvBOM.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader34, Me.ColumnHeader35, Me.ColumnHeader40})
Me.lvBOM.ContextMenuStrip = Me.cmAll
Me.lvBOM.Dock = System.Windows.Forms.DockStyle.Fill
Me.lvBOM.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lvBOM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
Me.lvBOM.FullRowSelect = True
Me.lvBOM.GridLines = True
Me.lvBOM.Location = New System.Drawing.Point(0, 0)
Me.lvBOM.MultiSelect = False
Me.lvBOM.Name = "lvBOM"
Me.lvBOM.Size = New System.Drawing.Size(456, 155)
Me.lvBOM.TabIndex = 74
Me.lvBOM.UseCompatibleStateImageBehavior = False
Me.lvBOM.View = System.Windows.Forms.View.Details
'
'ColumnHeader2
'
Me.ColumnHeader2.Text = "Description"
Me.ColumnHeader2.Width = 100
'
'ColumnHeader3
'
Me.ColumnHeader3.Text = "Our Code"
Me.ColumnHeader3.Width = 80
'
'ColumnHeader5
'
Me.ColumnHeader5.Text = "ID"
Me.ColumnHeader5.Width = 0
'
'ColumnHeader6
'
Me.ColumnHeader6.Text = "SYSID"
Me.ColumnHeader6.Width = 0
'
'ColumnHeader14
'
Me.ColumnHeader14.Text = "X"
Me.ColumnHeader14.Width = 40
'
'ColumnHeader15
'
Me.ColumnHeader15.Text = "Y"
Me.ColumnHeader15.Width = 40
'
'ColumnHeader16
'
Me.ColumnHeader16.Text = "Z"
Me.ColumnHeader16.Width = 40
'
'ColumnHeader34
'
Me.ColumnHeader34.Text = "Qty"
Me.ColumnHeader34.Width = 40
'
'ColumnHeader35
'
Me.ColumnHeader35.Text = "Handing"
Me.ColumnHeader35.Width = 55
'
'ColumnHeader40
'
Me.ColumnHeader40.Text = "Made In?"
'
'cmAll
'
Me.cmAll.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectAllToolStripMenuItem, Me.DeSelectAllToolStripMenuItem})
Me.cmAll.Name = "cmAll"
Me.cmAll.Size = New System.Drawing.Size(137, 48)
'
'SelectAllToolStripMenuItem
'
Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
Me.SelectAllToolStripMenuItem.Text = "Select All"
'
'DeSelectAllToolStripMenuItem
'
Me.DeSelectAllToolStripMenuItem.Name = "DeSelectAllToolStripMenuItem"
Me.DeSelectAllToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
Me.DeSelectAllToolStripMenuItem.Text = "DeSelect All"
'
'Panel15
'
Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Panel15.Controls.Add(Me.btnMoveBomDown)
Me.Panel15.Controls.Add(Me.btnMoveBomUp)
Me.Panel15.Dock = System.Windows.Forms.DockStyle.Right
Me.Panel15.Location = New System.Drawing.Point(456, 0)
Me.Panel15.Name = "Panel15"
Me.Panel15.Size = New System.Drawing.Size(56, 155)
Me.Panel15.TabIndex = 75
'
'btnMoveBomDown
'
Me.btnMoveBomDown.BackColor = System.Drawing.Color.Transparent
Me.btnMoveBomDown.Dock = System.Windows.Forms.DockStyle.Bottom
Me.btnMoveBomDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.btnMoveBomDown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.btnMoveBomDown.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.btnMoveBomDown.Location = New System.Drawing.Point(0, 130)
Me.btnMoveBomDown.Name = "btnMoveBomDown"
Me.btnMoveBomDown.Size = New System.Drawing.Size(54, 23)
Me.btnMoveBomDown.TabIndex = 52
Me.btnMoveBomDown.Text = "Down"
Me.btnMoveBomDown.TextAlign = System.Drawing.ContentAlignment.MiddleRight
Me.btnMoveBomDown.UseVisualStyleBackColor = False
'
'btnMoveBomUp
'
Me.btnMoveBomUp.BackColor = System.Drawing.Color.Transparent
Me.btnMoveBomUp.Dock = System.Windows.Forms.DockStyle.Top
Me.btnMoveBomUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.btnMoveBomUp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.btnMoveBomUp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.btnMoveBomUp.Location = New System.Drawing.Point(0, 0)
Me.btnMoveBomUp.Name = "btnMoveBomUp"
Me.btnMoveBomUp.Size = New System.Drawing.Size(54, 23)
Me.btnMoveBomUp.TabIndex = 51
Me.btnMoveBomUp.Text = "Up"
Me.btnMoveBomUp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
Me.btnMoveBomUp.UseVisualStyleBackColor = False
'
'lShortDescBOM
'
Me.lShortDescBOM.BackColor = System.Drawing.Color.MistyRose
Me.lShortDescBOM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lShortDescBOM.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lShortDescBOM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
Me.lShortDescBOM.ImageAlign = System.Drawing.ContentAlignment.TopRight
Me.lShortDescBOM.ImageList = Me.ImageList1
Me.lShortDescBOM.Location = New System.Drawing.Point(8, 40)
Me.lShortDescBOM.Name = "lShortDescBOM"
Me.lShortDescBOM.Size = New System.Drawing.Size(512, 24)
Me.lShortDescBOM.TabIndex = 76
Me.lShortDescBOM.Text = "This is The Short Description"
'
'tpSuppliers
'
Me.tpSuppliers.BackColor = System.Drawing.Color.Transparent
Me.tpSuppliers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.tpSuppliers.Controls.Add(Me.Panel14)
Me.tpSuppliers.Controls.Add(Me.Panel13)
Me.tpSuppliers.Controls.Add(Me.txtFindRangeLvl)
Me.tpSuppliers.Controls.Add(Me.Label114)
Me.tpSuppliers.Controls.Add(Me.lrAvail)
Me.tpSuppliers.Controls.Add(Me.Label87)
Me.tpSuppliers.Controls.Add(Me.lrLOCSYSID)
Me.tpSuppliers.Controls.Add(Me.Label50)
Me.tpSuppliers.ImageIndex = 1
Me.tpSuppliers.Location = New System.Drawing.Point(4, 23)
Me.tpSuppliers.Name = "tpSuppliers"
Me.tpSuppliers.Size = New System.Drawing.Size(543, 496)
Me.tpSuppliers.TabIndex = 4
Me.tpSuppliers.Text = "Levels"
Me.tpSuppliers.UseVisualStyleBackColor = True
Me.tpSuppliers.Visible = False
'
'Panel14
'
Me.Panel14.Controls.Add(Me.lvRangeLevels)
Me.Panel14.Controls.Add(Me.lCodeInRange)
Me.Panel14.Location = New System.Drawing.Point(8, 64)
Me.Panel14.Name = "Panel14"
Me.Panel14.Size = New System.Drawing.Size(336, 232)
Me.Panel14.TabIndex = 112
'
'lvRangeLevels
'
Me.lvRangeLevels.BackColor = System.Drawing.Color.MistyRose
Me.lvRangeLevels.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lvRangeLevels.CheckBoxes = True
Me.lvRangeLevels.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader13, Me.ColumnHeader19})
Me.lvRangeLevels.ContextMenuStrip = Me.cmAll
Me.lvRangeLevels.Dock = System.Windows.Forms.DockStyle.Fill
Me.lvRangeLevels.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lvRangeLevels.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
Me.lvRangeLevels.FullRowSelect = True
Me.lvRangeLevels.GridLines = True
Me.lvRangeLevels.HideSelection = False
Me.lvRangeLevels.Location = New System.Drawing.Point(0, 0)
Me.lvRangeLevels.MultiSelect = False
Me.lvRangeLevels.Name = "lvRangeLevels"
Me.lvRangeLevels.Size = New System.Drawing.Size(336, 208)
Me.lvRangeLevels.TabIndex = 74
Me.lvRangeLevels.UseCompatibleStateImageBehavior = False
Me.lvRangeLevels.View = System.Windows.Forms.View.Details
'
'ColumnHeader10
'
Me.ColumnHeader10.Text = "Range"
Me.ColumnHeader10.Width = 242
'
'ColumnHeader13
'
Me.ColumnHeader13.Text = "ID"
Me.ColumnHeader13.Width = 72
'
'ColumnHeader19
'
Me.ColumnHeader19.Text = "RangeID"
Me.ColumnHeader19.Width = 70
'
'lCodeInRange
'
Me.lCodeInRange.BackColor = System.Drawing.Color.MistyRose
Me.lCodeInRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lCodeInRange.Dock = System.Windows.Forms.DockStyle.Bottom
Me.lCodeInRange.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lCodeInRange.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
Me.lCodeInRange.Location = New System.Drawing.Point(0, 208)
Me.lCodeInRange.Name = "lCodeInRange"
Me.lCodeInRange.Size = New System.Drawing.Size(336, 24)
Me.lCodeInRange.TabIndex = 75
'
'Panel13
'
Me.Panel13.Controls.Add(Me.btnDelLvlLoc)
Me.Panel13.Controls.Add(Me.lrRack)
Me.Panel13.Controls.Add(Me.Label105)
Me.Panel13.Controls.Add(Me.lrOnOrd)
Me.Panel13.Controls.Add(Me.Label115)
Me.Panel13.Controls.Add(Me.btrAddNewLoc)
Me.Panel13.Controls.Add(Me.btrGetLocations)
Me.Panel13.Controls.Add(Me.Label81)
Me.Panel13.Controls.Add(Me.Label83)
Me.Panel13.Controls.Add(Me.lrLocLev)
Me.Panel13.Controls.Add(Me.btNextRLoc)
Me.Panel13.Controls.Add(Me.Label85)
Me.Panel13.Controls.Add(Me.btPrevRLoc)
Me.Panel13.Controls.Add(Me.Label86)
Me.Panel13.Controls.Add(Me.lrLocTot)
Me.Panel13.Controls.Add(Me.lrLocN)
Me.Panel13.Controls.Add(Me.lrBay)
Me.Panel13.Controls.Add(Me.lrRow)
Me.Panel13.Controls.Add(Me.lrBase)
Me.Panel13.Controls.Add(Me.Label93)
Me.Panel13.Controls.Add(Me.Label94)
Me.Panel13.Controls.Add(Me.Label95)
Me.Panel13.Controls.Add(Me.Label96)
Me.Panel13.Controls.Add(Me.lrCur)
Me.Panel13.Controls.Add(Me.lrAlloc)
Me.Panel13.Controls.Add(Me.lrMin)
Me.Panel13.Controls.Add(Me.Label100)
Me.Panel13.Controls.Add(Me.lrMax)
Me.Panel13.Controls.Add(Me.Label102)
Me.Panel13.Controls.Add(Me.Label103)
Me.Panel13.Controls.Add(Me.Label104)
Me.Panel13.Dock = System.Windows.Forms.DockStyle.Bottom
Me.Panel13.Location = New System.Drawing.Point(0, 347)
Me.Panel13.Name = "Panel13"
Me.Panel13.Size = New System.Drawing.Size(541, 147)
Me.Panel13.TabIndex = 111
'
'btnDelLvlLoc
'
Me.btnDelLvlLoc.BackColor = System.Drawing.Color.Transparent
Me.btnDelLvlLoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.btnDelLvlLoc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.btnDelLvlLoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.btnDelLvlLoc.Location = New System.Drawing.Point(448, 120)
Me.btnDelLvlLoc.Name = "btnDelLvlLoc"
Me.btnDelLvlLoc.Size = New System.Drawing.Size(80, 24)
Me.btnDelLvlLoc.TabIndex = 111
Me.btnDelLvlLoc.Text = "Remove"
Me.btnDelLvlLoc.UseVisualStyleBackColor = False
'
'lrRack
'
Me.lrRack.BackColor = System.Drawing.Color.MistyRose
Me.lrRack.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lrRack.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lrRack.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
Me.lrRack.ImageAlign = System.Drawing.ContentAlignment.TopRight
Me.lrRack.ImageList = Me.ImageList1
Me.lrRack.Location = New System.Drawing.Point(256, 96)
Me.lrRack.Name = "lrRack"
Me.lrRack.Size = New System.Drawing.Size(75, 20)
Me.lrRack.TabIndex = 89
Me.lrRack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'Label105
'
Me.Label105.BackColor = System.Drawing.Color.Transparent
Me.Label105.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label105.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
Me.Label105.Location = New System.Drawing.Point(0, 126)
Me.Label105.Name = "Label105"
Me.Label105.Size = New System.Drawing.Size(280, 16)
Me.Label105.TabIndex = 102
Me.Label105.Text = "* Multiple Location Stock Levels"
'
'lrOnOrd
'
Me.lrOnOrd.BackColor = System.Drawing.Color.Honeydew
Me.lrOnOrd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lrOnOrd.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lrOnOrd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
Me.lrOnOrd.ImageAlign = System.Drawing.ContentAlignment.TopRight
Me.lrOnOrd.ImageList = Me.ImageList1
Me.lrOnOrd.Location = New System.Drawing.Point(88, 104)
Me.lrOnOrd.Name = "lrOnOrd"
Me.lrOnOrd.Size = New System.Drawing.Size(72, 20)
Me.lrOnOrd.TabIndex = 110
'
'Label115
'
Me.Label115.BackColor = System.Drawing.Color.Transparent
Me.Label115.Cursor = System.Windows.Forms.Cursors.Hand
End Sub

End Class
