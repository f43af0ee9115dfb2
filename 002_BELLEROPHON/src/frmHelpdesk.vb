' Holds the fields and setup for a helpdesk job form: typed lookup arrays for each dropdown
' category, Boolean flags and "old value" strings for tracking edits, printing and paging
' counters, filter and sort state, references to owning forms, and the WithEvents control fields.
' OnPaintBackground fills the client area with a white-to-theme-colour diagonal gradient unless
' bRemote is set. The constructor must call InitializeComponent before any control field is
' touched, because every WithEvents control field stays Nothing until then. Dispose releases the
' designer component container only on an explicit dispose, then always hands off to the base
' form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions

Partial Public Class frmHelpdesk
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' These arrays are declared without bounds, so each one is Nothing until it is allocated or
    ''' assigned, and any code that reads its length or elements must do that first.
    ''' </summary>
    Private arrREQUESTFROM() As REQUESTFROM
    Private arrSYSTEMTYPE() As SYSTEMTYPE
    Private arrAFFECTEDSYSTEM() As AFFECTEDSYSTEM
    Private arrJOBTYPE() As JOBTYPE
    Private arrPRIORITY() As PRIORITY
    Private arrGIVENTO() As GIVENTO
    Private arrTASKS() As TASKS
    Private arrSTATUS() As STATUS
    ''' <summary>
    ''' Every Boolean flag from here down starts False explicitly, which matches the language
    ''' default, so a freshly built form begins with nothing marked as clicked, changed or in amend
    ''' mode.
    ''' </summary>
    Private btnCompletedClick As Boolean = False
    Private myDateChanged As Boolean = False
    Private myPrintJob As Boolean = False
    ''' <summary>
    ''' Until assigned this holds the Date default of midnight on 1 January 0001, so comparing
    ''' against it before it is set will not reflect any real job date.
    ''' </summary>
    Private myOriginalDate As Date
    Private myRequestFromUpdated As Boolean = False
    Private mySystemTypeUpdated As Boolean = False
    Private myAffectedSystemUpdated As Boolean = False
    Private myJobTypeUpdated As Boolean = False
    Private myPriorityUpdated As Boolean = False
    Private myEstCompDateUpdated As Boolean = False
    Private myGivenToUpdated As Boolean = False
    Private myTasksUpdated As Boolean = False
    Private myNotesUpdated As Boolean = False
    Private myStatusUpdated As Boolean = False
    Private myIsJobUpdated As Boolean = False
    Private myJobAmendMode As Boolean = False
    Private myShowFilterHeadings As Boolean = False
    Private myLastFilterClicked As String
    ''' <summary>
    ''' Starts at -1 because ListView column indexes are zero or greater, so no real column ever
    ''' equals the initial value.
    ''' </summary>
    Private sortColumn As Integer = -1
    Private myOldRequestFrom As String
    Private myOldSystemType As String
    Private myOldAffectedSystem As String
    Private myOldJobType As String
    Private myOldPriority As String
    Private myOldGivenTo As String
    Private myOldStatus As String
    Private myDateAccess As Boolean = False
    ''' <summary>
    ''' These paging fields start at zero and False by the language defaults; none is given a
    ''' starting value here.
    ''' </summary>
    Private myStartPrint As Integer
    Private mMorePages As Boolean
    Private mPageNo As Integer
    Private mNoOfPages As Integer
    Private myGivenToReason As Boolean = False
    ''' <summary>
    ''' Typed as Object, so with Option Strict Off any member access on it is late-bound and
    ''' resolved only at run time.
    ''' </summary>
    Private myinputbox As Object
    Private myAmendReqFromID As Integer
    Private myAmendGivenToID As Integer
    Public myITSchedViewJob As Boolean = False
    ''' <summary>
    ''' Option Strict Off allows the Boolean False to be converted implicitly to an Integer, so this
    ''' field starts at 0.
    ''' </summary>
    Public JumpJobNo As Integer = False
    ''' <summary>
    ''' A String with no initializer, so it is Nothing rather than an empty string until assigned.
    ''' </summary>
    Public myJobNo As String
    Private myChangeJobNo As Integer

    ''' <summary>
    ''' These public form references are never set inside this class; they stay Nothing unless the
    ''' code that creates the form assigns them.
    ''' </summary>
    Public MainForm As Form
    Public myMum As frmBellerophon
    ''' <summary>
    ''' Declaring these controls WithEvents lets handler methods bind to their events with Handles
    ''' clauses, as with the designer fields further down.
    ''' </summary>
    Friend WithEvents btnNextJob As System.Windows.Forms.Button
    Friend WithEvents btnPreviousJob As System.Windows.Forms.Button
    Friend WithEvents lblScrollJobs As System.Windows.Forms.Label
    Friend WithEvents chkbCharge As System.Windows.Forms.CheckBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtTimeSpent As System.Windows.Forms.TextBox
    Public myDad As frmBellerophon

    ''' <summary>
    ''' The base background is painted first, so the form still has its ordinary background if the
    ''' gradient step is skipped or fails.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        '    Draw linear gradient background
        On Error Resume Next 'Valid Code
        ' Color.FromArgb throws if any of the three theme components lies outside 0 to 255, and
        ' the brush constructor throws for a zero-width or zero-height client rectangle, as when
        ' the form is minimised. On Error Resume Next then continues with the brush left as
        ' Nothing, so the fill and dispose calls fail silently too and only the base background
        ' shows.
        Dim lineargradientbrush As New Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, System.Drawing.Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        '    e is the PaintEventArgs passed to the event handler.
        If Not bRemote Then
            ' BackwardDiagonal runs the blend from the top-right corner, which is white, to the
            ' bottom-left corner, which is the theme colour.
            e.Graphics.FillRectangle(lineargradientbrush, Me.ClientRectangle)
        End If
        ' The brush holds a GDI+ resource and is created on every paint, so it is disposed every
        ' time, including when bRemote skipped the fill.
        lineargradientbrush.Dispose()
    End Sub
    ''' <summary>
    ''' InitializeComponent creates and wires every designer control, so no control field may be
    ''' read before this line has run.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is True only for an explicit Dispose call; on the finalizer path,
        ' managed objects such as the component container must not be touched.
        If disposing Then
            ' The container is Nothing when the designer added no components that need it, so the
            ' null check prevents a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base Dispose is called whether or not disposing is set, so the form's own window
        ' handle and resources are always released.
        MyBase.Dispose(disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Like the other designer control fields, these are Nothing until InitializeComponent assigns
    ''' them, and WithEvents lets event handlers bind through Handles clauses.
    ''' </summary>
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents pView As System.Windows.Forms.Panel
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboxRequestFrom As System.Windows.Forms.ComboBox
    Friend WithEvents cboxAffectedSystem As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboxPriority As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboxGivenTo As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtAddNotes As System.Windows.Forms.TextBox
    Friend WithEvents btnAddNotes As System.Windows.Forms.Button
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblLoggedBy As System.Windows.Forms.Label
    Friend WithEvents dtpEstCompDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboxJobType As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboxSystemType As System.Windows.Forms.ComboBox
    Friend WithEvents cboxDays As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblDaysToComp As System.Windows.Forms.Label
    Friend WithEvents btnSaveClose As System.Windows.Forms.Button
    Friend WithEvents lboxTasks As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' The viewer type comes from the Crystal Reports Windows Forms library, whose engine namespace
    ''' is imported at the top of the file.
    ''' </summary>
    Friend WithEvents crview1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents btnPrintJob As System.Windows.Forms.Button
    Friend WithEvents pNew As System.Windows.Forms.Panel
    Friend WithEvents pPrintJob As System.Windows.Forms.Panel
    Friend WithEvents btnShowJobRep As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtPickJob As System.Windows.Forms.TextBox
    Friend WithEvents pListOpts As System.Windows.Forms.Panel
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cboxfRequestFrom As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cboxfGivenTo As System.Windows.Forms.ComboBox
    Friend WithEvents btnClearFilters As System.Windows.Forms.Button
    Friend WithEvents lblRecCount As System.Windows.Forms.Label
    Friend WithEvents lviewData As System.Windows.Forms.ListView
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents pChange As System.Windows.Forms.Panel
    Friend WithEvents btnCancelUpdate As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnAmendJob As System.Windows.Forms.Button
    Friend WithEvents Label43 As System.Windows.Forms.Label
    ''' <summary>
    ''' The controls with an extra "a" after the type prefix repeat the same kinds of inputs as the
    ''' earlier set (request from, system type, priority, given to, tasks, dates and notes) as a
    ''' separate group of controls.
    ''' </summary>
    Friend WithEvents lboxaTasks As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblaDaysToComp As System.Windows.Forms.Label
    Friend WithEvents cboxaDays As System.Windows.Forms.ComboBox
    Friend WithEvents cboxaSystemType As System.Windows.Forms.ComboBox
    Friend WithEvents cboxaJobType As System.Windows.Forms.ComboBox
    Friend WithEvents dtpaEstCompDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtJobNotes As System.Windows.Forms.TextBox
    Friend WithEvents btnaNotes As System.Windows.Forms.Button
    Friend WithEvents txtaNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblaLoggedBy As System.Windows.Forms.Label
    Friend WithEvents lblaStatus As System.Windows.Forms.Label
    Friend WithEvents cboxaGivenTo As System.Windows.Forms.ComboBox
    Friend WithEvents cboxaPriority As System.Windows.Forms.ComboBox
    Friend WithEvents cboxaAffectedSystem As System.Windows.Forms.ComboBox
    Friend WithEvents cboxaRequestFrom As System.Windows.Forms.ComboBox
    Friend WithEvents lblaDate As System.Windows.Forms.Label
    Friend WithEvents lblaTime As System.Windows.Forms.Label
    Friend WithEvents lblViewAmend As System.Windows.Forms.Label
    Friend WithEvents lblJobType As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    ''' <summary>
    ''' The controls with an "f" after the type prefix form a third group of the same dropdown
    ''' kinds, kept apart from both input sets.
    ''' </summary>
    Friend WithEvents cboxfSystemType As System.Windows.Forms.ComboBox
    Friend WithEvents cboxfAffectedSystem As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents lblaLastBy As System.Windows.Forms.Label
    Friend WithEvents lblaLastDate As System.Windows.Forms.Label
    Friend WithEvents lblaLastTime As System.Windows.Forms.Label
    Friend WithEvents lblaJobNo As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents cboxfStatus As System.Windows.Forms.ComboBox
    Friend WithEvents cboxfJobType As System.Windows.Forms.ComboBox
    Friend WithEvents ImageListSmall As System.Windows.Forms.ImageList
    Friend WithEvents btnOverdue As System.Windows.Forms.Button
    Friend WithEvents pFilterOpts As System.Windows.Forms.Panel
    Friend WithEvents dtpFilterFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFilterTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents rbtnJobDate As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnEstDate As System.Windows.Forms.RadioButton
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents btnReOpenJob As System.Windows.Forms.Button
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents cboxaStatus As System.Windows.Forms.ComboBox
    Friend WithEvents btnNotCompleted As System.Windows.Forms.Button
    ''' <summary>
    ''' A PrintDocument draws its output through PrintPage events, one per page, for as long as the
    ''' handler sets HasMorePages to True.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents btnPrintList As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lblNewJobDetails As System.Windows.Forms.Label
    Friend WithEvents lblPrintJob As System.Windows.Forms.Label
    Friend WithEvents btnDefaultFilter As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lboxActions As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnExportList As System.Windows.Forms.Button
    ''' <summary>
    ''' The save and print dialogs are plain component fields; nothing in this class configures or
    ''' shows them.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btnPriority As System.Windows.Forms.Button
    Friend WithEvents txtFindJobNo As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents btnFindJobNo As System.Windows.Forms.Button
    ''' <summary>
    ''' A RichTextBox field created by the designer along with the other controls.
    ''' </summary>
    Friend WithEvents rtf1 As System.Windows.Forms.RichTextBox

End Class
