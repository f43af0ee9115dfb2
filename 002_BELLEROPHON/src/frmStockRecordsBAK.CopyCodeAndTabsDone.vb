' Copies a stock item into a new one and manages the form's per-tab "done" flags, price lift/drop
' options, tab resizing, type lookup and location removal. CopyCode takes one new seed as the new
' item's SYSID and builds a single INSERT...SELECT on s3STOCKMASTER. While that SQL is being
' built, CopyStruct and CopyDesc insert the structure and description rows and return their new
' ids. Only if that master step succeeds are the BOM, colours with levels, colour-material
' matches, available range costs with their suppliers, range levels, routing and default suppliers
' copied, each re-keyed to the new id. iStockSYSCODE is shared state: every copy query reads it as
' the source, and it switches to the new item only after a copy where every step succeeded.
Imports BELLEROPHON.s3GBCode
Imports System.Math
Imports System.data.OleDb
Imports System.Windows.Forms
Imports Microsoft.VisualBasic

Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

#Region "OLD CODE"

    ''' <summary>
    ''' Runs the copy as a fixed sequence of steps that share one OleDbCommand and one reused
    ''' Recordset. A failure in the master step aborts and deletes what was made. A failure in any
    ''' later step is recorded and the remaining steps still run.
    ''' </summary>
    Private Sub CopyCode(ByVal myNewCode As String, ByVal myNewDesc As String)
        Cursor.Current = Cursors.WaitCursor

        ' bError marks a failed master step. bAllOK is set True by any later step that fails, and
        ' the success path runs only while it stays False.
        Dim bError, bAllOK As Boolean
        Dim myLastSS As String
        Dim myNewSS As String
        Dim mySQL As String = ""
        Dim myCMD As New OleDbCommand
        Dim iC As Short
        Dim oRS As New ADODB.Recordset
        Dim oColLevSet As New ADODB.Recordset

        myCMD.Connection = myDad.myOleConnection

        ' The bar is stepped after every section. The colours section steps it twice.
        pbCopy.Properties.Maximum = 8
        pbCopy.Properties.Minimum = 0
        pbCopy.Position = pbCopy.Properties.Minimum
        pbCopy.Properties.Step = 1

        Dim myErrorList As String

        iC = 0
        bError = False
        bAllOK = False
        myErrorList = ""

        'GET A NEW SEEDCODE - 
        myLastSS = GetNewSeed(myDad).ToString

        'FIRST - DO A COPY OF THE MAIN DETAILS
        'IF THIS IS OK - THEN CONTINUE
        Try
            ' The INSERT has no column list, so the order of the SELECT list must match the column
            ' order of s3STOCKMASTER exactly. The new SYSID goes first.
            mySQL = "INSERT INTO s3STOCKMASTER SELECT "
            mySQL &= myLastSS & ","
            mySQL &= "sKBBTYPE,"
            ' CopyStruct and CopyDesc run their own INSERTs while this string is being built,
            ' before the master row exists. This is why DeleteCopiedDetails also removes structure
            ' and description rows.
            mySQL &= CopyStruct(myLastSS) & ","
            mySQL &= "sCOSTING,"
            mySQL &= "sRANGES,"
            mySQL &= "sCOLOURS,"
            mySQL &= "sSUPPLIER,"
            mySQL &= "sLOCATION,"
            mySQL &= "sROUTE,"
            ' The creator and the last-modifier fields both get the current user plus today's date
            ' and time, instead of the source item's values.
            mySQL &= Str(myDad.UserId) & ",'"
            mySQL &= Format(Now, "MM/dd/yyyy") & "','"
            mySQL &= Format(Now, "HH:mm:ss") & "',"
            mySQL &= CopyDesc(myLastSS, myNewCode, myNewDesc) & ","
            mySQL &= Str(myDad.UserId) & ",'"
            mySQL &= Format(Now, "MM/dd/yyyy") & "','"
            mySQL &= Format(Now, "HH:mm:ss") & "',"
            ' The eight tab-done flags sC1 to sC8 are copied unchanged from the source item.
            mySQL &= "sC1,"
            mySQL &= "sC2,"
            mySQL &= "sC3,"
            mySQL &= "sC4,"
            mySQL &= "sC5,"
            mySQL &= "sC6,"
            mySQL &= "sC7,"
            mySQL &= "sC8 "
            mySQL &= "FROM s3STOCKMASTER WHERE SYSID=" & iStockSYSCODE.ToString
            myCMD.CommandText = mySQL
            ' Any exception here, including one thrown by CopyStruct or CopyDesc while the string
            ' is built, sets bError and stops the rest of the copy.
            myCMD.ExecuteScalar()
        Catch ex As Exception
            bError = True
        End Try
        pbCopy.PerformStep()
        pbCopy.Update()
        If bError = False Then
            'Tick though the rest of the procedures
            'COPY BILL OF MATERIALS
            Try
                ' Each BOM line where the source is the parent is copied with a fresh SYSID, and
                ' the new item becomes the parent.
                mySQL = "SELECT * FROM s3BILLOFMATERIALS WHERE bSTOCKID=" & iStockSYSCODE.ToString
                oRS.Open(mySQL, myDad.myConnection, 1, -1)
                Do While Not oRS.EOF
                    Dim myID As String = GetNewSeed(myDad).ToString
                    Dim myC As Long = oRS.Fields("bCHILD").Value
                    ' A line whose child is the source item itself is re-pointed at the new item,
                    ' so a self-reference stays a self-reference.
                    If myC = iStockSYSCODE Then myC = myLastSS
                    mySQL = "INSERT INTO s3BILLOFMATERIALS SELECT "
                    mySQL &= myID & ","
                    mySQL &= myC.ToString & ","
                    mySQL &= myLastSS & ","
                    mySQL &= "bQTY,"
                    mySQL &= "bHANDING, "
                    mySQL &= "bCHILDORDER "
                    mySQL &= "FROM s3BILLOFMATERIALS WHERE SYSID=" & oRS.Fields("SYSID").Value.ToString
                    myCMD.CommandText = mySQL
                    myCMD.ExecuteScalar()
                    oRS.MoveNext()
                Loop
                oRS.Close()
            Catch ex As Exception
                ' oRS is reused by every section, so it is closed here before the next Open. The
                ' numbered label in myErrorList names the failed section in the final message.
                oRS.Close()
                bAllOK = True
                myErrorList &= "2.BOM Info" & Chr(13) & Chr(10)
            End Try
            pbCopy.PerformStep()
            pbCopy.Update()
            'COPY COLOURS - 
            Try
                ' Each colour row gets a new SYSID. A matching s3STOCKLEVELS row is then created,
                ' keyed to that new colour row id.
                mySQL = "SELECT * FROM s3STOCKCOLOURS WHERE sSTOCKID=" & iStockSYSCODE.ToString
                oRS.Open(mySQL, myDad.myConnection, 1, -1)
                Do While Not oRS.EOF
                    Dim myID As String = GetNewSeed(myDad).ToString
                    mySQL = "INSERT INTO s3STOCKCOLOURS SELECT "
                    mySQL &= myID & ","
                    mySQL &= "sCOLOURID,"
                    mySQL &= myLastSS & ","
                    mySQL &= "sCOST "
                    mySQL &= "FROM s3STOCKCOLOURS WHERE SYSID=" & oRS.Fields("SYSID").Value.ToString
                    myCMD.CommandText = mySQL
                    myCMD.ExecuteScalar()
                    Dim mylevID As String = GetNewSeed(myDad).ToString
                    mySQL = "INSERT INTO s3STOCKLEVELS "
                    ' This level row has an explicit column list. sMAXLEVEL is set to 250, and
                    ' allocated, current, on-order and location are all set to 0, instead of being
                    ' copied.
                    mySQL &= "(sSTOCKID,sCOLOURID,sMAXLEVEL,sMINLEVEL,sALLOCATED,sCURRENT,SYSID,sONORDER,sLOCATION) VALUES ("
                    mySQL &= myLastSS & ","
                    mySQL &= myID & ","
                    mySQL &= "250,"
                    mySQL &= "0,"
                    mySQL &= "0,"
                    mySQL &= "0,"
                    mySQL &= mylevID & ","
                    mySQL &= "0,"
                    mySQL &= "0)"
                    myCMD.CommandText = mySQL
                    myCMD.ExecuteScalar()
                    oRS.MoveNext()
                Loop
                oRS.Close()
            Catch ex As Exception
                oRS.Close()
                bAllOK = True
                myErrorList &= "3.Colours & Level Info" & Chr(13) & Chr(10)
            End Try
            pbCopy.PerformStep()
            pbCopy.Update()
            ' The second step covers the level rows written inside the colours loop.
            pbCopy.PerformStep()
            pbCopy.Update()
            'COPY THE COLOURCOSTING OPTIONS - 
            Try
                ' Colour-material matches are found by cPRODSYS, and the copies point at the new
                ' item in the last column.
                mySQL = "SELECT * FROM s3STOCKCOLMATMATCHES WHERE cPRODSYS=" & iStockSYSCODE.ToString
                oRS.Open(mySQL, myDad.myConnection, 1, -1)
                Do While Not oRS.EOF
                    Dim myID As String = GetNewSeed(myDad).ToString
                    mySQL = "INSERT INTO s3STOCKCOLMATMATCHES SELECT "
                    mySQL &= myID & ","
                    mySQL &= "cCOLOURID,"
                    mySQL &= "cMATTYPE,"
                    mySQL &= myLastSS & " "
                    mySQL &= "FROM s3STOCKCOLMATMATCHES WHERE SYSID=" & oRS.Fields("SYSID").Value.ToString
                    myCMD.CommandText = mySQL
                    myCMD.ExecuteScalar()
                    oRS.MoveNext()
                Loop
                oRS.Close()
            Catch ex As Exception
                oRS.Close()
                bAllOK = True
                myErrorList &= "4.Stock Colour Matches Info" & Chr(13) & Chr(10)
            End Try
            pbCopy.PerformStep()
            pbCopy.Update()
            'COPY RANGE COSTS AND SUPPS
            Try
                mySQL = "SELECT s3STOCKRANGECOSTING.*, s3RANGES.rAVAILABLE FROM s3STOCKRANGECOSTING "
                mySQL &= "LEFT OUTER JOIN s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID "
                ' The inner join condition in the WHERE keeps only cost rows whose range has
                ' rAVAILABLE = 'True'. Rows for unavailable ranges, or with no range at all, are
                ' not copied.
                mySQL &= "WHERE (sSTOCKID = " & iStockSYSCODE.ToString & ") AND (s3RANGES.rAVAILABLE = 'True')"
                oRS.Open(mySQL, myDad.myConnection, 1, -1)
                Do While Not oRS.EOF
                    ' The list price is first cut to two decimals, so GetNewList starts from a
                    ' value such as 12.35 and not 12.349.
                    Dim myLP As Double = Format(oRS.Fields("sLISTPRICE").Value, "0.00")
                    If cbLift.Checked = True Or cbDrop.Checked = True Then myLP = GetNewList(myLP)
                    Dim mySysID As String = GetNewSeed(myDad).ToString
                    mySQL = "INSERT INTO s3STOCKRANGECOSTING SELECT "
                    mySQL &= mySysID & ","
                    mySQL &= "sCOSTPRICE,"
                    ' Cost price, range, cost date, supplier and lead time are copied unchanged.
                    ' Only the list price and the new item id are written as values.
                    mySQL &= myLP.ToString & ","
                    mySQL &= myLastSS & ","
                    mySQL &= "sRANGEID,"
                    mySQL &= "sDATEOFCOST,"
                    mySQL &= "sSUPID,"
                    mySQL &= "sLEADTIME "
                    mySQL &= "FROM s3STOCKRANGECOSTING WHERE SYSID=" & oRS.Fields("SYSID").Value.ToString
                    myCMD.CommandText = mySQL
                    myCMD.ExecuteScalar()
                    'COPY THE SUPPLIER OPTIONS FOR THIS RANGE/ITEM
                    mySQL = "SELECT * FROM s3STOCKSUPPLIERS WHERE sRANGECOSTID=" & oRS.Fields("SYSID").Value.ToString
                    ' Supplier options hang off the old range-cost SYSID. Each one is copied onto
                    ' the new range-cost row mySysID, with today's date.
                    oColLevSet.Open(mySQL, myDad.myConnection, 1, -1)
                    Do While Not oColLevSet.EOF
                        Dim myID As String = GetNewSeed(myDad).ToString
                        mySQL = "INSERT INTO s3STOCKSUPPLIERS SELECT "
                        mySQL &= myID & ","
                        mySQL &= "sSUPPLIERID,"
                        ' OleDb fills "?" placeholders by position, so the new code goes into the
                        ' third column and the new description into the fourth, in the order the
                        ' parameters are added below.
                        mySQL &= "?,?,"
                        mySQL &= "sRETAILCOST,"
                        mySQL &= "sCOMMCOST,"
                        mySQL &= "sLEADTIME,'"
                        mySQL &= Format(Now, "MM/dd/yyyy") & "',"
                        mySQL &= mySysID & ","
                        mySQL &= "sMINORDQTY,"
                        mySQL &= "sPACKSIZE,"
                        mySQL &= "sPACKTYPE,"
                        mySQL &= "sREQQTY "
                        mySQL &= "FROM s3STOCKSUPPLIERS WHERE SYSID=" & oColLevSet.Fields("SYSID").Value.ToString
                        myCMD.CommandText = mySQL
                        ' The same command object is reused for later statements that have no
                        ' placeholders, so parameters are cleared before and after each execution.
                        myCMD.Parameters.Clear()
                        myCMD.Parameters.AddWithValue("@CODE", If(myNewCode, ""))
                        myCMD.Parameters.AddWithValue("@DESC", If(myNewDesc, ""))
                        myCMD.ExecuteScalar()
                        myCMD.Parameters.Clear()
                        oColLevSet.MoveNext()
                    Loop
                    oColLevSet.Close()
                    oRS.MoveNext()
                Loop
                oRS.Close()
            Catch ex As Exception
                myCMD.Parameters.Clear()
                ' Either recordset may still be open when the failure happens, so each is closed
                ' only if its State shows it is open.
                If oRS.State <> ADODB.ObjectStateEnum.adStateClosed Then oRS.Close()
                If oColLevSet.State <> ADODB.ObjectStateEnum.adStateClosed Then oColLevSet.Close()
                bAllOK = True
                myErrorList &= "5.Stock Ranges & Supplier Info" & Chr(13) & Chr(10)
            End Try
            pbCopy.PerformStep()
            pbCopy.Update()
            'COPY LEVELS
            Try
                ' Like the costing section, this copies only levels for available ranges. The max
                ' and min are kept, and the other three numeric columns are reset to 0.
                mySQL = "SELECT s3STOCKRANGELEVELS.*, s3RANGES.rAVAILABLE FROM s3STOCKRANGELEVELS "
                mySQL &= "LEFT OUTER JOIN s3RANGES ON s3STOCKRANGELEVELS.sRANGEID = s3RANGES.SYSID "
                mySQL &= "WHERE (sSTOCKID = " & iStockSYSCODE.ToString & ") AND (s3RANGES.rAVAILABLE = 'True')"
                oRS.Open(mySQL, myDad.myConnection, 1, -1)
                Do While Not oRS.EOF
                    Dim myID As String = GetNewSeed(myDad).ToString
                    mySQL = "INSERT INTO s3STOCKRANGELEVELS SELECT "
                    mySQL &= myID & ","
                    mySQL &= myLastSS & ","
                    mySQL &= "sRANGEID,"
                    mySQL &= "0,"
                    mySQL &= "0,"
                    mySQL &= "sMAX,"
                    mySQL &= "sMIN,"
                    mySQL &= "0 "
                    mySQL &= "FROM s3STOCKRANGELEVELS WHERE SYSID=" & oRS.Fields("SYSID").Value.ToString
                    myCMD.CommandText = mySQL
                    myCMD.ExecuteScalar()
                    oRS.MoveNext()
                Loop
                oRS.Close()
            Catch ex As Exception
                oRS.Close()
                bAllOK = True
                myErrorList &= "6.Stock Range Level Info" & Chr(13) & Chr(10)
            End Try
            pbCopy.PerformStep()
            pbCopy.Update()
            'COPY ROUTING
            Try
                ' Routing stages are copied with the new item id first, a fresh timestamp and a
                ' new SYSID. [ORDER] is bracketed because ORDER is a reserved SQL word.
                mySQL = "SELECT * FROM s3STOCKROUTING WHERE sSTOCKID=" & iStockSYSCODE.ToString
                oRS.Open(mySQL, myDad.myConnection, 1, -1)
                Do While Not oRS.EOF
                    Dim myID As String = GetNewSeed(myDad).ToString
                    mySQL = "INSERT INTO s3STOCKROUTING SELECT "
                    mySQL &= myLastSS & ","
                    mySQL &= "sSTAGE,"
                    mySQL &= "'" & Format(Now, "MM/dd/yyyy HH:mm") & "',"
                    mySQL &= myID & ", "
                    mySQL &= "[ORDER] "
                    mySQL &= "FROM s3STOCKROUTING WHERE SYSID=" & oRS.Fields("SYSID").Value.ToString
                    myCMD.CommandText = mySQL
                    myCMD.ExecuteScalar()
                    oRS.MoveNext()
                Loop
                oRS.Close()
            Catch ex As Exception
                oRS.Close()
                bAllOK = True
                myErrorList &= "7.Stock Routing Info" & Chr(13) & Chr(10)
            End Try
            pbCopy.PerformStep()
            pbCopy.Update()
            'COPY THE DEFAULT SUPPLIER
            Try
                ' Default supplier rows keep their supplier, range and default flag, and are
                ' re-pointed at the new item.
                mySQL = "SELECT * FROM s3STOCKSUPPS WHERE sSTOCKID=" & iStockSYSCODE.ToString
                oRS.Open(mySQL, myDad.myConnection, 1, -1)
                Do While Not oRS.EOF
                    Dim myID As String = GetNewSeed(myDad).ToString
                    mySQL = "INSERT INTO s3STOCKSUPPS SELECT "
                    mySQL &= myID & ","
                    mySQL &= "sSUPPID,"
                    mySQL &= "sRANGEID,"
                    mySQL &= myLastSS & ","
                    mySQL &= "sDEFAULT "
                    mySQL &= "FROM s3STOCKSUPPS WHERE SYSID=" & oRS.Fields("SYSID").Value.ToString
                    myCMD.CommandText = mySQL
                    myCMD.ExecuteScalar()
                    oRS.MoveNext()
                Loop
                oRS.Close()
            Catch ex As Exception
                oRS.Close()
                bAllOK = True
                myErrorList &= "8.Default Stock Supplier Info" & Chr(13) & Chr(10)
            End Try
            pbCopy.PerformStep()
            pbCopy.Update()
            ' Only a copy where every section succeeded switches the form to the new item.
            ' UpdateTabs then reloads every tab from the new SYSID.
            If bAllOK = False Then
                cMsgBoxOK("Ok", "The product details were successfully copied. Please check all details are correct.", "Copy Complete", False, False)
                'RELOAD ALL THE INFO FOR THE NEW SKU
                'STOCK MASTER LEVEL INFO
                iStockSYSCODE = myLastSS
                UpdateTabs(iStockSYSCODE)
            Else
                ' After a partial copy the form stays on the source item. The message lists each
                ' failed section on its own line.
                cMsgBoxBig("Ok", "Close", "Error during the Copy Process. Not all of the information may have been copied. Error on " & Chr(13) & Chr(10) & myErrorList, "Copy Error")
            End If
        Else
            ' The empty Catch means a failed clean-up is ignored, and the user still gets the
            ' abort message.
            Try       'TRY AND DELETE ANY COPIED INFO SO FAR.
                DeleteCopiedDetails(myLastSS)
            Catch ex As Exception
            End Try
            cMsgBoxOK("Ok", "Copy cannot continue as there was a problem with the Main Details.", "Copy Error", False, False)
        End If

        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Removes the master, structure and description rows for the given new SYSID. Only these three
    ''' exist at this point, because CopyCode calls this only when the master step failed, before
    ''' any later section ran.
    ''' </summary>
    Private Sub DeleteCopiedDetails(ByVal myID As String)
        Dim mySQL As String = ""
        Dim myCMD As New OleDbCommand
        myCMD.Connection = myDad.myOleConnection
        mySQL = "DELETE FROM s3STOCKMASTER WHERE SYSID=" & myID
        myCMD.CommandText = mySQL
        myCMD.ExecuteScalar()
        mySQL = "DELETE FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & myID
        myCMD.CommandText = mySQL
        myCMD.ExecuteScalar()
        mySQL = "DELETE FROM s3STOCKDESCRIPTION WHERE sSTOCKID=" & myID
        myCMD.CommandText = mySQL
        myCMD.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' Applies the form's lift or drop to a list price. The Click handlers keep lift and drop from
    ''' both being ticked. rbPer uses nCopyUpDwn as a percentage and rbPound uses it as a fixed
    ''' amount. With neither ticked, the price is returned unchanged.
    ''' </summary>
    Private Function GetNewList(ByVal myList As Double) As Double
        If cbLift.Checked = True Then
            If rbPer.Checked = True Then
                ' Example: 10.00 lifted by 5 percent gives 10 + 10/100*5 = 10.5.
                myList = myList + (myList / 100 * (nCopyUpDwn.Value))
            End If
            If rbPound.Checked = True Then
                myList = myList + (nCopyUpDwn.Value)
            End If
            If cbRound1.Checked = True Then
                ' Math.Round uses banker's rounding by default, so with cbRound1 ticked 10.5
                ' becomes 10 and 11.5 becomes 12. Otherwise the price is kept to two decimals.
                myList = Math.Round(myList, 0)
            Else
                myList = Math.Round(myList, 2)
            End If
        End If
        If cbDrop.Checked = True Then
            If rbPer.Checked = True Then
                myList = myList - (myList / 100 * (nCopyUpDwn.Value))
            End If
            If rbPound.Checked = True Then
                ' Example: 10.00 dropped by a fixed 3 gives 7.00.
                myList = (myList - nCopyUpDwn.Value)
            End If
            If cbRound1.Checked = True Then
                myList = Math.Round(myList, 0)
            Else
                myList = Math.Round(myList, 2)
            End If
        End If
        Return myList
    End Function
    ''' <summary>
    ''' Inserts a copy of the source item's structure row, taken from iStockSYSCODE, under a new
    ''' seed, with the given new stock id. Returns the new structure SYSID, which CopyCode writes
    ''' into the master row.
    ''' </summary>
    Private Function CopyStruct(ByVal myCopyStockID As String) As String
        Dim myStructSysID As String = s3GBCode.GetNewSeed(myDad).ToString
        Dim mySQL As String = ""
        Dim myCMD As New OleDbCommand
        myCMD.Connection = myDad.myOleConnection
        mySQL = "INSERT INTO s3STOCKSTRUCTURE SELECT "
        mySQL &= myStructSysID & ","
        mySQL &= myCopyStockID & ","
        mySQL &= "sX,"
        mySQL &= "sY,"
        mySQL &= "sZ,"
        mySQL &= "sEDGE1,"
        mySQL &= "sEDGE2,"
        mySQL &= "sEDGE3,"
        mySQL &= "sEDGE4,"
        mySQL &= "sGROOVE1x,"
        mySQL &= "sGROOVE2x,"
        mySQL &= "sGROOVE3x,"
        mySQL &= "sGROOVE4x,"
        mySQL &= "sMATERIALTYPE,"
        mySQL &= "sHANDING,"
        mySQL &= "sIMAGE,"
        mySQL &= "sGROOVE1y,"
        mySQL &= "sGROOVE2y,"
        mySQL &= "sGROOVE3y,"
        mySQL &= "sGROOVE4y,"
        mySQL &= "sGROOVE1z,"
        mySQL &= "sGROOVE2z,"
        mySQL &= "sGROOVE3z,"
        mySQL &= "sGROOVE4z,"
        mySQL &= "sTEMPGROOVE,"
        mySQL &= "sCOMPTYPE, "
        mySQL &= "sWEIGHT, "
        mySQL &= "sPOSTALITEM, "
        mySQL &= "EDGE1TYPE, "
        mySQL &= "EDGE2TYPE, "
        mySQL &= "EDGE3TYPE, "
        mySQL &= "EDGE4TYPE, "
        mySQL &= "GROOVE1TYPE, "
        mySQL &= "GROOVE2TYPE, "
        mySQL &= "GROOVE3TYPE, "
        mySQL &= "GROOVE4TYPE "

        ' If the source has several structure rows, each is copied, and they all share the one new
        ' SYSID.
        mySQL &= "FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & iStockSYSCODE.ToString
        myCMD.CommandText = mySQL
        myCMD.ExecuteScalar()
        Return myStructSysID
    End Function
    ''' <summary>
    ''' Inserts a copy of the source description row with the new code and description. Returns the
    ''' new row's SYSID, held in myStructSysID, which CopyCode writes into the master row.
    ''' </summary>
    Private Function CopyDesc(ByVal myCopyStockID As String, ByVal myNewCode As String, ByVal myDesc As String) As String
        Dim myStructSysID As String = s3GBCode.GetNewSeed(myDad).ToString
        Dim mySQL As String = ""
        Dim myCMD As New OleDbCommand
        myCMD.Connection = myDad.myOleConnection
        mySQL = "INSERT INTO s3STOCKDESCRIPTION SELECT "
        ' The first two placeholders both take the new description and the third takes the new
        ' code. The AddWithValue calls below must stay in that order, because OleDb ignores the
        ' parameter names.
        mySQL &= "?,"
        mySQL &= "?,"
        mySQL &= "sSTOCKTYPE,"
        mySQL &= "?,"
        mySQL &= myCopyStockID & ","
        mySQL &= myStructSysID & ","
        mySQL &= "sINGUIDE,"
        mySQL &= "sMADEIN,"
        mySQL &= "sTAGGED,"
        mySQL &= "sPUBLISH,"
        mySQL &= "sSOLDBY, "
        mySQL &= "SYSSTOCKSUBTYPES, "
        mySQL &= "SYSSTOCKCOLLSETFREQ, "
        mySQL &= "sEXPIRYDATE, "
        mySQL &= "sUSEEXPIRY "
        mySQL &= "FROM s3STOCKDESCRIPTION WHERE sSTOCKID=" & iStockSYSCODE.ToString
        myCMD.CommandText = mySQL
        ' A Nothing code or description is sent as an empty string, because If(x, "") substitutes
        ' it.
        myCMD.Parameters.AddWithValue("@DESC1", If(myDesc, ""))
        myCMD.Parameters.AddWithValue("@DESC2", If(myDesc, ""))
        myCMD.Parameters.AddWithValue("@CODE", If(myNewCode, ""))
        myCMD.ExecuteScalar()
        Return myStructSysID
    End Function
    Private Sub cbLift_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbLift.CheckedChanged

    End Sub

    Private Sub cbDrop_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDrop.CheckedChanged

    End Sub

    ''' <summary>
    ''' Unticks the other box on click, so lift and drop stay mutually exclusive.
    ''' </summary>
    Private Sub cbLift_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbLift.Click
        If cbDrop.Checked = True Then cbDrop.Checked = False
    End Sub

    Private Sub cbDrop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDrop.Click
        If cbLift.Checked = True Then cbLift.Checked = False
    End Sub
    Private Sub chkboxAllTabsDone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxAllTabsDone.CheckedChanged

    End Sub

    Private Sub choboxAllTabsNotDone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxAllTabsNotDone.CheckedChanged

    End Sub
    ''' <summary>
    ''' Writes 'True' or 'False' as text into all eight tab flags sC1 to sC8 of the current item,
    ''' then redraws the tab icons from the stored flags.
    ''' </summary>
    Private Sub SetAllTabs(ByVal bVal As Boolean)
        UpdateData("s3STOCKMASTER", "sC1", "SYSID=" & iStockSYSCODE.ToString, "'" & bVal.ToString & "'")
        UpdateData("s3STOCKMASTER", "sC2", "SYSID=" & iStockSYSCODE.ToString, "'" & bVal.ToString & "'")
        UpdateData("s3STOCKMASTER", "sC3", "SYSID=" & iStockSYSCODE.ToString, "'" & bVal.ToString & "'")
        UpdateData("s3STOCKMASTER", "sC4", "SYSID=" & iStockSYSCODE.ToString, "'" & bVal.ToString & "'")
        UpdateData("s3STOCKMASTER", "sC5", "SYSID=" & iStockSYSCODE.ToString, "'" & bVal.ToString & "'")
        UpdateData("s3STOCKMASTER", "sC6", "SYSID=" & iStockSYSCODE.ToString, "'" & bVal.ToString & "'")
        UpdateData("s3STOCKMASTER", "sC7", "SYSID=" & iStockSYSCODE.ToString, "'" & bVal.ToString & "'")
        UpdateData("s3STOCKMASTER", "sC8", "SYSID=" & iStockSYSCODE.ToString, "'" & bVal.ToString & "'")
        UpdateTabImages()
    End Sub
    ''' <summary>
    ''' The checkbox acts as a button: it sets every flag and then unticks itself, ready for the
    ''' next click.
    ''' </summary>
    Private Sub chkboxAllTabsDone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxAllTabsDone.Click
        SetAllTabs(True)
        chkboxAllTabsDone.Checked = False
    End Sub

    Private Sub choboxAllTabsNotDone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxAllTabsNotDone.Click
        SetAllTabs(False)
        chkboxAllTabsNotDone.Checked = False
    End Sub

    Private Sub chkboxTabDone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxTabDone.CheckedChanged

    End Sub

    Private Sub chkboxTabDone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxTabDone.Click, lblSetTab.Click
        ' A tab showing image 1 is set to not done. Any other image marks it done. The icons are
        ' then redrawn and the checkbox is reset.
        If tcStock.SelectedTab.ImageIndex = 1 Then
            SetTabDone(tcStock.SelectedIndex, False)
        Else
            SetTabDone(tcStock.SelectedIndex, True)
        End If
        UpdateTabImages()
        chkboxTabDone.Checked = False
    End Sub
    ''' <summary>
    ''' Tab index n maps to flag column sC(n+1). Example: the third tab, index 2, writes sC3.
    ''' </summary>
    Private Sub SetTabDone(ByVal myTabIDX As Int16, ByVal bVal As Boolean)
        Dim mySFN As String = "sC" & (myTabIDX + 1).ToString
        UpdateData("s3STOCKMASTER", mySFN, "SYSID=" & iStockSYSCODE.ToString, "'" & bVal.ToString & "'")
    End Sub

    Private Sub frmStockRecords_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ResizeControls()
    End Sub
    ''' <summary>
    ''' Only the tab being shown is resized. Each height is the page less its top panel and a
    ''' margin. Example: a 600-high BOM page with a 75-high Panel12 gives a 450-high splitter split
    ''' at 225. A height too small for both splitter panels leaves the splitter as it was.
    ''' </summary>
    Private Sub ResizeControls()
        EditBox.Visible = False
        If tcStock.SelectedTab Is tpColour Then
            lvColours.Height = tpColour.Height - Panel9.Height - 50
        End If
        If tcStock.SelectedTab Is tpRange Then
            Panel11.Height = tpRange.Height - Panel10.Height - 70
        End If
        If tcStock.SelectedTab Is tpBOM AndAlso (tpBOM.Height - Panel12.Height - 75) > SplitContainer1.Panel1MinSize + SplitContainer1.Panel2MinSize + SplitContainer1.SplitterWidth Then
            SplitContainer1.Height = (tpBOM.Height - Panel12.Height - 75)
            ' Assigning Height / 2 to the integer SplitterDistance rounds to even, so a height of
            ' 351 gives 176.
            SplitContainer1.SplitterDistance = SplitContainer1.Height / 2
        End If
        If tcStock.SelectedTab Is tpSuppliers Then
            Panel14.Height = tpSuppliers.Height - Panel13.Height - 70
        End If
        ' The route page has no top panel, so only 50 is taken off. Example: a 400-high page gives
        ' a 350-high splitter split at 175.
        If tcStock.SelectedTab Is tpRoute AndAlso (tpRoute.Height - 50) > SplitContainer3.Panel1MinSize + SplitContainer3.Panel2MinSize + SplitContainer3.SplitterWidth Then
            SplitContainer3.Height = (tpRoute.Height - 50)
            SplitContainer3.SplitterDistance = SplitContainer3.Height / 2
        End If
    End Sub
    Private Sub PopSearchProdTypes()
        'LOAD UP THE TYPES
        Dim mySQL As String = ""
        Dim oRS As New ADODB.Recordset
        mySQL = "SELECT * FROM s3STOCKTYPES ORDER BY sTYPEDESC"
        oRS.Open(mySQL, myDad.myConnection, 1, -1)
        ' Clearing first means calling this again reloads the list instead of adding duplicates.
        cboxSearchType.Items.Clear()
        ' Items are added only when the recordset reports rows. An empty type table leaves the
        ' combo box empty.
        If oRS.RecordCount > 0 Then
            oRS.MoveFirst()
            Do While Not oRS.EOF
                cboxSearchType.Items.Add(oRS.Fields("sTYPEDESC").Value)
                oRS.MoveNext()
            Loop
        End If
        oRS.Close()
    End Sub

    Private Sub btnDelLvlLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelLvlLoc.Click
        Dim myLocID As Long
        ' The location SYSID is read from the label text. Non-numeric text makes the click do
        ' nothing.
        If Not Long.TryParse(lrLOCSYSID.Text, myLocID) Then Exit Sub
        Dim myCurVal As Int32 = s3GBCode.GetID("sNOATLOCATION", "s3STOCKLOCLEVEL", "SYSID=" & myLocID.ToString, myDad)
        ' A location can be removed only when its sNOATLOCATION quantity is 0. Only a result of 1
        ' from the Yes/No prompt deletes it.
        If myCurVal = 0 Then
            If cMsgBox("Yes", "No", "Are you sure you want to Remove this location?", "Please Confirm", False, False) = 1 Then
                'DELETE THE LOCATION AND TRY AND BLANK OUT THE TEXT BOX
                DELETEData("s3STOCKLOCLEVEL", "SYSID=" & myLocID.ToString)
                ' Reloads the levels of the item being shown, so the removed location disappears
                ' from the list.
                UpdateLevels(iStockSYSCODE)
            End If
        Else
            'Cant delete as this is not currently allowed
            cMsgBoxOK("Ok", "You cannot Remove a Location until you have set the 'Level at Location' to 0.", "Remove Location", False, False)
        End If
    End Sub

    Private Sub rbArea_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbArea.CheckedChanged

    End Sub

    Private Sub lType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lType.Click
        ' The lookup opens only when SaveChanges is True.
        If SaveChanges = True Then
            Dim mySQL As String = "SELECT SYSSTOCKSUBTYPES AS ID, sCODE as Code, sDESC AS Description FROM agSTOCKSUBTYPES ORDER BY sCODE"
            ' The chosen sub-type id is written to the current item's description row. A zero
            ' result leaves the record unchanged.
            Dim sID As Int64 = s3GBCode.ShowLookupGrid(myDad, mySQL, lType, "Code", "ID", True)
            If sID <> 0 Then
                'UPDATE THE DB AND THE LABEL
                Try
                    UpdateData("s3STOCKDESCRIPTION", "SYSSTOCKSUBTYPES", "sSTOCKID =" & iStockSYSCODE.ToString, CStr(sID))
                Catch ex As Exception
                    ' An update failure is reported, and the stored sub type stays as it was.
                    cMsgBoxOK("Ok", "Error Updating the Type.", "Error", False, False)
                End Try

            End If
        End If
    End Sub

    Private Sub rbPric_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPric.CheckedChanged

    End Sub

    Private Sub btLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLinks.Click

    End Sub

    Private Sub tpRoute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tpRoute.Click

    End Sub
#End Region

End Class
