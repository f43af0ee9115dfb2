' A DevExpress form whose constructor builds its designer-declared controls and whose Dispose
' override releases the component container before handing off to the base form. The buttons, text
' box, labels, panels, bar manager, dock controls and popup menu are declared WithEvents so
' handlers can bind to them through Handles clauses. Alongside the controls it keeps per-form
' state: two frmBellerophon references, a month counter, a date, group name, number and
' display-type strings, a loading flag, two ACT arrays and an extra-slots flag.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMachineProcessList
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' InitializeComponent runs first so that the controls exist before the form is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal, not during finalization, and only if
        ' the container was ever created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own resources are always released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RemChecked As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btremove As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btchkedtobin As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl7 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnExplodeOrders As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDelMiss As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tbremove As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDefWeeks As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl8 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl6 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents pExtraCols As DevExpress.XtraEditors.PanelControl

#End Region

    ''' <summary>
    ''' Both references stay Nothing until other code assigns them.
    ''' </summary>
    Public myDad As frmBellerophon
    Public myMum As frmBellerophon
    Private myMonth As Short = 0
    Private MyDate As Date
    Private GlobGroupName As String
    Private GlobGroupNumber As String
    Private globGroupdispType As String
    Private loadin As Boolean = False
    Private xx As Short
    Private myY As Integer = 0
    ''' <summary>
    ''' Both arrays are declared without bounds, so they stay Nothing until assigned or ReDim'd, and
    ''' reading them earlier throws.
    ''' </summary>
    Private arrACT() As ACT
    Private arrM2() As ACT
    Private bExtraSlots As Boolean = False

End Class
