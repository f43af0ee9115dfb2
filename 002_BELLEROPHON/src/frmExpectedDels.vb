' Declares the fields of a Windows Forms form: two public references typed as the frmBellerophon
' form, a general Form reference, private dates and a TreeView slot, and designer controls with
' one panel per weekday from Monday to Sunday, plus labels, a text box, a tree view and back and
' forward buttons.
Imports BELLEROPHON.GlobalSub
Imports gssGlobals.gssGlobalSubs
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting


Partial Public Class frmExpectedDels
    Inherits System.Windows.Forms.Form

#Region " Form Level Variables"

    ''' <summary>
    ''' Public, so any caller can assign it; mymum, further down, has the same type.
    ''' </summary>
    Public myDad As BELLEROPHON.frmBellerophon
    Public MainForm As System.Windows.Forms.Form
    ''' <summary>
    ''' These three DateTime fields start as DateTime's default value until assigned.
    ''' </summary>
    Private myStartDate As DateTime
    Private myDefDate As DateTime
    ''' <summary>
    ''' Typed as TreeView, the same type as tvMon below.
    ''' </summary>
    Private myCurTreeView As TreeView
    Private mySelDate As DateTime

#End Region

#Region " Windows Form Designer generated code "

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents pSched As System.Windows.Forms.Panel
    Friend WithEvents pLeft As System.Windows.Forms.Panel
    Friend WithEvents pSun As System.Windows.Forms.Panel
    Friend WithEvents pSat As System.Windows.Forms.Panel
    Friend WithEvents pFri As System.Windows.Forms.Panel
    Friend WithEvents pThu As System.Windows.Forms.Panel
    Friend WithEvents pWed As System.Windows.Forms.Panel
    Friend WithEvents pTue As System.Windows.Forms.Panel
    Friend WithEvents pMon As System.Windows.Forms.Panel
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSelDay As System.Windows.Forms.TextBox
    Friend WithEvents pMonTop As System.Windows.Forms.Panel
    Friend WithEvents tvMon As System.Windows.Forms.TreeView
    Friend WithEvents lblMon As System.Windows.Forms.Label
    Friend WithEvents lblMonDate As System.Windows.Forms.Label
    Friend WithEvents pTueTop As System.Windows.Forms.Panel
    Friend WithEvents lblTueDate As System.Windows.Forms.Label
    Friend WithEvents lblTue As System.Windows.Forms.Label
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnForward As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents lblSunDate As System.Windows.Forms.Label
    Friend WithEvents lblSun As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Sits among the designer controls but, unlike them, is Public and has no WithEvents.
    ''' </summary>
    Public mymum As BELLEROPHON.frmBellerophon
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel

#End Region

End Class
