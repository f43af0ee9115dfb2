' Declares a DevExpress form for administering tasks, holding its ribbon, tab and button controls
' plus public fields that describe the task at hand. The controls are declared WithEvents so that
' Handles clauses can attach to their events. The public fields carry the task's staff assignment,
' escalation, dates, role, customer, priority, status and parent links, and any code holding the
' form can read or set them.
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Drawing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTaskAdmin
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only disposes the component container when called with disposing True and the container
        ' exists, so a finalizer call or an empty form skips it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case, after the components, so the base form always releases its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BarButtonItem23 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup13 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents tbEvents As System.Windows.Forms.TabPage
    Friend WithEvents RibbonControl4 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RibbonPage5 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup14 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonItem24 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents EventAdminPage As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tbAddEvent As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents BarButtonItem25 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents BarButtonItem26 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem27 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem28 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnViewCustTasks As System.Windows.Forms.Button
    Friend WithEvents BarButtonItem29 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents BarButtonItem30 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem31 As DevExpress.XtraBars.BarButtonItem

    ''' <summary>
    ''' Both references are Public and start as Nothing, so anything reading them must first check
    ''' that they have been assigned.
    ''' </summary>
    Public myDad As frmBellerophon
    Public myMum As frmBellerophon

    ''' <summary>
    ''' ArrayList elements are typed Object, so values read from these lists need a cast before
    ''' numeric use.
    ''' </summary>
    Public arParentID As ArrayList
    Public arChildID As ArrayList

    Public sysID As String

    Public action As String

    Public assignTaskName As String
    Public assignTaskID As String
    ''' <summary>
    ''' The staff ID is an Integer while assignTaskID is a String, so the two kinds of ID are
    ''' compared differently.
    ''' </summary>
    Public assignStaffID As Integer
    Public assignStaffName As String

    Public taskID As Integer 'TaskId at hand

    Public taskEscalationStaffID As Integer
    ''' <summary>
    ''' DateTime fields hold DateTime.MinValue until they are assigned.
    ''' </summary>
    Public taskCompletionDate As DateTime
    Public taskStartDate As DateTime

    Public TaskHasChildren As Boolean
    Public TaskHasParents As Boolean


    Public parentTaskName As String
    Public parentTaskID As Integer
    Public parentTaskUniqueID As Integer

    Public taskRoleName As String
    Public taskRoleID As Integer

    Public taskCustName As String
    Public taskCustID As Integer

    Public role As String
    Public taskPriority, taskStatus As String

End Class
