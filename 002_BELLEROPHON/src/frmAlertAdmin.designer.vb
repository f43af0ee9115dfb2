<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlertAdmin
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
        Me.components = New System.ComponentModel.Container
        Dim TimeRuler1 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler
        Dim TimeRuler2 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler
        Dim TimeRuler3 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler
        Dim TimeRuler4 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.dtRemindDate = New DevExpress.XtraEditors.DateEdit
        Me.dtStartDate = New DevExpress.XtraEditors.DateEdit
        Me.cbAssignAlertStaff = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbPriority = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.txtNewAlertName = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.memNotes = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.btnNewAlert = New System.Windows.Forms.Button
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.SchedulerControl1 = New DevExpress.XtraScheduler.SchedulerControl
        Me.SchedulerStorage1 = New DevExpress.XtraScheduler.SchedulerStorage(Me.components)
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.btnReturn = New System.Windows.Forms.Button
        Me.SchedulerControl2 = New DevExpress.XtraScheduler.SchedulerControl
        Me.btnViewAlert = New System.Windows.Forms.Button
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.btnDelAlert = New System.Windows.Forms.Button
        Me.memAlertDetails = New DevExpress.XtraEditors.MemoEdit
        Me.lsbAlertsID = New DevExpress.XtraEditors.ListBoxControl
        Me.lsbAlerts = New DevExpress.XtraEditors.ListBoxControl
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.dtRemindDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtRemindDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbAssignAlertStaff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewAlertName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SchedulerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.SchedulerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memAlertDetails.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsbAlertsID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsbAlerts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(827, 662)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        Me.XtraTabControl1.Text = "XtraTabControl1"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.dtRemindDate)
        Me.XtraTabPage1.Controls.Add(Me.dtStartDate)
        Me.XtraTabPage1.Controls.Add(Me.cbAssignAlertStaff)
        Me.XtraTabPage1.Controls.Add(Me.Label3)
        Me.XtraTabPage1.Controls.Add(Me.cmbPriority)
        Me.XtraTabPage1.Controls.Add(Me.Button1)
        Me.XtraTabPage1.Controls.Add(Me.txtNewAlertName)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl12)
        Me.XtraTabPage1.Controls.Add(Me.memNotes)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl11)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl10)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl9)
        Me.XtraTabPage1.Controls.Add(Me.btnNewAlert)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl8)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl7)
        Me.XtraTabPage1.Controls.Add(Me.SchedulerControl1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(818, 632)
        Me.XtraTabPage1.Text = "XtraTabPage1"
        '
        'dtRemindDate
        '
        Me.dtRemindDate.EditValue = Nothing
        Me.dtRemindDate.Location = New System.Drawing.Point(77, 71)
        Me.dtRemindDate.Name = "dtRemindDate"
        Me.dtRemindDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtRemindDate.Properties.Mask.EditMask = "g"
        Me.dtRemindDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtRemindDate.Size = New System.Drawing.Size(187, 20)
        Me.dtRemindDate.TabIndex = 53
        '
        'dtStartDate
        '
        Me.dtStartDate.EditValue = Nothing
        Me.dtStartDate.Location = New System.Drawing.Point(77, 40)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtStartDate.Properties.Mask.EditMask = "g"
        Me.dtStartDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtStartDate.Size = New System.Drawing.Size(187, 20)
        Me.dtStartDate.TabIndex = 52
        '
        'cbAssignAlertStaff
        '
        Me.cbAssignAlertStaff.Location = New System.Drawing.Point(77, 131)
        Me.cbAssignAlertStaff.Name = "cbAssignAlertStaff"
        Me.cbAssignAlertStaff.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbAssignAlertStaff.Size = New System.Drawing.Size(187, 20)
        Me.cbAssignAlertStaff.TabIndex = 51
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(0, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "Priority"
        '
        'cmbPriority
        '
        Me.cmbPriority.FormattingEnabled = True
        Me.cmbPriority.Location = New System.Drawing.Point(77, 103)
        Me.cmbPriority.Name = "cmbPriority"
        Me.cmbPriority.Size = New System.Drawing.Size(187, 21)
        Me.cmbPriority.TabIndex = 49
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(97, 360)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(116, 23)
        Me.Button1.TabIndex = 48
        Me.Button1.Text = "Refresh Calender"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtNewAlertName
        '
        Me.txtNewAlertName.Location = New System.Drawing.Point(77, 13)
        Me.txtNewAlertName.Name = "txtNewAlertName"
        Me.txtNewAlertName.Size = New System.Drawing.Size(187, 20)
        Me.txtNewAlertName.TabIndex = 47
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(3, 10)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl12.TabIndex = 46
        Me.LabelControl12.Text = "Alert Name"
        '
        'memNotes
        '
        Me.memNotes.Location = New System.Drawing.Point(77, 219)
        Me.memNotes.Name = "memNotes"
        Me.memNotes.Size = New System.Drawing.Size(187, 96)
        Me.memNotes.TabIndex = 45
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(3, 221)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl11.TabIndex = 44
        Me.LabelControl11.Text = "Notes"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(9, 406)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl10.TabIndex = 43
        Me.LabelControl10.Text = "LabelControl10"
        Me.LabelControl10.Visible = False
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(3, 130)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl9.TabIndex = 42
        Me.LabelControl9.Text = "Assign Alert"
        '
        'btnNewAlert
        '
        Me.btnNewAlert.Location = New System.Drawing.Point(6, 360)
        Me.btnNewAlert.Name = "btnNewAlert"
        Me.btnNewAlert.Size = New System.Drawing.Size(75, 23)
        Me.btnNewAlert.TabIndex = 41
        Me.btnNewAlert.Text = "Add Alert"
        Me.btnNewAlert.UseVisualStyleBackColor = True
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(3, 74)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl8.TabIndex = 40
        Me.LabelControl8.Text = "Remind Date"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(3, 43)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl7.TabIndex = 39
        Me.LabelControl7.Text = "Start Date"
        '
        'SchedulerControl1
        '
        Me.SchedulerControl1.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.Timeline
        Me.SchedulerControl1.Dock = System.Windows.Forms.DockStyle.Right
        Me.SchedulerControl1.Location = New System.Drawing.Point(334, 0)
        Me.SchedulerControl1.Name = "SchedulerControl1"
        Me.SchedulerControl1.OptionsBehavior.ShowRemindersForm = False
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentCopy = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentCreate = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentDelete = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentDrag = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentDragBetweenResources = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentResize = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.Size = New System.Drawing.Size(484, 632)
        Me.SchedulerControl1.Start = New Date(2007, 10, 10, 0, 0, 0, 0)
        Me.SchedulerControl1.Storage = Me.SchedulerStorage1
        Me.SchedulerControl1.TabIndex = 38
        Me.SchedulerControl1.Text = "SchedulerControl1"
        Me.SchedulerControl1.Views.DayView.TimeRulers.Add(TimeRuler1)
        Me.SchedulerControl1.Views.WorkWeekView.TimeRulers.Add(TimeRuler2)
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.btnReturn)
        Me.XtraTabPage2.Controls.Add(Me.SchedulerControl2)
        Me.XtraTabPage2.Controls.Add(Me.btnViewAlert)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl14)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl13)
        Me.XtraTabPage2.Controls.Add(Me.btnDelAlert)
        Me.XtraTabPage2.Controls.Add(Me.memAlertDetails)
        Me.XtraTabPage2.Controls.Add(Me.lsbAlertsID)
        Me.XtraTabPage2.Controls.Add(Me.lsbAlerts)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(818, 632)
        Me.XtraTabPage2.Text = "XtraTabPage2"
        '
        'btnReturn
        '
        Me.btnReturn.Location = New System.Drawing.Point(173, 258)
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.Size = New System.Drawing.Size(75, 23)
        Me.btnReturn.TabIndex = 17
        Me.btnReturn.Text = "Previous View"
        Me.btnReturn.UseVisualStyleBackColor = True
        Me.btnReturn.Visible = False
        '
        'SchedulerControl2
        '
        Me.SchedulerControl2.Location = New System.Drawing.Point(9, 332)
        Me.SchedulerControl2.Name = "SchedulerControl2"
        Me.SchedulerControl2.Size = New System.Drawing.Size(400, 200)
        Me.SchedulerControl2.Start = New Date(2007, 10, 11, 0, 0, 0, 0)
        Me.SchedulerControl2.Storage = Me.SchedulerStorage1
        Me.SchedulerControl2.TabIndex = 16
        Me.SchedulerControl2.Text = "SchedulerControl2"
        Me.SchedulerControl2.Views.DayView.TimeRulers.Add(TimeRuler3)
        Me.SchedulerControl2.Views.WorkWeekView.TimeRulers.Add(TimeRuler4)
        Me.SchedulerControl2.Visible = False
        '
        'btnViewAlert
        '
        Me.btnViewAlert.Location = New System.Drawing.Point(173, 211)
        Me.btnViewAlert.Name = "btnViewAlert"
        Me.btnViewAlert.Size = New System.Drawing.Size(137, 23)
        Me.btnViewAlert.TabIndex = 15
        Me.btnViewAlert.Text = "View Alert in Calender"
        Me.btnViewAlert.UseVisualStyleBackColor = True
        Me.btnViewAlert.Visible = False
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(368, 20)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl14.TabIndex = 14
        Me.LabelControl14.Text = "Alert details:"
        Me.LabelControl14.Visible = False
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(9, 21)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(106, 13)
        Me.LabelControl13.TabIndex = 13
        Me.LabelControl13.Text = "Please select an alert:"
        '
        'btnDelAlert
        '
        Me.btnDelAlert.Location = New System.Drawing.Point(287, 258)
        Me.btnDelAlert.Name = "btnDelAlert"
        Me.btnDelAlert.Size = New System.Drawing.Size(75, 23)
        Me.btnDelAlert.TabIndex = 12
        Me.btnDelAlert.Text = "Delete"
        Me.btnDelAlert.UseVisualStyleBackColor = True
        Me.btnDelAlert.Visible = False
        '
        'memAlertDetails
        '
        Me.memAlertDetails.Location = New System.Drawing.Point(445, 17)
        Me.memAlertDetails.Name = "memAlertDetails"
        Me.memAlertDetails.Size = New System.Drawing.Size(209, 152)
        Me.memAlertDetails.TabIndex = 11
        Me.memAlertDetails.Visible = False
        '
        'lsbAlertsID
        '
        Me.lsbAlertsID.Location = New System.Drawing.Point(173, 163)
        Me.lsbAlertsID.Name = "lsbAlertsID"
        Me.lsbAlertsID.Size = New System.Drawing.Size(189, 19)
        Me.lsbAlertsID.TabIndex = 10
        Me.lsbAlertsID.Visible = False
        '
        'lsbAlerts
        '
        Me.lsbAlerts.Location = New System.Drawing.Point(173, 20)
        Me.lsbAlerts.Name = "lsbAlerts"
        Me.lsbAlerts.Size = New System.Drawing.Size(189, 162)
        Me.lsbAlerts.TabIndex = 9
        '
        'frmAlertAdmin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(827, 662)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraTabControl1)
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmAlertAdmin"
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        CType(Me.dtRemindDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtRemindDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbAssignAlertStaff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewAlertName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SchedulerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        Me.XtraTabPage2.PerformLayout()
        CType(Me.SchedulerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memAlertDetails.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsbAlertsID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsbAlerts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents dtRemindDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtStartDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cbAssignAlertStaff As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbPriority As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtNewAlertName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents memNotes As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnNewAlert As System.Windows.Forms.Button
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SchedulerControl1 As DevExpress.XtraScheduler.SchedulerControl
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents btnReturn As System.Windows.Forms.Button
    Friend WithEvents SchedulerControl2 As DevExpress.XtraScheduler.SchedulerControl
    Friend WithEvents btnViewAlert As System.Windows.Forms.Button
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnDelAlert As System.Windows.Forms.Button
    Friend WithEvents memAlertDetails As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents lsbAlertsID As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lsbAlerts As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents SchedulerStorage1 As DevExpress.XtraScheduler.SchedulerStorage
End Class
