Partial Class frmManuCutSched
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmManuCutSched))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.tbWeeksToPull = New System.Windows.Forms.TextBox
        Me.btEqRank = New System.Windows.Forms.Button
        Me.txtgroupcap = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.groupcombo = New DevExpress.XtraEditors.ComboBoxEdit
        Me.hiddengroupdefault = New DevExpress.XtraEditors.ListBoxControl
        Me.hiddengroupidlist = New DevExpress.XtraEditors.ListBoxControl
        Me.Label19 = New System.Windows.Forms.Label
        Me.hiddenCheckList = New DevExpress.XtraEditors.ListBoxControl
        Me.Label24 = New System.Windows.Forms.Label
        Me.hiddenCutCapPlanList = New DevExpress.XtraEditors.ListBoxControl
        Me.cutCapPlanDropDown = New DevExpress.XtraEditors.ComboBoxEdit
        Me.btnUpdateWks = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.tbFri6Perc = New System.Windows.Forms.TextBox
        Me.tbFri5Perc = New System.Windows.Forms.TextBox
        Me.tbThu6Perc = New System.Windows.Forms.TextBox
        Me.tbThu5Perc = New System.Windows.Forms.TextBox
        Me.tbWed6Perc = New System.Windows.Forms.TextBox
        Me.tbWed5Perc = New System.Windows.Forms.TextBox
        Me.tbFri4Perc = New System.Windows.Forms.TextBox
        Me.tbTue6Perc = New System.Windows.Forms.TextBox
        Me.tbThu4Perc = New System.Windows.Forms.TextBox
        Me.tbTue5Perc = New System.Windows.Forms.TextBox
        Me.tbWed4Perc = New System.Windows.Forms.TextBox
        Me.tbFri3Perc = New System.Windows.Forms.TextBox
        Me.tbMon6Perc = New System.Windows.Forms.TextBox
        Me.tbThu3Perc = New System.Windows.Forms.TextBox
        Me.tbTue4Perc = New System.Windows.Forms.TextBox
        Me.tbWed3Perc = New System.Windows.Forms.TextBox
        Me.tbFri2Perc = New System.Windows.Forms.TextBox
        Me.tbMon5Perc = New System.Windows.Forms.TextBox
        Me.tbThu2Perc = New System.Windows.Forms.TextBox
        Me.tbTue3Perc = New System.Windows.Forms.TextBox
        Me.tbWed2Perc = New System.Windows.Forms.TextBox
        Me.tbMon4Perc = New System.Windows.Forms.TextBox
        Me.tbTue2Perc = New System.Windows.Forms.TextBox
        Me.tbFri1Perc = New System.Windows.Forms.TextBox
        Me.tbMon3Perc = New System.Windows.Forms.TextBox
        Me.tbThu1Perc = New System.Windows.Forms.TextBox
        Me.tbWed1Perc = New System.Windows.Forms.TextBox
        Me.tbMon2Perc = New System.Windows.Forms.TextBox
        Me.tbTue1Perc = New System.Windows.Forms.TextBox
        Me.tbMon1Perc = New System.Windows.Forms.TextBox
        Me.tbSelect = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.rbS3 = New System.Windows.Forms.RadioButton
        Me.btCalcParts = New System.Windows.Forms.Button
        Me.tbFri6Cap = New System.Windows.Forms.TextBox
        Me.tbFri5Cap = New System.Windows.Forms.TextBox
        Me.tbThu6Cap = New System.Windows.Forms.TextBox
        Me.tbThu5Cap = New System.Windows.Forms.TextBox
        Me.tbWed6Cap = New System.Windows.Forms.TextBox
        Me.tbWed5Cap = New System.Windows.Forms.TextBox
        Me.tbFri4Cap = New System.Windows.Forms.TextBox
        Me.tbTue6Cap = New System.Windows.Forms.TextBox
        Me.tbThu4Cap = New System.Windows.Forms.TextBox
        Me.tbTue5Cap = New System.Windows.Forms.TextBox
        Me.tbWed4Cap = New System.Windows.Forms.TextBox
        Me.tbFri3Cap = New System.Windows.Forms.TextBox
        Me.tbMon6Cap = New System.Windows.Forms.TextBox
        Me.tbthu3Cap = New System.Windows.Forms.TextBox
        Me.tbTue4Cap = New System.Windows.Forms.TextBox
        Me.tbWed3Cap = New System.Windows.Forms.TextBox
        Me.tbFri2Cap = New System.Windows.Forms.TextBox
        Me.tbMon5Cap = New System.Windows.Forms.TextBox
        Me.tbThu2Cap = New System.Windows.Forms.TextBox
        Me.tbTue3Cap = New System.Windows.Forms.TextBox
        Me.tbWed2Cap = New System.Windows.Forms.TextBox
        Me.tbFriCap = New System.Windows.Forms.TextBox
        Me.tbMon4Cap = New System.Windows.Forms.TextBox
        Me.tbThuCap = New System.Windows.Forms.TextBox
        Me.tbTue2Cap = New System.Windows.Forms.TextBox
        Me.tbWedCap = New System.Windows.Forms.TextBox
        Me.tbFri1Cap = New System.Windows.Forms.TextBox
        Me.tbMon3Cap = New System.Windows.Forms.TextBox
        Me.tbThu1Cap = New System.Windows.Forms.TextBox
        Me.tbTueCap = New System.Windows.Forms.TextBox
        Me.tbWed1Cap = New System.Windows.Forms.TextBox
        Me.tbMon2Cap = New System.Windows.Forms.TextBox
        Me.tbTue1Cap = New System.Windows.Forms.TextBox
        Me.tbMonCap = New System.Windows.Forms.TextBox
        Me.tbMon1Cap = New System.Windows.Forms.TextBox
        Me.tbFri6 = New System.Windows.Forms.TextBox
        Me.cmBlank = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tbThu6 = New System.Windows.Forms.TextBox
        Me.tbWed6 = New System.Windows.Forms.TextBox
        Me.tbFri3 = New System.Windows.Forms.TextBox
        Me.tbThu3 = New System.Windows.Forms.TextBox
        Me.tbTue6 = New System.Windows.Forms.TextBox
        Me.tbWed3 = New System.Windows.Forms.TextBox
        Me.tbFri5 = New System.Windows.Forms.TextBox
        Me.tbThu5 = New System.Windows.Forms.TextBox
        Me.tbTue3 = New System.Windows.Forms.TextBox
        Me.tbWed5 = New System.Windows.Forms.TextBox
        Me.tbFri2 = New System.Windows.Forms.TextBox
        Me.tbMon6 = New System.Windows.Forms.TextBox
        Me.tbThu2 = New System.Windows.Forms.TextBox
        Me.tbTue5 = New System.Windows.Forms.TextBox
        Me.tbWed2 = New System.Windows.Forms.TextBox
        Me.tbFri4 = New System.Windows.Forms.TextBox
        Me.tbMon3 = New System.Windows.Forms.TextBox
        Me.tbThu4 = New System.Windows.Forms.TextBox
        Me.tbTue2 = New System.Windows.Forms.TextBox
        Me.tbWed4 = New System.Windows.Forms.TextBox
        Me.tbFri1 = New System.Windows.Forms.TextBox
        Me.tbMon5 = New System.Windows.Forms.TextBox
        Me.tbThu1 = New System.Windows.Forms.TextBox
        Me.tbTue4 = New System.Windows.Forms.TextBox
        Me.tbWed1 = New System.Windows.Forms.TextBox
        Me.tbFriError = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.tbMon2 = New System.Windows.Forms.TextBox
        Me.tbThuError = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.tbTue1 = New System.Windows.Forms.TextBox
        Me.tbWedError = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.tbMon4 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.tbTueError = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.tbMon1 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.tbMonError = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lvColorRank = New System.Windows.Forms.ListView
        Me.SYSID = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Colour = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Rank = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.tbWeekCap = New System.Windows.Forms.TextBox
        Me.btEqCap = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.tbDailyCap = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.tbAvParts = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ilSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        CType(Me.groupcombo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hiddengroupdefault, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hiddengroupidlist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hiddenCheckList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hiddenCutCapPlanList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cutCapPlanDropDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(928, 20)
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
        Me.Label1.Size = New System.Drawing.Size(926, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Process Planning"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(928, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.AllowDrop = True
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.tbWeeksToPull)
        Me.pMain.Controls.Add(Me.btEqRank)
        Me.pMain.Controls.Add(Me.txtgroupcap)
        Me.pMain.Controls.Add(Me.Label25)
        Me.pMain.Controls.Add(Me.groupcombo)
        Me.pMain.Controls.Add(Me.hiddengroupdefault)
        Me.pMain.Controls.Add(Me.hiddengroupidlist)
        Me.pMain.Controls.Add(Me.Label19)
        Me.pMain.Controls.Add(Me.hiddenCheckList)
        Me.pMain.Controls.Add(Me.Label24)
        Me.pMain.Controls.Add(Me.hiddenCutCapPlanList)
        Me.pMain.Controls.Add(Me.cutCapPlanDropDown)
        Me.pMain.Controls.Add(Me.btnUpdateWks)
        Me.pMain.Controls.Add(Me.Label22)
        Me.pMain.Controls.Add(Me.tbFri6Perc)
        Me.pMain.Controls.Add(Me.tbFri5Perc)
        Me.pMain.Controls.Add(Me.tbThu6Perc)
        Me.pMain.Controls.Add(Me.tbThu5Perc)
        Me.pMain.Controls.Add(Me.tbWed6Perc)
        Me.pMain.Controls.Add(Me.tbWed5Perc)
        Me.pMain.Controls.Add(Me.tbFri4Perc)
        Me.pMain.Controls.Add(Me.tbTue6Perc)
        Me.pMain.Controls.Add(Me.tbThu4Perc)
        Me.pMain.Controls.Add(Me.tbTue5Perc)
        Me.pMain.Controls.Add(Me.tbWed4Perc)
        Me.pMain.Controls.Add(Me.tbFri3Perc)
        Me.pMain.Controls.Add(Me.tbMon6Perc)
        Me.pMain.Controls.Add(Me.tbThu3Perc)
        Me.pMain.Controls.Add(Me.tbTue4Perc)
        Me.pMain.Controls.Add(Me.tbWed3Perc)
        Me.pMain.Controls.Add(Me.tbFri2Perc)
        Me.pMain.Controls.Add(Me.tbMon5Perc)
        Me.pMain.Controls.Add(Me.tbThu2Perc)
        Me.pMain.Controls.Add(Me.tbTue3Perc)
        Me.pMain.Controls.Add(Me.tbWed2Perc)
        Me.pMain.Controls.Add(Me.tbMon4Perc)
        Me.pMain.Controls.Add(Me.tbTue2Perc)
        Me.pMain.Controls.Add(Me.tbFri1Perc)
        Me.pMain.Controls.Add(Me.tbMon3Perc)
        Me.pMain.Controls.Add(Me.tbThu1Perc)
        Me.pMain.Controls.Add(Me.tbWed1Perc)
        Me.pMain.Controls.Add(Me.tbMon2Perc)
        Me.pMain.Controls.Add(Me.tbTue1Perc)
        Me.pMain.Controls.Add(Me.tbMon1Perc)
        Me.pMain.Controls.Add(Me.tbSelect)
        Me.pMain.Controls.Add(Me.rbS3)
        Me.pMain.Controls.Add(Me.btCalcParts)
        Me.pMain.Controls.Add(Me.tbFri6Cap)
        Me.pMain.Controls.Add(Me.tbFri5Cap)
        Me.pMain.Controls.Add(Me.tbThu6Cap)
        Me.pMain.Controls.Add(Me.tbThu5Cap)
        Me.pMain.Controls.Add(Me.tbWed6Cap)
        Me.pMain.Controls.Add(Me.tbWed5Cap)
        Me.pMain.Controls.Add(Me.tbFri4Cap)
        Me.pMain.Controls.Add(Me.tbTue6Cap)
        Me.pMain.Controls.Add(Me.tbThu4Cap)
        Me.pMain.Controls.Add(Me.tbTue5Cap)
        Me.pMain.Controls.Add(Me.tbWed4Cap)
        Me.pMain.Controls.Add(Me.tbFri3Cap)
        Me.pMain.Controls.Add(Me.tbMon6Cap)
        Me.pMain.Controls.Add(Me.tbthu3Cap)
        Me.pMain.Controls.Add(Me.tbTue4Cap)
        Me.pMain.Controls.Add(Me.tbWed3Cap)
        Me.pMain.Controls.Add(Me.tbFri2Cap)
        Me.pMain.Controls.Add(Me.tbMon5Cap)
        Me.pMain.Controls.Add(Me.tbThu2Cap)
        Me.pMain.Controls.Add(Me.tbTue3Cap)
        Me.pMain.Controls.Add(Me.tbWed2Cap)
        Me.pMain.Controls.Add(Me.tbFriCap)
        Me.pMain.Controls.Add(Me.tbMon4Cap)
        Me.pMain.Controls.Add(Me.tbThuCap)
        Me.pMain.Controls.Add(Me.tbTue2Cap)
        Me.pMain.Controls.Add(Me.tbWedCap)
        Me.pMain.Controls.Add(Me.tbFri1Cap)
        Me.pMain.Controls.Add(Me.tbMon3Cap)
        Me.pMain.Controls.Add(Me.tbThu1Cap)
        Me.pMain.Controls.Add(Me.tbTueCap)
        Me.pMain.Controls.Add(Me.tbWed1Cap)
        Me.pMain.Controls.Add(Me.tbMon2Cap)
        Me.pMain.Controls.Add(Me.tbTue1Cap)
        Me.pMain.Controls.Add(Me.tbMonCap)
        Me.pMain.Controls.Add(Me.tbMon1Cap)
        Me.pMain.Controls.Add(Me.tbFri6)
        Me.pMain.Controls.Add(Me.tbThu6)
        Me.pMain.Controls.Add(Me.tbWed6)
        Me.pMain.Controls.Add(Me.tbFri3)
        Me.pMain.Controls.Add(Me.tbThu3)
        Me.pMain.Controls.Add(Me.tbTue6)
        Me.pMain.Controls.Add(Me.tbWed3)
        Me.pMain.Controls.Add(Me.tbFri5)
        Me.pMain.Controls.Add(Me.tbThu5)
        Me.pMain.Controls.Add(Me.tbTue3)
        Me.pMain.Controls.Add(Me.tbWed5)
        Me.pMain.Controls.Add(Me.tbFri2)
        Me.pMain.Controls.Add(Me.tbMon6)
        Me.pMain.Controls.Add(Me.tbThu2)
        Me.pMain.Controls.Add(Me.tbTue5)
        Me.pMain.Controls.Add(Me.tbWed2)
        Me.pMain.Controls.Add(Me.tbFri4)
        Me.pMain.Controls.Add(Me.tbMon3)
        Me.pMain.Controls.Add(Me.tbThu4)
        Me.pMain.Controls.Add(Me.tbTue2)
        Me.pMain.Controls.Add(Me.tbWed4)
        Me.pMain.Controls.Add(Me.tbFri1)
        Me.pMain.Controls.Add(Me.tbMon5)
        Me.pMain.Controls.Add(Me.tbThu1)
        Me.pMain.Controls.Add(Me.tbTue4)
        Me.pMain.Controls.Add(Me.tbWed1)
        Me.pMain.Controls.Add(Me.tbFriError)
        Me.pMain.Controls.Add(Me.Label18)
        Me.pMain.Controls.Add(Me.tbMon2)
        Me.pMain.Controls.Add(Me.tbThuError)
        Me.pMain.Controls.Add(Me.Label15)
        Me.pMain.Controls.Add(Me.tbTue1)
        Me.pMain.Controls.Add(Me.tbWedError)
        Me.pMain.Controls.Add(Me.Label11)
        Me.pMain.Controls.Add(Me.Label17)
        Me.pMain.Controls.Add(Me.tbMon4)
        Me.pMain.Controls.Add(Me.Label14)
        Me.pMain.Controls.Add(Me.tbTueError)
        Me.pMain.Controls.Add(Me.Label9)
        Me.pMain.Controls.Add(Me.Label10)
        Me.pMain.Controls.Add(Me.tbMon1)
        Me.pMain.Controls.Add(Me.Label8)
        Me.pMain.Controls.Add(Me.tbMonError)
        Me.pMain.Controls.Add(Me.Label7)
        Me.pMain.Controls.Add(Me.Label21)
        Me.pMain.Controls.Add(Me.Label20)
        Me.pMain.Controls.Add(Me.Label6)
        Me.pMain.Controls.Add(Me.lvColorRank)
        Me.pMain.Controls.Add(Me.tbWeekCap)
        Me.pMain.Controls.Add(Me.btEqCap)
        Me.pMain.Controls.Add(Me.Label16)
        Me.pMain.Controls.Add(Me.Label3)
        Me.pMain.Controls.Add(Me.Label5)
        Me.pMain.Controls.Add(Me.Label13)
        Me.pMain.Controls.Add(Me.tbDailyCap)
        Me.pMain.Controls.Add(Me.Label12)
        Me.pMain.Controls.Add(Me.tbAvParts)
        Me.pMain.Controls.Add(Me.Label2)
        Me.pMain.Controls.Add(Me.Label23)
        Me.pMain.Controls.Add(Me.Label4)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(928, 564)
        Me.pMain.TabIndex = 30
        '
        'tbWeeksToPull
        '
        Me.tbWeeksToPull.BackColor = System.Drawing.Color.Honeydew
        Me.tbWeeksToPull.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWeeksToPull.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWeeksToPull.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbWeeksToPull.Location = New System.Drawing.Point(162, 529)
        Me.tbWeeksToPull.MaxLength = 20
        Me.tbWeeksToPull.Name = "tbWeeksToPull"
        Me.tbWeeksToPull.Size = New System.Drawing.Size(33, 21)
        Me.tbWeeksToPull.TabIndex = 0
        Me.tbWeeksToPull.TabStop = False
        Me.tbWeeksToPull.Text = "0"
        '
        'btEqRank
        '
        Me.btEqRank.BackColor = System.Drawing.Color.White
        Me.btEqRank.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btEqRank.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btEqRank.Location = New System.Drawing.Point(11, 503)
        Me.btEqRank.Name = "btEqRank"
        Me.btEqRank.Size = New System.Drawing.Size(266, 21)
        Me.btEqRank.TabIndex = 291
        Me.btEqRank.TabStop = False
        Me.btEqRank.Text = "Ranks Colours"
        Me.btEqRank.UseVisualStyleBackColor = False
        '
        'txtgroupcap
        '
        Me.txtgroupcap.BackColor = System.Drawing.Color.MistyRose
        Me.txtgroupcap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtgroupcap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtgroupcap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtgroupcap.Location = New System.Drawing.Point(560, 12)
        Me.txtgroupcap.MaxLength = 50
        Me.txtgroupcap.Name = "txtgroupcap"
        Me.txtgroupcap.Size = New System.Drawing.Size(78, 21)
        Me.txtgroupcap.TabIndex = 447
        Me.txtgroupcap.TabStop = False
        Me.txtgroupcap.Text = "0"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(502, 8)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(58, 24)
        Me.Label25.TabIndex = 446
        Me.Label25.Text = "Capacity"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'groupcombo
        '
        Me.groupcombo.Location = New System.Drawing.Point(369, 11)
        Me.groupcombo.Name = "groupcombo"
        Me.groupcombo.Properties.Appearance.BackColor = System.Drawing.Color.Honeydew
        Me.groupcombo.Properties.Appearance.Options.UseBackColor = True
        Me.groupcombo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.groupcombo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.groupcombo.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.groupcombo.Size = New System.Drawing.Size(127, 20)
        Me.groupcombo.TabIndex = 442
        '
        'hiddengroupdefault
        '
        Me.hiddengroupdefault.Location = New System.Drawing.Point(221, 254)
        Me.hiddengroupdefault.Name = "hiddengroupdefault"
        Me.hiddengroupdefault.Size = New System.Drawing.Size(125, 61)
        Me.hiddengroupdefault.TabIndex = 445
        Me.hiddengroupdefault.Visible = False
        '
        'hiddengroupidlist
        '
        Me.hiddengroupidlist.Location = New System.Drawing.Point(221, 321)
        Me.hiddengroupidlist.Name = "hiddengroupidlist"
        Me.hiddengroupidlist.Size = New System.Drawing.Size(125, 61)
        Me.hiddengroupidlist.TabIndex = 444
        Me.hiddengroupidlist.Visible = False
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(327, 8)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(58, 24)
        Me.Label19.TabIndex = 443
        Me.Label19.Text = "Group"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'hiddenCheckList
        '
        Me.hiddenCheckList.Location = New System.Drawing.Point(221, 388)
        Me.hiddenCheckList.Name = "hiddenCheckList"
        Me.hiddenCheckList.Size = New System.Drawing.Size(125, 61)
        Me.hiddenCheckList.TabIndex = 441
        Me.hiddenCheckList.Visible = False
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(644, 7)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(58, 24)
        Me.Label24.TabIndex = 440
        Me.Label24.Text = "Machine "
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'hiddenCutCapPlanList
        '
        Me.hiddenCutCapPlanList.Location = New System.Drawing.Point(221, 454)
        Me.hiddenCutCapPlanList.Name = "hiddenCutCapPlanList"
        Me.hiddenCutCapPlanList.Size = New System.Drawing.Size(125, 61)
        Me.hiddenCutCapPlanList.TabIndex = 439
        Me.hiddenCutCapPlanList.Visible = False
        '
        'cutCapPlanDropDown
        '
        Me.cutCapPlanDropDown.Location = New System.Drawing.Point(708, 10)
        Me.cutCapPlanDropDown.Name = "cutCapPlanDropDown"
        Me.cutCapPlanDropDown.Properties.Appearance.BackColor = System.Drawing.Color.Honeydew
        Me.cutCapPlanDropDown.Properties.Appearance.Options.UseBackColor = True
        Me.cutCapPlanDropDown.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.cutCapPlanDropDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cutCapPlanDropDown.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.cutCapPlanDropDown.Size = New System.Drawing.Size(165, 20)
        Me.cutCapPlanDropDown.TabIndex = 438
        '
        'btnUpdateWks
        '
        Me.btnUpdateWks.BackColor = System.Drawing.Color.White
        Me.btnUpdateWks.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdateWks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateWks.Location = New System.Drawing.Point(200, 529)
        Me.btnUpdateWks.Name = "btnUpdateWks"
        Me.btnUpdateWks.Size = New System.Drawing.Size(77, 25)
        Me.btnUpdateWks.TabIndex = 437
        Me.btnUpdateWks.TabStop = False
        Me.btnUpdateWks.Text = "Update"
        Me.btnUpdateWks.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Maroon
        Me.Label22.Location = New System.Drawing.Point(846, 2)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(50, 24)
        Me.Label22.TabIndex = 436
        Me.Label22.Text = "Specials"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label22.Visible = False
        '
        'tbFri6Perc
        '
        Me.tbFri6Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbFri6Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFri6Perc.Enabled = False
        Me.tbFri6Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFri6Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbFri6Perc.Location = New System.Drawing.Point(796, 530)
        Me.tbFri6Perc.MaxLength = 3
        Me.tbFri6Perc.Name = "tbFri6Perc"
        Me.tbFri6Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbFri6Perc.TabIndex = 35
        Me.tbFri6Perc.Text = "0"
        '
        'tbFri5Perc
        '
        Me.tbFri5Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbFri5Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFri5Perc.Enabled = False
        Me.tbFri5Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFri5Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbFri5Perc.Location = New System.Drawing.Point(796, 503)
        Me.tbFri5Perc.MaxLength = 3
        Me.tbFri5Perc.Name = "tbFri5Perc"
        Me.tbFri5Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbFri5Perc.TabIndex = 34
        Me.tbFri5Perc.Text = "0"
        '
        'tbThu6Perc
        '
        Me.tbThu6Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbThu6Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbThu6Perc.Enabled = False
        Me.tbThu6Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbThu6Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbThu6Perc.Location = New System.Drawing.Point(796, 428)
        Me.tbThu6Perc.MaxLength = 3
        Me.tbThu6Perc.Name = "tbThu6Perc"
        Me.tbThu6Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbThu6Perc.TabIndex = 29
        Me.tbThu6Perc.Text = "0"
        '
        'tbThu5Perc
        '
        Me.tbThu5Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbThu5Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbThu5Perc.Enabled = False
        Me.tbThu5Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbThu5Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbThu5Perc.Location = New System.Drawing.Point(796, 401)
        Me.tbThu5Perc.MaxLength = 3
        Me.tbThu5Perc.Name = "tbThu5Perc"
        Me.tbThu5Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbThu5Perc.TabIndex = 28
        Me.tbThu5Perc.Text = "0"
        '
        'tbWed6Perc
        '
        Me.tbWed6Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbWed6Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWed6Perc.Enabled = False
        Me.tbWed6Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWed6Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbWed6Perc.Location = New System.Drawing.Point(796, 326)
        Me.tbWed6Perc.MaxLength = 3
        Me.tbWed6Perc.Name = "tbWed6Perc"
        Me.tbWed6Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbWed6Perc.TabIndex = 23
        Me.tbWed6Perc.Text = "0"
        '
        'tbWed5Perc
        '
        Me.tbWed5Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbWed5Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWed5Perc.Enabled = False
        Me.tbWed5Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWed5Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbWed5Perc.Location = New System.Drawing.Point(796, 299)
        Me.tbWed5Perc.MaxLength = 3
        Me.tbWed5Perc.Name = "tbWed5Perc"
        Me.tbWed5Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbWed5Perc.TabIndex = 22
        Me.tbWed5Perc.Text = "0"
        '
        'tbFri4Perc
        '
        Me.tbFri4Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbFri4Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFri4Perc.Enabled = False
        Me.tbFri4Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFri4Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbFri4Perc.Location = New System.Drawing.Point(796, 476)
        Me.tbFri4Perc.MaxLength = 3
        Me.tbFri4Perc.Name = "tbFri4Perc"
        Me.tbFri4Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbFri4Perc.TabIndex = 33
        Me.tbFri4Perc.Text = "0"
        '
        'tbTue6Perc
        '
        Me.tbTue6Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbTue6Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTue6Perc.Enabled = False
        Me.tbTue6Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTue6Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbTue6Perc.Location = New System.Drawing.Point(796, 224)
        Me.tbTue6Perc.MaxLength = 3
        Me.tbTue6Perc.Name = "tbTue6Perc"
        Me.tbTue6Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbTue6Perc.TabIndex = 17
        Me.tbTue6Perc.Text = "0"
        '
        'tbThu4Perc
        '
        Me.tbThu4Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbThu4Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbThu4Perc.Enabled = False
        Me.tbThu4Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbThu4Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbThu4Perc.Location = New System.Drawing.Point(796, 374)
        Me.tbThu4Perc.MaxLength = 3
        Me.tbThu4Perc.Name = "tbThu4Perc"
        Me.tbThu4Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbThu4Perc.TabIndex = 27
        Me.tbThu4Perc.Text = "0"
        '
        'tbTue5Perc
        '
        Me.tbTue5Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbTue5Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTue5Perc.Enabled = False
        Me.tbTue5Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTue5Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbTue5Perc.Location = New System.Drawing.Point(796, 197)
        Me.tbTue5Perc.MaxLength = 3
        Me.tbTue5Perc.Name = "tbTue5Perc"
        Me.tbTue5Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbTue5Perc.TabIndex = 16
        Me.tbTue5Perc.Text = "0"
        '
        'tbWed4Perc
        '
        Me.tbWed4Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbWed4Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWed4Perc.Enabled = False
        Me.tbWed4Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWed4Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbWed4Perc.Location = New System.Drawing.Point(796, 272)
        Me.tbWed4Perc.MaxLength = 3
        Me.tbWed4Perc.Name = "tbWed4Perc"
        Me.tbWed4Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbWed4Perc.TabIndex = 21
        Me.tbWed4Perc.Text = "0"
        '
        'tbFri3Perc
        '
        Me.tbFri3Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbFri3Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFri3Perc.Enabled = False
        Me.tbFri3Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFri3Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbFri3Perc.Location = New System.Drawing.Point(492, 530)
        Me.tbFri3Perc.MaxLength = 3
        Me.tbFri3Perc.Name = "tbFri3Perc"
        Me.tbFri3Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbFri3Perc.TabIndex = 32
        Me.tbFri3Perc.Text = "0"
        '
        'tbMon6Perc
        '
        Me.tbMon6Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbMon6Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon6Perc.Enabled = False
        Me.tbMon6Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon6Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbMon6Perc.Location = New System.Drawing.Point(796, 122)
        Me.tbMon6Perc.MaxLength = 3
        Me.tbMon6Perc.Name = "tbMon6Perc"
        Me.tbMon6Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbMon6Perc.TabIndex = 11
        Me.tbMon6Perc.Text = "0"
        '
        'tbThu3Perc
        '
        Me.tbThu3Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbThu3Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbThu3Perc.Enabled = False
        Me.tbThu3Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbThu3Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbThu3Perc.Location = New System.Drawing.Point(492, 428)
        Me.tbThu3Perc.MaxLength = 3
        Me.tbThu3Perc.Name = "tbThu3Perc"
        Me.tbThu3Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbThu3Perc.TabIndex = 26
        Me.tbThu3Perc.Text = "0"
        '
        'tbTue4Perc
        '
        Me.tbTue4Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbTue4Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTue4Perc.Enabled = False
        Me.tbTue4Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTue4Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbTue4Perc.Location = New System.Drawing.Point(796, 170)
        Me.tbTue4Perc.MaxLength = 3
        Me.tbTue4Perc.Name = "tbTue4Perc"
        Me.tbTue4Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbTue4Perc.TabIndex = 15
        Me.tbTue4Perc.Text = "0"
        '
        'tbWed3Perc
        '
        Me.tbWed3Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbWed3Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWed3Perc.Enabled = False
        Me.tbWed3Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWed3Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbWed3Perc.Location = New System.Drawing.Point(492, 326)
        Me.tbWed3Perc.MaxLength = 3
        Me.tbWed3Perc.Name = "tbWed3Perc"
        Me.tbWed3Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbWed3Perc.TabIndex = 20
        Me.tbWed3Perc.Text = "0"
        '
        'tbFri2Perc
        '
        Me.tbFri2Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbFri2Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFri2Perc.Enabled = False
        Me.tbFri2Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFri2Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbFri2Perc.Location = New System.Drawing.Point(492, 503)
        Me.tbFri2Perc.MaxLength = 3
        Me.tbFri2Perc.Name = "tbFri2Perc"
        Me.tbFri2Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbFri2Perc.TabIndex = 31
        Me.tbFri2Perc.Text = "0"
        '
        'tbMon5Perc
        '
        Me.tbMon5Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbMon5Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon5Perc.Enabled = False
        Me.tbMon5Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon5Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbMon5Perc.Location = New System.Drawing.Point(796, 95)
        Me.tbMon5Perc.MaxLength = 3
        Me.tbMon5Perc.Name = "tbMon5Perc"
        Me.tbMon5Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbMon5Perc.TabIndex = 10
        Me.tbMon5Perc.Text = "0"
        '
        'tbThu2Perc
        '
        Me.tbThu2Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbThu2Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbThu2Perc.Enabled = False
        Me.tbThu2Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbThu2Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbThu2Perc.Location = New System.Drawing.Point(492, 401)
        Me.tbThu2Perc.MaxLength = 3
        Me.tbThu2Perc.Name = "tbThu2Perc"
        Me.tbThu2Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbThu2Perc.TabIndex = 25
        Me.tbThu2Perc.Text = "0"
        '
        'tbTue3Perc
        '
        Me.tbTue3Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbTue3Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTue3Perc.Enabled = False
        Me.tbTue3Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTue3Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbTue3Perc.Location = New System.Drawing.Point(492, 224)
        Me.tbTue3Perc.MaxLength = 3
        Me.tbTue3Perc.Name = "tbTue3Perc"
        Me.tbTue3Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbTue3Perc.TabIndex = 14
        Me.tbTue3Perc.Text = "0"
        '
        'tbWed2Perc
        '
        Me.tbWed2Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbWed2Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWed2Perc.Enabled = False
        Me.tbWed2Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWed2Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbWed2Perc.Location = New System.Drawing.Point(492, 299)
        Me.tbWed2Perc.MaxLength = 3
        Me.tbWed2Perc.Name = "tbWed2Perc"
        Me.tbWed2Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbWed2Perc.TabIndex = 19
        Me.tbWed2Perc.Text = "0"
        '
        'tbMon4Perc
        '
        Me.tbMon4Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbMon4Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon4Perc.Enabled = False
        Me.tbMon4Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon4Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbMon4Perc.Location = New System.Drawing.Point(796, 68)
        Me.tbMon4Perc.MaxLength = 3
        Me.tbMon4Perc.Name = "tbMon4Perc"
        Me.tbMon4Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbMon4Perc.TabIndex = 9
        Me.tbMon4Perc.Text = "0"
        '
        'tbTue2Perc
        '
        Me.tbTue2Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbTue2Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTue2Perc.Enabled = False
        Me.tbTue2Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTue2Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbTue2Perc.Location = New System.Drawing.Point(492, 197)
        Me.tbTue2Perc.MaxLength = 3
        Me.tbTue2Perc.Name = "tbTue2Perc"
        Me.tbTue2Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbTue2Perc.TabIndex = 13
        Me.tbTue2Perc.Text = "0"
        '
        'tbFri1Perc
        '
        Me.tbFri1Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbFri1Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFri1Perc.Enabled = False
        Me.tbFri1Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFri1Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbFri1Perc.Location = New System.Drawing.Point(492, 476)
        Me.tbFri1Perc.MaxLength = 3
        Me.tbFri1Perc.Name = "tbFri1Perc"
        Me.tbFri1Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbFri1Perc.TabIndex = 30
        Me.tbFri1Perc.Text = "0"
        '
        'tbMon3Perc
        '
        Me.tbMon3Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbMon3Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon3Perc.Enabled = False
        Me.tbMon3Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon3Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbMon3Perc.Location = New System.Drawing.Point(492, 122)
        Me.tbMon3Perc.MaxLength = 3
        Me.tbMon3Perc.Name = "tbMon3Perc"
        Me.tbMon3Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbMon3Perc.TabIndex = 8
        Me.tbMon3Perc.Text = "0"
        '
        'tbThu1Perc
        '
        Me.tbThu1Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbThu1Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbThu1Perc.Enabled = False
        Me.tbThu1Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbThu1Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbThu1Perc.Location = New System.Drawing.Point(492, 374)
        Me.tbThu1Perc.MaxLength = 3
        Me.tbThu1Perc.Name = "tbThu1Perc"
        Me.tbThu1Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbThu1Perc.TabIndex = 24
        Me.tbThu1Perc.Text = "0"
        '
        'tbWed1Perc
        '
        Me.tbWed1Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbWed1Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWed1Perc.Enabled = False
        Me.tbWed1Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWed1Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbWed1Perc.Location = New System.Drawing.Point(492, 272)
        Me.tbWed1Perc.MaxLength = 3
        Me.tbWed1Perc.Name = "tbWed1Perc"
        Me.tbWed1Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbWed1Perc.TabIndex = 18
        Me.tbWed1Perc.Text = "0"
        '
        'tbMon2Perc
        '
        Me.tbMon2Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbMon2Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon2Perc.Enabled = False
        Me.tbMon2Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon2Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbMon2Perc.Location = New System.Drawing.Point(492, 95)
        Me.tbMon2Perc.MaxLength = 3
        Me.tbMon2Perc.Name = "tbMon2Perc"
        Me.tbMon2Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbMon2Perc.TabIndex = 7
        Me.tbMon2Perc.Text = "0"
        '
        'tbTue1Perc
        '
        Me.tbTue1Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbTue1Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTue1Perc.Enabled = False
        Me.tbTue1Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTue1Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbTue1Perc.Location = New System.Drawing.Point(492, 170)
        Me.tbTue1Perc.MaxLength = 3
        Me.tbTue1Perc.Name = "tbTue1Perc"
        Me.tbTue1Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbTue1Perc.TabIndex = 12
        Me.tbTue1Perc.Text = "0"
        '
        'tbMon1Perc
        '
        Me.tbMon1Perc.BackColor = System.Drawing.Color.Honeydew
        Me.tbMon1Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon1Perc.Enabled = False
        Me.tbMon1Perc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon1Perc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbMon1Perc.Location = New System.Drawing.Point(492, 68)
        Me.tbMon1Perc.MaxLength = 3
        Me.tbMon1Perc.Name = "tbMon1Perc"
        Me.tbMon1Perc.Size = New System.Drawing.Size(49, 21)
        Me.tbMon1Perc.TabIndex = 6
        Me.tbMon1Perc.Text = "0"
        '
        'tbSelect
        '
        Me.tbSelect.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.tbSelect.Alignment = System.Windows.Forms.ListViewAlignment.Left
        Me.tbSelect.BackColor = System.Drawing.Color.Black
        Me.tbSelect.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.tbSelect.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSelect.FullRowSelect = True
        Me.tbSelect.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.tbSelect.HotTracking = True
        Me.tbSelect.HoverSelection = True
        Me.tbSelect.Location = New System.Drawing.Point(26, 421)
        Me.tbSelect.MultiSelect = False
        Me.tbSelect.Name = "tbSelect"
        Me.tbSelect.Size = New System.Drawing.Size(157, 75)
        Me.tbSelect.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.tbSelect.TabIndex = 435
        Me.tbSelect.TabStop = False
        Me.tbSelect.UseCompatibleStateImageBehavior = False
        Me.tbSelect.View = System.Windows.Forms.View.Details
        Me.tbSelect.Visible = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 140
        '
        'rbS3
        '
        Me.rbS3.AutoSize = True
        Me.rbS3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbS3.ForeColor = System.Drawing.Color.Maroon
        Me.rbS3.Location = New System.Drawing.Point(754, 11)
        Me.rbS3.Name = "rbS3"
        Me.rbS3.Size = New System.Drawing.Size(99, 18)
        Me.rbS3.TabIndex = 434
        Me.rbS3.Text = "Schelling 3*"
        Me.rbS3.UseVisualStyleBackColor = True
        Me.rbS3.Visible = False
        '
        'btCalcParts
        '
        Me.btCalcParts.BackColor = System.Drawing.Color.White
        Me.btCalcParts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCalcParts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCalcParts.Image = CType(resources.GetObject("btCalcParts.Image"), System.Drawing.Image)
        Me.btCalcParts.Location = New System.Drawing.Point(255, 74)
        Me.btCalcParts.Name = "btCalcParts"
        Me.btCalcParts.Size = New System.Drawing.Size(22, 21)
        Me.btCalcParts.TabIndex = 431
        Me.btCalcParts.TabStop = False
        Me.btCalcParts.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btCalcParts.UseVisualStyleBackColor = False
        '
        'tbFri6Cap
        '
        Me.tbFri6Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbFri6Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFri6Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFri6Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbFri6Cap.Location = New System.Drawing.Point(864, 529)
        Me.tbFri6Cap.MaxLength = 3
        Me.tbFri6Cap.Name = "tbFri6Cap"
        Me.tbFri6Cap.ReadOnly = True
        Me.tbFri6Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbFri6Cap.TabIndex = 404
        Me.tbFri6Cap.TabStop = False
        Me.tbFri6Cap.Text = "0"
        '
        'tbFri5Cap
        '
        Me.tbFri5Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbFri5Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFri5Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFri5Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbFri5Cap.Location = New System.Drawing.Point(864, 502)
        Me.tbFri5Cap.MaxLength = 3
        Me.tbFri5Cap.Name = "tbFri5Cap"
        Me.tbFri5Cap.ReadOnly = True
        Me.tbFri5Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbFri5Cap.TabIndex = 405
        Me.tbFri5Cap.TabStop = False
        Me.tbFri5Cap.Text = "0"
        '
        'tbThu6Cap
        '
        Me.tbThu6Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbThu6Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbThu6Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbThu6Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbThu6Cap.Location = New System.Drawing.Point(864, 427)
        Me.tbThu6Cap.MaxLength = 3
        Me.tbThu6Cap.Name = "tbThu6Cap"
        Me.tbThu6Cap.ReadOnly = True
        Me.tbThu6Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbThu6Cap.TabIndex = 402
        Me.tbThu6Cap.TabStop = False
        Me.tbThu6Cap.Text = "0"
        '
        'tbThu5Cap
        '
        Me.tbThu5Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbThu5Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbThu5Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbThu5Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbThu5Cap.Location = New System.Drawing.Point(864, 400)
        Me.tbThu5Cap.MaxLength = 3
        Me.tbThu5Cap.Name = "tbThu5Cap"
        Me.tbThu5Cap.ReadOnly = True
        Me.tbThu5Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbThu5Cap.TabIndex = 403
        Me.tbThu5Cap.TabStop = False
        Me.tbThu5Cap.Text = "0"
        '
        'tbWed6Cap
        '
        Me.tbWed6Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbWed6Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWed6Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWed6Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbWed6Cap.Location = New System.Drawing.Point(864, 325)
        Me.tbWed6Cap.MaxLength = 3
        Me.tbWed6Cap.Name = "tbWed6Cap"
        Me.tbWed6Cap.ReadOnly = True
        Me.tbWed6Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbWed6Cap.TabIndex = 408
        Me.tbWed6Cap.TabStop = False
        Me.tbWed6Cap.Text = "0"
        '
        'tbWed5Cap
        '
        Me.tbWed5Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbWed5Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWed5Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWed5Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbWed5Cap.Location = New System.Drawing.Point(864, 298)
        Me.tbWed5Cap.MaxLength = 3
        Me.tbWed5Cap.Name = "tbWed5Cap"
        Me.tbWed5Cap.ReadOnly = True
        Me.tbWed5Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbWed5Cap.TabIndex = 409
        Me.tbWed5Cap.TabStop = False
        Me.tbWed5Cap.Text = "0"
        '
        'tbFri4Cap
        '
        Me.tbFri4Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbFri4Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFri4Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFri4Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbFri4Cap.Location = New System.Drawing.Point(864, 475)
        Me.tbFri4Cap.MaxLength = 3
        Me.tbFri4Cap.Name = "tbFri4Cap"
        Me.tbFri4Cap.ReadOnly = True
        Me.tbFri4Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbFri4Cap.TabIndex = 406
        Me.tbFri4Cap.TabStop = False
        Me.tbFri4Cap.Text = "0"
        '
        'tbTue6Cap
        '
        Me.tbTue6Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbTue6Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTue6Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTue6Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbTue6Cap.Location = New System.Drawing.Point(864, 223)
        Me.tbTue6Cap.MaxLength = 3
        Me.tbTue6Cap.Name = "tbTue6Cap"
        Me.tbTue6Cap.ReadOnly = True
        Me.tbTue6Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbTue6Cap.TabIndex = 407
        Me.tbTue6Cap.TabStop = False
        Me.tbTue6Cap.Text = "0"
        '
        'tbThu4Cap
        '
        Me.tbThu4Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbThu4Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbThu4Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbThu4Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbThu4Cap.Location = New System.Drawing.Point(864, 373)
        Me.tbThu4Cap.MaxLength = 3
        Me.tbThu4Cap.Name = "tbThu4Cap"
        Me.tbThu4Cap.ReadOnly = True
        Me.tbThu4Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbThu4Cap.TabIndex = 401
        Me.tbThu4Cap.TabStop = False
        Me.tbThu4Cap.Text = "0"
        '
        'tbTue5Cap
        '
        Me.tbTue5Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbTue5Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTue5Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTue5Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbTue5Cap.Location = New System.Drawing.Point(864, 196)
        Me.tbTue5Cap.MaxLength = 3
        Me.tbTue5Cap.Name = "tbTue5Cap"
        Me.tbTue5Cap.ReadOnly = True
        Me.tbTue5Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbTue5Cap.TabIndex = 393
        Me.tbTue5Cap.TabStop = False
        Me.tbTue5Cap.Text = "0"
        '
        'tbWed4Cap
        '
        Me.tbWed4Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbWed4Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWed4Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWed4Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbWed4Cap.Location = New System.Drawing.Point(864, 271)
        Me.tbWed4Cap.MaxLength = 3
        Me.tbWed4Cap.Name = "tbWed4Cap"
        Me.tbWed4Cap.ReadOnly = True
        Me.tbWed4Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbWed4Cap.TabIndex = 395
        Me.tbWed4Cap.TabStop = False
        Me.tbWed4Cap.Text = "0"
        '
        'tbFri3Cap
        '
        Me.tbFri3Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbFri3Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFri3Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFri3Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbFri3Cap.Location = New System.Drawing.Point(560, 529)
        Me.tbFri3Cap.MaxLength = 3
        Me.tbFri3Cap.Name = "tbFri3Cap"
        Me.tbFri3Cap.ReadOnly = True
        Me.tbFri3Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbFri3Cap.TabIndex = 396
        Me.tbFri3Cap.TabStop = False
        Me.tbFri3Cap.Text = "0"
        '
        'tbMon6Cap
        '
        Me.tbMon6Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbMon6Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon6Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon6Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbMon6Cap.Location = New System.Drawing.Point(864, 121)
        Me.tbMon6Cap.MaxLength = 3
        Me.tbMon6Cap.Name = "tbMon6Cap"
        Me.tbMon6Cap.ReadOnly = True
        Me.tbMon6Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbMon6Cap.TabIndex = 394
        Me.tbMon6Cap.TabStop = False
        Me.tbMon6Cap.Text = "0"
        '
        'tbthu3Cap
        '
        Me.tbthu3Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbthu3Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbthu3Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbthu3Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbthu3Cap.Location = New System.Drawing.Point(560, 427)
        Me.tbthu3Cap.MaxLength = 3
        Me.tbthu3Cap.Name = "tbthu3Cap"
        Me.tbthu3Cap.ReadOnly = True
        Me.tbthu3Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbthu3Cap.TabIndex = 399
        Me.tbthu3Cap.TabStop = False
        Me.tbthu3Cap.Text = "0"
        '
        'tbTue4Cap
        '
        Me.tbTue4Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbTue4Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTue4Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTue4Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbTue4Cap.Location = New System.Drawing.Point(864, 169)
        Me.tbTue4Cap.MaxLength = 3
        Me.tbTue4Cap.Name = "tbTue4Cap"
        Me.tbTue4Cap.ReadOnly = True
        Me.tbTue4Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbTue4Cap.TabIndex = 400
        Me.tbTue4Cap.TabStop = False
        Me.tbTue4Cap.Text = "0"
        '
        'tbWed3Cap
        '
        Me.tbWed3Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbWed3Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWed3Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWed3Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbWed3Cap.Location = New System.Drawing.Point(560, 325)
        Me.tbWed3Cap.MaxLength = 3
        Me.tbWed3Cap.Name = "tbWed3Cap"
        Me.tbWed3Cap.ReadOnly = True
        Me.tbWed3Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbWed3Cap.TabIndex = 397
        Me.tbWed3Cap.TabStop = False
        Me.tbWed3Cap.Text = "0"
        '
        'tbFri2Cap
        '
        Me.tbFri2Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbFri2Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFri2Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFri2Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbFri2Cap.Location = New System.Drawing.Point(560, 502)
        Me.tbFri2Cap.MaxLength = 3
        Me.tbFri2Cap.Name = "tbFri2Cap"
        Me.tbFri2Cap.ReadOnly = True
        Me.tbFri2Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbFri2Cap.TabIndex = 398
        Me.tbFri2Cap.TabStop = False
        Me.tbFri2Cap.Text = "0"
        '
        'tbMon5Cap
        '
        Me.tbMon5Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbMon5Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon5Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon5Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbMon5Cap.Location = New System.Drawing.Point(864, 94)
        Me.tbMon5Cap.MaxLength = 3
        Me.tbMon5Cap.Name = "tbMon5Cap"
        Me.tbMon5Cap.ReadOnly = True
        Me.tbMon5Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbMon5Cap.TabIndex = 410
        Me.tbMon5Cap.TabStop = False
        Me.tbMon5Cap.Text = "0"
        '
        'tbThu2Cap
        '
        Me.tbThu2Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbThu2Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbThu2Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbThu2Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbThu2Cap.Location = New System.Drawing.Point(560, 400)
        Me.tbThu2Cap.MaxLength = 3
        Me.tbThu2Cap.Name = "tbThu2Cap"
        Me.tbThu2Cap.ReadOnly = True
        Me.tbThu2Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbThu2Cap.TabIndex = 422
        Me.tbThu2Cap.TabStop = False
        Me.tbThu2Cap.Text = "0"
        '
        'tbTue3Cap
        '
        Me.tbTue3Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbTue3Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTue3Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTue3Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbTue3Cap.Location = New System.Drawing.Point(560, 223)
        Me.tbTue3Cap.MaxLength = 3
        Me.tbTue3Cap.Name = "tbTue3Cap"
        Me.tbTue3Cap.ReadOnly = True
        Me.tbTue3Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbTue3Cap.TabIndex = 423
        Me.tbTue3Cap.TabStop = False
        Me.tbTue3Cap.Text = "0"
        '
        'tbWed2Cap
        '
        Me.tbWed2Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbWed2Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWed2Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWed2Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbWed2Cap.Location = New System.Drawing.Point(560, 298)
        Me.tbWed2Cap.MaxLength = 3
        Me.tbWed2Cap.Name = "tbWed2Cap"
        Me.tbWed2Cap.ReadOnly = True
        Me.tbWed2Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbWed2Cap.TabIndex = 420
        Me.tbWed2Cap.TabStop = False
        Me.tbWed2Cap.Text = "0"
        '
        'tbFriCap
        '
        Me.tbFriCap.BackColor = System.Drawing.Color.Honeydew
        Me.tbFriCap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFriCap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFriCap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbFriCap.Location = New System.Drawing.Point(849, 451)
        Me.tbFriCap.MaxLength = 3
        Me.tbFriCap.Name = "tbFriCap"
        Me.tbFriCap.Size = New System.Drawing.Size(66, 21)
        Me.tbFriCap.TabIndex = 5
        Me.tbFriCap.Text = "0"
        '
        'tbMon4Cap
        '
        Me.tbMon4Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbMon4Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon4Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon4Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbMon4Cap.Location = New System.Drawing.Point(864, 67)
        Me.tbMon4Cap.MaxLength = 3
        Me.tbMon4Cap.Name = "tbMon4Cap"
        Me.tbMon4Cap.ReadOnly = True
        Me.tbMon4Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbMon4Cap.TabIndex = 426
        Me.tbMon4Cap.TabStop = False
        Me.tbMon4Cap.Text = "0"
        '
        'tbThuCap
        '
        Me.tbThuCap.BackColor = System.Drawing.Color.Honeydew
        Me.tbThuCap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbThuCap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbThuCap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbThuCap.Location = New System.Drawing.Point(847, 349)
        Me.tbThuCap.MaxLength = 3
        Me.tbThuCap.Name = "tbThuCap"
        Me.tbThuCap.Size = New System.Drawing.Size(66, 21)
        Me.tbThuCap.TabIndex = 4
        Me.tbThuCap.Text = "0"
        '
        'tbTue2Cap
        '
        Me.tbTue2Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbTue2Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTue2Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTue2Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbTue2Cap.Location = New System.Drawing.Point(560, 196)
        Me.tbTue2Cap.MaxLength = 3
        Me.tbTue2Cap.Name = "tbTue2Cap"
        Me.tbTue2Cap.ReadOnly = True
        Me.tbTue2Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbTue2Cap.TabIndex = 424
        Me.tbTue2Cap.TabStop = False
        Me.tbTue2Cap.Text = "0"
        '
        'tbWedCap
        '
        Me.tbWedCap.BackColor = System.Drawing.Color.Honeydew
        Me.tbWedCap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWedCap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWedCap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbWedCap.Location = New System.Drawing.Point(847, 247)
        Me.tbWedCap.MaxLength = 3
        Me.tbWedCap.Name = "tbWedCap"
        Me.tbWedCap.Size = New System.Drawing.Size(66, 21)
        Me.tbWedCap.TabIndex = 3
        Me.tbWedCap.Text = "0"
        '
        'tbFri1Cap
        '
        Me.tbFri1Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbFri1Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFri1Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFri1Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbFri1Cap.Location = New System.Drawing.Point(560, 475)
        Me.tbFri1Cap.MaxLength = 3
        Me.tbFri1Cap.Name = "tbFri1Cap"
        Me.tbFri1Cap.ReadOnly = True
        Me.tbFri1Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbFri1Cap.TabIndex = 419
        Me.tbFri1Cap.TabStop = False
        Me.tbFri1Cap.Text = "0"
        '
        'tbMon3Cap
        '
        Me.tbMon3Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbMon3Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon3Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon3Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbMon3Cap.Location = New System.Drawing.Point(560, 121)
        Me.tbMon3Cap.MaxLength = 3
        Me.tbMon3Cap.Name = "tbMon3Cap"
        Me.tbMon3Cap.ReadOnly = True
        Me.tbMon3Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbMon3Cap.TabIndex = 413
        Me.tbMon3Cap.TabStop = False
        Me.tbMon3Cap.Text = "0"
        '
        'tbThu1Cap
        '
        Me.tbThu1Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbThu1Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbThu1Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbThu1Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbThu1Cap.Location = New System.Drawing.Point(560, 373)
        Me.tbThu1Cap.MaxLength = 3
        Me.tbThu1Cap.Name = "tbThu1Cap"
        Me.tbThu1Cap.ReadOnly = True
        Me.tbThu1Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbThu1Cap.TabIndex = 414
        Me.tbThu1Cap.TabStop = False
        Me.tbThu1Cap.Text = "0"
        '
        'tbTueCap
        '
        Me.tbTueCap.BackColor = System.Drawing.Color.Honeydew
        Me.tbTueCap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTueCap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTueCap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbTueCap.Location = New System.Drawing.Point(847, 145)
        Me.tbTueCap.MaxLength = 3
        Me.tbTueCap.Name = "tbTueCap"
        Me.tbTueCap.Size = New System.Drawing.Size(66, 21)
        Me.tbTueCap.TabIndex = 2
        Me.tbTueCap.Text = "0"
        '
        'tbWed1Cap
        '
        Me.tbWed1Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbWed1Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWed1Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWed1Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbWed1Cap.Location = New System.Drawing.Point(560, 271)
        Me.tbWed1Cap.MaxLength = 3
        Me.tbWed1Cap.Name = "tbWed1Cap"
        Me.tbWed1Cap.ReadOnly = True
        Me.tbWed1Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbWed1Cap.TabIndex = 412
        Me.tbWed1Cap.TabStop = False
        Me.tbWed1Cap.Text = "0"
        '
        'tbMon2Cap
        '
        Me.tbMon2Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbMon2Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon2Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon2Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbMon2Cap.Location = New System.Drawing.Point(560, 94)
        Me.tbMon2Cap.MaxLength = 3
        Me.tbMon2Cap.Name = "tbMon2Cap"
        Me.tbMon2Cap.ReadOnly = True
        Me.tbMon2Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbMon2Cap.TabIndex = 417
        Me.tbMon2Cap.TabStop = False
        Me.tbMon2Cap.Text = "0"
        '
        'tbTue1Cap
        '
        Me.tbTue1Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbTue1Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTue1Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTue1Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbTue1Cap.Location = New System.Drawing.Point(560, 169)
        Me.tbTue1Cap.MaxLength = 3
        Me.tbTue1Cap.Name = "tbTue1Cap"
        Me.tbTue1Cap.ReadOnly = True
        Me.tbTue1Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbTue1Cap.TabIndex = 418
        Me.tbTue1Cap.TabStop = False
        Me.tbTue1Cap.Text = "0"
        '
        'tbMonCap
        '
        Me.tbMonCap.BackColor = System.Drawing.Color.Honeydew
        Me.tbMonCap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMonCap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMonCap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbMonCap.Location = New System.Drawing.Point(847, 42)
        Me.tbMonCap.MaxLength = 3
        Me.tbMonCap.Name = "tbMonCap"
        Me.tbMonCap.Size = New System.Drawing.Size(66, 21)
        Me.tbMonCap.TabIndex = 1
        Me.tbMonCap.Text = "0"
        '
        'tbMon1Cap
        '
        Me.tbMon1Cap.BackColor = System.Drawing.Color.MistyRose
        Me.tbMon1Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon1Cap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon1Cap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbMon1Cap.Location = New System.Drawing.Point(560, 67)
        Me.tbMon1Cap.MaxLength = 3
        Me.tbMon1Cap.Name = "tbMon1Cap"
        Me.tbMon1Cap.ReadOnly = True
        Me.tbMon1Cap.Size = New System.Drawing.Size(49, 21)
        Me.tbMon1Cap.TabIndex = 416
        Me.tbMon1Cap.TabStop = False
        Me.tbMon1Cap.Text = "0"
        '
        'tbFri6
        '
        Me.tbFri6.AllowDrop = True
        Me.tbFri6.BackColor = System.Drawing.Color.Black
        Me.tbFri6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFri6.ContextMenuStrip = Me.cmBlank
        Me.tbFri6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFri6.ForeColor = System.Drawing.Color.Navy
        Me.tbFri6.Location = New System.Drawing.Point(615, 529)
        Me.tbFri6.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbFri6.MaxLength = 20
        Me.tbFri6.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbFri6.Name = "tbFri6"
        Me.tbFri6.ReadOnly = True
        Me.tbFri6.Size = New System.Drawing.Size(157, 21)
        Me.tbFri6.TabIndex = 313
        Me.tbFri6.TabStop = False
        Me.tbFri6.Text = "Empty"
        Me.tbFri6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmBlank
        '
        Me.cmBlank.Name = "cmBlank"
        Me.cmBlank.Size = New System.Drawing.Size(61, 4)
        '
        'tbThu6
        '
        Me.tbThu6.AllowDrop = True
        Me.tbThu6.BackColor = System.Drawing.Color.Black
        Me.tbThu6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbThu6.ContextMenuStrip = Me.cmBlank
        Me.tbThu6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbThu6.ForeColor = System.Drawing.Color.Navy
        Me.tbThu6.Location = New System.Drawing.Point(615, 427)
        Me.tbThu6.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbThu6.MaxLength = 20
        Me.tbThu6.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbThu6.Name = "tbThu6"
        Me.tbThu6.ReadOnly = True
        Me.tbThu6.Size = New System.Drawing.Size(157, 21)
        Me.tbThu6.TabIndex = 312
        Me.tbThu6.TabStop = False
        Me.tbThu6.Text = "Empty"
        Me.tbThu6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbWed6
        '
        Me.tbWed6.AllowDrop = True
        Me.tbWed6.BackColor = System.Drawing.Color.Black
        Me.tbWed6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWed6.ContextMenuStrip = Me.cmBlank
        Me.tbWed6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWed6.ForeColor = System.Drawing.Color.Navy
        Me.tbWed6.Location = New System.Drawing.Point(615, 325)
        Me.tbWed6.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbWed6.MaxLength = 20
        Me.tbWed6.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbWed6.Name = "tbWed6"
        Me.tbWed6.ReadOnly = True
        Me.tbWed6.Size = New System.Drawing.Size(157, 21)
        Me.tbWed6.TabIndex = 311
        Me.tbWed6.TabStop = False
        Me.tbWed6.Text = "Empty"
        Me.tbWed6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbFri3
        '
        Me.tbFri3.AllowDrop = True
        Me.tbFri3.BackColor = System.Drawing.Color.Black
        Me.tbFri3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFri3.ContextMenuStrip = Me.cmBlank
        Me.tbFri3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFri3.ForeColor = System.Drawing.Color.Navy
        Me.tbFri3.Location = New System.Drawing.Point(311, 529)
        Me.tbFri3.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbFri3.MaxLength = 20
        Me.tbFri3.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbFri3.Name = "tbFri3"
        Me.tbFri3.ReadOnly = True
        Me.tbFri3.Size = New System.Drawing.Size(157, 21)
        Me.tbFri3.TabIndex = 314
        Me.tbFri3.TabStop = False
        Me.tbFri3.Text = "Empty"
        Me.tbFri3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbThu3
        '
        Me.tbThu3.AllowDrop = True
        Me.tbThu3.BackColor = System.Drawing.Color.Black
        Me.tbThu3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbThu3.ContextMenuStrip = Me.cmBlank
        Me.tbThu3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbThu3.ForeColor = System.Drawing.Color.Navy
        Me.tbThu3.Location = New System.Drawing.Point(311, 427)
        Me.tbThu3.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbThu3.MaxLength = 20
        Me.tbThu3.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbThu3.Name = "tbThu3"
        Me.tbThu3.ReadOnly = True
        Me.tbThu3.Size = New System.Drawing.Size(157, 21)
        Me.tbThu3.TabIndex = 317
        Me.tbThu3.TabStop = False
        Me.tbThu3.Text = "Empty"
        Me.tbThu3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbTue6
        '
        Me.tbTue6.AllowDrop = True
        Me.tbTue6.BackColor = System.Drawing.Color.Black
        Me.tbTue6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTue6.ContextMenuStrip = Me.cmBlank
        Me.tbTue6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTue6.ForeColor = System.Drawing.Color.Navy
        Me.tbTue6.Location = New System.Drawing.Point(615, 223)
        Me.tbTue6.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbTue6.MaxLength = 20
        Me.tbTue6.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbTue6.Name = "tbTue6"
        Me.tbTue6.ReadOnly = True
        Me.tbTue6.Size = New System.Drawing.Size(157, 21)
        Me.tbTue6.TabIndex = 316
        Me.tbTue6.TabStop = False
        Me.tbTue6.Text = "Empty"
        Me.tbTue6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbWed3
        '
        Me.tbWed3.AllowDrop = True
        Me.tbWed3.BackColor = System.Drawing.Color.Black
        Me.tbWed3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWed3.ContextMenuStrip = Me.cmBlank
        Me.tbWed3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWed3.ForeColor = System.Drawing.Color.Navy
        Me.tbWed3.Location = New System.Drawing.Point(311, 325)
        Me.tbWed3.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbWed3.MaxLength = 20
        Me.tbWed3.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbWed3.Name = "tbWed3"
        Me.tbWed3.ReadOnly = True
        Me.tbWed3.Size = New System.Drawing.Size(157, 21)
        Me.tbWed3.TabIndex = 315
        Me.tbWed3.TabStop = False
        Me.tbWed3.Text = "Empty"
        Me.tbWed3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbFri5
        '
        Me.tbFri5.AllowDrop = True
        Me.tbFri5.BackColor = System.Drawing.Color.Black
        Me.tbFri5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFri5.ContextMenuStrip = Me.cmBlank
        Me.tbFri5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFri5.ForeColor = System.Drawing.Color.Navy
        Me.tbFri5.Location = New System.Drawing.Point(615, 502)
        Me.tbFri5.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbFri5.MaxLength = 20
        Me.tbFri5.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbFri5.Name = "tbFri5"
        Me.tbFri5.ReadOnly = True
        Me.tbFri5.Size = New System.Drawing.Size(157, 21)
        Me.tbFri5.TabIndex = 310
        Me.tbFri5.TabStop = False
        Me.tbFri5.Text = "Empty"
        Me.tbFri5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbThu5
        '
        Me.tbThu5.AllowDrop = True
        Me.tbThu5.BackColor = System.Drawing.Color.Black
        Me.tbThu5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbThu5.ContextMenuStrip = Me.cmBlank
        Me.tbThu5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbThu5.ForeColor = System.Drawing.Color.Navy
        Me.tbThu5.Location = New System.Drawing.Point(615, 400)
        Me.tbThu5.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbThu5.MaxLength = 20
        Me.tbThu5.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbThu5.Name = "tbThu5"
        Me.tbThu5.ReadOnly = True
        Me.tbThu5.Size = New System.Drawing.Size(157, 21)
        Me.tbThu5.TabIndex = 303
        Me.tbThu5.TabStop = False
        Me.tbThu5.Text = "Empty"
        Me.tbThu5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbTue3
        '
        Me.tbTue3.AllowDrop = True
        Me.tbTue3.BackColor = System.Drawing.Color.Black
        Me.tbTue3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTue3.ContextMenuStrip = Me.cmBlank
        Me.tbTue3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTue3.ForeColor = System.Drawing.Color.Navy
        Me.tbTue3.Location = New System.Drawing.Point(311, 223)
        Me.tbTue3.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbTue3.MaxLength = 20
        Me.tbTue3.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbTue3.Name = "tbTue3"
        Me.tbTue3.ReadOnly = True
        Me.tbTue3.Size = New System.Drawing.Size(157, 21)
        Me.tbTue3.TabIndex = 305
        Me.tbTue3.TabStop = False
        Me.tbTue3.Text = "Empty"
        Me.tbTue3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbWed5
        '
        Me.tbWed5.AllowDrop = True
        Me.tbWed5.BackColor = System.Drawing.Color.Black
        Me.tbWed5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWed5.ContextMenuStrip = Me.cmBlank
        Me.tbWed5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWed5.ForeColor = System.Drawing.Color.Navy
        Me.tbWed5.Location = New System.Drawing.Point(615, 298)
        Me.tbWed5.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbWed5.MaxLength = 20
        Me.tbWed5.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbWed5.Name = "tbWed5"
        Me.tbWed5.ReadOnly = True
        Me.tbWed5.Size = New System.Drawing.Size(157, 21)
        Me.tbWed5.TabIndex = 304
        Me.tbWed5.TabStop = False
        Me.tbWed5.Text = "Empty"
        Me.tbWed5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbFri2
        '
        Me.tbFri2.AllowDrop = True
        Me.tbFri2.BackColor = System.Drawing.Color.Black
        Me.tbFri2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFri2.ContextMenuStrip = Me.cmBlank
        Me.tbFri2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFri2.ForeColor = System.Drawing.Color.Navy
        Me.tbFri2.Location = New System.Drawing.Point(311, 502)
        Me.tbFri2.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbFri2.MaxLength = 20
        Me.tbFri2.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbFri2.Name = "tbFri2"
        Me.tbFri2.ReadOnly = True
        Me.tbFri2.Size = New System.Drawing.Size(157, 21)
        Me.tbFri2.TabIndex = 308
        Me.tbFri2.TabStop = False
        Me.tbFri2.Text = "Empty"
        Me.tbFri2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbMon6
        '
        Me.tbMon6.AllowDrop = True
        Me.tbMon6.BackColor = System.Drawing.Color.Black
        Me.tbMon6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon6.ContextMenuStrip = Me.cmBlank
        Me.tbMon6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon6.ForeColor = System.Drawing.Color.Navy
        Me.tbMon6.Location = New System.Drawing.Point(615, 121)
        Me.tbMon6.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbMon6.MaxLength = 20
        Me.tbMon6.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbMon6.Name = "tbMon6"
        Me.tbMon6.ReadOnly = True
        Me.tbMon6.Size = New System.Drawing.Size(157, 21)
        Me.tbMon6.TabIndex = 306
        Me.tbMon6.TabStop = False
        Me.tbMon6.Text = "Empty"
        Me.tbMon6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbThu2
        '
        Me.tbThu2.AllowDrop = True
        Me.tbThu2.BackColor = System.Drawing.Color.Black
        Me.tbThu2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbThu2.ContextMenuStrip = Me.cmBlank
        Me.tbThu2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbThu2.ForeColor = System.Drawing.Color.Navy
        Me.tbThu2.Location = New System.Drawing.Point(311, 400)
        Me.tbThu2.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbThu2.MaxLength = 20
        Me.tbThu2.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbThu2.Name = "tbThu2"
        Me.tbThu2.ReadOnly = True
        Me.tbThu2.Size = New System.Drawing.Size(157, 21)
        Me.tbThu2.TabIndex = 309
        Me.tbThu2.TabStop = False
        Me.tbThu2.Text = "Empty"
        Me.tbThu2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbTue5
        '
        Me.tbTue5.AllowDrop = True
        Me.tbTue5.BackColor = System.Drawing.Color.Black
        Me.tbTue5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTue5.ContextMenuStrip = Me.cmBlank
        Me.tbTue5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTue5.ForeColor = System.Drawing.Color.Navy
        Me.tbTue5.Location = New System.Drawing.Point(615, 196)
        Me.tbTue5.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbTue5.MaxLength = 20
        Me.tbTue5.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbTue5.Name = "tbTue5"
        Me.tbTue5.ReadOnly = True
        Me.tbTue5.Size = New System.Drawing.Size(157, 21)
        Me.tbTue5.TabIndex = 307
        Me.tbTue5.TabStop = False
        Me.tbTue5.Text = "Empty"
        Me.tbTue5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbWed2
        '
        Me.tbWed2.AllowDrop = True
        Me.tbWed2.BackColor = System.Drawing.Color.Black
        Me.tbWed2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWed2.ContextMenuStrip = Me.cmBlank
        Me.tbWed2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWed2.ForeColor = System.Drawing.Color.Navy
        Me.tbWed2.Location = New System.Drawing.Point(311, 298)
        Me.tbWed2.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbWed2.MaxLength = 20
        Me.tbWed2.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbWed2.Name = "tbWed2"
        Me.tbWed2.ReadOnly = True
        Me.tbWed2.Size = New System.Drawing.Size(157, 21)
        Me.tbWed2.TabIndex = 328
        Me.tbWed2.TabStop = False
        Me.tbWed2.Text = "Empty"
        Me.tbWed2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbFri4
        '
        Me.tbFri4.AllowDrop = True
        Me.tbFri4.BackColor = System.Drawing.Color.Black
        Me.tbFri4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFri4.ContextMenuStrip = Me.cmBlank
        Me.tbFri4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFri4.ForeColor = System.Drawing.Color.Navy
        Me.tbFri4.Location = New System.Drawing.Point(615, 475)
        Me.tbFri4.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbFri4.MaxLength = 20
        Me.tbFri4.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbFri4.Name = "tbFri4"
        Me.tbFri4.ReadOnly = True
        Me.tbFri4.Size = New System.Drawing.Size(157, 21)
        Me.tbFri4.TabIndex = 329
        Me.tbFri4.TabStop = False
        Me.tbFri4.Text = "Empty"
        Me.tbFri4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbMon3
        '
        Me.tbMon3.AllowDrop = True
        Me.tbMon3.BackColor = System.Drawing.Color.Black
        Me.tbMon3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon3.ContextMenuStrip = Me.cmBlank
        Me.tbMon3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon3.ForeColor = System.Drawing.Color.Navy
        Me.tbMon3.Location = New System.Drawing.Point(311, 121)
        Me.tbMon3.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbMon3.MaxLength = 20
        Me.tbMon3.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbMon3.Name = "tbMon3"
        Me.tbMon3.ReadOnly = True
        Me.tbMon3.Size = New System.Drawing.Size(157, 21)
        Me.tbMon3.TabIndex = 326
        Me.tbMon3.TabStop = False
        Me.tbMon3.Text = "Empty"
        Me.tbMon3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbThu4
        '
        Me.tbThu4.AllowDrop = True
        Me.tbThu4.BackColor = System.Drawing.Color.Black
        Me.tbThu4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbThu4.ContextMenuStrip = Me.cmBlank
        Me.tbThu4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbThu4.ForeColor = System.Drawing.Color.Navy
        Me.tbThu4.Location = New System.Drawing.Point(615, 373)
        Me.tbThu4.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbThu4.MaxLength = 20
        Me.tbThu4.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbThu4.Name = "tbThu4"
        Me.tbThu4.ReadOnly = True
        Me.tbThu4.Size = New System.Drawing.Size(157, 21)
        Me.tbThu4.TabIndex = 327
        Me.tbThu4.TabStop = False
        Me.tbThu4.Text = "Empty"
        Me.tbThu4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbTue2
        '
        Me.tbTue2.AllowDrop = True
        Me.tbTue2.BackColor = System.Drawing.Color.Black
        Me.tbTue2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTue2.ContextMenuStrip = Me.cmBlank
        Me.tbTue2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTue2.ForeColor = System.Drawing.Color.Navy
        Me.tbTue2.Location = New System.Drawing.Point(311, 196)
        Me.tbTue2.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbTue2.MaxLength = 20
        Me.tbTue2.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbTue2.Name = "tbTue2"
        Me.tbTue2.ReadOnly = True
        Me.tbTue2.Size = New System.Drawing.Size(157, 21)
        Me.tbTue2.TabIndex = 332
        Me.tbTue2.TabStop = False
        Me.tbTue2.Text = "Empty"
        Me.tbTue2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbWed4
        '
        Me.tbWed4.AllowDrop = True
        Me.tbWed4.BackColor = System.Drawing.Color.Black
        Me.tbWed4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWed4.ContextMenuStrip = Me.cmBlank
        Me.tbWed4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWed4.ForeColor = System.Drawing.Color.Navy
        Me.tbWed4.Location = New System.Drawing.Point(615, 271)
        Me.tbWed4.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbWed4.MaxLength = 20
        Me.tbWed4.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbWed4.Name = "tbWed4"
        Me.tbWed4.ReadOnly = True
        Me.tbWed4.Size = New System.Drawing.Size(157, 21)
        Me.tbWed4.TabIndex = 330
        Me.tbWed4.TabStop = False
        Me.tbWed4.Text = "Empty"
        Me.tbWed4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbFri1
        '
        Me.tbFri1.AllowDrop = True
        Me.tbFri1.BackColor = System.Drawing.Color.Black
        Me.tbFri1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFri1.ContextMenuStrip = Me.cmBlank
        Me.tbFri1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFri1.ForeColor = System.Drawing.Color.Navy
        Me.tbFri1.Location = New System.Drawing.Point(311, 475)
        Me.tbFri1.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbFri1.MaxLength = 20
        Me.tbFri1.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbFri1.Name = "tbFri1"
        Me.tbFri1.ReadOnly = True
        Me.tbFri1.Size = New System.Drawing.Size(157, 21)
        Me.tbFri1.TabIndex = 331
        Me.tbFri1.TabStop = False
        Me.tbFri1.Text = "Empty"
        Me.tbFri1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbMon5
        '
        Me.tbMon5.AllowDrop = True
        Me.tbMon5.BackColor = System.Drawing.Color.Black
        Me.tbMon5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon5.ContextMenuStrip = Me.cmBlank
        Me.tbMon5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon5.ForeColor = System.Drawing.Color.Navy
        Me.tbMon5.Location = New System.Drawing.Point(615, 94)
        Me.tbMon5.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbMon5.MaxLength = 20
        Me.tbMon5.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbMon5.Name = "tbMon5"
        Me.tbMon5.ReadOnly = True
        Me.tbMon5.Size = New System.Drawing.Size(157, 21)
        Me.tbMon5.TabIndex = 320
        Me.tbMon5.TabStop = False
        Me.tbMon5.Text = "Empty"
        Me.tbMon5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbThu1
        '
        Me.tbThu1.AllowDrop = True
        Me.tbThu1.BackColor = System.Drawing.Color.Black
        Me.tbThu1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbThu1.ContextMenuStrip = Me.cmBlank
        Me.tbThu1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbThu1.ForeColor = System.Drawing.Color.Navy
        Me.tbThu1.Location = New System.Drawing.Point(311, 373)
        Me.tbThu1.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbThu1.MaxLength = 20
        Me.tbThu1.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbThu1.Name = "tbThu1"
        Me.tbThu1.ReadOnly = True
        Me.tbThu1.Size = New System.Drawing.Size(157, 21)
        Me.tbThu1.TabIndex = 321
        Me.tbThu1.TabStop = False
        Me.tbThu1.Text = "Empty"
        Me.tbThu1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbTue4
        '
        Me.tbTue4.AllowDrop = True
        Me.tbTue4.BackColor = System.Drawing.Color.Black
        Me.tbTue4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTue4.ContextMenuStrip = Me.cmBlank
        Me.tbTue4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTue4.ForeColor = System.Drawing.Color.Navy
        Me.tbTue4.Location = New System.Drawing.Point(615, 169)
        Me.tbTue4.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbTue4.MaxLength = 20
        Me.tbTue4.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbTue4.Name = "tbTue4"
        Me.tbTue4.ReadOnly = True
        Me.tbTue4.Size = New System.Drawing.Size(157, 21)
        Me.tbTue4.TabIndex = 318
        Me.tbTue4.TabStop = False
        Me.tbTue4.Text = "Empty"
        Me.tbTue4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbWed1
        '
        Me.tbWed1.AllowDrop = True
        Me.tbWed1.BackColor = System.Drawing.Color.Black
        Me.tbWed1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWed1.ContextMenuStrip = Me.cmBlank
        Me.tbWed1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWed1.ForeColor = System.Drawing.Color.Navy
        Me.tbWed1.Location = New System.Drawing.Point(311, 271)
        Me.tbWed1.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbWed1.MaxLength = 20
        Me.tbWed1.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbWed1.Name = "tbWed1"
        Me.tbWed1.ReadOnly = True
        Me.tbWed1.Size = New System.Drawing.Size(157, 21)
        Me.tbWed1.TabIndex = 319
        Me.tbWed1.TabStop = False
        Me.tbWed1.Text = "Empty"
        Me.tbWed1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbFriError
        '
        Me.tbFriError.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFriError.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbFriError.Location = New System.Drawing.Point(617, 448)
        Me.tbFriError.Name = "tbFriError"
        Me.tbFriError.Size = New System.Drawing.Size(142, 24)
        Me.tbFriError.TabIndex = 296
        Me.tbFriError.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(714, 448)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(131, 24)
        Me.Label18.TabIndex = 296
        Me.Label18.Text = "Capacity"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbMon2
        '
        Me.tbMon2.AllowDrop = True
        Me.tbMon2.BackColor = System.Drawing.Color.Black
        Me.tbMon2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon2.ContextMenuStrip = Me.cmBlank
        Me.tbMon2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon2.ForeColor = System.Drawing.Color.Navy
        Me.tbMon2.Location = New System.Drawing.Point(311, 94)
        Me.tbMon2.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbMon2.MaxLength = 20
        Me.tbMon2.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbMon2.Name = "tbMon2"
        Me.tbMon2.ReadOnly = True
        Me.tbMon2.Size = New System.Drawing.Size(157, 21)
        Me.tbMon2.TabIndex = 324
        Me.tbMon2.TabStop = False
        Me.tbMon2.Text = "Empty"
        Me.tbMon2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbThuError
        '
        Me.tbThuError.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbThuError.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbThuError.Location = New System.Drawing.Point(617, 346)
        Me.tbThuError.Name = "tbThuError"
        Me.tbThuError.Size = New System.Drawing.Size(142, 24)
        Me.tbThuError.TabIndex = 297
        Me.tbThuError.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(714, 346)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(131, 24)
        Me.Label15.TabIndex = 297
        Me.Label15.Text = "Capacity"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbTue1
        '
        Me.tbTue1.AllowDrop = True
        Me.tbTue1.BackColor = System.Drawing.Color.Black
        Me.tbTue1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTue1.ContextMenuStrip = Me.cmBlank
        Me.tbTue1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTue1.ForeColor = System.Drawing.Color.Navy
        Me.tbTue1.Location = New System.Drawing.Point(311, 169)
        Me.tbTue1.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbTue1.MaxLength = 20
        Me.tbTue1.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbTue1.Name = "tbTue1"
        Me.tbTue1.ReadOnly = True
        Me.tbTue1.Size = New System.Drawing.Size(157, 21)
        Me.tbTue1.TabIndex = 325
        Me.tbTue1.TabStop = False
        Me.tbTue1.Text = "Empty"
        Me.tbTue1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbWedError
        '
        Me.tbWedError.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWedError.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbWedError.Location = New System.Drawing.Point(612, 244)
        Me.tbWedError.Name = "tbWedError"
        Me.tbWedError.Size = New System.Drawing.Size(147, 24)
        Me.tbWedError.TabIndex = 295
        Me.tbWedError.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(714, 244)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(131, 24)
        Me.Label11.TabIndex = 295
        Me.Label11.Text = "Capacity"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(308, 451)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(103, 24)
        Me.Label17.TabIndex = 293
        Me.Label17.Text = "Friday"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbMon4
        '
        Me.tbMon4.AllowDrop = True
        Me.tbMon4.BackColor = System.Drawing.Color.Black
        Me.tbMon4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon4.ContextMenuStrip = Me.cmBlank
        Me.tbMon4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon4.ForeColor = System.Drawing.Color.Navy
        Me.tbMon4.Location = New System.Drawing.Point(615, 67)
        Me.tbMon4.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbMon4.MaxLength = 20
        Me.tbMon4.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbMon4.Name = "tbMon4"
        Me.tbMon4.ReadOnly = True
        Me.tbMon4.Size = New System.Drawing.Size(157, 21)
        Me.tbMon4.TabIndex = 322
        Me.tbMon4.TabStop = False
        Me.tbMon4.Text = "Empty"
        Me.tbMon4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(308, 349)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(103, 24)
        Me.Label14.TabIndex = 294
        Me.Label14.Text = "Thursday"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbTueError
        '
        Me.tbTueError.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTueError.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbTueError.Location = New System.Drawing.Point(612, 141)
        Me.tbTueError.Name = "tbTueError"
        Me.tbTueError.Size = New System.Drawing.Size(147, 24)
        Me.tbTueError.TabIndex = 298
        Me.tbTueError.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(714, 142)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(131, 24)
        Me.Label9.TabIndex = 298
        Me.Label9.Text = "Capacity"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(308, 247)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(103, 24)
        Me.Label10.TabIndex = 302
        Me.Label10.Text = "Wednesday"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbMon1
        '
        Me.tbMon1.AllowDrop = True
        Me.tbMon1.BackColor = System.Drawing.Color.Black
        Me.tbMon1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMon1.ContextMenuStrip = Me.cmBlank
        Me.tbMon1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMon1.ForeColor = System.Drawing.Color.Navy
        Me.tbMon1.Location = New System.Drawing.Point(311, 67)
        Me.tbMon1.MaximumSize = New System.Drawing.Size(157, 21)
        Me.tbMon1.MaxLength = 20
        Me.tbMon1.MinimumSize = New System.Drawing.Size(157, 21)
        Me.tbMon1.Name = "tbMon1"
        Me.tbMon1.ReadOnly = True
        Me.tbMon1.Size = New System.Drawing.Size(157, 21)
        Me.tbMon1.TabIndex = 323
        Me.tbMon1.TabStop = False
        Me.tbMon1.Text = "Empty"
        Me.tbMon1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(308, 145)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(103, 24)
        Me.Label8.TabIndex = 299
        Me.Label8.Text = "Tuesday"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbMonError
        '
        Me.tbMonError.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMonError.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbMonError.Location = New System.Drawing.Point(617, 40)
        Me.tbMonError.Name = "tbMonError"
        Me.tbMonError.Size = New System.Drawing.Size(147, 24)
        Me.tbMonError.TabIndex = 300
        Me.tbMonError.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(714, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(131, 24)
        Me.Label7.TabIndex = 300
        Me.Label7.Text = "Capacity"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(557, 43)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(22, 24)
        Me.Label21.TabIndex = 301
        Me.Label21.Text = "#"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(489, 43)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(22, 24)
        Me.Label20.TabIndex = 301
        Me.Label20.Text = "%"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(308, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(103, 24)
        Me.Label6.TabIndex = 301
        Me.Label6.Text = "Monday"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lvColorRank
        '
        Me.lvColorRank.BackColor = System.Drawing.Color.MistyRose
        Me.lvColorRank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvColorRank.CheckBoxes = True
        Me.lvColorRank.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.SYSID, Me.Colour, Me.Rank})
        Me.lvColorRank.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvColorRank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvColorRank.FullRowSelect = True
        Me.lvColorRank.GridLines = True
        Me.lvColorRank.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvColorRank.HideSelection = False
        Me.lvColorRank.Location = New System.Drawing.Point(11, 134)
        Me.lvColorRank.MultiSelect = False
        Me.lvColorRank.Name = "lvColorRank"
        Me.lvColorRank.Size = New System.Drawing.Size(266, 372)
        Me.lvColorRank.TabIndex = 288
        Me.lvColorRank.TabStop = False
        Me.lvColorRank.UseCompatibleStateImageBehavior = False
        Me.lvColorRank.View = System.Windows.Forms.View.Details
        '
        'SYSID
        '
        Me.SYSID.Text = "SYSID"
        Me.SYSID.Width = 0
        '
        'Colour
        '
        Me.Colour.Text = "Colour"
        Me.Colour.Width = 180
        '
        'Rank
        '
        Me.Rank.Text = "Rank"
        Me.Rank.Width = 65
        '
        'tbWeekCap
        '
        Me.tbWeekCap.BackColor = System.Drawing.Color.Honeydew
        Me.tbWeekCap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWeekCap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWeekCap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbWeekCap.Location = New System.Drawing.Point(107, 11)
        Me.tbWeekCap.MaxLength = 20
        Me.tbWeekCap.Name = "tbWeekCap"
        Me.tbWeekCap.Size = New System.Drawing.Size(88, 21)
        Me.tbWeekCap.TabIndex = 0
        Me.tbWeekCap.TabStop = False
        Me.tbWeekCap.Text = "1300"
        '
        'btEqCap
        '
        Me.btEqCap.BackColor = System.Drawing.Color.White
        Me.btEqCap.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btEqCap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btEqCap.Location = New System.Drawing.Point(240, 9)
        Me.btEqCap.Name = "btEqCap"
        Me.btEqCap.Size = New System.Drawing.Size(61, 23)
        Me.btEqCap.TabIndex = 291
        Me.btEqCap.TabStop = False
        Me.btEqCap.Text = "Update"
        Me.btEqCap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btEqCap.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label16.Location = New System.Drawing.Point(8, 107)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(149, 24)
        Me.Label16.TabIndex = 289
        Me.Label16.Text = "Colour Ranking"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(201, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 24)
        Me.Label3.TabIndex = 243
        Me.Label3.Text = "Per Unit"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(201, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 24)
        Me.Label5.TabIndex = 243
        Me.Label5.Text = "Parts"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(201, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 24)
        Me.Label13.TabIndex = 243
        Me.Label13.Text = "Units"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDailyCap
        '
        Me.tbDailyCap.BackColor = System.Drawing.Color.MistyRose
        Me.tbDailyCap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDailyCap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbDailyCap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbDailyCap.Location = New System.Drawing.Point(107, 75)
        Me.tbDailyCap.MaxLength = 3
        Me.tbDailyCap.Name = "tbDailyCap"
        Me.tbDailyCap.Size = New System.Drawing.Size(88, 21)
        Me.tbDailyCap.TabIndex = 2
        Me.tbDailyCap.TabStop = False
        Me.tbDailyCap.Text = "0"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(8, 72)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(103, 24)
        Me.Label12.TabIndex = 241
        Me.Label12.Text = "Daily Capacity"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbAvParts
        '
        Me.tbAvParts.BackColor = System.Drawing.Color.MistyRose
        Me.tbAvParts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbAvParts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAvParts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbAvParts.Location = New System.Drawing.Point(107, 43)
        Me.tbAvParts.MaxLength = 50
        Me.tbAvParts.Name = "tbAvParts"
        Me.tbAvParts.Size = New System.Drawing.Size(88, 21)
        Me.tbAvParts.TabIndex = 1
        Me.tbAvParts.TabStop = False
        Me.tbAvParts.Text = "0"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(8, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 24)
        Me.Label2.TabIndex = 234
        Me.Label2.Text = "Average Parts"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(11, 525)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(160, 29)
        Me.Label23.TabIndex = 137
        Me.Label23.Text = "Default Weeks to pull orders through"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(8, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(103, 24)
        Me.Label4.TabIndex = 137
        Me.Label4.Text = "Weekly Capacity"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ilSmall
        '
        Me.ilSmall.ImageStream = CType(resources.GetObject("ilSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilSmall.Images.SetKeyName(0, "DISK.ICO")
        Me.ilSmall.Images.SetKeyName(1, "Delete.bmp")
        Me.ilSmall.Images.SetKeyName(2, "ARW06UP.ICO")
        Me.ilSmall.Images.SetKeyName(3, "Plus.ICO")
        Me.ilSmall.Images.SetKeyName(4, "Refresh.bmp")
        Me.ilSmall.Images.SetKeyName(5, "ARW06DN.ICO")
        Me.ilSmall.Images.SetKeyName(6, "Minus.ICO")
        '
        'frmManuCutSched
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(928, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmManuCutSched"
        Me.Text = "frmDispAddRoute"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pMain.PerformLayout()
        CType(Me.groupcombo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hiddengroupdefault, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hiddengroupidlist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hiddenCheckList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hiddenCutCapPlanList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cutCapPlanDropDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
