' Holds the state flags, helper-form references and WithEvents editor, grid and panel fields of a
' DevExpress XtraForm used for label design, builds the form through InitializeComponent, and
' frees its components container on disposal. Option Strict Off allows late binding and implicit
' narrowing conversions throughout the class.
Option Strict Off
Imports IDAutomation.LinearBarcode
Imports System.Drawing.Printing
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports System.ComponentModel

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDesignLabel
    Inherits DevExpress.XtraEditors.XtraForm
    Private components As System.ComponentModel.IContainer
    Dim bUpdateMade As Boolean = False
    Public bFirstLoad As Boolean
    Public bLoading As Boolean
    ''' <summary>
    ''' Created by its field initializer, so each frmDesignLabel builds its own frmImageView before
    ''' the constructor body runs.
    ''' </summary>
    Public myPublicImageView As New frmImageView
    Dim myPValues As System.Windows.Forms.ListBox
    Public myDAD As frmBellerophon
    Public autoPrint As Boolean = False
    Private resizeKey As Boolean = False
    Private bPainted As Boolean = False
    Private labelID As Integer = 0

    Private eMessage As String = ""
    Private bError As Boolean = False
    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events through Handles clauses, and
    ''' assigning a different control to a field moves those bindings to it.
    ''' </summary>
    Friend WithEvents grdViewBaseSQL As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnViewBaseSQL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblMessage As DevExpress.XtraEditors.LabelControl
    Dim myfrmSQLTool As frmSQLTool
    Friend WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBarCodeText As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit10 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBCFormula As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents gcBarCodeForms As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdViewBCForms As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnNewBC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit12 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents pnlLabel As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TextEdit13 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit14 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl

    ''' <summary>
    ''' Field initializers such as myPublicImageView and the Boolean defaults have already run when
    ''' InitializeComponent is called.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose (disposing True), and the
        ' Nothing check covers a form that never created a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Called on every path so the base form still releases its window handle and child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub
End Class
