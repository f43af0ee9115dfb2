' Copies every row of the s3ithelpdesk table into aghelpdeskjobs, translating source priority and
' status codes into small numeric levels, resolving the job type to an aghelpdesksub id and
' looking up the logger's staff name. For each source row a new agHELPDESKJOBINFO row is written
' first, and the job row then points at it through the same SYSJINFO seed; if that insert fails
' the source row is skipped. Job numbers come from GetNewCustServSeed, which draws an identity
' value from agCUSTSERVSEED. The source is read through an ADODB recordset on myDad.myConnection,
' while every lookup and insert uses OleDb commands on myDad.myOleConnection.
Imports System.Data.OleDb

Partial Public Class frmReportStore
    Inherits System.Windows.Forms.Form

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' The Finally block below puts the cursor back even if the loop throws.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor


        Dim myJBCommand As New OleDb.OleDbCommand
        Dim myJobsCommand As New ADODB.Recordset
        Dim iStr As String = "select * from s3ithelpdesk"
        myJobsCommand.ActiveConnection = myDad.myConnection
        myJobsCommand.Open(iStr)
        Try
        ' A recordset with both BOF and EOF set is empty, so MoveFirst is called only when there
        ' is at least one row; the loop then ends at once on an empty table.
        If Not (myJobsCommand.BOF And myJobsCommand.EOF) Then myJobsCommand.MoveFirst()


        Do While Not myJobsCommand.EOF

            Dim myCSCommand As New OleDb.OleDbCommand
            Dim mystring As String = "insert into aghelpdeskjobs (SYSHELPDESKJOBS, iJOBNO, iASSIGNEDTO, iREQUESTFROM, dESTCOMPDATE, iPRIORITY, dDATE, dTIME, iJOBINFOID, iDEPTID, sLOGGEDBY, sNOTES, iSTATUS, "
            mystring = mystring & "dLASTDATE, dLASTTIME, sREQTYPE, dREMINDDATE, bREMIND, bREMINDERSENT, LEGACYJOBNO "
            mystring = mystring & " ) values ( '"
            mystring = mystring & s3GBCode.GetNewSeed(myDad).ToString & "', '"
            ' If the seed function fails it shows a message and returns the Long default of 0, so
            ' the job is then numbered 0.
            Dim newjobno As Integer = GetNewCustServSeed.ToString
            mystring = mystring & newjobno.ToString & "', "
            mystring = mystring & "?, "
            ' OleDb binds "?" markers by position and ignores the names, so these AddWithValue
            ' calls must stay in the order the markers appear: assigned-to, request-from, then
            ' legacy job number.
            myCSCommand.Parameters.AddWithValue("@iassignedto", myJobsCommand.Fields("hGIVENTO").Value.ToString)
            Dim myWhoCommand As New OleDb.OleDbCommand
            Dim mystring2 As String = ""
            Dim requestedfrom As Integer
            myWhoCommand.Connection = myDad.myOleConnection
            myWhoCommand.CommandText = mystring2
            Try
                requestedfrom = myWhoCommand.ExecuteScalar
            Catch ex As Exception

            End Try

            mystring = mystring & "?, '"
            myCSCommand.Parameters.AddWithValue("@irequestfrom", myJobsCommand.Fields("hREQUESTFROM").Value.ToString)
            ' Dates are written month-first as literals, e.g. 5 March 2021 14:07:00 becomes
            ' '03/05/2021 14:07:00'.
            mystring = mystring & Format(myJobsCommand.Fields("hESTJOBTIME").Value, "MM/dd/yyyy HH:mm:ss") & "', '"

            Dim priorityMatches As Boolean
            ' Each target priority 1 to 6 is matched by three possible source codes; the first
            ' group that matches writes its level and jumps past the rest.
            priorityMatches = myJobsCommand.Fields("hPRIORITY").Value = 45920 Or myJobsCommand.Fields("hPRIORITY").Value = 50215 Or _
            myJobsCommand.Fields("hPRIORITY").Value = 50274
            If (priorityMatches = True) Then
                mystring = mystring & "1' ,'"
                GoTo theplace
            End If

            priorityMatches = myJobsCommand.Fields("hPRIORITY").Value = 45923 Or myJobsCommand.Fields("hPRIORITY").Value = 50216 Or _
            myJobsCommand.Fields("hPRIORITY").Value = 50275
            If (priorityMatches = True) Then
                mystring = mystring & "2' ,'"
                GoTo theplace
            End If

            priorityMatches = myJobsCommand.Fields("hPRIORITY").Value = 45926 Or myJobsCommand.Fields("hPRIORITY").Value = 50217 Or _
            myJobsCommand.Fields("hPRIORITY").Value = 50276
            If (priorityMatches = True) Then
                mystring = mystring & "3' ,'"
                GoTo theplace
            End If

            priorityMatches = myJobsCommand.Fields("hPRIORITY").Value = 50212 Or myJobsCommand.Fields("hPRIORITY").Value = 50218 Or _
            myJobsCommand.Fields("hPRIORITY").Value = 50277
            If (priorityMatches = True) Then
                mystring = mystring & "4' ,'"
                GoTo theplace
            End If

            priorityMatches = myJobsCommand.Fields("hPRIORITY").Value = 50213 Or myJobsCommand.Fields("hPRIORITY").Value = 50219 Or _
            myJobsCommand.Fields("hPRIORITY").Value = 50278
            If (priorityMatches = True) Then
                mystring = mystring & "5' ,'"
                GoTo theplace
            End If

            priorityMatches = myJobsCommand.Fields("hPRIORITY").Value = 50214 Or myJobsCommand.Fields("hPRIORITY").Value = 50220 Or _
            myJobsCommand.Fields("hPRIORITY").Value = 50279
            If (priorityMatches = True) Then
                mystring = mystring & "6' ,'"
                GoTo theplace
            End If
            ' A source priority that matches none of the groups falls back to level 3.
            mystring = mystring & "3' ,'"
