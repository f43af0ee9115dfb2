' Generates derived rows for stock items in this report form. Edge settings become edge-banding
' rows in AGSTOCKSTRUCTURE plus a routing stage, and KBB types become room-type rows in
' agSTOCKAVAILABILITY. Both converters read source rows through an ADODB recordset on
' myDad.myConnection and write through an OleDb command on myDad.myOleConnection. For each stock
' they build one batch of INSERT statements and execute it once. Passing no stock ID, or zero,
' processes every stock. setupProgBar is called with the record count before each loop, so one
' PerformStep per record fills the bar, and it is reset and hidden on normal completion.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmReportStore
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For every stock with any edge set, writes one AGSTOCKSTRUCTURE row per edge that has a work
    ''' subtype. It adds an S3STOCKROUTING row when routeCheck returns False for that stock.
    ''' Processing stops at the first failed batch.
    ''' </summary>
    Private Sub convertEdging(Optional ByVal stockID As Int32 = 0)

        Dim bFirst As Boolean


        Dim rsEdging As ADODB.Recordset
        Dim objGlobSysparm As Object
        Dim strSQL As String
        Dim lngRecsAffected As Object
        Dim sSTOCKID As Integer
        Dim bEdging As Boolean
        Dim i As Integer
        Dim l As Int64
        Dim iEdge As Integer
        Dim oCmd As OleDb.OleDbCommand

        Dim lngRouteType As Integer
        Dim lngRouteCode As Integer
        Dim h As Integer = 0

        'see if the stock has edging and if so produce it's records

        rsEdging = New ADODB.Recordset

        oCmd = New OleDb.OleDbCommand
        oCmd.Connection = myDad.myOleConnection

        ' Both IDs are looked up once and reused for every row. The route type goes into the
        ' ROUTECODE column, and the route stage code goes into SYSROUTEID and the routing SSTAGE.
        lngRouteType = s3GBCode.GetID("SYSROUTETYPETYPES", "agROUTETYPETYPES", "ROUTENAME = 'Edge'", myDad)
        lngRouteCode = s3GBCode.GetID("SYSID", "S3ROUTESTAGES", "RROUTECODE = 'EB'", myDad)

        iEdge = 0
        ' Each of the four edges maps its EDGEnTYPE through agSTOCKEDGE to agSTOCKWORKSUBSTYPE by
        ' an inner join. That pair is then outer-joined to the stock, so a stock missing some
        ' edges still returns a row with NULL in those EDGEn columns.
        strSQL = "SELECT     s3STOCKSTRUCTURE.sSTOCKID, s3STOCKDESCRIPTION.sOURCODE, s3STOCKSTRUCTURE.sX, s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ, "
        strSQL = strSQL & " agSTOCKWORKSUBSTYPE.sysSTOCKWORKSUBSTYPE AS EDGE1, agSTOCKWORKSUBSTYPE_1.sysSTOCKWORKSUBSTYPE AS EDGE2, "
        strSQL = strSQL & " agSTOCKWORKSUBSTYPE_2.sysSTOCKWORKSUBSTYPE AS EDGE3, agSTOCKWORKSUBSTYPE_3.sysSTOCKWORKSUBSTYPE AS EDGE4"
        strSQL = strSQL & " FROM         agSTOCKWORKSUBSTYPE AS agSTOCKWORKSUBSTYPE_2 INNER JOIN"
        strSQL = strSQL & " agSTOCKEDGE AS agSTOCKEDGE_2 ON agSTOCKWORKSUBSTYPE_2.sCode = agSTOCKEDGE_2.sEDGECODE RIGHT OUTER JOIN"
        strSQL = strSQL & " agSTOCKWORKSUBSTYPE AS agSTOCKWORKSUBSTYPE_3 INNER JOIN"
        strSQL = strSQL & " agSTOCKEDGE AS agSTOCKEDGE_3 ON agSTOCKWORKSUBSTYPE_3.sCode = agSTOCKEDGE_3.sEDGECODE RIGHT OUTER JOIN"
        strSQL = strSQL & " s3STOCKSTRUCTURE INNER JOIN"
        strSQL = strSQL & " s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID ON "
        strSQL = strSQL & " agSTOCKEDGE_3.sSYSSTOCKEDGE = s3STOCKSTRUCTURE.EDGE4TYPE ON "
        strSQL = strSQL & " agSTOCKEDGE_2.sSYSSTOCKEDGE = s3STOCKSTRUCTURE.EDGE3TYPE LEFT OUTER JOIN"
        strSQL = strSQL & " agSTOCKWORKSUBSTYPE AS agSTOCKWORKSUBSTYPE_1 INNER JOIN"
        strSQL = strSQL & " agSTOCKEDGE AS agSTOCKEDGE_1 ON agSTOCKWORKSUBSTYPE_1.sCode = agSTOCKEDGE_1.sEDGECODE ON "
        strSQL = strSQL & " s3STOCKSTRUCTURE.EDGE2TYPE = agSTOCKEDGE_1.sSYSSTOCKEDGE LEFT OUTER JOIN"
        strSQL = strSQL & " agSTOCKWORKSUBSTYPE INNER JOIN"
        strSQL = strSQL & " agSTOCKEDGE ON agSTOCKWORKSUBSTYPE.sCode = agSTOCKEDGE.sEDGECODE ON "
        strSQL = strSQL & " s3STOCKSTRUCTURE.EDGE1TYPE = agSTOCKEDGE.sSYSSTOCKEDGE"
        ' A stock qualifies if any side has its text flag equal to 'TRUE' or a non-null edge type,
        ' so one edge is enough to include it.
        strSQL = strSQL & " WHERE     ((s3STOCKSTRUCTURE.sEDGE1 = 'TRUE') OR"
        strSQL = strSQL & " (s3STOCKSTRUCTURE.sEDGE2 = 'TRUE') OR"
        strSQL = strSQL & " (s3STOCKSTRUCTURE.sEDGE3 = 'TRUE') OR"
        strSQL = strSQL & " (s3STOCKSTRUCTURE.sEDGE4 = 'TRUE') OR"
        strSQL = strSQL & " (s3STOCKSTRUCTURE.EDGE1TYPE IS NOT NULL) OR"
        strSQL = strSQL & " (s3STOCKSTRUCTURE.EDGE2TYPE IS NOT NULL) OR"
        strSQL = strSQL & " (s3STOCKSTRUCTURE.EDGE3TYPE IS NOT NULL) OR"
        strSQL = strSQL & " (s3STOCKSTRUCTURE.EDGE4TYPE IS NOT NULL)) "
        If stockID > 0 Then
            strSQL = strSQL & " AND s3STOCKSTRUCTURE.SSTOCKID = " & stockID
        End If
        ' Ordering by stock ID makes the status count and any error message follow a predictable
        ' sequence.
        strSQL = strSQL & " ORDER BY s3STOCKSTRUCTURE.SSTOCKID"

        'open the table
        rsEdging.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        Call setupProgBar(rsEdging.RecordCount)
        bFirst = False

        If Not rsEdging.EOF Then
            rsEdging.MoveFirst()
            Do While Not rsEdging.EOF
                h = h + 1
                lblStat.Text = h.ToString & " of " & rsEdging.RecordCount.ToString
                lblStat.Update()
                ' The batch starts empty for each stock. A stock selected only by a 'TRUE' flag,
                ' with no subtype above zero, leaves it empty, and nothing is executed for it.
                strSQL = ""
                bEdging = False

                ' Edge 1 runs along the X axis from the origin. With SX=600, it goes from (0,0,0)
                ' to (600,0,0). Every edge row uses SIDENUMBER 2.
                If s3GBCode.FixNullInt(rsEdging.Fields("EDGE1").Value) > 0 Then

                    bEdging = True
                    iEdge = rsEdging.Fields("EDGE1").Value
                    strSQL = "INSERT INTO AGSTOCKSTRUCTURE(SYSSTOCKSTRUCTURE, SSTOCKID, ROUTECODE, STARTX, STARTY, STARTZ, ENDX, ENDY, ENDZ, SIDENUMBER, SUBTYPE, SYSROUTEID)"
                    strSQL = strSQL & " VALUES (" & s3GBCode.GetNewSeed(myDad) & ", "
                    strSQL = strSQL & rsEdging.Fields("SSTOCKID").Value & "," & lngRouteType & ",0,0,0,"
                    strSQL = strSQL & rsEdging.Fields("SX").Value & ",0,0,2," & iEdge & "," & lngRouteCode & ")"

                End If

                ' Edge 2 is the far X side. With SX=600 and SY=300, it goes from (600,0,0) to
                ' (600,300,0).
                If s3GBCode.FixNullInt(rsEdging.Fields("EDGE2").Value) > 0 Then

                    bEdging = True
                    iEdge = rsEdging.Fields("EDGE2").Value
                    ' Later edge inserts are appended to the same batch string as the first, so
                    ' all edges of one stock are sent in a single command.
                    strSQL = strSQL & " INSERT INTO AGSTOCKSTRUCTURE(SYSSTOCKSTRUCTURE, SSTOCKID, ROUTECODE, STARTX, STARTY, STARTZ, ENDX, ENDY, ENDZ, SIDENUMBER, SUBTYPE, SYSROUTEID)"
                    strSQL = strSQL & " VALUES (" & s3GBCode.GetNewSeed(myDad) & ", "
                    strSQL = strSQL & rsEdging.Fields("SSTOCKID").Value & "," & lngRouteType & "," & rsEdging.Fields("SX").Value & ",0,0,"
                    strSQL = strSQL & rsEdging.Fields("SX").Value & "," & rsEdging.Fields("SY").Value & ",0,2," & iEdge & "," & lngRouteCode & ")"
                End If

                ' Edge 3 is the far Y side, parallel to edge 1. With SX=600 and SY=300, it goes
                ' from (0,300,0) to (600,300,0).
                If s3GBCode.FixNullInt(rsEdging.Fields("EDGE3").Value) > 0 Then

                    bEdging = True
                    iEdge = rsEdging.Fields("EDGE3").Value

                    strSQL = strSQL & " INSERT INTO AGSTOCKSTRUCTURE(SYSSTOCKSTRUCTURE, SSTOCKID, ROUTECODE, STARTX, STARTY, STARTZ, ENDX, ENDY, ENDZ, SIDENUMBER, SUBTYPE, SYSROUTEID)"
                    strSQL = strSQL & " VALUES (" & s3GBCode.GetNewSeed(myDad) & ", "
                    strSQL = strSQL & rsEdging.Fields("SSTOCKID").Value & "," & lngRouteType & ",0," & rsEdging.Fields("SY").Value & ",0,"
                    strSQL = strSQL & rsEdging.Fields("SX").Value & "," & rsEdging.Fields("SY").Value & ",0,2," & iEdge & "," & lngRouteCode & ")"
                End If

                ' Edge 4 runs along the Y axis from the origin. With SY=300, it goes from (0,0,0)
                ' to (0,300,0).
                If s3GBCode.FixNullInt(rsEdging.Fields("EDGE4").Value) > 0 Then

                    bEdging = True
                    iEdge = rsEdging.Fields("EDGE4").Value
                    strSQL = strSQL & " INSERT INTO AGSTOCKSTRUCTURE(SYSSTOCKSTRUCTURE, SSTOCKID, ROUTECODE, STARTX, STARTY, STARTZ, ENDX, ENDY, ENDZ, SIDENUMBER, SUBTYPE, SYSROUTEID)"
                    strSQL = strSQL & " VALUES (" & s3GBCode.GetNewSeed(myDad) & ", "
                    strSQL = strSQL & rsEdging.Fields("SSTOCKID").Value & "," & lngRouteType & ",0,0,0,0,"
                    strSQL = strSQL & rsEdging.Fields("SY").Value & ",0,2," & iEdge & "," & lngRouteCode & ")"
                End If

                ' The routing stage is added only when at least one edge row was generated and
                ' routeCheck reports no existing route for this stock.
                If bEdging And Not routeCheck(rsEdging.Fields("SSTOCKID").Value) Then
                    strSQL = strSQL & " ;INSERT INTO S3STOCKROUTING(SYSID,SSTOCKID, SSTAGE, STIME) VALUES ("
                    strSQL = strSQL & s3GBCode.GetNewSeed(myDad) & ","
                    strSQL = strSQL & rsEdging.Fields("SSTOCKID").Value & "," & lngRouteCode & ",'"
                    ' STIME is stored as text in month/day/year 24-hour form, for example
                    ' 03/07/2024 14:05.
                    strSQL = strSQL & VB.Format(VB.Now, "MM/dd/yyyy HH:mm") & "')"
                End If

                ' The whole batch for one stock runs in one call, and the scalar result is
                ' ignored.
                If strSQL <> "" Then
                    'output and exit
                    Try
                        oCmd.CommandText = strSQL
                        oCmd.ExecuteScalar()
                    Catch ex As Exception
                        ' On any failure the user sees the stock ID, and the jump to finish
                        ' abandons all remaining rows. Batches already executed for earlier stocks
                        ' stay in the database.
                        MsgBox("Error when converting edging for " & rsEdging.Fields("SSTOCKID").Value.ToString)
                        GoTo finish
                    End Try

                End If

                ' The bar steps once per source row, whether or not anything was written, so it
                ' ends at the RecordCount set earlier.
                benProgBar.PerformStep()
                benProgBar.Update()
                rsEdging.MoveNext()
            Loop
        End If

' Reached both after the last row and from the error handler, so the recordset is closed and the
' bar hidden in either case.
finish:

        rsEdging.Close()

        benProgBar.Position = 0
        benProgBar.Visible = False

    End Sub
    ''' <summary>
    ''' Shows the bar from zero with step 1 and the given maximum. Callers pass the record count so
    ''' that one PerformStep per record reaches the end exactly.
    ''' </summary>
    Public Sub setupProgBar(ByVal max As Integer)

        benProgBar.Visible = True
        benProgBar.Position = 0
        benProgBar.Properties.Minimum = 0
        benProgBar.Properties.Step = 1
        benProgBar.Properties.Maximum = max

    End Sub

    ''' <summary>
    ''' For each stock that has a KBB type and no availability rows yet, inserts one
    ''' agSTOCKAVAILABILITY row per room type implied by that KBB type's description.
    ''' </summary>
    Private Sub convertStockCategory(Optional ByVal stockID As Int32 = 0)

        Dim rsStockMaster As ADODB.Recordset
        Dim strSQL As String
        Dim oCmd As OleDb.OleDbCommand
        Dim i As Integer
        Dim strKBBDescription As String
        Dim TypeID As Integer
        Dim h As Integer = 0
        Dim iTypes As Collection
        Dim cnt As Integer
        Dim k As Integer

        oCmd = New OleDb.OleDbCommand
        oCmd.Connection = myDad.myOleConnection

        ' A positive stockID restricts the run to that one S3STOCKMASTER row. Otherwise every
        ' stock is read.
        strSQL = "SELECT * FROM S3STOCKMASTER "
        If stockID > 0 Then
            strSQL = strSQL & " WHERE SYSID = " & stockID
        End If

        rsStockMaster = New ADODB.Recordset

        i = 0
        strKBBDescription = ""
        k = 0

        ' One collection is reused for every stock and cleared at the top of each iteration, so
        ' room types never carry over between stocks.
        iTypes = New Collection

        'open the table
        rsStockMaster.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        Call setupProgBar(rsStockMaster.RecordCount)

        ' Finally closes the recordset even if a query throws. No exception is caught, though, so
        ' it propagates and the bar reset after End Try is skipped.
        Try
        If Not rsStockMaster.EOF Then
            rsStockMaster.MoveFirst()
            Do While Not rsStockMaster.EOF
                h = h + 1
                lblStat.Text = h.ToString & " of " & rsStockMaster.RecordCount.ToString
                lblStat.Update()

                iTypes.Clear()
                strSQL = ""

                ' Stocks that already have any availability row are skipped. This lets the
                ' conversion be rerun without duplicating rows.
                oCmd.CommandText = "SELECT COUNT(STOCKID) FROM agSTOCKAVAILABILITY WHERE STOCKID = " & rsStockMaster.Fields("SYSID").Value

                ' The conditions are joined with And, so FixNullInt is evaluated even when the
                ' count is nonzero. Only a stock with no rows and a KBB type above zero is
                ' converted.
                If oCmd.ExecuteScalar = 0 And s3GBCode.FixNullInt(rsStockMaster.Fields("SKBBTYPE").Value) > 0 Then

                    strKBBDescription = s3GBCode.GetText("SDESCRIPTION", "S3KBBTYPE", "SYSID = " & rsStockMaster.Fields("SKBBTYPE").Value, myDad)
                    ' Combined descriptions expand into two or three room types. "All" yields
                    ' KITCHEN, BEDROOM and BATHROOM IDs in that order.
                    Select Case strKBBDescription
                        Case "All"
                            'populate strings for all three types
                            k = s3GBCode.GetID("SYSID", "S3ORDERTYPELEVEL1", "LDESC = 'KITCHEN'", myDad)
                            iTypes.Add(k)
                            k = s3GBCode.GetID("SYSID", "S3ORDERTYPELEVEL1", "LDESC = 'BEDROOM'", myDad)
                            iTypes.Add(k)
                            k = s3GBCode.GetID("SYSID", "S3ORDERTYPELEVEL1", "LDESC = 'BATHROOM'", myDad)
                            iTypes.Add(k)
                        Case "Bathroom/Bedroom"
                            k = s3GBCode.GetID("SYSID", "S3ORDERTYPELEVEL1", "LDESC = 'BEDROOM'", myDad)
                            iTypes.Add(k)
                            k = s3GBCode.GetID("SYSID", "S3ORDERTYPELEVEL1", "LDESC = 'BATHROOM'", myDad)
                            iTypes.Add(k)
                        Case "Bathroom/Kitchen"
                            k = s3GBCode.GetID("SYSID", "S3ORDERTYPELEVEL1", "LDESC = 'KITCHEN'", myDad)
                            iTypes.Add(k)
                            k = s3GBCode.GetID("SYSID", "S3ORDERTYPELEVEL1", "LDESC = 'BATHROOM'", myDad)
                            iTypes.Add(k)
                        Case "Bedroom/Kitchen"
                            k = s3GBCode.GetID("SYSID", "S3ORDERTYPELEVEL1", "LDESC = 'KITCHEN'", myDad)
                            iTypes.Add(k)
                            k = s3GBCode.GetID("SYSID", "S3ORDERTYPELEVEL1", "LDESC = 'BEDROOM'", myDad)
                            iTypes.Add(k)
                        Case Else
                            ' Any other description is matched against LDESC in upper case with
                            ' quotes doubled. For example, "Kitchen" looks up 'KITCHEN', and
                            ' Children's becomes 'CHILDREN''S'.
                            k = s3GBCode.GetID("SYSID", "S3ORDERTYPELEVEL1", "LDESC = '" & strKBBDescription.ToUpper.Replace("'", "''") & "'", myDad)
                            iTypes.Add(k)
                    End Select

                    'lets have one of these for each room type
                    For cnt = 1 To iTypes.Count
                        ' The collection is 1-based, so the loop runs from 1 to Count. Each room
                        ' type gets its own semicolon-terminated INSERT with a fresh seed. "All"
                        ' therefore produces three statements in one batch.
                        strSQL = strSQL & " INSERT INTO agSTOCKAVAILABILITY (SYSSTOCKAVAILABILITY, STOCKID, STOCKTYPE) VALUES ("
                        strSQL = strSQL & s3GBCode.GetNewSeed(myDad) & ", "
                        strSQL = strSQL & rsStockMaster.Fields("SYSID").Value & ", "
                        strSQL = strSQL & iTypes.Item(cnt) & "); "
                    Next

                    ' Every branch above adds at least one type, so a converted stock always has a
                    ' non-empty batch here.
                    If strSQL <> "" Then
                        oCmd.CommandText = strSQL
                        oCmd.ExecuteScalar()
                    End If

                End If

                ' The bar steps once for every stock read, including those skipped because they
                ' already have availability rows or lack a KBB type.
                benProgBar.PerformStep()
                benProgBar.Update()
                rsStockMaster.MoveNext()
            Loop
        End If
        Finally
            rsStockMaster.Close()
        End Try

        ' Reached only when the loop finishes without an exception.
        benProgBar.Position = 0
        benProgBar.Visible = False

    End Sub
End Class
