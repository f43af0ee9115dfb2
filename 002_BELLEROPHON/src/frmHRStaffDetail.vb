' Declares the state of a partial DevExpress form: public links to two other forms, a staff
' identifier and a new-record flag that outside code can set, plus private SQL strings, loop
' counters, arrays, three data tables and two user32 device-context functions.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHRStaffDetail
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "      Flex Hours controls"
#End Region

#Region "      Variables"
    Public myDad As frmBellerophon
    Public myStaffID As String
    Public blnNew As Boolean
    Private mySQLString As String
    Private iAloop As Integer
    Private blnUpdateAttendance As Boolean
    Private blnStaffAttGridClick As Boolean
    ''' <summary>
    ''' Declared without bounds, so it is Nothing until it is ReDim'd or assigned.
    ''' </summary>
    Private arrEducation() As EducationInfo
    Private iBloop As Integer

#Region "          IMS staff training variables"

    'Staff Training and Qualifications variables

#End Region

#Region "          General Info Classes/Structures"

    Private myStaffInfo As StaffGeneralInfo

#End Region

#Region "          Outlet Staff Variables"
    ''' <summary>
    ''' Also unbounded and Nothing until first assigned.
    ''' </summary>
    Private arrOutlet() As RetailOutlet
    Private myStaffOutletID As Long
#End Region

#Region "          3rd Party Staff variables"
#End Region

#Region "      Training print event variables"
    Private myPrint As Image
#End Region

#Region "      Scheduler variables"
#End Region

#Region "      Staff Phone List variables"
#End Region

#Region "      Staff Holiday List variables"
#End Region

    Private myExecString As String
    Public myMum As frmHRCalendar

    Private tableEducation As DataTable
    Private tableProffesional As DataTable
    Private tableVocational As DataTable

#End Region

    ''' <summary>
    ''' A device context taken with GetDC must be handed back through ReleaseDC for the same window
    ''' handle.
    ''' </summary>
    Private Declare Function GetDC Lib "user32" (ByVal hwnd As Int32) As Int32
    Private Declare Function ReleaseDC Lib "user32" (ByVal hwnd As Int32, ByVal hdc As Int32) As Int32

End Class
