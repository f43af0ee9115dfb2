Partial Public Class frmHRStaffDetail
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.LabelControl30.Size = New System.Drawing.Size(14, 14)
        Me.LabelControl30.TabIndex = 36
        Me.LabelControl30.Text = "ID"
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Location = New System.Drawing.Point(397, 7)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(81, 14)
        Me.LabelControl20.TabIndex = 35
        Me.LabelControl20.Text = "Date Of Birth"
        '
        'txtSurname
        '
        Me.txtSurname.Location = New System.Drawing.Point(215, 23)
        Me.txtSurname.Name = "txtSurname"
        Me.txtSurname.Size = New System.Drawing.Size(146, 20)
        Me.txtSurname.TabIndex = 33
        '
        'txtForename
        '
        Me.txtForename.Location = New System.Drawing.Point(57, 23)
        Me.txtForename.Name = "txtForename"
        Me.txtForename.Size = New System.Drawing.Size(152, 20)
        Me.txtForename.TabIndex = 34
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(6, 23)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(39, 20)
        Me.txtTitle.TabIndex = 15
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(7, 7)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(26, 14)
        Me.LabelControl6.TabIndex = 6
        Me.LabelControl6.Text = "Title"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(216, 7)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(54, 14)
        Me.LabelControl2.TabIndex = 9
        Me.LabelControl2.Text = "Surname"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(58, 7)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(59, 14)
        Me.LabelControl10.TabIndex = 15
        Me.LabelControl10.Text = "Forename"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.txtEMail)
        Me.PanelControl1.Controls.Add(Me.LabelControl40)
        Me.PanelControl1.Controls.Add(Me.txtMobilePhone)
        Me.PanelControl1.Controls.Add(Me.txtHomePhone)
        Me.PanelControl1.Controls.Add(Me.LabelControl11)
        Me.PanelControl1.Controls.Add(Me.txtPostcode)
        Me.PanelControl1.Controls.Add(Me.txtAddress4)
        Me.PanelControl1.Controls.Add(Me.txtAddress3)
        Me.PanelControl1.Controls.Add(Me.txtAddress2)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.txtAddress1)
        Me.PanelControl1.Controls.Add(Me.LabelControl7)
        Me.PanelControl1.Controls.Add(Me.LabelControl4)
        Me.PanelControl1.Location = New System.Drawing.Point(141, 59)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(679, 137)
        Me.PanelControl1.TabIndex = 29
        '
        'txtEMail
        '
        Me.txtEMail.Location = New System.Drawing.Point(270, 109)
        Me.txtEMail.Name = "txtEMail"
        Me.txtEMail.Size = New System.Drawing.Size(204, 20)
        Me.txtEMail.TabIndex = 34
        '
        'LabelControl40
        '
        Me.LabelControl40.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl40.Appearance.Options.UseFont = True
        Me.LabelControl40.Location = New System.Drawing.Point(271, 94)
        Me.LabelControl40.Name = "LabelControl40"
        Me.LabelControl40.Size = New System.Drawing.Size(36, 14)
        Me.LabelControl40.TabIndex = 33
        Me.LabelControl40.Text = "E-Mail"
        '
        'txtMobilePhone
        '
        Me.txtMobilePhone.Location = New System.Drawing.Point(270, 65)
        Me.txtMobilePhone.Name = "txtMobilePhone"
        Me.txtMobilePhone.Properties.Mask.EditMask = "\d\d\d\d\d\d\d\d\d\d\d"
        Me.txtMobilePhone.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtMobilePhone.Size = New System.Drawing.Size(204, 20)
        Me.txtMobilePhone.TabIndex = 29
        '
        'txtHomePhone
        '
        Me.txtHomePhone.Location = New System.Drawing.Point(270, 21)
        Me.txtHomePhone.Name = "txtHomePhone"
        Me.txtHomePhone.Properties.Mask.EditMask = "(\(\d\d\d\d\)) \d\d\d\d\d\d"
        Me.txtHomePhone.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtHomePhone.Size = New System.Drawing.Size(204, 20)
        Me.txtHomePhone.TabIndex = 30
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(6, 112)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(63, 14)
        Me.LabelControl11.TabIndex = 28
        Me.LabelControl11.Text = "Post Code"
        '
        'txtPostcode
        '
        Me.txtPostcode.Location = New System.Drawing.Point(75, 109)
        Me.txtPostcode.Name = "txtPostcode"
        Me.txtPostcode.Size = New System.Drawing.Size(134, 20)
        Me.txtPostcode.TabIndex = 28
        '
        'txtAddress4
        '
        Me.txtAddress4.Location = New System.Drawing.Point(6, 87)
        Me.txtAddress4.Name = "txtAddress4"
        Me.txtAddress4.Size = New System.Drawing.Size(203, 20)
        Me.txtAddress4.TabIndex = 29
        '
        'txtAddress3
        '
        Me.txtAddress3.Location = New System.Drawing.Point(6, 65)
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress3.Size = New System.Drawing.Size(203, 20)
        Me.txtAddress3.TabIndex = 30
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(6, 43)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(203, 20)
        Me.txtAddress2.TabIndex = 31
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(271, 50)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(83, 14)
        Me.LabelControl3.TabIndex = 10
        Me.LabelControl3.Text = "Mobile Phone"
        '
        'txtAddress1
        '
        Me.txtAddress1.EditValue = ""
        Me.txtAddress1.Location = New System.Drawing.Point(6, 21)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(203, 20)
        Me.txtAddress1.TabIndex = 32
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(7, 6)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(49, 14)
        Me.LabelControl7.TabIndex = 7
        Me.LabelControl7.Text = "Address"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(271, 6)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(78, 14)
        Me.LabelControl4.TabIndex = 11
        Me.LabelControl4.Text = "Home Phone"
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.txtStartDate)
        Me.PanelControl3.Controls.Add(Me.lblStartTitleDate)
        Me.PanelControl3.Controls.Add(Me.lblStartTitle)
        Me.PanelControl3.Controls.Add(Me.lblRole)
        Me.PanelControl3.Controls.Add(Me.txtNINumber)
        Me.PanelControl3.Controls.Add(Me.LabelControl46)
        Me.PanelControl3.Controls.Add(Me.comboDeptGen)
        Me.PanelControl3.Controls.Add(Me.LabelControl1)
        Me.PanelControl3.Controls.Add(Me.lblBradfordNo)
        Me.PanelControl3.Controls.Add(Me.chkCanSell)
        Me.PanelControl3.Controls.Add(Me.lblEndDate)
        Me.PanelControl3.Controls.Add(Me.LabelControl5)
        Me.PanelControl3.Controls.Add(Me.LabelControl42)
        Me.PanelControl3.Controls.Add(Me.lblEndTitle)
        Me.PanelControl3.Controls.Add(Me.chkEnabled)
        Me.PanelControl3.Controls.Add(Me.LabelControl8)
        Me.PanelControl3.Location = New System.Drawing.Point(3, 202)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(817, 87)
        Me.PanelControl3.TabIndex = 31
        '
        'txtStartDate
        '
        Me.txtStartDate.Location = New System.Drawing.Point(192, 19)
        Me.txtStartDate.Name = "txtStartDate"
        Me.txtStartDate.Properties.Mask.EditMask = "d"
        Me.txtStartDate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTime
        Me.txtStartDate.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtStartDate.Size = New System.Drawing.Size(84, 20)
        Me.txtStartDate.TabIndex = 36
        '
        'lblStartTitleDate
        '
        Me.lblStartTitleDate.Location = New System.Drawing.Point(381, 23)
        Me.lblStartTitleDate.Name = "lblStartTitleDate"
        Me.lblStartTitleDate.Size = New System.Drawing.Size(0, 13)
        Me.lblStartTitleDate.TabIndex = 49
        Me.lblStartTitleDate.Visible = False
        '
        'lblStartTitle
        '
        Me.lblStartTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartTitle.Appearance.Options.UseFont = True
        Me.lblStartTitle.Location = New System.Drawing.Point(381, 6)
        Me.lblStartTitle.Name = "lblStartTitle"
        Me.lblStartTitle.Size = New System.Drawing.Size(150, 14)
        Me.lblStartTitle.TabIndex = 48
        Me.lblStartTitle.Text = "Start Date As (Job Title)"
        Me.lblStartTitle.Visible = False
        '
        'lblRole
        '
        Me.lblRole.Location = New System.Drawing.Point(113, 23)
        Me.lblRole.Name = "lblRole"
        Me.lblRole.Size = New System.Drawing.Size(0, 13)
        Me.lblRole.TabIndex = 47
        '
        'txtNINumber
        '
        Me.txtNINumber.Location = New System.Drawing.Point(192, 58)
        Me.txtNINumber.Name = "txtNINumber"
        Me.txtNINumber.Properties.Mask.EditMask = "\p{Lu}\p{Lu} [0-9][0-9] [0-9][0-9] [0-9][0-9] \p{Lu}"
        Me.txtNINumber.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtNINumber.Size = New System.Drawing.Size(179, 20)
        Me.txtNINumber.TabIndex = 46
        '
        'LabelControl46
        '
        Me.LabelControl46.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl46.Appearance.Options.UseFont = True
        Me.LabelControl46.Location = New System.Drawing.Point(7, 44)
        Me.LabelControl46.Name = "LabelControl46"
        Me.LabelControl46.Size = New System.Drawing.Size(74, 14)
        Me.LabelControl46.TabIndex = 45
        Me.LabelControl46.Text = "Department"
        '
        'comboDeptGen
        '
        Me.comboDeptGen.Location = New System.Drawing.Point(6, 58)
        Me.comboDeptGen.Name = "comboDeptGen"
        Me.comboDeptGen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboDeptGen.Size = New System.Drawing.Size(179, 20)
        Me.comboDeptGen.TabIndex = 44
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(7, 6)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(78, 14)
        Me.LabelControl1.TabIndex = 8
        Me.LabelControl1.Text = "Bradford No."
        '
        'lblBradfordNo
        '
        Me.lblBradfordNo.Location = New System.Drawing.Point(7, 23)
        Me.lblBradfordNo.Name = "lblBradfordNo"
        Me.lblBradfordNo.Size = New System.Drawing.Size(0, 13)
        Me.lblBradfordNo.TabIndex = 25
        '
        'chkCanSell
        '
        Me.chkCanSell.Location = New System.Drawing.Point(488, 57)
        Me.chkCanSell.Name = "chkCanSell"
        Me.chkCanSell.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCanSell.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(16, 37, 127)
        Me.chkCanSell.Properties.Appearance.Options.UseFont = True
        Me.chkCanSell.Properties.Appearance.Options.UseForeColor = True
        Me.chkCanSell.Properties.Caption = "Can Sell"
        Me.chkCanSell.Size = New System.Drawing.Size(75, 19)
        Me.chkCanSell.TabIndex = 32
        '
        'lblEndDate
        '
        Me.lblEndDate.Location = New System.Drawing.Point(292, 23)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(0, 13)
        Me.lblEndDate.TabIndex = 29
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(113, 6)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(27, 14)
        Me.LabelControl5.TabIndex = 12
        Me.LabelControl5.Text = "Role"
        '
        'LabelControl42
        '
        Me.LabelControl42.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl42.Appearance.Options.UseFont = True
        Me.LabelControl42.Location = New System.Drawing.Point(193, 44)
        Me.LabelControl42.Name = "LabelControl42"
        Me.LabelControl42.Size = New System.Drawing.Size(165, 14)
        Me.LabelControl42.TabIndex = 30
        Me.LabelControl42.Text = "National Insurance Number"
        '
        'lblEndTitle
        '
        Me.lblEndTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndTitle.Appearance.Options.UseFont = True
        Me.lblEndTitle.Location = New System.Drawing.Point(292, 6)
        Me.lblEndTitle.Name = "lblEndTitle"
        Me.lblEndTitle.Size = New System.Drawing.Size(56, 14)
        Me.lblEndTitle.TabIndex = 28
        Me.lblEndTitle.Text = "End Date"
        '
        'chkEnabled
        '
        Me.chkEnabled.Location = New System.Drawing.Point(388, 57)
        Me.chkEnabled.Name = "chkEnabled"
        Me.chkEnabled.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnabled.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(16, 37, 127)
        Me.chkEnabled.Properties.Appearance.Options.UseFont = True
        Me.chkEnabled.Properties.Appearance.Options.UseForeColor = True
        Me.chkEnabled.Properties.Caption = "Enabled"
        Me.chkEnabled.Size = New System.Drawing.Size(75, 19)
        Me.chkEnabled.TabIndex = 23
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(193, 6)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(65, 14)
        Me.LabelControl8.TabIndex = 13
        Me.LabelControl8.Text = "Start Date"
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.bttnAddPhone)
        Me.PanelControl4.Controls.Add(Me.bttnRemovePhone)
        Me.PanelControl4.Controls.Add(Me.gridEPhone)
        Me.PanelControl4.Controls.Add(Me.txtERelationship)
        Me.PanelControl4.Controls.Add(Me.LabelControl15)
        Me.PanelControl4.Controls.Add(Me.LabelControl13)
        Me.PanelControl4.Controls.Add(Me.txtEPostcode)
        Me.PanelControl4.Controls.Add(Me.txtEContact)
        Me.PanelControl4.Controls.Add(Me.LabelControl12)
        Me.PanelControl4.Controls.Add(Me.txtEAddress4)
        Me.PanelControl4.Controls.Add(Me.txtEAddress3)
        Me.PanelControl4.Controls.Add(Me.LabelControl9)
        Me.PanelControl4.Controls.Add(Me.LabelControl14)
        Me.PanelControl4.Controls.Add(Me.txtEAddress2)
        Me.PanelControl4.Controls.Add(Me.txtEAddress1)
        Me.PanelControl4.Location = New System.Drawing.Point(3, 295)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(618, 174)
        Me.PanelControl4.TabIndex = 32
        '
        'bttnAddPhone
        '
        Me.bttnAddPhone.Location = New System.Drawing.Point(536, 63)
        Me.bttnAddPhone.Name = "bttnAddPhone"
        Me.bttnAddPhone.Size = New System.Drawing.Size(75, 23)
        Me.bttnAddPhone.TabIndex = 42
        Me.bttnAddPhone.Text = "Add"
        '
        'bttnRemovePhone
        '
        Me.bttnRemovePhone.Location = New System.Drawing.Point(536, 92)
        Me.bttnRemovePhone.Name = "bttnRemovePhone"
        Me.bttnRemovePhone.Size = New System.Drawing.Size(75, 23)
        Me.bttnRemovePhone.TabIndex = 41
        Me.bttnRemovePhone.Text = "Remove"
        '
        'gridEPhone
        '
        Me.gridEPhone.EmbeddedNavigator.Name = ""
        Me.gridEPhone.Location = New System.Drawing.Point(276, 63)
        Me.gridEPhone.MainView = Me.gridviewEPhone
        Me.gridEPhone.Name = "gridEPhone"
        Me.gridEPhone.Size = New System.Drawing.Size(254, 101)
        Me.gridEPhone.TabIndex = 40
        Me.gridEPhone.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewEPhone})
        '
        'gridviewEPhone
        '
        Me.gridviewEPhone.GridControl = Me.gridEPhone
        Me.gridviewEPhone.Name = "gridviewEPhone"
        Me.gridviewEPhone.OptionsBehavior.Editable = False
        Me.gridviewEPhone.OptionsView.ShowGroupPanel = False
        Me.gridviewEPhone.OptionsView.ShowIndicator = False
        '
        'txtERelationship
        '
        Me.txtERelationship.Location = New System.Drawing.Point(275, 20)
        Me.txtERelationship.Name = "txtERelationship"
        Me.txtERelationship.Size = New System.Drawing.Size(204, 20)
        Me.txtERelationship.TabIndex = 34
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Location = New System.Drawing.Point(276, 46)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(133, 14)
        Me.LabelControl15.TabIndex = 33
        Me.LabelControl15.Text = "Emergency Telephone"
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(7, 151)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(63, 14)
        Me.LabelControl13.TabIndex = 34
        Me.LabelControl13.Text = "Post Code"
        '
        'txtEPostcode
        '
        Me.txtEPostcode.Location = New System.Drawing.Point(75, 148)
        Me.txtEPostcode.Name = "txtEPostcode"
        Me.txtEPostcode.Size = New System.Drawing.Size(134, 20)
        Me.txtEPostcode.TabIndex = 35
        '
        'txtEContact
        '
        Me.txtEContact.EditValue = ""
        Me.txtEContact.Location = New System.Drawing.Point(6, 20)
        Me.txtEContact.Name = "txtEContact"
        Me.txtEContact.Size = New System.Drawing.Size(263, 20)
        Me.txtEContact.TabIndex = 33
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(276, 6)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(76, 14)
        Me.LabelControl12.TabIndex = 33
        Me.LabelControl12.Text = "Relationship"
        '
        'txtEAddress4
        '
        Me.txtEAddress4.Location = New System.Drawing.Point(6, 126)
        Me.txtEAddress4.Name = "txtEAddress4"
        Me.txtEAddress4.Size = New System.Drawing.Size(203, 20)
        Me.txtEAddress4.TabIndex = 36
        '
        'txtEAddress3
        '
        Me.txtEAddress3.Location = New System.Drawing.Point(6, 104)
        Me.txtEAddress3.Name = "txtEAddress3"
        Me.txtEAddress3.Size = New System.Drawing.Size(203, 20)
        Me.txtEAddress3.TabIndex = 37
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(7, 6)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(119, 14)
        Me.LabelControl9.TabIndex = 35
        Me.LabelControl9.Text = "Emergency Contact"
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Location = New System.Drawing.Point(6, 46)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(119, 14)
        Me.LabelControl14.TabIndex = 33
        Me.LabelControl14.Text = "Emergency Address"
        '
        'txtEAddress2
        '
        Me.txtEAddress2.Location = New System.Drawing.Point(6, 82)
        Me.txtEAddress2.Name = "txtEAddress2"
        Me.txtEAddress2.Size = New System.Drawing.Size(203, 20)
        Me.txtEAddress2.TabIndex = 38
        '
        'txtEAddress1
        '
        Me.txtEAddress1.EditValue = ""
        Me.txtEAddress1.Location = New System.Drawing.Point(6, 60)
        Me.txtEAddress1.Name = "txtEAddress1"
        Me.txtEAddress1.Size = New System.Drawing.Size(203, 20)
        Me.txtEAddress1.TabIndex = 39
        '
        'tabpageJobRole
        '
        Me.tabpageJobRole.Controls.Add(Me.XtraTabControl2)
        Me.tabpageJobRole.Name = "tabpageJobRole"
        Me.tabpageJobRole.Size = New System.Drawing.Size(1210, 469)
        Me.tabpageJobRole.Text = "Job Role"
        '
        'XtraTabControl2
        '
        Me.XtraTabControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl2.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl2.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl2.Name = "XtraTabControl2"
        Me.XtraTabControl2.SelectedTabPage = Me.tabPageJobDetail
        Me.XtraTabControl2.Size = New System.Drawing.Size(1210, 469)
        Me.XtraTabControl2.TabIndex = 15
        Me.XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabPageJobDetail, Me.tabPageSchedule})
        '
        'tabPageJobDetail
        '
        Me.tabPageJobDetail.Controls.Add(Me.XtraScrollableControl1)
        Me.tabPageJobDetail.Name = "tabPageJobDetail"
        Me.tabPageJobDetail.Size = New System.Drawing.Size(1201, 438)
        Me.tabPageJobDetail.Text = "Detail"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.PanelControl15)
        Me.XtraScrollableControl1.Controls.Add(Me.pnlSalesOutlets)
        Me.XtraScrollableControl1.Controls.Add(Me.PanelControl14)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(1201, 438)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'PanelControl15
        '
        Me.PanelControl15.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl15.Controls.Add(Me.bttnSaveJobRole)
        Me.PanelControl15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl15.Location = New System.Drawing.Point(0, 433)
        Me.PanelControl15.Name = "PanelControl15"
        Me.PanelControl15.Size = New System.Drawing.Size(1201, 5)
        Me.PanelControl15.TabIndex = 91
        '
        'bttnSaveJobRole
        '
        Me.bttnSaveJobRole.ImageIndex = 1
        Me.bttnSaveJobRole.ImageList = Me.ImageCollection1
        Me.bttnSaveJobRole.Location = New System.Drawing.Point(3, 3)
        Me.bttnSaveJobRole.Name = "bttnSaveJobRole"
        Me.bttnSaveJobRole.Size = New System.Drawing.Size(116, 29)
        Me.bttnSaveJobRole.TabIndex = 74
        Me.bttnSaveJobRole.Text = "Apply Changes"
        '
        'pnlSalesOutlets
        '
        Me.pnlSalesOutlets.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlSalesOutlets.Controls.Add(Me.comboOutlet)
        Me.pnlSalesOutlets.Controls.Add(Me.chkCodeReq)
        Me.pnlSalesOutlets.Controls.Add(Me.bttnOutletRemove)
        Me.pnlSalesOutlets.Controls.Add(Me.bttnOutletDefault)
        Me.pnlSalesOutlets.Controls.Add(Me.bttnOutletAdd)
        Me.pnlSalesOutlets.Controls.Add(Me.LabelControl49)
        Me.pnlSalesOutlets.Controls.Add(Me.gridSalesOutlets)
        Me.pnlSalesOutlets.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSalesOutlets.Location = New System.Drawing.Point(0, 231)
        Me.pnlSalesOutlets.Name = "pnlSalesOutlets"
        Me.pnlSalesOutlets.Size = New System.Drawing.Size(1201, 202)
        Me.pnlSalesOutlets.TabIndex = 76
        Me.pnlSalesOutlets.Visible = False
        '
        'comboOutlet
        '
        Me.comboOutlet.Location = New System.Drawing.Point(3, 139)
        Me.comboOutlet.Name = "comboOutlet"
        Me.comboOutlet.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboOutlet.Size = New System.Drawing.Size(150, 20)
        Me.comboOutlet.TabIndex = 80
        '
        'chkCodeReq
        '
        Me.chkCodeReq.Location = New System.Drawing.Point(267, 180)
        Me.chkCodeReq.Name = "chkCodeReq"
        Me.chkCodeReq.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCodeReq.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(16, 37, 127)
        Me.chkCodeReq.Properties.Appearance.Options.UseFont = True
        Me.chkCodeReq.Properties.Appearance.Options.UseForeColor = True
        Me.chkCodeReq.Properties.Caption = "Code Req"
        Me.chkCodeReq.Size = New System.Drawing.Size(82, 19)
        Me.chkCodeReq.TabIndex = 79
        '
        'bttnOutletRemove
        '
        Me.bttnOutletRemove.Location = New System.Drawing.Point(223, 139)
        Me.bttnOutletRemove.Name = "bttnOutletRemove"
        Me.bttnOutletRemove.Size = New System.Drawing.Size(62, 35)
        Me.bttnOutletRemove.TabIndex = 78
        Me.bttnOutletRemove.Text = "Remove"
        '
        'bttnOutletDefault
        '
        Me.bttnOutletDefault.Appearance.Options.UseTextOptions = True
        Me.bttnOutletDefault.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnOutletDefault.Location = New System.Drawing.Point(287, 139)
        Me.bttnOutletDefault.Name = "bttnOutletDefault"
        Me.bttnOutletDefault.Size = New System.Drawing.Size(62, 35)
        Me.bttnOutletDefault.TabIndex = 77
        Me.bttnOutletDefault.Text = "Set As Default"
        '
        'bttnOutletAdd
        '
        Me.bttnOutletAdd.Location = New System.Drawing.Point(159, 139)
        Me.bttnOutletAdd.Name = "bttnOutletAdd"
        Me.bttnOutletAdd.Size = New System.Drawing.Size(62, 35)
        Me.bttnOutletAdd.TabIndex = 76
        Me.bttnOutletAdd.Text = "Add"
        '
        'LabelControl49
        '
        Me.LabelControl49.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl49.Appearance.Options.UseFont = True
        Me.LabelControl49.Location = New System.Drawing.Point(3, 2)
        Me.LabelControl49.Name = "LabelControl49"
        Me.LabelControl49.Size = New System.Drawing.Size(80, 14)
        Me.LabelControl49.TabIndex = 75
        Me.LabelControl49.Text = "Sales Outlets"
        '
        'gridSalesOutlets
        '
        Me.gridSalesOutlets.EmbeddedNavigator.Name = ""
        Me.gridSalesOutlets.Location = New System.Drawing.Point(3, 17)
        Me.gridSalesOutlets.MainView = Me.gridviewSalesOutlets
        Me.gridSalesOutlets.Name = "gridSalesOutlets"
        Me.gridSalesOutlets.Size = New System.Drawing.Size(346, 116)
        Me.gridSalesOutlets.TabIndex = 44
        Me.gridSalesOutlets.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewSalesOutlets})
        '
        'gridviewSalesOutlets
        '
        Me.gridviewSalesOutlets.GridControl = Me.gridSalesOutlets
        Me.gridviewSalesOutlets.Name = "gridviewSalesOutlets"
        Me.gridviewSalesOutlets.OptionsBehavior.Editable = False
        Me.gridviewSalesOutlets.OptionsCustomization.AllowGroup = False
        Me.gridviewSalesOutlets.OptionsView.ShowGroupPanel = False
        Me.gridviewSalesOutlets.OptionsView.ShowIndicator = False
        '
        'PanelControl14
        '
        Me.PanelControl14.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl14.Controls.Add(Me.LabelControl60)
        Me.PanelControl14.Controls.Add(Me.txtOverHours)
        Me.PanelControl14.Controls.Add(Me.LabelControl59)
        Me.PanelControl14.Controls.Add(Me.chkFlex)
        Me.PanelControl14.Controls.Add(Me.lblTotalEntitle)
        Me.PanelControl14.Controls.Add(Me.LabelControl18)
        Me.PanelControl14.Controls.Add(Me.LabelControl27)
        Me.PanelControl14.Controls.Add(Me.LabelControl17)
        Me.PanelControl14.Controls.Add(Me.txtLeave)
        Me.PanelControl14.Controls.Add(Me.LabelControl36)
        Me.PanelControl14.Controls.Add(Me.LabelControl21)
        Me.PanelControl14.Controls.Add(Me.LabelControl16)
        Me.PanelControl14.Controls.Add(Me.radiogroupRate)
        Me.PanelControl14.Controls.Add(Me.txtJobTitle)
        Me.PanelControl14.Controls.Add(Me.radiogroupEmpType)
        Me.PanelControl14.Controls.Add(Me.comboDepartment)
        Me.PanelControl14.Controls.Add(Me.radiogroupTime)
        Me.PanelControl14.Controls.Add(Me.comboDivision)
        Me.PanelControl14.Controls.Add(Me.LabelControl24)
        Me.PanelControl14.Controls.Add(Me.chkRoleCanSell)
        Me.PanelControl14.Controls.Add(Me.lblRate)
        Me.PanelControl14.Controls.Add(Me.comboLine)
        Me.PanelControl14.Controls.Add(Me.txtSalary)
        Me.PanelControl14.Controls.Add(Me.LabelControl25)
        Me.PanelControl14.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl14.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl14.Name = "PanelControl14"
        Me.PanelControl14.Size = New System.Drawing.Size(1201, 231)
        Me.PanelControl14.TabIndex = 90
        '
        'LabelControl60
        '
        Me.LabelControl60.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl60.Appearance.Options.UseFont = True
        Me.LabelControl60.Location = New System.Drawing.Point(448, 119)
        Me.LabelControl60.Name = "LabelControl60"
        Me.LabelControl60.Size = New System.Drawing.Size(79, 14)
        Me.LabelControl60.TabIndex = 95
        Me.LabelControl60.Text = "Hours A Week"
        '
        'txtOverHours
        '
        Me.txtOverHours.Location = New System.Drawing.Point(383, 117)
        Me.txtOverHours.Name = "txtOverHours"
        Me.txtOverHours.Properties.Mask.EditMask = "n0"
        Me.txtOverHours.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtOverHours.Size = New System.Drawing.Size(59, 20)
        Me.txtOverHours.TabIndex = 94
        '
        'LabelControl59
        '
        Me.LabelControl59.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl59.Appearance.Options.UseFont = True
        Me.LabelControl59.Location = New System.Drawing.Point(288, 119)
        Me.LabelControl59.Name = "LabelControl59"
        Me.LabelControl59.Size = New System.Drawing.Size(89, 14)
    End Sub
End Class
