' Converts legacy stock data into the newer stock tables in two independent passes. convertEdging
' reads the edge flags and types on s3STOCKSTRUCTURE and writes one AGSTOCKSTRUCTURE row per edged
' side under the 'Edge' route, plus an S3STOCKROUTING entry for the 'EB' stage.
' convertStockCategory maps each S3STOCKMASTER item's SKBBTYPE description to S3ORDERTYPELEVEL1
' ids and writes agSTOCKAVAILABILITY rows. Both passes read through an ADODB recordset on
' myDad.myConnection, write through an OleDbCommand on myDad.myOleConnection, and send one batched
' SQL string per item. Both also size dradetixProgBar with setupProgBar before looping, step it
' and lblStat for each record, then reset and hide it.
Imports ADODB
Imports System.Data.OleDb

Partial Public Class frmReportStore1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Shared by both conversions; setupProgBar must set its range before PerformStep is called.
    ''' </summary>
    Friend WithEvents dradetixProgBar As DevExpress.XtraEditors.ProgressBarControl

    ''' <summary>
    ''' A stockID of 0 converts every edged stock row; a positive stockID converts only that item.
    ''' Nothing is written unless both the 'Edge' route type and the 'EB' route stage exist; a
    ''' missing one only shows a message.
    ''' </summary>
    Private Sub convertEdging(Optional ByVal stockID As Integer = 0)
        Dim iEdgeID As Integer
        Dim hadEdge As Boolean
        Dim clearCount As Integer = 0
        Dim mySQL As String
        Dim oCmd As New OleDbCommand
        Dim myE2kRecordset As New ADODB.Recordset
        oCmd.Connection = myDad.myOleConnection
        ' GetID returning 0 is treated as no match, which gates both lookups below.
        Dim routeID As Integer = s3GBCode.GetID("SYSROUTETYPETYPES", "agROUTETYPETYPES", "ROUTENAME = 'Edge'", myDad)
        Dim stageID As Integer
        If routeID = 0 Then
            s3GBCode.cMsgBoxOK("OK", "Cannot find a stock work route name called 'Edge'. Please check the route maintenance screen.", "No Edge Stock Work Route Found")
        Else
            stageID = s3GBCode.GetID("SYSID", "S3ROUTESTAGES", "RROUTECODE = 'EB'", myDad)
            If stageID = 0 Then
                s3GBCode.cMsgBoxOK("OK", "Cannot find a route name with code 'EB'. Please check the route new screen.", "No EB Route Found")
            Else
                myE2kRecordset.ActiveConnection = myDad.myConnection

                clearCount = 0
                ' Each EDGEnTYPE is resolved through agSTOCKEDGE (sSYSSTOCKEDGE to sEDGECODE) and
                ' then agSTOCKWORKSUBSTYPE (by sCode) into EDGE1..EDGE4. The outer joins keep the
                ' stock row when some sides have no type, and those EDGEn columns come back null.
                ' The WHERE clause keeps rows where any side is flagged 'TRUE' or has a type.
                mySQL = "SELECT     s3STOCKSTRUCTURE.sSTOCKID, s3STOCKDESCRIPTION.sOURCODE, s3STOCKSTRUCTURE.sX, s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ, "
                mySQL &= " agSTOCKWORKSUBSTYPE.sysSTOCKWORKSUBSTYPE AS EDGE1, agSTOCKWORKSUBSTYPE_1.sysSTOCKWORKSUBSTYPE AS EDGE2, "
                mySQL &= " agSTOCKWORKSUBSTYPE_2.sysSTOCKWORKSUBSTYPE AS EDGE3, agSTOCKWORKSUBSTYPE_3.sysSTOCKWORKSUBSTYPE AS EDGE4"
                mySQL &= " FROM         agSTOCKWORKSUBSTYPE AS agSTOCKWORKSUBSTYPE_2 INNER JOIN"
                mySQL &= " agSTOCKEDGE AS agSTOCKEDGE_2 ON agSTOCKWORKSUBSTYPE_2.sCode = agSTOCKEDGE_2.sEDGECODE RIGHT OUTER JOIN"
                mySQL &= " agSTOCKWORKSUBSTYPE AS agSTOCKWORKSUBSTYPE_3 INNER JOIN"
                mySQL &= " agSTOCKEDGE AS agSTOCKEDGE_3 ON agSTOCKWORKSUBSTYPE_3.sCode = agSTOCKEDGE_3.sEDGECODE RIGHT OUTER JOIN"
                mySQL &= " s3STOCKSTRUCTURE INNER JOIN"
                mySQL &= " s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID ON "
                mySQL &= " agSTOCKEDGE_3.sSYSSTOCKEDGE = s3STOCKSTRUCTURE.EDGE4TYPE ON "
                mySQL &= " agSTOCKEDGE_2.sSYSSTOCKEDGE = s3STOCKSTRUCTURE.EDGE3TYPE LEFT OUTER JOIN"
                mySQL &= " agSTOCKWORKSUBSTYPE AS agSTOCKWORKSUBSTYPE_1 INNER JOIN"
                mySQL &= " agSTOCKEDGE AS agSTOCKEDGE_1 ON agSTOCKWORKSUBSTYPE_1.sCode = agSTOCKEDGE_1.sEDGECODE ON "
                mySQL &= " s3STOCKSTRUCTURE.EDGE2TYPE = agSTOCKEDGE_1.sSYSSTOCKEDGE LEFT OUTER JOIN"
                mySQL &= " agSTOCKWORKSUBSTYPE INNER JOIN"
                mySQL &= " agSTOCKEDGE ON agSTOCKWORKSUBSTYPE.sCode = agSTOCKEDGE.sEDGECODE ON "
                mySQL &= " s3STOCKSTRUCTURE.EDGE1TYPE = agSTOCKEDGE.sSYSSTOCKEDGE"
                mySQL &= " WHERE     ((s3STOCKSTRUCTURE.sEDGE1 = 'TRUE') OR"
                mySQL &= " (s3STOCKSTRUCTURE.sEDGE2 = 'TRUE') OR"
                mySQL &= " (s3STOCKSTRUCTURE.sEDGE3 = 'TRUE') OR"
                mySQL &= " (s3STOCKSTRUCTURE.sEDGE4 = 'TRUE') OR"
                mySQL &= " (s3STOCKSTRUCTURE.EDGE1TYPE IS NOT NULL) OR"
                mySQL &= " (s3STOCKSTRUCTURE.EDGE2TYPE IS NOT NULL) OR"
                mySQL &= " (s3STOCKSTRUCTURE.EDGE3TYPE IS NOT NULL) OR"
                mySQL &= " (s3STOCKSTRUCTURE.EDGE4TYPE IS NOT NULL)) "
                If stockID > 0 Then
                    mySQL &= " AND s3STOCKSTRUCTURE.SSTOCKID = " & stockID
                    ' Single-item mode refuses an item that already has rows under the Edge route.
                    ' It exits before the recordset or progress bar are touched.
                    oCmd.CommandText = "SELECT count(SSTOCKID) FROM AGSTOCKSTRUCTURE WHERE SSTOCKID = " & stockID & " AND ROUTECODE = " & routeID
                    If oCmd.ExecuteScalar > 0 Then
                        s3GBCode.cMsgBoxOK("OK", "The stock item you've entered already has edging setup in the new stock module.", "Edging Already Exists")
                        Exit Sub
                    End If
                Else
                    ' Whole-table mode first removes every Edge-route row, so a full rerun
                    ' rebuilds the data rather than duplicating it.
                    oCmd.CommandText = "DELETE FROM AGSTOCKSTRUCTURE WHERE ROUTECODE = " & routeID
                    oCmd.ExecuteScalar()
                End If
                mySQL &= " ORDER BY s3STOCKSTRUCTURE.SSTOCKID"
                ' A static cursor is used so that RecordCount is available for the progress bar
                ' and the "n of m" status text.
                myE2kRecordset.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenStatic)
                setupProgBar(myE2kRecordset.RecordCount)
                hadEdge = False
                If Not myE2kRecordset.EOF Then
                    myE2kRecordset.MoveFirst()
                    Do While Not myE2kRecordset.EOF
                        clearCount += 1
                        lblStat.Text = clearCount.ToString & " of " & myE2kRecordset.RecordCount.ToString
                        lblStat.Update()
                        ' The per-item batch restarts empty, so a statement is never resent for
                        ' the next stock item.
                        mySQL = ""
                        hadEdge = False
                        ' Each typed side becomes one line segment on the panel's X/Y face. For
                        ' example, with SX=600 and SY=400: EDGE4 runs from (0,0) to (600,0), EDGE1
                        ' from (600,0) to (600,400), EDGE2 from (0,400) to (600,400), and EDGE3
                        ' from (0,0) to (0,400). Z is always 0, SIDENUMBER is 2, SUBTYPE is the
                        ' work subtype id and SYSROUTEID is the stage id.
                        If s3GBCode.FixNullInt(myE2kRecordset.Fields("EDGE4").Value) > 0 Then
                            hadEdge = True
                            iEdgeID = myE2kRecordset.Fields("EDGE4").Value
                            mySQL = "INSERT INTO AGSTOCKSTRUCTURE(SYSSTOCKSTRUCTURE, SSTOCKID, ROUTECODE, STARTX, STARTY, STARTZ, ENDX, ENDY, ENDZ, SIDENUMBER, SUBTYPE, SYSROUTEID)"
                            ' Every inserted row takes a fresh key from GetNewSeed, so two sides
                            ' of one item never share a key.
                            mySQL = mySQL & " VALUES (" & s3GBCode.GetNewSeed(myDad) & ", " & myE2kRecordset.Fields("SSTOCKID").Value & "," & routeID & ",0,0,0," & myE2kRecordset.Fields("SX").Value & ",0,0,2," & iEdgeID & "," & stageID & ")"
                        End If
                        If s3GBCode.FixNullInt(myE2kRecordset.Fields("EDGE1").Value) > 0 Then
                            hadEdge = True
                            iEdgeID = myE2kRecordset.Fields("EDGE1").Value
                            mySQL &= " INSERT INTO AGSTOCKSTRUCTURE(SYSSTOCKSTRUCTURE, SSTOCKID, ROUTECODE, STARTX, STARTY, STARTZ, ENDX, ENDY, ENDZ, SIDENUMBER, SUBTYPE, SYSROUTEID)"
                            mySQL = mySQL & " VALUES (" & s3GBCode.GetNewSeed(myDad) & ", " & myE2kRecordset.Fields("SSTOCKID").Value & "," & routeID & "," & myE2kRecordset.Fields("SX").Value & ",0,0," & myE2kRecordset.Fields("SX").Value & "," & myE2kRecordset.Fields("SY").Value & ",0,2," & iEdgeID & "," & stageID & ")"
                        End If
                        If s3GBCode.FixNullInt(myE2kRecordset.Fields("EDGE2").Value) > 0 Then
                            hadEdge = True
                            iEdgeID = myE2kRecordset.Fields("EDGE2").Value
                            mySQL &= " INSERT INTO AGSTOCKSTRUCTURE(SYSSTOCKSTRUCTURE, SSTOCKID, ROUTECODE, STARTX, STARTY, STARTZ, ENDX, ENDY, ENDZ, SIDENUMBER, SUBTYPE, SYSROUTEID)"
                            mySQL = mySQL & " VALUES (" & s3GBCode.GetNewSeed(myDad) & ", " & myE2kRecordset.Fields("SSTOCKID").Value & "," & routeID & ",0," & myE2kRecordset.Fields("SY").Value & ",0," & myE2kRecordset.Fields("SX").Value & "," & myE2kRecordset.Fields("SY").Value & ",0,2," & iEdgeID & "," & stageID & ")"
                        End If
                        If s3GBCode.FixNullInt(myE2kRecordset.Fields("EDGE3").Value) > 0 Then
                            hadEdge = True
                            iEdgeID = myE2kRecordset.Fields("EDGE3").Value
                            mySQL &= " INSERT INTO AGSTOCKSTRUCTURE(SYSSTOCKSTRUCTURE, SSTOCKID, ROUTECODE, STARTX, STARTY, STARTZ, ENDX, ENDY, ENDZ, SIDENUMBER, SUBTYPE, SYSROUTEID)"
                            mySQL = mySQL & " VALUES (" & s3GBCode.GetNewSeed(myDad) & ", " & myE2kRecordset.Fields("SSTOCKID").Value & "," & routeID & ",0,0,0,0," & myE2kRecordset.Fields("SY").Value & ",0,2," & iEdgeID & "," & stageID & ")"
                        End If
                        ' The routing stage is added only when at least one side produced a row
                        ' and routeCheck finds no existing EB entry for the item. The time is
                        ' stored as text in MM/dd/yyyy HH:mm form, for example 03/07/2024 14:05.
                        If hadEdge And Not routeCheck(myE2kRecordset.Fields("SSTOCKID").Value) Then
                            mySQL = mySQL & " ;INSERT INTO S3STOCKROUTING(SYSID,SSTOCKID, SSTAGE, STIME) VALUES (" & s3GBCode.GetNewSeed(myDad) & "," & myE2kRecordset.Fields("SSTOCKID").Value & "," & stageID & ",'" & Format(Now, "MM/dd/yyyy HH:mm") & "')"
                        End If
                        ' The batch stays empty when a row matched only through its sEDGEn flags
                        ' and none of its EDGEn values resolved above 0. In that case nothing is
                        ' executed, but the progress bar still advances.
                        If Not mySQL = "" Then
                            Try
                                oCmd.CommandText = mySQL
                                oCmd.ExecuteScalar()
                            Catch ex As Exception
                                ' The full exception goes to the clipboard. Exit Do stops the
                                ' remaining items, items already written stay in place, and the
                                ' recordset is still closed after the loop.
                                Clipboard.SetText(ex.ToString)

                                s3GBCode.cMsgBoxOK("OK", "Error when converting edging for " & myE2kRecordset.Fields("SSTOCKID").Value.ToString & ". The full error has been copied to your clip board, please forward this to Dradetix along with the aforementioned stock id.", "Error")
                                Exit Do
                            End Try
                        End If

                        dradetixProgBar.PerformStep()
                        dradetixProgBar.Update()
                        myE2kRecordset.MoveNext()
                    Loop
                End If
                ' Runs whether the loop ended normally or by Exit Do, leaving the progress bar
                ' hidden and at 0 for the next run.
                myE2kRecordset.Close()
                dradetixProgBar.Position = 0
                dradetixProgBar.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the stock item already has an S3STOCKROUTING row at the 'EB' stage. The
    ''' stage id is looked up again on every call, which costs two queries per edged item.
    ''' </summary>
    Function routeCheck(ByVal stockID As Integer) As Boolean
        Dim oCmd As OleDbCommand
        Dim stageID As Integer = s3GBCode.GetID("SYSID", "S3ROUTESTAGES", "RROUTECODE = 'EB'", myDad)
        oCmd = New OleDbCommand
        oCmd.Connection = myDad.myOleConnection
        oCmd.CommandText = "SELECT COUNT(SYSID) FROM S3STOCKROUTING WHERE SSTOCKID = " & stockID & " AND SSTAGE = " & stageID
        ' FixNullInt is applied to the COUNT result before it is compared with 0.
        If s3GBCode.FixNullInt(oCmd.ExecuteScalar()) > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' With Minimum 0 and Step 1, one PerformStep per record fills the bar exactly at max. For
    ''' example, 250 records give 250 steps.
    ''' </summary>
    Sub setupProgBar(ByVal max As Integer)
        dradetixProgBar.Visible = True
        dradetixProgBar.Position = 0
        dradetixProgBar.Properties.Minimum = 0
        dradetixProgBar.Properties.Step = 1
        dradetixProgBar.Properties.Maximum = max

    End Sub

    ''' <summary>
    ''' A stockID of 0 walks all of S3STOCKMASTER; a positive value walks only the row whose SYSID
    ''' matches. An item is converted only if it has no agSTOCKAVAILABILITY rows yet and a positive
    ''' SKBBTYPE, so a rerun skips items that were already converted.
    ''' </summary>
    Private Sub convertStockCategory(Optional ByVal stockID As Integer = 0)
        Dim clearCount As Integer = 0
        Dim i As Integer
        Dim oCmd As New OleDbCommand
        oCmd.Connection = myDad.myOleConnection
        Dim querySQL As String = "SELECT * FROM S3STOCKMASTER "
        If stockID > 0 Then querySQL &= " WHERE SYSID = " & stockID
        Dim myE2kRecordset As New ADODB.Recordset
        i = 0
        Dim roomCategory As String = ""
        Dim catID As Integer = 0
        Dim z As New Collection
        ' The keyset cursor supplies the RecordCount used by setupProgBar and the status label.
        myE2kRecordset.Open(querySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        setupProgBar(myE2kRecordset.RecordCount)
        If Not myE2kRecordset.EOF Then
            myE2kRecordset.MoveFirst()
            Do While Not myE2kRecordset.EOF
                clearCount += 1
                lblStat.Text = clearCount.ToString & " of " & myE2kRecordset.RecordCount.ToString
                lblStat.Update()
                ' The collection of category ids is emptied for each item, so ids never carry over
                ' from the previous stock row.
                z.Clear()
                querySQL = ""
                oCmd.CommandText = "SELECT COUNT(STOCKID) FROM agSTOCKAVAILABILITY WHERE STOCKID = " & myE2kRecordset.Fields("SYSID").Value
                ' Both conditions must hold: no existing availability rows for this SYSID, and an
                ' SKBBTYPE that FixNullInt turns into a value above 0.
                If (oCmd.ExecuteScalar = 0) And s3GBCode.FixNullInt(myE2kRecordset.Fields("SKBBTYPE").Value) > 0 Then


                    roomCategory = s3GBCode.GetText("SDESCRIPTION", "S3KBBTYPE", "SYSID = " & myE2kRecordset.Fields("SKBBTYPE").Value, myDad)
                    ' Combined room descriptions expand to several level-1 categories. For
                    ' example, "Bathroom/Kitchen" yields the KITCHEN and BATHROOM ids and so two
                    ' inserts, while "All" yields three. Any other description is upper-cased and
                    ' matched directly against LDESC, so "Kitchen" looks up 'KITCHEN'.
                    Select Case roomCategory

                        Case "All"
                            catID = s3GBCode.GetID("SYSID", "S3ORDERTYPELEVEL1", "LDESC = 'KITCHEN'", myDad)
                            z.Add(catID)
                            catID = s3GBCode.GetID("SYSID", "S3ORDERTYPELEVEL1", "LDESC = 'BEDROOM'", myDad)
                            z.Add(catID)
                            catID = s3GBCode.GetID("SYSID", "S3ORDERTYPELEVEL1", "LDESC = 'BATHROOM'", myDad)
                            z.Add(catID)
                        Case "Bathroom/Bedroom"
                            catID = s3GBCode.GetID("SYSID", "S3ORDERTYPELEVEL1", "LDESC = 'BEDROOM'", myDad)
                            z.Add(catID)
                            catID = s3GBCode.GetID("SYSID", "S3ORDERTYPELEVEL1", "LDESC = 'BATHROOM'", myDad)
                            z.Add(catID)
                        Case "Bathroom/Kitchen"
                            catID = s3GBCode.GetID("SYSID", "S3ORDERTYPELEVEL1", "LDESC = 'KITCHEN'", myDad)
                            z.Add(catID)
                            catID = s3GBCode.GetID("SYSID", "S3ORDERTYPELEVEL1", "LDESC = 'BATHROOM'", myDad)
                            z.Add(catID)
                        Case "Bedroom/Kitchen"
                            catID = s3GBCode.GetID("SYSID", "S3ORDERTYPELEVEL1", "LDESC = 'KITCHEN'", myDad)
                            z.Add(catID)
                            catID = s3GBCode.GetID("SYSID", "S3ORDERTYPELEVEL1", "LDESC = 'BEDROOM'", myDad)
                            z.Add(catID)
                        Case Else
                            catID = s3GBCode.GetID("SYSID", "S3ORDERTYPELEVEL1", "LDESC = '" & roomCategory.ToUpper & "'", myDad)
                            z.Add(catID)
                    End Select

                    ' Collection indices start at 1. Each id adds one semicolon-terminated INSERT
                    ' with its own GetNewSeed key to a single batch.
                    For i = 1 To z.Count
                        querySQL = querySQL & " INSERT INTO agSTOCKAVAILABILITY (SYSSTOCKAVAILABILITY, STOCKID, STOCKTYPE) VALUES (" & s3GBCode.GetNewSeed(myDad) & ", " & myE2kRecordset.Fields("SYSID").Value & ", " & z(i) & "); "
                    Next
                    If Not querySQL = "" Then
                        oCmd.CommandText = querySQL
                        Try
                            oCmd.ExecuteScalar()
                        Catch ex As Exception
                            ' The message names the item by its SOURCODE. The clipboard receives
                            ' both the exception and the failing SQL, and Exit Do stops further
                            ' items.
                            s3GBCode.cMsgBoxOK("OK", "Error adding stock types for stock item " & s3GBCode.GetText("SOURCODE", "S3STOCKDESCRIPTION", "SSTOCKID = " & myE2kRecordset.Fields("SYSID").Value, myDad) & ". The full error has been copied to your clip board, please forward this to Dradetix along with this aforementioned message.", "Error")
                            Clipboard.SetText(ex.ToString() & System.Environment.NewLine & querySQL)
                            Exit Do
                        End Try

                    End If
                End If
                dradetixProgBar.PerformStep()
                dradetixProgBar.Update()
                myE2kRecordset.MoveNext()
            Loop
        End If
        ' Cleanup matches convertEdging: the recordset is closed and the progress bar is reset and
        ' hidden, even after an error stopped the loop.
        myE2kRecordset.Close()
        dradetixProgBar.Position = 0
        dradetixProgBar.Visible = False

    End Sub


End Class
