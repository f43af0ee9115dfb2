' Duplicates a stock product and its related rows under a fresh id, and adjusts list prices while
' copying. CopyCode writes the master row first with INSERT ... SELECT, taking unchanged columns
' from the source row and substituting new seeds, user id and timestamps. Only then does it copy
' each child table, every table in its own Try block. A failure in a child table appends a
' numbered label to the error text and the later sections still run, but a failed master insert
' stops the copy. GetNewList supplies the price rule, ReturnOne finds the product whose routing is
' copied, and the remaining handlers clamp or sync bar editors.
Imports ADODB
Imports System.Data.OleDb

Partial Public Class frmStockRecordsNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the record whose id is in recordID to a new record with code myNewCode and
    ''' description myNewDesc, then reloads the form on the copy when every section succeeded.
    ''' </summary>
    Private Sub CopyCode(ByVal myNewCode As String, ByVal myNewDesc As String, ByVal bUpdateProgBar As Boolean)
        Cursor.Current = Cursors.WaitCursor
        Dim bError As Boolean
        Dim bErrorOccurred As Boolean
        Dim sSql As String = ""
        Dim oCom As New OleDbCommand
        oCom.Connection = myDad.myOleConnection
        Dim myRs As New Recordset
        Dim myrs1 As New Recordset
        ' Holds the source id so BOM lines that point at the product itself can be redirected.
        ' After a clean copy it is reassigned to the new id, which is then passed to getRecord.
        Dim myOriginalID As Integer = recordID
        Dim myNewID As String
        Dim myRet As Long
        Dim myNewRangeCost As String
        Dim myNewPrice As Double
        Dim myNewSS As String
        Dim myNewRangeLevel As String
        Dim myNewSys As String, myNewStockSys As String
        Dim myNewColourMatch As String
        Dim myNewRoute As String
        Dim myNewDef As String
        Dim iProcess As Short
        ' The bar is stepped after each section below, and twice after colours. The steps run
        ' whether or not bUpdateProgBar set these bounds.
        If bUpdateProgBar = True Then
            pbCopy.Properties.Maximum = 8
            pbCopy.Properties.Minimum = 0
            pbCopy.Position = pbCopy.Properties.Minimum
            pbCopy.Properties.Step = 1
        End If
        iProcess = 0
        bError = False
        bErrorOccurred = False
        Dim sEr As String = ""
        ' This seed becomes the SYSID of the new master row and the foreign key written into every
        ' child row copied below.
        myNewID = s3GBCode.GetNewSeed(myDad).ToString
        'copy details
        Try
            ' INSERT with no column list relies on the select list following the table's column
            ' order exactly. Each literal replaces the source column at that position, and the
            ' named columns are carried over from the row WHERE SYSID = recordID.
            sSql = "INSERT INTO s3STOCKMASTER SELECT "
            sSql = sSql & myNewID & ","
            sSql = sSql & "sKBBTYPE,"
            ' CopyStruct returns SQL text that fills this column position for the new id.
            sSql = sSql & frmStructure.CopyStruct(myNewID) & ","
            sSql = sSql & "sCOSTING,"
            sSql = sSql & "sRANGES,"
            sSql = sSql & "sCOLOURS,"
            sSql = sSql & "sSUPPLIER,"
            sSql = sSql & "sLOCATION,"
            sSql = sSql & "sROUTE,"
            ' The user, date and time stamps are written twice, once for each set of stamp
            ' columns, and both sets get the current user and the current moment. Dates go in as
            ' quoted MM/dd/yyyy text.
            sSql = sSql & Str(myDad.UserId) & ",'"
            sSql = sSql & Format(Now, "MM/dd/yyyy") & "','"
            sSql = sSql & Format(Now, "HH:mm:ss") & "',"
            'do sdesc here - update all parts so no duplicates
            sSql = sSql & frmDetails.CopyDesc(myNewID, myNewCode, myNewDesc) & ","
            sSql = sSql & Str(myDad.UserId) & ",'"
            sSql = sSql & Format(Now, "MM/dd/yyyy") & "','"
            sSql = sSql & Format(Now, "HH:mm:ss") & "',"
            sSql = sSql & "sC1,"
            sSql = sSql & "sC2,"
            sSql = sSql & "sC3,"
            sSql = sSql & "sC4,"
            sSql = sSql & "sC5,"
            sSql = sSql & "sC6,"
            sSql = sSql & "sC7,"
            sSql = sSql & "sC8 "

            sSql = sSql & "FROM s3STOCKMASTER WHERE SYSID=" & recordID.ToString

            oCom.CommandText = sSql
            ' ExecuteScalar only runs the insert, and its return value is ignored. An exception
            ' here sets bError, which skips every child section.
            oCom.ExecuteScalar()
        Catch ex As Exception
            bError = True
        End Try
        pbCopy.PerformStep()
        pbCopy.Update()
        If bError = False Then
            'now stock availability
            'STANDARD STOCK : 1       CUSTOM WORK : 2
            Try
                Dim avCmd As New Command
                avCmd.ActiveConnection = myDad.myConnection
                ' Reads the source product's stock types through a parameterised ADO command. Each
                ' type found is inserted for the new id with a fresh seed as its key.
                avCmd.CommandText = "SELECT STOCKTYPE FROM agSTOCKAVAILABILITY WHERE STOCKID = ?"
                avCmd.Parameters.Append(avCmd.CreateParameter("STOCKID", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 4, recordID))
                myRs.Open(avCmd, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                Do While myRs.EOF = False
                    sSql = "INSERT INTO agSTOCKAVAILABILITY SELECT " & s3GBCode.GetNewSeed(myDad) & "," & myNewID & ",STOCKTYPE FROM agSTOCKAVAILABILITY WHERE STOCKID = " & recordID.ToString & " AND STOCKTYPE = " & myRs.Fields("STOCKTYPE").Value.ToString
                    oCom.CommandText = sSql
                    oCom.ExecuteScalar()
                    myRs.MoveNext()
                Loop
                myRs.Close()
            Catch ex As Exception
                ' The error may come before Open succeeds, so the recordset is closed only if it
                ' is open.
                If myRs.State <> ObjectStateEnum.adStateClosed Then myRs.Close()
                bErrorOccurred = True
                sEr = sEr & "1.Stock Category" & vbCrLf
            End Try
            'now do bills of materials
            Try
                'then copy bom
                sSql = "SELECT * FROM s3BILLOFMATERIALS WHERE bSTOCKID=" & recordID.ToString
                ' Each BOM line of the source is copied with a new SYSID, and the new product id
                ' goes in the parent column.
                myRs.Open(sSql, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                Do While myRs.EOF = False
                    myNewSys = s3GBCode.GetNewSeed(myDad).ToString
                    myRet = myRs.Fields("bCHILD").Value
                    ' A line whose child is the product itself gets the copy's id, so the new
                    ' product refers to itself and not to the original.
                    If myRet = myOriginalID Then myRet = myNewID
                    sSql = "INSERT INTO s3BILLOFMATERIALS SELECT "
                    sSql = sSql & myNewSys & ","
                    sSql = sSql & myRet.ToString & ","
                    sSql = sSql & myNewID & ","
                    sSql = sSql & "bQTY,"
                    sSql = sSql & "bHANDING, "
                    sSql = sSql & "bCHILDORDER, "

                    sSql = sSql & "sideNumber, "
                    sSql = sSql & "offSetX, "
                    sSql = sSql & "offSetY, "
                    sSql = sSql & "offSetZ, "
                    sSql = sSql & "angle, "
                    sSql = sSql & "bSWAPITEM, "
                    sSql = sSql & "bSWAPSTOCKID "

                    sSql = sSql & "FROM s3BILLOFMATERIALS WHERE SYSID=" & myRs.Fields("SYSID").Value.ToString
                    oCom.CommandText = sSql
                    oCom.ExecuteScalar()
                    myRs.MoveNext()
                Loop
                myRs.Close()
            Catch ex As Exception
                myRs.Close()
                bErrorOccurred = True
                sEr = sEr & "2.BOM Info" & vbCrLf
            End Try
            pbCopy.PerformStep()
            pbCopy.Update()

            'now stock colours
            Try
                sSql = "SELECT * FROM s3STOCKCOLOURS WHERE sSTOCKID=" & recordID.ToString
                ' For each stock colour row, a copy is made under new id myNewSys, and a fresh
                ' stock level row is created with it.
                myRs.Open(sSql, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                Do While myRs.EOF = False
                    myNewSys = s3GBCode.GetNewSeed(myDad).ToString
                    sSql = "INSERT INTO s3STOCKCOLOURS SELECT "
                    sSql = sSql & myNewSys & ","
                    sSql = sSql & "sCOLOURID,"
                    sSql = sSql & myNewID & ","
                    sSql = sSql & "sCOST, "
                    sSql = sSql & "sCOSTTYPE "

                    sSql = sSql & "FROM s3STOCKCOLOURS WHERE SYSID=" & myRs.Fields("SYSID").Value.ToString
                    oCom.CommandText = sSql
                    oCom.ExecuteScalar()
                    myNewStockSys = s3GBCode.GetNewSeed(myDad).ToString
                    'also need to do colour levels
                    sSql = "INSERT INTO s3STOCKLEVELS "
                    ' The level row is built from literals and not copied. Its sCOLOURID receives
                    ' myNewSys, the SYSID of the colour row just inserted. Max level is 250 and
                    ' every other quantity and location is 0.
                    sSql = sSql & "(sSTOCKID,sCOLOURID,sMAXLEVEL,sMINLEVEL,sALLOCATED,sCURRENT,SYSID,sONORDER,sLOCATION,sUNALLOCATED) VALUES ("
                    sSql = sSql & myNewID & ","
                    sSql = sSql & myNewSys & ","
                    sSql = sSql & "250,"
                    sSql = sSql & "0,"
                    sSql = sSql & "0,"
                    sSql = sSql & "0,"
                    sSql = sSql & myNewStockSys & ","
                    sSql = sSql & "0,"
                    sSql = sSql & "0,0)"
                    oCom.CommandText = sSql
                    oCom.ExecuteScalar()
                    myRs.MoveNext()
                Loop
                myRs.Close()
            Catch ex As Exception
                myRs.Close()
                bErrorOccurred = True
                sEr = sEr & "3.Colours & Level Info" & vbCrLf
            End Try
            pbCopy.PerformStep()
            pbCopy.Update()
            pbCopy.PerformStep()
            pbCopy.Update()
            'now do stock colour matches - not used yet though
            Try
                ' Colour/material matches are found by cPRODSYS, and the new id goes in the last
                ' selected column.
                sSql = "SELECT * FROM s3STOCKCOLMATMATCHES WHERE cPRODSYS=" & recordID.ToString
                myRs.Open(sSql, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                Do While myRs.EOF = False
                    myNewColourMatch = s3GBCode.GetNewSeed(myDad).ToString
                    sSql = "INSERT INTO s3STOCKCOLMATMATCHES SELECT "
                    sSql = sSql & myNewColourMatch & ","
                    sSql = sSql & "cCOLOURID,"
                    sSql = sSql & "cMATTYPE,"
                    sSql = sSql & myNewID & " "

                    sSql = sSql & "FROM s3STOCKCOLMATMATCHES WHERE SYSID=" & myRs.Fields("SYSID").Value.ToString
                    oCom.CommandText = sSql
                    oCom.ExecuteScalar()
                    myRs.MoveNext()
                Loop
                myRs.Close()
            Catch ex As Exception
                myRs.Close()
                bErrorOccurred = True
                sEr = sEr & "4.Stock Colour Matches Info" & vbCrLf
            End Try
            pbCopy.PerformStep()
            pbCopy.Update()
            'now stock range costing
            'and stock range levels
            Try
                ' The WHERE test on s3RANGES.rAVAILABLE drops costing rows whose range is
                ' unavailable. It also drops rows with no matching range, whose rAVAILABLE comes
                ' back null despite the LEFT JOIN.
                sSql = "SELECT s3STOCKRANGECOSTING.*, s3RANGES.rAVAILABLE FROM s3STOCKRANGECOSTING "
                sSql = sSql & "LEFT OUTER JOIN s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID "
                sSql = sSql & "WHERE (sSTOCKID = " & recordID.ToString & ") AND (s3RANGES.rAVAILABLE = 'True')"
                myRs.Open(sSql, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                Do While myRs.EOF = False
                    'new one so we expect a new rangecost supplier
                    myNewPrice = Format(myRs.Fields("sLISTPRICE").Value, "0.00")
                    ' Only when a pricing rule is selected is the price passed through GetNewList.
                    ' Otherwise the copied list price is kept as is.
                    If rgDetailPricing.EditValue <> "" Then
                        myNewPrice = GetNewList(myNewPrice)
                    End If
                    myNewRangeCost = s3GBCode.GetNewSeed(myDad).ToString
                    sSql = "INSERT INTO s3STOCKRANGECOSTING SELECT "
                    sSql = sSql & myNewRangeCost & ","
                    sSql = sSql & "sCOSTPRICE,"
                    sSql = sSql & myNewPrice.ToString & ","
                    sSql = sSql & myNewID & ","

                    sSql = sSql & "sRANGEID,"
                    sSql = sSql & "sDATEOFCOST,"
                    sSql = sSql & "sSUPID,"
                    sSql = sSql & "sLEADTIME "

                    sSql = sSql & "FROM s3STOCKRANGECOSTING WHERE SYSID=" & myRs.Fields("SYSID").Value.ToString
                    oCom.CommandText = sSql
                    oCom.ExecuteScalar()
                    'have to do the link here too
                    sSql = "SELECT * FROM s3STOCKSUPPLIERS WHERE sRANGECOSTID=" & myRs.Fields("SYSID").Value.ToString
                    myrs1.Open(sSql, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                    Do While myrs1.EOF = False
                        myNewSS = s3GBCode.GetNewSeed(myDad).ToString
                        sSql = "INSERT INTO s3STOCKSUPPLIERS SELECT "
                        sSql = sSql & myNewSS & ","
                        sSql = sSql & "sSUPPLIERID,'"
                        ' Quotes in the new code and description are doubled so they stay valid
                        ' inside the SQL string literals.
                        sSql = sSql & Replace(myNewCode, "'", "''") & "','"
                        sSql = sSql & Replace(myNewDesc, "'", "''") & "',"
                        sSql = sSql & "sRETAILCOST,"
                        sSql = sSql & "sCOMMCOST,"
                        sSql = sSql & "sLEADTIME,'"
                        sSql = sSql & Format(Now, "MM/dd/yyyy") & "',"
                        ' Points the copied link at the new costing row made above, so each link
                        ' follows its own costing row.
                        sSql = sSql & myNewRangeCost & ","
                        sSql = sSql & "sMINORDQTY,"
                        sSql = sSql & "sPACKSIZE,"
                        sSql = sSql & "sPACKTYPE,"
                        sSql = sSql & "sREQQTY "

                        sSql = sSql & "FROM s3STOCKSUPPLIERS WHERE SYSID=" & myrs1.Fields("SYSID").Value.ToString
                        oCom.CommandText = sSql
                        oCom.ExecuteScalar()
                        myrs1.MoveNext()
                    Loop
                    myrs1.Close()
                    myRs.MoveNext()
                Loop
                myRs.Close()
            Catch ex As Exception
                ' The error can come from either loop, so whichever recordsets are still open are closed here.
                If myRs.State <> ObjectStateEnum.adStateClosed Then myRs.Close()
                If myrs1.State <> ObjectStateEnum.adStateClosed Then myrs1.Close()
                bErrorOccurred = True
                sEr = sEr & "5.Stock Ranges & Supplier Info" & vbCrLf
            End Try
            pbCopy.PerformStep()
            pbCopy.Update()
            'then stock range levels
            Try
                ' Range levels use the same available-range filter as the costing. Only sMAX and
                ' sMIN are carried over, and the other quantity columns start at 0.
                sSql = "SELECT s3STOCKRANGELEVELS.*, s3RANGES.rAVAILABLE FROM s3STOCKRANGELEVELS "
                sSql = sSql & "LEFT OUTER JOIN s3RANGES ON s3STOCKRANGELEVELS.sRANGEID = s3RANGES.SYSID "
                sSql = sSql & "WHERE (sSTOCKID = " & recordID.ToString & ") AND (s3RANGES.rAVAILABLE = 'True')"
                myRs.Open(sSql, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                Do While myRs.EOF = False
                    'new one
                    myNewRangeLevel = s3GBCode.GetNewSeed(myDad).ToString
                    sSql = "INSERT INTO s3STOCKRANGELEVELS SELECT "
                    sSql = sSql & myNewRangeLevel & ","
                    sSql = sSql & myNewID & ","
                    sSql = sSql & "sRANGEID,"
                    sSql = sSql & "0,"
                    sSql = sSql & "0,"
                    sSql = sSql & "sMAX,"
                    sSql = sSql & "sMIN,"
                    sSql = sSql & "0,0 "
                    sSql = sSql & "FROM s3STOCKRANGELEVELS WHERE SYSID=" & myRs.Fields("SYSID").Value.ToString
                    oCom.CommandText = sSql
                    oCom.ExecuteScalar()

                    myRs.MoveNext()
                Loop
                myRs.Close()
            Catch ex As Exception
                myRs.Close()
                bErrorOccurred = True
                sEr = sEr & "6.Stock Range Level Info" & vbCrLf
            End Try
            pbCopy.PerformStep()
            pbCopy.Update()
            'do stockrouting
            Try
                ' The routing table's column order differs from the other tables: the new product
                ' id comes first and the new route seed fourth.
                sSql = "SELECT * FROM s3STOCKROUTING WHERE sSTOCKID=" & recordID.ToString
                myRs.Open(sSql, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                Do While myRs.EOF = False
                    myNewRoute = s3GBCode.GetNewSeed(myDad).ToString
                    sSql = "INSERT INTO s3STOCKROUTING SELECT "
                    sSql = sSql & myNewID & ","
                    sSql = sSql & "sSTAGE,"

                    ' The routing timestamp is written as text to the minute.
                    sSql = sSql & "'" & Format(Now, "MM/dd/yyyy HH:mm") & "',"
                    sSql = sSql & myNewRoute & ", "
                    ' ORDER is bracketed because it is an SQL keyword used as a column name.
                    sSql = sSql & "[ORDER] "

                    sSql = sSql & "FROM s3STOCKROUTING WHERE SYSID=" & myRs.Fields("SYSID").Value.ToString
                    oCom.CommandText = sSql
                    oCom.ExecuteScalar()
                    myRs.MoveNext()
                Loop
                myRs.Close()
            Catch ex As Exception
                myRs.Close()
                bErrorOccurred = True
                sEr = sEr & "7.Stock Routing Info" & vbCrLf
            End Try
            pbCopy.PerformStep()
            pbCopy.Update()
            'now add default suppliers
            Try
                ' Default supplier rows keep their supplier and range, and only the SYSID and
                ' product id change.
                sSql = "SELECT * FROM s3STOCKSUPPS WHERE sSTOCKID=" & recordID.ToString
                myRs.Open(sSql, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                Do While myRs.EOF = False
                    myNewDef = s3GBCode.GetNewSeed(myDad).ToString
                    sSql = "INSERT INTO s3STOCKSUPPS SELECT "
                    sSql = sSql & myNewDef & ","
                    sSql = sSql & "sSUPPID,"
                    sSql = sSql & "sRANGEID,"
                    sSql = sSql & myNewID & ","
                    sSql = sSql & "sDEFAULT "

                    sSql = sSql & "FROM s3STOCKSUPPS WHERE SYSID=" & myRs.Fields("SYSID").Value.ToString
                    oCom.CommandText = sSql
                    oCom.ExecuteScalar()
                    myRs.MoveNext()
                Loop
                myRs.Close()
            Catch ex As Exception
                myRs.Close()
                bErrorOccurred = True
                sEr = sEr & "8.Default Stock Supplier Info" & vbCrLf
            End Try
            pbCopy.PerformStep()
            pbCopy.Update()

            'then copy structure
            Try
                ' A True result from copyStructure counts as an error. Or keeps any earlier error
                ' flag set. Only an exception adds the "9" label to the message.
                bErrorOccurred = copyStructure(recordID, CInt(myNewID), True) Or bErrorOccurred
            Catch ex As Exception
                bErrorOccurred = True
                sEr = sEr & "9.Structure Info" & vbCrLf
            End Try
            ' On success the form switches to the new record. On any section error the user gets
            ' the list of failed sections and the form stays on the original.
            If bErrorOccurred = False Then
                ' bBulkCopy suppresses the success box so a series of copies does not stop on each
                ' one.
                If bBulkCopy = False Then
                    s3GBCode.cMsgBoxOK("Ok", "The product details were successfully copied. Please check all details are correct.", "Copy Complete", False, False)
                    pbCopy.Visible = False
                End If
                myOriginalID = CInt(myNewID)
                getRecord(myOriginalID)
            Else
                s3GBCode.cMsgBoxBig("Ok", "Close", "Error during the Copy Process. Not all of the information may have been copied. Error on " & vbCrLf & sEr & "", "Copy Error")
                pbCopy.Visible = False
            End If
        Else
            Try
            Catch ex As Exception
            End Try
            ' Reached only when the master insert failed, so no child rows were attempted.
            s3GBCode.cMsgBoxOK("Ok", "Copy cannot continue as there was a problem with the Main Details.", "Copy Error", False, False)
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Applies the bar's price rule to one list price. "Lift" adds and "Drop" subtracts, by a
    ''' percentage ("Perc") or a fixed amount ("Money"). Any other rule value returns the price
    ''' unchanged and unrounded. Nothing clamps a drop, so a Money drop of 30 from 20 gives -10.
    ''' </summary>
    Private Function GetNewList(ByVal myList As Double) As Double
        If rgDetailPricing.EditValue = "Lift" Then
            If BarEditItem2.EditValue = "Perc" Then
                ' Percentage lift, for example 100 with a change of 12.5 gives 100 + 100/100 ×
                ' 12.5 = 112.5.
                myList = myList + (myList / 100 * brPriceChange.EditValue)
            ElseIf BarEditItem2.EditValue = "Money" Then
                myList = myList + (brPriceChange.EditValue)
            End If
            If chRouteRoundPrice.EditValue = True Then
                ' Math.Round rounds halves to even by default, so 112.5 becomes 112 and 113.5
                ' becomes 114.
                myList = Math.Round(myList, 0)
            Else
                ' Without whole-number rounding the result keeps two decimals, for example a Money
                ' drop of 5 from 19.99 gives 14.99.
                myList = Math.Round(myList, 2)
            End If
        End If
        If rgDetailPricing.EditValue = "Drop" Then
            If BarEditItem2.EditValue = "Perc" Then
                myList = myList - (myList / 100 * brPriceChange.EditValue)
            ElseIf BarEditItem2.EditValue = "Money" Then
                myList = myList - (brPriceChange.EditValue)
            End If
            If chRouteRoundPrice.EditValue = True Then
                myList = Math.Round(myList, 0)
            Else
                myList = Math.Round(myList, 2)
            End If
        End If
        Return myList
    End Function

    Private Sub brPriceChange_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles brPriceChange.EditValueChanged
        ' Keeps the price change at zero or more, so a negative value never reverses the direction
        ' picked with Lift or Drop.
        If brPriceChange.EditValue < 0 Then
            brPriceChange.EditValue = 0
        End If
    End Sub

    Private Sub RepositoryItemSpinEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemSpinEdit1.EditValueChanged
        ' The repository editor's handlers apply the same clamp to brPriceChange's current value.
        If brPriceChange.EditValue < 0 Then
            brPriceChange.EditValue = 0
        End If
    End Sub

    Private Sub RepositoryItemSpinEdit1_EditValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles RepositoryItemSpinEdit1.EditValueChanging
        If brPriceChange.EditValue < 0 Then
            brPriceChange.EditValue = 0
        End If
    End Sub

    Private Sub rbBtnCopyRouting_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbBtnCopyRouting.ItemClick
        ' Finds the source product by its code, with quotes doubled for the SQL literal. No match
        ' yields 0 and a failed query yields -1, so both take the not-found branch.
        Dim CopyStockID As Long = ReturnOne("s3STOCKDESCRIPTION", "sSTOCKID", "sOURCODE = '" & Replace(CStr(brTxtRouting.EditValue), "'", "''") & "'")
        If CopyStockID > 0 Then
            ' Copies the found product's routing onto the current record, then reloads it so the
            ' routing shown is refreshed.
            frmRouting.CopyRoute(CopyStockID, recordID.ToString)
            s3GBCode.cMsgBoxOK("Ok", "Copied", "Success", False, False)
            getRecord(recordID)
        Else
            s3GBCode.cMsgBoxOK("Ok", "Product to copy from not found", "Error", True, False)
        End If
    End Sub

    ''' <summary>
    ''' Returns the first value of one column from the given table and condition, built by plain
    ''' string joining. The caller must escape anything inside sWhere. The scalar is converted to
    ''' the VariantType return type, so an empty result becomes 0.
    ''' </summary>
    Private Function ReturnOne(ByVal sTable As String, ByVal sFIELD As String, ByVal sWhere As String) As VariantType
        Dim oCom As New OleDbCommand
        oCom.Connection = myDad.myOleConnection
        With oCom
            .CommandText = "SELECT TOP 1 " & sFIELD & " FROM " & sTable & " WHERE " & sWhere
            Try
                ReturnOne = .ExecuteScalar()
            Catch ex As Exception
                ' Any query error is reported as -1, which callers test with a greater-than-zero
                ' check.
                ReturnOne = -1
            End Try
        End With
        oCom.Dispose()
    End Function

    Private Sub repForRangesBoughtIn_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles repForRangesBoughtIn.SelectedIndexChanged
        Dim sValue As String
        ' Copies the Value of the chosen item into the radio group, keeping the two editors in
        ' step.
        sValue = repForRangesBoughtIn.Items(sender.selectedIndex).Value.ToString
        rdGroupForRangesType.EditValue = sValue
    End Sub

    Private Sub repForRangesFilterType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles repForRangesFilterType.SelectedIndexChanged
        ' Passes the chosen index to popTypesCombos, which refills the type combos to match.
        popTypesCombos(sender.selectedindex)
    End Sub
End Class
