' Holds small lookup-record structures, SQL helpers for the customer form, handlers for removing
' discount exclusions and relabelling the discount-copy buttons, and hover help for every control.
' UpdateData and DelData build UPDATE and DELETE text by joining their arguments and run it on
' myDad.myOleConnection. GetData runs its SELECT through ADO on myDad.myConnection instead. On
' load, ItterateControls walks the whole control tree and attaches DoHelp to every MouseHover, so
' hovering any control passes the form name, control name and control text to s3GBCode.ShowHelp.
Option Explicit On 

Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmCustomers
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Each structure pairs a SYSID key with one or two text columns of a lookup row.
    ''' </summary>
    Private Structure COUNTRYCODE
        Dim SYSID As Int64
        Dim CODE As String
    End Structure

    Private Structure CREDITCODE
        Dim SYSID As Int64
        Dim CODE As String
        Dim TERMS As String
    End Structure

    Private Structure CUSTTYPE
        Dim SYSID As Int64
        Dim CODE As String
        Dim DESCRIPTION As String
    End Structure

    Private Structure MANAGERCODE
        Dim SYSID As Int64
        Dim CODE As String
    End Structure

    Private Structure ORDTYPES
        Dim SYSID As Int64
        Dim DESC As String
    End Structure

    Private Structure OUTLET
        Dim SYSID As Int64
        Dim NAME As String
    End Structure

    Private Structure PRODTYPES
        Dim SYSID As Int64
        Dim DESC As String
    End Structure

    Private Structure RANGES
        Dim SYSID As Int64
        Dim RANGE As String
    End Structure

    Private Structure SOURCEMASTER
        Dim SYSID As Int64
        Dim SOURCENAME As String
    End Structure

    Private Structure SOURCEDETAIL
        Dim SYSID As Int64
        Dim SOURCENAME As String
    End Structure

    Private Structure STATUS
        Dim SYSID As Int64
        Dim DESC As String
    End Structure

    ''' <summary>
    ''' Arguments are pasted into the SQL verbatim, so text values must already carry their quotes:
    ''' UpdateData("T", "NAME", "'X'", "SYSID=5") runs UPDATE T SET NAME='X' WHERE SYSID=5.
    ''' ExecuteScalar's result is discarded.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        Dim cmdToExecute As OleDb.OleDbCommand = New OleDb.OleDbCommand
        With myDad
            cmdToExecute.CommandText = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere
            cmdToExecute.Connection = myDad.myOleConnection
            cmdToExecute.ExecuteScalar()
        End With
    End Sub

    ''' <summary>
    ''' The whole WHERE clause comes from the caller, so an empty myWhere produces invalid SQL
    ''' rather than an unfiltered delete.
    ''' </summary>
    Private Sub DelData(ByVal myTable As String, ByVal myWhere As String)
        Dim cmdToExecute As OleDb.OleDbCommand = New OleDb.OleDbCommand
        With myDad
            cmdToExecute.CommandText = "DELETE FROM " & myTable & " WHERE " & myWhere
            cmdToExecute.Connection = myDad.myOleConnection
            cmdToExecute.ExecuteScalar()
        End With
    End Sub

    ''' <summary>
    ''' The recordset uses a keyset cursor and is returned still open, leaving the caller to read
    ''' and close it.
    ''' </summary>
    Private Function GetData(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As Recordset
        Dim ssql As String
        Dim myRec As Recordset = New Recordset
        Dim cmdTemp As New OleDb.OleDbCommand
        With myDad
            ssql = "SELECT " & myField & " FROM " & myTable & " WHERE " & myWhere
            myRec.Open(ssql, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified, -1)
        End With
        Return myRec
    End Function

#End Region

    Private Sub btnRemoveExclusions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveExclusions.Click
        Dim myItem As ListViewItem
        If lviewExclusions.CheckedItems.Count > 0 Then
            ' Only a return value of 1 from the dialog counts as confirmation; any other value
            ' leaves the list and the table unchanged.
            If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Remove the ticked Excluded Product Types from the Discount?", "Please Confirm", False, False) = 1 Then
                For Each myItem In lviewExclusions.Items
                    If myItem.Checked Then
                        ' The third column holds the exclusion row's SYSID. It is parsed to Int64
                        ' and re-formatted with the invariant culture, so text "42" gives
                        ' SYSID=42, while non-numeric text throws before the delete runs.
                        DelData("s3CUSTOMERDISCOUNTSEXCLUSIONS", "SYSID=" & Int64.Parse(myItem.SubItems(2).Text).ToString(System.Globalization.CultureInfo.InvariantCulture))
                        ' The list item is removed only after its row is deleted, keeping the list
                        ' in step with the table.
                        myItem.Remove()
                    End If
                Next myItem
                s3GBCode.cMsgBoxOK("Ok", "The ticked Excluded Product Types were Removed.", "Complete", False, False)
            End If
        End If
    End Sub

    Private Sub chkboxReplace_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxReplace.Click
        ' The captions tell the user whether the copy buttons will replace the existing discount
        ' structure or add to it.
        If chkboxReplace.Checked Then
            btnCopyDiscToCust.Text = "Replace Discount Structure for Customer"
            btnCopyDiscToAll.Text = "Replace Discount Structure for Customer Type"
        Else
            btnCopyDiscToCust.Text = "Add Discount Structure to Customer"
            btnCopyDiscToAll.Text = "Add Discount Structure to Customer Type"
        End If
    End Sub

    Private Sub cboxCustTypeDisc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxCustTypeDisc.SelectedIndexChanged

    End Sub
    Private Sub cboxOrdType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxOrdType.SelectedIndexChanged
        ' Changing the selection only raises this flag; no data is touched here.
        bOrdTypeChange = True
    End Sub
    Private Sub cboxRange_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxRange.SelectedIndexChanged
        bRangeTypeChange = True
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFind.TextChanged

    End Sub

    Private Sub lblSYSID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSYSID.Click

    End Sub

    Private Sub txtMobile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMobile.TextChanged

    End Sub

    Private Sub txtDisc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDisc.TextChanged

    End Sub

    Private Sub pProdTypes_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pProdTypes.Paint

    End Sub

    Private Sub lviewProdTypes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewProdTypes.SelectedIndexChanged

    End Sub

    Private Sub chkboxReplace_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxReplace.CheckedChanged

    End Sub

    ''' <summary>
    ''' sender is late-bound, so a control without a Text property throws and falls back to "Help",
    ''' as does empty text.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myHelpName As String = ""
        Try
            myHelpName = sender.text
        Catch excpt As Exception
            myHelpName = "Help"
        End Try
        If myHelpName = "" Then myHelpName = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, myHelpName, Nothing)
    End Sub
    ''' <summary>
    ''' The walk is depth-first: a container's children get their handler before the container
    ''' itself. Calling it again on the same tree attaches a second DoHelp to every control.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim myCont As Control
        For Each myCont In ParentCont.Controls
            If myCont.Controls.Count > 0 Then
                ItterateControls(myCont)
            End If
            ' Errors are swallowed so one control that rejects the handler does not stop the rest
            ' of the walk.
            Try
                AddHandler myCont.MouseHover, AddressOf DoHelp
            Catch excpt As Exception

            End Try

        Next
    End Sub
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs once at load, so controls added after this point get no hover help.
        ItterateControls(Me)
    End Sub
End Class
