Partial Class frmManuProcessPlan
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.xscThu.Controls.Add(Me.tbThu2Cap)
        Me.xscThu.Controls.Add(Me.tbThu1Cap)
        Me.xscThu.Controls.Add(Me.tbThu6Perc)
        Me.xscThu.Controls.Add(Me.tbThu5Perc)
        Me.xscThu.Controls.Add(Me.tbThu4Perc)
        Me.xscThu.Controls.Add(Me.tbThu3Perc)
        Me.xscThu.Controls.Add(Me.tbThu2Perc)
        Me.xscThu.Controls.Add(Me.tbThu1Perc)
        Me.xscThu.Controls.Add(Me.tbThu6)
        Me.xscThu.Controls.Add(Me.tbThu5)
        Me.xscThu.Controls.Add(Me.tbThu4)
        Me.xscThu.Controls.Add(Me.tbThu3)
        Me.xscThu.Controls.Add(Me.tbThu2)
        Me.xscThu.Controls.Add(Me.tbThu1)
        Me.xscThu.Controls.Add(Me.tbThuCap)
        Me.xscThu.Controls.Add(Me.LabelControl11)
        Me.xscThu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xscThu.Location = New System.Drawing.Point(2, 2)
        Me.xscThu.Name = "xscThu"
        Me.xscThu.Size = New System.Drawing.Size(634, 81)
        Me.xscThu.TabIndex = 0
        '
        'pThuExtra
        '
        Me.pThuExtra.AllowDrop = True
        Me.pThuExtra.AutoSize = True
        Me.pThuExtra.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pThuExtra.Location = New System.Drawing.Point(0, 65)
        Me.pThuExtra.Name = "pThuExtra"
        Me.pThuExtra.Size = New System.Drawing.Size(599, 11)
        Me.pThuExtra.TabIndex = 75
        '
        'tbThu6Cap
        '
        Me.tbThu6Cap.EditValue = "0"
        Me.tbThu6Cap.Location = New System.Drawing.Point(485, 44)
        Me.tbThu6Cap.Name = "tbThu6Cap"
        Me.tbThu6Cap.Properties.ReadOnly = True
        Me.tbThu6Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbThu6Cap.TabIndex = 74
        '
        'tbThu5Cap
        '
        Me.tbThu5Cap.EditValue = "0"
        Me.tbThu5Cap.Location = New System.Drawing.Point(485, 23)
        Me.tbThu5Cap.Name = "tbThu5Cap"
        Me.tbThu5Cap.Properties.ReadOnly = True
        Me.tbThu5Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbThu5Cap.TabIndex = 73
        '
        'tbThu4Cap
        '
        Me.tbThu4Cap.EditValue = "0"
        Me.tbThu4Cap.Location = New System.Drawing.Point(485, 2)
        Me.tbThu4Cap.Name = "tbThu4Cap"
        Me.tbThu4Cap.Properties.ReadOnly = True
        Me.tbThu4Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbThu4Cap.TabIndex = 72
        '
        'tbThu3Cap
        '
        Me.tbThu3Cap.EditValue = "0"
        Me.tbThu3Cap.Location = New System.Drawing.Point(239, 44)
        Me.tbThu3Cap.Name = "tbThu3Cap"
        Me.tbThu3Cap.Properties.ReadOnly = True
        Me.tbThu3Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbThu3Cap.TabIndex = 71
        '
        'tbThu2Cap
        '
        Me.tbThu2Cap.EditValue = "0"
        Me.tbThu2Cap.Location = New System.Drawing.Point(239, 23)
        Me.tbThu2Cap.Name = "tbThu2Cap"
        Me.tbThu2Cap.Properties.ReadOnly = True
        Me.tbThu2Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbThu2Cap.TabIndex = 70
        '
        'tbThu1Cap
        '
        Me.tbThu1Cap.EditValue = "0"
        Me.tbThu1Cap.Location = New System.Drawing.Point(239, 2)
        Me.tbThu1Cap.Name = "tbThu1Cap"
        Me.tbThu1Cap.Properties.ReadOnly = True
        Me.tbThu1Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbThu1Cap.TabIndex = 69
        '
        'tbThu6Perc
        '
        Me.tbThu6Perc.EditValue = "0"
        Me.tbThu6Perc.Location = New System.Drawing.Point(438, 44)
        Me.tbThu6Perc.Name = "tbThu6Perc"
        Me.tbThu6Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbThu6Perc.TabIndex = 68
        Me.tbThu6Perc.Tag = "2"
        '
        'tbThu5Perc
        '
        Me.tbThu5Perc.EditValue = "0"
        Me.tbThu5Perc.Location = New System.Drawing.Point(438, 23)
        Me.tbThu5Perc.Name = "tbThu5Perc"
        Me.tbThu5Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbThu5Perc.TabIndex = 67
        Me.tbThu5Perc.Tag = "2"
        '
        'tbThu4Perc
        '
        Me.tbThu4Perc.EditValue = "0"
        Me.tbThu4Perc.Location = New System.Drawing.Point(438, 2)
        Me.tbThu4Perc.Name = "tbThu4Perc"
        Me.tbThu4Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbThu4Perc.TabIndex = 66
        Me.tbThu4Perc.Tag = "2"
        '
        'tbThu3Perc
        '
        Me.tbThu3Perc.EditValue = "0"
        Me.tbThu3Perc.Location = New System.Drawing.Point(192, 44)
        Me.tbThu3Perc.Name = "tbThu3Perc"
        Me.tbThu3Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbThu3Perc.TabIndex = 65
        Me.tbThu3Perc.Tag = "2"
        '
        'tbThu2Perc
        '
        Me.tbThu2Perc.EditValue = "0"
        Me.tbThu2Perc.Location = New System.Drawing.Point(192, 23)
        Me.tbThu2Perc.Name = "tbThu2Perc"
        Me.tbThu2Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbThu2Perc.TabIndex = 64
        Me.tbThu2Perc.Tag = "2"
        '
        'tbThu1Perc
        '
        Me.tbThu1Perc.EditValue = "0"
        Me.tbThu1Perc.Location = New System.Drawing.Point(192, 2)
        Me.tbThu1Perc.Name = "tbThu1Perc"
        Me.tbThu1Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbThu1Perc.TabIndex = 63
        Me.tbThu1Perc.Tag = "2"
        '
        'tbThu6
        '
        Me.tbThu6.EditValue = "Empty"
        Me.tbThu6.Location = New System.Drawing.Point(289, 44)
        Me.tbThu6.Name = "tbThu6"
        Me.tbThu6.Properties.Appearance.Options.UseTextOptions = True
        Me.tbThu6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbThu6.Properties.ReadOnly = True
        Me.tbThu6.Size = New System.Drawing.Size(144, 20)
        Me.tbThu6.TabIndex = 62
        Me.tbThu6.Tag = "1"
        '
        'tbThu5
        '
        Me.tbThu5.EditValue = "Empty"
        Me.tbThu5.Location = New System.Drawing.Point(289, 23)
        Me.tbThu5.Name = "tbThu5"
        Me.tbThu5.Properties.Appearance.Options.UseTextOptions = True
        Me.tbThu5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbThu5.Properties.ReadOnly = True
        Me.tbThu5.Size = New System.Drawing.Size(144, 20)
        Me.tbThu5.TabIndex = 61
        Me.tbThu5.Tag = "1"
        '
        'tbThu4
        '
        Me.tbThu4.EditValue = "Empty"
        Me.tbThu4.Location = New System.Drawing.Point(289, 2)
        Me.tbThu4.Name = "tbThu4"
        Me.tbThu4.Properties.Appearance.Options.UseTextOptions = True
        Me.tbThu4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbThu4.Properties.ReadOnly = True
        Me.tbThu4.Size = New System.Drawing.Size(144, 20)
        Me.tbThu4.TabIndex = 60
        Me.tbThu4.Tag = "1"
        '
        'tbThu3
        '
        Me.tbThu3.EditValue = "Empty"
        Me.tbThu3.Location = New System.Drawing.Point(42, 44)
        Me.tbThu3.Name = "tbThu3"
        Me.tbThu3.Properties.Appearance.Options.UseTextOptions = True
        Me.tbThu3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbThu3.Properties.ReadOnly = True
        Me.tbThu3.Size = New System.Drawing.Size(144, 20)
        Me.tbThu3.TabIndex = 59
        Me.tbThu3.Tag = "1"
        '
        'tbThu2
        '
        Me.tbThu2.EditValue = "Empty"
        Me.tbThu2.Location = New System.Drawing.Point(42, 23)
        Me.tbThu2.Name = "tbThu2"
        Me.tbThu2.Properties.Appearance.Options.UseTextOptions = True
        Me.tbThu2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbThu2.Properties.ReadOnly = True
        Me.tbThu2.Size = New System.Drawing.Size(144, 20)
        Me.tbThu2.TabIndex = 58
        Me.tbThu2.Tag = "1"
        '
        'tbThu1
        '
        Me.tbThu1.EditValue = "Empty"
        Me.tbThu1.Location = New System.Drawing.Point(42, 2)
        Me.tbThu1.Name = "tbThu1"
        Me.tbThu1.Properties.Appearance.Options.UseTextOptions = True
        Me.tbThu1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbThu1.Properties.ReadOnly = True
        Me.tbThu1.Size = New System.Drawing.Size(144, 20)
        Me.tbThu1.TabIndex = 57
        Me.tbThu1.Tag = "1"
        '
        'tbThuCap
        '
        Me.tbThuCap.EditValue = "0"
        Me.tbThuCap.Location = New System.Drawing.Point(0, 23)
        Me.tbThuCap.Name = "tbThuCap"
        Me.tbThuCap.Properties.ReadOnly = True
        Me.tbThuCap.Size = New System.Drawing.Size(41, 20)
        Me.tbThuCap.TabIndex = 3
        Me.tbThuCap.Tag = "0"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl11.Location = New System.Drawing.Point(1, 0)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl11.TabIndex = 2
        Me.LabelControl11.Text = "Thu"
        '
        'pWed
        '
        Me.pWed.Controls.Add(Me.xscWed)
        Me.pWed.Dock = System.Windows.Forms.DockStyle.Top
        Me.pWed.Location = New System.Drawing.Point(0, 170)
        Me.pWed.Name = "pWed"
        Me.pWed.Size = New System.Drawing.Size(638, 85)
        Me.pWed.TabIndex = 4
        '
        'xscWed
        '
        Me.xscWed.AllowDrop = True
        Me.xscWed.Controls.Add(Me.pWedExtra)
        Me.xscWed.Controls.Add(Me.tbWed6Cap)
        Me.xscWed.Controls.Add(Me.tbWed5Cap)
        Me.xscWed.Controls.Add(Me.tbWed4Cap)
        Me.xscWed.Controls.Add(Me.tbWed3Cap)
        Me.xscWed.Controls.Add(Me.tbWed2Cap)
        Me.xscWed.Controls.Add(Me.tbWed1Cap)
        Me.xscWed.Controls.Add(Me.tbWed6Perc)
        Me.xscWed.Controls.Add(Me.tbWed5Perc)
        Me.xscWed.Controls.Add(Me.tbWed4Perc)
        Me.xscWed.Controls.Add(Me.tbWed3Perc)
        Me.xscWed.Controls.Add(Me.tbWed2Perc)
        Me.xscWed.Controls.Add(Me.tbWed1Perc)
        Me.xscWed.Controls.Add(Me.tbWed6)
        Me.xscWed.Controls.Add(Me.tbWed5)
        Me.xscWed.Controls.Add(Me.tbWed4)
        Me.xscWed.Controls.Add(Me.tbWed3)
        Me.xscWed.Controls.Add(Me.tbWed2)
        Me.xscWed.Controls.Add(Me.tbWed1)
        Me.xscWed.Controls.Add(Me.tbWedCap)
        Me.xscWed.Controls.Add(Me.LabelControl10)
        Me.xscWed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xscWed.Location = New System.Drawing.Point(2, 2)
        Me.xscWed.Name = "xscWed"
        Me.xscWed.Size = New System.Drawing.Size(634, 81)
        Me.xscWed.TabIndex = 0
        '
        'pWedExtra
        '
        Me.pWedExtra.AllowDrop = True
        Me.pWedExtra.AutoSize = True
        Me.pWedExtra.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pWedExtra.Location = New System.Drawing.Point(0, 65)
        Me.pWedExtra.Name = "pWedExtra"
        Me.pWedExtra.Size = New System.Drawing.Size(599, 11)
        Me.pWedExtra.TabIndex = 57
        '
        'tbWed6Cap
        '
        Me.tbWed6Cap.EditValue = "0"
        Me.tbWed6Cap.Location = New System.Drawing.Point(485, 44)
        Me.tbWed6Cap.Name = "tbWed6Cap"
        Me.tbWed6Cap.Properties.ReadOnly = True
        Me.tbWed6Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbWed6Cap.TabIndex = 56
        '
        'tbWed5Cap
        '
        Me.tbWed5Cap.EditValue = "0"
        Me.tbWed5Cap.Location = New System.Drawing.Point(485, 23)
        Me.tbWed5Cap.Name = "tbWed5Cap"
        Me.tbWed5Cap.Properties.ReadOnly = True
        Me.tbWed5Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbWed5Cap.TabIndex = 55
        '
        'tbWed4Cap
        '
        Me.tbWed4Cap.EditValue = "0"
        Me.tbWed4Cap.Location = New System.Drawing.Point(485, 2)
        Me.tbWed4Cap.Name = "tbWed4Cap"
        Me.tbWed4Cap.Properties.ReadOnly = True
        Me.tbWed4Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbWed4Cap.TabIndex = 54
        '
        'tbWed3Cap
        '
        Me.tbWed3Cap.EditValue = "0"
        Me.tbWed3Cap.Location = New System.Drawing.Point(239, 44)
        Me.tbWed3Cap.Name = "tbWed3Cap"
        Me.tbWed3Cap.Properties.ReadOnly = True
        Me.tbWed3Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbWed3Cap.TabIndex = 53
        '
        'tbWed2Cap
        '
        Me.tbWed2Cap.EditValue = "0"
        Me.tbWed2Cap.Location = New System.Drawing.Point(239, 23)
        Me.tbWed2Cap.Name = "tbWed2Cap"
        Me.tbWed2Cap.Properties.ReadOnly = True
        Me.tbWed2Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbWed2Cap.TabIndex = 52
        '
        'tbWed1Cap
        '
        Me.tbWed1Cap.EditValue = "0"
        Me.tbWed1Cap.Location = New System.Drawing.Point(239, 2)
        Me.tbWed1Cap.Name = "tbWed1Cap"
        Me.tbWed1Cap.Properties.ReadOnly = True
        Me.tbWed1Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbWed1Cap.TabIndex = 51
        '
        'tbWed6Perc
        '
        Me.tbWed6Perc.EditValue = "0"
        Me.tbWed6Perc.Location = New System.Drawing.Point(438, 44)
        Me.tbWed6Perc.Name = "tbWed6Perc"
        Me.tbWed6Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbWed6Perc.TabIndex = 50
        Me.tbWed6Perc.Tag = "2"
        '
        'tbWed5Perc
        '
        Me.tbWed5Perc.EditValue = "0"
        Me.tbWed5Perc.Location = New System.Drawing.Point(438, 23)
        Me.tbWed5Perc.Name = "tbWed5Perc"
        Me.tbWed5Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbWed5Perc.TabIndex = 49
        Me.tbWed5Perc.Tag = "2"
        '
        'tbWed4Perc
        '
        Me.tbWed4Perc.EditValue = "0"
        Me.tbWed4Perc.Location = New System.Drawing.Point(438, 2)
        Me.tbWed4Perc.Name = "tbWed4Perc"
        Me.tbWed4Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbWed4Perc.TabIndex = 48
        Me.tbWed4Perc.Tag = "2"
        '
        'tbWed3Perc
        '
        Me.tbWed3Perc.EditValue = "0"
        Me.tbWed3Perc.Location = New System.Drawing.Point(192, 44)
        Me.tbWed3Perc.Name = "tbWed3Perc"
        Me.tbWed3Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbWed3Perc.TabIndex = 47
        Me.tbWed3Perc.Tag = "2"
        '
        'tbWed2Perc
        '
        Me.tbWed2Perc.EditValue = "0"
        Me.tbWed2Perc.Location = New System.Drawing.Point(192, 23)
        Me.tbWed2Perc.Name = "tbWed2Perc"
        Me.tbWed2Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbWed2Perc.TabIndex = 46
        Me.tbWed2Perc.Tag = "2"
        '
        'tbWed1Perc
        '
        Me.tbWed1Perc.EditValue = "0"
        Me.tbWed1Perc.Location = New System.Drawing.Point(192, 2)
        Me.tbWed1Perc.Name = "tbWed1Perc"
        Me.tbWed1Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbWed1Perc.TabIndex = 45
        Me.tbWed1Perc.Tag = "2"
        '
        'tbWed6
        '
        Me.tbWed6.EditValue = "Empty"
        Me.tbWed6.Location = New System.Drawing.Point(289, 44)
        Me.tbWed6.Name = "tbWed6"
        Me.tbWed6.Properties.Appearance.Options.UseTextOptions = True
        Me.tbWed6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbWed6.Properties.ReadOnly = True
        Me.tbWed6.Size = New System.Drawing.Size(144, 20)
        Me.tbWed6.TabIndex = 44
        Me.tbWed6.Tag = "1"
        '
        'tbWed5
        '
        Me.tbWed5.EditValue = "Empty"
        Me.tbWed5.Location = New System.Drawing.Point(289, 23)
        Me.tbWed5.Name = "tbWed5"
        Me.tbWed5.Properties.Appearance.Options.UseTextOptions = True
        Me.tbWed5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbWed5.Properties.ReadOnly = True
        Me.tbWed5.Size = New System.Drawing.Size(144, 20)
        Me.tbWed5.TabIndex = 43
        Me.tbWed5.Tag = "1"
        '
        'tbWed4
        '
        Me.tbWed4.EditValue = "Empty"
        Me.tbWed4.Location = New System.Drawing.Point(289, 2)
        Me.tbWed4.Name = "tbWed4"
        Me.tbWed4.Properties.Appearance.Options.UseTextOptions = True
        Me.tbWed4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbWed4.Properties.ReadOnly = True
        Me.tbWed4.Size = New System.Drawing.Size(144, 20)
        Me.tbWed4.TabIndex = 42
        Me.tbWed4.Tag = "1"
        '
        'tbWed3
        '
        Me.tbWed3.EditValue = "Empty"
        Me.tbWed3.Location = New System.Drawing.Point(42, 44)
        Me.tbWed3.Name = "tbWed3"
        Me.tbWed3.Properties.Appearance.Options.UseTextOptions = True
        Me.tbWed3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbWed3.Properties.ReadOnly = True
        Me.tbWed3.Size = New System.Drawing.Size(144, 20)
        Me.tbWed3.TabIndex = 41
        Me.tbWed3.Tag = "1"
        '
        'tbWed2
        '
        Me.tbWed2.EditValue = "Empty"
        Me.tbWed2.Location = New System.Drawing.Point(42, 23)
        Me.tbWed2.Name = "tbWed2"
        Me.tbWed2.Properties.Appearance.Options.UseTextOptions = True
        Me.tbWed2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbWed2.Properties.ReadOnly = True
        Me.tbWed2.Size = New System.Drawing.Size(144, 20)
        Me.tbWed2.TabIndex = 40
        Me.tbWed2.Tag = "1"
        '
        'tbWed1
        '
        Me.tbWed1.EditValue = "Empty"
        Me.tbWed1.Location = New System.Drawing.Point(42, 2)
        Me.tbWed1.Name = "tbWed1"
        Me.tbWed1.Properties.Appearance.Options.UseTextOptions = True
        Me.tbWed1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbWed1.Properties.ReadOnly = True
        Me.tbWed1.Size = New System.Drawing.Size(144, 20)
        Me.tbWed1.TabIndex = 39
        Me.tbWed1.Tag = "1"
        '
        'tbWedCap
        '
        Me.tbWedCap.EditValue = "0"
        Me.tbWedCap.Location = New System.Drawing.Point(0, 23)
        Me.tbWedCap.Name = "tbWedCap"
        Me.tbWedCap.Properties.ReadOnly = True
        Me.tbWedCap.Size = New System.Drawing.Size(41, 20)
        Me.tbWedCap.TabIndex = 3
        Me.tbWedCap.Tag = "0"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl10.Location = New System.Drawing.Point(1, 0)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl10.TabIndex = 2
        Me.LabelControl10.Text = "Wed"
        '
        'pTue
        '
        Me.pTue.Controls.Add(Me.xscTue)
        Me.pTue.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTue.Location = New System.Drawing.Point(0, 85)
        Me.pTue.Name = "pTue"
        Me.pTue.Size = New System.Drawing.Size(638, 85)
        Me.pTue.TabIndex = 2
        '
        'xscTue
        '
        Me.xscTue.AllowDrop = True
        Me.xscTue.Controls.Add(Me.pTueExtra)
        Me.xscTue.Controls.Add(Me.tbTue6Cap)
        Me.xscTue.Controls.Add(Me.tbTue5Cap)
        Me.xscTue.Controls.Add(Me.tbTue4Cap)
        Me.xscTue.Controls.Add(Me.tbTue3Cap)
        Me.xscTue.Controls.Add(Me.tbTue2Cap)
        Me.xscTue.Controls.Add(Me.tbTue1Cap)
        Me.xscTue.Controls.Add(Me.tbTue6Perc)
        Me.xscTue.Controls.Add(Me.tbTue5Perc)
        Me.xscTue.Controls.Add(Me.tbTue4Perc)
        Me.xscTue.Controls.Add(Me.tbTue3Perc)
        Me.xscTue.Controls.Add(Me.tbTue2Perc)
        Me.xscTue.Controls.Add(Me.tbTue1Perc)
        Me.xscTue.Controls.Add(Me.tbTue6)
        Me.xscTue.Controls.Add(Me.tbTue5)
        Me.xscTue.Controls.Add(Me.tbTue4)
        Me.xscTue.Controls.Add(Me.tbTue3)
        Me.xscTue.Controls.Add(Me.tbTue2)
        Me.xscTue.Controls.Add(Me.tbTue1)
        Me.xscTue.Controls.Add(Me.tbTueCap)
        Me.xscTue.Controls.Add(Me.LabelControl9)
        Me.xscTue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xscTue.Location = New System.Drawing.Point(2, 2)
        Me.xscTue.Name = "xscTue"
        Me.xscTue.Size = New System.Drawing.Size(634, 81)
        Me.xscTue.TabIndex = 0
        '
        'pTueExtra
        '
        Me.pTueExtra.AllowDrop = True
        Me.pTueExtra.AutoSize = True
        Me.pTueExtra.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pTueExtra.Location = New System.Drawing.Point(0, 67)
        Me.pTueExtra.Name = "pTueExtra"
        Me.pTueExtra.Size = New System.Drawing.Size(599, 11)
        Me.pTueExtra.TabIndex = 39
        '
        'tbTue6Cap
        '
        Me.tbTue6Cap.EditValue = "0"
        Me.tbTue6Cap.Location = New System.Drawing.Point(485, 45)
        Me.tbTue6Cap.Name = "tbTue6Cap"
        Me.tbTue6Cap.Properties.ReadOnly = True
        Me.tbTue6Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbTue6Cap.TabIndex = 38
        '
        'tbTue5Cap
        '
        Me.tbTue5Cap.EditValue = "0"
        Me.tbTue5Cap.Location = New System.Drawing.Point(485, 24)
        Me.tbTue5Cap.Name = "tbTue5Cap"
        Me.tbTue5Cap.Properties.ReadOnly = True
        Me.tbTue5Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbTue5Cap.TabIndex = 37
        '
        'tbTue4Cap
        '
        Me.tbTue4Cap.EditValue = "0"
        Me.tbTue4Cap.Location = New System.Drawing.Point(485, 3)
        Me.tbTue4Cap.Name = "tbTue4Cap"
        Me.tbTue4Cap.Properties.ReadOnly = True
        Me.tbTue4Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbTue4Cap.TabIndex = 36
        '
        'tbTue3Cap
        '
        Me.tbTue3Cap.EditValue = "0"
        Me.tbTue3Cap.Location = New System.Drawing.Point(239, 45)
        Me.tbTue3Cap.Name = "tbTue3Cap"
        Me.tbTue3Cap.Properties.ReadOnly = True
        Me.tbTue3Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbTue3Cap.TabIndex = 35
        '
        'tbTue2Cap
        '
        Me.tbTue2Cap.EditValue = "0"
        Me.tbTue2Cap.Location = New System.Drawing.Point(239, 24)
        Me.tbTue2Cap.Name = "tbTue2Cap"
        Me.tbTue2Cap.Properties.ReadOnly = True
        Me.tbTue2Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbTue2Cap.TabIndex = 34
        '
        'tbTue1Cap
        '
        Me.tbTue1Cap.EditValue = "0"
        Me.tbTue1Cap.Location = New System.Drawing.Point(239, 3)
        Me.tbTue1Cap.Name = "tbTue1Cap"
        Me.tbTue1Cap.Properties.ReadOnly = True
        Me.tbTue1Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbTue1Cap.TabIndex = 33
        '
        'tbTue6Perc
        '
        Me.tbTue6Perc.EditValue = "0"
        Me.tbTue6Perc.Location = New System.Drawing.Point(438, 45)
        Me.tbTue6Perc.Name = "tbTue6Perc"
        Me.tbTue6Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbTue6Perc.TabIndex = 32
        Me.tbTue6Perc.Tag = "2"
        '
        'tbTue5Perc
        '
        Me.tbTue5Perc.EditValue = "0"
        Me.tbTue5Perc.Location = New System.Drawing.Point(438, 24)
        Me.tbTue5Perc.Name = "tbTue5Perc"
        Me.tbTue5Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbTue5Perc.TabIndex = 31
        Me.tbTue5Perc.Tag = "2"
        '
        'tbTue4Perc
        '
        Me.tbTue4Perc.EditValue = "0"
        Me.tbTue4Perc.Location = New System.Drawing.Point(438, 3)
        Me.tbTue4Perc.Name = "tbTue4Perc"
        Me.tbTue4Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbTue4Perc.TabIndex = 30
        Me.tbTue4Perc.Tag = "2"
        '
        'tbTue3Perc
        '
        Me.tbTue3Perc.EditValue = "0"
        Me.tbTue3Perc.Location = New System.Drawing.Point(192, 45)
        Me.tbTue3Perc.Name = "tbTue3Perc"
        Me.tbTue3Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbTue3Perc.TabIndex = 29
        Me.tbTue3Perc.Tag = "2"
        '
        'tbTue2Perc
        '
        Me.tbTue2Perc.EditValue = "0"
        Me.tbTue2Perc.Location = New System.Drawing.Point(192, 24)
        Me.tbTue2Perc.Name = "tbTue2Perc"
        Me.tbTue2Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbTue2Perc.TabIndex = 28
        Me.tbTue2Perc.Tag = "2"
        '
        'tbTue1Perc
        '
        Me.tbTue1Perc.EditValue = "0"
        Me.tbTue1Perc.Location = New System.Drawing.Point(192, 3)
        Me.tbTue1Perc.Name = "tbTue1Perc"
        Me.tbTue1Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbTue1Perc.TabIndex = 27
        Me.tbTue1Perc.Tag = "2"
        '
        'tbTue6
        '
        Me.tbTue6.EditValue = "Empty"
        Me.tbTue6.Location = New System.Drawing.Point(289, 45)
        Me.tbTue6.Name = "tbTue6"
        Me.tbTue6.Properties.Appearance.Options.UseTextOptions = True
        Me.tbTue6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbTue6.Properties.ReadOnly = True
        Me.tbTue6.Size = New System.Drawing.Size(144, 20)
        Me.tbTue6.TabIndex = 26
        Me.tbTue6.Tag = "1"
        '
        'tbTue5
        '
        Me.tbTue5.EditValue = "Empty"
        Me.tbTue5.Location = New System.Drawing.Point(289, 24)
        Me.tbTue5.Name = "tbTue5"
        Me.tbTue5.Properties.Appearance.Options.UseTextOptions = True
        Me.tbTue5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbTue5.Properties.ReadOnly = True
        Me.tbTue5.Size = New System.Drawing.Size(144, 20)
        Me.tbTue5.TabIndex = 25
        Me.tbTue5.Tag = "1"
        '
        'tbTue4
        '
        Me.tbTue4.EditValue = "Empty"
        Me.tbTue4.Location = New System.Drawing.Point(289, 3)
        Me.tbTue4.Name = "tbTue4"
        Me.tbTue4.Properties.Appearance.Options.UseTextOptions = True
        Me.tbTue4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbTue4.Properties.ReadOnly = True
        Me.tbTue4.Size = New System.Drawing.Size(144, 20)
        Me.tbTue4.TabIndex = 24
        Me.tbTue4.Tag = "1"
        '
        'tbTue3
        '
        Me.tbTue3.EditValue = "Empty"
        Me.tbTue3.Location = New System.Drawing.Point(42, 45)
        Me.tbTue3.Name = "tbTue3"
        Me.tbTue3.Properties.Appearance.Options.UseTextOptions = True
        Me.tbTue3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbTue3.Properties.ReadOnly = True
        Me.tbTue3.Size = New System.Drawing.Size(144, 20)
        Me.tbTue3.TabIndex = 23
        Me.tbTue3.Tag = "1"
        '
        'tbTue2
        '
        Me.tbTue2.EditValue = "Empty"
        Me.tbTue2.Location = New System.Drawing.Point(42, 24)
        Me.tbTue2.Name = "tbTue2"
        Me.tbTue2.Properties.Appearance.Options.UseTextOptions = True
        Me.tbTue2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbTue2.Properties.ReadOnly = True
        Me.tbTue2.Size = New System.Drawing.Size(144, 20)
        Me.tbTue2.TabIndex = 22
        Me.tbTue2.Tag = "1"
        '
        'tbTue1
        '
        Me.tbTue1.EditValue = "Empty"
        Me.tbTue1.Location = New System.Drawing.Point(42, 3)
        Me.tbTue1.Name = "tbTue1"
        Me.tbTue1.Properties.Appearance.Options.UseTextOptions = True
        Me.tbTue1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbTue1.Properties.ReadOnly = True
        Me.tbTue1.Size = New System.Drawing.Size(144, 20)
        Me.tbTue1.TabIndex = 21
        Me.tbTue1.Tag = "1"
        '
        'tbTueCap
        '
        Me.tbTueCap.EditValue = "0"
        Me.tbTueCap.Location = New System.Drawing.Point(0, 25)
        Me.tbTueCap.Name = "tbTueCap"
        Me.tbTueCap.Properties.ReadOnly = True
        Me.tbTueCap.Size = New System.Drawing.Size(41, 20)
        Me.tbTueCap.TabIndex = 3
        Me.tbTueCap.Tag = "0"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl9.Location = New System.Drawing.Point(1, 0)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl9.TabIndex = 2
        Me.LabelControl9.Text = "Tue"
        '
        'pMon
        '
        Me.pMon.Controls.Add(Me.xscMon)
        Me.pMon.Dock = System.Windows.Forms.DockStyle.Top
        Me.pMon.Location = New System.Drawing.Point(0, 0)
        Me.pMon.Name = "pMon"
        Me.pMon.Size = New System.Drawing.Size(638, 85)
        Me.pMon.TabIndex = 0
        '
        'xscMon
        '
        Me.xscMon.AllowDrop = True
        Me.xscMon.Controls.Add(Me.pMonExtra)
        Me.xscMon.Controls.Add(Me.tbMon6Cap)
        Me.xscMon.Controls.Add(Me.tbMon5Cap)
        Me.xscMon.Controls.Add(Me.tbMon4Cap)
        Me.xscMon.Controls.Add(Me.tbMon3Cap)
        Me.xscMon.Controls.Add(Me.tbMon2Cap)
        Me.xscMon.Controls.Add(Me.tbMon1Cap)
        Me.xscMon.Controls.Add(Me.tbMon6Perc)
        Me.xscMon.Controls.Add(Me.tbMon5Perc)
        Me.xscMon.Controls.Add(Me.tbMon4Perc)
        Me.xscMon.Controls.Add(Me.tbMon3Perc)
        Me.xscMon.Controls.Add(Me.tbMon2Perc)
        Me.xscMon.Controls.Add(Me.tbMon1Perc)
        Me.xscMon.Controls.Add(Me.tbMon6)
        Me.xscMon.Controls.Add(Me.tbMon5)
        Me.xscMon.Controls.Add(Me.tbMon4)
    End Sub

End Class
