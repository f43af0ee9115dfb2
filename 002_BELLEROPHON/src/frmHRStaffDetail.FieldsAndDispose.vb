' Holds the form's per-instance state (a command object, flags, data tables, lists, permission
' flags and size values) plus its constructor and disposal. Field initializers run before the
' constructor body, so every table and list already exists when InitializeComponent runs.
Imports DevExpress.XtraScheduler

Partial Public Class frmHRStaffDetail
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Variable"

    Dim myExec As New OleDb.OleDbCommand
    Dim blnLoading As Boolean = True
    ''' <summary>
    ''' The string sets only the table's name; each DataTable here starts with no columns or rows.
    ''' </summary>
    Dim myStaffAttendanceTable As New DataTable("Staff Detailed Attendance")
    Dim blnTxtChanged As Boolean = False
    Dim arrayLocation As New ArrayList
    Dim arrayTrainingPlans As New ArrayList
    Dim arrayTrainingCourses As New ArrayList
    Dim myOutletTable As New DataTable("Outlets")
    Dim blnOutletsChanged As Boolean = False
    Dim arrayStaffID As New ArrayList
    Dim myPrintTable As New DataTable("Prints")
    ''' <summary>
    ''' Creates a Byte array of 10000 elements, indices 0 to 9999, all zero.
    ''' </summary>
    Dim arrTempSignIn As Array = Array.CreateInstance(GetType(Byte), 10000)
    Dim arrDepts As New ArrayList
    Dim myPhoneTable As New DataTable("Emergency Phone")
    Dim blnEPhoneChanged As Boolean = False
    Dim blnStartDateChanged As Boolean = False
    Dim myUsedEntitle As Double = 0.0
    Dim myPrevMonth As String = ""
    Dim tableCalendar As New DataTable("Calendar")
    Dim arrStaffSched As New ArrayList
    Dim arrTemplate As New ArrayList
    Dim dblReqHours As Double = 0.0
    Dim dblLunch As Double = 0.0

    'permission settings
    Dim bEditEd As Boolean = False
    Dim bEditPro As Boolean = False
    Dim bEditVoc As Boolean = False

    'resize the form accordingly
    Dim iSplit1 As Integer = 0
    Dim iSplit2 As Integer = 0
    Dim iSplit3 As Integer = 0
    Dim iHeight As Integer = 0

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Contained components are released only on an explicit Dispose, and the null check covers
        ' forms that never created a components container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so the form's own handle and controls are released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

End Class
