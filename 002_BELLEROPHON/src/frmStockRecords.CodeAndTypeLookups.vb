' Fills the stock form's code and description labels and looks up single values by key: a stock
' type code, a stock type description and a cross-charge discount. UpdateCode reads one row with
' an ADODB recordset on myDad.myConnection and clears the labels before filling them. When
' frmDoc.linkID differs from iStockSYSCODE, it also resets the document grid. The three lookups
' each run a one-value query on myDad.myOleConnection.
Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form
    Private Sub UpdateCode(ByVal RecNo As Long)
        Dim R As New ADODB.Recordset
        Dim iCode As String
        Dim sSQL As String

        sSQL = "SELECT * FROM s3STOCKDESCRIPTION where sStockID=" & RecNo.ToString()

        R.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        ' Any failure here, such as no matching row or an unreadable field, is swallowed and the
        ' labels are left blank rather than showing the previous item. An error from R.Open above is not caught.
        Try
            lProductCode.Text = ""
            lShortDesc.Text = ""
            lShortDescBOM.Text = ""
            ' An empty recordset makes MoveFirst raise, so no row for RecNo leaves all three
            ' labels cleared.
            R.MoveFirst()
            iCode = Convert.ToString(R.Fields("sOURCODE").Value)
            lProductCode.Text = iCode
            lShortDesc.Text = Convert.ToString(R.Fields("sSHORTDESC").Value)
            lShortDescBOM.Text = Convert.ToString(R.Fields("sSHORTDESC").Value)

            ' The grid is reset with an empty filter and the tab retitled only when the document
            ' form is linked to a different record than iStockSYSCODE.
            If frmDoc.linkID <> iStockSYSCODE Then
                frmDoc.popDocGrid("")
                tpDocs.Text = "Stock Documents"

            End If

        Catch ex As Exception

        End Try
        R.Close()

    End Sub
    Private Function getKBBType(ByVal sysID As Long) As String
        Dim SQL As String = "SELECT TOP 1 sKBBTYPECODE from s3KBBTYPE where SYSID=" & sysID.ToString
        Dim myCommand As New OleDb.OleDbCommand
        myCommand.Connection = myDad.myOleConnection
        myCommand.CommandText = SQL
        Dim result As String
        Try
            ' A query error or uncastable value yields "X", while a missing row makes
            ' ExecuteScalar return Nothing, so callers can get Nothing.
            result = myCommand.ExecuteScalar
        Catch e As Exception
            result = "X"
        End Try
        Return result

    End Function
    Public Sub checkUser()
        ' Tab headers are shown only for the exact user id "tester" and hidden for everyone else.
        If myDad.UserId = "tester" Then
            XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.True
        Else
            XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.False
        End If


    End Sub
    Private Function getStockType(ByVal sysID As Long) As String
        Dim SQL As String = "SELECT TOP 1 sTYPEDESC from s3STOCKTYPES where SYSID=" & sysID.ToString
        Dim myCommand As New OleDb.OleDbCommand
        myCommand.Connection = myDad.myOleConnection
        myCommand.CommandText = SQL
        Dim result As String
        Try
            ' Unlike getKBBType, a failed query returns "no data".
            result = myCommand.ExecuteScalar
        Catch e As Exception
            result = "no data"
        End Try
        Return result

    End Function
    Private Function getDISC(ByVal dType As String) As String
        Dim myCommand As New OleDb.OleDbCommand
        Dim result As String = ""
        myCommand.Connection = myDad.myOleConnection
        myCommand.CommandText = "SELECT DISCOUNT from s3CROSSCHARGE where DIVISION=?"
        ' A Nothing division is sent as an empty string.
        myCommand.Parameters.AddWithValue("@DIVISION", If(dType, ""))
        ' There is no Try here, so any query error propagates to the caller.
        result = myCommand.ExecuteScalar
        Return result

    End Function

End Class
