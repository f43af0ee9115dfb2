' Declares the fields of a Windows Forms form: two public references of type frmBellerophon, the
' private GBpoLineID string, a designer component container, and the buttons, text boxes, labels,
' list view, column headers, tab control, date picker and panel it holds.
Imports System.Windows.forms
Imports System.drawing

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.text


Partial Public Class frmGoodsIn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public, so code outside the form can assign it; until then it is Nothing, and any member
    ''' reached through it throws a NullReferenceException.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' WithEvents lets a method with a Handles clause naming this field receive the control's
    ''' events, and assigning a new control to the field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents btDate As System.Windows.Forms.Button
    Friend WithEvents btRecBy As System.Windows.Forms.Button
    Friend WithEvents tbRecbySYSID As System.Windows.Forms.TextBox
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tbRELPOSYSID As System.Windows.Forms.TextBox
    Friend WithEvents btRelPo As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tcNotes As System.Windows.Forms.TabControl
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lvUpdate As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tbDispNoteNo As System.Windows.Forms.TextBox
    Friend WithEvents tbSupName As System.Windows.Forms.TextBox
    Friend WithEvents tbGRNID As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tbQTYREC As System.Windows.Forms.TextBox
    Friend WithEvents tbQTY As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents tbSupCode As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Same type as myDad but a separate field, so setting one leaves the other as Nothing.
    ''' </summary>
    Public mymum As frmBellerophon

    ''' <summary>
    ''' Dim at class level makes this field Private to the form; it starts as Nothing rather than
    ''' holding any text.
    ''' </summary>
    Dim GBpoLineID As String

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnUpdateNote As System.Windows.Forms.Button
    Friend WithEvents btnDelItem As System.Windows.Forms.Button
    Friend WithEvents btnNewPO As System.Windows.Forms.Button
    Friend WithEvents btAddPo As System.Windows.Forms.Button
    Friend WithEvents btSupFind As System.Windows.Forms.Button
    Friend WithEvents tbRelPo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbDISPNOTESYSID As System.Windows.Forms.TextBox
    Friend WithEvents tbSUPSYSID As System.Windows.Forms.TextBox
    Friend WithEvents pMain As System.Windows.Forms.Panel
End Class
