' Partial half of a DevExpress form that declares its editor and label controls, the parent-form
' references callers can set, and the private state for record navigation. The constructor builds
' the controls through InitializeComponent, and Dispose releases the designer's components
' container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSupps
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these WithEvents lets Handles clauses bind their events automatically whenever a
    ''' control is assigned to the field.
    ''' </summary>
    Friend WithEvents txtMinOrdVal As DevExpress.XtraEditors.TextEdit
    Friend WithEvents clbSuppOpts As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents xscMain As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents txtAdd1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAdd5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAdd4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAdd3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAdd2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' Unlike the other address and contact fields, this is a ButtonEdit, so it offers an embedded
    ''' button alongside text entry.
    ''' </summary>
    Friend WithEvents txtPostCode As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtWebsite As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl28 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFaxNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl32 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTelNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMobile As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl33 As DevExpress.XtraEditors.LabelControl

#Region " Public Vars... "
    ''' <summary>
    ''' Nothing in this class assigns these, so each stays Nothing until a caller sets it.
    ''' </summary>
    Public mymum As myPurchasingMenu
    Public mymum2 As frmBellerophon
    Public MainForm As Windows.Forms.Form
    Public myDad As frmBellerophon
#End Region

#Region " Private Vars... "
    ''' <summary>
    ''' Created together with the form, so each frmSupps owns its own instance from construction.
    ''' </summary>
    Private frmDoc As New frmDocumentStore
    ''' <summary>
    ''' The record counter starts at 1, not 0.
    ''' </summary>
    Private myCurrentRecNo As Integer = 1
    ''' <summary>
    ''' These start as empty strings rather than Nothing, so code comparing against them needs no
    ''' null check.
    ''' </summary>
    Private myOldSuppName As String = ""
    Private myOldSuppCode As String = ""
    Private myOldAccNo As String = ""

#End Region

    ''' <summary>
    ''' VB runs the field initialisers above before this body, so frmDoc and the counters already
    ''' exist when InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False on the finalizer path, so managed components are released only on
        ' explicit disposal.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own resources are still released.
        MyBase.Dispose(disposing)
    End Sub

End Class
