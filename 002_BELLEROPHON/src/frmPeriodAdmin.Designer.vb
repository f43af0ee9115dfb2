<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPeriodAdmin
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
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.cmbExtraWeekPeriod = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.chLBExtraWeekYears = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.dtExtraWeek = New DevExpress.XtraEditors.DateEdit
        Me.ch5thWeek = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.cmbNumYears = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbIntervals = New DevExpress.XtraEditors.ComboBoxEdit
        Me.dtEndDate = New DevExpress.XtraEditors.DateEdit
        Me.dtStartDate = New DevExpress.XtraEditors.DateEdit
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.cmbNumPeriods = New DevExpress.XtraEditors.ComboBoxEdit
        Me.SchedulerControl1 = New DevExpress.XtraScheduler.SchedulerControl
        Me.SchedulerStorage1 = New DevExpress.XtraScheduler.SchedulerStorage(Me.components)
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.cmbExtraWeekPeriod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chLBExtraWeekYears, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtExtraWeek.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtExtraWeek.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ch5thWeek.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNumYears.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIntervals.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEndDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEndDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNumPeriods.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SchedulerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraScrollableControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(3, 11)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Start Date"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(246, 11)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "End Date"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(470, 11)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl3.TabIndex = 2
        Me.LabelControl3.Text = "Interval"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(620, 12)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl4.TabIndex = 3
        Me.LabelControl4.Text = "Periods"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.XtraScrollableControl1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1140, 160)
        Me.PanelControl1.TabIndex = 4
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(188, 46)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(102, 13)
        Me.LabelControl8.TabIndex = 19
        Me.LabelControl8.Text = "Extra Week In Period"
        '
        'cmbExtraWeekPeriod
        '
        Me.cmbExtraWeekPeriod.Location = New System.Drawing.Point(296, 41)
        Me.cmbExtraWeekPeriod.Name = "cmbExtraWeekPeriod"
        Me.cmbExtraWeekPeriod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbExtraWeekPeriod.Properties.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13"})
        Me.cmbExtraWeekPeriod.Size = New System.Drawing.Size(100, 20)
        Me.cmbExtraWeekPeriod.TabIndex = 18
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(439, 44)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(116, 13)
        Me.LabelControl7.TabIndex = 17
        Me.LabelControl7.Text = "Please Choose The Year"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(753, 44)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(117, 13)
        Me.LabelControl6.TabIndex = 16
        Me.LabelControl6.Text = "Please Choose The Date"
        '
        'chLBExtraWeekYears
        '
        Me.chLBExtraWeekYears.Location = New System.Drawing.Point(561, 42)
        Me.chLBExtraWeekYears.Name = "chLBExtraWeekYears"
        Me.chLBExtraWeekYears.Size = New System.Drawing.Size(173, 95)
        Me.chLBExtraWeekYears.TabIndex = 15
        '
        'dtExtraWeek
        '
        Me.dtExtraWeek.EditValue = Nothing
        Me.dtExtraWeek.Location = New System.Drawing.Point(885, 39)
        Me.dtExtraWeek.Name = "dtExtraWeek"
        Me.dtExtraWeek.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtExtraWeek.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtExtraWeek.Size = New System.Drawing.Size(100, 20)
        Me.dtExtraWeek.TabIndex = 14
        '
        'ch5thWeek
        '
        Me.ch5thWeek.Location = New System.Drawing.Point(3, 41)
        Me.ch5thWeek.Name = "ch5thWeek"
        Me.ch5thWeek.Properties.Caption = "Include 5th Week"
        Me.ch5thWeek.Size = New System.Drawing.Size(120, 19)
        Me.ch5thWeek.TabIndex = 13
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(790, 12)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl5.TabIndex = 12
        Me.LabelControl5.Text = "Number of Years"
        '
        'cmbNumYears
        '
        Me.cmbNumYears.Location = New System.Drawing.Point(885, 9)
        Me.cmbNumYears.Name = "cmbNumYears"
        Me.cmbNumYears.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNumYears.Size = New System.Drawing.Size(100, 20)
        Me.cmbNumYears.TabIndex = 11
        '
        'cmbIntervals
        '
        Me.cmbIntervals.Location = New System.Drawing.Point(514, 8)
        Me.cmbIntervals.Name = "cmbIntervals"
        Me.cmbIntervals.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbIntervals.Properties.Items.AddRange(New Object() {"4 Weeks", "Monthly"})
        Me.cmbIntervals.Size = New System.Drawing.Size(100, 20)
        Me.cmbIntervals.TabIndex = 9
        '
        'dtEndDate
        '
        Me.dtEndDate.EditValue = Nothing
        Me.dtEndDate.Enabled = False
        Me.dtEndDate.Location = New System.Drawing.Point(296, 8)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtEndDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtEndDate.Size = New System.Drawing.Size(168, 20)
        Me.dtEndDate.TabIndex = 7
        '
        'dtStartDate
        '
        Me.dtStartDate.EditValue = Nothing
        Me.dtStartDate.Location = New System.Drawing.Point(72, 9)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtStartDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtStartDate.Size = New System.Drawing.Size(168, 20)
        Me.dtStartDate.TabIndex = 6
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(885, 78)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(100, 23)
        Me.SimpleButton1.TabIndex = 5
        Me.SimpleButton1.Text = "Setup Periods"
        '
        'cmbNumPeriods
        '
        Me.cmbNumPeriods.Location = New System.Drawing.Point(673, 9)
        Me.cmbNumPeriods.Name = "cmbNumPeriods"
        Me.cmbNumPeriods.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNumPeriods.Properties.Items.AddRange(New Object() {"12", "13"})
        Me.cmbNumPeriods.Size = New System.Drawing.Size(100, 20)
        Me.cmbNumPeriods.TabIndex = 4
        '
        'SchedulerControl1
        '
        Me.SchedulerControl1.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.Month
        Me.SchedulerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SchedulerControl1.Location = New System.Drawing.Point(0, 160)
        Me.SchedulerControl1.Name = "SchedulerControl1"
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentCopy = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentCreate = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentDelete = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentDrag = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentDragBetweenResources = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentEdit = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentMultiSelect = False
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentResize = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsCustomization.AllowDisplayAppointmentForm = DevExpress.XtraScheduler.AllowDisplayAppointmentForm.Always
        Me.SchedulerControl1.OptionsCustomization.AllowInplaceEditor = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.Size = New System.Drawing.Size(1140, 602)
        Me.SchedulerControl1.Start = New Date(2008, 1, 21, 0, 0, 0, 0)
        Me.SchedulerControl1.Storage = Me.SchedulerStorage1
        Me.SchedulerControl1.TabIndex = 5
        Me.SchedulerControl1.Text = "SchedulerControl1"
        Me.SchedulerControl1.Views.DayView.Enabled = False
        Me.SchedulerControl1.Views.DayView.TimeRulers.Add(TimeRuler1)
        Me.SchedulerControl1.Views.MonthView.WeekCount = 12
        Me.SchedulerControl1.Views.TimelineView.Enabled = False
        Me.SchedulerControl1.Views.WeekView.Enabled = False
        Me.SchedulerControl1.Views.WorkWeekView.Enabled = False
        Me.SchedulerControl1.Views.WorkWeekView.TimeRulers.Add(TimeRuler2)
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl8)
        Me.XtraScrollableControl1.Controls.Add(Me.cmbExtraWeekPeriod)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl7)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl6)
        Me.XtraScrollableControl1.Controls.Add(Me.chLBExtraWeekYears)
        Me.XtraScrollableControl1.Controls.Add(Me.dtExtraWeek)
        Me.XtraScrollableControl1.Controls.Add(Me.ch5thWeek)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl5)
        Me.XtraScrollableControl1.Controls.Add(Me.cmbNumYears)
        Me.XtraScrollableControl1.Controls.Add(Me.cmbIntervals)
        Me.XtraScrollableControl1.Controls.Add(Me.dtEndDate)
        Me.XtraScrollableControl1.Controls.Add(Me.dtStartDate)
        Me.XtraScrollableControl1.Controls.Add(Me.SimpleButton1)
        Me.XtraScrollableControl1.Controls.Add(Me.cmbNumPeriods)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl4)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl3)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl2)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl1)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(1140, 160)
        Me.XtraScrollableControl1.TabIndex = 20
        '
        'frmPeriodAdmin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1140, 762)
        Me.ControlBox = False
        Me.Controls.Add(Me.SchedulerControl1)
        Me.Controls.Add(Me.PanelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmPeriodAdmin"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.cmbExtraWeekPeriod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chLBExtraWeekYears, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtExtraWeek.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtExtraWeek.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ch5thWeek.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNumYears.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIntervals.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEndDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEndDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNumPeriods.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SchedulerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbNumPeriods As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents dtStartDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtEndDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cmbIntervals As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents SchedulerControl1 As DevExpress.XtraScheduler.SchedulerControl
    Friend WithEvents SchedulerStorage1 As DevExpress.XtraScheduler.SchedulerStorage
    Friend WithEvents cmbNumYears As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtExtraWeek As DevExpress.XtraEditors.DateEdit
    Friend WithEvents ch5thWeek As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chLBExtraWeekYears As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbExtraWeekPeriod As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
End Class
