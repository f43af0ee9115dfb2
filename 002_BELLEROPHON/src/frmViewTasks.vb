' Declares the designer half of a DevExpress XtraForm partial class: the public fields a caller
' sets before showing the form, the private working state, the component container and the
' controls. The constructor runs InitializeComponent, which creates the controls, and Dispose
' releases the component container before handing off to the base form. Because the controls are
' declared WithEvents, Handles clauses can bind event handlers to them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmViewTasks

    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' These hold other forms of the program and stay Nothing until a caller assigns them.
    ''' </summary>
    Public myDad As frmBellerophon
    Public myMum As frmCRMAlerts
    Public myCustScreen As frmCusts
    ''' <summary>
    ''' These public settings default to empty string, 0 or False, so a caller that sets none of
    ''' them still gets defined values.
    ''' </summary>
    Public userType As String = ""
    Public userID As Integer = 0
    Public view As String = ""
    Public staffName As String = ""
    Public viewStaffID As Integer = 0
    Public bFromUserMenu As Boolean = False


    Dim assignedTo As String = ""
    Dim compDate As String = ""
    Dim taskID As Integer = 0
    Dim userName As String = ""
    Dim taskCompDate As Date
    Dim taskStartDate As Date
    Dim taskStatus As String = ""
    Dim iTimeConstraint As Integer = 0
    Dim findTaskSQL As String = ""
    Dim findAlertSQL As String = ""
    ''' <summary>
    ''' customerID has no initializer and starts at 0, while myCRMExtType starts as Nothing rather
    ''' than an empty string.
    ''' </summary>
    Dim customerID As Integer
    Dim OrderNum As Integer = 0
    Dim POrderNum As Integer = 0
    Dim status As String = ""
    Dim viewMonth As Integer = 0
    Dim myCRMExtType As String
    Dim childTaskID As Integer = 0
    Dim selectedRow As Integer = 0
    Dim getDistinctTasks As String = ""
    Dim bCampBaseTask As Boolean = False
    Dim bCampTasksExist As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field is Nothing until
    ''' it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call, not finalization, and components
        ' stays Nothing when the designer added nothing that needs disposal.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the form's own handles are released even when
        ' components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a WithEvents field moves its Handles-bound events to the new object.
    ''' </summary>
    Friend WithEvents cbTaskAss As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnUpdateTask As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnTaskFind2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdStatusSearch As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmdDeptSearch As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbAssSearch As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' A WinForms Timer raises Tick on the UI thread, so handlers can touch the controls directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents XtraTabPage6 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents MemoEdit4 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Despite its name, TextEdit6 is a MemoEdit.
    ''' </summary>
    Friend WithEvents TextEdit6 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents pnlDesc As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SimpleButton7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents HyperLinkEdit1 As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents SimpleButton8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbMonthFilter As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbTaskType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnClear As DevExpress.XtraEditors.SimpleButton

End Class
