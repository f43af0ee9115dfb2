' Handles report-group actions on the report store form and holds routines that move helpdesk job
' data between tables. Group actions read the focused row of gvReportGroups, act on ticked rows of
' gvRepsInGroup, and refresh that grid through PopReportsInGroup. The helpdesk copy walks each
' s3ithelpdesk row through an ADODB recordset and looks up related values with OleDb commands on
' myDad.myOleConnection. For each source job it writes an agHELPDESKJOBINFO row and then an
' aghelpdeskjobs row that points to it. GetNewCustServSeed supplies each copied job's number, and
' setCloseDates fills close dates for status 3 jobs from their last date.
Imports System.Data.OleDb
Imports ADODB
Imports Microsoft.Win32


Partial Public Class frmReportStore1
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Report Group Events"

    ''' <summary>
    ''' Removes each ticked report from the focused group after confirmation. It deletes both the
    ''' agREPORTSTOREREPORTS row and the agREPORTSTOREUSERREPS rows that match the report's ID, then
    ''' reloads the group's list so the removed rows leave the grid.
    ''' </summary>
    Private Sub btnDeleteRepsFromGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteRepsFromGroup.Click
        Dim intReportCount, intMaxReport As Integer
        Dim i As Boolean

        ' A negative handle means no data row is focused, so there would be no group ID to reload
        ' with afterwards.
        If gvReportGroups.FocusedRowHandle < 0 Then
            Exit Sub
        End If

        ' The first button returns 1, so i is True only when Yes is chosen.
        i = s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to remove the ticked reports from the report group?", "Please Confirm", False, False) = 1
        If i Then
            ' The row count is taken once. The grid is not reloaded until every delete has run, so
            ' row indexes keep pointing at the same reports throughout the loop.
            intMaxReport = gvRepsInGroup.RowCount - 1
            For intReportCount = 0 To intMaxReport
                If gvRepsInGroup.GetRowCellValue(intReportCount, "Tick") = True Then
                    DeleteData("agREPORTSTOREREPORTS", "SYSREPORTSTOREREPORTS=" & gvRepsInGroup.GetRowCellValue(intReportCount, "ID").ToString, myDad)
                    DeleteData("agREPORTSTOREUSERREPS", "SYSREPORTSTOREREPORTS=" & gvRepsInGroup.GetRowCellValue(intReportCount, "ID").ToString, myDad)
                End If
            Next
            ' Reloads using the group that is still focused, so the list shows what is left in
            ' that group.
            PopReportsInGroup(gvReportGroups.GetRowCellValue(gvReportGroups.FocusedRowHandle, "ID").ToString)
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the report list whenever the group tab is shown, but only when a group row is
    ''' focused and so has an ID to load.
    ''' </summary>
    Private Sub xtcReports_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles xtcReports.SelectedPageChanged
        If e.Page Is xtpRepGroups Then
            If gvReportGroups.FocusedRowHandle >= 0 Then
                PopReportsInGroup(gvReportGroups.GetRowCellValue(gvReportGroups.FocusedRowHandle, "ID").ToString)
            End If
        End If
    End Sub

    Private Sub btnCreateGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnCreateGroup.KeyDown
        ' Enter on the focused button runs CreateGroup directly.
        If e.KeyCode = Keys.Enter Then
            CreateGroup()
        End If
    End Sub

    Private Sub btnRenameGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnRenameGroup.KeyDown
        ' Enter on the focused button runs RenameGroup directly.
        If e.KeyCode = Keys.Enter Then
            RenameGroup()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Copies DLASTDATE into DCLOSEDATE for every status 3 job. It builds one batch of UPDATE
    ''' statements while reading, then runs the whole batch in a single call.
    ''' </summary>
    Private Sub setCloseDates()
        Dim loadSysJobDetails As New System.Data.OleDb.OleDbCommand("SELECT * FROM AGHELPDESKJOBS WHERE ISTATUS = 3", myDad.myOleConnection)
        Dim loadSysJobDetailsReader As OleDb.OleDbDataReader

        loadSysJobDetailsReader = loadSysJobDetails.ExecuteReader
        Dim mySQL As String = ""

        While loadSysJobDetailsReader.Read

            ' Each row adds one statement ending in a semicolon. For example, job 12 with a last
            ' date adds an UPDATE that sets DCLOSEDATE to that date, written in cnstDTBINFORMAT,
            ' where SYSHELPDESKJOBS = 12.
            mySQL = mySQL & "UPDATE AGHELPDESKJOBS SET DCLOSEDATE = '" & Format((loadSysJobDetailsReader.Item("DLASTDATE")), cnstDTBINFORMAT) & "' WHERE SYSHELPDESKJOBS = " & loadSysJobDetailsReader.Item("SYSHELPDESKJOBS") & ";"

        End While
        Try
            ' The reader must be closed before the same command and connection can run the batch.
            loadSysJobDetailsReader.Close()
            loadSysJobDetails.CommandText = mySQL
            loadSysJobDetails.ExecuteScalar()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "Error creating close dates.", "Error", True, True)
            ' The full exception text goes to the clipboard so it can be pasted elsewhere; the
            ' message box only gives a short notice.
            Clipboard.SetText(ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Copies every s3ithelpdesk job into aghelpdeskjobs. It maps source codes to the new priority
    ''' and status values, and it creates the job info row each job refers to.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Cursor.Current = Cursors.WaitCursor
        Dim newSeedCommand As New OleDb.OleDbCommand
        Dim SySJobRecordSet As New ADODB.Recordset
        Dim strSQL As String = "select * from s3ithelpdesk"
        Dim newJobSeed As Integer

        SySJobRecordSet.ActiveConnection = myDad.myConnection

        SySJobRecordSet.Open(strSQL)
        Try
        ' MoveFirst is only called when the recordset has rows, since an empty recordset is
        ' already at EOF.
        If Not SySJobRecordSet.EOF Then SySJobRecordSet.MoveFirst()


        Do While Not SySJobRecordSet.EOF

            Dim newSeedCommand2 As New OleDb.OleDbCommand
            'insert into aghelpdeskjobs
            Dim sqlString As String = "insert into aghelpdeskjobs (SYSHELPDESKJOBS, iJOBNO, iASSIGNEDTO, iREQUESTFROM, dESTCOMPDATE, iPRIORITY, dDATE, dTIME, iJOBINFOID, iDEPTID, sLOGGEDBY, sNOTES, iSTATUS, "
            sqlString = sqlString & "dLASTDATE, dLASTTIME, sREQTYPE, dREMINDDATE, bREMIND, bREMINDERSENT, LEGACYJOBNO "
            sqlString = sqlString & " ) values ( '"

            ' Each copied job gets a new key from GetNewSeed and a new job number from
            ' GetNewCustServSeed.
            sqlString = sqlString & GetNewSeed(myDad).ToString & "', '"
            newJobSeed = GetNewCustServSeed().ToString
            sqlString = sqlString & newJobSeed.ToString & "', '"


            sqlString = sqlString & SySJobRecordSet.Fields("hGIVENTO").Value.ToString & "', '"
            Dim sqlString2 As String = ""
            Dim checkCmd As New OleDb.OleDbCommand
            checkCmd.Connection = myDad.myOleConnection
            checkCmd.CommandText = sqlString2
            Dim deptSeedCheck As Integer
            Try
                deptSeedCheck = checkCmd.ExecuteScalar
            Catch ex As Exception

            End Try

            sqlString = sqlString & SySJobRecordSet.Fields("hREQUESTFROM").Value.ToString & "', '"

            sqlString = sqlString & Format(SySJobRecordSet.Fields("hESTJOBTIME").Value, "MM/dd/yyyy HH:mm:ss") & "', '"

            ' Three source codes map to each priority from 1 to 6, and any other code falls back
            ' to 3. For example, 50216 gives 2 and 50214 gives 6.
            If SySJobRecordSet.Fields("hPRIORITY").Value = 45920 Or SySJobRecordSet.Fields("hPRIORITY").Value = 50215 Or SySJobRecordSet.Fields("hPRIORITY").Value = 50274 Then
                sqlString = sqlString & "1' ,'"
            ElseIf SySJobRecordSet.Fields("hPRIORITY").Value = 45923 Or SySJobRecordSet.Fields("hPRIORITY").Value = 50216 Or SySJobRecordSet.Fields("hPRIORITY").Value = 50275 Then
                sqlString = sqlString & "2' ,'"
            ElseIf SySJobRecordSet.Fields("hPRIORITY").Value = 45926 Or SySJobRecordSet.Fields("hPRIORITY").Value = 50217 Or SySJobRecordSet.Fields("hPRIORITY").Value = 50276 Then
                sqlString = sqlString & "3' ,'"
            ElseIf SySJobRecordSet.Fields("hPRIORITY").Value = 50212 Or SySJobRecordSet.Fields("hPRIORITY").Value = 50218 Or SySJobRecordSet.Fields("hPRIORITY").Value = 50277 Then
                sqlString = sqlString & "4' ,'"
            ElseIf SySJobRecordSet.Fields("hPRIORITY").Value = 50213 Or SySJobRecordSet.Fields("hPRIORITY").Value = 50219 Or SySJobRecordSet.Fields("hPRIORITY").Value = 50278 Then
                sqlString = sqlString & "5' ,'"
            ElseIf SySJobRecordSet.Fields("hPRIORITY").Value = 50214 Or SySJobRecordSet.Fields("hPRIORITY").Value = 50220 Or SySJobRecordSet.Fields("hPRIORITY").Value = 50279 Then
                sqlString = sqlString & "6' ,'"
            Else
                sqlString = sqlString & "3' ,'"
            End If

            sqlString = sqlString & Format(SySJobRecordSet.Fields("hDATE").Value, "MM/dd/yyyy HH:mm:ss") & "', '"

            sqlString = sqlString & Format(SySJobRecordSet.Fields("hTIME").Value, "MM/dd/yyyy HH:mm:ss") & "', '"

            'Add jobinfo data
            Dim JobInfoType As String = "73168951"
            ' The job info type starts at the default and changes only if both lookups succeed.
            ' hjobtype gives the type text from s3ithelpdeskjobtype, and that text is matched
            ' against sdesc in aghelpdesksub. If no match is found, the default is kept; if the
            ' first lookup throws, the type is reset to the default.
            Dim sqlString3 As String
            Dim checkCmd1 As New OleDb.OleDbCommand
            checkCmd1.Connection = myDad.myOleConnection
            sqlString3 = "select hjobtype from s3ithelpdeskjobtype where sysid = ?"
            checkCmd1.CommandText = sqlString3
            checkCmd1.Parameters.AddWithValue("@sysid", SySJobRecordSet.Fields("hjobtype").Value.ToString)
            Dim JobInfoText As String
            Try
                JobInfoText = checkCmd1.ExecuteScalar
                Dim newSeedCommand3 As New OleDb.OleDbCommand
                Dim sqlString4 As String = "select syshelpdesksub from aghelpdesksub where sdesc = ?"
                newSeedCommand3.Connection = myDad.myOleConnection
                newSeedCommand3.CommandText = sqlString4
                newSeedCommand3.Parameters.AddWithValue("@sdesc", If(JobInfoText, ""))
                Try
                    JobInfoType = If(newSeedCommand3.ExecuteScalar, JobInfoType)
                Catch ex As Exception

                End Try
            Catch ex As Exception
                JobInfoType = "73168951"
            End Try
            ' Two separate seeds are taken: one is the job info row's key, and the other is the
            ' iJOBINFOID that the job row stores below.
            Dim newJobInfoSeed As Long = GetNewSeed(myDad)
            Dim newJobInfoID As Long = GetNewSeed(myDad)
            Dim sNewJobInfo As String = "INSERT INTO agHELPDESKJOBINFO (SYSHELPDESKJOBINFO, iJOBINFOID, iTYPEID, sTEXT) VALUES ( '"
            sNewJobInfo = sNewJobInfo & newJobInfoSeed.ToString & "','"
            sNewJobInfo = sNewJobInfo & newJobInfoID.ToString & "','"
            sNewJobInfo = sNewJobInfo & JobInfoType.ToString & "', "
            sNewJobInfo = sNewJobInfo & "NULL )"

            Try
                newSeedCommand.CommandText = sNewJobInfo
                newSeedCommand.Connection = myDad.myOleConnection
                newSeedCommand.ExecuteScalar()
            Catch ex As Exception
                ' If the job info insert fails, the source job is skipped. MoveNext must run
                ' before Continue Do, or the loop would read the same row again forever.
                SySJobRecordSet.MoveNext()
                Continue Do
            End Try
            ' The job row refers to the job info row just inserted, and iDEPTID is given a fixed
            ' value.
            sqlString = sqlString & newJobInfoID.ToString & "' , '"
            sqlString = sqlString & "27057810', '"
            Dim checkCmd2 As New OleDb.OleDbCommand
            checkCmd2.Connection = myDad.myOleConnection
            Dim sqlString5 As String
            Dim staffName As String = ""
            ' Builds the logger's full name from s3staff by user ID. If the lookup throws, the
            ' name becomes System.
            sqlString5 = "select (forename + ' ' + surname) as [name] from s3staff "
            sqlString5 = sqlString5 & " where  userid = ? "
            checkCmd2.CommandText = sqlString5
            checkCmd2.Parameters.AddWithValue("@userid", SySJobRecordSet.Fields("hLOGGEDBY").Value.ToString)
            Try
                staffName = checkCmd2.ExecuteScalar
            Catch ex As Exception
                staffName = "System"
            End Try

            ' Single quotes are doubled because the name is placed inside a quoted SQL literal.
            sqlString = sqlString & Replace(staffName, "'", "''") & "' ,'"
            sqlString = sqlString & s3GBCode.CheckString(SySJobRecordSet.Fields("hNOTES").Value) & "', '"
            ' Maps four source status codes to 1–4, and any other code falls back to 1.
            If SySJobRecordSet.Fields("hSTATUS").Value = 45929 Then
                sqlString = sqlString & "1' ,'"
            ElseIf SySJobRecordSet.Fields("hSTATUS").Value = 45932 Then
                sqlString = sqlString & "2' ,'"
            ElseIf SySJobRecordSet.Fields("hSTATUS").Value = 45935 Then
                sqlString = sqlString & "3' ,'"
            ElseIf SySJobRecordSet.Fields("hSTATUS").Value = 14573010 Then
                sqlString = sqlString & "4','"
            Else
                sqlString = sqlString & "1' ,'"
            End If

            sqlString = sqlString & Format(SySJobRecordSet.Fields("hLASTDATE").Value, "MM/dd/yyyy HH:mm:ss") & "', '"
            sqlString = sqlString & Format(SySJobRecordSet.Fields("hLASTTIME").Value, "MM/dd/yyyy HH:mm:ss") & "', '"
            ' Fixed values follow: sREQTYPE is Staff, dREMINDDATE is empty, bREMIND is false and
            ' bREMINDERSENT is empty. LEGACYJOBNO takes the source SYSID, so each copied job can
            ' be traced back to its source row.
            sqlString = sqlString & "Staff' ,  "
            sqlString = sqlString & " NULL , "
            sqlString = sqlString & " 'false' , "
            sqlString = sqlString & " NULL , '"
            sqlString = sqlString & SySJobRecordSet.Fields("SYSID").Value.ToString & "' "
            sqlString = sqlString & " )"

            newSeedCommand2.Connection = myDad.myOleConnection
            newSeedCommand2.CommandText = sqlString
            Dim returnValue As Integer
            Try
                ' A failed job insert is ignored, and the loop moves on to the next source row.
                returnValue = newSeedCommand2.ExecuteScalar
            Catch ex As Exception

            End Try
            SySJobRecordSet.MoveNext()

        Loop

        Finally
        ' Runs whether or not the loop throws, so the recordset is always closed and the wait
        ' cursor is always cleared.
        SySJobRecordSet.Close()
        Cursor.Current = Cursors.Default
        End Try

    End Sub
    Public Function GetNewCustServSeed() As Long
        'Creates a new seed on the agCUSTSERVSEED field and returns the ID just created.

        Dim newGetSeedCommand As OleDb.OleDbCommand
        Dim readCurrentSeed As OleDb.OleDbCommand
        Dim deleteSeed As OleDb.OleDbCommand
        Dim returnValue As Integer
        Try
            returnValue = 0
            ' Inserts a row stamped with the current date and time. Its identity value becomes the
            ' new number.
            newGetSeedCommand = New OleDb.OleDbCommand("INSERT INTO agCUSTSERVSEED (dDATE,dTIME) VALUES ('" & _
                    Format(Now(), "MM/dd/yyyy") & "','" & Format(Now(), "HH:mm") & "')", myDad.myOleConnection)
            ' @@IDENTITY gives the last identity made on this connection, so it must be read right
            ' after the insert.
            readCurrentSeed = New OleDb.OleDbCommand("SELECT @@IDENTITY from agCUSTSERVSEED", myDad.myOleConnection)
            newGetSeedCommand.ExecuteScalar()
            returnValue = CInt(readCurrentSeed.ExecuteScalar)
            ' Deletes the row one below the new identity. For example, if the insert produces 105,
            ' row 104 is deleted and 105 is returned.
            deleteSeed = New OleDb.OleDbCommand("DELETE FROM agCUSTSERVSEED where iCUSTSEED=" & CStr(returnValue - 1), myDad.myOleConnection)
            deleteSeed.ExecuteNonQuery()
            GetNewCustServSeed = returnValue
        Catch ex As Exception
            ' On failure the function value is never set, so the caller gets 0.
            s3GBCode.cMsgBoxOK("Ok", "Error Generating New Job No.", "Error", False, False)
        End Try

    End Function


    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        addintypes()

    End Sub

End Class
