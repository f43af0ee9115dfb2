Imports DevExpress.XtraScheduler 'must have added DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Drawing 'must have added DevExpress.XtraScheduler.Drawing and CoreDrawing
Imports DevExpress.XtraScheduler.Services 'must have added DevExpress.Data.v9.1
Imports DevExpress.XtraGauges.Core.Base
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports System.Data.OleDb
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmHRCalendar
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is True, which means the call came through
        ' Dispose and not the finalizer. components stays Nothing when the designer added no
        ' non-visual components, hence the check.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call sits outside the If, so it runs when disposing is True and when it is
        ' False.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    ''' <summary>
    ''' Fields declared with Dim at class level are Private. Unlike the Friend controls, other forms
    ''' cannot reach them.
    ''' </summary>
    Dim mySQLString As String

    ''' <summary>
    ''' These Public fields are Nothing until something assigns them. Code that reads them must not
    ''' run before that.
    ''' </summary>
    Public myDad As frmBellerophon
    Public myMum As frmHRStaff

    Dim iAloop As Integer
    Friend WithEvents comboStaff As DevExpress.XtraEditors.ComboBoxEdit

    ''' <summary>
    ''' These two have no As clause, so they are typed Object and every use is late-bound. This only
    ''' compiles while Option Strict is Off, and type errors on them surface at run time.
    ''' </summary>
    Dim myStart
    Dim WeeksInIt
    Dim sExec As String

#Region "Procedures"

#End Region

#Region "Functions"

#End Region

End Class
