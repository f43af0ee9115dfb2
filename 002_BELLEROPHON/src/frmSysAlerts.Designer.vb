<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSysAlerts
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Dim TimeRuler2 As DevExpress.XtraScheduler.TimeRuler
        Dim TimeScaleDay1 As DevExpress.XtraScheduler.TimeScaleDay
        Dim TimeScaleFixedInterval1 As DevExpress.XtraScheduler.TimeScaleFixedInterval
        Dim TimeScaleHour1 As DevExpress.XtraScheduler.TimeScaleHour
        Dim TimeScaleMonth1 As DevExpress.XtraScheduler.TimeScaleMonth
        Dim TimeScaleQuarter1 As DevExpress.XtraScheduler.TimeScaleQuarter
        Dim TimeScaleWeek1 As DevExpress.XtraScheduler.TimeScaleWeek
        Dim TimeScaleYear1 As DevExpress.XtraScheduler.TimeScaleYear = New DevExpress.XtraScheduler.TimeScaleYear
        TimeScaleQuarter1 = New DevExpress.XtraScheduler.TimeScaleQuarter
        TimeScaleMonth1 = New DevExpress.XtraScheduler.TimeScaleMonth
        TimeScaleWeek1 = New DevExpress.XtraScheduler.TimeScaleWeek
        TimeScaleDay1 = New DevExpress.XtraScheduler.TimeScaleDay
        TimeScaleHour1 = New DevExpress.XtraScheduler.TimeScaleHour
        TimeScaleFixedInterval1 = New DevExpress.XtraScheduler.TimeScaleFixedInterval
        TimeRuler2 = New DevExpress.XtraScheduler.TimeRuler
        Me.pTop = New System.Windows.Forms.Panel
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.SchedulerStorage1 = New DevExpress.XtraScheduler.SchedulerStorage(Me.components)
        Me.btnDelAll = New DevExpress.XtraEditors.SimpleButton
        Me.btnDelete = New DevExpress.XtraEditors.SimpleButton
        Me.cboxPause = New DevExpress.XtraEditors.CheckEdit
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton
        Me.GridAlerts = New DevExpress.XtraGrid.GridControl
        Me.GridViewAlerts = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.SchedAlerts = New DevExpress.XtraScheduler.SchedulerControl
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.sp1 = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.btnShowHrs = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.txtMsg = New DevExpress.XtraEditors.MemoEdit
        Me.ceMarkAsRead = New DevExpress.XtraEditors.CheckEdit
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.Alerts = New DevExpress.XtraTab.XtraTabPage
        Me.Orders = New DevExpress.XtraTab.XtraTabPage
        Me.POrders = New DevExpress.XtraTab.XtraTabPage
        Me.pTop.SuspendLayout()
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxPause.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridAlerts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewAlerts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SchedAlerts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.sp1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.txtMsg.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceMarkAsRead.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.Alerts.SuspendLayout()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.Controls.Add(Me.LabelControl3)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(912, 13)
        Me.pTop.TabIndex = 7
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl3.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(912, 13)
        Me.LabelControl3.TabIndex = 9
        Me.LabelControl3.Text = "My System Alerts"
        Me.LabelControl3.UseMnemonic = False
        '
        'btnDelAll
        '
        Me.btnDelAll.Appearance.Options.UseTextOptions = True
        Me.btnDelAll.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnDelAll.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDelAll.Location = New System.Drawing.Point(3, 55)
        Me.btnDelAll.Name = "btnDelAll"
        Me.btnDelAll.Size = New System.Drawing.Size(185, 34)
        Me.btnDelAll.TabIndex = 31
        Me.btnDelAll.Text = "Delete All Messages from Calendar"
        '
        'btnDelete
        '
        Me.btnDelete.Appearance.Options.UseTextOptions = True
        Me.btnDelete.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnDelete.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDelete.Location = New System.Drawing.Point(3, 89)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(185, 34)
        Me.btnDelete.TabIndex = 30
        Me.btnDelete.Text = "Delete Selected Message from Calendar"
        '
        'cboxPause
        '
        Me.cboxPause.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cboxPause.Location = New System.Drawing.Point(3, 155)
        Me.cboxPause.Name = "cboxPause"
        Me.cboxPause.Properties.Caption = "Pause Auto Refresh"
        Me.cboxPause.Size = New System.Drawing.Size(185, 18)
        Me.cboxPause.TabIndex = 29
        '
        'btnRefresh
        '
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefresh.Location = New System.Drawing.Point(3, 123)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(185, 32)
        Me.btnRefresh.TabIndex = 28
        Me.btnRefresh.Text = "Refresh Messages and Calendar"
        '
        'GridAlerts
        '
        Me.GridAlerts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAlerts.EmbeddedNavigator.Name = ""
        Me.GridAlerts.Location = New System.Drawing.Point(0, 0)
        Me.GridAlerts.MainView = Me.GridViewAlerts
        Me.GridAlerts.Name = "GridAlerts"
        Me.GridAlerts.Size = New System.Drawing.Size(191, 331)
        Me.GridAlerts.TabIndex = 89
        Me.GridAlerts.TabStop = False
        Me.GridAlerts.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewAlerts})
        '
        'GridViewAlerts
        '
        Me.GridViewAlerts.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewAlerts.GridControl = Me.GridAlerts
        Me.GridViewAlerts.Name = "GridViewAlerts"
        Me.GridViewAlerts.OptionsBehavior.Editable = False
        Me.GridViewAlerts.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewAlerts.OptionsView.ColumnAutoWidth = False
        Me.GridViewAlerts.OptionsView.ShowGroupPanel = False
        Me.GridViewAlerts.OptionsView.ShowIndicator = False
        '
        'SchedAlerts
        '
        Me.SchedAlerts.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SchedAlerts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SchedAlerts.DragDropMode = DevExpress.XtraScheduler.DragDropMode.Enabled
        Me.SchedAlerts.Location = New System.Drawing.Point(0, 0)
        Me.SchedAlerts.Name = "SchedAlerts"
        Me.SchedAlerts.OptionsCustomization.AllowAppointmentCopy = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedAlerts.OptionsCustomization.AllowAppointmentCreate = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedAlerts.OptionsCustomization.AllowAppointmentDelete = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedAlerts.OptionsCustomization.AllowAppointmentDrag = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedAlerts.OptionsCustomization.AllowAppointmentDragBetweenResources = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedAlerts.OptionsCustomization.AllowAppointmentEdit = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedAlerts.OptionsCustomization.AllowAppointmentMultiSelect = False
        Me.SchedAlerts.OptionsCustomization.AllowAppointmentResize = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedAlerts.OptionsCustomization.AllowDisplayAppointmentForm = DevExpress.XtraScheduler.AllowDisplayAppointmentForm.Never
        Me.SchedAlerts.OptionsCustomization.AllowInplaceEditor = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedAlerts.ResourceNavigator.Visibility = DevExpress.XtraScheduler.ResourceNavigatorVisibility.Always
        Me.SchedAlerts.Size = New System.Drawing.Size(694, 468)
        Me.SchedAlerts.Start = New Date(2007, 11, 6, 0, 0, 0, 0)
        Me.SchedAlerts.Storage = Me.SchedulerStorage1
        Me.SchedAlerts.TabIndex = 52
        Me.SchedAlerts.Text = "SchedulerControl1"
        Me.SchedAlerts.Views.DayView.DayCount = 2
        Me.SchedAlerts.Views.DayView.NavigationButtonVisibility = DevExpress.XtraScheduler.NavigationButtonVisibility.Always
        Me.SchedAlerts.Views.DayView.ShowWorkTimeOnly = True
        Me.SchedAlerts.Views.DayView.TimeRulers.Add(TimeRuler1)
        Me.SchedAlerts.Views.DayView.TimeScale = System.TimeSpan.Parse("01:00:00")
        Me.SchedAlerts.Views.DayView.VisibleTime.End = System.TimeSpan.Parse("20:00:00")
        Me.SchedAlerts.Views.DayView.VisibleTime.Start = System.TimeSpan.Parse("06:00:00")
        Me.SchedAlerts.Views.DayView.WorkTime.End = System.TimeSpan.Parse("20:00:00")
        Me.SchedAlerts.Views.DayView.WorkTime.Start = System.TimeSpan.Parse("06:00:00")
        Me.SchedAlerts.Views.MonthView.AppointmentDisplayOptions.AppointmentAutoHeight = True
        Me.SchedAlerts.Views.MonthView.AppointmentDisplayOptions.EndTimeVisibility = DevExpress.XtraScheduler.AppointmentTimeVisibility.Never
        Me.SchedAlerts.Views.MonthView.AppointmentDisplayOptions.ShowRecurrence = True
        Me.SchedAlerts.Views.MonthView.AppointmentDisplayOptions.StartTimeVisibility = DevExpress.XtraScheduler.AppointmentTimeVisibility.Never
        Me.SchedAlerts.Views.MonthView.CompressWeekend = False
        Me.SchedAlerts.Views.MonthView.Enabled = False
        Me.SchedAlerts.Views.TimelineView.AppointmentDisplayOptions.AppointmentAutoHeight = True
        Me.SchedAlerts.Views.TimelineView.AppointmentDisplayOptions.EndTimeVisibility = DevExpress.XtraScheduler.AppointmentTimeVisibility.Never
        Me.SchedAlerts.Views.TimelineView.AppointmentDisplayOptions.StartTimeVisibility = DevExpress.XtraScheduler.AppointmentTimeVisibility.Never
        Me.SchedAlerts.Views.TimelineView.Enabled = False
        TimeScaleYear1.Enabled = False
        TimeScaleYear1.Width = 75
        TimeScaleQuarter1.Enabled = False
        TimeScaleQuarter1.Width = 75
        TimeScaleMonth1.Enabled = False
        TimeScaleMonth1.Width = 75
        TimeScaleWeek1.Width = 80
        TimeScaleDay1.Width = 80
        TimeScaleHour1.Enabled = False
        TimeScaleFixedInterval1.Enabled = False
        Me.SchedAlerts.Views.TimelineView.Scales.Add(TimeScaleYear1)
        Me.SchedAlerts.Views.TimelineView.Scales.Add(TimeScaleQuarter1)
        Me.SchedAlerts.Views.TimelineView.Scales.Add(TimeScaleMonth1)
        Me.SchedAlerts.Views.TimelineView.Scales.Add(TimeScaleWeek1)
        Me.SchedAlerts.Views.TimelineView.Scales.Add(TimeScaleDay1)
        Me.SchedAlerts.Views.TimelineView.Scales.Add(TimeScaleHour1)
        Me.SchedAlerts.Views.TimelineView.Scales.Add(TimeScaleFixedInterval1)
        Me.SchedAlerts.Views.WeekView.AppointmentDisplayOptions.AppointmentAutoHeight = True
        Me.SchedAlerts.Views.WeekView.Enabled = False
        Me.SchedAlerts.Views.WorkWeekView.Enabled = False
        Me.SchedAlerts.Views.WorkWeekView.NavigationButtonVisibility = DevExpress.XtraScheduler.NavigationButtonVisibility.Always
        Me.SchedAlerts.Views.WorkWeekView.ShowFullWeek = True
        Me.SchedAlerts.Views.WorkWeekView.ShowWorkTimeOnly = True
        TimeRuler2.ShowMinutes = True
        Me.SchedAlerts.Views.WorkWeekView.TimeRulers.Add(TimeRuler2)
        Me.SchedAlerts.Views.WorkWeekView.TimeScale = System.TimeSpan.Parse("01:00:00")
        Me.SchedAlerts.Views.WorkWeekView.WorkTime.Start = System.TimeSpan.Parse("06:00:00")
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GridAlerts)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl3)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.SchedAlerts)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(903, 513)
        Me.SplitContainerControl1.SplitterPosition = 197
        Me.SplitContainerControl1.TabIndex = 90
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.sp1)
        Me.PanelControl3.Controls.Add(Me.LabelControl14)
        Me.PanelControl3.Controls.Add(Me.btnShowHrs)
        Me.PanelControl3.Controls.Add(Me.btnDelAll)
        Me.PanelControl3.Controls.Add(Me.btnDelete)
        Me.PanelControl3.Controls.Add(Me.btnRefresh)
        Me.PanelControl3.Controls.Add(Me.cboxPause)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl3.Location = New System.Drawing.Point(0, 331)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(191, 176)
        Me.PanelControl3.TabIndex = 54
        '
        'sp1
        '
        Me.sp1.EditValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.sp1.Location = New System.Drawing.Point(128, 0)
        Me.sp1.Name = "sp1"
        Me.sp1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.sp1.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sp1.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sp1.Size = New System.Drawing.Size(40, 20)
        Me.sp1.TabIndex = 54
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Options.UseTextOptions = True
        Me.LabelControl14.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.Location = New System.Drawing.Point(-8, 2)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(136, 16)
        Me.LabelControl14.TabIndex = 55
        Me.LabelControl14.Text = "Days to Show in Calender"
        '
        'btnShowHrs
        '
        Me.btnShowHrs.Appearance.Options.UseTextOptions = True
        Me.btnShowHrs.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnShowHrs.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnShowHrs.Location = New System.Drawing.Point(3, 21)
        Me.btnShowHrs.Name = "btnShowHrs"
        Me.btnShowHrs.Size = New System.Drawing.Size(185, 34)
        Me.btnShowHrs.TabIndex = 32
        Me.btnShowHrs.Text = "Show 24Hr Calender"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.txtMsg)
        Me.PanelControl2.Controls.Add(Me.ceMarkAsRead)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl2.Location = New System.Drawing.Point(0, 468)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(694, 39)
        Me.PanelControl2.TabIndex = 53
        '
        'txtMsg
        '
        Me.txtMsg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMsg.Location = New System.Drawing.Point(88, 0)
        Me.txtMsg.Name = "txtMsg"
        Me.txtMsg.Properties.ReadOnly = True
        Me.txtMsg.Size = New System.Drawing.Size(606, 39)
        Me.txtMsg.TabIndex = 11
        '
        'ceMarkAsRead
        '
        Me.ceMarkAsRead.Dock = System.Windows.Forms.DockStyle.Left
        Me.ceMarkAsRead.Location = New System.Drawing.Point(0, 0)
        Me.ceMarkAsRead.Name = "ceMarkAsRead"
        Me.ceMarkAsRead.Properties.Caption = "Mark As Read"
        Me.ceMarkAsRead.Size = New System.Drawing.Size(88, 18)
        Me.ceMarkAsRead.TabIndex = 12
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 120000
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 13)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.Alerts
        Me.XtraTabControl1.Size = New System.Drawing.Size(912, 543)
        Me.XtraTabControl1.TabIndex = 91
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.Alerts, Me.Orders, Me.POrders})
        '
        'Alerts
        '
        Me.Alerts.Controls.Add(Me.SplitContainerControl1)
        Me.Alerts.Name = "Alerts"
        Me.Alerts.Size = New System.Drawing.Size(903, 513)
        Me.Alerts.Text = "System Alerts"
        '
        'Orders
        '
        Me.Orders.Name = "Orders"
        Me.Orders.Size = New System.Drawing.Size(903, 513)
        Me.Orders.Text = "My Order Tasks"
        '
        'POrders
        '
        Me.POrders.Name = "POrders"
        Me.POrders.Size = New System.Drawing.Size(903, 513)
        Me.POrders.Text = "My Purchase Orders"
        '
        'frmSysAlerts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(912, 556)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.pTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmSysAlerts"
        Me.ShowInTaskbar = False
        Me.pTop.ResumeLayout(False)
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboxPause.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridAlerts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewAlerts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SchedAlerts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.sp1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.txtMsg.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceMarkAsRead.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.Alerts.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SchedulerStorage1 As DevExpress.XtraScheduler.SchedulerStorage
    Friend WithEvents GridAlerts As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewAlerts As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SchedAlerts As DevExpress.XtraScheduler.SchedulerControl
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cboxPause As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtMsg As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents btnDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDelAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnShowHrs As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sp1 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ceMarkAsRead As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents Alerts As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Orders As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents POrders As DevExpress.XtraTab.XtraTabPage
End Class
