Partial Class frmNewTask
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtTaskName = New DevExpress.XtraEditors.TextEdit
        Me.lsbRoles = New DevExpress.XtraEditors.ListBoxControl
        Me.LabelControl43 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtTimeConstraint = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtTaskDesc = New DevExpress.XtraEditors.MemoEdit
        Me.lblMessage = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.txtTaskEdit = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.btnTaskFind = New DevExpress.XtraEditors.SimpleButton
        Me.btnChildTasks = New DevExpress.XtraEditors.SimpleButton
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.txtStartDelay = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.txtTaskReport = New DevExpress.XtraEditors.TextEdit
        Me.btnAttachDoc = New DevExpress.XtraEditors.SimpleButton
        Me.cbTaskAction = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.SplitterControl1 = New DevExpress.XtraEditors.SplitterControl
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.CheckEdit6 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit5 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit4 = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.chEmail = New DevExpress.XtraEditors.CheckEdit
        Me.grdTasks = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.CheckEdit3 = New DevExpress.XtraEditors.CheckEdit
        Me.HyperLinkEdit1 = New DevExpress.XtraEditors.HyperLinkEdit
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.lsbTaskType = New DevExpress.XtraEditors.ListBoxControl
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit
        Me.memParFail = New DevExpress.XtraEditors.MemoEdit
        Me.memParSucc = New DevExpress.XtraEditors.MemoEdit
        Me.CheckEdit2 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit
        Me.SimpleButton9 = New DevExpress.XtraEditors.SimpleButton
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.SimpleButton8 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton
        Me.lsbTaskSearch = New DevExpress.XtraEditors.ListBoxControl
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.lbTasks = New DevExpress.XtraEditors.ListBoxControl
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.SimpleButton11 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton10 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton12 = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.TextEdit1 = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit4 = New DevExpress.XtraEditors.MemoEdit
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        CType(Me.txtTaskName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsbRoles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTimeConstraint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaskDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaskEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStartDelay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtTaskReport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbTaskAction.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.CheckEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HyperLinkEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsbTaskType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memParFail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memParSucc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsbTaskSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.lbTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(19, 69)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "Task Name"
        '
        'txtTaskName
        '
        Me.txtTaskName.Location = New System.Drawing.Point(144, 69)
        Me.txtTaskName.Name = "txtTaskName"
        Me.txtTaskName.Size = New System.Drawing.Size(176, 20)
        Me.txtTaskName.TabIndex = 3
        '
        'lsbRoles
        '
        Me.lsbRoles.Location = New System.Drawing.Point(454, 251)
        Me.lsbRoles.Name = "lsbRoles"
        Me.lsbRoles.Size = New System.Drawing.Size(151, 46)
        Me.lsbRoles.TabIndex = 74
        '
        'LabelControl43
        '
        Me.LabelControl43.Location = New System.Drawing.Point(323, 248)
        Me.LabelControl43.Name = "LabelControl43"
        Me.LabelControl43.Size = New System.Drawing.Size(117, 13)
        Me.LabelControl43.TabIndex = 73
        Me.LabelControl43.Text = "Default Role Assignment"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(19, 124)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(109, 13)
        Me.LabelControl2.TabIndex = 69
        Me.LabelControl2.Text = "Time Constraint (days)"
        '
        'txtTimeConstraint
        '
        Me.txtTimeConstraint.EditValue = "0"
        Me.txtTimeConstraint.Location = New System.Drawing.Point(144, 124)
        Me.txtTimeConstraint.Name = "txtTimeConstraint"
        Me.txtTimeConstraint.Properties.MaxLength = 4
        Me.txtTimeConstraint.Size = New System.Drawing.Size(176, 20)
        Me.txtTimeConstraint.TabIndex = 70
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(19, 166)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(78, 13)
        Me.LabelControl3.TabIndex = 71
        Me.LabelControl3.Text = "Task Description"
        '
        'txtTaskDesc
        '
        Me.txtTaskDesc.Location = New System.Drawing.Point(144, 164)
        Me.txtTaskDesc.Name = "txtTaskDesc"
        Me.txtTaskDesc.Size = New System.Drawing.Size(176, 98)
        Me.txtTaskDesc.TabIndex = 72
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(22, 672)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(52, 13)
        Me.lblMessage.TabIndex = 83
        Me.lblMessage.Text = "lblMessage"
        Me.lblMessage.Visible = False
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(19, 402)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(89, 13)
        Me.LabelControl6.TabIndex = 77
        Me.LabelControl6.Text = "Child Task Success"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(19, 304)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(109, 13)
        Me.LabelControl5.TabIndex = 76
        Me.LabelControl5.Text = "Parent Task Successes"
        '
        'txtTaskEdit
        '
        Me.txtTaskEdit.EditValue = ""
        Me.txtTaskEdit.Location = New System.Drawing.Point(150, 6)
        Me.txtTaskEdit.Name = "txtTaskEdit"
        Me.txtTaskEdit.Size = New System.Drawing.Size(95, 20)
        Me.txtTaskEdit.TabIndex = 87
        Me.txtTaskEdit.Visible = False
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(19, 3)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl4.TabIndex = 89
        Me.LabelControl4.Text = "Search for a task"
        Me.LabelControl4.Visible = False
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(325, 304)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(97, 13)
        Me.LabelControl7.TabIndex = 90
        Me.LabelControl7.Text = "Parent Task Failures"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(325, 402)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl8.TabIndex = 92
        Me.LabelControl8.Text = "Child Task Fail"
        '
        'btnTaskFind
        '
        Me.btnTaskFind.Location = New System.Drawing.Point(251, 3)
        Me.btnTaskFind.Name = "btnTaskFind"
        Me.btnTaskFind.Size = New System.Drawing.Size(75, 23)
        Me.btnTaskFind.TabIndex = 96
        Me.btnTaskFind.Text = "Find Task"
        '
        'btnChildTasks
        '
        Me.btnChildTasks.Location = New System.Drawing.Point(144, 428)
        Me.btnChildTasks.Name = "btnChildTasks"
        Me.btnChildTasks.Size = New System.Drawing.Size(64, 23)
        Me.btnChildTasks.TabIndex = 99
        Me.btnChildTasks.Text = "Clear"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(432, 433)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(64, 23)
        Me.Button2.TabIndex = 100
        Me.Button2.Text = "Clear"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(354, 228)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(88, 13)
        Me.LabelControl9.TabIndex = 103
        Me.LabelControl9.Text = "Start Delay (days)"
        '
        'txtStartDelay
        '
        Me.txtStartDelay.EditValue = "0"
        Me.txtStartDelay.Location = New System.Drawing.Point(454, 225)
        Me.txtStartDelay.Name = "txtStartDelay"
        Me.txtStartDelay.Properties.MaxLength = 4
        Me.txtStartDelay.Size = New System.Drawing.Size(150, 20)
        Me.txtStartDelay.TabIndex = 104
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(19, 268)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl10.TabIndex = 105
        Me.LabelControl10.Text = "Remind Time"
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.EditValue = "0"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(144, 268)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"0", "1 Hr", "4 Hrs", "8 Hrs", "1 Day", "2 Days", "3 Days", "5 Days", "10 Days"})
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(176, 20)
        Me.ComboBoxEdit1.TabIndex = 106
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.LabelControl19)
        Me.PanelControl1.Controls.Add(Me.txtTaskReport)
        Me.PanelControl1.Controls.Add(Me.btnAttachDoc)
        Me.PanelControl1.Controls.Add(Me.cbTaskAction)
        Me.PanelControl1.Controls.Add(Me.LabelControl18)
        Me.PanelControl1.Controls.Add(Me.SplitterControl1)
        Me.PanelControl1.Controls.Add(Me.PanelControl5)
        Me.PanelControl1.Controls.Add(Me.chEmail)
        Me.PanelControl1.Controls.Add(Me.grdTasks)
        Me.PanelControl1.Controls.Add(Me.CheckEdit3)
        Me.PanelControl1.Controls.Add(Me.HyperLinkEdit1)
        Me.PanelControl1.Controls.Add(Me.TextEdit5)
        Me.PanelControl1.Controls.Add(Me.LabelControl15)
        Me.PanelControl1.Controls.Add(Me.LabelControl14)
        Me.PanelControl1.Controls.Add(Me.lsbTaskType)
        Me.PanelControl1.Controls.Add(Me.SimpleButton7)
        Me.PanelControl1.Controls.Add(Me.SimpleButton5)
        Me.PanelControl1.Controls.Add(Me.TextEdit7)
        Me.PanelControl1.Controls.Add(Me.memParFail)
        Me.PanelControl1.Controls.Add(Me.memParSucc)
        Me.PanelControl1.Controls.Add(Me.Button2)
        Me.PanelControl1.Controls.Add(Me.CheckEdit2)
        Me.PanelControl1.Controls.Add(Me.CheckEdit1)
        Me.PanelControl1.Controls.Add(Me.SimpleButton9)
        Me.PanelControl1.Controls.Add(Me.TextEdit9)
        Me.PanelControl1.Controls.Add(Me.LabelControl11)
        Me.PanelControl1.Controls.Add(Me.SimpleButton8)
        Me.PanelControl1.Controls.Add(Me.SimpleButton6)
        Me.PanelControl1.Controls.Add(Me.lsbTaskSearch)
        Me.PanelControl1.Controls.Add(Me.TextEdit8)
        Me.PanelControl1.Controls.Add(Me.SimpleButton4)
        Me.PanelControl1.Controls.Add(Me.SimpleButton3)
        Me.PanelControl1.Controls.Add(Me.SimpleButton2)
        Me.PanelControl1.Controls.Add(Me.SimpleButton1)
        Me.PanelControl1.Controls.Add(Me.ComboBoxEdit1)
        Me.PanelControl1.Controls.Add(Me.LabelControl10)
        Me.PanelControl1.Controls.Add(Me.txtStartDelay)
        Me.PanelControl1.Controls.Add(Me.LabelControl9)
        Me.PanelControl1.Controls.Add(Me.btnChildTasks)
        Me.PanelControl1.Controls.Add(Me.LabelControl8)
        Me.PanelControl1.Controls.Add(Me.LabelControl7)
        Me.PanelControl1.Controls.Add(Me.lblMessage)
        Me.PanelControl1.Controls.Add(Me.LabelControl6)
        Me.PanelControl1.Controls.Add(Me.LabelControl5)
        Me.PanelControl1.Controls.Add(Me.lsbRoles)
        Me.PanelControl1.Controls.Add(Me.LabelControl43)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.txtTimeConstraint)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.txtTaskDesc)
        Me.PanelControl1.Controls.Add(Me.txtTaskName)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(626, 652)
        Me.PanelControl1.TabIndex = 107
        '
        'txtTaskReport
        '
        Me.txtTaskReport.Location = New System.Drawing.Point(454, 152)
        Me.txtTaskReport.Name = "txtTaskReport"
        Me.txtTaskReport.Properties.ReadOnly = True
        Me.txtTaskReport.Size = New System.Drawing.Size(150, 20)
        Me.txtTaskReport.TabIndex = 149
        Me.txtTaskReport.Visible = False
        '
        'btnAttachDoc
        '
        Me.btnAttachDoc.Appearance.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnAttachDoc.Appearance.Options.UseFont = True
        Me.btnAttachDoc.Location = New System.Drawing.Point(532, 121)
        Me.btnAttachDoc.Name = "btnAttachDoc"
        Me.btnAttachDoc.Size = New System.Drawing.Size(72, 23)
        Me.btnAttachDoc.TabIndex = 148
        Me.btnAttachDoc.Text = "Add Document"
        Me.btnAttachDoc.Visible = False
        '
        'cbTaskAction
        '
        Me.cbTaskAction.Location = New System.Drawing.Point(454, 121)
        Me.cbTaskAction.Name = "cbTaskAction"
        Me.cbTaskAction.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbTaskAction.Properties.Items.AddRange(New Object() {"", "Send Email"})
        Me.cbTaskAction.Size = New System.Drawing.Size(75, 20)
        Me.cbTaskAction.TabIndex = 147
        Me.cbTaskAction.Visible = False
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(385, 127)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl18.TabIndex = 146
        Me.LabelControl18.Text = "Task Action"
        Me.LabelControl18.Visible = False
        '
        'SplitterControl1
        '
        Me.SplitterControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitterControl1.Location = New System.Drawing.Point(0, 58)
        Me.SplitterControl1.Name = "SplitterControl1"
        Me.SplitterControl1.Size = New System.Drawing.Size(626, 6)
        Me.SplitterControl1.TabIndex = 145
        Me.SplitterControl1.TabStop = False
        '
        'PanelControl5
        '
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl5.Controls.Add(Me.CheckEdit6)
        Me.PanelControl5.Controls.Add(Me.CheckEdit5)
        Me.PanelControl5.Controls.Add(Me.CheckEdit4)
        Me.PanelControl5.Controls.Add(Me.LabelControl17)
        Me.PanelControl5.Controls.Add(Me.LabelControl16)
        Me.PanelControl5.Controls.Add(Me.ComboBoxEdit2)
        Me.PanelControl5.Controls.Add(Me.btnTaskFind)
        Me.PanelControl5.Controls.Add(Me.LabelControl4)
        Me.PanelControl5.Controls.Add(Me.txtTaskEdit)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl5.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(626, 58)
        Me.PanelControl5.TabIndex = 144
        '
        'CheckEdit6
        '
        Me.CheckEdit6.Location = New System.Drawing.Point(279, 34)
        Me.CheckEdit6.Name = "CheckEdit6"
        Me.CheckEdit6.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.CheckEdit6.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit6.Properties.Caption = "All"
        Me.CheckEdit6.Size = New System.Drawing.Size(64, 18)
        Me.CheckEdit6.TabIndex = 143
        '
        'CheckEdit5
        '
        Me.CheckEdit5.Location = New System.Drawing.Point(209, 34)
        Me.CheckEdit5.Name = "CheckEdit5"
        Me.CheckEdit5.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.CheckEdit5.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit5.Properties.Caption = "Disabled"
        Me.CheckEdit5.Size = New System.Drawing.Size(64, 18)
        Me.CheckEdit5.TabIndex = 141
        '
        'CheckEdit4
        '
        Me.CheckEdit4.EditValue = True
        Me.CheckEdit4.Location = New System.Drawing.Point(148, 34)
        Me.CheckEdit4.Name = "CheckEdit4"
        Me.CheckEdit4.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.CheckEdit4.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit4.Properties.Caption = "Enabled"
        Me.CheckEdit4.Size = New System.Drawing.Size(66, 18)
        Me.CheckEdit4.TabIndex = 140
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(343, 7)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(76, 13)
        Me.LabelControl17.TabIndex = 139
        Me.LabelControl17.Text = "Task Type Filter"
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(19, 36)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(83, 13)
        Me.LabelControl16.TabIndex = 138
        Me.LabelControl16.Text = "Task Status Filter"
        '
        'ComboBoxEdit2
        '
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(461, 6)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(150, 20)
        Me.ComboBoxEdit2.TabIndex = 137
        '
        'chEmail
        '
        Me.chEmail.EditValue = True
        Me.chEmail.Location = New System.Drawing.Point(243, 95)
        Me.chEmail.Name = "chEmail"
        Me.chEmail.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chEmail.Properties.Appearance.Options.UseForeColor = True
        Me.chEmail.Properties.Caption = "Receive Email Alert"
        Me.chEmail.Size = New System.Drawing.Size(137, 18)
        Me.chEmail.TabIndex = 142
        '
        'grdTasks
        '
        Me.grdTasks.EmbeddedNavigator.Name = ""
        Me.grdTasks.Location = New System.Drawing.Point(455, 486)
        Me.grdTasks.MainView = Me.GridView1
        Me.grdTasks.Name = "grdTasks"
        Me.grdTasks.Size = New System.Drawing.Size(163, 25)
        Me.grdTasks.TabIndex = 0
        Me.grdTasks.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        Me.grdTasks.Visible = False
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.GridControl = Me.grdTasks
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        Me.GridView1.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'CheckEdit3
        '
        Me.CheckEdit3.Location = New System.Drawing.Point(142, 95)
        Me.CheckEdit3.Name = "CheckEdit3"
        Me.CheckEdit3.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.CheckEdit3.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit3.Properties.Caption = "Task Disabled"
        Me.CheckEdit3.Size = New System.Drawing.Size(125, 18)
        Me.CheckEdit3.TabIndex = 136
        '
        'HyperLinkEdit1
        '
        Me.HyperLinkEdit1.Location = New System.Drawing.Point(454, 199)
        Me.HyperLinkEdit1.Name = "HyperLinkEdit1"
        Me.HyperLinkEdit1.Size = New System.Drawing.Size(150, 20)
        Me.HyperLinkEdit1.TabIndex = 135
        '
        'TextEdit5
        '
        Me.TextEdit5.Location = New System.Drawing.Point(454, 178)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Size = New System.Drawing.Size(150, 20)
        Me.TextEdit5.TabIndex = 134
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(379, 185)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl15.TabIndex = 133
        Me.LabelControl15.Text = "Web Address"
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(391, 72)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl14.TabIndex = 131
        Me.LabelControl14.Text = "Task Type"
        '
        'lsbTaskType
        '
        Me.lsbTaskType.Location = New System.Drawing.Point(456, 72)
        Me.lsbTaskType.Name = "lsbTaskType"
        Me.lsbTaskType.Size = New System.Drawing.Size(150, 42)
        Me.lsbTaskType.TabIndex = 130
        '
        'SimpleButton7
        '
        Me.SimpleButton7.Enabled = False
        Me.SimpleButton7.Location = New System.Drawing.Point(516, 524)
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton7.TabIndex = 129
        Me.SimpleButton7.Text = "Flow Chart"
        Me.SimpleButton7.Visible = False
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Location = New System.Drawing.Point(326, 581)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(116, 23)
        Me.SimpleButton5.TabIndex = 128
        Me.SimpleButton5.Text = "Assign Both"
        '
        'TextEdit7
        '
        Me.TextEdit7.Location = New System.Drawing.Point(432, 407)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Properties.ReadOnly = True
        Me.TextEdit7.Size = New System.Drawing.Size(176, 20)
        Me.TextEdit7.TabIndex = 113
        '
        'memParFail
        '
        Me.memParFail.Location = New System.Drawing.Point(432, 305)
        Me.memParFail.Name = "memParFail"
        Me.memParFail.Properties.ReadOnly = True
        Me.memParFail.Size = New System.Drawing.Size(176, 96)
        Me.memParFail.TabIndex = 127
        '
        'memParSucc
        '
        Me.memParSucc.Location = New System.Drawing.Point(144, 304)
        Me.memParSucc.Name = "memParSucc"
        Me.memParSucc.Properties.ReadOnly = True
        Me.memParSucc.Size = New System.Drawing.Size(176, 92)
        Me.memParSucc.TabIndex = 125
        '
        'CheckEdit2
        '
        Me.CheckEdit2.Location = New System.Drawing.Point(326, 426)
        Me.CheckEdit2.Name = "CheckEdit2"
        Me.CheckEdit2.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CheckEdit2.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit2.Properties.Caption = "Parent Assignee?"
        Me.CheckEdit2.Size = New System.Drawing.Size(116, 18)
        Me.CheckEdit2.TabIndex = 124
        '
        'CheckEdit1
        '
        Me.CheckEdit1.Location = New System.Drawing.Point(20, 426)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CheckEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit1.Properties.Caption = "Parent Assignee?"
        Me.CheckEdit1.Size = New System.Drawing.Size(111, 18)
        Me.CheckEdit1.TabIndex = 123
        '
        'SimpleButton9
        '
        Me.SimpleButton9.Location = New System.Drawing.Point(328, 456)
        Me.SimpleButton9.Name = "SimpleButton9"
        Me.SimpleButton9.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton9.TabIndex = 122
        Me.SimpleButton9.Text = "Find Task"
        '
        'TextEdit9
        '
        Me.TextEdit9.EditValue = ""
        Me.TextEdit9.Location = New System.Drawing.Point(144, 459)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Size = New System.Drawing.Size(176, 20)
        Me.TextEdit9.TabIndex = 121
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(22, 459)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl11.TabIndex = 120
        Me.LabelControl11.Text = "Task Search"
        '
        'SimpleButton8
        '
        Me.SimpleButton8.Location = New System.Drawing.Point(326, 524)
        Me.SimpleButton8.Name = "SimpleButton8"
        Me.SimpleButton8.Size = New System.Drawing.Size(117, 23)
        Me.SimpleButton8.TabIndex = 119
        Me.SimpleButton8.Text = "Add Child Failure"
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Location = New System.Drawing.Point(326, 497)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(117, 23)
        Me.SimpleButton6.TabIndex = 117
        Me.SimpleButton6.Text = "Add Child Success"
        '
        'lsbTaskSearch
        '
        Me.lsbTaskSearch.Location = New System.Drawing.Point(144, 494)
        Me.lsbTaskSearch.Name = "lsbTaskSearch"
        Me.lsbTaskSearch.Size = New System.Drawing.Size(176, 115)
        Me.lsbTaskSearch.TabIndex = 115
        '
        'TextEdit8
        '
        Me.TextEdit8.Location = New System.Drawing.Point(144, 402)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Properties.ReadOnly = True
        Me.TextEdit8.Size = New System.Drawing.Size(176, 20)
        Me.TextEdit8.TabIndex = 114
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Location = New System.Drawing.Point(542, 615)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton4.TabIndex = 110
        Me.SimpleButton4.Text = "Reset Form"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Location = New System.Drawing.Point(144, 615)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton3.TabIndex = 109
        Me.SimpleButton3.Text = "Add"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(225, 615)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton2.TabIndex = 108
        Me.SimpleButton2.Text = "Update"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(306, 615)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton1.TabIndex = 107
        Me.SimpleButton1.Text = "Delete"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl4)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl3)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(795, 652)
        Me.SplitContainerControl1.SplitterPosition = 626
        Me.SplitContainerControl1.TabIndex = 108
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.lbTasks)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl4.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(163, 381)
        Me.PanelControl4.TabIndex = 8
        '
        'lbTasks
        '
        Me.lbTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbTasks.Location = New System.Drawing.Point(3, 3)
        Me.lbTasks.Name = "lbTasks"
        Me.lbTasks.Size = New System.Drawing.Size(157, 375)
        Me.lbTasks.TabIndex = 6
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.SimpleButton11)
        Me.PanelControl3.Controls.Add(Me.SimpleButton10)
        Me.PanelControl3.Controls.Add(Me.SimpleButton12)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl3.Location = New System.Drawing.Point(0, 381)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(163, 79)
        Me.PanelControl3.TabIndex = 7
        '
        'SimpleButton11
        '
        Me.SimpleButton11.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SimpleButton11.Location = New System.Drawing.Point(0, 8)
        Me.SimpleButton11.Name = "SimpleButton11"
        Me.SimpleButton11.Size = New System.Drawing.Size(163, 25)
        Me.SimpleButton11.TabIndex = 8
        Me.SimpleButton11.Text = "Move Up"
        '
        'SimpleButton10
        '
        Me.SimpleButton10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SimpleButton10.Location = New System.Drawing.Point(0, 33)
        Me.SimpleButton10.Name = "SimpleButton10"
        Me.SimpleButton10.Size = New System.Drawing.Size(163, 23)
        Me.SimpleButton10.TabIndex = 7
        Me.SimpleButton10.Text = "Move Down"
        '
        'SimpleButton12
        '
        Me.SimpleButton12.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SimpleButton12.Location = New System.Drawing.Point(0, 56)
        Me.SimpleButton12.Name = "SimpleButton12"
        Me.SimpleButton12.Size = New System.Drawing.Size(163, 23)
        Me.SimpleButton12.TabIndex = 9
        Me.SimpleButton12.Text = "Save Order"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.TextEdit1)
        Me.PanelControl2.Controls.Add(Me.LabelControl13)
        Me.PanelControl2.Controls.Add(Me.LabelControl12)
        Me.PanelControl2.Controls.Add(Me.TextEdit4)
        Me.PanelControl2.Controls.Add(Me.TextEdit3)
        Me.PanelControl2.Controls.Add(Me.TextEdit2)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl2.Location = New System.Drawing.Point(0, 460)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(163, 192)
        Me.PanelControl2.TabIndex = 5
        Me.PanelControl2.Visible = False
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(3, 77)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.ReadOnly = True
        Me.TextEdit1.Size = New System.Drawing.Size(154, 37)
        Me.TextEdit1.TabIndex = 129
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(2, 120)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(97, 13)
        Me.LabelControl13.TabIndex = 130
        Me.LabelControl13.Text = "Parent Task Failures"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(3, 58)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(109, 13)
        Me.LabelControl12.TabIndex = 130
        Me.LabelControl12.Text = "Parent Task Successes"
        '
        'TextEdit4
        '
        Me.TextEdit4.Location = New System.Drawing.Point(3, 139)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Properties.ReadOnly = True
        Me.TextEdit4.Size = New System.Drawing.Size(154, 41)
        Me.TextEdit4.TabIndex = 128
        '
        'TextEdit3
        '
        Me.TextEdit3.EditValue = "Child Success: NOT SET"
        Me.TextEdit3.Location = New System.Drawing.Point(3, 6)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Properties.ReadOnly = True
        Me.TextEdit3.Size = New System.Drawing.Size(152, 20)
        Me.TextEdit3.TabIndex = 3
        '
        'TextEdit2
        '
        Me.TextEdit2.EditValue = "Child Failure: NOT SET"
        Me.TextEdit2.Location = New System.Drawing.Point(3, 32)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.ReadOnly = True
        Me.TextEdit2.Size = New System.Drawing.Size(152, 20)
        Me.TextEdit2.TabIndex = 2
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[True]
        Me.XtraTabControl1.Size = New System.Drawing.Size(804, 682)
        Me.XtraTabControl1.TabIndex = 109
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.SplitContainerControl1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(795, 652)
        Me.XtraTabPage1.Text = "New Task"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(795, 652)
        Me.XtraTabPage2.Text = "Flow Chart"
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(395, 155)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl19.TabIndex = 150
        Me.LabelControl19.Text = "Email Doc"
        Me.LabelControl19.Visible = False
        '
        'frmNewTask
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(804, 682)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraTabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmNewTask"
        CType(Me.txtTaskName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsbRoles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTimeConstraint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaskDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaskEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStartDelay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.txtTaskReport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbTaskAction.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        Me.PanelControl5.PerformLayout()
        CType(Me.CheckEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HyperLinkEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsbTaskType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memParFail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memParSucc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsbTaskSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.lbTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
