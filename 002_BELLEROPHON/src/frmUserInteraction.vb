''' <summary>
''' My User Interaction: the messages other users have sent to the logged-in user, newest first.
''' The main form and the user menu host it in a tab. Clicking a message shows it and marks it
''' read; Delete removes it.
''' </summary>
Public Class frmUserInteraction
    Public myDad As frmBellerophon
    Public myMum As frmBellerophon

    Public Sub frmStart()
        GetMessages()
    End Sub

    ''' <summary>
    ''' Messages from the "system" user belong to the system alerts screen and are left out.
    ''' </summary>
    Private Sub GetMessages()
        Dim sSQL As String = "SELECT s3USERMESSAGES.SYSID AS [ID], s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS [From], "
        sSQL &= "s3USERMESSAGES.mDate AS [Sent Date], s3USERMESSAGES.MESSAGE AS [Message] FROM s3USERMESSAGES "
        sSQL &= "INNER JOIN s3STAFF ON s3USERMESSAGES.USERSENTID = s3STAFF.USERid INNER JOIN s3USER ON s3USERMESSAGES.USERSENTID = s3USER.SYSID "
        sSQL &= "WHERE s3USERMESSAGES.SENTTO = ? AND s3USER.USERNAME <> 'system' ORDER BY s3USERMESSAGES.SYSID DESC"
        Try
            Dim myDA As New OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
            myDA.SelectCommand.Parameters.AddWithValue("?", myDad.UserId)
            Dim myDT As New DataTable("Msgs")
            myDA.Fill(myDT)
            grdMessages.DataSource = myDT
            If grdMessages.Columns.Contains("ID") Then grdMessages.Columns("ID").Visible = False
            lblTitle.Text = "Messages from other users (" & myDT.Rows.Count.ToString & ")"
            txtMessage.Text = ""
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error getting your Messages.", "Error", False, False)
        End Try
    End Sub

    Private Sub RunCommand(ByVal sSQL As String, ByVal ParamArray myValues() As Object)
        Dim myCommand As New OleDb.OleDbCommand(sSQL, myDad.myOleConnection)
        For Each myValue As Object In myValues
            myCommand.Parameters.AddWithValue("?", myValue)
        Next
        myCommand.ExecuteNonQuery()
    End Sub

    Private Sub grdMessages_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdMessages.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Dim myRow As DataRowView = CType(grdMessages.Rows(e.RowIndex).DataBoundItem, DataRowView)
        txtMessage.Text = myRow("Message").ToString
        Try
            RunCommand("UPDATE s3USERMESSAGES SET bREAD = ? WHERE SYSID = ?", True, myRow("ID"))
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error marking the Message as read.", "Error", False, False)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If grdMessages.CurrentRow Is Nothing Then
            cMsgBoxOK("Ok", "You must Select a Message first.", "Nothing Selected", False, False)
        ElseIf cMsgBox("Yes", "No", "Delete the selected Message?", "Delete Message", False, False) = 1 Then
            Try
                RunCommand("DELETE FROM s3USERMESSAGES WHERE SYSID = ?", CType(grdMessages.CurrentRow.DataBoundItem, DataRowView)("ID"))
            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error deleting the Message.", "Error", False, False)
            End Try
            GetMessages()
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        GetMessages()
    End Sub

    ''' <summary>
    ''' Closing the tab lets the navigation link and the status-bar messages open the screen again.
    ''' </summary>
    Private Sub frmUserInteraction_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myMum.bMyUserInt = False
            myMum.bMyInteract = False
        Catch ex As Exception
        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try
    End Sub
End Class
