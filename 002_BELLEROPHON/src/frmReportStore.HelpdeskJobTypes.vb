' Converts legacy helpdesk tickets into job-info rows. For each row of s3ithelpdesk it writes up
' to two agHELPDESKJOBINFO rows that share one new iJOBINFOID, then points the matching
' aghelpdeskjobs record at that id. The first row carries a system id picked from a fixed table
' keyed on hAFFECTEDSYSTEM. The second carries a subtype id found by matching the ticket's job
' type description against aghelpdesksub. The source is read through an ADODB recordset on
' myDad.myConnection, while every write and lookup runs as an OleDb command on
' myDad.myOleConnection.
Imports DevExpress.XtraPrinting
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Printing
Imports System.Drawing.Printing
Imports dcharts = DevExpress.XtraCharts
Imports System.Data.OleDb

Partial Public Class frmReportStore
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks every source ticket once, in recordset order, and commits its rows one statement at a
    ''' time, so tickets handled before an error keep their inserted rows.
    ''' </summary>
    Private Sub addintypes()
        Dim sysid As Long
        Dim myRs As ADODB.Recordset = New ADODB.Recordset
        Dim mysql As String = "select  * from s3ithelpdesk  "
        myRs.ActiveConnection = myDad.myConnection
        ' The open sits before the Try, so a failure opening the source is not caught by the
        ' message handler below and the Finally does not run for it.
        myRs.Open(mysql)
        Try
        If myRs.EOF = False Then myRs.MoveFirst()
        While myRs.EOF = False
            ' Reset for each ticket, so a code missing from the table below leaves 0 and the
            ' system-id insert is skipped.
            sysid = 0
            ' Codes are compared as text, and several map to the same target: "45963", "45965" and
            ' "45966" each end with sysid 75205853. The quoted targets are converted implicitly
            ' into the Long.
            If myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "45957" Then
                sysid = "75205834"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "45960" Then
                sysid = "73168951"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "45961" Then
                sysid = "75205954"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "45962" Then
                sysid = "75205806"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "45963" Then
                sysid = "75205853"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "45964" Then
                sysid = "75205850"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "45965" Then
                sysid = "75205853"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "45966" Then
                sysid = "75205853"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "45967" Then
                sysid = "75205853"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "45968" Then
                sysid = "75205833"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "45971" Then
                sysid = "75205827"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "11019413" Then
                sysid = "75205837"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "18778755" Then
                sysid = "75205853"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "18778779" Then
                sysid = "75205853"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "18778782" Then
                sysid = "75205853"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "22393713" Then
                sysid = "75205824"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "22393715" Then
                sysid = "75205825"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "22421980" Then
                sysid = "75205853"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "22507994" Then
                sysid = "75205953"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "22567756" Then
                sysid = "75205853"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "22573604" Then
                sysid = "75205806"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "27057675" Then
                sysid = "75205819"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "27058721" Then
                sysid = "75205821"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "27383404" Then
                sysid = "75205806"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "71572221" Then
                sysid = "75205850"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "72478329" Then
                sysid = "75205835"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "73023155" Then
                sysid = "75568548"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "73023169" Then
                sysid = "75205840"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "73023170" Then
                sysid = "75568542"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "73027838" Then
                sysid = "75205838"
            ElseIf myRs.Fields("hAFFECTEDSYSTEM").Value.ToString = "73244776" Then
                sysid = "75205845"
            End If
            ' nextsid3 and nextsid2 become primary keys of the two info rows, while nextSid is the
            ' shared iJOBINFOID that later links the ticket to both rows. All three seeds are
            ' drawn even when sysid is 0.
            Dim nextsid3 As Long = s3GBCode.GetNewSeed(myDad)
            Dim nextSid As Long = s3GBCode.GetNewSeed(myDad)

            Dim myoleDbCommand As New OleDb.OleDbCommand
            Dim mysql7 As String
            ' All values except sTEXT are written as quoted text and built into the statement
            ' string rather than passed as parameters.
            mysql7 = "INSERT INTO agHELPDESKJOBINFO (SYSHELPDESKJOBINFO, iJOBINFOID, iTYPEID, sTEXT) VALUES ( '"
            mysql7 = mysql7 & nextsid3.ToString & "', '"
            mysql7 = mysql7 & nextSid.ToString & "','"
            mysql7 = mysql7 & sysid.ToString & "',"
            mysql7 = mysql7 & "NULL )"
            ' A failed insert here or in the later steps is passed on, so the conversion stops
            ' with a message before the remaining steps for this ticket.
            Try
                myoleDbCommand.CommandText = mysql7
                myoleDbCommand.Connection = myDad.myOleConnection
                If sysid <> 0 Then myoleDbCommand.ExecuteScalar()
            Catch ex As Exception
                Throw
            End Try

            ' Fallback subtype id, kept whenever either lookup below fails or finds nothing.
            Dim intypeSid As String = "73168951"
            Dim myOledbcommand3 As New OleDb.OleDbCommand
            ' First step of a two-step lookup: the ticket's hjobtype key gives a description, and
            ' that description is then matched by text in aghelpdesksub.
            Dim mysql3 As String = "select hjobtype from s3ithelpdeskjobtype where sysid = ?"
            Dim sdesc As String
            myOledbcommand3.Connection = myDad.myOleConnection
            myOledbcommand3.CommandText = mysql3
            myOledbcommand3.Parameters.AddWithValue("@sysid", myRs.Fields("hjobtype").Value.ToString)
            Try
                sdesc = myOledbcommand3.ExecuteScalar
                Dim myOledbcommand4 As New OleDb.OleDbCommand
                Dim mysql4 As String = "select syshelpdesksub from aghelpdesksub where sdesc = ?"
                myOledbcommand4.Connection = myDad.myOleConnection
                myOledbcommand4.CommandText = mysql4
                myOledbcommand4.Parameters.AddWithValue("@sdesc", sdesc)
                ' An error in the second lookup is swallowed, so intypeSid keeps the fallback and
                ' the ticket still gets its second row.
                Try
                    intypeSid = myOledbcommand4.ExecuteScalar
                Catch ex As Exception
                End Try
            Catch ex As Exception
                intypeSid = "73168951"
            End Try
            ' ExecuteScalar yields Nothing when no aghelpdesksub row matches, so the fallback is
            ' applied here as well.
            If intypeSid Is Nothing Then intypeSid = "73168951"

            Dim nextsid2 As Long = s3GBCode.GetNewSeed(myDad)
            Dim mysql6 As String
            mysql6 = "INSERT INTO agHELPDESKJOBINFO (SYSHELPDESKJOBINFO, iJOBINFOID, iTYPEID, sTEXT) VALUES ( '"
            mysql6 = mysql6 & nextsid2.ToString & "','"
            mysql6 = mysql6 & nextSid.ToString & "',"
            mysql6 = mysql6 & "?, "
            mysql6 = mysql6 & "NULL )"
            Try
                myoleDbCommand.CommandText = mysql6
                myoleDbCommand.Connection = myDad.myOleConnection
                ' The command object from the first insert is reused. Its first statement had no
                ' parameters, so this one value fills the single ? marker.
                myoleDbCommand.Parameters.AddWithValue("@itypeid", intypeSid)
                myoleDbCommand.ExecuteScalar()
            Catch ex As Exception
                Throw
            End Try

            Dim myOledbcommand2 As New OleDb.OleDbCommand
            ' Links the converted job to its info rows: the target job is the aghelpdeskjobs row
            ' whose legacyjobno equals the source ticket's SYSID.
            Dim mysql2 As String = "update aghelpdeskjobs set ijobinfoid= '" & nextSid.ToString & "' where legacyjobno = ?"
            myOledbcommand2.Connection = myDad.myOleConnection
            myOledbcommand2.CommandText = mysql2
            myOledbcommand2.Parameters.AddWithValue("@legacyjobno", myRs.Fields("SYSID").Value.ToString)
            Dim updateResult As Integer
            Try
                ' The update's return value is stored but not read further.
                updateResult = myOledbcommand2.ExecuteScalar
            Catch ex As Exception
                Throw
            End Try

            ' Any other error, such as reading hjobtype, also ends the whole loop with the
            ' message.
            myRs.MoveNext()
        End While
        Catch ex As Exception
            ' Reports the first error and ends the whole run. Rows already written for earlier
            ' tickets, and for earlier steps of the current one, stay in place.
            cMsgBoxOK("OK", "Error converting the job types: " & ex.Message, "Error", False, False)
        Finally
        ' Closes the source recordset whether the loop finished or stopped on an error.
        myRs.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Each click runs the full conversion again over every source row and draws fresh seeds, so a
    ''' repeated click adds another set of info rows and relinks each job to the new set.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        addintypes()
    End Sub

End Class
