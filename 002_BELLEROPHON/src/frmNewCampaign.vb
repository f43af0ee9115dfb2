' Holds the controls and per-form state for a DevExpress form built around campaign fields (name,
' start and end dates, auto-start, tasks) and customer search, selection and e-mail options.
' Paired Boolean flags and String fields track which campaign settings have changed and the
' pending value for each. Disposal releases the component container and then the base form.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors.Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNewCampaign
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers bind to these controls through Handles clauses, and each
    ''' field is Nothing until it is assigned.
    ''' </summary>
    Friend WithEvents splitMain As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtCampEnd As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtCampStart As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCampName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnAddCampaign As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents grdCampaigns As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdViewCampaigns As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbCampTasks As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lblMessage As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPreviewDoc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents rgAddCustomers As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnFindCusts As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtCustSearch As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lbCustSearchResults As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents btnAddCustomers As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbCampCustTasks As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents rgAddType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnStartEndCampaign As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtCampStatus As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rgSendEmailAddress As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtFilter As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtLabel As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSendEmail As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chAutoStart As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' Declared without New, so it stays Nothing until a caller assigns it.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Created as soon as the form is constructed, but a new OleDbCommand has no connection or
    ''' command text until code sets them.
    ''' </summary>
    Public myCMD As New OleDbCommand
    ''' <summary>
    ''' Built eagerly with the form, unlike myCampHist, which starts as Nothing.
    ''' </summary>
    Public myCampaigns As New frmCampaigns
    Public myCampHist As frmCampaignHistory

    ''' <summary>
    ''' Starts at -1 rather than 0, so the initial value cannot be confused with the first row.
    ''' </summary>
    Private selectedRow As Integer = -1
    ''' <summary>
    ''' Zero is the starting campaign id before any campaign is loaded or added.
    ''' </summary>
    Private campaignID As Integer = 0
    Private bAllCustOff As Boolean = False
    ''' <summary>
    ''' Each b*Change flag pairs with the s*Change string of the same suffix declared below; all
    ''' flags start False.
    ''' </summary>
    Private bStartDateChange As Boolean = False
    Private bEndDateChange As Boolean = False
    Private bCustTaskChange As Boolean = False
    Private bCampTaskChange As Boolean = False
    Private bCampNameChange As Boolean = False
    Private bAutoStartChange As Boolean = False
    ''' <summary>
    ''' These strings start as Nothing, not empty, until a matching change is recorded.
    ''' </summary>
    Private sStartDateChange As String
    Private sEndDateChange As String
    Private sCustTaskChange As String
    Private sCampTaskChange As String
    Private sCampNameChange As String
    Private sAutoStartChange As String

    ''' <summary>
    ''' InitializeComponent runs first so the control fields exist before any other constructor
    ''' work.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing check skips managed cleanup on the finalizer path, and AndAlso prevents
        ' calling Dispose on a Nothing container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs, so the form's own resources are released even when there is
        ' no component container.
        MyBase.Dispose(disposing)
    End Sub
End Class
