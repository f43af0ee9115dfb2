' Partial form class that holds the designer-side pieces: the constructor, disposal, the
' DevExpress and barcode controls, and the state fields used by the rest of the class. When the
' form is constructed, the field initializers run first and then InitializeComponent builds the
' controls.
Imports BELLEROPHON.clsMETH
Imports BELLEROPHON.clsSTOCK
Imports BELLEROPHON.CustomMessageBoxForm
Imports BELLEROPHON.clsTALTELIO
Imports System.Data.OleDb
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports DevExpress.XtraLayout
Imports System.Drawing
Imports DevExpress.XtraEditors.Repository

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmStockColours
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Every WithEvents control field stays Nothing until InitializeComponent has run, so no code
    ''' should touch the controls before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the container throws.
        Try
            ' Owned components are released only on an explicit Dispose, not on the finalizer
            ' path, and only if a container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtColoursMaxLevel As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnlStockVals As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlBarCode As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Barcode1 As IDAutomation.Windows.Forms.LinearBarCode.Barcode
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtColourStockVal As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtColourAvCost As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chViewVals As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grdVals As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdViewVals As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents chCheckAll As DevExpress.XtraBars.BarCheckItem
#End Region

    ''' <summary>
    ''' These public form references start as Nothing; outside code has to assign them before they
    ''' are used.
    ''' </summary>
    Public myDad As frmBellerophon
    Public frmStock As frmStockRecordsNew
    Public frmRanges As frmStockRanges
    Public currStockID As Integer = 0

    Dim selColourID As Integer = 0
    Dim locationID As Integer = 0
    Dim locID As Integer = 0
    Dim bUpdate As Boolean = False
    ''' <summary>
    ''' This flag is public, unlike bUpdate, so code outside the form can read it; it starts False.
    ''' </summary>
    Public bUpdateMade As Boolean = False
    ''' <summary>
    ''' With no initializer, this field defaults to False.
    ''' </summary>
    Dim bNewInfo As Boolean
    Dim colID As Integer = 0
    Dim colID2 As Integer = 0

    ''' <summary>
    ''' Field initializers run before the constructor body, so a new frmStockVals already exists for
    ''' each instance before InitializeComponent runs.
    ''' </summary>
    Dim f As New frmStockVals
    ''' <summary>
    ''' This field is not declared WithEvents, so Handles clauses cannot attach to its events.
    ''' </summary>
    Dim myTitle As New DevExpress.XtraEditors.TextEdit
    Dim bCurrChanged As Boolean = False
    Dim bLoading As Boolean = False
    Dim currVal As Integer = 0

End Class
