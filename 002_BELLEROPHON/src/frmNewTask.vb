' Holds the controls and the public working state of a DevExpress task form, as one part of the
' partial class frmNewTask. The WithEvents control fields let event handlers attach to them
' through Handles clauses. The plain public fields hold task, staff, escalation, parent, role and
' customer values that other code can read or set on an instance. Construction runs
' InitializeComponent, and Dispose releases the component container before handing off to the base
' form.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraTab
Imports DevExpress.XtraEditors
Imports System.Collections.Generic
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.Shared
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNewTask
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' May be Nothing, so Dispose checks for Nothing before disposing it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lbTasks As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents SimpleButton11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton12 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CheckEdit5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chEmail As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents SplitterControl1 As DevExpress.XtraEditors.SplitterControl
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cbTaskAction As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnAttachDoc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtTaskReport As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl

    ''' <summary>
    ''' Neither reference has an initializer, so both stay Nothing until assigned.
    ''' </summary>
    Public myDad As frmBellerophon
    Public myMum As mySysMenu
    ''' <summary>
    ''' IDs and flags start at 0 or False and the public strings start empty, so 0 and an empty
    ''' string stand for not yet set.
    ''' </summary>
    Public taskID As Integer = 0
    Public assignTaskName As String = ""
    Public assignTaskID As String = ""
    Public assignStaffID As Integer = 0
    Public assignStaffName As String = ""
    Public taskEscalationStaffID As Integer = 0
    ''' <summary>
    ''' These Date fields have no initializer and hold the default Date value until assigned.
    ''' </summary>
    Public taskCompletionDate As Date
    Public taskStartDate As Date
    Public TaskHasChildren As Boolean = False
    Public TaskHasParents As Boolean = False
    Public parentTaskName As String = ""
    Public parentTaskID As Integer = 0
    Public parentTaskUniqueID As Integer = 0
    Public taskRoleName As String = ""
    Public taskRoleID As Integer = 0
    Public taskCustName As String = ""
    Public taskCustID As Integer = 0
    ''' <summary>
    ''' Unlike the public strings, these private fields start with the non-empty values "Customer"
    ''' and "enabled".
    ''' </summary>
    Dim taskType As String = "Customer"
    Dim searchStatus As String = "enabled"
    Public role As String = ""
    Public taskPriority As String = ""
    Public taskStatus As String = ""
    Public action As String = ""
    Dim currentFlowType As String = ""
    Public sysID As Integer = 0
    ''' <summary>
    ''' A single dialog is created per form instance during field initialisation, before the
    ''' constructor body runs.
    ''' </summary>
    Dim myDialog As New OpenFileDialog
    Dim docName As String = ""
    ''' <summary>
    ''' docID is a Long, while the other IDs here are Integers.
    ''' </summary>
    Dim docID As Long = 0
    Public anError As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call; during finalisation, managed
        ' components must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases so the form's own resources are released.
        MyBase.Dispose(disposing)
    End Sub

End Class
