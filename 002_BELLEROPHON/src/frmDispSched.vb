' Declares the fields of a Windows Forms form. It holds panels, list views, date pickers, radio
' buttons, weekday check boxes and buttons arranged around a Scheduler-typed field. It also keeps
' references to frmBellerophon forms, a selected date and an array of TICKEDDAYS. Every control
' field is WithEvents, so event handlers can bind to them through Handles clauses. None of the
' declarations has an initialiser, so each field starts out as Nothing, or the default Date, until
' something assigns it.
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Xml
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraPrinting
Partial Public Class frmDispSched
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public and typed as frmBellerophon, so any code holding this form can set or read it; it
    ''' stays Nothing until assigned.
    ''' </summary>
    Public mymum As frmBellerophon
    ''' <summary>
    ''' Typed as the base Form rather than frmBellerophon, so reaching members specific to
    ''' frmBellerophon through this field needs a cast.
    ''' </summary>
    Public MainForm As System.Windows.Forms.Form
    ''' <summary>
    ''' Same type as mymum but a separate field; assigning one does not set the other, so callers
    ''' must set whichever one the form reads.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Until assigned this holds the Date default of midnight on 1 January of year 1, so reading
    ''' code should not mistake that value for a chosen day.
    ''' </summary>
    Private dDateSelected As Date

    ''' <summary>
    ''' Because this and the other control fields are WithEvents, assigning a new instance moves any
    ''' Handles-bound event handlers onto the new control and unhooks them from the old one.
    ''' </summary>
    Friend WithEvents pSched As System.Windows.Forms.Panel
    Friend WithEvents pLeft As System.Windows.Forms.Panel
    Friend WithEvents pOpts As System.Windows.Forms.Panel
    Friend WithEvents pChoices As System.Windows.Forms.Panel
    Friend WithEvents rbWeekly As System.Windows.Forms.RadioButton
    Friend WithEvents rbBiWeekly As System.Windows.Forms.RadioButton
    Friend WithEvents rbMonthly As System.Windows.Forms.RadioButton
    Friend WithEvents pDates As System.Windows.Forms.Panel
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSaveSched As System.Windows.Forms.Button
    Friend WithEvents pDays As System.Windows.Forms.Panel
    ''' <summary>
    ''' The seven check boxes chkboxMon through chkboxSun toggle independently, so any combination
    ''' can be ticked at once, including none or all seven.
    ''' </summary>
    Friend WithEvents chkboxMon As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxTue As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxWed As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxThu As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxFri As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxSat As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxSun As System.Windows.Forms.CheckBox
    Friend WithEvents pRoutes As System.Windows.Forms.Panel
    Friend WithEvents btnRefreshRoutes As System.Windows.Forms.Button
    Friend WithEvents lviewRoutes As System.Windows.Forms.ListView
    Friend WithEvents SYSID As System.Windows.Forms.ColumnHeader
    Friend WithEvents RouteName As System.Windows.Forms.ColumnHeader
    Friend WithEvents pNavigate As System.Windows.Forms.Panel
    Friend WithEvents btnRefreshSched As System.Windows.Forms.Button
    Friend WithEvents btnFMonth As System.Windows.Forms.Button
    Friend WithEvents btnBMonth As System.Windows.Forms.Button
    Friend WithEvents pWeekNumbers As System.Windows.Forms.Panel
    Friend WithEvents lblWk4 As System.Windows.Forms.Label
    Friend WithEvents lblWk3 As System.Windows.Forms.Label
    Friend WithEvents lblWk2 As System.Windows.Forms.Label
    Friend WithEvents lblWk1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents btnThisWeek As System.Windows.Forms.Button
    Friend WithEvents dtpGoTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents RouteDesc As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnUpdateSched As System.Windows.Forms.Button
    Friend WithEvents btnDeleteSched As System.Windows.Forms.Button
    ''' <summary>
    ''' WithEvents here requires Scheduler to be a class or interface type whose events Handles
    ''' clauses can bind to.
    ''' </summary>
    Friend WithEvents DispSched As Scheduler
    Friend WithEvents ilSmall As System.Windows.Forms.ImageList
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' Declared with no bounds, so the array is Nothing until a ReDim or an assignment gives it
    ''' elements; indexing it before that throws a NullReferenceException.
    ''' </summary>
    Private arrDaysTicked() As TICKEDDAYS
    Friend WithEvents pDayRoutes As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents lviewDayRoutes As System.Windows.Forms.ListView
    Friend WithEvents DayRouteName As System.Windows.Forms.ColumnHeader
    Friend WithEvents pScheduledRoutes As System.Windows.Forms.Panel
    Friend WithEvents lviewScheduledRoutes As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnRefreshSchedRoutes As System.Windows.Forms.Button
    Friend WithEvents rbOneOff As System.Windows.Forms.RadioButton
    Friend WithEvents btnDelRoutes As System.Windows.Forms.Button
    Friend WithEvents cmsRoutes As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExtendToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pExtend As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown keeps its Value as a Decimal restricted to its Minimum and Maximum, so the
    ''' value needs converting wherever an integer count is expected.
    ''' </summary>
    Friend WithEvents nUpExtend As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnCancelExtend As System.Windows.Forms.Button
    Friend WithEvents btnOkExtend As System.Windows.Forms.Button
    Friend WithEvents lblRouteID As System.Windows.Forms.Label
    Friend WithEvents ID As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Windows Forms uses this private IContainer for components that are not controls; it is
    ''' Nothing until created.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel

End Class
