' Declares part of a ribbon form: public fields hold the signed-in user's details and references
' to other forms, navigation and picture controls are declared WithEvents, and disposal releases
' the component container. Option Strict Off permits late binding and implicit narrowing
' conversions throughout this file.
Option Strict Off

Imports System.Windows
Imports System.Security.Cryptography
Imports System.Threading
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGauges.Base
Imports DevExpress.XtraGauges.Win
Imports DevExpress.XtraGauges.Win.Gauges.Linear
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraGauges.Core.Model
Imports DevExpress.XtraGauges.Core.Drawing
Imports DevExpress.XtraGauges.Core.Base
Imports System.Speech.Synthesis
Imports System.Data.OleDb
Imports DevExpress.XtraBars.Ribbon

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBellerophon
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm
    ''' <summary>
    ''' None of these fields has an initializer, so numbers start at zero and strings and references
    ''' at Nothing until assigned.
    ''' </summary>
    Public SecClear As Integer
    Public UserDept As String
    Public UserDeptID As Long
    Public UserId As Long
    Public UserPass As String
    Public UserName As String
    Public mLastMessage As Long
    Public bLeftBar As Boolean
    Public bRightBar As Boolean
    ''' <summary>
    ''' Declared As Object, so with Option Strict Off its members bind at run time and a missing
    ''' member fails only when called.
    ''' </summary>
    Public currentForm As Object
    Public myUserIntMenu As myUserMenu
    Public myBrotherSched As frmITSched
    Public myBrother As frmHelpdesk
    Public myBrotherFactOrd As frmFactOrders2
    Public myBrotherSF As frmFactOrders2SF
    Public myBrotherCustServ As frmCustServLog
    Public myBrotherCustServSched As frmCustServSched
    Public JumpJobNo As Integer
    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these items, and assigning a new instance moves
    ''' those handlers to it.
    ''' </summary>
    Friend WithEvents nbiQualityControl As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiStockBookInOut As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiStockCustBlock As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiCRMCampaign As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiStockTexture As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiPOInv As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents picHD As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents picCRM As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents nbiProcessPlan As DevExpress.XtraNavBar.NavBarItem
#Region " Windows Form Designer generated code "

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, and the Nothing check
        ' guards a form that registered no components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the form's own resources are freed even without a
        ' container.
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
