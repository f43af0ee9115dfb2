' Designer side of a DevExpress form that declares its controls, public fields for a
' frmBellerophon, a mySysMenu, a selected row index and a tab page, and disposes the components
' container on close.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmUserSecurity
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnRenameGroup As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl12 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl13 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl

    Public myDad As frmBellerophon
    Public myMum As mySysMenu
    ''' <summary>
    ''' Holds 0 until other code assigns a row.
    ''' </summary>
    Public mySelRow As Integer = 0
    Public myCurTab As DevExpress.XtraTab.XtraTabPage

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the explicit disposing path frees components, and it skips the call when no
        ' container was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
