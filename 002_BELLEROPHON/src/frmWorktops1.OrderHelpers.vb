' Holds the worktop form's helpers for highlighting the right-clicked list row and for reading
' order and batch data through the OleDb and ADODB connections kept on myDad. GetEarlyDate and
' GetOrderType take a comma-separated list of order IDs and pass it to AddInParameters, which
' appends one positional parameter per ID to the same command that later runs the SQL. IsForBatch
' checks for a matching batch row that is not yet done.
Partial Public Class frmWorktops1
    Inherits System.Windows.Forms.Form

    Private Sub myListRightClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' myGlobalBox keeps the previously right-clicked control, so its "LL" sibling is reset to
        ' white first; any failure while doing so is ignored.
        If Not myGlobalBox Is Nothing Then
            Try
                myGlobalBox.Parent.Controls.Find("LL", True)(0).BackColor = Color.White
            Catch ex As Exception

            End Try
        End If

        myGlobalBox = sender
        sender.parent.controls.find("LL", True)(0).backcolor = Color.SkyBlue
    End Sub

    Private Function GetEarlyDate(ByVal sSONOS As String) As String
        Dim sql As String
        'hmm return earliest date in case one has been updated on all
        Dim myC As New OleDb.OleDbCommand
        ' CONVERT style 3 formats the date as dd/mm/yy. Ordering by sACTDATE with TOP 1 gives the
        ' earliest non-null date, and ExecuteScalar yields Nothing when no row matches.
        sql = "SELECT TOP 1 CONVERT(char(8),sACTDATE,3) from s3ORDERINFO where sORDERID IN (" & AddInParameters(myC, sSONOS) & ") AND (sACTDATE IS NOT NULL) ORDER BY sACTDATE"

        myC.Connection = myDad.myOleConnection
        myC.CommandText = sql

        Dim sDate As String
        sDate = myC.ExecuteScalar 'this is how you obtain a single value ;)

        Return sDate
    End Function
    Private Function GetOrderType(ByVal sSONOS As String) As String

        Dim myC As New OleDb.OleDbCommand
        ' Descending order on lDESC returns the alphabetically last level-3 description among the
        ' listed orders.
        Dim sqlFull As String = "SELECT  TOP 1 s3ORDERTYPELEVEL3.lDESC FROM  s3ORDERTYPE INNER JOIN s3ORDERTYPELEVEL3 ON s3ORDERTYPE.sLEVEL3 = s3ORDERTYPELEVEL3.SYSID WHERE s3ORDERTYPE.sORDID IN(" & AddInParameters(myC, sSONOS) & ") ORDER BY lDESC DESC"


        myC.Connection = myDad.myOleConnection
        myC.CommandText = sqlFull

        Dim sval As String
        sval = myC.ExecuteScalar 'this is how you obtain a single value ;)
        Return sval
    End Function
    ''' <summary>
    ''' For "'A1', 'B''2'" this adds the parameters A1 and B'2 and returns "?,?". An empty or
    ''' Nothing list adds one empty-string parameter.
    ''' </summary>
    Private Function AddInParameters(ByVal myC As OleDb.OleDbCommand, ByVal sList As String) As String
        Dim parts() As String = If(sList, "").Split(","c)
        Dim marks(parts.Length - 1) As String
        For i As Integer = 0 To parts.Length - 1
            Dim s As String = parts(i).Trim()
            If s.Length >= 2 AndAlso s.StartsWith("'") AndAlso s.EndsWith("'") Then
                s = s.Substring(1, s.Length - 2).Replace("''", "'")
            End If
            myC.Parameters.AddWithValue("?", s)
            marks(i) = "?"
        Next
        Return String.Join(",", marks)
    End Function
    Private Function IsForBatch(ByVal myOffCutID As String, ByVal myBatchNo As String) As Boolean
        IsForBatch = False
        Dim myAPP As New ADODB.Recordset
        Dim sSQL As String = ""
        sSQL = "SELECT * FROM s3WORKTOPBATCH WHERE wOFF=? AND wBATCH=? AND wDONE='False'"
        Dim myCmd As New ADODB.Command
        myCmd.ActiveConnection = myDad.myConnection
        myCmd.CommandText = sSQL
        ' Math.Max keeps the declared size at 1 or more when an ID is empty.
        myCmd.Parameters.Append(myCmd.CreateParameter("wOFF", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(myOffCutID)), myOffCutID))
        myCmd.Parameters.Append(myCmd.CreateParameter("wBATCH", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(myBatchNo)), myBatchNo))
        ' A keyset cursor makes RecordCount report the actual row count instead of -1.
        myAPP.Open(myCmd, , ADODB.CursorTypeEnum.adOpenKeyset)
        If myAPP.RecordCount > 0 Then IsForBatch = True
        myAPP.Close()
    End Function

End Class
