' Marks checked saw-list rows as being in process, links the matching order lines to a route
' stage, totals the parts and area, and draws a part label onto a print page. btProcessing_Click
' walks the DETAIL table of myDataSet. For each row with CHECK2 set, it stamps s3SAWLIST with
' status 2, a start time and a timing seed shared by the whole click. It then walks the orders of
' the row's batch and their detail lines that match the row's code and stock id, and writes the
' group's lowest-ordered route stage to each line. GetRouting, getTypeCode and getDefaultType are
' lookups over myDad's connections. The print handler reads the structure rows for iStockSYSCODE
' and draws text and two barcodes in millimetres.
Imports ADODB
Imports System.Data.OleDb
Imports System.Runtime.InteropServices


Partial Public Class frmMachines
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Mixes ADODB recordsets on myDad.myConnection with OleDb commands on myDad.myOleConnection,
    ''' so both connections must be open before the click.
    ''' </summary>
    Private Sub btProcessing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btProcessing.Click
        Dim cHasOrder As Integer
        Dim nCUTID As Integer
        Dim strSQL As String
        Dim myCOLOUR As String
        Dim myOrder As String
        Dim myOrderView As String
        Dim fullstr As String
        Dim myDefault As String
        Dim myTypeCode As String
        Dim newMAT As String
        Dim newCOL As String
        Dim newNoBarcode As String
        Dim annot As String
        Dim myCutBarcode As String
        Dim newCodeNumber As String
        Dim timingsec As Long
        Dim newTiming As String
        Dim timingNumber As Long
        Dim nDate As Date
        Dim nIOPartQTY As Integer
        Dim neBallerophonStockCode As Long
        Dim nCodeNumber As String
        Dim X As Integer
        Dim Y As Integer
        Dim mTOTAL As Integer
        Dim mTOTALAREA As Double
        Dim nLastRow As Integer
        Try
            cHasOrder = 0
            strSQL = ""
            mTOTAL = 0
            mTOTALAREA = 0
            ' The seed is taken once before the loop, so every row processed in one click gets the
            ' same TIMINGSEQ value.
            timingsecNumber = GetNewSeed(myDad).ToString
            ' nDate is read once, so all rows updated in this click share an identical STARTPROC.
            ' It is formatted as a four-digit year, month and day, then the time with colons down
            ' to milliseconds.
            nDate = Now()
            D = 0
            nLastRow = myDataSet.Tables("DETAIL").Rows.Count - 1
            For I = 0 To myDataSet.Tables("DETAIL").Rows.Count - 1
                ' Only rows whose CHECK2 column is True are stamped, routed or counted in the
                ' totals.
                If myDataSet.Tables("DETAIL").Rows(I)("CHECK2") = True Then
                    D = D + 1
                    myCutBarcode = "01010"
                    ' Sets CUTstatus to 2 along with the shared start time and seed. The row's
                    ' mSYSID is bound to the single ? placeholder.
                    strSQL = "UPDATE s3SAWLIST SET CUTstatus=2, STARTPROC= '" & Format(nDate, "yyyyMMdd HH:mm:ss:fff") & "', TIMINGSEQ = '"
                    strSQL = strSQL & timingsecNumber.ToString & "' WHERE SYSID=?"

                    Dim myCommand As New OleDbCommand
                    Dim myCommand2 As New OleDbCommand
                    myCommand.Connection = myDad.myOleConnection
                    myCommand2.Connection = myDad.myOleConnection
                    myCommand.CommandText = strSQL
                    myCommand.Parameters.AddWithValue("@SYSID", myDataSet.Tables("DETAIL").Rows(I)("mSYSID"))
                    ' A failure here is only shown in a message box; the order routing and the
                    ' totals below still run for this row.
                    Try
                        myCommand.ExecuteScalar()
                    Catch ex As Exception
                        cMsgBoxOK("OK", "Error :" & If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.ToString), "Error in Cutting Update", True, True)
                    End Try

                    ' The stopwatch is reset and started only when the timer panel is hidden, so
                    ' later rows, or a later click while the panel is showing, keep the earlier
                    ' start.
                    If Not ProcessTimer.Visible Then
                        stpWatch.Reset()
                        ProcessTimer.Visible = True
                        DummyTimer.Start()
                        stpWatch.Start()
                    End If


                    strSQL = ""
                    ' Distinct order IDs linked to this row's batch through s3ORDERBATCH. Single
                    ' quotes in the batch value are doubled before they are spliced into the text.
                    strSQL = strSQL & " SELECT distinct s3ORDERBATCH.ORDERID "
                    strSQL = strSQL & " FROM s3SAWLIST RIGHT OUTER JOIN "
                    strSQL = strSQL & " s3ORDERBATCH ON s3SAWLIST.BATCHNO = s3ORDERBATCH.BATCHNO "
                    strSQL = strSQL & " where s3SAWLISt.batchno = '" & Replace(myDataSet.Tables("DETAIL").Rows(I)("batch").ToString, "'", "''") & "' "

                    Dim rsO As New ADODB.Recordset
                    ' A keyset cursor lets RecordCount give the row count before the loop starts.
                    ' The same query is also filled into dtOrders1, but the loop reads only rsO.
                    rsO.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                    Dim myOrders1 As New OleDbDataAdapter(strSQL, myDad.myOleConnection)
                    Dim dtOrders1 As DataTable = New DataTable("orders")
                    myOrders1.Fill(dtOrders1)

                    ' When the batch has no linked orders, the loop is skipped and the row only
                    ' adds to the totals.
                    If rsO.RecordCount > 0 Then
                        rsO.MoveFirst()

                        Do While rsO.EOF = False

                            strSQL = ""
                            ' Per order, finds the detail lines whose stock item has a
                            ' bill-of-materials child with this row's code and stock id. The SYSID
                            ' returned is the order detail line, not the saw-list row.
                            strSQL = strSQL & " SELECT s3ORDERDETAIL.sITEM, s3STOCKDESCRIPTION_1.sOURCODE, s3STOCKDESCRIPTION.sOURCODE AS childcode, s3ORDERDETAIL.SYSID "
                            strSQL = strSQL & " FROM s3BILLOFMATERIALS LEFT OUTER JOIN "
                            strSQL = strSQL & " s3STOCKDESCRIPTION ON s3BILLOFMATERIALS.bCHILD = s3STOCKDESCRIPTION.sSTOCKID RIGHT OUTER JOIN "
                            strSQL = strSQL & " s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON s3BILLOFMATERIALS.bSTOCKID = s3STOCKDESCRIPTION_1.sSTOCKID RIGHT OUTER JOIN "
                            strSQL = strSQL & " s3ORDERDETAIL ON s3STOCKDESCRIPTION_1.sSTOCKID = s3ORDERDETAIL.sITEM "
                            strSQL = strSQL & " WHERE (s3ORDERDETAIL.sORDERID = '" & Replace(rsO.Fields("ORDERID").Value.ToString(), "'", "''") & "') "
                            strSQL = strSQL & " AND (s3STOCKDESCRIPTION.sOURCODE = '" & Replace(myDataSet.Tables("DETAIL").Rows(I)("Code").ToString, "'", "''") & "' )"
                            strSQL = strSQL & " AND (s3BILLOFMATERIALS.bCHILD = '" & Replace(myDataSet.Tables("DETAIL").Rows(I)("sSTOCKID").ToString, "'", "''") & "' )"

                            Dim rsOD As New ADODB.Recordset
                            rsOD.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                            Dim myOrderDetail As New OleDbDataAdapter(strSQL, myDad.myOleConnection)
                            Dim dtOrderDetail As DataTable = New DataTable("orders")
                            myOrders1.Fill(dtOrders1)

                            If rsOD.RecordCount > 0 Then
                                rsOD.MoveFirst()

                                Do While rsOD.EOF = False
                                    ' cHasOrder carries the current detail line's SYSID into the
                                    ' s3ORDERDETAIL update below.
                                    cHasOrder = rsOD.Fields("SYSID").Value
                                    Dim cRouteSYS As Long = 0

                                    ' Lists the stages of this stock that belong to the global
                                    ' group, sorted by [ORDER]. ExecuteScalar returns the first
                                    ' row's SYSID, which is the lowest-ordered stage.
                                    Dim RoutingStrSQL As String = " SELECT s3ROUTESTAGES.SYSID "
                                    RoutingStrSQL &= " FROM s3STOCKROUTING LEFT OUTER JOIN "
                                    RoutingStrSQL &= " s3ROUTESTAGES ON s3STOCKROUTING.sSTAGE = s3ROUTESTAGES.SYSID "
                                    RoutingStrSQL &= " WHERE (s3ROUTESTAGES.rGROUPID = ?) and "
                                    RoutingStrSQL &= " (sSTOCKID = ?) ORDER BY [ORDER] "

                                    myCommand2.CommandText = RoutingStrSQL
                                    myCommand2.Parameters.Clear()
                                    ' The group number is sent with one space appended to it.
                                    myCommand2.Parameters.AddWithValue("@GROUPID", GlobGroupNumber & " ")
                                    myCommand2.Parameters.AddWithValue("@STOCKID", myDataSet.Tables("DETAIL").Rows(I)("sSTOCKID"))
                                    Try
                                        ' If the lookup throws, the error is swallowed and
                                        ' cRouteSYS keeps its 0, which is then written to the
                                        ' order line.
                                        cRouteSYS = FixNullInt(myCommand2.ExecuteScalar())
                                    Catch ex As Exception

                                    End Try

                                    ' Both the stage and the detail SYSID are spliced in as quoted
                                    ' strings. Errors from this update are silently ignored.
                                    strSQL = "UPDATE s3ORDERDETAIL SET sROUTESTAGE = '" & cRouteSYS.ToString
                                    strSQL = strSQL & "' WHERE SYSID = '" & cHasOrder.ToString & "'"
                                    myCommand2.CommandText = strSQL
                                    ' myCommand2 still holds the two routing parameters, so they
                                    ' are cleared because this statement has no placeholders.
                                    myCommand2.Parameters.Clear()

                                    Try
                                        myCommand2.ExecuteScalar()
                                    Catch ex As Exception

                                    End Try


                                    Dim myCommand22 As New OleDbCommand
                                    Dim updateString As String
                                    updateString = "update s3sawlist set nextstage = '" & myCutBarcode _
                                    & "' where  sysid = '" & myDataSet.Tables("DETAIL").Rows(I)("mSYSID").ToString & "'"
                                    myCommand22.Connection = myDad.myOleConnection
                                    myCommand22.CommandText = updateString

                                    Try
                                    Catch ex As Exception

                                    End Try

                                    rsOD.MoveNext()
                                Loop
                            End If
                            ' rsOD is closed after each order, before rsO moves to the next one.
                            rsOD.Close()

                            rsO.MoveNext()
                        Loop
                    End If

                    rsO.Close()


                    ' X and Y are cast to Integer before the area sum. For example, 600 by 400
                    ' with QTY 3 adds 720000 to mTOTALAREA and 3 to mTOTAL.
                    X = CType(myDataSet.Tables("DETAIL").Rows(I)("X"), Integer)

                    Y = CType(myDataSet.Tables("DETAIL").Rows(I)("Y"), Integer)
                    mTOTAL += myDataSet.Tables("DETAIL").Rows(I)("QTY")
                    mTOTALAREA += ((X * Y) * myDataSet.Tables("DETAIL").Rows(I)("QTY"))

                End If
            Next
            ' The area is scaled by 0.000001 to report m2, which treats X and Y as millimetres:
            ' 720000 shows as "0.72".
            cMsgBoxOK("OK", "Cutting " & mTOTAL.ToString & " Parts, " & Format(mTOTALAREA * 0.000001, "0.00") & " m2 of material required", "Set Cutting", False, True)
            ' Runs after the summary box: the cut list is reloaded and the timer panel is pinned 5
            ' units in from the form's right edge and 5 down from its top.
            RefreshCutlist()
            ProcessTimer.Location = New Point(Me.Width - ProcessTimer.Width - 5, 5)
        Catch ex As Exception
            cMsgBoxOK("OK", "Error :" & If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.ToString), "Error in Cutting Update", True, True)
        End Try
    End Sub

    ''' <summary>
    ''' Joins the rROUTECODE of every routing stage of the stock, each followed by ", "; codes A and
    ''' B give "A, B, ". mySYS is spliced in unquoted, so it must be numeric text. With no rows,
    ''' MoveFirst throws, the error is swallowed and "" is returned.
    ''' </summary>
    Private Function GetRouting(ByVal mySYS As String) As String
        Dim strSQL As String
        strSQL = "SELECT  s3ROUTESTAGES.rROUTECODE FROM s3ROUTESTAGES INNER JOIN s3STOCKROUTING ON s3ROUTESTAGES.SYSID = s3STOCKROUTING.sSTAGE WHERE s3STOCKROUTING.sSTOCKID=" & mySYS
        Dim rsD As New ADODB.Recordset
        GetRouting = ""
        rsD.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic)
        Try
            rsD.MoveFirst()
            Do While rsD.EOF = False
                GetRouting = GetRouting & rsD.Fields("rROUTECODE").Value.ToString & ", "
                rsD.MoveNext()
            Loop
        Catch ex As Exception

        End Try
        ' The recordset is closed whether or not reading failed.
        rsD.Close()
    End Function

    ''' <summary>
    ''' Builds the table and column names from strType: "COL" reads sCOLCODE from agSTOCKCOL where
    ''' sSYSSTOCKCOL matches typeSys. A failed query leaves the result as "".
    ''' </summary>
    Private Function getTypeCode(ByVal strType As String, ByVal typeSys As String) As String
        getTypeCode = ""
        Dim myCommand44 As New OleDbCommand
        Dim textToFind44 As String
        textToFind44 = "select s" & strType & "CODE from agSTOCK" & strType & " where sSYSSTOCK" & strType & " = ?"
        myCommand44.Connection = myDad.myOleConnection
        myCommand44.CommandText = textToFind44
        myCommand44.Parameters.AddWithValue("@typeSys", typeSys)
        Try
            getTypeCode = myCommand44.ExecuteScalar()
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Builds names from strType the same way and returns the first id whose DEFAULT column holds
    ''' the text 'TRUE'. Errors leave "".
    ''' </summary>
    Private Function getDefaultType(ByVal strType As String) As String
        getDefaultType = ""
        Dim myCommand3 As New OleDbCommand
        Dim textToFind3 As String
        textToFind3 = "select sSYSSTOCK" & strType & " from agSTOCK" & strType & " where s" & strType & "DEFAULT = 'TRUE'"
        myCommand3.Connection = myDad.myOleConnection
        myCommand3.CommandText = textToFind3
        Try
            getDefaultType = myCommand3.ExecuteScalar()
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Draws one label page for iStockSYSCODE, using the iMissing, iBatchNo, lproductCode, myQTY
    ''' and lCodeColour values and the two barcode controls as they stand.
    ''' </summary>
    Private Sub NEWPrintDocumentOnPrintPageFromDLL(ByVal sender As Object, ByVal ppea As System.Drawing.Printing.PrintPageEventArgs)
        Dim mDescription As String = "na"
        Dim mRT As String = ""
        Dim mMaterial As String = "na"
        Dim mLamination As String
        Dim mHolo As String

        Dim mX As String = "na"
        Dim mY As String = "na"
        Dim mZ As String = "na"
        Dim mHanding As String = "na"

        Dim mROUTE1 As String = ""
        Dim mROUTE2 As String = ""
        Dim mROUTE3 As String = ""
        Dim mROUTE4 As String = ""
        Dim mROUTEVOL As String = ""

        Dim mSORTDATE As String = ""
        Dim myTypeCode As String
        Dim sDescription As String

        Dim textToFind As String
        textToFind = "SELECT     s3STOCKDESCRIPTION.sDESCRIPTION AS StockDesc, s3STOCKDESCRIPTION.sSHORTDESC, s3STOCKDESCRIPTION.sSTOCKTYPE, "
        textToFind &= " s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSTOCKID, s3STOCKDESCRIPTION.sMADEIN, s3STOCKSTRUCTURE.sX, s3STOCKSTRUCTURE.sY, "
        textToFind &= " s3STOCKSTRUCTURE.sZ, s3MATERIALTYPE.sDESCRIPTION AS sDESCMAT, s3ORDERHANDING.hCODE AS HANDING, agSTOCKWORKSUBSTYPE.sDescription, "
        textToFind &= " agSTOCKWORKSUBSTYPE.sCode, agROUTETYPETYPES.Routename, agSTOCKSTRUCTURE.sideNumber, agSTOCKSTRUCTURE.startX, agSTOCKSTRUCTURE.startY,"
        textToFind &= " agSTOCKSTRUCTURE.startZ, agSTOCKSTRUCTURE.endX, agSTOCKSTRUCTURE.endY, agSTOCKSTRUCTURE.endZ"
        textToFind &= " FROM         agROUTETYPETYPES INNER JOIN"
        textToFind &= " agSTOCKWORKSUBSTYPE ON agROUTETYPETYPES.SYSROUTETYPETYPES = agSTOCKWORKSUBSTYPE.sysROUTETYPETYPES INNER JOIN"
        textToFind &= " agSTOCKSTRUCTURE INNER JOIN"
        textToFind &= " s3STOCKDESCRIPTION ON agSTOCKSTRUCTURE.sStockID = s3STOCKDESCRIPTION.sSTOCKID ON "
        textToFind &= " agSTOCKWORKSUBSTYPE.sysSTOCKWORKSUBSTYPE = agSTOCKSTRUCTURE.subType LEFT OUTER JOIN"
        textToFind &= " s3ORDERHANDING RIGHT OUTER JOIN"
        textToFind &= " s3STOCKSTRUCTURE ON s3ORDERHANDING.SYSID = s3STOCKSTRUCTURE.sHANDING ON "
        textToFind &= " s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN"
        textToFind &= " s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID"
        ' The stock id is appended unquoted, so it must be numeric.
        textToFind &= " WHERE s3STOCKDESCRIPTION.sSTOCKID = " & iStockSYSCODE.ToString
        Dim myCommand As New OleDbCommand(textToFind, myDad.myOleConnection)
        myCommand.CommandType = CommandType.Text
        Dim Reader As OleDbDataReader
        Reader = myCommand.ExecuteReader


        Dim I As Integer = 0


        Try
            ' Each row is one structure side. Description, sizes, handing and material are
            ' overwritten on every row, so the last row's values are printed.
            While Reader.Read()

                I += 1
                mDescription = Reader.Item("sSHORTDESC").ToString()
                mX = Reader.Item("sX").ToString()
                mY = Reader.Item("sY").ToString()
                mZ = Reader.Item("sZ").ToString()
                mHanding = Reader.Item("HANDING").ToString()
                mMaterial = Reader.Item("sDESCMAT").ToString()

                ' Route names are laid out two per line. Rows A, B, C, D give "A", a new line
                ' "B;C", then a new line "D", with each name followed by its position suffix.
                If (I Mod 2 = 0) Then
                    mROUTEVOL &= (Environment.NewLine & Reader.Item("RouteName"))

                Else
                    If I = 1 Then
                        mROUTEVOL = Reader.Item("RouteName")
                    Else
                        mROUTEVOL &= (";" & Reader.Item("RouteName"))

                    End If

                End If

                ' Sets a position suffix by comparing the side's start and end to the part size.
                ' Full width at y 0 is Top, full width at sY is Bottom, and full height at x 0 or
                ' sX is Left or Right. Interior lines print their offset and sCode: with sX 500
                ' and sY 300, a line from (0,120) to (500,120) adds " T:120:" plus sCode. A side
                ' matching none of these gets no suffix.
                If Reader.Item("startX") = 0 And Reader.Item("endX") = Reader.Item("sX") And Reader.Item("startY") = 0 And Reader.Item("endY") = 0 Then

                    mROUTEVOL &= " Top"

                ElseIf Reader.Item("startX") = 0 And Reader.Item("endX") = Reader.Item("sX") And Reader.Item("startY") = Reader.Item("sY") And Reader.Item("endY") = Reader.Item("sY") Then

                    mROUTEVOL &= " Bottom"

                ElseIf Reader.Item("startX") = 0 And Reader.Item("endX") = 0 And Reader.Item("startY") = 0 And Reader.Item("endY") = Reader.Item("sY") Then

                    mROUTEVOL &= " Left"

                ElseIf Reader.Item("startX") = Reader.Item("sX") And Reader.Item("endX") = Reader.Item("sX") And Reader.Item("startY") = 0 And Reader.Item("endY") = Reader.Item("sY") Then

                    mROUTEVOL &= " Right"

                ElseIf Reader.Item("startX") = 0 And Reader.Item("endX") = Reader.Item("sX") And Reader.Item("startY") > 0 And Reader.Item("startY") < Reader.Item("sY") And Reader.Item("endY") = Reader.Item("startY") Then

                    mROUTEVOL &= " T:" & Reader.Item("startY") & ":" & Reader.Item("sCode")

                ElseIf Reader.Item("startX") > 0 And Reader.Item("startX") < Reader.Item("sX") And Reader.Item("endX") = Reader.Item("startX") And Reader.Item("startY") = 0 And Reader.Item("endY") = Reader.Item("sY") Then

                    mROUTEVOL &= " L:" & Reader.Item("startX") & ":" & Reader.Item("sCode")

                End If


            End While


        Catch Ex As Exception
            ' A read error is shown in a message box, and the label is still drawn with whatever
            ' was gathered. Finally closes the reader in every case.
            MsgBox(Ex.ToString, MsgBoxStyle.OkOnly)
        Finally
            Reader.Close()
        End Try

        Try
            mRT = GetRouting(iStockSYSCODE.ToString)
            ' Strips the trailing ", ". When GetRouting returns "", the length minus 2 is negative
            ' and Mid throws; the error is caught and mRT stays "", so no routing line is printed.
            mRT = Mid(mRT, 1, mRT.Length - 2)
        Catch ex As Exception

        End Try


        Dim ev As Graphics = ppea.Graphics
        ' All positions and sizes below are in millimetres at scale 1: the first barcode's
        ' top-left is 5 mm across and 50 mm down.
        ev.PageUnit = GraphicsUnit.Millimeter
        ev.PageScale = 1
        Dim mDef1 As New Font(lFont.Font, FontStyle.Regular)
        Dim mDef2 As New Font(lFont2.Font, FontStyle.Bold)
        Dim mDef3 As New Font(lFont.Font, FontStyle.Bold)
        Barcode1.RefreshPrinterDPI()
        Barcode2.RefreshPrinterDPI()
        Dim imageBarCode1 = Barcode1.Picture
        Dim imageBarCode2 = Barcode2.Picture
        ' qFactor sets the text line pitch at 10 + 4n mm: material at 18, colour at 22, sizes and
        ' handing at 26, routes at 30, routing at 42, batch at 46.
        Dim qFactor As Short = 4
        ev.DrawImage(imageBarCode1, 5, 50)
        ' The second barcode is stretched into a 60 by 5 mm box at (1, 13), unlike the first,
        ' which is drawn at its own size.
        ev.DrawImage(imageBarCode2, 1, (9 + qFactor), 60, (qFactor + 1))

        ev.DrawString(iMissing, mDef2, Brushes.Black, 60, 60)

        ev.DrawString("Bch:" & iBatchNo, mDef1, Brushes.Black, 45, 10 + (qFactor * 9))

        ev.DrawString(lproductCode & "   X " & myQTY, mDef2, Brushes.Black, 2, 3)

        ev.DrawString(mDescription, mDef3, Brushes.Black, 2, 9)

        ev.DrawString(mMaterial, mDef3, Brushes.Black, 2, 10 + (qFactor * 2))
        ev.DrawString(lCodeColour, mDef3, Brushes.Black, 2, 10 + (qFactor * 3))
        ev.DrawString("X: " & mX, mDef1, Brushes.Black, 2, 10 + (qFactor * 4))
        ev.DrawString("Y: " & mY, mDef1, Brushes.Black, 17, 10 + (qFactor * 4))
        ev.DrawString("Z: " & mZ, mDef1, Brushes.Black, 32, 10 + (qFactor * 4))
        ev.DrawString("Handing: " & mHanding, mDef1, Brushes.Black, 47, 10 + (qFactor * 4))
        ' The route and routing lines are drawn only when they have text, so empty lookups leave
        ' those rows blank.
        If Not (mROUTEVOL = "") Then ev.DrawString(mROUTEVOL, mDef1, Brushes.Black, 2, 10 + (qFactor * 5))
        If Not (mRT = "") Then ev.DrawString("Routing: " & mRT, mDef1, Brushes.Black, 2, 10 + (qFactor * 8))
        ' The three fonts are created on every page and disposed here. The brushes are the shared
        ' Brushes.Black and are not disposed.
        mDef1.Dispose()
        mDef2.Dispose()
        mDef3.Dispose()

    End Sub


End Class
