Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress.XtraEditors

Partial Public Class frmHRStaffDetail
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHRStaffDetail))
        Me.bttnViewUpdate.ImageList = Me.ImageCollection1
        Me.bttnViewUpdate.Location = New System.Drawing.Point(102, 298)
        Me.bttnViewUpdate.Name = "bttnViewUpdate"
        Me.bttnViewUpdate.Size = New System.Drawing.Size(93, 37)
        Me.bttnViewUpdate.TabIndex = 23
        Me.bttnViewUpdate.Text = "Update"
        Me.LabelControl35.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl35.Appearance.Options.UseFont = True
        Me.LabelControl35.Location = New System.Drawing.Point(0, 160)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(150, 14)
        Me.LabelControl35.TabIndex = 21
        Me.LabelControl35.Text = "Total Unauthorized Days"
        Me.LabelControl26.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl26.Appearance.Options.UseFont = True
        Me.LabelControl26.Location = New System.Drawing.Point(0, 120)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(231, 14)
        Me.LabelControl26.TabIndex = 16
        Me.LabelControl26.Text = "Total Maternity/Paternity Leave Days"
        Me.bttnViewAdd.ImageIndex = 3
        Me.bttnViewAdd.ImageList = Me.ImageCollection1
        Me.bttnViewAdd.Location = New System.Drawing.Point(3, 298)
        Me.bttnViewAdd.Name = "bttnViewAdd"
        Me.bttnViewAdd.Size = New System.Drawing.Size(93, 37)
        Me.bttnViewAdd.TabIndex = 22
        Me.bttnViewAdd.Text = "Add"
        Me.LabelControl33.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl33.Appearance.Options.UseFont = True
        Me.LabelControl33.Location = New System.Drawing.Point(0, 41)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(106, 14)
        Me.LabelControl33.TabIndex = 19
        Me.LabelControl33.Text = "Total Days Illness"
        Me.tabpageClockIn.Controls.Add(Me.XtraScrollableControl4)
        Me.tabpageClockIn.Name = "tabpageClockIn"
        Me.tabpageClockIn.Size = New System.Drawing.Size(1210, 469)
        Me.tabpageClockIn.Text = "Clocking In"
        '
        'XtraScrollableControl4
        '
        Me.XtraScrollableControl4.Controls.Add(Me.SplitContainerControl7)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(1210, 469)
        Me.XtraScrollableControl4.TabIndex = 0
        Me.SplitContainerControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl7.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl7.Name = "SplitContainerControl7"
        Me.SplitContainerControl7.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl7.Panel1.Controls.Add(Me.gridPrint)
        Me.SplitContainerControl7.Panel1.Text = "Panel1"
        Me.SplitContainerControl7.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl7.Panel2.Controls.Add(Me.bttnBarcode)
        Me.SplitContainerControl7.Panel2.Controls.Add(Me.bttnCancelPrint)
        Me.SplitContainerControl7.Panel2.Controls.Add(Me.bttnInsert)
        Me.SplitContainerControl7.Panel2.Controls.Add(Me.picPrint)
        Me.SplitContainerControl7.Panel2.Text = "Panel2"
        Me.SplitContainerControl7.Size = New System.Drawing.Size(1210, 469)
        Me.SplitContainerControl7.SplitterPosition = 435
        Me.SplitContainerControl7.TabIndex = 80
        Me.SplitContainerControl7.Text = "SplitContainerControl7"
        '
        'gridPrint
        '
        Me.gridPrint.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridPrint.EmbeddedNavigator
        '
        Me.gridPrint.EmbeddedNavigator.Name = ""
        Me.gridPrint.Location = New System.Drawing.Point(0, 0)
        Me.gridPrint.MainView = Me.gridviewPrint
        Me.gridPrint.Name = "gridPrint"
        Me.gridPrint.Size = New System.Drawing.Size(435, 469)
        Me.gridPrint.TabIndex = 0
        Me.gridPrint.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewPrint})
        '
        'gridviewPrint
        '
        Me.gridviewPrint.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewPrint.GridControl = Me.gridPrint
        Me.gridviewPrint.Name = "gridviewPrint"
        Me.gridviewPrint.OptionsBehavior.Editable = False
        Me.gridviewPrint.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewPrint.OptionsView.ShowGroupPanel = False
        Me.gridviewPrint.OptionsView.ShowIndicator = False
        '
        'bttnBarcode
        '
        Me.bttnBarcode.ImageIndex = 0
        Me.bttnBarcode.ImageList = Me.ImageCollection1
        Me.bttnBarcode.Location = New System.Drawing.Point(21, 420)
        Me.bttnBarcode.Name = "bttnBarcode"
        Me.bttnBarcode.Size = New System.Drawing.Size(110, 35)
        Me.bttnBarcode.TabIndex = 80
        Me.bttnBarcode.Text = "Print Barcode"
        '
        'bttnCancelPrint
        '
        Me.bttnCancelPrint.ImageIndex = 2
        Me.bttnCancelPrint.ImageList = Me.ImageCollection1
        Me.bttnCancelPrint.Location = New System.Drawing.Point(138, 349)
        Me.bttnCancelPrint.Name = "bttnCancelPrint"
        Me.bttnCancelPrint.Size = New System.Drawing.Size(94, 56)
        Me.bttnCancelPrint.TabIndex = 2
        Me.bttnCancelPrint.Text = "Cancel"
        Me.bttnCancelPrint.Visible = False
        '
        'bttnInsert
        '
        Me.bttnInsert.Appearance.Options.UseTextOptions = True
        Me.bttnInsert.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnInsert.ImageIndex = 0
        Me.bttnInsert.ImageList = Me.ImageCollection2
        Me.bttnInsert.Location = New System.Drawing.Point(21, 349)
        Me.bttnInsert.Name = "bttnInsert"
        Me.bttnInsert.Size = New System.Drawing.Size(94, 56)
        Me.bttnInsert.TabIndex = 1
        Me.bttnInsert.Text = "New Print"
        '
        'ImageCollection2
        '
        Me.ImageCollection2.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageCollection2.ImageStream = CType(resources.GetObject("ImageCollection2.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'picPrint
        '
        Me.picPrint.Location = New System.Drawing.Point(21, 3)
        Me.picPrint.Name = "picPrint"
        Me.picPrint.Size = New System.Drawing.Size(265, 340)
        Me.picPrint.TabIndex = 0
        '
        'schedStoreStaffAttendance
        '
        Me.schedStoreStaffAttendance.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("SYSID", ""))
        Me.schedStoreStaffAttendance.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer)), "None", "&None"))
        Me.schedStoreStaffAttendance.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer)), "Important", "&Important"))
        Me.schedStoreStaffAttendance.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)), "Business", "&Business"))
        Me.schedStoreStaffAttendance.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer)), "Personal", "&Personal"))
        Me.schedStoreStaffAttendance.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer)), "Vacation", "&Vacation"))
        Me.schedStoreStaffAttendance.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(147, Byte), Integer)), "Must Attend", "Must &Attend"))
        Me.schedStoreStaffAttendance.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(255, Byte), Integer)), "Travel Required", "&Travel Required"))
        Me.schedStoreStaffAttendance.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(152, Byte), Integer)), "Needs Preparation", "&Needs Preparation"))
        Me.schedStoreStaffAttendance.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(233, Byte), Integer)), "Birthday", "&Birthday"))
        Me.schedStoreStaffAttendance.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(223, Byte), Integer)), "Anniversary", "&Anniversary"))
        Me.schedStoreStaffAttendance.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(165, Byte), Integer)), "Phone Call", "Phone &Call"))
        '
        'myReader
        '
        Me.myReader.Enabled = True
        Me.myReader.Location = New System.Drawing.Point(0, 0)
        Me.myReader.Name = "myReader"
        Me.myReader.Size = New System.Drawing.Size(75, 23)
        Me.myReader.TabIndex = 0
        '
        'ImageCollection3
        '
        Me.ImageCollection3.ImageSize = New System.Drawing.Size(150, 138)
        Me.ImageCollection3.ImageStream = CType(resources.GetObject("ImageCollection3.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'schedStoreAttend
        '
        Me.schedStoreAttend.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.LimeGreen, "None", "&None"))
        Me.schedStoreAttend.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.Red, "Important", "&Important"))
        Me.schedStoreAttend.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.Yellow, "Business", "&Business"))
        Me.schedStoreAttend.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer)), "Personal", "&Personal"))
        Me.schedStoreAttend.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.Blue, "Vacation", "&Vacation"))
        Me.schedStoreAttend.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.Pink, "Must Attend", "Must &Attend"))
        Me.schedStoreAttend.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(255, Byte), Integer)), "Travel Required", "&Travel Required"))
        Me.schedStoreAttend.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(152, Byte), Integer)), "Needs Preparation", "&Needs Preparation"))
        Me.schedStoreAttend.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(233, Byte), Integer)), "Birthday", "&Birthday"))
        Me.schedStoreAttend.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(223, Byte), Integer)), "Anniversary", "&Anniversary"))
        Me.schedStoreAttend.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(165, Byte), Integer)), "Phone Call", "Phone &Call"))
        '
        'frmHRStaffDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1219, 500)
        Me.Controls.Add(Me.tabStaffDetail)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmHRStaffDetail"
        Me.Text = "frmHRStaffDetail"
        CType(Me.gridStaffAttendance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewStaffAttendance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabStaffDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabStaffDetail.ResumeLayout(False)
        Me.tabPageInfo.ResumeLayout(False)
        Me.XtraScrollableControl5.ResumeLayout(False)
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        CType(Me.picStaff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl16.ResumeLayout(False)
        Me.PanelControl16.PerformLayout()
        CType(Me.memoNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.txtDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSurname.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtForename.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.txtEMail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMobilePhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHomePhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPostcode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.txtStartDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNINumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboDeptGen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCanSell.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEnabled.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.PanelControl4.PerformLayout()
        CType(Me.gridEPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewEPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtERelationship.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEPostcode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEContact.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEAddress4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEAddress3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEAddress2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEAddress1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpageJobRole.ResumeLayout(False)
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl2.ResumeLayout(False)
        Me.tabPageJobDetail.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.PanelControl15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl15.ResumeLayout(False)
        CType(Me.pnlSalesOutlets, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSalesOutlets.ResumeLayout(False)
        Me.pnlSalesOutlets.PerformLayout()
        CType(Me.comboOutlet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCodeReq.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridSalesOutlets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewSalesOutlets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl14.ResumeLayout(False)
        Me.PanelControl14.PerformLayout()
        CType(Me.txtOverHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFlex.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLeave.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radiogroupRate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJobTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radiogroupEmpType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboDepartment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radiogroupTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboDivision.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRoleCanSell.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboLine.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSalary.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPageSchedule.ResumeLayout(False)
        CType(Me.schedStaffHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.schedStoreStaffHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlApplyCancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlApplyCancel.ResumeLayout(False)
        CType(Me.pnlFlex, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFlex.ResumeLayout(False)
        Me.pnlFlex.PerformLayout()
        CType(Me.timeFlexStartThursday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFlexStartMonday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFlexStartTuesday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFlexStartSaturday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFlexStartSunday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFlexStartWednesday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFlexStartFriday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFlexFinThursday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFlexFinMonday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFlexFinTuesday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFlexFinSaturday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFlexFinSunday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFlexFinWednesday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFlexFinFriday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlTimes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTimes.ResumeLayout(False)
        Me.pnlTimes.PerformLayout()
        CType(Me.chkMonday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchStartSunday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchStartSaturday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchStartWednesday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchFinThursday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchStartTuesday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchStartFriday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchStartMonday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchFinMonday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeStartFriday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeStartThursday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchStartThursday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchFinTuesday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFinThursday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFinFriday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTuesday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchFinSaturday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFinMonday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeStartMonday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWednesday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchFinSunday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeStartWednesday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFinWednesday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkThursday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchFinWednesday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFinTuesday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeStartTuesday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFriday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchFinFriday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeStartSunday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFinSunday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSaturday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFinSaturday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeStartSaturday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSunday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl9.ResumeLayout(False)
        CType(Me.pnlSchedStaffWeeks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSchedStaffWeeks.ResumeLayout(False)
        CType(Me.PanelControl18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl18.ResumeLayout(False)
        Me.PanelControl18.PerformLayout()
        CType(Me.pnlPattern, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPattern.ResumeLayout(False)
        Me.pnlPattern.PerformLayout()
        CType(Me.dateWeek.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateWeek.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl17.ResumeLayout(False)
        CType(Me.pnlSchedTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSchedTemplate.ResumeLayout(False)
        CType(Me.PanelControl19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl19.ResumeLayout(False)
        Me.PanelControl19.PerformLayout()
        CType(Me.comboTemplates.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl11.ResumeLayout(False)
        Me.PanelControl11.PerformLayout()
        CType(Me.comboWeek.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl12.ResumeLayout(False)
        Me.tabpageTrainingAndDevelopment.ResumeLayout(False)
        CType(Me.tabTandD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabTandD.ResumeLayout(False)
        Me.tabpageQual.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        Me.scrollQual.ResumeLayout(False)
        CType(Me.split2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.split2.ResumeLayout(False)
        CType(Me.PanelControl25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl25.ResumeLayout(False)
        CType(Me.gridEducation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewEducation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl22.ResumeLayout(False)
        Me.PanelControl22.PerformLayout()
        CType(Me.pnlEd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEd.ResumeLayout(False)
        Me.pnlEd.PerformLayout()
        CType(Me.dateeditAttainedEd.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateeditAttainedEd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLevelEd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubjectEd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboLocationEd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.split3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.split3.ResumeLayout(False)
        CType(Me.PanelControl26, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl26.ResumeLayout(False)
        CType(Me.gridProfessional, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewProfessional, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl23.ResumeLayout(False)
        Me.PanelControl23.PerformLayout()
        CType(Me.pnlPro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPro.ResumeLayout(False)
        Me.pnlPro.PerformLayout()
        CType(Me.dateeditAttainedPro.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateeditAttainedPro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLevelPro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubjectPro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl27, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl27.ResumeLayout(False)
        CType(Me.gridVocational, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewVocational, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl24.ResumeLayout(False)
        Me.PanelControl24.PerformLayout()
        CType(Me.pnlVoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlVoc.ResumeLayout(False)
        Me.pnlVoc.PerformLayout()
        CType(Me.dateeditAttainedVoc.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateeditAttainedVoc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLevelVoc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubjectVoc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpageTraining.ResumeLayout(False)
        CType(Me.SplitContainerControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl6.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        CType(Me.pnlCourses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCourses.ResumeLayout(False)
        Me.pnlCourses.PerformLayout()
        CType(Me.gridCourses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewCourses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnl3rdParty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl3rdParty.ResumeLayout(False)
        Me.pnl3rdParty.PerformLayout()
        CType(Me.chk3rdPayed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radio3rdDay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt3rdName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.time3rdEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date3rdEnd.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date3rdEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.time3rdStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date3rdStart.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date3rdStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlPlans, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPlans.ResumeLayout(False)
        CType(Me.gridPlans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewPlans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl8.ResumeLayout(False)
        Me.PanelControl8.PerformLayout()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        CType(Me.pnlBttnView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBttnView.ResumeLayout(False)
        CType(Me.gridTraining, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewTraining, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl10.ResumeLayout(False)
        CType(Me.comboCurrLvl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        Me.PanelControl6.PerformLayout()
        Me.tabpageSicknessAndHolidays.ResumeLayout(False)
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl3.ResumeLayout(False)
        Me.scrollEdit.ResumeLayout(False)
        Me.scrollEdit.PerformLayout()
        CType(Me.radioDay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPayed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDoctorsNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEditNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboDateStart.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboDateStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboDateEnd.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboDateEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scrollView.ResumeLayout(False)
        Me.scrollView.PerformLayout()
        Me.tabpageClockIn.ResumeLayout(False)
        Me.XtraScrollableControl4.ResumeLayout(False)
        CType(Me.SplitContainerControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl7.ResumeLayout(False)
        CType(Me.gridPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPrint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.schedStoreStaffAttendance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myReader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.schedStoreAttend, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
