' The designer-managed half of a DevExpress form: it holds the form's controls, two public links
' to other forms, and the constructor and disposal that create and release them.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Views.Grid
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmReportStore1
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These controls are declared WithEvents, so Handles clauses elsewhere in the class can bind
    ''' to their events.
    ''' </summary>
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtStockCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents benProgBar As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents lblStat As System.Windows.Forms.Label
    Friend WithEvents pnlStockConversion As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRemDupSuppliers As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' These are public fields for callers to fill in; this code never assigns them, so they are
    ''' Nothing until a caller does.
    ''' </summary>
    Public myDad As BELLEROPHON.frmBellerophon
    Public mymum As mySysMenu

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are freed only on explicit disposal, because during finalization other
        ' managed objects may already be collected.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so the form still releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
