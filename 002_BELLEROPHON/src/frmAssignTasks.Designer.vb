<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssignTasks
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.dtTaskCompDate = New System.Windows.Forms.DateTimePicker
        Me.lblTaskCompDate = New DevExpress.XtraEditors.LabelControl
        Me.dtTaskStartDate = New System.Windows.Forms.DateTimePicker
        Me.lblTaskStartDate = New DevExpress.XtraEditors.LabelControl
        Me.lblTaskStatus = New DevExpress.XtraEditors.LabelControl
        Me.lbTaskStatus = New DevExpress.XtraEditors.ListBoxControl
        Me.memTaskNotes = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.btnAssTask = New System.Windows.Forms.Button
        Me.lbTasks = New DevExpress.XtraEditors.ListBoxControl
        Me.lblTasks = New DevExpress.XtraEditors.LabelControl
        Me.lblAssignInfo = New DevExpress.XtraEditors.LabelControl
        Me.lbRoles = New DevExpress.XtraEditors.ListBoxControl
        Me.txtCustName = New DevExpress.XtraEditors.TextEdit
        Me.DateEdit2 = New DevExpress.XtraEditors.DateEdit
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.ListBoxControl1 = New DevExpress.XtraEditors.ListBoxControl
        Me.MemoEdit1 = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.Button1 = New System.Windows.Forms.Button
        Me.ListBoxControl2 = New DevExpress.XtraEditors.ListBoxControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.ListBoxControl3 = New DevExpress.XtraEditors.ListBoxControl
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.DateEdit3 = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.ListBoxControl4 = New DevExpress.XtraEditors.ListBoxControl
        Me.MemoEdit2 = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.ListBoxControl5 = New DevExpress.XtraEditors.ListBoxControl
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.ListBoxControl6 = New DevExpress.XtraEditors.ListBoxControl
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.btCancel = New DevExpress.XtraEditors.SimpleButton
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit
        Me.cbEsc = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cbAssignee = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton
        Me.DateTimePicker4 = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.ListBoxControl8 = New DevExpress.XtraEditors.ListBoxControl
        Me.ListBoxControl9 = New DevExpress.XtraEditors.ListBoxControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.lblPriority = New DevExpress.XtraEditors.LabelControl
        Me.cbPriority = New System.Windows.Forms.ComboBox
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.ListBoxControl7 = New DevExpress.XtraEditors.ListBoxControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        CType(Me.DateEdit1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbTaskStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memTaskNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbRoles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListBoxControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListBoxControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListBoxControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit3.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListBoxControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MemoEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListBoxControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListBoxControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbEsc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbAssignee.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateTimePicker4.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateTimePicker4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListBoxControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListBoxControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListBoxControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DateEdit1
        '
        Me.DateEdit1.EditValue = Nothing
        Me.DateEdit1.Location = New System.Drawing.Point(131, 429)
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit1.Properties.Mask.EditMask = "f"
        Me.DateEdit1.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEdit1.Size = New System.Drawing.Size(200, 20)
        Me.DateEdit1.TabIndex = 24
        '
        'dtTaskCompDate
        '
        Me.dtTaskCompDate.CustomFormat = "dd MMMMM yyyy - H:mm"
        Me.dtTaskCompDate.Location = New System.Drawing.Point(131, 455)
        Me.dtTaskCompDate.Name = "dtTaskCompDate"
        Me.dtTaskCompDate.Size = New System.Drawing.Size(200, 20)
        Me.dtTaskCompDate.TabIndex = 23
        '
        'lblTaskCompDate
        '
        Me.lblTaskCompDate.Location = New System.Drawing.Point(9, 461)
        Me.lblTaskCompDate.Name = "lblTaskCompDate"
        Me.lblTaskCompDate.Size = New System.Drawing.Size(79, 13)
        Me.lblTaskCompDate.TabIndex = 22
        Me.lblTaskCompDate.Text = "Completion Date"
        '
        'dtTaskStartDate
        '
        Me.dtTaskStartDate.CustomFormat = "dd MMMMM yyyy - H:mm"
        Me.dtTaskStartDate.Location = New System.Drawing.Point(131, 392)
        Me.dtTaskStartDate.Name = "dtTaskStartDate"
        Me.dtTaskStartDate.Size = New System.Drawing.Size(200, 20)
        Me.dtTaskStartDate.TabIndex = 21
        '
        'lblTaskStartDate
        '
        Me.lblTaskStartDate.Location = New System.Drawing.Point(9, 398)
        Me.lblTaskStartDate.Name = "lblTaskStartDate"
        Me.lblTaskStartDate.Size = New System.Drawing.Size(50, 13)
        Me.lblTaskStartDate.TabIndex = 20
        Me.lblTaskStartDate.Text = "Start Date"
        '
        'lblTaskStatus
        '
        Me.lblTaskStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTaskStatus.Location = New System.Drawing.Point(392, 278)
        Me.lblTaskStatus.Name = "lblTaskStatus"
        Me.lblTaskStatus.Size = New System.Drawing.Size(56, 13)
        Me.lblTaskStatus.TabIndex = 19
        Me.lblTaskStatus.Text = "Task Status"
        '
        'lbTaskStatus
        '
        Me.lbTaskStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTaskStatus.Location = New System.Drawing.Point(477, 278)
        Me.lbTaskStatus.Name = "lbTaskStatus"
        Me.lbTaskStatus.Size = New System.Drawing.Size(146, 83)
        Me.lbTaskStatus.TabIndex = 18
        '
        'memTaskNotes
        '
        Me.memTaskNotes.Location = New System.Drawing.Point(131, 276)
        Me.memTaskNotes.Name = "memTaskNotes"
        Me.memTaskNotes.Size = New System.Drawing.Size(187, 72)
        Me.memTaskNotes.TabIndex = 17
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(9, 283)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl1.TabIndex = 16
        Me.LabelControl1.Text = "Task Notes"
        '
        'btnAssTask
        '
        Me.btnAssTask.Location = New System.Drawing.Point(9, 499)
        Me.btnAssTask.Name = "btnAssTask"
        Me.btnAssTask.Size = New System.Drawing.Size(75, 23)
        Me.btnAssTask.TabIndex = 5
        Me.btnAssTask.Text = "Assign Task"
        Me.btnAssTask.UseVisualStyleBackColor = True
        '
        'lbTasks
        '
        Me.lbTasks.Location = New System.Drawing.Point(477, 16)
        Me.lbTasks.Name = "lbTasks"
        Me.lbTasks.Size = New System.Drawing.Size(120, 95)
        Me.lbTasks.TabIndex = 4
        '
        'lblTasks
        '
        Me.lblTasks.Location = New System.Drawing.Point(9, 4)
        Me.lblTasks.Name = "lblTasks"
        Me.lblTasks.Size = New System.Drawing.Size(156, 13)
        Me.lblTasks.TabIndex = 3
        Me.lblTasks.Text = "Please choose the task to assign"
        '
        'lblAssignInfo
        '
        Me.lblAssignInfo.Location = New System.Drawing.Point(9, 158)
        Me.lblAssignInfo.Name = "lblAssignInfo"
        Me.lblAssignInfo.Size = New System.Drawing.Size(61, 13)
        Me.lblAssignInfo.TabIndex = 2
        Me.lblAssignInfo.Text = "lblAssignInfo"
        '
        'lbRoles
        '
        Me.lbRoles.Location = New System.Drawing.Point(477, 158)
        Me.lbRoles.Name = "lbRoles"
        Me.lbRoles.Size = New System.Drawing.Size(120, 95)
        Me.lbRoles.TabIndex = 1
        Me.lbRoles.Visible = False
        '
        'txtCustName
        '
        Me.txtCustName.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtCustName.Location = New System.Drawing.Point(0, 553)
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.Size = New System.Drawing.Size(682, 20)
        Me.txtCustName.TabIndex = 0
        '
        'DateEdit2
        '
        Me.DateEdit2.EditValue = Nothing
        Me.DateEdit2.Location = New System.Drawing.Point(131, 429)
        Me.DateEdit2.Name = "DateEdit2"
        Me.DateEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit2.Properties.Mask.EditMask = "f"
        Me.DateEdit2.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEdit2.Size = New System.Drawing.Size(200, 20)
        Me.DateEdit2.TabIndex = 24
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMMMM yyyy - H:mm"
        Me.DateTimePicker1.Location = New System.Drawing.Point(131, 455)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(200, 20)
        Me.DateTimePicker1.TabIndex = 23
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(9, 461)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(79, 13)
        Me.LabelControl2.TabIndex = 22
        Me.LabelControl2.Text = "Completion Date"
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "dd MMMMM yyyy - H:mm"
        Me.DateTimePicker2.Location = New System.Drawing.Point(131, 392)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(200, 20)
        Me.DateTimePicker2.TabIndex = 21
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(9, 398)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl3.TabIndex = 20
        Me.LabelControl3.Text = "Start Date"
        '
        'LabelControl4
        '
        Me.LabelControl4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl4.Location = New System.Drawing.Point(392, 278)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl4.TabIndex = 19
        Me.LabelControl4.Text = "Task Status"
        '
        'ListBoxControl1
        '
        Me.ListBoxControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBoxControl1.Location = New System.Drawing.Point(477, 278)
        Me.ListBoxControl1.Name = "ListBoxControl1"
        Me.ListBoxControl1.Size = New System.Drawing.Size(146, 83)
        Me.ListBoxControl1.TabIndex = 18
        '
        'MemoEdit1
        '
        Me.MemoEdit1.Location = New System.Drawing.Point(131, 276)
        Me.MemoEdit1.Name = "MemoEdit1"
        Me.MemoEdit1.Size = New System.Drawing.Size(187, 72)
        Me.MemoEdit1.TabIndex = 17
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(9, 283)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl5.TabIndex = 16
        Me.LabelControl5.Text = "Task Notes"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(9, 499)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Assign Task"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ListBoxControl2
        '
        Me.ListBoxControl2.Location = New System.Drawing.Point(477, 16)
        Me.ListBoxControl2.Name = "ListBoxControl2"
        Me.ListBoxControl2.Size = New System.Drawing.Size(120, 95)
        Me.ListBoxControl2.TabIndex = 4
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(9, 4)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(156, 13)
        Me.LabelControl6.TabIndex = 3
        Me.LabelControl6.Text = "Please choose the task to assign"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(9, 158)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl7.TabIndex = 2
        Me.LabelControl7.Text = "lblAssignInfo"
        '
        'ListBoxControl3
        '
        Me.ListBoxControl3.Location = New System.Drawing.Point(477, 158)
        Me.ListBoxControl3.Name = "ListBoxControl3"
        Me.ListBoxControl3.Size = New System.Drawing.Size(120, 95)
        Me.ListBoxControl3.TabIndex = 1
        Me.ListBoxControl3.Visible = False
        '
        'TextEdit1
        '
        Me.TextEdit1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TextEdit1.Location = New System.Drawing.Point(0, 553)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(682, 20)
        Me.TextEdit1.TabIndex = 0
        '
        'DateEdit3
        '
        Me.DateEdit3.EditValue = Nothing
        Me.DateEdit3.Enabled = False
        Me.DateEdit3.Location = New System.Drawing.Point(131, 528)
        Me.DateEdit3.Name = "DateEdit3"
        Me.DateEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit3.Properties.Mask.EditMask = "g"
        Me.DateEdit3.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEdit3.Size = New System.Drawing.Size(200, 20)
        Me.DateEdit3.TabIndex = 39
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(9, 531)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(79, 13)
        Me.LabelControl8.TabIndex = 37
        Me.LabelControl8.Text = "Completion Date"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(9, 468)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl9.TabIndex = 35
        Me.LabelControl9.Text = "Start Date"
        '
        'LabelControl10
        '
        Me.LabelControl10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl10.Location = New System.Drawing.Point(864, 317)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl10.TabIndex = 34
        Me.LabelControl10.Text = "Task Status"
        '
        'ListBoxControl4
        '
        Me.ListBoxControl4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBoxControl4.Location = New System.Drawing.Point(949, 317)
        Me.ListBoxControl4.Name = "ListBoxControl4"
        Me.ListBoxControl4.Size = New System.Drawing.Size(146, 83)
        Me.ListBoxControl4.TabIndex = 33
        '
        'MemoEdit2
        '
        Me.MemoEdit2.Location = New System.Drawing.Point(131, 346)
        Me.MemoEdit2.Name = "MemoEdit2"
        Me.MemoEdit2.Size = New System.Drawing.Size(187, 72)
        Me.MemoEdit2.TabIndex = 32
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(9, 353)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl11.TabIndex = 31
        Me.LabelControl11.Text = "Task Notes"
        '
        'ListBoxControl5
        '
        Me.ListBoxControl5.Location = New System.Drawing.Point(443, 39)
        Me.ListBoxControl5.Name = "ListBoxControl5"
        Me.ListBoxControl5.Size = New System.Drawing.Size(267, 95)
        Me.ListBoxControl5.TabIndex = 29
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(9, 40)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(156, 13)
        Me.LabelControl12.TabIndex = 28
        Me.LabelControl12.Text = "Please choose the task to assign"
        '
        'LabelControl13
        '
        Me.LabelControl13.Enabled = False
        Me.LabelControl13.Location = New System.Drawing.Point(9, 238)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(185, 13)
        Me.LabelControl13.TabIndex = 27
        Me.LabelControl13.Text = "Please choose the job role to assign to"
        '
        'ListBoxControl6
        '
        Me.ListBoxControl6.Enabled = False
        Me.ListBoxControl6.Location = New System.Drawing.Point(443, 237)
        Me.ListBoxControl6.Name = "ListBoxControl6"
        Me.ListBoxControl6.Size = New System.Drawing.Size(267, 95)
        Me.ListBoxControl6.TabIndex = 26
        Me.ListBoxControl6.Visible = False
        '
        'TextEdit2
        '
        Me.TextEdit2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TextEdit2.Location = New System.Drawing.Point(0, 690)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Size = New System.Drawing.Size(811, 20)
        Me.TextEdit2.TabIndex = 25
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage2
        Me.XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[False]
        Me.XtraTabControl1.Size = New System.Drawing.Size(820, 719)
        Me.XtraTabControl1.TabIndex = 40
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage2, Me.XtraTabPage1})
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.btCancel)
        Me.XtraTabPage2.Controls.Add(Me.CheckEdit1)
        Me.XtraTabPage2.Controls.Add(Me.cbEsc)
        Me.XtraTabPage2.Controls.Add(Me.cbAssignee)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl19)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl18)
        Me.XtraTabPage2.Controls.Add(Me.ComboBoxEdit1)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl17)
        Me.XtraTabPage2.Controls.Add(Me.Button2)
        Me.XtraTabPage2.Controls.Add(Me.Button3)
        Me.XtraTabPage2.Controls.Add(Me.DateTimePicker4)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl16)
        Me.XtraTabPage2.Controls.Add(Me.TextEdit3)
        Me.XtraTabPage2.Controls.Add(Me.ListBoxControl8)
        Me.XtraTabPage2.Controls.Add(Me.ListBoxControl9)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl15)
        Me.XtraTabPage2.Controls.Add(Me.lblPriority)
        Me.XtraTabPage2.Controls.Add(Me.cbPriority)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl14)
        Me.XtraTabPage2.Controls.Add(Me.ListBoxControl7)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl12)
        Me.XtraTabPage2.Controls.Add(Me.TextEdit2)
        Me.XtraTabPage2.Controls.Add(Me.DateEdit3)
        Me.XtraTabPage2.Controls.Add(Me.ListBoxControl6)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl8)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl13)
        Me.XtraTabPage2.Controls.Add(Me.ListBoxControl5)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl9)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl10)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl11)
        Me.XtraTabPage2.Controls.Add(Me.ListBoxControl4)
        Me.XtraTabPage2.Controls.Add(Me.MemoEdit2)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(811, 710)
        Me.XtraTabPage2.Text = "XtraTabPage2"
        '
        'btCancel
        '
        Me.btCancel.Location = New System.Drawing.Point(99, 656)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(75, 23)
        Me.btCancel.TabIndex = 100
        Me.btCancel.Text = "Cancel Task"
        '
        'CheckEdit1
        '
        Me.CheckEdit1.EditValue = True
        Me.CheckEdit1.Location = New System.Drawing.Point(6, 143)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.CheckEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit1.Properties.Caption = "Directly Assign Task"
        Me.CheckEdit1.Size = New System.Drawing.Size(187, 18)
        Me.CheckEdit1.TabIndex = 99
        '
        'cbEsc
        '
        Me.cbEsc.Location = New System.Drawing.Point(442, 177)
        Me.cbEsc.Name = "cbEsc"
        Me.cbEsc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbEsc.Size = New System.Drawing.Size(267, 20)
        Me.cbEsc.TabIndex = 98
        '
        'cbAssignee
        '
        Me.cbAssignee.Location = New System.Drawing.Point(130, 177)
        Me.cbAssignee.Name = "cbAssignee"
        Me.cbAssignee.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbAssignee.Size = New System.Drawing.Size(187, 20)
        Me.cbAssignee.TabIndex = 97
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(350, 177)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(84, 13)
        Me.LabelControl19.TabIndex = 96
        Me.LabelControl19.Text = "Escalation Person"
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(8, 177)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl18.TabIndex = 95
        Me.LabelControl18.Text = "Assignee"
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(443, 9)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(267, 20)
        Me.ComboBoxEdit1.TabIndex = 94
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(8, 10)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl17.TabIndex = 93
        Me.LabelControl17.Text = "Task Type"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(9, 656)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 91
        Me.Button2.Text = "Assign Task"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(730, 467)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 90
        Me.Button3.Text = "Find"
        '
        'DateTimePicker4
        '
        Me.DateTimePicker4.EditValue = Nothing
        Me.DateTimePicker4.Location = New System.Drawing.Point(131, 466)
        Me.DateTimePicker4.Name = "DateTimePicker4"
        Me.DateTimePicker4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateTimePicker4.Properties.Mask.EditMask = "g"
        Me.DateTimePicker4.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateTimePicker4.Size = New System.Drawing.Size(200, 20)
        Me.DateTimePicker4.TabIndex = 89
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(443, 510)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl16.TabIndex = 88
        Me.LabelControl16.Text = "LabelControl16"
        Me.LabelControl16.Visible = False
        '
        'TextEdit3
        '
        Me.TextEdit3.Location = New System.Drawing.Point(443, 470)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Size = New System.Drawing.Size(267, 20)
        Me.TextEdit3.TabIndex = 86
        '
        'ListBoxControl8
        '
        Me.ListBoxControl8.Location = New System.Drawing.Point(443, 529)
        Me.ListBoxControl8.Name = "ListBoxControl8"
        Me.ListBoxControl8.Size = New System.Drawing.Size(267, 64)
        Me.ListBoxControl8.TabIndex = 85
        '
        'ListBoxControl9
        '
        Me.ListBoxControl9.Location = New System.Drawing.Point(443, 611)
        Me.ListBoxControl9.Name = "ListBoxControl9"
        Me.ListBoxControl9.Size = New System.Drawing.Size(267, 22)
        Me.ListBoxControl9.TabIndex = 84
        Me.ListBoxControl9.Visible = False
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(352, 473)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl15.TabIndex = 83
        Me.LabelControl15.Text = "Product"
        '
        'lblPriority
        '
        Me.lblPriority.Location = New System.Drawing.Point(734, 666)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(34, 13)
        Me.lblPriority.TabIndex = 81
        Me.lblPriority.Text = "Priority"
        Me.lblPriority.Visible = False
        '
        'cbPriority
        '
        Me.cbPriority.FormattingEnabled = True
        Me.cbPriority.Location = New System.Drawing.Point(619, 663)
        Me.cbPriority.Name = "cbPriority"
        Me.cbPriority.Size = New System.Drawing.Size(192, 21)
        Me.cbPriority.TabIndex = 80
        Me.cbPriority.Visible = False
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(352, 347)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl14.TabIndex = 41
        Me.LabelControl14.Text = "Task Status"
        '
        'ListBoxControl7
        '
        Me.ListBoxControl7.Location = New System.Drawing.Point(443, 347)
        Me.ListBoxControl7.Name = "ListBoxControl7"
        Me.ListBoxControl7.Size = New System.Drawing.Size(267, 95)
        Me.ListBoxControl7.TabIndex = 40
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(811, 710)
        Me.XtraTabPage1.Text = "XtraTabPage1"
        '
        'frmAssignTasks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(820, 719)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraTabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmAssignTasks"
        Me.Text = "frmAssignTasks"
        CType(Me.DateEdit1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbTaskStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memTaskNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbRoles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListBoxControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListBoxControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListBoxControl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit3.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListBoxControl4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MemoEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListBoxControl5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListBoxControl6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        Me.XtraTabPage2.PerformLayout()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbEsc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbAssignee.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateTimePicker4.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateTimePicker4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListBoxControl8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListBoxControl9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListBoxControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtTaskCompDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTaskCompDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtTaskStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTaskStartDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTaskStatus As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbTaskStatus As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents memTaskNotes As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnAssTask As System.Windows.Forms.Button
    Friend WithEvents lbTasks As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lblTasks As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAssignInfo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbRoles As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents txtCustName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DateEdit2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ListBoxControl1 As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents MemoEdit1 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ListBoxControl2 As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ListBoxControl3 As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DateEdit3 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ListBoxControl4 As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents MemoEdit2 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ListBoxControl5 As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ListBoxControl6 As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ListBoxControl7 As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lblPriority As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbPriority As System.Windows.Forms.ComboBox
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ListBoxControl9 As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents ListBoxControl8 As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateTimePicker4 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbEsc As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cbAssignee As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btCancel As DevExpress.XtraEditors.SimpleButton
End Class
