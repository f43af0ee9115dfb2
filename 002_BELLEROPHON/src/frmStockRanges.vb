' Designer-side part of the stock ranges form: it disposes the component container, declares the
' popup menu items, and holds links to related forms plus shared state fields (update SQL, flags,
' a command, a row, integer handles) used by the rest of the class, with the constructor building
' the controls through InitializeComponent.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmStockRanges
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base disposal sits in Finally, so it still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chCheckAll As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents PopupMenu3 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents btPopupPrintLabel As DevExpress.XtraBars.BarButtonItem

    Public myDad As BELLEROPHON.frmBellerophon
    Public frmStock As BELLEROPHON.frmStockRecordsNew
    Public frmColours As BELLEROPHON.frmStockColours
    Dim stockValRows As Integer = 0
    Public currStockID As Integer = 0
    Dim mysRCID As String
    Dim updateSQL As String = ""
    Dim bUpdate As Boolean = False
    Public bUpdateMade As Boolean = False

    Dim myCMD As New OleDb.OleDbCommand
    Dim myROW As DataRow
    ''' <summary>
    ''' Created along with the form, so each frmStockRanges owns one frmStockVals from construction
    ''' onward.
    ''' </summary>
    Dim f As New frmStockVals

    ''' <summary>
    ''' Handle fields start at -1 rather than 0, so a stored 0 stays distinct from the unset start
    ''' value.
    ''' </summary>
    Dim rangesHandle As Integer = -1
    Dim currRangesHandle As Integer = -1
    Dim suppInfoHandle As Integer = -1
    Dim suppHandle As Integer = -1
    Dim rangeID As Integer = 0
    Dim bLoading As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
