' Declares the controls and shared fields of a DevExpress form whose layout holds a week list, a
' template list, add, remove, apply and cancel buttons, two button editors and a panel for each
' day of the week. The constructor must run InitializeComponent before any control is used.
' Dispose releases the designer's component container before the base form disposes itself.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Reporting
Imports System.Drawing.Printing


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmHRMaintHours
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods bind to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents LabelControl48 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl47 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents listWeek As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents bttnAddWeek As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnRemoveWeek As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents listTemplate As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents bttnApplyChanges As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents bttnEditAdd As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents bttnRemoveTemplate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pnlChk As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlMonday As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlTuesday As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlThursday As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlWednesday As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlSunday As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlSaturday As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlFriday As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents bttnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents bttnEditName As DevExpress.XtraEditors.ButtonEdit

    Private mySQLString As String
    Private iAloop As Integer
    ''' <summary>
    ''' Public so the creating code can assign it; like any reference field it starts as Nothing.
    ''' </summary>
    Public myDad As frmBellerophon

    ''' <summary>
    ''' One OleDbCommand is created with the form and reused for its whole lifetime.
    ''' </summary>
    Private myExec As New OleDb.OleDbCommand
    Private myExecString As String

    ''' <summary>
    ''' Starts as an empty table named "Templates" when the form is constructed.
    ''' </summary>
    Private myTempTable As New DataTable("Templates")

    Private blnLoading As Boolean = False
    Private iBloop As Integer
    Private iCloop As Integer
    Private iDloop As Integer

    Private myTempArray As New ArrayList

    ''' <summary>
    ''' Starts at 1, so the first week counts as week 1 rather than 0.
    ''' </summary>
    Private myWeek As Integer = 1
    Private blnWeekChange As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not during finalization;
        ' the container may be Nothing if the designer added none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Always runs, so the base form still frees its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
