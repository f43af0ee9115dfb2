' Two maintenance buttons on the store report form rebuild stock data, reading through the ADODB
' connection myDad.myConnection and writing through the OleDb connection myDad.myOleConnection.
' Button10 empties agSTOCKAVAILABILITY, then refills it with one row for each room type that a
' stock item's KBB code covers, sending each insert through SaveData. Button11 finds stock items
' of the type typed in TextBox2 that are costed under the 'NOT REQUIRED' range. It copies their
' supplier links and supplier cost rows onto the item's RETAIL and COMMERCIAL range costings, and
' takes each costing's list price from the default supplier. Every new row key comes from
' s3GBCode.GetNewSeed, and lblStat shows progress for each row.
Partial Public Class frmReportStore
    Inherits System.Windows.Forms.Form

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        'This routine rebuilds the stock availability for kitchens, bedrooms and bathrooms
        Cursor.Current = Cursors.WaitCursor

        Dim mySQL As String = ""
        Dim myString As String = ""
        Dim myKitchenID As String = "" : Dim myBedroomID As String = "" : Dim myBathroomID As String = ""
        ' Starts at 1 so the label shows a 1-based position, e.g. "Record 1 of 40" for the first
        ' row.
        Dim myCount As Integer = 1

        ' This command never opens its connection, so the shared OleDb connection must already be
        ' open.
        Dim textCMD As OleDb.OleDbCommand = New OleDb.OleDbCommand
        textCMD.Connection = myDad.myOleConnection
        Dim rsRET As New ADODB.Recordset

        ' The table is emptied before the stock query runs, so it ends up empty when there is no
        ' stock, and rows are rebuilt from scratch rather than merged.
        mySQL = "TRUNCATE TABLE agSTOCKAVAILABILITY"
        textCMD.CommandText = mySQL
        textCMD.ExecuteScalar()

        ' The inner join leaves out stock items whose sKBBTYPE has no s3KBBTYPE row, so those
        ' items get no availability rows.
        mySQL = "SELECT s3STOCKMASTER.SYSID, s3STOCKMASTER.sKBBTYPE, s3KBBTYPE.sKBBTYPECODE, s3KBBTYPE.sDESCRIPTION "
        mySQL += "FROM s3STOCKMASTER INNER JOIN "
        mySQL += "s3KBBTYPE ON s3STOCKMASTER.sKBBTYPE = s3KBBTYPE.SYSID"
        ' A keyset cursor is used so that RecordCount returns the real total for the emptiness
        ' test and the progress label.
        rsRET.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If rsRET.RecordCount > 0 Then

            ' The three order-type IDs are looked up once, by description, and reused for every
            ' stock row. They are fetched only when there is stock to process.
            myKitchenID = s3GBCode.GetID("SYSID", "s3ORDERTYPELEVEL1", "lDESC='KITCHEN'", myDad)
            myBedroomID = s3GBCode.GetID("SYSID", "s3ORDERTYPELEVEL1", "lDESC='BEDROOM'", myDad)
            myBathroomID = s3GBCode.GetID("SYSID", "s3ORDERTYPELEVEL1", "lDESC='BATHROOM'", myDad)

            rsRET.MoveFirst()
            Do Until rsRET.EOF

                myString = rsRET.Fields("sKBBTYPECODE").Value
                ' The code maps as follows: A gives bathroom, B bedroom, K kitchen, AB bathroom
                ' and bedroom, AK bathroom and kitchen, BK bedroom and kitchen, and O all three;
                ' any other code adds no row. For example, SYSID 57 with code "BK" inserts
                ' (seed1,57,bedroomID) and (seed2,57,kitchenID), and each row gets its own new
                ' seed.
                Select Case myString
                    Case "A"
                        ' The values are joined into one comma list for SaveData, so each ID must
                        ' render as a bare number.
                        SaveData("agSTOCKAVAILABILITY", "sysStockAvailability,stockID,stockType", s3GBCode.GetNewSeed(myDad).ToString & "," & rsRET.Fields("SYSID").Value.ToString & "," & myBathroomID.ToString)
                    Case "B"
                        SaveData("agSTOCKAVAILABILITY", "sysStockAvailability,stockID,stockType", s3GBCode.GetNewSeed(myDad).ToString & "," & rsRET.Fields("SYSID").Value.ToString & "," & myBedroomID.ToString)
                    Case "K"
                        SaveData("agSTOCKAVAILABILITY", "sysStockAvailability,stockID,stockType", s3GBCode.GetNewSeed(myDad).ToString & "," & rsRET.Fields("SYSID").Value.ToString & "," & myKitchenID.ToString)
                    Case "O"
                        SaveData("agSTOCKAVAILABILITY", "sysStockAvailability,stockID,stockType", s3GBCode.GetNewSeed(myDad).ToString & "," & rsRET.Fields("SYSID").Value.ToString & "," & myBathroomID.ToString)
                        SaveData("agSTOCKAVAILABILITY", "sysStockAvailability,stockID,stockType", s3GBCode.GetNewSeed(myDad).ToString & "," & rsRET.Fields("SYSID").Value.ToString & "," & myBedroomID.ToString)
                        SaveData("agSTOCKAVAILABILITY", "sysStockAvailability,stockID,stockType", s3GBCode.GetNewSeed(myDad).ToString & "," & rsRET.Fields("SYSID").Value.ToString & "," & myKitchenID.ToString)
                    Case "AB"
                        SaveData("agSTOCKAVAILABILITY", "sysStockAvailability,stockID,stockType", s3GBCode.GetNewSeed(myDad).ToString & "," & rsRET.Fields("SYSID").Value.ToString & "," & myBathroomID.ToString)
                        SaveData("agSTOCKAVAILABILITY", "sysStockAvailability,stockID,stockType", s3GBCode.GetNewSeed(myDad).ToString & "," & rsRET.Fields("SYSID").Value.ToString & "," & myBedroomID.ToString)
                    Case "AK"
                        SaveData("agSTOCKAVAILABILITY", "sysStockAvailability,stockID,stockType", s3GBCode.GetNewSeed(myDad).ToString & "," & rsRET.Fields("SYSID").Value.ToString & "," & myBathroomID.ToString)
                        SaveData("agSTOCKAVAILABILITY", "sysStockAvailability,stockID,stockType", s3GBCode.GetNewSeed(myDad).ToString & "," & rsRET.Fields("SYSID").Value.ToString & "," & myKitchenID.ToString)
                    Case "BK"
                        SaveData("agSTOCKAVAILABILITY", "sysStockAvailability,stockID,stockType", s3GBCode.GetNewSeed(myDad).ToString & "," & rsRET.Fields("SYSID").Value.ToString & "," & myBedroomID.ToString)
                        SaveData("agSTOCKAVAILABILITY", "sysStockAvailability,stockID,stockType", s3GBCode.GetNewSeed(myDad).ToString & "," & rsRET.Fields("SYSID").Value.ToString & "," & myKitchenID.ToString)
                End Select

                ' Update forces the label to repaint at once, because the loop holds the UI thread
                ' until it finishes.
                lblStat.Text = "Record " & myCount.ToString & " of " & rsRET.RecordCount.ToString
                lblStat.Update()

                myCount += 1
                rsRET.MoveNext()

            Loop
        End If
        ' Closed outside the If, so the recordset is closed even when the query returned no rows.
        rsRET.Close()

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Builds an INSERT from a table name, a comma-separated column list and a value list in the
    ''' same order and count, all placed verbatim. The caller must pass values as ready SQL
    ''' literals. For example, ("agSTOCKAVAILABILITY","a,b","1,2") runs INSERT INTO
    ''' agSTOCKAVAILABILITY (a,b) VALUES (1,2).
    ''' </summary>
    Private Sub SaveData(ByVal myTable As String, ByVal myFields As String, ByVal myValues As String)

        Dim sqlString = "INSERT INTO " & myTable & " (" & myFields & ") VALUES (" & myValues & ")"
        Dim insertCMD As OleDb.OleDbCommand = New OleDb.OleDbCommand()

        insertCMD.CommandText = sqlString
        insertCMD.Connection = myDad.myOleConnection
        ' ExecuteScalar only runs the insert here, and its return value is ignored.
        insertCMD.ExecuteScalar()

    End Sub

    ''' <summary>
    ''' For each matching stock item, this copies the NOT REQUIRED supplier links and supplier cost
    ''' rows twice, once for RETAIL and once for COMMERCIAL, then sets list prices. Finally it
    ''' reports how many items were updated and how many failed.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click

        Cursor.Current = Cursors.WaitCursor

        Dim mySQL As String = ""
        Dim myCount As Integer = 1
        ' This counts only items whose two target costings exist and whose copying finished
        ' without an exception; items skipped for missing costings count as neither.
        Dim myUpdatedCount As Integer = 0
        Dim myErrorCount As Integer = 0

        Dim textCMD As OleDb.OleDbCommand = New OleDb.OleDbCommand
        textCMD.Connection = myDad.myOleConnection
        ' The same three recordset objects are reused across iterations. rs2 and rs3 are opened
        ' and closed once for each stock item.
        Dim rs As New ADODB.Recordset
        Dim rs2 As New ADODB.Recordset
        Dim rs3 As New ADODB.Recordset

        Dim retailRangeID As Long = 0
        Dim commRangeID As Long = 0
        Dim retailRangeCostID As Long = 0
        Dim commRangeCostID As Long = 0
        Dim defaultSuppID As Long = 0

        'We need to get ranges
        retailRangeID = s3GBCode.GetID("SYSID", "s3RANGES", "rRANGENAME='RETAIL'", myDad)
        ' GetID results of 0 are treated as "range not found" by the test below.
        commRangeID = s3GBCode.GetID("SYSID", "s3RANGES", "rRANGENAME='COMMERCIAL'", myDad)

        ' Both ranges must exist; otherwise nothing is changed and a message is shown, followed by
        ' the summary reading 0 products and 0 errors.
        If retailRangeID <> 0 And commRangeID <> 0 Then

            mySQL = "SELECT s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, s3STOCKDESCRIPTION.sSTOCKID, s3STOCKTYPES.sTYPECODE, "
            mySQL += "s3RANGES.rRANGENAME, s3STOCKRANGECOSTING.SYSID, s3STOCKRANGECOSTING.sRANGEID "
            mySQL += "FROM s3RANGES RIGHT OUTER JOIN "
            mySQL += "s3STOCKRANGECOSTING ON s3RANGES.SYSID = s3STOCKRANGECOSTING.sRANGEID RIGHT OUTER JOIN "
            mySQL += "s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
            mySQL += "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID "
            ' The ? placeholder is bound to TextBox2. The filter on rRANGENAME drops rows where
            ' the outer joins found no range, so only stock with a NOT REQUIRED costing row is
            ' returned.
            mySQL += "WHERE (s3STOCKTYPES.sTYPECODE = ?) AND (s3RANGES.rRANGENAME = 'NOT REQUIRED') "
            mySQL += "ORDER BY s3STOCKDESCRIPTION.sOURCODE"

            Dim typeCmd As New ADODB.Command
            typeCmd.ActiveConnection = myDad.myConnection
            typeCmd.CommandText = mySQL
            ' ADO needs a positive parameter size, so Math.Max keeps the size at 1 for an empty
            ' text box, and the query then matches only an empty type code.
            typeCmd.Parameters.Append(typeCmd.CreateParameter("sTYPECODE", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, TextBox2.Text.Length), TextBox2.Text))

            rs.Open(typeCmd, , ADODB.CursorTypeEnum.adOpenKeyset)
            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                Do Until rs.EOF

                    Try

                        ' Reset for each item so that a default supplier found for the previous
                        ' item can never set list prices here.
                        defaultSuppID = 0

                        'now get ranges and rangeCosting id's
                        retailRangeCostID = s3GBCode.GetID("SYSID", "s3STOCKRANGECOSTING", "sSTOCKID=" & rs.Fields("sSTOCKID").Value.ToString & " AND sRANGEID=" & retailRangeID.ToString, myDad)
                        ' Both target costing rows must already exist, because this routine never
                        ' creates s3STOCKRANGECOSTING rows; it only fills them.
                        commRangeCostID = s3GBCode.GetID("SYSID", "s3STOCKRANGECOSTING", "sSTOCKID=" & rs.Fields("sSTOCKID").Value.ToString & " AND sRANGEID=" & commRangeID.ToString, myDad)

                        If retailRangeCostID <> 0 And commRangeCostID <> 0 Then

                            ' The source links are the ones under the item's NOT REQUIRED range.
                            ' They are left in place, and nothing checks for copies already made,
                            ' so each run adds another set.
                            mySQL = "SELECT * FROM s3STOCKSUPPS WHERE sSTOCKID=" & rs.Fields("sSTOCKID").Value.ToString & " AND sRANGEID=" & rs.Fields("sRANGEID").Value.ToString
                            rs2.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                            If rs2.RecordCount > 0 Then

                                rs2.MoveFirst()
                                Do Until rs2.EOF

                                    ' If several links are flagged as default, the last one read
                                    ' wins. If none is flagged, defaultSuppID stays 0.
                                    If rs2.Fields("sDEFAULT").Value = True Then
                                        defaultSuppID = rs2.Fields("sSUPPID").Value
                                    End If

                                    ' Each link becomes two rows, retail first and then
                                    ' commercial, each with a fresh seed and the same supplier,
                                    ' stock and default flag. The flag is written as the quoted
                                    ' text of the field value.
                                    mySQL = "INSERT INTO s3STOCKSUPPS (SYSID,sSUPPID,sRANGEID,sSTOCKID,sDEFAULT) VALUES ("
                                    mySQL += (s3GBCode.GetNewSeed(myDad)).ToString & ","
                                    mySQL += rs2.Fields("sSUPPID").Value.ToString & ","
                                    mySQL += retailRangeID.ToString & ","
                                    mySQL += rs2.Fields("sSTOCKID").Value.ToString & ",'"
                                    mySQL += rs2.Fields("sDEFAULT").Value.ToString & "')"

                                    textCMD.CommandText = mySQL
                                    textCMD.ExecuteScalar()

                                    mySQL = "INSERT INTO s3STOCKSUPPS (SYSID,sSUPPID,sRANGEID,sSTOCKID,sDEFAULT) VALUES ("
                                    mySQL += (s3GBCode.GetNewSeed(myDad)).ToString & ","
                                    mySQL += rs2.Fields("sSUPPID").Value.ToString & ","
                                    mySQL += commRangeID.ToString & ","
                                    mySQL += rs2.Fields("sSTOCKID").Value.ToString & ",'"
                                    mySQL += rs2.Fields("sDEFAULT").Value.ToString & "')"

                                    textCMD.CommandText = mySQL
                                    textCMD.ExecuteScalar()

                                    rs2.MoveNext()

                                Loop

                            End If
                            ' Closed before the next item, because the same object is reopened on
                            ' the next pass.
                            rs2.Close()

                            ' Cost rows are found by the source costing's SYSID, not by stock ID.
                            ' This loop must come after the links loop, since defaultSuppID is set
                            ' there.
                            mySQL = "SELECT * FROM s3STOCKSUPPLIERS WHERE sRANGECOSTID=" & rs.Fields("SYSID").Value.ToString
                            rs3.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                            If rs3.RecordCount > 0 Then

                                rs3.MoveFirst()
                                Do Until rs3.EOF

                                    ' This copy points at the retail costing. Quotes in the code
                                    ' and description are doubled, the date is written as
                                    ' MM/dd/yyyy, a null pack type passes through FixNullInt, and
                                    ' the other numbers are inserted as their text.
                                    mySQL = "INSERT INTO s3STOCKSUPPLIERS (SYSID,sSUPPLIERID,sSUPPCODE,sSUPPDESC,sRETAILCOST,sCOMMCOST,sLEADTIME,sDATEOFCOST,sRANGECOSTID,"
                                    mySQL += "sMINORDQTY,sPACKSIZE,sPACKTYPE,sREQQTY) VALUES ("
                                    mySQL += (s3GBCode.GetNewSeed(myDad)).ToString & ","
                                    mySQL += rs3.Fields("sSUPPLIERID").Value.ToString & ",'"
                                    mySQL = mySQL + Replace(rs3.Fields("sSUPPCODE").Value.ToString, "'", "''") + "','"
                                    mySQL = mySQL + Replace(rs3.Fields("sSUPPDESC").Value.ToString, "'", "''") + "',"
                                    mySQL += rs3.Fields("sRETAILCOST").Value.ToString & ","
                                    mySQL += rs3.Fields("sCOMMCOST").Value.ToString & ","
                                    mySQL += rs3.Fields("sLEADTIME").Value.ToString & ",'"
                                    mySQL += Format(rs3.Fields("sDATEOFCOST").Value, "MM/dd/yyyy") & "',"
                                    mySQL += retailRangeCostID.ToString & ","
                                    mySQL += rs3.Fields("sMINORDQTY").Value.ToString & ","
                                    mySQL += rs3.Fields("sPACKSIZE").Value.ToString & ","
                                    mySQL += s3GBCode.FixNullInt(rs3.Fields("sPACKTYPE").Value).ToString & ","
                                    mySQL += rs3.Fields("sREQQTY").Value.ToString & ")"

                                    textCMD.CommandText = mySQL
                                    textCMD.ExecuteScalar()

                                    ' For example, if default supplier 12 has sRETAILCOST 10.5 and
                                    ' sCOMMCOST 9, the retail costing gets sLISTPRICE=10.5 here
                                    ' and the commercial costing gets 9 below.
                                    If rs3.Fields("sSUPPLIERID").Value = defaultSuppID Then
                                        mySQL = "UPDATE s3STOCKRANGECOSTING SET sLISTPRICE=" & rs3.Fields("sRETAILCOST").Value.ToString & " WHERE sSTOCKID=" & rs.Fields("sSTOCKID").Value.ToString & " AND sRANGEID=" & retailRangeID.ToString
                                        textCMD.CommandText = mySQL
                                        textCMD.ExecuteScalar()
                                    End If

                                    ' This second copy is identical except that sRANGECOSTID
                                    ' points at the commercial costing.
                                    mySQL = "INSERT INTO s3STOCKSUPPLIERS (SYSID,sSUPPLIERID,sSUPPCODE,sSUPPDESC,sRETAILCOST,sCOMMCOST,sLEADTIME,sDATEOFCOST,sRANGECOSTID,"
                                    mySQL += "sMINORDQTY,sPACKSIZE,sPACKTYPE,sREQQTY) VALUES ("
                                    mySQL += (s3GBCode.GetNewSeed(myDad)).ToString & ","
                                    mySQL += rs3.Fields("sSUPPLIERID").Value.ToString & ",'"
                                    mySQL = mySQL + Replace(rs3.Fields("sSUPPCODE").Value.ToString, "'", "''") + "','"
                                    mySQL = mySQL + Replace(rs3.Fields("sSUPPDESC").Value.ToString, "'", "''") + "',"
                                    mySQL += rs3.Fields("sRETAILCOST").Value.ToString & ","
                                    mySQL += rs3.Fields("sCOMMCOST").Value.ToString & ","
                                    mySQL += rs3.Fields("sLEADTIME").Value.ToString & ",'"
                                    mySQL += Format(rs3.Fields("sDATEOFCOST").Value, "MM/dd/yyyy") & "',"
                                    mySQL += commRangeCostID.ToString & ","
                                    mySQL += rs3.Fields("sMINORDQTY").Value.ToString & ","
                                    mySQL += rs3.Fields("sPACKSIZE").Value.ToString & ","
                                    mySQL += s3GBCode.FixNullInt(rs3.Fields("sPACKTYPE").Value).ToString & ","
                                    mySQL += rs3.Fields("sREQQTY").Value.ToString & ")"

                                    textCMD.CommandText = mySQL
                                    textCMD.ExecuteScalar()

                                    If rs3.Fields("sSUPPLIERID").Value = defaultSuppID Then
                                        ' The commercial list price is taken from sCOMMCOST rather
                                        ' than sRETAILCOST.
                                        mySQL = "UPDATE s3STOCKRANGECOSTING SET sLISTPRICE=" & rs3.Fields("sCOMMCOST").Value.ToString & " WHERE sSTOCKID=" & rs.Fields("sSTOCKID").Value.ToString & " AND sRANGEID=" & commRangeID.ToString
                                        textCMD.CommandText = mySQL
                                        textCMD.ExecuteScalar()
                                    End If

                                    rs3.MoveNext()

                                Loop

                            End If
                            rs3.Close()

                            ' This is reached only when both costings existed and every copy step
                            ' succeeded.
                            myUpdatedCount += 1

                        End If

                    Catch ex As Exception
                        ' An exception ends work on the current item only, and inserts already run
                        ' for that item stay in place. Closing rs2 and rs3 if they are still open
                        ' lets the next item reopen them.
                        myErrorCount += 1
                        If rs2.State <> ADODB.ObjectStateEnum.adStateClosed Then rs2.Close()
                        If rs3.State <> ADODB.ObjectStateEnum.adStateClosed Then rs3.Close()
                    End Try

                    ' The label also shows the running error count, so failures are visible while
                    ' the loop runs.
                    lblStat.Text = "Record " & myCount.ToString & " of " & rs.RecordCount.ToString & " " & myErrorCount.ToString & " errors."
                    lblStat.Update()

                    myCount += 1
                    rs.MoveNext()

                Loop
            End If
            rs.Close()

        Else

            s3GBCode.cMsgBoxOK("Ok", "The RETAIL or COMMERCIAL ranges have not yet been created.", "Information", False, False)

        End If

        ' This summary is shown in every case, including after the missing-ranges message.
        s3GBCode.cMsgBoxOK("Ok", myUpdatedCount.ToString & " products updated. " & myErrorCount.ToString & " errors encountered.", "Information", False, False)

        Cursor.Current = Cursors.Default

    End Sub

End Class