theplace:
            mystring = mystring & Format(myJobsCommand.Fields("hDATE").Value, "MM/dd/yyyy HH:mm:ss") & "', '"
            mystring = mystring & Format(myJobsCommand.Fields("hTIME").Value, "MM/dd/yyyy HH:mm:ss") & "', '"
            ' Default sub id, kept when the job type lookup fails or finds no matching
            ' description.
            Dim jobinfoid As String = "73168951"

            Dim helpdeskjobcommand As New OleDb.OleDbCommand
            mystring2 = "select hjobtype from s3ithelpdeskjobtype where sysid = ?"
            helpdeskjobcommand.Connection = myDad.myOleConnection
            helpdeskjobcommand.CommandText = mystring2
            helpdeskjobcommand.Parameters.AddWithValue("@sysid", myJobsCommand.Fields("hjobtype").Value.ToString)
            Try

                Dim helpdeskjobTYPE As String = helpdeskjobcommand.ExecuteScalar
                Dim myjobinfoCommand As New OleDb.OleDbCommand
                mystring2 = "select syshelpdesksub from aghelpdesksub where sdesc = ?"
                myjobinfoCommand.Connection = myDad.myOleConnection
                myjobinfoCommand.CommandText = mystring2
                myjobinfoCommand.Parameters.AddWithValue("@sdesc", If(helpdeskjobTYPE, ""))
                Try
                    Dim foundid As Object = myjobinfoCommand.ExecuteScalar
                    ' ExecuteScalar returns Nothing when no row matches, so the default id is
                    ' overwritten only on a hit.
                    If foundid IsNot Nothing Then jobinfoid = CStr(foundid)
                Catch myIssue As Exception

                End Try

            Catch ex As Exception
                jobinfoid = "73168951"
            End Try


            Dim myJobInfoID As Long
            ' Two fresh seeds are drawn per job: myJobInfoID becomes the info row's own key and
            ' SYSJINFO its iJOBINFOID, which the job row repeats below.
            myJobInfoID = s3GBCode.GetNewSeed(myDad)

            Dim jbSTR2 As String

            Dim SYSJINFO As Long
            SYSJINFO = s3GBCode.GetNewSeed(myDad)
            jbSTR2 = "INSERT INTO agHELPDESKJOBINFO (SYSHELPDESKJOBINFO, iJOBINFOID, iTYPEID, sTEXT) VALUES ( '"
            jbSTR2 = jbSTR2 & myJobInfoID.ToString & "','"
            jbSTR2 = jbSTR2 & SYSJINFO.ToString & "',"
            jbSTR2 = jbSTR2 & "?, "
            jbSTR2 = jbSTR2 & "NULL )"
            myJBCommand.Parameters.Clear()
            myJBCommand.Parameters.AddWithValue("@itypeid", jobinfoid.ToString)


            Try
                myJBCommand.CommandText = jbSTR2
                myJBCommand.Connection = myDad.myOleConnection
                ' The info row must exist before the job row refers to it, so this insert runs
                ' first.
                myJBCommand.ExecuteScalar()
            Catch ex As Exception
                ' Without MoveNext here Continue Do would re-read the same record forever; the job
                ' row is dropped, and the seeds already drawn for it are not reused.
                myJobsCommand.MoveNext()
                Continue Do
            End Try



            ' Links the job to the info row just written, filling the iJOBINFOID column.
            mystring = mystring & SYSJINFO.ToString & "' , '"

            ' Fixed value for the iDEPTID column.
            mystring = mystring & "27057810', '"

            Dim loggedby As String = ""
            Dim myLoggedByCommand As New OleDb.OleDbCommand
            mystring2 = "select (forename + ' ' + surname) as [name] from s3staff "
            mystring2 = mystring2 & " where  userid = ? "
            myLoggedByCommand.Connection = myDad.myOleConnection
            myLoggedByCommand.CommandText = mystring2
            myLoggedByCommand.Parameters.AddWithValue("@userid", myJobsCommand.Fields("hLOGGEDBY").Value.ToString)
            Try
                loggedby = myLoggedByCommand.ExecuteScalar
            Catch ex As Exception
                ' A failed name lookup records the job as logged by "System".
                loggedby = "System"
            End Try

            ' Doubling single quotes keeps a name such as O'Neil from closing the SQL literal
            ' early.
            mystring = mystring & Replace(loggedby, "'", "''") & "' ,'"

            mystring = mystring & s3GBCode.CheckString(myJobsCommand.Fields("hNOTES").Value) & "', '"

            '1-new, 2-inprogress, 3-outsourced, 4-Closed

            priorityMatches = myJobsCommand.Fields("hSTATUS").Value = 45929
            If (priorityMatches = True) Then
                mystring = mystring & "1' ,'"
                GoTo theplace2
            End If

            priorityMatches = myJobsCommand.Fields("hSTATUS").Value = 45932
            If (priorityMatches = True) Then
                mystring = mystring & "2' ,'"
                GoTo theplace2
            End If

            priorityMatches = myJobsCommand.Fields("hSTATUS").Value = 45935
            If (priorityMatches = True) Then
                mystring = mystring & "3' ,'"
                GoTo theplace2
            End If

            priorityMatches = myJobsCommand.Fields("hSTATUS").Value = 14573010
            If (priorityMatches = True) Then
                mystring = mystring & "4','"
                GoTo theplace2
            End If

            mystring = mystring & "1' ,'"
