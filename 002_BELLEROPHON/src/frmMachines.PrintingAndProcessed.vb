' Records the checked saw-list rows as processed and prints one label for each. btProcessed_Click
' goes through the checked rows of the DETAIL table. For each row it stamps start and end times, a
' computed time and the cut status on s3SAWLIST. It then follows the row's batch, orders and bill
' of materials to find the order detail's current route stage, logs an agROUTEPROGRESS row, and
' closes the route once the last step is reached. It then sets the form-level label fields and
' barcode data, and prints a PrintDocument whose PrintPage handler reads those fields and looks up
' the stock description, so those fields must be set before each Print call.
Imports System.Data.OleDb
Imports IDAutomation.Windows.Forms.LinearBarCode
Imports System.Drawing.Printing
Partial Public Class frmMachines
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Draws one label, measured in millimetres, for the stock held in iStockSYSCODE. It reads
    ''' dimensions, handing and material from one query, then builds the edge, groove and drilling
    ''' summaries. The product code, colour, batch, missing flag and quantity come from form fields
    ''' that btProcessed_Click sets before Print.
    ''' </summary>
    Private Sub PrintDocumentOnPrintPageFromDLL(ByVal sender As Object, ByVal ppea As PrintPageEventArgs)
        Dim g As Graphics
        Dim myFont, f2, f3 As Font

        Dim mPic, mPic2 As System.Drawing.Imaging.Metafile

        '====================================================================
        ' Get product description etc;
        Dim cLabel As String = "na"
        Dim bSql As String
        Dim myRS As ADODB.Recordset
        Dim edge, groove, drilling, lDepth As String
        Dim lX, lY, lZ As String
        Dim lHanding As String = "na"
        Dim lMaterial As String = "na"
        Dim lRouting As String = ""

        edge = "" : groove = "" : drilling = "" : lDepth = ""
        lX = "na" : lY = "na" : lZ = "na"

        ' The right outer joins keep the s3STOCKDESCRIPTION row even when it has no structure or
        ' handing row. The left join leaves the material blank when no material type matches. The
        ' stock id is added to the SQL text as a number.
        bSql = "SELECT s3STOCKDESCRIPTION.*, s3STOCKSTRUCTURE.*, s3MATERIALTYPE.sDESCRIPTION as sDESCMAT, s3ORDERHANDING.hCODE AS HANDING " &
                    "FROM s3ORDERHANDING RIGHT OUTER JOIN s3STOCKSTRUCTURE ON s3ORDERHANDING.SYSID = s3STOCKSTRUCTURE.sHANDING RIGHT OUTER JOIN " &
                    "s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN " &
                    "s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID " &
                    "WHERE s3STOCKDESCRIPTION.sSTOCKID = " & iStockSYSCODE.ToString

        myRS = New ADODB.Recordset
        myRS.Open(bSql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic)
        ' Expects at least one row; if there is none, MoveFirst raises an error out of this
        ' handler.
        myRS.MoveFirst()

        ' Each value goes through ToString, so a DBNull field becomes an empty string and prints
        ' as nothing after its caption.
        cLabel = myRS.Fields("sSHORTDESC").Value.ToString
        lX = myRS.Fields("sX").Value.ToString
        lY = myRS.Fields("sY").Value.ToString
        lZ = myRS.Fields("sZ").Value.ToString
        lHanding = myRS.Fields("HANDING").Value.ToString
        lMaterial = myRS.Fields("sDESCMAT").Value.ToString

        ' now get edges and drillings etc; in one string

        If myRS.Fields("sEDGE1").Value.ToString = "True" Then
            edge = edge & "T:"
            ' A null or zero edge type falls back to the type returned by getDefaultType("EDGE").
            If s3GBCode.FixNullInt(myRS.Fields("EDGE1TYPE").Value).ToString <> 0 Then
                edge = edge & getTypeCode("EDGE", myRS.Fields("EDGE1TYPE").Value.ToString) & ", "
            Else
                edge = edge & getTypeCode("EDGE", getDefaultType("EDGE")) & ", "
            End If
        End If

        If myRS.Fields("sEDGE3").Value.ToString = "True" Then
            edge = edge & "B:"
            If s3GBCode.FixNullInt(myRS.Fields("EDGE3TYPE").Value).ToString <> 0 Then
                edge = edge & getTypeCode("EDGE", myRS.Fields("EDGE3TYPE").Value.ToString) & ", "
            Else
                edge = edge & getTypeCode("EDGE", getDefaultType("EDGE")) & ", "
            End If
        End If

        If myRS.Fields("sEDGE4").Value.ToString = "True" Then
            edge = edge & "L:"
            If s3GBCode.FixNullInt(myRS.Fields("EDGE4TYPE").Value).ToString <> 0 Then
                edge = edge & getTypeCode("EDGE", myRS.Fields("EDGE4TYPE").Value.ToString) & ", "
            Else
                edge = edge & getTypeCode("EDGE", getDefaultType("EDGE")) & ", "
            End If
        End If

        If myRS.Fields("sEDGE2").Value.ToString = "True" Then
            edge = edge & "R:"
            If s3GBCode.FixNullInt(myRS.Fields("EDGE2TYPE").Value).ToString <> 0 Then
                edge = edge & getTypeCode("EDGE", myRS.Fields("EDGE2TYPE").Value.ToString) & ", "
            Else
                edge = edge & getTypeCode("EDGE", getDefaultType("EDGE")) & ", "
            End If
        End If

        ' first grooves
        ' top edge

        If myRS.Fields("sGROOVE1Y").Value <> 0 Then groove = groove & "T:" & myRS.Fields("sGROOVE1Y").Value.ToString & ":" & getTypeCode("GROOVE", s3GBCode.FixNullInt(myRS.Fields("GROOVE1TYPE").Value).ToString) & ", "
        ' Grooves 1 and 2 (top and bottom) build the groove text as side:Y offset:type code.
        ' Grooves 3 and 4 build the drilling text instead.
        If myRS.Fields("sGROOVE2Y").Value <> 0 Then groove = groove & "B:" & myRS.Fields("sGROOVE2Y").Value.ToString & ":" & getTypeCode("GROOVE", s3GBCode.FixNullInt(myRS.Fields("GROOVE2TYPE").Value).ToString) & ", "
        ' The left and right entries collect in drilling, which prints on the line under
        ' "Groove:".
        If myRS.Fields("sGROOVE3Y").Value <> 0 Then drilling = drilling & "L:" & myRS.Fields("sGROOVE3Y").Value.ToString & ":" & getTypeCode("GROOVE", s3GBCode.FixNullInt(myRS.Fields("GROOVE3TYPE").Value).ToString) & ", "
        If myRS.Fields("sGROOVE4Y").Value <> 0 Then drilling = drilling & "R:" & myRS.Fields("sGROOVE4Y").Value.ToString & ":" & getTypeCode("GROOVE", s3GBCode.FixNullInt(myRS.Fields("GROOVE4TYPE").Value).ToString) & ", "
        ' Only the Z of groove 1 is kept; it is printed as the single "d:" depth on the drilling
        ' line.
        lDepth = myRS.Fields("sGROOVE1Z").Value.ToString
        myRS.Close()

        Try
        Catch ex As Exception

        End Try
        Try
        Catch ex As Exception

        End Try

        Try
        Catch ex As Exception

        End Try

        Try
            ' GetRouting's result loses its last two characters. An empty result makes Mid throw,
            ' and the catch leaves lRouting empty, so no Routing line is printed.
            lRouting = GetRouting(iStockSYSCODE.ToString)
            lRouting = Mid(lRouting, 1, lRouting.Length - 2)
        Catch ex As Exception

        End Try
        Dim breaker As Short

        ' barcode setup

        g = ppea.Graphics
        ' All coordinates below are millimetres from the top-left corner of the page.
        g.PageUnit = GraphicsUnit.Millimeter
        g.PageScale = 1
        myFont = New Font(lFont.Font, FontStyle.Regular)
        f2 = New Font(lFont2.Font, FontStyle.Bold)
        f3 = New Font(lFont.Font, FontStyle.Bold)
        Barcode1.RefreshPrinterDPI()
        Barcode2.RefreshPrinterDPI()

        mPic = CType(Barcode1.Picture, System.Drawing.Imaging.Metafile)
        mPic2 = CType(Barcode2.Picture, System.Drawing.Imaging.Metafile)

        ' breaker is the row pitch. Text rows sit at y = 10 + breaker × n, so n = 4 gives 26 mm.
        breaker = 4

        ' Barcode1 is drawn at its own size at (5, 50). Barcode2 is stretched into a 60 × 5 mm box
        ' at (1, 13), since 9 + 4 = 13 and 4 + 1 = 5.
        ppea.Graphics.DrawImage(mPic, 5, 50)
        ppea.Graphics.DrawImage(mPic2, 1, 9 + breaker, 60, (breaker + 1))

        ppea.Graphics.DrawString(iMissing, f2, Brushes.Black, 60, 60)
        ' The batch number sits at x 45, y 46 (10 + 4 × 9).
        ppea.Graphics.DrawString("Bch:" & iBatchNo, myFont, Brushes.Black, 45, 10 + (breaker * 9))

        ppea.Graphics.DrawString(lproductCode & "   X " & myQTY, f2, Brushes.Black, 2, 3)
        ppea.Graphics.DrawString(cLabel, f3, Brushes.Black, 2, 9)
        ppea.Graphics.DrawString(lMaterial, f3, Brushes.Black, 2, 10 + (breaker * 2))
        ppea.Graphics.DrawString(lCodeColour, f3, Brushes.Black, 2, 10 + (breaker * 3))

        ' The X, Y, Z and handing values share the row at y 26, in columns starting at x 2, 17, 32
        ' and 47.
        ppea.Graphics.DrawString("X: " & lX, myFont, Brushes.Black, 2, 10 + (breaker * 4))
        ppea.Graphics.DrawString("Y: " & lY, myFont, Brushes.Black, 17, 10 + (breaker * 4))
        ppea.Graphics.DrawString("Z: " & lZ, myFont, Brushes.Black, 32, 10 + (breaker * 4))
        ppea.Graphics.DrawString("Handing: " & lHanding, myFont, Brushes.Black, 47, 10 + (breaker * 4))

        ' The edge, groove, drilling and routing rows fall at y 30, 34, 38 and 42, and each is
        ' printed only when it has text.
        If edge <> "" Then ppea.Graphics.DrawString("Edge: " & edge, myFont, Brushes.Black, 2, 10 + (breaker * 5))
        If groove <> "" Then ppea.Graphics.DrawString("Groove: " & groove, myFont, Brushes.Black, 2, 10 + (breaker * 6))
        ' The leading spaces indent the drilling entries under the groove text. The depth is
        ' appended even when only grooves exist.
        If drilling <> "" Or groove <> "" Then ppea.Graphics.DrawString("            " & drilling & " d:" & lDepth, myFont, Brushes.Black, 2, 10 + (breaker * 7))
        If lRouting <> "" Then ppea.Graphics.DrawString("Routing: " & lRouting, myFont, Brushes.Black, 2, 10 + (breaker * 8))
        ' The three fonts are created anew for each page, so they are disposed here once the page
        ' is drawn.
        myFont.Dispose()
        f2.Dispose()
        f3.Dispose()
    End Sub

    ''' <summary>
    ''' Runs a query with its "?" markers bound in order to the given strings, each as an input
    ''' adVarWChar of length at least 1, so an empty string still gets a valid size. The keyset
    ''' cursor lets callers use RecordCount. The caller closes the recordset.
    ''' </summary>
    Private Function OpenRecordsetWithParameters(ByVal sql As String, ByVal ParamArray values() As String) As ADODB.Recordset
        Dim adoCmd As New ADODB.Command
        adoCmd.ActiveConnection = myDad.myConnection
        adoCmd.CommandText = sql
        adoCmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        For Each v As String In values
            adoCmd.Parameters.Append(adoCmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(v.Length, 1), v))
        Next
        Dim rs As New ADODB.Recordset
        rs.Open(adoCmd, Type.Missing, ADODB.CursorTypeEnum.adOpenKeyset)
        Return rs
    End Function

    ''' <summary>
    ''' Returns the s3STOCKLEVELS SYSID for this stock and colour. When no row matches,
    ''' ExecuteScalar returns Nothing, which converts to 0.
    ''' </summary>
    Private Function ReturnColourSpecific(ByVal mySYS As Long, ByVal myCOL As Long) As Long
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim mySQL As String
        Dim result As Long

        mySQL = "SELECT s3STOCKLEVELS.SYSID FROM s3STOCKLEVELS INNER JOIN " & _
            "s3STOCKCOLOURS ON s3STOCKLEVELS.sCOLOURID=" & _
            "s3STOCKCOLOURS.SYSID where s3STOCKCOLOURS.sCOLOURID=" _
            & myCOL.ToString & " AND s3STOCKLEVELS.sStockID=" & mySYS.ToString
        result = 0
        cmd = New System.Data.OleDb.OleDbCommand

        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = mySQL
        result = cmd.ExecuteScalar()
        Return result
    End Function

    ''' <summary>
    ''' Processes every checked DETAIL row in turn. For each row it writes times and status, records
    ''' route progress and prints a label. When the timing sequence has no unfinished rows left, it
    ''' resets the counters.
    ''' </summary>
    Private Sub btProcessed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btProcessed.Click
        Try
            Dim mySQL As String = ""
            Dim groupSql As String
            Dim sysroute As Long = 0, routeSeed As Long = 0
            Dim cmd As New System.Data.OleDb.OleDbCommand

            Dim wCount, tCount As Short

            ' X and P grow by one on each click. C is recounted from zero as the number of checked
            ' rows.
            X = X + 1
            C = 0
            P = P + 1


            For i As Long = 0 To myDataSet.Tables("DETAIL").Rows.Count - 1
                'check the check box to process
                If myDataSet.Tables("DETAIL").Rows(i).Item("CHECK2") = True Then

                    C = C + 1
                End If
            Next

            ' D takes C only while it is 0, so it keeps the first click's count until the reset at
            ' the end of this method.
            If D = 0 Then
                D = C
            Else

            End If

            ' One end time is taken for the whole click, so every row processed here gets the same
            ' ENDPROC.
            endTimeForItem = Now
            For i As Integer = 0 To myDataSet.Tables("DETAIL").Rows.Count - 1
                'check the check box to process
                If myDataSet.Tables("DETAIL").Rows(i).Item("CHECK2") = True Then
                    mySQL = "select STARTPROC " & _
                        " from s3sawlist where  startproc is not null and sysid = " & _
                              " ?"
                    cmd.Connection = myDad.myOleConnection
                    cmd.CommandText = mySQL
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@SYSID", myDataSet.Tables("DETAIL").Rows(i).Item("mSYSID").ToString)
                    Try
                        ' If reading or converting STARTPROC fails, the catch uses the end time as
                        ' the start and writes it, which makes the elapsed time zero.
                        startTimeForSeq = s3GBCode.FixNull(cmd.ExecuteScalar)
                    Catch ex As Exception
                        startTimeForSeq = endTimeForItem
                        ' The timestamp is written as literal text, yyyyMMdd first, with milliseconds
                        ' after a colon. ENDPROC below uses the same pattern.
                        mySQL = "UPDATE s3SAWLIST SET STARTPROC='" & Format(startTimeForSeq, "yyyyMMdd HH:mm:ss:fff") & "' WHERE SYSID=?"
                        cmd.Connection = myDad.myOleConnection
                        cmd.CommandText = mySQL
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@SYSID", myDataSet.Tables("DETAIL").Rows(i).Item("mSYSID").ToString)
                        cmd.ExecuteScalar()
                    End Try

                    ' T is the elapsed time in seconds from STARTPROC to this click.
                    T = endTimeForItem.Subtract(startTimeForSeq).TotalMilliseconds / 1000

                    Try
                        ' Example with P=1, C=2, D=2, T=60: Z = 1 × (2 × (60/2/2)) = 30, and S =
                        ' 30. With P=2, X=2 and the rest unchanged: Z = 60, and S = 60 − 60/(60/2)
                        ' = 58. Floating division by zero yields NaN instead of throwing, so T = 0
                        ' on a later pass is caught by the NaN check.
                        Z = (P * (C * (T / C / D)))
                        If P = 1 Then
                            S = Z 'first time around 
                        Else
                            S = Z - (Z / (T / X))

                        End If
                    Catch
                        S = 0
                    End Try
                    If Double.IsNaN(S) Then S = 0
                    ' write the sql of the CUTTING DATE 
                    mySQL = "UPDATE s3SAWLIST SET CUTstatus=3, CUTDATE='" & Format(Now, "yyyyMMdd")

                    mySQL = mySQL & "', ENDPROC='" & Format(endTimeForItem, "yyyyMMdd HH:mm:ss:fff") & "'"

                    mySQL = mySQL + ", TIMETAKEN = '" + S.ToString + "' " & _
                            " WHERE SYSID=?"

                    cmd.Connection = myDad.myOleConnection
                    cmd.CommandText = mySQL
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@SYSID", myDataSet.Tables("DETAIL").Rows(i).Item("mSYSID").ToString)
                    ' If this update fails, the message is shown and the rest of the row is
                    ' skipped, so no progress row is written and no label is printed.
                    Try
                        cmd.ExecuteScalar()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Continue For
                    End Try

                    ' Reset for each row. wCount stays 5 if the routing-step lookup below fails.
                    sysroute = 0 : routeSeed = 0
                    tCount = 0
                    wCount = 5
                    '===================================
                    mySQL = ""
                    ' Gets the distinct order ids linked to this row's batch through s3ORDERBATCH.
                    mySQL = mySQL & " SELECT distinct s3ORDERBATCH.ORDERID "
                    mySQL = mySQL & " FROM s3SAWLIST RIGHT OUTER JOIN "
                    mySQL = mySQL & " s3ORDERBATCH ON s3SAWLIST.BATCHNO = s3ORDERBATCH.BATCHNO "
                    mySQL = mySQL & " where s3SAWLISt.batchno = ? "

                    Dim batchValue As String = myDataSet.Tables("DETAIL").Rows(i).Item("batch").ToString
                    ' ors drives the loop over orders. Its parameter is the row's batch value.
                    Dim ors As ADODB.Recordset = OpenRecordsetWithParameters(mySQL, batchValue)
                    Dim daa As New OleDbDataAdapter(mySQL, myDad.myOleConnection)
                    daa.SelectCommand.Parameters.AddWithValue("@BATCHNO", batchValue)
                    Dim dtt As New DataTable("orders")
                    daa.Fill(dtt)

                    If ors.RecordCount > 0 Then
                        ors.MoveFirst()
                        Do While Not ors.EOF

                            mySQL = ""
                            ' Finds order details in this order whose item's bill of materials has
                            ' this row's stock as a child with a matching child code. The
                            ' parameters are bound in the order: order id, code, stock id.
                            mySQL = mySQL & " SELECT s3ORDERDETAIL.sITEM, s3STOCKDESCRIPTION_1.sOURCODE, s3STOCKDESCRIPTION.sOURCODE AS childcode, s3ORDERDETAIL.SYSID "
                            mySQL = mySQL & " FROM s3BILLOFMATERIALS LEFT OUTER JOIN "
                            mySQL = mySQL & " s3STOCKDESCRIPTION ON s3BILLOFMATERIALS.bCHILD = s3STOCKDESCRIPTION.sSTOCKID RIGHT OUTER JOIN "
                            mySQL = mySQL & " s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON s3BILLOFMATERIALS.bSTOCKID = s3STOCKDESCRIPTION_1.sSTOCKID RIGHT OUTER JOIN "
                            mySQL = mySQL & " s3ORDERDETAIL ON s3STOCKDESCRIPTION_1.sSTOCKID = s3ORDERDETAIL.sITEM "
                            mySQL = mySQL & " WHERE (s3ORDERDETAIL.sORDERID = ?) "
                            mySQL = mySQL & " AND (s3STOCKDESCRIPTION.sOURCODE = ? )"
                            mySQL = mySQL & " AND (s3BILLOFMATERIALS.bCHILD = ? )"

                            Dim orders As ADODB.Recordset = OpenRecordsetWithParameters(mySQL, _
                                ors.Fields("ORDERID").Value.ToString, _
                                myDataSet.Tables("DETAIL").Rows(i).Item("Code").ToString(), _
                                myDataSet.Tables("DETAIL").Rows(i).Item("sSTOCKID").ToString())
                            Dim da As New OleDbDataAdapter(mySQL, myDad.myOleConnection)
                            Dim dt As New DataTable("orders")
                            daa.Fill(dtt)

                            If orders.RecordCount > 0 Then
                                orders.MoveFirst()
                                Do While Not orders.EOF

                                    ' sysroute and routeSeed are overwritten on each row, so after
                                    ' both loops they hold the last matching order detail's
                                    ' values. Both are reset to 0 at the start of each DETAIL
                                    ' row.
                                    sysroute = orders.Fields("SYSID").Value
                                    ' The order detail's current route stage becomes routeSeed. If
                                    ' the lookup fails, routeSeed keeps its previous value.
                                    mySQL = "select sROUTESTAGE from s3ORDERDETAIL where sysid = '" & sysroute.ToString & "'"
                                    cmd.Connection = myDad.myOleConnection
                                    cmd.CommandText = mySQL
                                    cmd.Parameters.Clear()
                                    Try
                                        routeSeed = s3GBCode.FixNullInt(cmd.ExecuteScalar)
                                    Catch ex As Exception
                                    End Try
                                    orders.MoveNext()
                                Loop
                            End If
                            orders.Close()

                            ors.MoveNext()
                        Loop
                    End If
                    ors.Close()
                    '=================================
                    groupSql = ""
                    ' Looks up the routing ORDER of this stock's step at stage routeSeed. It
                    ' becomes wCount, the step recorded below.
                    groupSql = groupSql & " SELECT [ORDER] "
                    groupSql = groupSql & " FROM "
                    groupSql = groupSql & " s3ROUTESTAGES INNER JOIN s3STOCKROUTING ON "
                    groupSql = groupSql & " s3ROUTESTAGES.SYSID = s3STOCKROUTING.sSTAGE "
                    groupSql = groupSql & " WHERE s3STOCKROUTING.sSTOCKID = ?"
                    groupSql = groupSql & " and s3ROUTESTAGES.SYSID  = '" & routeSeed.ToString & "'"

                    cmd.Connection = myDad.myOleConnection
                    cmd.CommandText = groupSql
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@STOCKID", myDataSet.Tables("DETAIL").Rows(i).Item("sSTOCKID").ToString)
                    Try
                        wCount = s3GBCode.FixNullInt(cmd.ExecuteScalar)
                    Catch ex As Exception

                    End Try

                    groupSql = ""
                    ' Each of the four bound values is prefixed with a space. The ORDERID column
                    ' receives wCount, and SYSROUTEPROGRESS receives a new value from GetNewSeed.
                    ' Insert failures are ignored.
                    groupSql = groupSql & " INSERT INTO agROUTEPROGRESS (GROUPID, BATCHNO, PARTID, COLOURID, ORDERID, SYSROUTEPROGRESS) VALUES "

                    groupSql = groupSql & "(?, "
                    groupSql = groupSql & " ?, "
                    groupSql = groupSql & " ?, "
                    groupSql = groupSql & " ?, "
                    groupSql = groupSql & " ' " & wCount.ToString & "', "
                    groupSql = groupSql & " ' " & s3GBCode.GetNewSeed(myDad).ToString & "' ) "
                    cmd.Connection = myDad.myOleConnection
                    cmd.CommandText = groupSql
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@GROUPID", " " & HiddenGroupIDlist.Text)
                    cmd.Parameters.AddWithValue("@BATCHNO", " " & myDataSet.Tables("DETAIL").Rows(i).Item("batch").ToString)
                    cmd.Parameters.AddWithValue("@PARTID", " " & myDataSet.Tables("DETAIL").Rows(i).Item("sSTOCKID").ToString)
                    cmd.Parameters.AddWithValue("@COLOURID", " " & myDataSet.Tables("DETAIL").Rows(i).Item("mCOL").ToString)
                    Try
                        cmd.ExecuteScalar()
                    Catch ex As Exception

                    End Try
                    groupSql = ""
                    ' Finds the highest routing ORDER for this stock, or 0 if the lookup fails.
                    groupSql = groupSql & " SELECT TOP 1 s3STOCKROUTING.[ORDER] "
                    groupSql = groupSql & " FROM s3ROUTESTAGES INNER JOIN "
                    groupSql = groupSql & " s3STOCKROUTING ON s3ROUTESTAGES.SYSID = s3STOCKROUTING.sSTAGE "
                    groupSql = groupSql & "  WHERE "
                    groupSql = groupSql & " s3STOCKROUTING.sSTOCKID = ? "
                    groupSql = groupSql & " ORDER BY s3STOCKROUTING.[ORDER] DESC "
                    Dim lastOrder As Short
                    cmd.Connection = myDad.myOleConnection
                    cmd.CommandText = groupSql
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@STOCKID", myDataSet.Tables("DETAIL").Rows(i).Item("sSTOCKID").ToString)
                    Try
                        lastOrder = s3GBCode.FixNullInt(cmd.ExecuteScalar)
                    Catch ex As Exception
                        lastOrder = 0
                    End Try


                    ' When the step just recorded is the last one, sROUTESTAGE of order detail
                    ' sysroute is set to -1. For example, with routing orders 1, 2 and 3 and
                    ' wCount 3, the route is closed. With no matching detail, sysroute is 0.
                    If wCount = lastOrder Then
                        groupSql = ""
                        groupSql = groupSql & " UPDATE s3ORDERDETAIL SET sROUTESTAGE  = '-1' "
                        groupSql = groupSql & " WHERE s3ORDERDETAIL.SYSID = '" & sysroute.ToString & "' "

                        cmd.Connection = myDad.myOleConnection
                        cmd.CommandText = groupSql
                        cmd.Parameters.Clear()
                        Try
                            cmd.ExecuteScalar()
                        Catch ex As Exception

                        End Try


                    Else
                    End If

                    '======================================================================================================================================================
                    lCodeColour = myDataSet.Tables("DETAIL").Rows(i).Item("Colour")
                    ' These form-level fields, with lCodeColour above, are what the PrintPage
                    ' handler reads, so they must hold this row's values before Print is called.
                    lproductCode = myDataSet.Tables("DETAIL").Rows(i).Item("Code")
                    iStockSYSCODE = myDataSet.Tables("DETAIL").Rows(i).Item("sSTOCKID")
                    iBatchNo = myDataSet.Tables("DETAIL").Rows(i).Item("Batch")
                    iMissing = ""
                    ' The "M" mark depends on the CUTstatus stored in the DataSet row, not the 3
                    ' just written to the database.
                    If myDataSet.Tables("DETAIL").Rows(i).Item("MISSING") = True And _
                    (myDataSet.Tables("DETAIL").Rows(i).Item("CUTstatus") = 1 Or myDataSet.Tables("DETAIL").Rows(i).Item("CUTstatus") = 2) _
                    Then iMissing = "M"
                    myQTY = myDataSet.Tables("DETAIL").Rows(i).Item("QTY").ToString

                    ' Barcode1 encodes the stock-level id and the quantity joined by "|", for
                    ' example "123|4". The id is 0 when no stock level matches.
                    Barcode1.DataToEncode = ReturnColourSpecific(iStockSYSCODE, myDataSet.Tables("DETAIL").Rows(i).Item("mCol")).ToString & "|" & myQTY.ToString
                    Barcode2.DataToEncode = lproductCode

                    '======================================================================================================================================================
                    ' Declare new instance of PrintDocument;
                    Dim MyPrintDoc As New PrintDocument
                    MyPrintDoc.DocumentName = "Printing a Barcode"
                    ' PaperSize is given in hundredths of an inch, so 276 × 268 is 2.76 × 2.68
                    ' inches.
                    Dim ps As New PaperSize("custom size", 276, 268)
                    MyPrintDoc.DefaultPageSettings.PaperSize = ps
                    ' Add PrintPage handler to print pages;
                    AddHandler MyPrintDoc.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL
                    ' A checked bDisablePrint skips only the printing; all database updates above
                    ' still take place.
                    If bDisablePrint.Checked = False Then
                        Try
                            MyPrintDoc.Print()
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                    End If
                End If
            Next
            RefreshCutlist()

            ' Counts rows in the current timing sequence that still have no ENDPROC.
            mySQL = "select count (sysid) from s3sawlist where timingseq = '" + timingsecNumber.ToString + "' and endproc is  null"
            cmd.Connection = myDad.myOleConnection
            cmd.CommandText = mySQL
            cmd.Parameters.Clear()
            Dim counterTest As Short
            counterTest = cmd.ExecuteScalar
            ' Once none remain, the counters go back to zero, the timers stop and ProcessTimer is
            ' hidden. The next click then starts a fresh D.
            If counterTest = 0 Then
                P = 0 : C = 0 : D = 0 : X = 0
                DummyTimer.Stop() : stpWatch.Stop()
                ProcessTimer.Visible = False
            End If

        Catch ex As Exception
            ' An error here stops the remaining rows, but updates already written for earlier rows
            ' stay in place.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
