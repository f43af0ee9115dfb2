' Declares the designer half of a DevExpress form holding editors for a name, a description, start
' and end times, an end date, a day choice and two paid flags, plus save, edit, delete, cancel and
' two remove buttons. Alongside the controls it keeps per-form state: a public link to a
' frmBellerophon instance, an OleDb command with SQL text fields, two editable flags and a
' DataTable named "Special Dates".
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmHRSched
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose, not from the finalizer, and only
        ' if it was ever created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so the form's own handle and child controls are always
        ' released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl13 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents bttnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents memoDesc As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents PanelControl14 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents timeStart As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents bttnDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents timeEnd As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dateEnd As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents bttnEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents chkPayed As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents chkCoursePayed As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents radioDay As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents bttnRemoveCourse As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnRemovePlan As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' Public and never set by the constructor, so it stays Nothing until the creating code assigns
    ''' it.
    ''' </summary>
    Public myDad As frmBellerophon
    Dim iAloop As Integer
    Dim myExec As New OleDb.OleDbCommand
    Private mySQLString As String

    Dim blnCourseEditable As Boolean
    Dim blnPlanEditable As Boolean
    Dim myExecString As String


    ''' <summary>
    ''' Built by a field initializer, which runs before the body of New, so it always exists.
    ''' </summary>
    Private myDateTable As New DataTable("Special Dates")

    ''' <summary>
    ''' InitializeComponent must run first so every WithEvents control exists before any handler
    ''' touches it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
