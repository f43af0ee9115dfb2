' Looks up stock details for the form through the connections held by myDad. UpdateCode uses the
' ADODB connection to fill three labels, and the other three functions each run one OLE DB scalar
' query. UpdateCode and the two type lookups swallow failures, leaving the labels empty or
' returning a fallback string, while getDISC lets errors reach its caller.
Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

    Private Sub UpdateCode(ByVal RecNo As Long)
        Dim rsCode As New ADODB.Recordset
        Dim tQuery As String


        ' Only the first row of the result is read, matched on sStockID equal to RecNo.
        tQuery = "SELECT * FROM s3STOCKDESCRIPTION where sStockID=" + RecNo.ToString
        rsCode.Open(tQuery, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Try
            ' The labels are cleared first; if no row matches, MoveFirst throws and is caught,
            ' so the labels stay empty.
            lProductCode.Text = ""
            lShortDesc.Text = ""
            lShortDescBOM.Text = ""
            rsCode.MoveFirst()


            lProductCode.Text = Convert.ToString(rsCode.Fields("sOURCODE").Value)
            lShortDesc.Text = Convert.ToString(rsCode.Fields("sSHORTDESC").Value)

            ' Both description labels show the same sSHORTDESC field.
            lShortDescBOM.Text = Convert.ToString(rsCode.Fields("sSHORTDESC").Value)
        Catch ex As Exception

        End Try
        ' Close runs whether or not a row was found.
        rsCode.Close()

    End Sub
    Private Function getKBBType(ByVal sysID As Long) As String
        Dim cmdGetStockType As New OleDb.OleDbCommand
        Dim strQbe As String
        Dim retVal As String
        strQbe = "SELECT TOP 1 sKBBTYPECODE from s3KBBTYPE where SYSID=" + sysID.ToString
        cmdGetStockType.Connection = myDad.myOleConnection

        cmdGetStockType.CommandText = strQbe

        Try
            ' If no row matches, ExecuteScalar returns Nothing, so the function returns Nothing
            ' rather than "X"; "X" comes only when the query or its conversion to String throws.
            retVal = cmdGetStockType.ExecuteScalar
        Catch ex As Exception
            retVal = "X"
        End Try

        Return retVal
    End Function
    Private Function getStockType(ByVal sysID As Long) As String
        Dim cmdGetStockType As New OleDb.OleDbCommand
        Dim strQbe As String
        Dim retVal As String
        strQbe = "SELECT TOP 1 sTYPEDESC from s3STOCKTYPES where SYSID=" + sysID.ToString
        cmdGetStockType.Connection = myDad.myOleConnection

        cmdGetStockType.CommandText = strQbe

        Try
            ' As in getKBBType, a missing row gives Nothing, and "no data" comes only from an
            ' exception.
            retVal = cmdGetStockType.ExecuteScalar
        Catch ex As Exception
            retVal = "no data"
        End Try

        Return retVal
    End Function
    Private Function getDISC(ByVal dType As String) As String
        Dim cmdGetDisc As New OleDb.OleDbCommand
        Dim fetch As String = ""
        cmdGetDisc.Connection = myDad.myOleConnection
        cmdGetDisc.CommandText = "SELECT DISCOUNT from s3CROSSCHARGE where DIVISION=?"
        ' A Nothing division is sent as an empty string.
        cmdGetDisc.Parameters.AddWithValue("?", If(dType, ""))
        ' There is no Try here, so a failed query or conversion propagates to the caller.
        fetch = cmdGetDisc.ExecuteScalar
        Return fetch
    End Function
End Class
