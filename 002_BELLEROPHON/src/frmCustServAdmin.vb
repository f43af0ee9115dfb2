' Part of a DevExpress XtraForm that holds the controls for a job-status tab page (a grid plus
' add, delete and update buttons) and form-level state such as an OLE DB command, SQL text, two
' named data tables and loading flags. The constructor builds the controls, and Dispose releases
' the component container before the base form.
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustServAdmin
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container can be Nothing, so it is checked first; base disposal runs either way.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tPageJobStatus As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents grdJobStatus As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdViewJobStatus As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnAddStatus As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDelStatus As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdateStatus As DevExpress.XtraEditors.SimpleButton

    Dim iAloop As Integer
    Public MainForm As Form
    Dim myMain As frmBellerophon
    Public myDad As frmBellerophon
    Dim myNewSYSID As Long
    Dim bttnNo As String

    Dim myexec As New OleDbCommand
    Dim mySQLString As String
    Public myDeptID As Long
    Dim blnLoaded As Boolean = False
    Public myMum As frmCustServ

    Dim arrayUsers As New ArrayList
    Dim myDeptText As String = ""
    Dim blnLoading As Boolean = False

    ''' <summary>
    ''' Both tables start empty; only their names are set here.
    ''' </summary>
    Dim myTypeTable As New DataTable("Types")

    Dim mySubTable As New DataTable("Sub Types")

    Dim blnListLoading As Boolean = False
    Dim tableUsers As New DataTable

    Private globPriority As Long
    Private globSubItem As Long

    ''' <summary>
    ''' InitializeComponent runs first so the WithEvents controls exist before any other code uses
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
