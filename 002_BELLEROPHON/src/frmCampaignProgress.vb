''' <summary>
''' The Campaign Progress tab of frmCampaigns: for the campaign chosen on the new-campaign page,
''' how many customers stand at each status of each of its tasks.
''' </summary>
Public Class frmCampaignProgress
    Public myDad As frmBellerophon
    Public myCampaignMain As frmCampaigns

    ''' <summary>
    ''' Counts the campaign's task assignments by task and status.
    ''' </summary>
    Public Sub campaignTasks(ByVal campID As Integer)
        Dim sSQL As String = "SELECT agTASKADMIN.sTaskName AS [Task], agTASKASSIGN.sStatus AS [Status], COUNT(agTASKASSIGN.sysTaskAssign) AS [Customers]"
        sSQL &= " FROM agTASKASSIGN INNER JOIN agTASKADMIN ON agTASKASSIGN.sysTaskAdmin = agTASKADMIN.sysTaskAdmin"
        sSQL &= " WHERE agTASKASSIGN.iCampaignID = ? GROUP BY agTASKADMIN.sTaskName, agTASKASSIGN.sStatus"
        sSQL &= " ORDER BY agTASKADMIN.sTaskName, agTASKASSIGN.sStatus"
        Try
            Dim myDA As New OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
            myDA.SelectCommand.Parameters.AddWithValue("?", campID)
            Dim myDT As New DataTable("Progress")
            myDA.Fill(myDT)
            grdProgress.DataSource = myDT
            Dim iTotal As Integer = 0
            For Each myRow As DataRow In myDT.Rows
                iTotal += CInt(myRow("Customers"))
            Next
            lblProgress.Text = "Task assignments in this campaign: " & iTotal.ToString
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error getting the Campaign Progress.", "Error", False, False)
        End Try
    End Sub
End Class
