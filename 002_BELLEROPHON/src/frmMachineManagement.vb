' Declares part of a DevExpress form class: the editors, buttons, group panels, scheduler and
' scheduler storage it holds, plus private state that the form's methods share about one machine's
' downtime. The controls are WithEvents fields so that Handles clauses can bind event handlers to
' them. The constructor runs InitializeComponent before anything else. Dispose releases the
' components container and then hands off to the base form.
Imports ADODB
Imports System.Data.SqlClient
Imports DevExpress.XtraScheduler
Imports DevExpress.Utils.Frames
Imports DevExpress.Utils
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMachineManagement
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls reachable from other code in the same assembly, not only from
    ''' this form.
    ''' </summary>
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtThur As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtWed As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TxtTue As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMon As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BtnCalculate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ChkWeekend As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TxtPPU As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents datenavtest As DevExpress.XtraScheduler.DateNavigator
    Friend WithEvents CapSched As DevExpress.XtraScheduler.SchedulerControl
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TxtDayCapacity As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' CapSched and datenavtest are declared beside this storage, but nothing shown here links them
    ''' to it.
    ''' </summary>
    Friend WithEvents CapSchedStore As DevExpress.XtraScheduler.SchedulerStorage
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ChkShowAllMach As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ShcedStart As DevExpress.XtraEditors.DateEdit
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkSingleMachineDT As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cbDispType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BtnGroupSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnCancelGroup As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' Both fields are Public and typed as the same form class, so code outside this form can
    ''' assign them; nothing shown here sets either one.
    ''' </summary>
    Public mydad As frmBellerophon
    Public mymum As frmBellerophon
    Private MachineID As Integer 'Needs to be set for all cases when accessing downtime 
    Private MachineName As String 'Only needs to be set for downtimes and grouptimes
    Private MachDownTimeID As Integer 'Will be set with the current downtime ID
    ''' <summary>
    ''' Until they are assigned, these DateTime fields hold DateTime.MinValue, so a read before
    ''' assignment gets that value and not an error.
    ''' </summary>
    Private DTStart As DateTime
    Private DTEnd As DateTime
    Private DTWdayStart As DateTime
    Private DTWdayEnd As DateTime
    Private Reason As String
    Private mySQL As String
    Private capCheck As Boolean
    Private alertCheck As Boolean
    ''' <summary>
    ''' The explicit False matches the Boolean default.
    ''' </summary>
    Private busyflag As Boolean = False

    ''' <summary>
    ''' InitializeComponent creates the control fields, so it must run before any of them is
    ''' touched.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container may be Nothing when it was never created, and the check skips it then.
        ' When disposing is False, managed objects are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own resources are always released.
        MyBase.Dispose(disposing)
    End Sub
End Class
