' Tracks one highlighted list entry in the shared myGlobalBox field and looks up order details
' over myDad.myOleConnection. Both lookups turn a comma-separated order list into positional OleDb
' parameters through AddInParameters.
Imports System.Data.OleDb

Partial Public Class frmWorktops
    Inherits System.Windows.Forms.Form

    Private Sub myListRightClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If myGlobalBox Is Nothing Then

        Else
            Try
                ' Reverts the previous entry's highlight; errors are ignored so a removed box
                ' cannot block the new selection.
                myGlobalBox.Parent.Controls.Find("LL", True)(0).BackColor = Color.White
            Catch ex As Exception
            End Try


        End If

        myGlobalBox = sender
        sender.parent.controls.find("LL", True).item(0).backcolor = Color.SkyBlue
    End Sub

    Private Function GetEarlyDate(ByVal sSONOS As String) As String
        Dim com As New OleDbCommand
        Dim o As String
        ' Style 3 gives dd/mm/yy, and ordering by the raw date returns the earliest matching
        ' order, or Nothing if none match.
        Dim sql = "SELECT TOP 1 CONVERT(char(8),sACTDATE,3) from s3ORDERINFO where sORDERID IN (" & AddInParameters(com, sSONOS) & ") ORDER BY sACTDATE"
        com.Connection = myDad.myOleConnection
        com.CommandText = sql
        o = com.ExecuteScalar

        Return o

    End Function

    Private Function GetOrderType(ByVal sSONOS As String) As String
        Dim com As New OleDbCommand
        Dim sql = "SELECT  TOP 1 s3ORDERTYPELEVEL3.lDESC FROM  s3ORDERTYPE INNER JOIN s3ORDERTYPELEVEL3 ON s3ORDERTYPE.sLEVEL3 = s3ORDERTYPELEVEL3.SYSID WHERE s3ORDERTYPE.sORDID IN(" & AddInParameters(com, sSONOS) & ") ORDER BY lDESC DESC"
        com.Connection = myDad.myOleConnection

        com.CommandText = sql
        Dim o As String = com.ExecuteScalar


        Return o

    End Function

    Private Function AddInParameters(ByVal com As OleDbCommand, ByVal sList As String) As String
        Dim marks As New System.Collections.Generic.List(Of String)
        For Each sPart As String In sList.Split(","c)
            Dim sVal As String = sPart.Trim()
            If sVal.Length >= 2 AndAlso sVal.StartsWith("'") AndAlso sVal.EndsWith("'") Then
                ' Strips outer quotes and unescapes doubled ones, so 'B''2' becomes B'2; OleDb
                ' binds each ? by position, in list order.
                sVal = sVal.Substring(1, sVal.Length - 2).Replace("''", "'")
            End If
            com.Parameters.AddWithValue("?", sVal)
            marks.Add("?")
        Next
        Return String.Join(",", marks)
    End Function
End Class
