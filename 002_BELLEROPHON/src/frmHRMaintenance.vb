' Holds the designer-generated half of a DevExpress form: the controls it shows, the private state
' its members share, and the constructor and disposal that bracket its lifetime. Dispose frees the
' designer's component container only on explicit disposal, then always hands off to the XtraForm
' base. The DataTables, the single OleDb command and the Boolean flags are form-level state,
' created once per form instance and shared across the partial class.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.lookandfeel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmHRMaintenance
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when no non-visual components were added, so the check avoids a
        ' null call; when disposing is False, on the finalizer path, managed components are left
        ' alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs in both cases so the form's own handle and child controls are
        ' released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to each control's events, and each field stays Nothing
    ''' until it is assigned.
    ''' </summary>
    Friend WithEvents gridviewRetire As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl28 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtProbation As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl11 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtRetireMonths As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRetireYears As DevExpress.XtraEditors.TextEdit
    Friend WithEvents bttnAddRetire As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl30 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents bttnRemoveRetire As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkBirthday As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl31 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtBirthdayDays As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lookupID As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl32 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lookupName As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl33 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl34 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents comboDept As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl35 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents comboDivs As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents bttnClear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnFilter As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl13 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents bttnSelectAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnDeleteCourse As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl36 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl37 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAwayMax As DevExpress.XtraEditors.TextEdit

#Region "Declarations"
    Private mySQLString As String
    ''' <summary>
    ''' One command object per form, reused, so its text and connection are whatever was last set on
    ''' it.
    ''' </summary>
    Private myExec As New OleDb.OleDbCommand
    Private iAloop As Integer
    ''' <summary>
    ''' Public so the caller can set it after construction; it is Nothing until then.
    ''' </summary>
    Public myDad As frmBellerophon

    Private blnNewCourse As Boolean = False
    Private blnNewPlan As Boolean = False

    Private myDeptDataTable As New DataTable("Departments")
    ''' <summary>
    ''' Carries the same TableName, "Courses", as myCourseDatatable, so only the field name tells
    ''' the two apart.
    ''' </summary>
    Private myPreDatatable As New DataTable("Courses")
    Private myLevelDataTable As New DataTable("Level")
    Private blnCorrLoaded As Boolean = False

    Private myCourseDatatable As New DataTable("Courses")

    Private myPlanLevelDatatable As New DataTable("Level")
    Private myStaffSignTable As New DataTable("Staff")
    Private myGroupTable As New DataTable("Groups")

    Private myExecString As String
    Private myFocus As Integer = 0

    Private blnHoursLoaded As Boolean = False

    Private myRetireTable As New DataTable("Retirement Alerts")
    Private sTandDWhere As String = ""

    Private blnLookupChanging As Boolean = False

#End Region

    ''' <summary>
    ''' InitializeComponent has to run first, because it assigns the control fields declared above.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
