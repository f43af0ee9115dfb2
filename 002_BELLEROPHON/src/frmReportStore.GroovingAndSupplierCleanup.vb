' Turns per-side groove measurements stored on stock structure rows into edge route lines, and
' removes duplicate supplier rows after backing up their table. convertGrooving reads the matching
' rows through an ADO keyset recordset and reports progress on lblStat and benProgBar. For each
' row it sends inserts through an OleDb command on myDad's connection. It calls routeCheck so that
' the 'EB' routing stage row is added only when that stock has none. The supplier cleanup copies
' s3STOCKSUPPS to a timestamped table first and stops if that copy fails.
Imports ADODB
Partial Public Class frmReportStore
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' grooveNum picks the side to convert. stockID 0, the default, converts every qualifying stock
    ''' item, and a positive value limits the run to that one item.
    ''' </summary>
    Private Sub convertGrooving(ByVal grooveNum As Integer, Optional ByVal stockID As Integer = 0)
        Dim width, thick, rad As Double
        Dim indx, recCnt, edgeType, groovePos, glbSID As Integer
        Dim AddCMD As New OleDb.OleDbCommand
        indx = 0
        AddCMD.Connection = myDad.myOleConnection
        ' grooveNum 1, 2, 3 and 4 select column set 2, 3, 4 and 1. Any other value leaves
        ' groovePos at 0.
        Select Case grooveNum
            Case 1
                groovePos = 2 'x it is
            Case 2
                groovePos = 3 'y it is
            Case 3
                groovePos = 4 'z it is
            Case 4
                groovePos = 1 'm it is
            Case Else
        End Select
        Dim sqlstr As String
        Dim rsHDR, rsLINES As ADODB.Recordset
        Dim x, y, plenx, pleny As Double
        Dim newLineID As Integer
        Dim myErr As Exception
        ' The 'EB' route stage is looked up once. It is written as SYSROUTEID on each new line and
        ' as the stage of any new routing row.
        Dim edgeRT As Integer = GetID("SYSID", "S3ROUTESTAGES", "RROUTECODE = 'EB'", myDad)
        ' The filter keeps rows whose groove has a type and a coordinate that is set and not 999,
        ' and where at least one of x, y and z is non-zero.
        sqlstr = "SELECT     s3STOCKSTRUCTURE.sSTOCKID, s3STOCKDESCRIPTION.sOURCODE, s3STOCKSTRUCTURE.GROOVE" & groovePos & "TYPE, s3STOCKSTRUCTURE.sGROOVE" & groovePos & "x, "
        sqlstr = sqlstr & " s3STOCKSTRUCTURE.sGROOVE" & groovePos & "y, s3STOCKSTRUCTURE.sGROOVE" & groovePos & "z, agSTOCKWORKSUBSTYPE.sCode, agSTOCKWORKSUBSTYPE.sysSTOCKWORKSUBSTYPE, "
        sqlstr = sqlstr & " agSTOCKWORKSUBSTYPE.sysROUTETYPETYPES, s3STOCKSTRUCTURE.sX, s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ"
        sqlstr = sqlstr & " FROM         agSTOCKGROOVE INNER JOIN"
        sqlstr = sqlstr & " s3STOCKSTRUCTURE INNER JOIN"
        sqlstr = sqlstr & " s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID ON "
        sqlstr = sqlstr & " agSTOCKGROOVE.sSYSSTOCKGROOVE = s3STOCKSTRUCTURE.GROOVE" & groovePos & "TYPE INNER JOIN"
        sqlstr = sqlstr & " agSTOCKWORKSUBSTYPE ON agSTOCKGROOVE.sGROOVEDESCRIPTION = agSTOCKWORKSUBSTYPE.sDescription"
        sqlstr = sqlstr & " WHERE     ((NOT (s3STOCKSTRUCTURE.GROOVE" & groovePos & "TYPE IS NULL))"
        sqlstr = sqlstr & " AND (NOT (s3STOCKSTRUCTURE.sGROOVE" & groovePos & "x IS NULL) AND (s3STOCKSTRUCTURE.sGROOVE" & groovePos & "x <> 999)) OR"
        sqlstr = sqlstr & " ((NOT (s3STOCKSTRUCTURE.sGROOVE" & groovePos & "y IS NULL) AND (s3STOCKSTRUCTURE.sGROOVE" & groovePos & "y <> 999))) or "
        sqlstr = sqlstr & " ((NOT (s3STOCKSTRUCTURE.sGROOVE" & groovePos & "z IS NULL) AND (s3STOCKSTRUCTURE.sGROOVE" & groovePos & "z <> 999)))"
        sqlstr = sqlstr & ") AND (s3STOCKSTRUCTURE.sGROOVE" & groovePos & "x <> 0 OR s3STOCKSTRUCTURE.sGROOVE" & groovePos & "y <> 0 OR s3STOCKSTRUCTURE.sGROOVE" & groovePos & "z <> 0)"
        If stockID > 0 Then
            sqlstr = sqlstr & " AND s3STOCKSTRUCTURE.SSTOCKID = " & stockID
        End If

        rsHDR = New Recordset
        ' A keyset cursor is used so that RecordCount gives a real total for the progress bar and
        ' the "n of m" label.
        rsHDR.Open(sqlstr, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        Try
        setupProgBar(rsHDR.RecordCount)

        If rsHDR.EOF = False Then
            rsHDR.MoveFirst()
            Do While rsHDR.EOF = False
                indx += 1
                lblStat.Text = indx.ToString & " of " & rsHDR.RecordCount.ToString
                lblStat.Update()
                ' These are reset for each row, so a grooveNum outside 1–4 writes zeros rather
                ' than the previous row's values.
                plenx = 0
                x = 0
                pleny = 0
                y = 0
                thick = 0
                rad = 0
                ' Rows without a groove y or z value cannot be placed and are passed over.
                If IsDBNull(rsHDR.Fields("sGROOVE" & groovePos & "y").Value) OrElse IsDBNull(rsHDR.Fields("sGROOVE" & groovePos & "z").Value) Then
                    benProgBar.PerformStep()
                    benProgBar.Update()
                    rsHDR.MoveNext()
                    Continue Do
                End If
                Select Case grooveNum
                    Case 1
                        plenx = 0
                        pleny = rsHDR.Fields("sGROOVE2y").Value
                        x = rsHDR.Fields("sX").Value
                        y = pleny
                        thick = rsHDR.Fields("sGROOVE2z").Value
                        rad = rsHDR.Fields("sGROOVE2z").Value
                    Case 2
                        plenx = rsHDR.Fields("sX").Value - rsHDR.Fields("sGROOVE3y").Value
                        pleny = 0
                        x = plenx
                        y = rsHDR.Fields("sY").Value
                        thick = rsHDR.Fields("sGROOVE3z").Value
                        rad = rsHDR.Fields("sGROOVE3z").Value
                    Case 3
                        plenx = 0
                        pleny = rsHDR.Fields("sY").Value - rsHDR.Fields("sGROOVE4y").Value
                        x = rsHDR.Fields("sX").Value
                        y = pleny
                        thick = rsHDR.Fields("sGROOVE4z").Value
                        rad = rsHDR.Fields("sGROOVE4z").Value
                    Case 4
                        plenx = rsHDR.Fields("sGROOVE1y").Value
                        pleny = 0
                        x = plenx
                        y = rsHDR.Fields("sY").Value
                        thick = rsHDR.Fields("sGROOVE1z").Value
                        rad = rsHDR.Fields("sGROOVE1z").Value
                End Select
                ' The route code comes from the work subtype's route type. SIDENUMBER is always 2,
                ' and each line gets a fresh seed ID.
                sqlstr = "INSERT INTO AGSTOCKSTRUCTURE(SYSSTOCKSTRUCTURE, SSTOCKID, ROUTECODE, STARTX, STARTY, STARTZ, ENDX, ENDY, ENDZ, SIDENUMBER, SUBTYPE, SYSROUTEID) "
                sqlstr = sqlstr & " VALUES (" & GetNewSeed(myDad) & "," & rsHDR.Fields("SSTOCKID").Value & "," & rsHDR.Fields("sysROUTETYPETYPES").Value & "," & plenx & "," & pleny & ","
                sqlstr = sqlstr & thick & "," & x & "," & y & "," & rad & ",2," & rsHDR.Fields("sysSTOCKWORKSUBSTYPE").Value
                sqlstr = sqlstr & "," & edgeRT & ")"
                ' The routing insert is appended to the same batch. Later rows for the same stock
                ' then find it through routeCheck and do not add it again.
                If routeCheck(rsHDR.Fields("SSTOCKID").Value) = False Then
                    sqlstr = sqlstr & " ;INSERT INTO S3STOCKROUTING(SYSID,SSTOCKID, SSTAGE, STIME) VALUES (" & GetNewSeed(myDad) & "," & rsHDR.Fields("SSTOCKID").Value & "," & edgeRT & ",'" & Format(Now(), "MM/dd/yyyy HH:mm") & "')"
                End If
                AddCMD.CommandText = sqlstr
                ' A failed insert is shown in a message box. The loop carries on, and the progress
                ' bar still steps for that row.
                Try
                    AddCMD.ExecuteScalar()
                Catch myErr
                    MsgBox(myErr.ToString)
                End Try
                benProgBar.PerformStep()
                benProgBar.Update()
                rsHDR.MoveNext()
            Loop
        End If
        Finally
        ' The recordset is closed and the bar hidden even if the loop throws. This block is only
        ' reached once Open has succeeded.
        rsHDR.Close()
        benProgBar.Position = 0
        benProgBar.Visible = False
        End Try
    End Sub

    Private Sub btnEdgeConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdgeConvert.Click

        Cursor.Current = Cursors.WaitCursor
        ' The K070 stock ID is looked up while the wait cursor is shown. The handler then restores
        ' the arrow cursor and returns.
        Dim stockID As Integer = GetID("SSTOCKID", "S3STOCKDESCRIPTION", "SOURCODE = 'K070'", myDad)
        Dim rec As Integer = 0

        Cursor.Current = Cursors.Arrow
        Exit Sub

    End Sub

    ''' <summary>
    ''' Returns True when the stock already has at least one S3STOCKROUTING row at the 'EB' stage.
    ''' The stage ID is looked up again on each call.
    ''' </summary>
    Public Function routeCheck(ByVal stockID As Integer) As Boolean
        Dim rowsTEXT As String
        Dim rows As Long
        Dim currCheckCMD As OleDb.OleDbCommand
        Dim edgeRT As Integer = GetID("SYSID", "S3ROUTESTAGES", "RROUTECODE = 'EB'", myDad)
        currCheckCMD = New OleDb.OleDbCommand
        currCheckCMD.Connection = myDad.myOleConnection
        rowsTEXT = "SELECT COUNT(SYSID) FROM S3STOCKROUTING WHERE SSTOCKID = " & stockID & " AND SSTAGE = " & edgeRT
        currCheckCMD.CommandText = rowsTEXT
        ' FixNullInt turns a null scalar into a number, so the count compares cleanly with zero.
        rows = FixNullInt(currCheckCMD.ExecuteScalar)
        If rows > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ' The button stays disabled for the whole run and is re-enabled on both the backup-failure
        ' path and the normal end.
        SimpleButton3.Enabled = False
        Dim BarSelCMD As New OleDb.OleDbCommand
        Dim DelCMD As New OleDb.OleDbCommand
        Dim ldr As OleDb.OleDbDataReader
        Dim sqlstr = ""
        Dim tblCnt, delCnt, er As Integer
        BarSelCMD.Connection = myDad.myOleConnection
        DelCMD.Connection = myDad.myOleConnection
        tblCnt = 0
        delCnt = 0
        er = 0

        lblStat.Text = "Backing up table..."
        lblStat.Refresh()

        'do the backup
        sqlstr = "SELECT * INTO s3STOCKSUPPS_" & Format(Now(), "ddMMyyyy_HHmm").ToString & " FROM s3STOCKSUPPS"
        ' The backup table name carries the current minute. A second run in the same minute
        ' produces the same name, so SELECT INTO fails and the cleanup stops before anything is
        ' deleted.
        BarSelCMD.CommandText = sqlstr
        Try
            BarSelCMD.ExecuteScalar()
        Catch ex As Exception
            lblStat.Text = "Backup failed: " & ex.Message
            SimpleButton3.Enabled = True
            Exit Sub
        End Try

        'find out what should be deleted
        sqlstr = "SELECT DISTINCT s3STOCKDESCRIPTION.sSTOCKID, s3STOCKDESCRIPTION.sOURCODE, s3RANGES.rRANGENAME, "
        ' One row is returned per stock and range pair in which some supplier appears more than
        ' once. STOCKSUPPID is the highest SYSID for that pair, and CNT is its total row count.
        sqlstr = sqlstr & "(SELECT     COUNT(SYSID) AS CNT "
        sqlstr = sqlstr & "FROM s3STOCKSUPPS "
        sqlstr = sqlstr & "WHERE      (sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID) AND (sRANGEID = s3RANGES.SYSID)) AS CNT, "
        sqlstr = sqlstr & "(SELECT     TOP (1) SYSID AS ID "
        sqlstr = sqlstr & "FROM          s3STOCKSUPPS AS s3STOCKSUPPS_3 "
        sqlstr = sqlstr & "WHERE      (sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID) AND (sRANGEID = s3RANGES.SYSID) "
        sqlstr = sqlstr & "ORDER BY ID DESC) AS STOCKSUPPID, s3RANGES.SYSID AS RANGEID "
        sqlstr = sqlstr & "FROM         s3STOCKSUPPS AS s3STOCKSUPPS_2 RIGHT OUTER JOIN "
        sqlstr = sqlstr & "s3STOCKRANGECOSTING ON s3STOCKSUPPS_2.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID AND "
        sqlstr = sqlstr & "s3STOCKSUPPS_2.sRANGEID = s3STOCKRANGECOSTING.sRANGEID LEFT OUTER JOIN "
        sqlstr = sqlstr & "s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID RIGHT OUTER JOIN "
        sqlstr = sqlstr & "s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID "
        sqlstr = sqlstr & "WHERE     ((SELECT     COUNT(SYSID) AS CNT "
        sqlstr = sqlstr & "FROM         s3STOCKSUPPS AS s3STOCKSUPPS_1 "
        sqlstr = sqlstr & "WHERE     (sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID) AND (sRANGEID = s3RANGES.SYSID) AND (sSUPPID = s3STOCKSUPPS_2.sSUPPID)) > 1) "
        sqlstr = sqlstr & "ORDER BY s3STOCKDESCRIPTION.sOURCODE, s3RANGES.rRANGENAME"
        BarSelCMD.CommandText = sqlstr
        ' A timeout of 0 lets the selection and each delete run without a time limit.
        BarSelCMD.CommandTimeout = 0
        DelCMD.CommandTimeout = 0

        lblStat.Text = "Retrieving records..."
        lblStat.Refresh()
        DelCMD.CommandText = sqlstr
        ' The reader is opened on DelCMD while the deletes go through BarSelCMD, so that each
        ' command runs only one statement at a time.
        ldr = DelCMD.ExecuteReader
        If ldr.HasRows Then
            Do While ldr.Read

                tblCnt += 1

                sqlstr = "DELETE FROM s3STOCKSUPPS WHERE sSTOCKID=" & ldr.Item("sSTOCKID").ToString & " AND sRANGEID=" & ldr.Item("RANGEID").ToString _
                & " AND SYSID <> " & ldr.Item("STOCKSUPPID").ToString
                ' Every row for the stock and range except STOCKSUPPID is deleted, whatever its
                ' supplier. For example, rows 5 and 7 for supplier A and row 9 for supplier B
                ' leave only row 9.
                BarSelCMD.CommandText = sqlstr
                Try
                    delCnt += BarSelCMD.ExecuteNonQuery
                Catch ex As Exception
                    ' Failed deletes are counted but their messages are not kept. Only the total
                    ' appears in the final status.
                    er += 1
                End Try
                lblStat.Text = tblCnt.ToString
                lblStat.Refresh()
            Loop
        End If
        ldr.Close()
        ' tblCnt counts stock and range pairs processed, and delCnt counts rows removed.
        lblStat.Text = "Done. " & tblCnt.ToString & " products in ranges, " & delCnt.ToString & " records removed. " & er.ToString & " errors."
        SimpleButton3.Enabled = True
        Exit Sub
    End Sub

    ''' <summary>
    ''' Clicking btnIntakeAnal has no effect, because the handler returns at once.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIntakeAnal.Click

        Exit Sub
    End Sub


End Class
