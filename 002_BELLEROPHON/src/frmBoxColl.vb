' Declares the controls and per-instance state of frmBoxColl, a DevExpress XtraForm, as the
' designer-generated part of a partial class. The constructor builds the controls through
' InitializeComponent, and Dispose releases the components container before the base form cleans
' up. Every control field is declared WithEvents, so any Handles clause in the class can bind to
' its events. The plain fields after the controls hold state that lives as long as the form
' instance, starting out as Nothing, empty, zero or -1.
Imports DevExpress.XtraGrid.Views.Base
Imports System.Drawing.Graphics
Imports System.Object
Imports DevExpress.XtraEditors.TextEdit
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Columns
Imports DevExpress.XtraEditors.DXErrorProvider
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.Utils
Imports System.Drawing.Printing
Imports System.Speech

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBoxColl
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Until InitializeComponent runs, every control field below is Nothing, so no code may touch a
    ''' control before this call returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing check keeps managed objects untouched on the finalizer path, and
        ' components can be Nothing when nothing was added to the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own resources are released even when
        ' disposing is False.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new instance to one moves its Handles-bound
    ''' event handlers to that instance.
    ''' </summary>
    Friend WithEvents btnRefreshTypeList As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnCreateNewBoxType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNewBoxTypeName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridProdTypes As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewProdTypes As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblBoxID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridNewBox As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewNewBox As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPack As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' These two are IDAutomation linear barcode controls, not DevExpress editors.
    ''' </summary>
    Friend WithEvents Barcode2a As IDAutomation.Windows.Forms.LinearBarCode.Barcode
    Friend WithEvents Barcode3a As IDAutomation.Windows.Forms.LinearBarCode.Barcode
    Friend WithEvents btnSpecial As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClearBoxType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents chkboxShowAll As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkboxLabel As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblOrderNo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridItemFilter As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewItemFilter As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents rgTick As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents pItemKey As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnShowItemColKey As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' BarManager1 owns the four dock controls and the bar items, and PopupMenu1 needs a bar
    ''' manager in order to show its BarButtonItems.
    ''' </summary>
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem

    ''' <summary>
    ''' These two public references to frmBellerophon stay Nothing until some caller assigns them,
    ''' so any code that dereferences them needs them set first.
    ''' </summary>
    Public myDad As frmBellerophon
    Public myMum As frmBellerophon
    Dim mySelRow As Integer = 0
    Dim myNode As DevExpress.XtraTreeList.Nodes.TreeListNode
    ''' <summary>
    ''' Both list boxes are created during field initialisation, before the constructor body runs.
    ''' Nothing in this code adds them to a parent control or to components.
    ''' </summary>
    Dim myListBox As New DevExpress.XtraEditors.ListBoxControl
    Dim myListBox1 As New DevExpress.XtraEditors.ListBoxControl
    ''' <summary>
    ''' GlblBoxID starts as an empty String rather than Nothing, so comparing or concatenating it
    ''' before a value is set does not fail on a null reference.
    ''' </summary>
    Dim GlblBoxID As String = ""
    ''' <summary>
    ''' Starting at -1 puts myImgIndx outside every valid zero-based index, so it can mark that no
    ''' image has been chosen.
    ''' </summary>
    Dim myImgIndx As Short = -1

    ''' <summary>
    ''' All six myPrintLabel strings start empty, so reading one before it is assigned yields
    ''' zero-length text rather than Nothing.
    ''' </summary>
    Dim myPrintLabelID As String = ""
    Dim myPrintLabelCode As String = ""
    Dim myPrintLabelQty As String = ""
    Dim myPrintLabelDesc As String = ""
    Dim myPrintLabelRange As String = ""
    Dim myPrintLabelCol As String = ""

End Class
