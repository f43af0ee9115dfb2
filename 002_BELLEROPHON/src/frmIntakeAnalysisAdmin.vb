' A DevExpress XtraForm partial class that holds the designer-style control fields, plus a set of
' private fields for totals, dates, periods and checked-item selections. The constructor builds
' the controls through InitializeComponent, and Dispose releases the component container before
' handing off to the base form.
Imports DevExpress.XtraGrid.Views.Base

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmIntakeAnalysisAdmin
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lbDivisionOrder As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents SimpleButton8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CheckEdit5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chBOwn As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents colBGCol As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents colTextCol As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl

    ''' <summary>
    ''' Both public references start as Nothing until something assigns them, so any use must come
    ''' after that assignment.
    ''' </summary>
    Public myDad As frmBellerophon
    Public myMum As mySysMenu
    Dim invoiceID As Integer
    ''' <summary>
    ''' The counters start at 5, 5 and 0, and fieldAdded starts as True, before any code changes
    ''' them.
    ''' </summary>
    Dim x As Integer = 5
    Dim y As Integer = 5
    Dim numBoxes As Integer = 0
    Dim fieldAdded As Boolean = True
    Dim equation As String = ""
    ''' <summary>
    ''' These checked-item collection fields start as Nothing, so reading their items before they
    ''' are assigned throws a NullReferenceException.
    ''' </summary>
    Dim orddStatusCol As DevExpress.XtraEditors.BaseCheckedListBoxControl.CheckedItemCollection
    Dim level1Col As DevExpress.XtraEditors.BaseCheckedListBoxControl.CheckedItemCollection
    Dim level2Col As DevExpress.XtraEditors.BaseCheckedListBoxControl.CheckedItemCollection
    Dim level3Col As DevExpress.XtraEditors.BaseCheckedListBoxControl.CheckedItemCollection
    Dim level4Col As DevExpress.XtraEditors.BaseCheckedListBoxControl.CheckedItemCollection
    Dim level5Col As DevExpress.XtraEditors.BaseCheckedListBoxControl.CheckedItemCollection
    Dim level6Col As DevExpress.XtraEditors.BaseCheckedListBoxControl.CheckedItemCollection
    Dim level7Col As DevExpress.XtraEditors.BaseCheckedListBoxControl.CheckedItemCollection
    Dim custTypeCol As DevExpress.XtraEditors.BaseCheckedListBoxControl.CheckedItemCollection
    Dim status As String
    Dim level1 As String
    Dim level2 As String
    Dim level3 As String
    Dim level4 As String
    Dim level5 As String
    Dim level6 As String
    Dim level7 As String
    Dim custtype As String
    Dim startDate As Date
    Dim endDate As Date
    Dim startPeriod As Integer
    Dim endPeriod As Integer
    Dim finYear As String
    Dim finYearLY As String
    ''' <summary>
    ''' Both totals start at zero.
    ''' </summary>
    Dim grandTotal As Integer = 0
    Dim fieldTotal As Integer = 0
    Dim divisionName As String
    Dim copy As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first so the WithEvents control fields exist before any handler
    ''' or caller touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only when disposing is True and it exists, which skips the
        ' finalizer path and a form with no container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the form's own resources are freed even when there
        ' is no container.
        MyBase.Dispose(disposing)
    End Sub
End Class
