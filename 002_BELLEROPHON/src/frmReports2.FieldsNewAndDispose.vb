' Holds the per-instance state of the report-building form: DataTables for fields, selection,
' constraints, running totals, formulae and static parameters, SQL clause strings, lists and
' flags. Field initializers run when the form is constructed, before InitializeComponent. Public
' members can be read and set by other code working with the form, while Dim members stay private
' to the class.
Imports System.Threading
Imports BELLEROPHON.MSAccessDirect
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting.Preview
Imports BELLEROPHON.DocumentDirect
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress.XtraLayout

Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public myFieldTable As New DataTable("Fields")
    Dim myExec As New OleDb.OleDbCommand
    Private blnRelations As Boolean = False
    ''' <summary>
    ''' Spaces on both sides of the keyword let the select list go before it and table names after
    ''' it without extra separators.
    ''' </summary>
    Private myFromString As String = " FROM "
    Public mySelectTable As New DataTable("Selection")
    Public myConstraintFieldTable As New DataTable("Constraints")
    Dim arrLinks As New ArrayList
    Public arrParamFormIDs As New ArrayList
    Public myTotalTable As New DataTable("Running Totals")
    Dim myReportMain As New DataTable("Report Data")
    Public myWhereString As String = ""
    Dim mySelectString As String = ""
    Dim myOrderString As String = ""
    Public sParamWhere As String = ""
    Dim blnPoint As Boolean = False
    Public arrFormulae As New ArrayList
    Public arrFormulaeView As New ArrayList
    Dim arrFromTables As New ArrayList
    Public myFormulaTable As New DataTable("Formulae")
    Public myStaticTable As New DataTable("Static")
    Public myFormulaViewTable As New DataTable
    Public arrFormulaFields As New ArrayList
    Dim blnNewFormula As Boolean = False
    Dim arrTables As New ArrayList
    Public arrReportTotals As New ArrayList
    Dim blnExistingReport As Boolean = False
    Public myReportSet As New DataSet1
    Dim myReportTables As New DataTable("Fields")
    Public myReportTotals As New DataTable("Running Totals")
    Public myReportFormulas As New DataTable("Formulae")
    Public myReportStatic As New DataTable("Static Parameters")
    Dim arrCurrLinks As New ArrayList
    Private myFieldsArray As New ArrayList
    Dim blnIf As Boolean = False
    ''' <summary>
    ''' The form starts out marked as modified.
    ''' </summary>
    Public blnModified As Boolean = True
    Dim sQuery As String = ""
    Public blnSaving As Boolean = False
    ''' <summary>
    ''' The thread is only created and bound to ReadReport here, not started. A Thread object can be
    ''' started only once, so each run of ReadReport needs a new one.
    ''' </summary>
    Dim t As New System.Threading.Thread(AddressOf ReadReport)
    Dim iRecCount As Integer = 0
    Dim iRecPos As Integer = 0
    Public blnCall As Boolean = False
    Private arrParamSave As New ArrayList
    Public arrSubReports As New ArrayList
    Public blnPrint As Boolean = False
    Public blnPrintDiag As Boolean = False
    Public sPrinterName As String = ""
    Dim myFormulaDetailTable As New DataTable
    Dim blnRemoveCondition As Boolean = False
    Dim arrTempFormulae As New ArrayList
    Dim myReportMaintTable As New DataTable
    Public blnIDChange As Boolean = False
    Dim arrTotForm As New ArrayList
    Public blnSaveFile As Boolean = False
    Dim blnOpenTotalsAndFormulae As Boolean = False
    Dim myWhereSaveTable As New DataTable
    Dim blnPausePreview As Boolean = False

    ''' <summary>
    ''' InitializeComponent builds the designer controls, so code that uses the form's controls must
    ''' run after it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is Nothing when the designer added no components. When disposing is False
            ' the call comes from finalization, so managed components are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because this is in Finally, base cleanup still runs if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
