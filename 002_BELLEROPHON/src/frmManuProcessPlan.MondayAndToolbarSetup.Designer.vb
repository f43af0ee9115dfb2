Partial Class frmManuProcessPlan
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.xscMon.Controls.Add(Me.tbMon3)
        Me.xscMon.Controls.Add(Me.tbMon2)
        Me.xscMon.Controls.Add(Me.tbMon1)
        Me.xscMon.Controls.Add(Me.tbMonCap)
        Me.xscMon.Controls.Add(Me.LabelControl8)
        Me.xscMon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xscMon.Location = New System.Drawing.Point(2, 2)
        Me.xscMon.Name = "xscMon"
        Me.xscMon.Size = New System.Drawing.Size(634, 81)
        Me.xscMon.TabIndex = 0
        '
        'pMonExtra
        '
        Me.pMonExtra.AllowDrop = True
        Me.pMonExtra.AutoSize = True
        Me.pMonExtra.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pMonExtra.Location = New System.Drawing.Point(0, 66)
        Me.pMonExtra.Name = "pMonExtra"
        Me.pMonExtra.Size = New System.Drawing.Size(599, 11)
        Me.pMonExtra.TabIndex = 23
        '
        'tbMon6Cap
        '
        Me.tbMon6Cap.EditValue = "0"
        Me.tbMon6Cap.Location = New System.Drawing.Point(485, 45)
        Me.tbMon6Cap.Name = "tbMon6Cap"
        Me.tbMon6Cap.Properties.ReadOnly = True
        Me.tbMon6Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbMon6Cap.TabIndex = 20
        '
        'tbMon5Cap
        '
        Me.tbMon5Cap.EditValue = "0"
        Me.tbMon5Cap.Location = New System.Drawing.Point(485, 24)
        Me.tbMon5Cap.Name = "tbMon5Cap"
        Me.tbMon5Cap.Properties.ReadOnly = True
        Me.tbMon5Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbMon5Cap.TabIndex = 19
        '
        'tbMon4Cap
        '
        Me.tbMon4Cap.EditValue = "0"
        Me.tbMon4Cap.Location = New System.Drawing.Point(485, 3)
        Me.tbMon4Cap.Name = "tbMon4Cap"
        Me.tbMon4Cap.Properties.ReadOnly = True
        Me.tbMon4Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbMon4Cap.TabIndex = 18
        '
        'tbMon3Cap
        '
        Me.tbMon3Cap.EditValue = "0"
        Me.tbMon3Cap.Location = New System.Drawing.Point(239, 45)
        Me.tbMon3Cap.Name = "tbMon3Cap"
        Me.tbMon3Cap.Properties.ReadOnly = True
        Me.tbMon3Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbMon3Cap.TabIndex = 17
        '
        'tbMon2Cap
        '
        Me.tbMon2Cap.EditValue = "0"
        Me.tbMon2Cap.Location = New System.Drawing.Point(239, 24)
        Me.tbMon2Cap.Name = "tbMon2Cap"
        Me.tbMon2Cap.Properties.ReadOnly = True
        Me.tbMon2Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbMon2Cap.TabIndex = 16
        '
        'tbMon1Cap
        '
        Me.tbMon1Cap.EditValue = "0"
        Me.tbMon1Cap.Location = New System.Drawing.Point(239, 3)
        Me.tbMon1Cap.Name = "tbMon1Cap"
        Me.tbMon1Cap.Properties.ReadOnly = True
        Me.tbMon1Cap.Size = New System.Drawing.Size(41, 20)
        Me.tbMon1Cap.TabIndex = 15
        '
        'tbMon6Perc
        '
        Me.tbMon6Perc.EditValue = "0"
        Me.tbMon6Perc.Location = New System.Drawing.Point(438, 45)
        Me.tbMon6Perc.Name = "tbMon6Perc"
        Me.tbMon6Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbMon6Perc.TabIndex = 14
        Me.tbMon6Perc.Tag = "2"
        '
        'tbMon5Perc
        '
        Me.tbMon5Perc.EditValue = "0"
        Me.tbMon5Perc.Location = New System.Drawing.Point(438, 24)
        Me.tbMon5Perc.Name = "tbMon5Perc"
        Me.tbMon5Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbMon5Perc.TabIndex = 13
        Me.tbMon5Perc.Tag = "2"
        '
        'tbMon4Perc
        '
        Me.tbMon4Perc.EditValue = "0"
        Me.tbMon4Perc.Location = New System.Drawing.Point(438, 3)
        Me.tbMon4Perc.Name = "tbMon4Perc"
        Me.tbMon4Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbMon4Perc.TabIndex = 12
        Me.tbMon4Perc.Tag = "2"
        '
        'tbMon3Perc
        '
        Me.tbMon3Perc.EditValue = "0"
        Me.tbMon3Perc.Location = New System.Drawing.Point(192, 45)
        Me.tbMon3Perc.Name = "tbMon3Perc"
        Me.tbMon3Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbMon3Perc.TabIndex = 11
        Me.tbMon3Perc.Tag = "2"
        '
        'tbMon2Perc
        '
        Me.tbMon2Perc.EditValue = "0"
        Me.tbMon2Perc.Location = New System.Drawing.Point(192, 24)
        Me.tbMon2Perc.Name = "tbMon2Perc"
        Me.tbMon2Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbMon2Perc.TabIndex = 10
        Me.tbMon2Perc.Tag = "2"
        '
        'tbMon1Perc
        '
        Me.tbMon1Perc.EditValue = "0"
        Me.tbMon1Perc.Location = New System.Drawing.Point(192, 3)
        Me.tbMon1Perc.Name = "tbMon1Perc"
        Me.tbMon1Perc.Size = New System.Drawing.Size(41, 20)
        Me.tbMon1Perc.TabIndex = 9
        Me.tbMon1Perc.Tag = "2"
        '
        'tbMon6
        '
        Me.tbMon6.EditValue = "Empty"
        Me.tbMon6.Location = New System.Drawing.Point(289, 45)
        Me.tbMon6.Name = "tbMon6"
        Me.tbMon6.Properties.Appearance.Options.UseTextOptions = True
        Me.tbMon6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbMon6.Properties.ReadOnly = True
        Me.tbMon6.Size = New System.Drawing.Size(144, 20)
        Me.tbMon6.TabIndex = 8
        Me.tbMon6.Tag = "1"
        '
        'tbMon5
        '
        Me.tbMon5.EditValue = "Empty"
        Me.tbMon5.Location = New System.Drawing.Point(289, 24)
        Me.tbMon5.Name = "tbMon5"
        Me.tbMon5.Properties.Appearance.Options.UseTextOptions = True
        Me.tbMon5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbMon5.Properties.ReadOnly = True
        Me.tbMon5.Size = New System.Drawing.Size(144, 20)
        Me.tbMon5.TabIndex = 7
        Me.tbMon5.Tag = "1"
        '
        'tbMon4
        '
        Me.tbMon4.EditValue = "Empty"
        Me.tbMon4.Location = New System.Drawing.Point(289, 3)
        Me.tbMon4.Name = "tbMon4"
        Me.tbMon4.Properties.Appearance.Options.UseTextOptions = True
        Me.tbMon4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbMon4.Properties.ReadOnly = True
        Me.tbMon4.Size = New System.Drawing.Size(144, 20)
        Me.tbMon4.TabIndex = 6
        Me.tbMon4.Tag = "1"
        '
        'tbMon3
        '
        Me.tbMon3.EditValue = "Empty"
        Me.tbMon3.Location = New System.Drawing.Point(42, 45)
        Me.tbMon3.Name = "tbMon3"
        Me.tbMon3.Properties.Appearance.Options.UseTextOptions = True
        Me.tbMon3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbMon3.Properties.ReadOnly = True
        Me.tbMon3.Size = New System.Drawing.Size(144, 20)
        Me.tbMon3.TabIndex = 5
        Me.tbMon3.Tag = "1"
        '
        'tbMon2
        '
        Me.tbMon2.EditValue = "Empty"
        Me.tbMon2.Location = New System.Drawing.Point(42, 24)
        Me.tbMon2.Name = "tbMon2"
        Me.tbMon2.Properties.Appearance.Options.UseTextOptions = True
        Me.tbMon2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbMon2.Properties.ReadOnly = True
        Me.tbMon2.Size = New System.Drawing.Size(144, 20)
        Me.tbMon2.TabIndex = 4
        Me.tbMon2.Tag = "1"
        '
        'tbMon1
        '
        Me.tbMon1.EditValue = "Empty"
        Me.tbMon1.Location = New System.Drawing.Point(42, 3)
        Me.tbMon1.Name = "tbMon1"
        Me.tbMon1.Properties.Appearance.Options.UseTextOptions = True
        Me.tbMon1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbMon1.Properties.ReadOnly = True
        Me.tbMon1.Size = New System.Drawing.Size(144, 20)
        Me.tbMon1.TabIndex = 3
        Me.tbMon1.Tag = "1"
        '
        'tbMonCap
        '
        Me.tbMonCap.EditValue = "0"
        Me.tbMonCap.Location = New System.Drawing.Point(0, 24)
        Me.tbMonCap.Name = "tbMonCap"
        Me.tbMonCap.Properties.ReadOnly = True
        Me.tbMonCap.Size = New System.Drawing.Size(41, 20)
        Me.tbMonCap.TabIndex = 2
        Me.tbMonCap.Tag = "0"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Location = New System.Drawing.Point(1, 0)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl8.TabIndex = 1
        Me.LabelControl8.Text = "Mon"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.LabelControl23)
        Me.PanelControl1.Controls.Add(Me.LabelControl22)
        Me.PanelControl1.Controls.Add(Me.LabelControl21)
        Me.PanelControl1.Controls.Add(Me.LabelControl20)
        Me.PanelControl1.Controls.Add(Me.LabelControl19)
        Me.PanelControl1.Controls.Add(Me.LabelControl18)
        Me.PanelControl1.Controls.Add(Me.LabelControl17)
        Me.PanelControl1.Controls.Add(Me.btnRefreshSlots)
        Me.PanelControl1.Controls.Add(Me.txtgroupcap)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.cutCapPlanDropDown)
        Me.PanelControl1.Controls.Add(Me.groupcombo)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(638, 40)
        Me.PanelControl1.TabIndex = 0
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Options.UseTextOptions = True
        Me.LabelControl23.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl23.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl23.Location = New System.Drawing.Point(4, 24)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl23.TabIndex = 28
        Me.LabelControl23.Text = "Day Cap"
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Options.UseTextOptions = True
        Me.LabelControl22.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl22.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl22.Location = New System.Drawing.Point(487, 24)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl22.TabIndex = 29
        Me.LabelControl22.Text = "Parts"
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Options.UseTextOptions = True
        Me.LabelControl21.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl21.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl21.Location = New System.Drawing.Point(242, 24)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl21.TabIndex = 28
        Me.LabelControl21.Text = "Parts"
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Options.UseTextOptions = True
        Me.LabelControl20.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl20.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl20.Location = New System.Drawing.Point(440, 24)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl20.TabIndex = 27
        Me.LabelControl20.Text = "Cap %"
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Options.UseTextOptions = True
        Me.LabelControl19.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl19.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl19.Location = New System.Drawing.Point(194, 24)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl19.TabIndex = 26
        Me.LabelControl19.Text = "Cap %"
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Options.UseTextOptions = True
        Me.LabelControl18.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl18.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl18.Location = New System.Drawing.Point(293, 24)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(143, 13)
        Me.LabelControl18.TabIndex = 25
        Me.LabelControl18.Text = "Colour"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Options.UseTextOptions = True
        Me.LabelControl17.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl17.Location = New System.Drawing.Point(46, 24)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(143, 13)
        Me.LabelControl17.TabIndex = 24
        Me.LabelControl17.Text = "Colour"
        '
        'btnRefreshSlots
        '
        Me.btnRefreshSlots.Location = New System.Drawing.Point(534, 3)
        Me.btnRefreshSlots.Name = "btnRefreshSlots"
        Me.btnRefreshSlots.Size = New System.Drawing.Size(75, 20)
        Me.btnRefreshSlots.TabIndex = 23
        Me.btnRefreshSlots.Text = "Refresh"
        '
        'txtgroupcap
        '
        Me.txtgroupcap.EditValue = "0"
        Me.txtgroupcap.Location = New System.Drawing.Point(487, 3)
        Me.txtgroupcap.Name = "txtgroupcap"
        Me.txtgroupcap.Properties.ReadOnly = True
        Me.txtgroupcap.Size = New System.Drawing.Size(41, 20)
        Me.txtgroupcap.TabIndex = 0
        '
        'LabelControl3
        '
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(407, 6)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl3.TabIndex = 1
        Me.LabelControl3.Text = "Group Capacity"
        '
        'cutCapPlanDropDown
        '
        Me.cutCapPlanDropDown.Location = New System.Drawing.Point(241, 3)
        Me.cutCapPlanDropDown.Name = "cutCapPlanDropDown"
        Me.cutCapPlanDropDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cutCapPlanDropDown.Size = New System.Drawing.Size(160, 20)
        Me.cutCapPlanDropDown.TabIndex = 0
        '
        'groupcombo
        '
        Me.groupcombo.Location = New System.Drawing.Point(44, 3)
        Me.groupcombo.Name = "groupcombo"
        Me.groupcombo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.groupcombo.Size = New System.Drawing.Size(144, 20)
        Me.groupcombo.TabIndex = 0
        '
        'LabelControl2
        '
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(194, 2)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(41, 22)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "Machine"
        '
        'LabelControl1
        '
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(3, 6)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Group"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Clear Slot"
        Me.BarButtonItem2.Id = 1
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem2})
        Me.BarManager1.MaxItemId = 2
        '
        'cmBlank
        '
        Me.cmBlank.Name = "cmBlank"
        Me.cmBlank.Size = New System.Drawing.Size(61, 4)
        '
        'frmManuProcessPlan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(868, 638)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmManuProcessPlan"
        Me.ShowInTaskbar = False
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.xtcColours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcColours.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        CType(Me.pHiddenControls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pHiddenControls.ResumeLayout(False)
        CType(Me.hiddengroupdefault, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hiddengroupidlist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hiddenCheckList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hiddenCutCapPlanList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcColRank, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvColRank, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.gcColours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvColours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.clbDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.cboxDayList.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbAvParts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbWeeksToPull.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbDailyCap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbWeekCap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xscMain.ResumeLayout(False)
        CType(Me.pSun, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pSun.ResumeLayout(False)
        Me.xscSun.ResumeLayout(False)
        Me.xscSun.PerformLayout()
        CType(Me.pSunExtra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSun6Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSun5Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSun4Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSun3Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSun2Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSun1Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSun6Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSun5Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSun4Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSun3Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSun2Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSun1Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSun6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSun5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSun4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSun3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSun2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSun1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSunCap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pSat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pSat.ResumeLayout(False)
        Me.xscSat.ResumeLayout(False)
        Me.xscSat.PerformLayout()
        CType(Me.pSatExtra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSat6Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSat5Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSat4Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSat3Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSat2Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSat1Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSat6Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSat5Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSat4Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSat3Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSat2Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSat1Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSat6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSat5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSat4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSat3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSat2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSat1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSatCap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pFri, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pFri.ResumeLayout(False)
        Me.xscFri.ResumeLayout(False)
        Me.xscFri.PerformLayout()
        CType(Me.pFriExtra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFri6Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFri5Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFri4Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFri3Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFri2Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFri1Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFri6Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFri5Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFri4Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFri3Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFri2Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFri1Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFri6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFri5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFri4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFri3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFri2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFri1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFriCap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pThu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pThu.ResumeLayout(False)
        Me.xscThu.ResumeLayout(False)
        Me.xscThu.PerformLayout()
        CType(Me.pThuExtra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbThu6Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbThu5Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbThu4Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbThu3Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbThu2Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbThu1Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbThu6Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbThu5Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbThu4Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbThu3Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbThu2Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbThu1Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbThu6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbThu5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbThu4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbThu3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbThu2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbThu1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbThuCap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pWed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pWed.ResumeLayout(False)
        Me.xscWed.ResumeLayout(False)
        Me.xscWed.PerformLayout()
        CType(Me.pWedExtra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbWed6Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbWed5Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbWed4Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbWed3Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbWed2Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbWed1Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbWed6Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbWed5Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbWed4Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbWed3Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbWed2Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbWed1Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbWed6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbWed5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbWed4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbWed3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbWed2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbWed1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbWedCap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pTue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pTue.ResumeLayout(False)
        Me.xscTue.ResumeLayout(False)
        Me.xscTue.PerformLayout()
        CType(Me.pTueExtra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTue6Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTue5Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTue4Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTue3Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTue2Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTue1Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTue6Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTue5Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTue4Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTue3Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTue2Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTue1Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTue6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTue5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTue4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTue3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTue2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTue1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTueCap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pMon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pMon.ResumeLayout(False)
        Me.xscMon.ResumeLayout(False)
        Me.xscMon.PerformLayout()
        CType(Me.pMonExtra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMon6Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMon5Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMon4Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMon3Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMon2Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMon1Cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMon6Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMon5Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMon4Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMon3Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMon2Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMon1Perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMon6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMon5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMon4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMon3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMon2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMon1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMonCap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.txtgroupcap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cutCapPlanDropDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupcombo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
