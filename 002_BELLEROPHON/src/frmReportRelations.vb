' A DevExpress form that declares a parameter panel (table, field and operation combo boxes, a
' value box and an add button), SQL text and an OleDb command, references to two other forms, and
' five named DataTables, and releases its designer components on disposal.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors
Imports System.Math
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmReportRelations
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PanelControl11 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents bttnAddParameter As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents comboOperationParam As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents comboFieldParam As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtValParam As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents comboTableParam As DevExpress.XtraEditors.ComboBoxEdit

    Private mySQLString As String
    Private myExecString As String
    Private myExec As New OleDbCommand
    ''' <summary>
    ''' Public so the code that opens this form can assign it; it stays Nothing until then.
    ''' </summary>
    Public myDad As frmBellerophon
    Public myMum As frmReports2

    Private iALoop As Integer
    ''' <summary>
    ''' Each DataTable gets its TableName when the form is constructed and starts with no columns or
    ''' rows.
    ''' </summary>
    Private myLinkTable As New DataTable("Links")
    Private myFieldTable As New DataTable("Fields")
    Private mySelectedLinksTable As New DataTable("Selected Links")
    Private myAddLinkTable As New DataTable("Add Link")
    Private myFieldParametersTable As New DataTable("Field Parameters")

    ''' <summary>
    ''' InitializeComponent must run first so the WithEvents controls exist before other code uses
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container can be Nothing, and this check keeps Dispose from throwing in
        ' that case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not disposing is True, so the form's own resources are
        ' always released.
        MyBase.Dispose(disposing)
    End Sub

End Class