theplace2:

            mystring = mystring & Format(myJobsCommand.Fields("hLASTDATE").Value, "MM/dd/yyyy HH:mm:ss") & "', '"
            mystring = mystring & Format(myJobsCommand.Fields("hLASTTIME").Value, "MM/dd/yyyy HH:mm:ss") & "', '"

            ' Fills the last five columns: sREQTYPE 'Staff', dREMINDDATE NULL, bREMIND 'false',
            ' bREMINDERSENT NULL, and the source SYSID as LEGACYJOBNO through the third parameter.
            mystring = mystring & "Staff' ,  "
            mystring = mystring & " NULL , "
            mystring = mystring & " 'false' , "
            mystring = mystring & " NULL , "
            mystring = mystring & "? "
            myCSCommand.Parameters.AddWithValue("@legacyjobno", myJobsCommand.Fields("SYSID").Value.ToString)

            mystring = mystring & " )"

            myCSCommand.Connection = myDad.myOleConnection
            myCSCommand.CommandText = mystring
            Try
                ' Any insert error is swallowed and the loop goes on to the next source row.
                Dim newandsealed As Integer = myCSCommand.ExecuteScalar
            Catch Msg As Exception

            End Try
            myJobsCommand.MoveNext()

        Loop
        Finally
        ' Closing the recordset here runs whether the loop ends normally or with an exception.
        myJobsCommand.Close()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Inserting a row makes the table's identity column produce the next job number, which is then
    ''' returned.
    ''' </summary>
    Function GetNewCustServSeed() As Long
        Try
            Dim recCount As Int32 = 0

            ' Only the current date and time are stored; the row exists solely to advance the
            ' identity.
            Dim theInsertCommand = New OleDbCommand("INSERT INTO agCUSTSERVSEED (dDATE,dTIME) VALUES ('" _
            & Format(Now, "MM/dd/yyyy") & "','" & Format(Now, "HH:mm") & "')", myDad.myOleConnection)

            ' @@IDENTITY gives the last identity created on this connection, so it must run after
            ' the insert on the same myOleConnection.
            Dim theGetIDCommand = New OleDbCommand("SELECT @@IDENTITY from agCUSTSERVSEED", myDad.myOleConnection)
            theInsertCommand.ExecuteScalar()

            recCount = CType(theGetIDCommand.ExecuteScalar(), Int32)

            ' Removes the row one below the new identity so the table does not grow, e.g. a new
            ' identity of 105 deletes row 104.
            Dim theDeleteCommand = New OleDbCommand("DELETE FROM agCUSTSERVSEED where iCUSTSEED=" & (recCount - 1).ToString, myDad.myOleConnection)
            theDeleteCommand.ExecuteNonQuery()
            GetNewCustServSeed = recCount
        Catch err As Exception
            ' Errors are reported to the user but not rethrown, so the caller gets 0 as the job
            ' number.
            s3GBCode.cMsgBoxOK("Ok", "Error Generating New Job No.", "Error", False, False)

        End Try
    End Function

End Class
