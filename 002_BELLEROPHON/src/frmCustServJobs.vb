' Declares part of a DevExpress XtraForm. It releases the designer component container on disposal
' and holds the form's controls as WithEvents fields. It also keeps the form-level state shared by
' the class's methods: references to other forms, one OleDb command, job and customer DataTables,
' lookup arrays and Boolean flags. Field initializers create the lists, tables and document-store
' form when the form is constructed, before InitializeComponent runs in the constructor.
Imports System.Data.OleDb
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraCharts
Imports System.ComponentModel


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCustServJobs

    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose call, not during finalization, and
        ' only if the designer created one.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the XtraForm still releases its own resources when
        ' there is no container.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses attach to a control's events whenever a control
    ''' is assigned to the field.
    ''' </summary>
    Friend WithEvents TxtJobNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pnlMultiType As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents pnlSingleType As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents pnlTxtBox As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents PanelControl6 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnUndoLastProb As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnViewOpen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtJobDesc As DevExpress.XtraEditors.MemoEdit

    'Variables
    Dim iAloop As Integer
    Public MainForm As System.Windows.Forms.Form
    Private myMain As frmBellerophon
    Public myDad As frmBellerophon
    Public myMum As frmCustServ
    Private myNewSYSID As Long
    Private bttnNo As String
    ''' <summary>
    ''' A single command object is shared for the form's lifetime, so its CommandText and parameters
    ''' stay set between uses unless they are reset.
    ''' </summary>
    Private myexec As New OleDbCommand
    Private mySQLString As String
    Public myDeptID As Long
    Public blnNew As Boolean = False
    Private blnError As Boolean
    Private myJobInfoID As String
    Public blnUpdate As Boolean = False
    Private myRow As Integer
    Private iBloop As Integer
    Private myJobArray As New ArrayList
    Private myTxtArray As New ArrayList
    Private myOldRequest As String
    Private myOldAssigned As String
    Private myOldStatus As String
    Private myOldEstDate As String
    Private myOldPriority As String
    ''' <summary>
    ''' As a Date, this defaults to Date.MinValue rather than Nothing, unlike the String fields
    ''' beside it.
    ''' </summary>
    Private myOldRemindDate As Date

    'SQL stings
    Private DoNotIncludeSQLStr As String = " "

    'Flags...
    Private blnRequestUpdated As Boolean = False
    Private blnCustUpdated As Boolean = False
    Private blnAssignedUpdated As Boolean = False
    Private blnStatusUpdated As Boolean = False
    Private blnEstDateUpdated As Boolean = False
    Private blnPriorityUpdated As Boolean = False
    Private blnRequestTypeUpdated As Boolean = False
    Private blnRemindUpdated As Boolean = False
    Private blnRemindDateUpdated As Boolean = False
    Public bEditMode As Boolean = False

    ''' <summary>
    ''' Arrays declared without bounds are Nothing until they are sized, so reading Length or an
    ''' element before that throws NullReferenceException.
    ''' </summary>
    Public arrRequestFrom() As RequestFrom
    Public frmDoc As New frmDocumentStore

    Public arrAssignedTo() As AssignedTo

    Public arrPriority() As Priority

    Public arrStatus() As Status

    Private myUpdateRow As Integer
    Public myJobsFilter As String
    Private arrayJobs As New ArrayList

    Private myDescArray As New ArrayList

    Private myType As Long
    Private myTypeItem As String
    Private mySubItem As Long
    Private iCloop As Integer
    Private blnReAssigned As Boolean

    ''' <summary>
    ''' The tables are named here but start with no columns or rows.
    ''' </summary>
    Private myCustTable As New DataTable("Customers")
    Private blnLookupChanging As Boolean = False
    Public blnLoading As Boolean = False

    Private arrJobs As New ArrayList
    ''' <summary>
    ''' These start as empty strings rather than Nothing.
    ''' </summary>
    Public sJobNo As String = ""
    Public sInfoSearch As String = ""
    Public sLegacySearch As String = ""
    Private myJobTable As New DataTable("Jobs")
    Private sOldNotes As String = ""
    Private sErr As String = ""

    ''' <summary>
    ''' InitializeComponent must run before anything else, so the control fields are assigned before
    ''' other setup uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
