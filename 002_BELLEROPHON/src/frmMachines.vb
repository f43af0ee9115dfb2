' A DevExpress XtraForm that shows and tracks work on machines, with grids, list views, barcode
' controls, timers and buttons declared as WithEvents fields. The constructor runs
' InitializeComponent, which must happen before any of those fields are used, since they stay
' Nothing until it runs. Other fields hold state shared across the form: parent form references,
' user and item details, sort settings, group and detail tables, a machine lookup array and timing
' values. Dispose releases the component container and then always defers to the base form.
Imports System.Drawing.Printing
Imports ADODB
Imports System.Data.OleDb

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMachines
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the class bind to these controls' events, and it rebinds
    ''' them whenever a field is reassigned.
    ''' </summary>
    Friend WithEvents btProcessing As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btProcessed As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btUndoProcessing As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btUndoProcessed As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btBack As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btForward As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lvDone As System.Windows.Forms.ListView
    Friend WithEvents lbDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lCutToday As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lRemain As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Barcode1 As IDAutomation.Windows.Forms.LinearBarCode.Barcode
    Friend WithEvents lFont2 As System.Windows.Forms.Label
    Friend WithEvents lFont As System.Windows.Forms.Label
    Friend WithEvents btnMachine As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents rTime As System.Windows.Forms.Timer
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents machineDropDown As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents hiddenMachineList As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents StatusLbl As System.Windows.Forms.Label
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Barcode2 As IDAutomation.Windows.Forms.LinearBarCode.Barcode
    Friend WithEvents GroupCombo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents hiddenGroupList As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents HiddenGroupDefault As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents HiddenGroupIDlist As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents ProcessTimer As System.Windows.Forms.Label
    Friend WithEvents DummyTimer As System.Windows.Forms.Timer
    Friend WithEvents bDisablePrint As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents rgOrder As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader

    ''' <summary>
    ''' Both references are public and unset here, so a caller must assign them before any code in
    ''' the form reads them.
    ''' </summary>
    Public myDad As BELLEROPHON.frmBellerophon
    Public myMum As BELLEROPHON.frmBellerophon

    Dim globcount As Short = 0
    Dim globBoolFlag As Boolean = False
    Dim gridBoolFlag As Boolean = False

    Private cnstEdgeTapeThickness As Int32 = 3

    ''' <summary>
    ''' Starts at -1, which matches no real column, because ListView column indexes begin at 0.
    ''' </summary>
    Dim sortColumn As Int32 = -1

    Public SecClear As Int32
    Public UserDept As String
    Public UserId As Int64

    Public Saw As Int64

    ''' <summary>
    ''' The string fields start as empty strings instead of Nothing, so string operations on them do
    ''' not fail before they are assigned.
    ''' </summary>
    Public lCodeColour As String = ""
    Public lproductCode As String = ""
    Public iStockSYSCODE As Int64
    ''' <summary>
    ''' The quantity is kept as text and starts at "0".
    ''' </summary>
    Public myQTY As String = "0"

    Public iMissing As String = ""

    Public iBatchNo As String = ""
    Dim gbSORT As String = "X"
    ''' <summary>
    ''' Each table is created with a name, and a DataSet uses that name as its lookup key once the
    ''' table is added to its Tables collection.
    ''' </summary>
    Dim GroupTable As New DataTable("GROUP")
    Dim DetailTable As New DataTable("DETAIL")
    Dim myDataSet As New DataSet
    Dim GlobGroupName As String
    Dim GlobGroupNumber As String
    Dim globGroupdispType As String
    Public bGroups1 As Boolean = False
    Dim forboolflag As Boolean = False

    ''' <summary>
    ''' A new Stopwatch starts stopped with zero elapsed time, so it measures nothing until Start is
    ''' called.
    ''' </summary>
    Private stpWatch As New Stopwatch
    ''' <summary>
    ''' VB array bounds are upper indexes, so (50, 1) gives 51 rows of 2 columns, or 102 Int64 slots
    ''' with row indexes 0 to 50.
    ''' </summary>
    Private machineArray(50, 1) As Int64 'This array keeps two values: the machine id and the captive board id.
    ''' <summary>
    ''' Starts at 0, so a writer that uses it as the next row index must keep it at 50 or below to
    ''' stay inside machineArray.
    ''' </summary>
    Private arrayCount As Integer = 0 ' Local variable that keeps the first dimension of machineArray.

    'Global Variables for the Machine Timings
    Dim T As Double = 0
    Dim P As Int64 = 0
    Dim C As Int64 = 0
    Dim D As Int64 = 0
    Dim X As Int64 = 0
    Dim S As Double = 0
    Dim Z As Double = 0

    'Figure out the total Process-time that a document needs for Each Machine.
    Private startTimeForSeq As DateTime
    ''' <summary>
    ''' Until assigned, both DateTime fields hold DateTime.MinValue, so subtracting them before both
    ''' are set gives a meaningless span.
    ''' </summary>
    Private endTimeForItem As DateTime

    'This is Machine Speed Initiated as value-insertion due to Time-slot. - 20/01/2011
    Private timingsecNumber As Int64 'This because in some Machines is 50000 and in other Machines is 100,000 to Find the time needed.

    ''' <summary>
    ''' These counters start at zero, and each is an Int32 set separately from the Stopwatch.
    ''' </summary>
    Private mil As Int32 = 0
    Private sec As Int32 = 0
    Private min As Int32 = 0
    Private hou As Int32 = 0

    ''' <summary>
    ''' InitializeComponent runs first so every control field is created before other setup code
    ''' touches it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call came from finalization, so managed objects are skipped.
        ' components may also be Nothing if no component was ever added to it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose runs on both paths so the form's own handles are released.
        MyBase.Dispose(disposing)
    End Sub

End Class
