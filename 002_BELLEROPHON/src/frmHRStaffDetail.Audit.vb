' Stamps the current staff row with the logged-in user's full name and the current time, and
' records when an edited field changes.
Imports System.Data.OleDb

Partial Public Class frmHRStaffDetail

    Private Sub Audit()
        Dim myAudit As String
        ' Appending "" gives a String even when the lookup returns Nothing.
        Dim myLoggedBy As String = GetDataField("s3STAFF", "FORENAME + ' ' + SURNAME AS [Name]", "USERID=" & myDad.UserId.ToString) & ""
        myAudit = "UPDATE agHRSTAFFDETAIL SET " & _
            "sLOGGEDBY = ?" & _
            ", dLASTUPDATE='" & _
                Format(Now(), "MM/dd/yyyy HH:mm:ss") & _
            "' WHERE sSTAFFID=?"

        myExec.CommandText = myAudit
        myExec.Connection = myDad.myOleConnection
        myExec.Parameters.Clear()
        ' OleDb binds ? placeholders by position, so logged-by must be added before the staff ID.
        myExec.Parameters.AddWithValue("@LoggedBy", myLoggedBy)
        myExec.Parameters.AddWithValue("@StaffID", myStaffID.ToString)
        myExec.ExecuteNonQuery()
        myExec.Parameters.Clear()
    End Sub

    Private Sub EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        blnTxtChanged = True
    End Sub

End Class
