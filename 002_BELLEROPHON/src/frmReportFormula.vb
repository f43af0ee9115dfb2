' Holds the designer part of a DevExpress XtraForm: the disposal override, the control fields, a
' set of form-level state fields and the constructor. Every control field is declared WithEvents,
' so Sub procedures in this class can bind to its events with a Handles clause. The remaining
' fields are plain public or private members. They start as Nothing, False, zero or an empty
' object, and nothing in this file assigns them afterwards.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports System.ComponentModel
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmReportFormula
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only when the call comes through Dispose(), not from the finalizer, so
        ' managed objects are touched only then. components stays Nothing when no designer
        ' component needed a container, and the IsNot Nothing check skips it in that case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not the container existed, so the form's handle and child
        ' controls are still released when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because each control is declared WithEvents, reassigning one of these fields moves any
    ''' Handles bindings to the new instance and drops them from the old one.
    ''' </summary>
    Friend WithEvents gridFormulaDetail As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridviewFormulaDetail As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents repoButtonEditFormula As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents pnlFormulaNew As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtElseValue As DevExpress.XtraEditors.TextEdit
    Friend WithEvents comboElseValue As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents comboElseType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lookupElseField As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents bttnCancelFormula As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnSaveFormula As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' RepositoryItemButtonEdit is an in-place editor description for grid cells, not a standalone
    ''' control, so it has no Parent of its own.
    ''' </summary>
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents radiogroupFormula As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnlConditions As DevExpress.XtraEditors.PanelControl
    Friend WithEvents bttnRemoveCondition As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnAddConditon As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' A PopupContainerControl is shown only when some popup editor is pointed at it, which is why
    ''' it is a separate field rather than a child of a visible panel.
    ''' </summary>
    Friend WithEvents PopupContainerControl1 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents pnlFormulaCalc As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl11 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents bttnPopupCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnPopupSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pnlIf As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lookupThenField As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtThenValue As DevExpress.XtraEditors.TextEdit
    Friend WithEvents comboThenValue As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents bttnFormTxt As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents bttnLOrEqual As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnOr As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnAnd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnGThan As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnNotEqual As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnGOrEqual As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnEquals As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnLThan As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents comboThenType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl16 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtCalc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents pnlCalcIf As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lookupFormulaField As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents comboCalcTotal As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents comboCalcFormulae As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents bttnCalcMinus As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalcBack As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalcDivide As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalcPlus As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalcClear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalcMult As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalcRBracket As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalc9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalcPower As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalc6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalcLBracket As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalc3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalcPoint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalc4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalc8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalc2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalc1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalc0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalc7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalc5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnEditCalcFormula As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents bttnEditFormula As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents pnlThen As DevExpress.XtraEditors.PanelControl
    Friend WithEvents comboCalcStatic As DevExpress.XtraEditors.ComboBoxEdit

    ''' <summary>
    ''' These public reference fields start as Nothing and are meant to be assigned from outside the
    ''' form; reading a member through one before that assignment throws a NullReferenceException.
    ''' </summary>
    Public myDad As frmBellerophon
    Public myMum As frmReports2
    Public myBrother As frmReportFormula
    Public newFormula As frmReports2.Formula
    Public newStatement As frmReports2.IfStatement
    Public myDocFormula As frmReports2.DocFormula
    ''' <summary>
    ''' Unlike myDocFormula, valDocFormula is created together with the form, so it is never Nothing
    ''' unless something reassigns it.
    ''' </summary>
    Public valDocFormula As New frmReports2.DocFormula
    ''' <summary>
    ''' ArrayList stores items as Object, so anything read back must be cast to its real type, and
    ''' the field itself starts as Nothing.
    ''' </summary>
    Public arrTempFormulae As ArrayList
    ''' <summary>
    ''' Private fields declared with Dim start at their type defaults: iALoop at 0, and the flags at
    ''' False even without the explicit initialiser.
    ''' </summary>
    Dim iALoop As Integer
    Dim blnIf As Boolean = False
    Dim blnPoint As Boolean = False
    'globals
    Dim myFormulaDetailTable As New DataTable
    Dim blnNewFormula As Boolean = False
    ''' <summary>
    ''' blnLoaded and blnTotalCalc are Public, so code outside the form can read or set them; both
    ''' begin False for every new instance.
    ''' </summary>
    Public blnLoaded As Boolean = False
    Public blnTotalCalc As Boolean = False

    ''' <summary>
    ''' Field initialisers such as the DataTable and valDocFormula run before this body, and
    ''' InitializeComponent then creates the controls. Any use of a control field before that call
    ''' finds Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
