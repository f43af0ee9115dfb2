Partial Class frmHRStaffDetail
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.pnlSchedTemplate.TabIndex = 97
        Me.pnlSchedTemplate.Visible = False
        '
        'PanelControl19
        '
        Me.PanelControl19.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl19.Controls.Add(Me.bttnApplyTemplate)
        Me.PanelControl19.Controls.Add(Me.comboTemplates)
        Me.PanelControl19.Controls.Add(Me.LabelControl38)
        Me.PanelControl19.Location = New System.Drawing.Point(0, -1)
        Me.PanelControl19.Name = "PanelControl19"
        Me.PanelControl19.Size = New System.Drawing.Size(310, 31)
        Me.PanelControl19.TabIndex = 87
        '
        'bttnApplyTemplate
        '
        Me.bttnApplyTemplate.Location = New System.Drawing.Point(210, 4)
        Me.bttnApplyTemplate.Name = "bttnApplyTemplate"
        Me.bttnApplyTemplate.Size = New System.Drawing.Size(95, 24)
        Me.bttnApplyTemplate.TabIndex = 91
        Me.bttnApplyTemplate.Text = "Apply Template"
        '
        'comboTemplates
        '
        Me.comboTemplates.Location = New System.Drawing.Point(68, 4)
        Me.comboTemplates.Name = "comboTemplates"
        Me.comboTemplates.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboTemplates.Size = New System.Drawing.Size(136, 20)
        Me.comboTemplates.TabIndex = 89
        '
        'LabelControl38
        '
        Me.LabelControl38.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl38.Appearance.Options.UseFont = True
        Me.LabelControl38.Location = New System.Drawing.Point(6, 6)
        Me.LabelControl38.Name = "LabelControl38"
        Me.LabelControl38.Size = New System.Drawing.Size(56, 14)
        Me.LabelControl38.TabIndex = 90
        Me.LabelControl38.Text = "Template"
        '
        'PanelControl11
        '
        Me.PanelControl11.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl11.Controls.Add(Me.lblReqHours)
        Me.PanelControl11.Controls.Add(Me.LabelControl37)
        Me.PanelControl11.Controls.Add(Me.comboWeek)
        Me.PanelControl11.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl11.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl11.Name = "PanelControl11"
        Me.PanelControl11.Size = New System.Drawing.Size(240, 29)
        Me.PanelControl11.TabIndex = 98
        '
        'lblReqHours
        '
        Me.lblReqHours.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReqHours.Appearance.Options.UseFont = True
        Me.lblReqHours.Location = New System.Drawing.Point(124, 5)
        Me.lblReqHours.Name = "lblReqHours"
        Me.lblReqHours.Size = New System.Drawing.Size(72, 14)
        Me.lblReqHours.TabIndex = 88
        Me.lblReqHours.Text = "Req. Hours:"
        '
        'LabelControl37
        '
        Me.LabelControl37.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl37.Appearance.Options.UseFont = True
        Me.LabelControl37.Location = New System.Drawing.Point(10, 5)
        Me.LabelControl37.Name = "LabelControl37"
        Me.LabelControl37.Size = New System.Drawing.Size(37, 14)
        Me.LabelControl37.TabIndex = 88
        Me.LabelControl37.Text = "Week:"
        '
        'comboWeek
        '
        Me.comboWeek.Location = New System.Drawing.Point(53, 3)
        Me.comboWeek.Name = "comboWeek"
        Me.comboWeek.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboWeek.Size = New System.Drawing.Size(51, 20)
        Me.comboWeek.TabIndex = 87
        '
        'PanelControl12
        '
        Me.PanelControl12.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl12.Controls.Add(Me.bttnHourView)
        Me.PanelControl12.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl12.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl12.Name = "PanelControl12"
        Me.PanelControl12.Size = New System.Drawing.Size(1201, 31)
        Me.PanelControl12.TabIndex = 98
        '
        'bttnHourView
        '
        Me.bttnHourView.Appearance.Options.UseTextOptions = True
        Me.bttnHourView.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnHourView.Location = New System.Drawing.Point(2, 3)
        Me.bttnHourView.Name = "bttnHourView"
        Me.bttnHourView.Size = New System.Drawing.Size(94, 27)
        Me.bttnHourView.TabIndex = 92
        Me.bttnHourView.Text = "View Templates"
        '
        'tabpageTrainingAndDevelopment
        '
        Me.tabpageTrainingAndDevelopment.Controls.Add(Me.tabTandD)
        Me.tabpageTrainingAndDevelopment.Margin = New System.Windows.Forms.Padding(0)
        Me.tabpageTrainingAndDevelopment.Name = "tabpageTrainingAndDevelopment"
        Me.tabpageTrainingAndDevelopment.Size = New System.Drawing.Size(1210, 469)
        Me.tabpageTrainingAndDevelopment.Text = "Training and Development"
        '
        'tabTandD
        '
        Me.tabTandD.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tabTandD.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tabTandD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabTandD.Location = New System.Drawing.Point(0, 0)
        Me.tabTandD.Name = "tabTandD"
        Me.tabTandD.SelectedTabPage = Me.tabpageQual
        Me.tabTandD.Size = New System.Drawing.Size(1210, 469)
        Me.tabTandD.TabIndex = 1
        Me.tabTandD.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabpageQual, Me.tabpageTraining})
        '
        'tabpageQual
        '
        Me.tabpageQual.Controls.Add(Me.XtraScrollableControl3)
        Me.tabpageQual.Name = "tabpageQual"
        Me.tabpageQual.Size = New System.Drawing.Size(1201, 438)
        Me.tabpageQual.Text = "Qualifications"
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Controls.Add(Me.scrollQual)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(1201, 438)
        Me.XtraScrollableControl3.TabIndex = 1
        '
        'scrollQual
        '
        Me.scrollQual.AlwaysScrollActiveControlIntoView = False
        Me.scrollQual.Controls.Add(Me.split2)
        Me.scrollQual.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scrollQual.Location = New System.Drawing.Point(0, 0)
        Me.scrollQual.Name = "scrollQual"
        Me.scrollQual.Size = New System.Drawing.Size(1201, 438)
        Me.scrollQual.TabIndex = 4
        '
        'split2
        '
        Me.split2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.split2.Horizontal = False
        Me.split2.Location = New System.Drawing.Point(0, 0)
        Me.split2.MinimumSize = New System.Drawing.Size(0, 380)
        Me.split2.Name = "split2"
        '
        'split2.Panel1
        '
        Me.split2.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.split2.Panel1.Controls.Add(Me.PanelControl25)
        Me.split2.Panel1.Text = "Panel1"
        '
        'split2.Panel2
        '
        Me.split2.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.split2.Panel2.Controls.Add(Me.split3)
        Me.split2.Panel2.Text = "Panel2"
        Me.split2.Size = New System.Drawing.Size(1201, 438)
        Me.split2.SplitterPosition = 141
        Me.split2.TabIndex = 7
        Me.split2.Text = "SplitContainerControl1"
        '
        'PanelControl25
        '
        Me.PanelControl25.Controls.Add(Me.gridEducation)
        Me.PanelControl25.Controls.Add(Me.PanelControl22)
        Me.PanelControl25.Controls.Add(Me.pnlEd)
        Me.PanelControl25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl25.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl25.Name = "PanelControl25"
        Me.PanelControl25.Size = New System.Drawing.Size(1201, 141)
        Me.PanelControl25.TabIndex = 1
        '
        'gridEducation
        '
        Me.gridEducation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridEducation.EmbeddedNavigator.Name = ""
        Me.gridEducation.Location = New System.Drawing.Point(2, 24)
        Me.gridEducation.MainView = Me.gridviewEducation
        Me.gridEducation.Name = "gridEducation"
        Me.gridEducation.Size = New System.Drawing.Size(948, 115)
        Me.gridEducation.TabIndex = 2
        Me.gridEducation.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewEducation})
        '
        'gridviewEducation
        '
        Me.gridviewEducation.GridControl = Me.gridEducation
        Me.gridviewEducation.Name = "gridviewEducation"
        Me.gridviewEducation.OptionsCustomization.AllowColumnMoving = False
        Me.gridviewEducation.OptionsCustomization.AllowColumnResizing = False
        Me.gridviewEducation.OptionsCustomization.AllowFilter = False
        Me.gridviewEducation.OptionsCustomization.AllowGroup = False
        Me.gridviewEducation.OptionsCustomization.AllowSort = False
        Me.gridviewEducation.OptionsFilter.AllowColumnMRUFilterList = False
        Me.gridviewEducation.OptionsFilter.AllowFilterEditor = False
        Me.gridviewEducation.OptionsFilter.AllowMRUFilterList = False
        Me.gridviewEducation.OptionsMenu.EnableColumnMenu = False
        Me.gridviewEducation.OptionsMenu.EnableFooterMenu = False
        Me.gridviewEducation.OptionsMenu.EnableGroupPanelMenu = False
        Me.gridviewEducation.OptionsView.ShowGroupPanel = False
        Me.gridviewEducation.OptionsView.ShowIndicator = False
        '
        'PanelControl22
        '
        Me.PanelControl22.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl22.Controls.Add(Me.LabelControl70)
        Me.PanelControl22.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl22.Location = New System.Drawing.Point(2, 2)
        Me.PanelControl22.Name = "PanelControl22"
        Me.PanelControl22.Size = New System.Drawing.Size(948, 22)
        Me.PanelControl22.TabIndex = 1
        '
        'LabelControl70
        '
        Me.LabelControl70.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl70.Appearance.Options.UseFont = True
        Me.LabelControl70.Location = New System.Drawing.Point(4, 3)
        Me.LabelControl70.Name = "LabelControl70"
        Me.LabelControl70.Size = New System.Drawing.Size(61, 14)
        Me.LabelControl70.TabIndex = 0
        Me.LabelControl70.Text = "Education"
        '
        'pnlEd
        '
        Me.pnlEd.Controls.Add(Me.bttnEditEd)
        Me.pnlEd.Controls.Add(Me.bttnRemoveEd)
        Me.pnlEd.Controls.Add(Me.LabelControl63)
        Me.pnlEd.Controls.Add(Me.LabelControl62)
        Me.pnlEd.Controls.Add(Me.LabelControl61)
        Me.pnlEd.Controls.Add(Me.LabelControl58)
        Me.pnlEd.Controls.Add(Me.dateeditAttainedEd)
        Me.pnlEd.Controls.Add(Me.txtLevelEd)
        Me.pnlEd.Controls.Add(Me.txtSubjectEd)
        Me.pnlEd.Controls.Add(Me.bttnNewEd)
        Me.pnlEd.Controls.Add(Me.comboLocationEd)
        Me.pnlEd.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlEd.Location = New System.Drawing.Point(950, 2)
        Me.pnlEd.Name = "pnlEd"
        Me.pnlEd.Size = New System.Drawing.Size(249, 137)
        Me.pnlEd.TabIndex = 0
        '
        'bttnEditEd
        '
        Me.bttnEditEd.Enabled = False
        Me.bttnEditEd.Location = New System.Drawing.Point(87, 5)
        Me.bttnEditEd.Name = "bttnEditEd"
        Me.bttnEditEd.Size = New System.Drawing.Size(75, 23)
        Me.bttnEditEd.TabIndex = 10
        Me.bttnEditEd.Text = "Edit"
        '
        'bttnRemoveEd
        '
        Me.bttnRemoveEd.Location = New System.Drawing.Point(168, 5)
        Me.bttnRemoveEd.Name = "bttnRemoveEd"
        Me.bttnRemoveEd.Size = New System.Drawing.Size(75, 23)
        Me.bttnRemoveEd.TabIndex = 9
        Me.bttnRemoveEd.Text = "Remove"
        Me.bttnRemoveEd.Visible = False
        '
        'LabelControl63
        '
        Me.LabelControl63.Location = New System.Drawing.Point(6, 117)
        Me.LabelControl63.Name = "LabelControl63"
        Me.LabelControl63.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl63.TabIndex = 8
        Me.LabelControl63.Text = "Date Attained"
        '
        'LabelControl62
        '
        Me.LabelControl62.Location = New System.Drawing.Point(6, 91)
        Me.LabelControl62.Name = "LabelControl62"
        Me.LabelControl62.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl62.TabIndex = 7
        Me.LabelControl62.Text = "Level"
        '
        'LabelControl61
        '
        Me.LabelControl61.Location = New System.Drawing.Point(6, 64)
        Me.LabelControl61.Name = "LabelControl61"
        Me.LabelControl61.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl61.TabIndex = 6
        Me.LabelControl61.Text = "Subject"
        '
        'LabelControl58
        '
        Me.LabelControl58.Location = New System.Drawing.Point(6, 37)
        Me.LabelControl58.Name = "LabelControl58"
        Me.LabelControl58.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl58.TabIndex = 5
        Me.LabelControl58.Text = "Location"
        '
        'dateeditAttainedEd
        '
        Me.dateeditAttainedEd.EditValue = Nothing
        Me.dateeditAttainedEd.Location = New System.Drawing.Point(123, 114)
        Me.dateeditAttainedEd.Name = "dateeditAttainedEd"
        Me.dateeditAttainedEd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dateeditAttainedEd.Properties.ReadOnly = True
        Me.dateeditAttainedEd.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dateeditAttainedEd.Size = New System.Drawing.Size(120, 20)
        Me.dateeditAttainedEd.TabIndex = 4
        '
        'txtLevelEd
        '
        Me.txtLevelEd.Location = New System.Drawing.Point(123, 88)
        Me.txtLevelEd.Name = "txtLevelEd"
        Me.txtLevelEd.Properties.ReadOnly = True
        Me.txtLevelEd.Size = New System.Drawing.Size(120, 20)
        Me.txtLevelEd.TabIndex = 3
        '
        'txtSubjectEd
        '
        Me.txtSubjectEd.Location = New System.Drawing.Point(79, 61)
        Me.txtSubjectEd.Name = "txtSubjectEd"
        Me.txtSubjectEd.Properties.ReadOnly = True
        Me.txtSubjectEd.Size = New System.Drawing.Size(164, 20)
        Me.txtSubjectEd.TabIndex = 2
        '
        'bttnNewEd
        '
        Me.bttnNewEd.Location = New System.Drawing.Point(6, 5)
        Me.bttnNewEd.Name = "bttnNewEd"
        Me.bttnNewEd.Size = New System.Drawing.Size(75, 23)
        Me.bttnNewEd.TabIndex = 1
        Me.bttnNewEd.Text = "New"
        '
        'comboLocationEd
        '
        Me.comboLocationEd.Location = New System.Drawing.Point(79, 34)
        Me.comboLocationEd.Name = "comboLocationEd"
        Me.comboLocationEd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboLocationEd.Properties.ReadOnly = True
        Me.comboLocationEd.Size = New System.Drawing.Size(164, 20)
        Me.comboLocationEd.TabIndex = 0
        '
        'split3
        '
        Me.split3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.split3.Horizontal = False
        Me.split3.Location = New System.Drawing.Point(0, 0)
        Me.split3.Name = "split3"
        '
        'split3.Panel1
        '
        Me.split3.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.split3.Panel1.Controls.Add(Me.PanelControl26)
        Me.split3.Panel1.Text = "Panel1"
        '
        'split3.Panel2
        '
        Me.split3.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.split3.Panel2.Controls.Add(Me.PanelControl27)
        Me.split3.Panel2.Text = "Panel2"
        Me.split3.Size = New System.Drawing.Size(1201, 291)
        Me.split3.SplitterPosition = 115
        Me.split3.TabIndex = 8
        Me.split3.Text = "SplitContainerControl1"
        '
        'PanelControl26
        '
        Me.PanelControl26.Controls.Add(Me.gridProfessional)
        Me.PanelControl26.Controls.Add(Me.PanelControl23)
        Me.PanelControl26.Controls.Add(Me.pnlPro)
        Me.PanelControl26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl26.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl26.Name = "PanelControl26"
        Me.PanelControl26.Size = New System.Drawing.Size(1201, 115)
        Me.PanelControl26.TabIndex = 2
        '
        'gridProfessional
        '
        Me.gridProfessional.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridProfessional.EmbeddedNavigator.Name = ""
        Me.gridProfessional.Location = New System.Drawing.Point(2, 24)
        Me.gridProfessional.MainView = Me.gridviewProfessional
        Me.gridProfessional.Name = "gridProfessional"
        Me.gridProfessional.Size = New System.Drawing.Size(948, 89)
        Me.gridProfessional.TabIndex = 3
        Me.gridProfessional.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewProfessional})
        '
        'gridviewProfessional
        '
        Me.gridviewProfessional.GridControl = Me.gridProfessional
        Me.gridviewProfessional.Name = "gridviewProfessional"
        Me.gridviewProfessional.OptionsCustomization.AllowColumnMoving = False
        Me.gridviewProfessional.OptionsCustomization.AllowColumnResizing = False
        Me.gridviewProfessional.OptionsCustomization.AllowFilter = False
        Me.gridviewProfessional.OptionsCustomization.AllowGroup = False
        Me.gridviewProfessional.OptionsCustomization.AllowSort = False
        Me.gridviewProfessional.OptionsFilter.AllowColumnMRUFilterList = False
        Me.gridviewProfessional.OptionsFilter.AllowFilterEditor = False
        Me.gridviewProfessional.OptionsFilter.AllowMRUFilterList = False
        Me.gridviewProfessional.OptionsMenu.EnableColumnMenu = False
        Me.gridviewProfessional.OptionsMenu.EnableFooterMenu = False
        Me.gridviewProfessional.OptionsMenu.EnableGroupPanelMenu = False
        Me.gridviewProfessional.OptionsView.ShowGroupPanel = False
        Me.gridviewProfessional.OptionsView.ShowIndicator = False
        '
        'PanelControl23
        '
        Me.PanelControl23.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl23.Controls.Add(Me.LabelControl71)
        Me.PanelControl23.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl23.Location = New System.Drawing.Point(2, 2)
        Me.PanelControl23.Name = "PanelControl23"
        Me.PanelControl23.Size = New System.Drawing.Size(948, 22)
        Me.PanelControl23.TabIndex = 2
        '
        'LabelControl71
        '
        Me.LabelControl71.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl71.Appearance.Options.UseFont = True
        Me.LabelControl71.Location = New System.Drawing.Point(4, 3)
        Me.LabelControl71.Name = "LabelControl71"
        Me.LabelControl71.Size = New System.Drawing.Size(160, 14)
        Me.LabelControl71.TabIndex = 1
        Me.LabelControl71.Text = "Professional Qualifications"
        '
        'pnlPro
        '
        Me.pnlPro.Controls.Add(Me.bttnEditPro)
        Me.pnlPro.Controls.Add(Me.bttnRemovePro)
        Me.pnlPro.Controls.Add(Me.bttnNewPro)
        Me.pnlPro.Controls.Add(Me.LabelControl64)
        Me.pnlPro.Controls.Add(Me.LabelControl65)
        Me.pnlPro.Controls.Add(Me.LabelControl66)
        Me.pnlPro.Controls.Add(Me.dateeditAttainedPro)
        Me.pnlPro.Controls.Add(Me.txtLevelPro)
        Me.pnlPro.Controls.Add(Me.txtSubjectPro)
        Me.pnlPro.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlPro.Location = New System.Drawing.Point(950, 2)
        Me.pnlPro.Name = "pnlPro"
        Me.pnlPro.Size = New System.Drawing.Size(249, 111)
        Me.pnlPro.TabIndex = 1
        '
        'bttnEditPro
        '
        Me.bttnEditPro.Enabled = False
        Me.bttnEditPro.Location = New System.Drawing.Point(87, 5)
        Me.bttnEditPro.Name = "bttnEditPro"
        Me.bttnEditPro.Size = New System.Drawing.Size(75, 23)
        Me.bttnEditPro.TabIndex = 17
        Me.bttnEditPro.Text = "Edit"
        '
        'bttnRemovePro
        '
        Me.bttnRemovePro.Location = New System.Drawing.Point(168, 5)
        Me.bttnRemovePro.Name = "bttnRemovePro"
        Me.bttnRemovePro.Size = New System.Drawing.Size(75, 23)
        Me.bttnRemovePro.TabIndex = 16
        Me.bttnRemovePro.Text = "Remove"
        Me.bttnRemovePro.Visible = False
        '
        'bttnNewPro
        '
        Me.bttnNewPro.Location = New System.Drawing.Point(6, 5)
        Me.bttnNewPro.Name = "bttnNewPro"
        Me.bttnNewPro.Size = New System.Drawing.Size(75, 23)
        Me.bttnNewPro.TabIndex = 15
        Me.bttnNewPro.Text = "New"
        '
        'LabelControl64
        '
        Me.LabelControl64.Location = New System.Drawing.Point(6, 90)
        Me.LabelControl64.Name = "LabelControl64"
        Me.LabelControl64.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl64.TabIndex = 14
        Me.LabelControl64.Text = "Date Attained"
        '
        'LabelControl65
        '
        Me.LabelControl65.Location = New System.Drawing.Point(6, 64)
        Me.LabelControl65.Name = "LabelControl65"
        Me.LabelControl65.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl65.TabIndex = 13
        Me.LabelControl65.Text = "Level"
        '
        'LabelControl66
        '
        Me.LabelControl66.Location = New System.Drawing.Point(6, 37)
        Me.LabelControl66.Name = "LabelControl66"
        Me.LabelControl66.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl66.TabIndex = 12
        Me.LabelControl66.Text = "Subject"
        '
        'dateeditAttainedPro
        '
        Me.dateeditAttainedPro.EditValue = Nothing
        Me.dateeditAttainedPro.Location = New System.Drawing.Point(123, 87)
        Me.dateeditAttainedPro.Name = "dateeditAttainedPro"
        Me.dateeditAttainedPro.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dateeditAttainedPro.Properties.ReadOnly = True
        Me.dateeditAttainedPro.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dateeditAttainedPro.Size = New System.Drawing.Size(120, 20)
        Me.dateeditAttainedPro.TabIndex = 11
        '
        'txtLevelPro
        '
        Me.txtLevelPro.Location = New System.Drawing.Point(123, 61)
        Me.txtLevelPro.Name = "txtLevelPro"
        Me.txtLevelPro.Properties.ReadOnly = True
        Me.txtLevelPro.Size = New System.Drawing.Size(120, 20)
        Me.txtLevelPro.TabIndex = 10
        '
        'txtSubjectPro
        '
        Me.txtSubjectPro.Location = New System.Drawing.Point(79, 34)
        Me.txtSubjectPro.Name = "txtSubjectPro"
        Me.txtSubjectPro.Properties.ReadOnly = True
        Me.txtSubjectPro.Size = New System.Drawing.Size(164, 20)
        Me.txtSubjectPro.TabIndex = 9
        '
        'PanelControl27
        '
        Me.PanelControl27.Controls.Add(Me.gridVocational)
        Me.PanelControl27.Controls.Add(Me.PanelControl24)
        Me.PanelControl27.Controls.Add(Me.pnlVoc)
        Me.PanelControl27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl27.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl27.Name = "PanelControl27"
        Me.PanelControl27.Size = New System.Drawing.Size(1201, 170)
        Me.PanelControl27.TabIndex = 3
        '
        'gridVocational
        '
        Me.gridVocational.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridVocational.EmbeddedNavigator.Name = ""
        Me.gridVocational.Location = New System.Drawing.Point(2, 24)
        Me.gridVocational.MainView = Me.gridviewVocational
        Me.gridVocational.Name = "gridVocational"
        Me.gridVocational.Size = New System.Drawing.Size(948, 144)
        Me.gridVocational.TabIndex = 3
        Me.gridVocational.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewVocational})
        '
        'gridviewVocational
        '
        Me.gridviewVocational.GridControl = Me.gridVocational
        Me.gridviewVocational.Name = "gridviewVocational"
        Me.gridviewVocational.OptionsCustomization.AllowColumnMoving = False
        Me.gridviewVocational.OptionsCustomization.AllowColumnResizing = False
        Me.gridviewVocational.OptionsCustomization.AllowFilter = False
        Me.gridviewVocational.OptionsCustomization.AllowGroup = False
        Me.gridviewVocational.OptionsCustomization.AllowSort = False
        Me.gridviewVocational.OptionsFilter.AllowColumnMRUFilterList = False
        Me.gridviewVocational.OptionsFilter.AllowFilterEditor = False
        Me.gridviewVocational.OptionsFilter.AllowMRUFilterList = False
        Me.gridviewVocational.OptionsMenu.EnableColumnMenu = False
        Me.gridviewVocational.OptionsMenu.EnableFooterMenu = False
        Me.gridviewVocational.OptionsMenu.EnableGroupPanelMenu = False
        Me.gridviewVocational.OptionsView.ShowGroupPanel = False
        Me.gridviewVocational.OptionsView.ShowIndicator = False
        '
        'PanelControl24
        '
        Me.PanelControl24.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl24.Controls.Add(Me.LabelControl72)
        Me.PanelControl24.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl24.Location = New System.Drawing.Point(2, 2)
        Me.PanelControl24.Name = "PanelControl24"
        Me.PanelControl24.Size = New System.Drawing.Size(948, 22)
        Me.PanelControl24.TabIndex = 2
        '
        'LabelControl72
        '
        Me.LabelControl72.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl72.Appearance.Options.UseFont = True
        Me.LabelControl72.Location = New System.Drawing.Point(4, 3)
        Me.LabelControl72.Name = "LabelControl72"
        Me.LabelControl72.Size = New System.Drawing.Size(150, 14)
        Me.LabelControl72.TabIndex = 1
        Me.LabelControl72.Text = "Vocational Qualifications"
        '
        'pnlVoc
        '
        Me.pnlVoc.Controls.Add(Me.bttnEditVoc)
        Me.pnlVoc.Controls.Add(Me.bttnRemoveVoc)
        Me.pnlVoc.Controls.Add(Me.bttnNewVoc)
        Me.pnlVoc.Controls.Add(Me.LabelControl67)
        Me.pnlVoc.Controls.Add(Me.LabelControl68)
        Me.pnlVoc.Controls.Add(Me.LabelControl69)
        Me.pnlVoc.Controls.Add(Me.dateeditAttainedVoc)
        Me.pnlVoc.Controls.Add(Me.txtLevelVoc)
        Me.pnlVoc.Controls.Add(Me.txtSubjectVoc)
        Me.pnlVoc.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlVoc.Location = New System.Drawing.Point(950, 2)
        Me.pnlVoc.Name = "pnlVoc"
        Me.pnlVoc.Size = New System.Drawing.Size(249, 166)
        Me.pnlVoc.TabIndex = 1
        '
        'bttnEditVoc
        '
        Me.bttnEditVoc.Enabled = False
        Me.bttnEditVoc.Location = New System.Drawing.Point(87, 3)
        Me.bttnEditVoc.Name = "bttnEditVoc"
        Me.bttnEditVoc.Size = New System.Drawing.Size(75, 23)
        Me.bttnEditVoc.TabIndex = 17
        Me.bttnEditVoc.Text = "Edit"
        '
        'bttnRemoveVoc
        '
        Me.bttnRemoveVoc.Location = New System.Drawing.Point(168, 3)
        Me.bttnRemoveVoc.Name = "bttnRemoveVoc"
        Me.bttnRemoveVoc.Size = New System.Drawing.Size(75, 23)
        Me.bttnRemoveVoc.TabIndex = 16
        Me.bttnRemoveVoc.Text = "Remove"
        Me.bttnRemoveVoc.Visible = False
        '
        'bttnNewVoc
        '
        Me.bttnNewVoc.Location = New System.Drawing.Point(6, 3)
        Me.bttnNewVoc.Name = "bttnNewVoc"
        Me.bttnNewVoc.Size = New System.Drawing.Size(75, 23)
        Me.bttnNewVoc.TabIndex = 15
        Me.bttnNewVoc.Text = "New"
        '
        'LabelControl67
        '
        Me.LabelControl67.Location = New System.Drawing.Point(6, 88)
        Me.LabelControl67.Name = "LabelControl67"
        Me.LabelControl67.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl67.TabIndex = 14
        Me.LabelControl67.Text = "Date Attained"
        '
        'LabelControl68
        '
        Me.LabelControl68.Location = New System.Drawing.Point(6, 62)
        Me.LabelControl68.Name = "LabelControl68"
        Me.LabelControl68.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl68.TabIndex = 13
        Me.LabelControl68.Text = "Level"
        '
        'LabelControl69
        '
        Me.LabelControl69.Location = New System.Drawing.Point(6, 35)
        Me.LabelControl69.Name = "LabelControl69"
        Me.LabelControl69.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl69.TabIndex = 12
        Me.LabelControl69.Text = "Subject"
        '
        'dateeditAttainedVoc
        '
        Me.dateeditAttainedVoc.EditValue = Nothing
        Me.dateeditAttainedVoc.Location = New System.Drawing.Point(123, 85)
        Me.dateeditAttainedVoc.Name = "dateeditAttainedVoc"
        Me.dateeditAttainedVoc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dateeditAttainedVoc.Properties.ReadOnly = True
        Me.dateeditAttainedVoc.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dateeditAttainedVoc.Size = New System.Drawing.Size(120, 20)
        Me.dateeditAttainedVoc.TabIndex = 11
        '
        'txtLevelVoc
        '
        Me.txtLevelVoc.Location = New System.Drawing.Point(123, 59)
        Me.txtLevelVoc.Name = "txtLevelVoc"
        Me.txtLevelVoc.Properties.ReadOnly = True
        Me.txtLevelVoc.Size = New System.Drawing.Size(120, 20)
        Me.txtLevelVoc.TabIndex = 10
        '
        'txtSubjectVoc
        '
        Me.txtSubjectVoc.Location = New System.Drawing.Point(79, 32)
        Me.txtSubjectVoc.Name = "txtSubjectVoc"
        Me.txtSubjectVoc.Properties.ReadOnly = True
        Me.txtSubjectVoc.Size = New System.Drawing.Size(164, 20)
        Me.txtSubjectVoc.TabIndex = 9
        '
        'tabpageTraining
        '
        Me.tabpageTraining.Controls.Add(Me.SplitContainerControl6)
        Me.tabpageTraining.Name = "tabpageTraining"
        Me.tabpageTraining.Size = New System.Drawing.Size(1201, 438)
        Me.tabpageTraining.Text = "Training"
        '
        'SplitContainerControl6
        '
        Me.SplitContainerControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl6.Horizontal = False
        Me.SplitContainerControl6.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl6.Name = "SplitContainerControl6"
        '
        'SplitContainerControl6.Panel1
        '
        Me.SplitContainerControl6.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl6.Panel1.Controls.Add(Me.XtraScrollableControl2)
        Me.SplitContainerControl6.Panel1.Text = "Panel1"
        '
        'SplitContainerControl6.Panel2
        '
        Me.SplitContainerControl6.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl6.Panel2.Controls.Add(Me.gridTraining)
        Me.SplitContainerControl6.Panel2.Controls.Add(Me.PanelControl10)
        Me.SplitContainerControl6.Panel2.Controls.Add(Me.PanelControl6)
        Me.SplitContainerControl6.Panel2.Text = "Panel2"
        Me.SplitContainerControl6.Size = New System.Drawing.Size(1201, 438)
        Me.SplitContainerControl6.SplitterPosition = 207
        Me.SplitContainerControl6.TabIndex = 39
        Me.SplitContainerControl6.Text = "SplitContainerControl6"
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Controls.Add(Me.pnlCourses)
        Me.XtraScrollableControl2.Controls.Add(Me.pnl3rdParty)
        Me.XtraScrollableControl2.Controls.Add(Me.pnlPlans)
        Me.XtraScrollableControl2.Controls.Add(Me.PanelControl7)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(1201, 207)
        Me.XtraScrollableControl2.TabIndex = 38
        '
        'pnlCourses
        '
        Me.pnlCourses.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCourses.Controls.Add(Me.lblCourseTitle)
        Me.pnlCourses.Controls.Add(Me.gridCourses)
        Me.pnlCourses.Controls.Add(Me.bttnAdd)
        Me.pnlCourses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCourses.Location = New System.Drawing.Point(449, 0)
        Me.pnlCourses.Name = "pnlCourses"
        Me.pnlCourses.Size = New System.Drawing.Size(752, 207)
        Me.pnlCourses.TabIndex = 40
        '
        'lblCourseTitle
        '
        Me.lblCourseTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCourseTitle.Appearance.Options.UseFont = True
        Me.lblCourseTitle.Location = New System.Drawing.Point(6, 3)
        Me.lblCourseTitle.Name = "lblCourseTitle"
        Me.lblCourseTitle.Size = New System.Drawing.Size(101, 14)
        Me.lblCourseTitle.TabIndex = 29
        Me.lblCourseTitle.Text = "Training Courses"
        '
        'gridCourses
        '
        Me.gridCourses.EmbeddedNavigator.Name = ""
        Me.gridCourses.Location = New System.Drawing.Point(6, 21)
        Me.gridCourses.MainView = Me.gridviewCourses
        Me.gridCourses.Name = "gridCourses"
        Me.gridCourses.Size = New System.Drawing.Size(422, 177)
        Me.gridCourses.TabIndex = 37
        Me.gridCourses.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewCourses})
        '
        'gridviewCourses
        '
        Me.gridviewCourses.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewCourses.GridControl = Me.gridCourses
        Me.gridviewCourses.Name = "gridviewCourses"
        Me.gridviewCourses.OptionsBehavior.Editable = False
    End Sub

End Class
