' Declares the state of a Windows Forms window: two fields typed as the frmBellerophon form, a
' general form reference, grid and group values, and designer controls for capacity and parts text
' boxes, a three-column list and three buttons; with Option Strict Off, code in this file may use
' late binding and implicit narrowing conversions.
Option Strict Off

Imports s3GBCode

Partial Public Class frmManuCutSched
    Inherits System.Windows.Forms.Form

    Public mymum As frmBellerophon
    Public MainForm As System.Windows.Forms.Form
    Dim myGridRef As GRIDREF
    Dim GlobGroupName As String
    ''' <summary>
    ''' The group number is kept as a String, so any arithmetic on it relies on implicit conversion.
    ''' </summary>
    Dim GlobGroupNumber As String


#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' WithEvents lets event handlers bind to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbWeekCap As System.Windows.Forms.TextBox
    Friend WithEvents tbAvParts As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbDailyCap As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lvColorRank As System.Windows.Forms.ListView
    Friend WithEvents SYSID As System.Windows.Forms.ColumnHeader
    Friend WithEvents Colour As System.Windows.Forms.ColumnHeader
    Friend WithEvents Rank As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ilSmall As System.Windows.Forms.ImageList
    Friend WithEvents btEqCap As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btEqRank As System.Windows.Forms.Button
    Friend WithEvents btCalcParts As System.Windows.Forms.Button
    Friend WithEvents tbFri6Cap As System.Windows.Forms.TextBox
    Public myDad As frmBellerophon
    ''' <summary>
    ''' CurrentTb holds a reference to one text box object, not a copy of its text.
    ''' </summary>
    Dim CurrentTb As System.Windows.Forms.TextBox
    Dim myHighLight As Integer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
#End Region
End Class
