' Declares the customer service form's state fields with their starting values, a constructor that
' builds the form's controls, and a Dispose override that frees the component container before the
' base form cleans up.
Imports System.Data.OleDb
Imports DevExpress.XtraReports.UI


Partial Public Class frmCustServ
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Windows Form Designer generated code "
    Public blnAdmin As Boolean = False
    Dim blnDateClick As Boolean = False
    Dim arrayUserDepts As New ArrayList
    Dim myGivenOp As String = "="
    Dim myPriorityOp As String = "="
    Dim myStatusOp As String = "<>"
    Public DoNotIncludeSQLStr As String = ""
    Public bUserEnabled As Boolean = False
    Dim filterschanged As Boolean = False
    Private myExec As New OleDbCommand
    Dim bButtonPressed As Boolean = False
    Dim blnMaintLoad As Boolean = False
    Dim blnDisplay As Boolean = True
    Dim arrayComboFilter As New ArrayList
    Dim arrCust As New ArrayList
    Dim arrStaff As New ArrayList
    Dim arrStaffTo As New ArrayList
    ''' <summary>
    ''' These child forms are created along with each form instance, because VB runs field
    ''' initialisers before the constructor body.
    ''' </summary>
    Dim frmDoc As New frmDocumentStore
    Dim sLegacySearch As String = ""
    Dim sJobNoSearch As String = ""
    Dim sInfoSearch As String = ""
    Dim bInfoSearch As Boolean = False
    Dim bJobNoSearch As Boolean = False
    Dim bLegacySearch As Boolean = False

    Public sFilterString As String = ""
    Dim arrStatus As New ArrayList
    Dim arrPriority As New ArrayList

    Public frmJobsPage As New frmCustServJobs

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is released only on an explicit dispose and only if a container
        ' exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whatever the flag is, so the form's own resources are always
        ' released.
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
