Imports DevExpress.XtraScheduler.Drawing
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraEditors.Controls

Partial Class frmManuProcessPlan
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()

        Me.pSun.Location = New System.Drawing.Point(0, 510)
        Me.pSun.Name = "pSun"
        Me.pSun.Size = New System.Drawing.Size(638, 85)
        Me.pSun.TabIndex = 11
        Me.xscSun.AllowDrop = True
        Me.xscSun.Controls.Add(Me.pSunExtra)
        Me.xscSun.Controls.Add(Me.tbSun6Cap)
        Me.xscSun.Controls.Add(Me.tbSun5Cap)
        Me.xscSun.Controls.Add(Me.tbSun4Cap)
        Me.xscSun.Controls.Add(Me.tbSun3Cap)
        Me.xscSun.Controls.Add(Me.tbSun2Cap)
        Me.xscSun.Controls.Add(Me.tbSun1Cap)
        Me.xscSun.Controls.Add(Me.tbSun6Perc)
        Me.xscSun.Controls.Add(Me.tbSun5Perc)
        Me.xscSun.Controls.Add(Me.tbSun4Perc)
        Me.xscSun.Controls.Add(Me.tbSun3Perc)
        Me.xscSun.Controls.Add(Me.tbSun2Perc)
        Me.xscSun.Controls.Add(Me.tbSun1Perc)
        Me.xscSun.Controls.Add(Me.tbSun6)
        Me.xscSun.Controls.Add(Me.tbSun5)
        Me.xscSun.Controls.Add(Me.tbSun4)
        Me.xscSun.Controls.Add(Me.tbSun3)
        Me.xscSun.Controls.Add(Me.tbSun2)
        Me.xscSun.Controls.Add(Me.tbSun1)
        Me.xscSun.Controls.Add(Me.tbSunCap)
        Me.xscSun.Controls.Add(Me.LabelControl14)
        Me.xscSun.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xscSun.Location = New System.Drawing.Point(2, 2)
        Me.xscSun.Name = "xscSun"
        Me.xscSun.Size = New System.Drawing.Size(634, 81)
        Me.xscSun.TabIndex = 0
        '
        'pSunExtra
        '
        Me.pSunExtra.AllowDrop = True
        Me.pSunExtra.AutoSize = True
        Me.pSunExtra.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pSunExtra.Location = New System.Drawing.Point(0, 65)
        Me.pSunExtra.Name = "pSunExtra"
        Me.pSunExtra.Size = New System.Drawing.Size(599, 11)
        Me.pSunExtra.TabIndex = 111
        '
        'tbSun6Cap
        '
        Me.tbSun6Cap.EditValue = "0"
        Me.tbSun6Cap.Location = New System.Drawing.Point(485, 44)
        Me.tbSun6Cap.Name = "tbSun6Cap"
        Me.tbSun6Cap.Properties.ReadOnly = True
        Me.tbSun6Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbSun6Cap.TabIndex = 110
        '
        'tbSun5Cap
        '
        Me.tbSun5Cap.EditValue = "0"
        Me.tbSun5Cap.Location = New System.Drawing.Point(485, 23)
        Me.tbSun5Cap.Name = "tbSun5Cap"
        Me.tbSun5Cap.Properties.ReadOnly = True
        Me.tbSun5Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbSun5Cap.TabIndex = 109
        '
        'tbSun4Cap
        '
        Me.tbSun4Cap.EditValue = "0"
        Me.tbSun4Cap.Location = New System.Drawing.Point(485, 2)
        Me.tbSun4Cap.Name = "tbSun4Cap"
        Me.tbSun4Cap.Properties.ReadOnly = True
        Me.tbSun4Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbSun4Cap.TabIndex = 108
        '
        'tbSun3Cap
        '
        Me.tbSun3Cap.EditValue = "0"
        Me.tbSun3Cap.Location = New System.Drawing.Point(239, 44)
        Me.tbSun3Cap.Name = "tbSun3Cap"
        Me.tbSun3Cap.Properties.ReadOnly = True
        Me.tbSun3Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbSun3Cap.TabIndex = 107
        '
        'tbSun2Cap
        '
        Me.tbSun2Cap.EditValue = "0"
        Me.tbSun2Cap.Location = New System.Drawing.Point(239, 23)
        Me.tbSun2Cap.Name = "tbSun2Cap"
        Me.tbSun2Cap.Properties.ReadOnly = True
        Me.tbSun2Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbSun2Cap.TabIndex = 106
        '
        'tbSun1Cap
        '
        Me.tbSun1Cap.EditValue = "0"
        Me.tbSun1Cap.Location = New System.Drawing.Point(239, 2)
        Me.tbSun1Cap.Name = "tbSun1Cap"
        Me.tbSun1Cap.Properties.ReadOnly = True
        Me.tbSun1Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbSun1Cap.TabIndex = 105
        '
        'tbSun6Perc
        '
        Me.tbSun6Perc.EditValue = "0"
        Me.tbSun6Perc.Location = New System.Drawing.Point(438, 44)
        Me.tbSun6Perc.Name = "tbSun6Perc"
        Me.tbSun6Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbSun6Perc.TabIndex = 104
        Me.tbSun6Perc.Tag = "2"
        '
        'tbSun5Perc
        '
        Me.tbSun5Perc.EditValue = "0"
        Me.tbSun5Perc.Location = New System.Drawing.Point(438, 23)
        Me.tbSun5Perc.Name = "tbSun5Perc"
        Me.tbSun5Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbSun5Perc.TabIndex = 103
        Me.tbSun5Perc.Tag = "2"
        '
        'tbSun4Perc
        '
        Me.tbSun4Perc.EditValue = "0"
        Me.tbSun4Perc.Location = New System.Drawing.Point(438, 2)
        Me.tbSun4Perc.Name = "tbSun4Perc"
        Me.tbSun4Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbSun4Perc.TabIndex = 102
        Me.tbSun4Perc.Tag = "2"
        '
        'tbSun3Perc
        '
        Me.tbSun3Perc.EditValue = "0"
        Me.tbSun3Perc.Location = New System.Drawing.Point(192, 44)
        Me.tbSun3Perc.Name = "tbSun3Perc"
        Me.tbSun3Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbSun3Perc.TabIndex = 101
        Me.tbSun3Perc.Tag = "2"
        '
        'tbSun2Perc
        '
        Me.tbSun2Perc.EditValue = "0"
        Me.tbSun2Perc.Location = New System.Drawing.Point(192, 23)
        Me.tbSun2Perc.Name = "tbSun2Perc"
        Me.tbSun2Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbSun2Perc.TabIndex = 100
        Me.tbSun2Perc.Tag = "2"
        '
        'tbSun1Perc
        '
        Me.tbSun1Perc.EditValue = "0"
        Me.tbSun1Perc.Location = New System.Drawing.Point(192, 2)
        Me.tbSun1Perc.Name = "tbSun1Perc"
        Me.tbSun1Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbSun1Perc.TabIndex = 99
        Me.tbSun1Perc.Tag = "2"
        '
        'tbSun6
        '
        Me.tbSun6.EditValue = "Empty"
        Me.tbSun6.Location = New System.Drawing.Point(289, 44)
        Me.tbSun6.Name = "tbSun6"
        Me.tbSun6.Properties.Appearance.Options.UseTextOptions = True
        Me.tbSun6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbSun6.Properties.ReadOnly = True
        Me.tbSun6.Size = New System.Drawing.Size(144, 20)
        Me.tbSun6.TabIndex = 98
        Me.tbSun6.Tag = "1"
        '
        'tbSun5
        '
        Me.tbSun5.EditValue = "Empty"
        Me.tbSun5.Location = New System.Drawing.Point(289, 23)
        Me.tbSun5.Name = "tbSun5"
        Me.tbSun5.Properties.Appearance.Options.UseTextOptions = True
        Me.tbSun5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbSun5.Properties.ReadOnly = True
        Me.tbSun5.Size = New System.Drawing.Size(144, 20)
        Me.tbSun5.TabIndex = 97
        Me.tbSun5.Tag = "1"
        '
        'tbSun4
        '
        Me.tbSun4.EditValue = "Empty"
        Me.tbSun4.Location = New System.Drawing.Point(289, 2)
        Me.tbSun4.Name = "tbSun4"
        Me.tbSun4.Properties.Appearance.Options.UseTextOptions = True
        Me.tbSun4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbSun4.Properties.ReadOnly = True
        Me.tbSun4.Size = New System.Drawing.Size(144, 20)
        Me.tbSun4.TabIndex = 96
        Me.tbSun4.Tag = "1"
        '
        'tbSun3
        '
        Me.tbSun3.EditValue = "Empty"
        Me.tbSun3.Location = New System.Drawing.Point(42, 44)
        Me.tbSun3.Name = "tbSun3"
        Me.tbSun3.Properties.Appearance.Options.UseTextOptions = True
        Me.tbSun3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbSun3.Properties.ReadOnly = True
        Me.tbSun3.Size = New System.Drawing.Size(144, 20)
        Me.tbSun3.TabIndex = 95
        Me.tbSun3.Tag = "1"
        '
        'tbSun2
        '
        Me.tbSun2.EditValue = "Empty"
        Me.tbSun2.Location = New System.Drawing.Point(42, 23)
        Me.tbSun2.Name = "tbSun2"
        Me.tbSun2.Properties.Appearance.Options.UseTextOptions = True
        Me.tbSun2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbSun2.Properties.ReadOnly = True
        Me.tbSun2.Size = New System.Drawing.Size(144, 20)
        Me.tbSun2.TabIndex = 94
        Me.tbSun2.Tag = "1"
        '
        'tbSun1
        '
        Me.tbSun1.EditValue = "Empty"
        Me.tbSun1.Location = New System.Drawing.Point(42, 2)
        Me.tbSun1.Name = "tbSun1"
        Me.tbSun1.Properties.Appearance.Options.UseTextOptions = True
        Me.tbSun1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbSun1.Properties.ReadOnly = True
        Me.tbSun1.Size = New System.Drawing.Size(144, 20)
        Me.tbSun1.TabIndex = 93
        Me.tbSun1.Tag = "1"
        '
        'tbSunCap
        '
        Me.tbSunCap.EditValue = "0"
        Me.tbSunCap.Location = New System.Drawing.Point(0, 23)
        Me.tbSunCap.Name = "tbSunCap"
        Me.tbSunCap.Properties.ReadOnly = True
        Me.tbSunCap.Size = New System.Drawing.Size(41, 20)
        Me.tbSunCap.TabIndex = 4
        Me.tbSunCap.Tag = "0"
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.Location = New System.Drawing.Point(1, 0)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl14.TabIndex = 3
        Me.LabelControl14.Text = "Sun"
        '
        'pSat
        '
        Me.pSat.Controls.Add(Me.xscSat)
        Me.pSat.Dock = System.Windows.Forms.DockStyle.Top
        Me.pSat.Location = New System.Drawing.Point(0, 425)
        Me.pSat.Name = "pSat"
        Me.pSat.Size = New System.Drawing.Size(638, 85)
        Me.pSat.TabIndex = 10
        '
        'xscSat
        '
        Me.xscSat.AllowDrop = True
        Me.xscSat.Controls.Add(Me.pSatExtra)
        Me.xscSat.Controls.Add(Me.tbSat6Cap)
        Me.xscSat.Controls.Add(Me.tbSat5Cap)
        Me.xscSat.Controls.Add(Me.tbSat4Cap)
        Me.xscSat.Controls.Add(Me.tbSat3Cap)
        Me.xscSat.Controls.Add(Me.tbSat2Cap)
        Me.xscSat.Controls.Add(Me.tbSat1Cap)
        Me.xscSat.Controls.Add(Me.tbSat6Perc)
        Me.xscSat.Controls.Add(Me.tbSat5Perc)
        Me.xscSat.Controls.Add(Me.tbSat4Perc)
        Me.xscSat.Controls.Add(Me.tbSat3Perc)
        Me.xscSat.Controls.Add(Me.tbSat2Perc)
        Me.xscSat.Controls.Add(Me.tbSat1Perc)
        Me.xscSat.Controls.Add(Me.tbSat6)
        Me.xscSat.Controls.Add(Me.tbSat5)
        Me.xscSat.Controls.Add(Me.tbSat4)
        Me.xscSat.Controls.Add(Me.tbSat3)
        Me.xscSat.Controls.Add(Me.tbSat2)
        Me.xscSat.Controls.Add(Me.tbSat1)
        Me.xscSat.Controls.Add(Me.tbSatCap)
        Me.xscSat.Controls.Add(Me.LabelControl13)
        Me.xscSat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xscSat.Location = New System.Drawing.Point(2, 2)
        Me.xscSat.Name = "xscSat"
        Me.xscSat.Size = New System.Drawing.Size(634, 81)
        Me.xscSat.TabIndex = 0
        '
        'pSatExtra
        '
        Me.pSatExtra.AllowDrop = True
        Me.pSatExtra.AutoSize = True
        Me.pSatExtra.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pSatExtra.Location = New System.Drawing.Point(0, 65)
        Me.pSatExtra.Name = "pSatExtra"
        Me.pSatExtra.Size = New System.Drawing.Size(599, 11)
        Me.pSatExtra.TabIndex = 111
        '
        'tbSat6Cap
        '
        Me.tbSat6Cap.EditValue = "0"
        Me.tbSat6Cap.Location = New System.Drawing.Point(485, 44)
        Me.tbSat6Cap.Name = "tbSat6Cap"
        Me.tbSat6Cap.Properties.ReadOnly = True
        Me.tbSat6Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbSat6Cap.TabIndex = 110
        '
        'tbSat5Cap
        '
        Me.tbSat5Cap.EditValue = "0"
        Me.tbSat5Cap.Location = New System.Drawing.Point(485, 23)
        Me.tbSat5Cap.Name = "tbSat5Cap"
        Me.tbSat5Cap.Properties.ReadOnly = True
        Me.tbSat5Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbSat5Cap.TabIndex = 109
        '
        'tbSat4Cap
        '
        Me.tbSat4Cap.EditValue = "0"
        Me.tbSat4Cap.Location = New System.Drawing.Point(485, 2)
        Me.tbSat4Cap.Name = "tbSat4Cap"
        Me.tbSat4Cap.Properties.ReadOnly = True
        Me.tbSat4Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbSat4Cap.TabIndex = 108
        '
        'tbSat3Cap
        '
        Me.tbSat3Cap.EditValue = "0"
        Me.tbSat3Cap.Location = New System.Drawing.Point(239, 44)
        Me.tbSat3Cap.Name = "tbSat3Cap"
        Me.tbSat3Cap.Properties.ReadOnly = True
        Me.tbSat3Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbSat3Cap.TabIndex = 107
        '
        'tbSat2Cap
        '
        Me.tbSat2Cap.EditValue = "0"
        Me.tbSat2Cap.Location = New System.Drawing.Point(239, 23)
        Me.tbSat2Cap.Name = "tbSat2Cap"
        Me.tbSat2Cap.Properties.ReadOnly = True
        Me.tbSat2Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbSat2Cap.TabIndex = 106
        '
        'tbSat1Cap
        '
        Me.tbSat1Cap.EditValue = "0"
        Me.tbSat1Cap.Location = New System.Drawing.Point(239, 2)
        Me.tbSat1Cap.Name = "tbSat1Cap"
        Me.tbSat1Cap.Properties.ReadOnly = True
        Me.tbSat1Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbSat1Cap.TabIndex = 105
        '
        'tbSat6Perc
        '
        Me.tbSat6Perc.EditValue = "0"
        Me.tbSat6Perc.Location = New System.Drawing.Point(438, 44)
        Me.tbSat6Perc.Name = "tbSat6Perc"
        Me.tbSat6Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbSat6Perc.TabIndex = 104
        Me.tbSat6Perc.Tag = "2"
        '
        'tbSat5Perc
        '
        Me.tbSat5Perc.EditValue = "0"
        Me.tbSat5Perc.Location = New System.Drawing.Point(438, 23)
        Me.tbSat5Perc.Name = "tbSat5Perc"
        Me.tbSat5Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbSat5Perc.TabIndex = 103
        Me.tbSat5Perc.Tag = "2"
        '
        'tbSat4Perc
        '
        Me.tbSat4Perc.EditValue = "0"
        Me.tbSat4Perc.Location = New System.Drawing.Point(438, 2)
        Me.tbSat4Perc.Name = "tbSat4Perc"
        Me.tbSat4Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbSat4Perc.TabIndex = 102
        Me.tbSat4Perc.Tag = "2"
        '
        'tbSat3Perc
        '
        Me.tbSat3Perc.EditValue = "0"
        Me.tbSat3Perc.Location = New System.Drawing.Point(192, 44)
        Me.tbSat3Perc.Name = "tbSat3Perc"
        Me.tbSat3Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbSat3Perc.TabIndex = 101
        Me.tbSat3Perc.Tag = "2"
        '
        'tbSat2Perc
        '
        Me.tbSat2Perc.EditValue = "0"
        Me.tbSat2Perc.Location = New System.Drawing.Point(192, 23)
        Me.tbSat2Perc.Name = "tbSat2Perc"
        Me.tbSat2Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbSat2Perc.TabIndex = 100
        Me.tbSat2Perc.Tag = "2"
        '
        'tbSat1Perc
        '
        Me.tbSat1Perc.EditValue = "0"
        Me.tbSat1Perc.Location = New System.Drawing.Point(192, 2)
        Me.tbSat1Perc.Name = "tbSat1Perc"
        Me.tbSat1Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbSat1Perc.TabIndex = 99
        Me.tbSat1Perc.Tag = "2"
        '
        'tbSat6
        '
        Me.tbSat6.EditValue = "Empty"
        Me.tbSat6.Location = New System.Drawing.Point(289, 44)
        Me.tbSat6.Name = "tbSat6"
        Me.tbSat6.Properties.Appearance.Options.UseTextOptions = True
        Me.tbSat6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbSat6.Properties.ReadOnly = True
        Me.tbSat6.Size = New System.Drawing.Size(144, 20)
        Me.tbSat6.TabIndex = 98
        Me.tbSat6.Tag = "1"
        '
        'tbSat5
        '
        Me.tbSat5.EditValue = "Empty"
        Me.tbSat5.Location = New System.Drawing.Point(289, 23)
        Me.tbSat5.Name = "tbSat5"
        Me.tbSat5.Properties.Appearance.Options.UseTextOptions = True
        Me.tbSat5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbSat5.Properties.ReadOnly = True
        Me.tbSat5.Size = New System.Drawing.Size(144, 20)
        Me.tbSat5.TabIndex = 97
        Me.tbSat5.Tag = "1"
        '
        'tbSat4
        '
        Me.tbSat4.EditValue = "Empty"
        Me.tbSat4.Location = New System.Drawing.Point(289, 2)
        Me.tbSat4.Name = "tbSat4"
        Me.tbSat4.Properties.Appearance.Options.UseTextOptions = True
        Me.tbSat4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbSat4.Properties.ReadOnly = True
        Me.tbSat4.Size = New System.Drawing.Size(144, 20)
        Me.tbSat4.TabIndex = 96
        Me.tbSat4.Tag = "1"
        '
        'tbSat3
        '
        Me.tbSat3.EditValue = "Empty"
        Me.tbSat3.Location = New System.Drawing.Point(42, 44)
        Me.tbSat3.Name = "tbSat3"
        Me.tbSat3.Properties.Appearance.Options.UseTextOptions = True
        Me.tbSat3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbSat3.Properties.ReadOnly = True
        Me.tbSat3.Size = New System.Drawing.Size(144, 20)
        Me.tbSat3.TabIndex = 95
        Me.tbSat3.Tag = "1"
        '
        'tbSat2
        '
        Me.tbSat2.EditValue = "Empty"
        Me.tbSat2.Location = New System.Drawing.Point(42, 23)
        Me.tbSat2.Name = "tbSat2"
        Me.tbSat2.Properties.Appearance.Options.UseTextOptions = True
        Me.tbSat2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbSat2.Properties.ReadOnly = True
        Me.tbSat2.Size = New System.Drawing.Size(144, 20)
        Me.tbSat2.TabIndex = 94
        Me.tbSat2.Tag = "1"
        '
        'tbSat1
        '
        Me.tbSat1.EditValue = "Empty"
        Me.tbSat1.Location = New System.Drawing.Point(42, 2)
        Me.tbSat1.Name = "tbSat1"
        Me.tbSat1.Properties.Appearance.Options.UseTextOptions = True
        Me.tbSat1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbSat1.Properties.ReadOnly = True
        Me.tbSat1.Size = New System.Drawing.Size(144, 20)
        Me.tbSat1.TabIndex = 93
        Me.tbSat1.Tag = "1"
        '
        'tbSatCap
        '
        Me.tbSatCap.EditValue = "0"
        Me.tbSatCap.Location = New System.Drawing.Point(0, 23)
        Me.tbSatCap.Name = "tbSatCap"
        Me.tbSatCap.Properties.ReadOnly = True
        Me.tbSatCap.Size = New System.Drawing.Size(41, 20)
        Me.tbSatCap.TabIndex = 4
        Me.tbSatCap.Tag = "0"
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl13.Location = New System.Drawing.Point(1, 0)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl13.TabIndex = 3
        Me.LabelControl13.Text = "Sat"
        '
        'pFri
        '
        Me.pFri.Controls.Add(Me.xscFri)
        Me.pFri.Dock = System.Windows.Forms.DockStyle.Top
        Me.pFri.Location = New System.Drawing.Point(0, 340)
        Me.pFri.Name = "pFri"
        Me.pFri.Size = New System.Drawing.Size(638, 85)
        Me.pFri.TabIndex = 8
        '
        'xscFri
        '
        Me.xscFri.AllowDrop = True
        Me.xscFri.Controls.Add(Me.pFriExtra)
        Me.xscFri.Controls.Add(Me.tbFri6Cap)
        Me.xscFri.Controls.Add(Me.tbFri5Cap)
        Me.xscFri.Controls.Add(Me.tbFri4Cap)
        Me.xscFri.Controls.Add(Me.tbFri3Cap)
        Me.xscFri.Controls.Add(Me.tbFri2Cap)
        Me.xscFri.Controls.Add(Me.tbFri1Cap)
        Me.xscFri.Controls.Add(Me.tbFri6Perc)
        Me.xscFri.Controls.Add(Me.tbFri5Perc)
        Me.xscFri.Controls.Add(Me.tbFri4Perc)
        Me.xscFri.Controls.Add(Me.tbFri3Perc)
        Me.xscFri.Controls.Add(Me.tbFri2Perc)
        Me.xscFri.Controls.Add(Me.tbFri1Perc)
        Me.xscFri.Controls.Add(Me.tbFri6)
        Me.xscFri.Controls.Add(Me.tbFri5)
        Me.xscFri.Controls.Add(Me.tbFri4)
        Me.xscFri.Controls.Add(Me.tbFri3)
        Me.xscFri.Controls.Add(Me.tbFri2)
        Me.xscFri.Controls.Add(Me.tbFri1)
        Me.xscFri.Controls.Add(Me.tbFriCap)
        Me.xscFri.Controls.Add(Me.LabelControl12)
        Me.xscFri.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xscFri.Location = New System.Drawing.Point(2, 2)
        Me.xscFri.Name = "xscFri"
        Me.xscFri.Size = New System.Drawing.Size(634, 81)
        Me.xscFri.TabIndex = 0
        '
        'pFriExtra
        '
        Me.pFriExtra.AllowDrop = True
        Me.pFriExtra.AutoSize = True
        Me.pFriExtra.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pFriExtra.Location = New System.Drawing.Point(0, 65)
        Me.pFriExtra.Name = "pFriExtra"
        Me.pFriExtra.Size = New System.Drawing.Size(599, 11)
        Me.pFriExtra.TabIndex = 93
        '
        'tbFri6Cap
        '
        Me.tbFri6Cap.EditValue = "0"
        Me.tbFri6Cap.Location = New System.Drawing.Point(485, 44)
        Me.tbFri6Cap.Name = "tbFri6Cap"
        Me.tbFri6Cap.Properties.ReadOnly = True
        Me.tbFri6Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbFri6Cap.TabIndex = 92
        '
        'tbFri5Cap
        '
        Me.tbFri5Cap.EditValue = "0"
        Me.tbFri5Cap.Location = New System.Drawing.Point(485, 23)
        Me.tbFri5Cap.Name = "tbFri5Cap"
        Me.tbFri5Cap.Properties.ReadOnly = True
        Me.tbFri5Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbFri5Cap.TabIndex = 91
        '
        'tbFri4Cap
        '
        Me.tbFri4Cap.EditValue = "0"
        Me.tbFri4Cap.Location = New System.Drawing.Point(485, 2)
        Me.tbFri4Cap.Name = "tbFri4Cap"
        Me.tbFri4Cap.Properties.ReadOnly = True
        Me.tbFri4Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbFri4Cap.TabIndex = 90
        '
        'tbFri3Cap
        '
        Me.tbFri3Cap.EditValue = "0"
        Me.tbFri3Cap.Location = New System.Drawing.Point(239, 44)
        Me.tbFri3Cap.Name = "tbFri3Cap"
        Me.tbFri3Cap.Properties.ReadOnly = True
        Me.tbFri3Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbFri3Cap.TabIndex = 89
        '
        'tbFri2Cap
        '
        Me.tbFri2Cap.EditValue = "0"
        Me.tbFri2Cap.Location = New System.Drawing.Point(239, 23)
        Me.tbFri2Cap.Name = "tbFri2Cap"
        Me.tbFri2Cap.Properties.ReadOnly = True
        Me.tbFri2Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbFri2Cap.TabIndex = 88
        '
        'tbFri1Cap
        '
        Me.tbFri1Cap.EditValue = "0"
        Me.tbFri1Cap.Location = New System.Drawing.Point(239, 2)
        Me.tbFri1Cap.Name = "tbFri1Cap"
        Me.tbFri1Cap.Properties.ReadOnly = True
        Me.tbFri1Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbFri1Cap.TabIndex = 87
        '
        'tbFri6Perc
        '
        Me.tbFri6Perc.EditValue = "0"
        Me.tbFri6Perc.Location = New System.Drawing.Point(438, 44)
        Me.tbFri6Perc.Name = "tbFri6Perc"
        Me.tbFri6Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbFri6Perc.TabIndex = 86
        Me.tbFri6Perc.Tag = "2"
        '
        'tbFri5Perc
        '
        Me.tbFri5Perc.EditValue = "0"
        Me.tbFri5Perc.Location = New System.Drawing.Point(438, 23)
        Me.tbFri5Perc.Name = "tbFri5Perc"
        Me.tbFri5Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbFri5Perc.TabIndex = 85
        Me.tbFri5Perc.Tag = "2"
        '
        'tbFri4Perc
        '
        Me.tbFri4Perc.EditValue = "0"
        Me.tbFri4Perc.Location = New System.Drawing.Point(438, 2)
        Me.tbFri4Perc.Name = "tbFri4Perc"
        Me.tbFri4Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbFri4Perc.TabIndex = 84
        Me.tbFri4Perc.Tag = "2"
        '
        'tbFri3Perc
        '
        Me.tbFri3Perc.EditValue = "0"
        Me.tbFri3Perc.Location = New System.Drawing.Point(192, 44)
        Me.tbFri3Perc.Name = "tbFri3Perc"
        Me.tbFri3Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbFri3Perc.TabIndex = 83
        Me.tbFri3Perc.Tag = "2"
        '
        'tbFri2Perc
        '
        Me.tbFri2Perc.EditValue = "0"
        Me.tbFri2Perc.Location = New System.Drawing.Point(192, 23)
        Me.tbFri2Perc.Name = "tbFri2Perc"
        Me.tbFri2Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbFri2Perc.TabIndex = 82
        Me.tbFri2Perc.Tag = "2"
        '
        'tbFri1Perc
        '
        Me.tbFri1Perc.EditValue = "0"
        Me.tbFri1Perc.Location = New System.Drawing.Point(192, 2)
        Me.tbFri1Perc.Name = "tbFri1Perc"
        Me.tbFri1Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbFri1Perc.TabIndex = 81
        Me.tbFri1Perc.Tag = "2"
        '
        'tbFri6
        '
        Me.tbFri6.EditValue = "Empty"
        Me.tbFri6.Location = New System.Drawing.Point(289, 44)
        Me.tbFri6.Name = "tbFri6"
        Me.tbFri6.Properties.Appearance.Options.UseTextOptions = True
        Me.tbFri6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbFri6.Properties.ReadOnly = True
        Me.tbFri6.Size = New System.Drawing.Size(144, 20)
        Me.tbFri6.TabIndex = 80
        Me.tbFri6.Tag = "1"
        '
        'tbFri5
        '
        Me.tbFri5.EditValue = "Empty"
        Me.tbFri5.Location = New System.Drawing.Point(289, 23)
        Me.tbFri5.Name = "tbFri5"
        Me.tbFri5.Properties.Appearance.Options.UseTextOptions = True
        Me.tbFri5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbFri5.Properties.ReadOnly = True
        Me.tbFri5.Size = New System.Drawing.Size(144, 20)
        Me.tbFri5.TabIndex = 79
        Me.tbFri5.Tag = "1"
        '
        'tbFri4
        '
        Me.tbFri4.EditValue = "Empty"
        Me.tbFri4.Location = New System.Drawing.Point(289, 2)
        Me.tbFri4.Name = "tbFri4"
        Me.tbFri4.Properties.Appearance.Options.UseTextOptions = True
        Me.tbFri4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbFri4.Properties.ReadOnly = True
        Me.tbFri4.Size = New System.Drawing.Size(144, 20)
        Me.tbFri4.TabIndex = 78
        Me.tbFri4.Tag = "1"
        '
        'tbFri3
        '
        Me.tbFri3.EditValue = "Empty"
        Me.tbFri3.Location = New System.Drawing.Point(42, 44)
        Me.tbFri3.Name = "tbFri3"
        Me.tbFri3.Properties.Appearance.Options.UseTextOptions = True
        Me.tbFri3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbFri3.Properties.ReadOnly = True
        Me.tbFri3.Size = New System.Drawing.Size(144, 20)
        Me.tbFri3.TabIndex = 77
        Me.tbFri3.Tag = "1"
        '
        'tbFri2
        '
        Me.tbFri2.EditValue = "Empty"
        Me.tbFri2.Location = New System.Drawing.Point(42, 23)
        Me.tbFri2.Name = "tbFri2"
        Me.tbFri2.Properties.Appearance.Options.UseTextOptions = True
        Me.tbFri2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbFri2.Properties.ReadOnly = True
        Me.tbFri2.Size = New System.Drawing.Size(144, 20)
        Me.tbFri2.TabIndex = 76
        Me.tbFri2.Tag = "1"
        '
        'tbFri1
        '
        Me.tbFri1.EditValue = "Empty"
        Me.tbFri1.Location = New System.Drawing.Point(42, 2)
        Me.tbFri1.Name = "tbFri1"
        Me.tbFri1.Properties.Appearance.Options.UseTextOptions = True
        Me.tbFri1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbFri1.Properties.ReadOnly = True
        Me.tbFri1.Size = New System.Drawing.Size(144, 20)
        Me.tbFri1.TabIndex = 75
        Me.tbFri1.Tag = "1"
        '
        'tbFriCap
        '
        Me.tbFriCap.EditValue = "0"
        Me.tbFriCap.Location = New System.Drawing.Point(0, 23)
        Me.tbFriCap.Name = "tbFriCap"
        Me.tbFriCap.Properties.ReadOnly = True
        Me.tbFriCap.Size = New System.Drawing.Size(41, 20)
        Me.tbFriCap.TabIndex = 4
        Me.tbFriCap.Tag = "0"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.Location = New System.Drawing.Point(1, 0)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl12.TabIndex = 3
        Me.LabelControl12.Text = "Fri"
        '
        'pThu
        '
        Me.pThu.Controls.Add(Me.xscThu)
        Me.pThu.Dock = System.Windows.Forms.DockStyle.Top
        Me.pThu.Location = New System.Drawing.Point(0, 255)
        Me.pThu.Name = "pThu"
        Me.pThu.Size = New System.Drawing.Size(638, 85)
        Me.pThu.TabIndex = 6
        '
        'xscThu
        '
        Me.xscThu.AllowDrop = True
        Me.xscThu.Controls.Add(Me.pThuExtra)
        Me.xscThu.Controls.Add(Me.tbThu6Cap)
        Me.xscThu.Controls.Add(Me.tbThu5Cap)
        Me.xscThu.Controls.Add(Me.tbThu4Cap)
        Me.xscThu.Controls.Add(Me.tbThu3Cap)

    End Sub
End Class
