' Designer-side half of a DevExpress XtraForm for stock values: it declares the form's panels,
' tabs, radio groups, checked lists, grids, chart and progress bar, plus private working state
' such as spare grid views, two data tables and several strings. The constructor runs
' InitializeComponent, and Dispose releases the components container before the base form cleans
' up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmStockVals : Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any Handles clause in the class attach to a control automatically whenever
    ''' the field is assigned.
    ''' </summary>
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rgType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents xtcStockVals As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtpVals As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtpSetup As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents rgValMethod As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents rgProgSetup As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents btnRemoveOrdProg As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddOrdProg As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridOptOrdProg As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewOptOrdProg As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridOrdProg As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewOrdProg As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnRemoveAllOrdProg As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents btnRefreshView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents clbcTypes As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents clbProdTypes As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnRefreshLocs As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents clbcLocations As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbValCat As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents GridValues As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewValues As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents pbFinCalc As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents resChart As DevExpress.XtraCharts.ChartControl
    Friend WithEvents lbCharType As System.Windows.Forms.ListBox
    Friend WithEvents SplitContainerControl3 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chNoLocation As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtStockSearch As DevExpress.XtraEditors.TextEdit

    ''' <summary>
    ''' Both fields share the frmBellerophon type and start as Nothing until something assigns them.
    ''' </summary>
    Public myDad, myMum As frmBellerophon
    ''' <summary>
    ''' Dim at class level is Private; until it is set, the value is DateTime.MinValue.
    ''' </summary>
    Dim startTime As DateTime

    ''' <summary>
    ''' These three views are built together with the form instance, so they exist before any grid
    ''' uses them.
    ''' </summary>
    Private grdViewTemp As New DevExpress.XtraGrid.Views.Grid.GridView
    Private grdViewLoc As New DevExpress.XtraGrid.Views.Grid.GridView
    Private grdViewProd As New DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' Both tables start with no columns and no rows.
    ''' </summary>
    Private dtValues As New DataTable
    Private dtTempTable As New DataTable
    ''' <summary>
    ''' Starting these strings as "" rather than Nothing means instance calls such as Length or Trim
    ''' on them never throw NullReferenceException.
    ''' </summary>
    Private chartTit As String = ""
    Private finColName As String = ""
    Private orderProg As String = ""
    Private stockLoc As String = ""
    Private errorLog As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso short-circuits, so Dispose is never called on a Nothing container; when
        ' disposing is False (the finalizer path), managed components are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own resources are released even without
        ' a container.
        MyBase.Dispose(disposing)
    End Sub

End Class
