' Copies a stock record and its dependent rows under new IDs, and keeps the per-tab "done" flags
' and the tab panel sizes of the stock records form. CopyStruct and CopyDesc insert their rows
' first, while the master INSERT text is still being built. The master row is inserted next, and
' only if that worked are BOM, colour and level, colour-material, range costing with suppliers,
' range level, routing and default supplier rows copied from the source stock ID to the new one.
' Each new row takes a fresh ID from s3GBCode.GetNewSeed and is written through an OLE DB command,
' while source rows are read with ADODB recordsets over myDad's connections. Tab completion state
' is held in columns sC1 to sC8 of the s3STOCKMASTER row whose SYSID is iStockSYSCODE.
Imports System.Data.OleDb
Imports System.ComponentModel
Imports ADODB
Imports System.Drawing.Graphics
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Security.Cryptography
Imports System.Drawing.Imaging
Imports System.Drawing.Bitmap
Imports System.IO.Path
Imports System

Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region
#Region "Controls"

#End Region
#Region "Copy Routines"
    ''' <summary>
    ''' Copies stock record myStockID to a new record carrying myNewCode and myNewDesc.
    ''' bUpdateProgBar selects the interactive mode: it drives pbCopy, shows the result messages
    ''' and, when nothing failed, switches the form to the new record. With False the copy runs
    ''' without any message, and iStockSYSCODE is left unchanged. A failure in the master stage
    ''' stops the copy and deletes what was written. Failures in later stages are recorded, and the
    ''' remaining stages still run.
    ''' </summary>
    Private Sub CopyCode(ByVal myNewCode As String, ByVal myNewDesc As String, ByVal myStockID As String, ByVal bUpdateProgBar As Boolean)
        Cursor.Current = Cursors.WaitCursor
        'MAIN
        Dim myCopyStockRec As String = ""
        ' All INSERT statements go through this OLE DB command on myDad.myOleConnection, while
        ' source rows are read by ADODB recordsets on myDad.myConnection.
        Dim myCmd As New System.Data.OleDb.OleDbCommand
        myCmd.Connection = myDad.myOleConnection
        'RECORDSETS
        Dim myCopyRec As New ADODB.Recordset
        ' Used only for the supplier rows nested under each range costing row, so it can be open
        ' while myCopyRec still sits on that costing row.
        Dim myCopySuppRec As New ADODB.Recordset
        'BOM
        Dim myBOMSYSID As String
        Dim myBOMNewChild As Long
        'STOCKCOLOURS
        Dim myStockColoursSYSID As String
        'STOCKLEVELS
        Dim myStockLevelsSysID As String

        Dim myRangeListPrice As Double
        Dim myStockRangeCostingSysID As String
        Dim myStockSupplierSysID As String
        Dim myRoutingSYSID As String
        Dim myStockSuppsSYSID As String
        With Me

            ' Resets the bar before the stages start, and each later stage advances it with
            ' PerformStep. Update repaints it at once, because the whole copy runs on the UI
            ' thread.
            If bUpdateProgBar Then
                .pbCopy.Properties.Maximum = 8
                .pbCopy.Properties.Minimum = 0
                .pbCopy.Position = .pbCopy.Properties.Minimum
                .pbCopy.Properties.Step = 1
            End If

            Dim myCount As Int16 = 0

            'Flags
            Dim bMainCopyErr As Boolean = False
            ' bMainCopyErr decides whether any dependent stage runs at all, while bCopyErr only
            ' changes the final message.
            Dim bCopyErr As Boolean = False
            ' Collects one numbered label for each failed stage, for example "2.BOM Info" followed
            ' by "5.Stock Ranges & Supplier Info". All of them are shown together in a single
            ' error box.
            Dim myCopyErr As String = ""

            'Get New ID for first part of process
            Dim myNewID As String = s3GBCode.GetNewSeed(myDad).ToString

            Try
                ' INSERT ... SELECT with no column list fills the target columns by position. The
                ' order of the items below must therefore match the s3STOCKMASTER column order
                ' exactly. Literal values (new IDs, user, timestamps) are mixed with column names
                ' taken from the source row.
                myCopyStockRec = ("INSERT INTO s3STOCKMASTER SELECT ")
                myCopyStockRec &= myNewID & ","              'SYSID
                myCopyStockRec &= "sKBBTYPE,"     'Card Folder
                ' CopyStruct runs its own INSERT while this string is being built, so the
                ' structure row exists before the master row. Its return value, the new structure
                ' SYSID, goes into this position.
                myCopyStockRec &= CopyStruct(myNewID, myStockID) & ","        'Stock Structure ID
                myCopyStockRec &= "sCOSTING,"     'Costing Method
                myCopyStockRec &= "sRANGES,"      'Ranges
                myCopyStockRec &= "sCOLOURS,"     'Colours
                myCopyStockRec &= "sSUPPLIER,"    'Supplier ID
                myCopyStockRec &= "sLOCATION,"    'Location
                myCopyStockRec &= "sROUTE," 'Route
                ' Str puts a leading space before a positive number, which SQL ignores. The same
                ' user ID is written as both the changing user and the creating user.
                myCopyStockRec &= Str(myDad.UserId) & ",'"       'UserNameCh
                ' The date is written month first with a four-digit year, and the time uses the
                ' 24-hour clock. Both are quoted literals, and the change stamps and creation
                ' stamps are set to the same moment.
                myCopyStockRec &= Format(Now, "MM/dd/yyyy") & "','"        'DateCh
                myCopyStockRec &= Format(Now, "HH:mm:ss") & "',"           'TimeCh
                ' CopyDesc also inserts its row here, before the master INSERT runs, and returns
                ' the new description ID stored in this position.
                myCopyStockRec &= CopyDesc(myNewID, myNewCode, myNewDesc, myStockID) & "," 'Stock Descriptor ID
                myCopyStockRec &= Str(myDad.UserId) & ",'"          'UserNameCre
                myCopyStockRec &= Format(Now, "MM/dd/yyyy") & "','"     'DateCre
                myCopyStockRec &= Format(Now, "HH:mm:ss") & "',"          'TimeCre
                ' sC1 to sC8 are copied unchanged, so the new record starts with the same tab
                ' "done" flags as the source.
                myCopyStockRec &= "sC1,"
                myCopyStockRec &= "sC2,"
                myCopyStockRec &= "sC3,"
                myCopyStockRec &= "sC4,"
                myCopyStockRec &= "sC5,"
                myCopyStockRec &= "sC6,"
                myCopyStockRec &= "sC7,"
                myCopyStockRec &= "sC8 "
                ' If no source row has this SYSID, the SELECT yields no rows and nothing is
                ' inserted. In that case no exception is raised here.
                myCopyStockRec &= "FROM s3STOCKMASTER WHERE SYSID=" & myStockID
                myCmd.CommandText = myCopyStockRec
                ' ExecuteScalar is only used to run the statement; its return value is discarded.
                myCmd.ExecuteScalar()
            Catch Except As Exception
                ' Any exception in the block above lands here, including one thrown inside
                ' CopyStruct or CopyDesc during string building.
                bMainCopyErr = True
            End Try

            If bUpdateProgBar Then
                .pbCopy.PerformStep()
                .pbCopy.Update()
            End If

            If Not bMainCopyErr Then

                'Copy BILL OF MATERIALS Table
                Try
                    ' Reads every BOM line whose parent is the source stock. Each line is then
                    ' copied by its own INSERT ... SELECT.
                    myCopyStockRec = "SELECT * FROM s3BILLOFMATERIALS WHERE bSTOCKID=" & myStockID
                    myCopyRec.Open(myCopyStockRec, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                    Do Until myCopyRec.EOF
                        myBOMSYSID = s3GBCode.GetNewSeed(myDad).ToString
                        ' Only a child that points back at the source stock itself is redirected
                        ' to the new stock. For example, with source 100 and new ID 205, a line
                        ' with bCHILD 100 becomes 205 while a line with bCHILD 37 keeps 37.
                        myBOMNewChild = CLng(myCopyRec.Fields("bCHILD").Value)
                        If myBOMNewChild = CDbl(myStockID) Then myBOMNewChild = CLng(myNewID)
                        myCopyStockRec = ("INSERT INTO s3BILLOFMATERIALS SELECT ")
                        myCopyStockRec &= myBOMSYSID & ","              'SYSID
                        myCopyStockRec &= myBOMNewChild.ToString & ","              'bCHILD
                        myCopyStockRec &= myNewID & ","         'bSTOCKID
                        myCopyStockRec &= "bQTY,"     'bQTY
                        myCopyStockRec &= "bHANDING, "
                        myCopyStockRec &= "bCHILDORDER, "
                        myCopyStockRec &= "sideNumber, "
                        myCopyStockRec &= "offSetX, "
                        myCopyStockRec &= "offSetY, "
                        myCopyStockRec &= "offSetZ, "
                        myCopyStockRec &= "angle, "
                        myCopyStockRec &= "bSWAPITEM, "
                        myCopyStockRec &= "bSWAPSTOCKID "
                        ' Selecting by the source line's SYSID makes each INSERT copy exactly that
                        ' one line, with the new SYSID, child and parent placed in front.
                        myCopyStockRec &= "FROM s3BILLOFMATERIALS WHERE SYSID=" & myCopyRec.Fields("SYSID").Value.ToString

                        myCmd.CommandText = myCopyStockRec
                        myCmd.ExecuteScalar()
                        myCopyRec.MoveNext()
                    Loop
                    myCopyRec.Close()
                Catch Except As Exception
                    myCopyRec.Close()
                    bCopyErr = True
                    myCopyErr &= "2.BOM Info" & vbCrLf
                End Try

                If bUpdateProgBar Then
                    .pbCopy.PerformStep()
                    .pbCopy.Update()
                End If

                'Copy Colour Details 
                Try
                    ' Copies each colour row of the source stock and creates a matching stock
                    ' level row for it in the same loop pass.
                    myCopyStockRec = "SELECT * FROM s3STOCKCOLOURS WHERE sSTOCKID=" & myStockID
                    myCopyRec.Open(myCopyStockRec, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                    Do Until myCopyRec.EOF
                        myStockColoursSYSID = s3GBCode.GetNewSeed(myDad).ToString
                        'Stock Colours
                        myCopyStockRec = ("INSERT INTO s3STOCKCOLOURS SELECT ")
                        myCopyStockRec &= myStockColoursSYSID & ","              'SYSID
                        myCopyStockRec &= "sCOLOURID,"     'ID
                        myCopyStockRec &= myNewID & ","         'sSTOCKID
                        myCopyStockRec &= "sCOST, " 'sCOST
                        myCopyStockRec &= "sCOSTTYPE "
                        ' The new colour row keeps sCOLOURID, sCOST and sCOSTTYPE and takes the
                        ' new SYSID and the new stock ID.
                        myCopyStockRec &= "FROM s3STOCKCOLOURS WHERE SYSID=" & myCopyRec.Fields("SYSID").Value.ToString

                        myCmd.CommandText = myCopyStockRec
                        myCmd.ExecuteScalar()

                        'ALSO DO STOCK LEVELS PER COLOUR!"
                        myStockLevelsSysID = s3GBCode.GetNewSeed(myDad).ToString
                        'Stock Levels
                        myCopyStockRec = "INSERT INTO s3STOCKLEVELS "
                        ' This INSERT uses an explicit column list because every value is a
                        ' literal; nothing is read from a source stock level row.
                        myCopyStockRec &= "(sSTOCKID,sCOLOURID,sMAXLEVEL,sMINLEVEL,sALLOCATED,sCURRENT,SYSID,sONORDER,sLOCATION,sUNALLOCATED) VALUES ("
                        myCopyStockRec &= myNewID & ","         'sSTOCKID
                        ' sCOLOURID here receives the SYSID just given to the new s3STOCKCOLOURS
                        ' row, not the copied sCOLOURID value.
                        myCopyStockRec &= myStockColoursSYSID & ","              'sCOLOURID
                        ' The maximum level is set to 250, and minimum, allocated, current,
                        ' on-order, location and unallocated are all set to 0. Source stock levels
                        ' are not carried over.
                        myCopyStockRec &= "250,"
                        myCopyStockRec &= "0,"
                        myCopyStockRec &= "0,"
                        myCopyStockRec &= "0,"
                        myCopyStockRec &= myStockLevelsSysID & ","
                        myCopyStockRec &= "0,"
                        myCopyStockRec &= "0,0)"

                        myCmd.CommandText = myCopyStockRec
                        myCmd.ExecuteScalar()

                        myCopyRec.MoveNext()
                    Loop
                    myCopyRec.Close()

                Catch Except As Exception
                    myCopyRec.Close()
                    bCopyErr = True
                    myCopyErr &= "3.Colours & Level Info" & vbCrLf
                End Try

                If bUpdateProgBar Then
                    .pbCopy.PerformStep()
                    .pbCopy.Update()
                End If

                If bUpdateProgBar Then
                    .pbCopy.PerformStep()
                    .pbCopy.Update()
                End If


                'Copy Stock Colour Material Matches
                Try
                    ' Colour-material matches are found through cPRODSYS. The copy puts the new
                    ' stock ID in the last position of the row.
                    myCopyStockRec = "SELECT * FROM s3STOCKCOLMATMATCHES WHERE cPRODSYS=" & myStockID
                    myCopyRec.Open(myCopyStockRec, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                    Do Until myCopyRec.EOF
                        Dim myStockColMatSYSID As String = s3GBCode.GetNewSeed(myDad).ToString
                        myCopyStockRec = ("INSERT INTO s3STOCKCOLMATMATCHES SELECT ")
                        myCopyStockRec &= myStockColMatSYSID & ","              'SYSID
                        myCopyStockRec &= "cCOLOURID,"
                        myCopyStockRec &= "cMATTYPE,"
                        myCopyStockRec &= myNewID & " "
                        myCopyStockRec &= "FROM s3STOCKCOLMATMATCHES WHERE SYSID=" & myCopyRec.Fields("SYSID").Value.ToString

                        myCmd.CommandText = myCopyStockRec
                        myCmd.ExecuteScalar()
                        myCopyRec.MoveNext()
                    Loop
                    myCopyRec.Close()
                Catch Except As Exception
                    myCopyRec.Close()
                    bCopyErr = True
                    myCopyErr &= "4.Stock Colour Matches Info" & vbCrLf
                End Try


                If bUpdateProgBar Then
                    .pbCopy.PerformStep()
                    .pbCopy.Update()
                End If

                'Copy Stock Ranges, Prices & Suppliers
                Try
                    ' Only costing rows whose range has rAVAILABLE = 'True' are copied. The WHERE
                    ' test on the joined s3RANGES column also drops costing rows with no matching
                    ' range, despite the outer join.
                    myCopyStockRec = "SELECT s3STOCKRANGECOSTING.*, s3RANGES.rAVAILABLE FROM s3STOCKRANGECOSTING "
                    myCopyStockRec &= "LEFT OUTER JOIN s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID "
                    myCopyStockRec &= "WHERE (sSTOCKID = " & myStockID & ") AND (s3RANGES.rAVAILABLE = 'True')"
                    myCopyRec.Open(myCopyStockRec, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                    Do Until myCopyRec.EOF
                        ' Format rounds the list price to two decimals as text, and CDbl turns it
                        ' back into a number. The rounded value is what GetNewList adjusts.
                        myRangeListPrice = CDbl(Format(myCopyRec.Fields("sLISTPRICE").Value, "0.00"))
                        'Adjust list price when copying.
                        If .cbLift.Checked Or .cbDrop.Checked Then
                            myRangeListPrice = GetNewList(myRangeListPrice)
                        End If
                        ' Stock Range Costing
                        myStockRangeCostingSysID = s3GBCode.GetNewSeed(myDad).ToString
                        myCopyStockRec = ("INSERT INTO s3STOCKRANGECOSTING SELECT ")
                        myCopyStockRec &= myStockRangeCostingSysID & ","              'SYSID
                        myCopyStockRec &= "sCOSTPRICE,"     'sCOSTPRICE
                        ' The adjusted price replaces sLISTPRICE, while sCOSTPRICE is copied from
                        ' the source row as it is.
                        myCopyStockRec &= myRangeListPrice.ToString & ","     'sLISTPRICE
                        myCopyStockRec &= myNewID & ","         'sSTOCKID
                        myCopyStockRec &= "sRANGEID,"     'sRANGEID
                        myCopyStockRec &= "sDATEOFCOST,"     'sDATEOFCOST
                        myCopyStockRec &= "sSUPID,"          'sSUPID
                        myCopyStockRec &= "sLEADTIME " 'sLEADTIME
                        myCopyStockRec &= "FROM s3STOCKRANGECOSTING WHERE SYSID=" & myCopyRec.Fields("SYSID").Value.ToString

                        myCmd.CommandText = myCopyStockRec
                        myCmd.ExecuteScalar()

                        'Stock Suppliers
                        myCopyStockRec = "SELECT * FROM s3STOCKSUPPLIERS WHERE sRANGECOSTID=" & myCopyRec.Fields("SYSID").Value.ToString
                        myCopySuppRec.Open(myCopyStockRec, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                        Do Until myCopySuppRec.EOF
                            myStockSupplierSysID = s3GBCode.GetNewSeed(myDad).ToString
                            myCopyStockRec = ("INSERT INTO s3STOCKSUPPLIERS SELECT ")
                            myCopyStockRec &= myStockSupplierSysID & ","              'SYSID
                            myCopyStockRec &= "sSUPPLIERID,"     'sSUPPLIERID
                            ' The supplier code and description are taken from the new code and
                            ' description, not from the source supplier row. Single quotes are
                            ' doubled so a value such as O'Neil stays one SQL string literal.
                            myCopyStockRec &= "'" & Replace(myNewCode, "'", "''") & "',"       'sSUPPLIERCODE - Need to use Supplier Code from master if type changes in the future
                            myCopyStockRec &= "'" & Replace(myNewDesc, "'", "''") & "',"      'sSUPPLIERDESC - Need to use Supplier Description from master if type changes in the future
                            myCopyStockRec &= "sRETAILCOST,"          'sRETAILCOST
                            myCopyStockRec &= "sCOMMCOST,"          'sCOMMCOST
                            myCopyStockRec &= "sLEADTIME,"  'sLEADTIME
                            ' The active date is set to today in month-first form.
                            myCopyStockRec &= "'" & Format(Now, "MM/dd/yyyy") & "',"  'sActiveDate
                            ' Points the copied supplier row at the costing row created just
                            ' above, so it follows the new stock and not the source.
                            myCopyStockRec &= myStockRangeCostingSysID & ","  'sRANGECOSTID
                            myCopyStockRec &= "sMINORDQTY,"          'sMINORDQTY
                            myCopyStockRec &= "sPACKSIZE,"          'sPACKSIZE
                            myCopyStockRec &= "sPACKTYPE,"          'sPACKTYPE
                            myCopyStockRec &= "sREQQTY "          'sREQQTY
                            myCopyStockRec &= "FROM s3STOCKSUPPLIERS WHERE SYSID=" & myCopySuppRec.Fields("SYSID").Value.ToString
                            myCmd.CommandText = myCopyStockRec
                            myCmd.ExecuteScalar()
                            myCopySuppRec.MoveNext()
                        Loop
                        myCopySuppRec.Close()

                        myCopyRec.MoveNext()
                    Loop
                    myCopyRec.Close()
                Catch Except As Exception
                    myCopyRec.Close()
                    ' The supplier recordset is closed only if it is still open. An error can
                    ' occur before it is opened or after it has already been closed.
                    If myCopySuppRec.State <> ObjectStateEnum.adStateClosed Then myCopySuppRec.Close()
                    bCopyErr = True
                    myCopyErr &= "5.Stock Ranges & Supplier Info" & vbCrLf
                End Try

                If bUpdateProgBar Then
                    .pbCopy.PerformStep()
                    .pbCopy.Update()
                End If

                'Copy Stock Range Levels

                Try
                    ' Uses the same rAVAILABLE = 'True' filter as the costing copy, so only
                    ' available ranges get level rows.
                    myCopyStockRec = "SELECT s3STOCKRANGELEVELS.*, s3RANGES.rAVAILABLE FROM s3STOCKRANGELEVELS "
                    myCopyStockRec &= "LEFT OUTER JOIN s3RANGES ON s3STOCKRANGELEVELS.sRANGEID = s3RANGES.SYSID "
                    myCopyStockRec &= "WHERE (sSTOCKID = " & myStockID & ") AND (s3RANGES.rAVAILABLE = 'True')"
                    myCopyRec.Open(myCopyStockRec, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                    Do Until myCopyRec.EOF
                        ' Stock Range Levels
                        Dim myStockRangeLevelSysID As String = s3GBCode.GetNewSeed(myDad).ToString
                        myCopyStockRec = "INSERT INTO s3STOCKRANGELEVELS SELECT "
                        myCopyStockRec &= myStockRangeLevelSysID & ","              'SYSID
                        myCopyStockRec &= myNewID & ","         'sSTOCKID
                        myCopyStockRec &= "sRANGEID,"     'sRANGEID
                        ' The current and allocated quantities start at zero. sMAX and sMIN are
                        ' copied, and the two trailing values are also written as zero.
                        myCopyStockRec &= "0,"     'Set CURR to ZERO
                        myCopyStockRec &= "0,"     'Set ALLOC to ZERO
                        myCopyStockRec &= "sMAX,"     'sMAX
                        myCopyStockRec &= "sMIN,"     'sMIN
                        myCopyStockRec &= "0,0 "    'sONORDER
                        myCopyStockRec &= "FROM s3STOCKRANGELEVELS WHERE SYSID=" & myCopyRec.Fields("SYSID").Value.ToString
                        myCmd.CommandText = myCopyStockRec
                        myCmd.ExecuteScalar()
                        myCopyRec.MoveNext()
                    Loop
                    myCopyRec.Close()
                Catch Except As Exception
                    myCopyRec.Close()
                    bCopyErr = True
                    myCopyErr &= "6.Stock Range Level Info" & vbCrLf
                End Try

                If bUpdateProgBar Then
                    .pbCopy.PerformStep()
                    .pbCopy.Update()
                End If

                'Copy Stock Routing Information
                Try
                    ' Routing stages of the source are copied one row at a time. The new stock ID
                    ' is placed first and a fresh seed is used as the stage system ID.
                    myCopyStockRec = "SELECT * FROM s3STOCKROUTING WHERE sSTOCKID=" & myStockID
                    myCopyRec.Open(myCopyStockRec, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                    Do Until myCopyRec.EOF
                        myRoutingSYSID = s3GBCode.GetNewSeed(myDad).ToString
                        myCopyStockRec = ("INSERT INTO s3STOCKROUTING SELECT ")
                        myCopyStockRec &= myNewID & ","              'sSTOCKID
                        myCopyStockRec &= "sSTAGE,"     'sSTAGE
                        ' The link update stamp is set to the copy moment, month first with a
                        ' 24-hour time.
                        myCopyStockRec &= "'" & Format(Now, "MM/dd/yyyy HH:mm") & "',"     'sLINKUPDATE
                        myCopyStockRec &= myRoutingSYSID & ", "        'sSTAGESYSID - Must reference new routing sysid.
                        ' ORDER is a reserved SQL word, so the column name is bracketed.
                        myCopyStockRec &= "[ORDER] "   'Order
                        myCopyStockRec &= "FROM s3STOCKROUTING WHERE SYSID=" & myCopyRec.Fields("SYSID").Value.ToString

                        myCmd.CommandText = myCopyStockRec
                        myCmd.ExecuteScalar()
                        myCopyRec.MoveNext()
                    Loop
                    myCopyRec.Close()
                Catch Except As Exception
                    myCopyRec.Close()
                    bCopyErr = True
                    myCopyErr &= "7.Stock Routing Info" & vbCrLf
                End Try

                If bUpdateProgBar Then
                    .pbCopy.PerformStep()
                    .pbCopy.Update()
                End If

                'Stock Suppliers
                Try
                    ' Copies the default supplier assignments. sSUPPID, sRANGEID and sDEFAULT are
                    ' kept, and the new SYSID and stock ID are inserted.
                    myCopyStockRec = "SELECT * FROM s3STOCKSUPPS WHERE sSTOCKID=" & myStockID
                    myCopyRec.Open(myCopyStockRec, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                    Do Until myCopyRec.EOF
                        myStockSuppsSYSID = s3GBCode.GetNewSeed(myDad).ToString
                        myCopyStockRec = ("INSERT INTO s3STOCKSUPPS SELECT ")
                        myCopyStockRec &= myStockSuppsSYSID & ","              'SYSID
                        myCopyStockRec &= "sSUPPID,"
                        myCopyStockRec &= "sRANGEID,"
                        myCopyStockRec &= myNewID & ","              'sSTOCKID
                        myCopyStockRec &= "sDEFAULT "
                        myCopyStockRec &= "FROM s3STOCKSUPPS WHERE SYSID=" & myCopyRec.Fields("SYSID").Value.ToString
                        myCmd.CommandText = myCopyStockRec
                        myCmd.ExecuteScalar()
                        myCopyRec.MoveNext()
                    Loop
                    myCopyRec.Close()
                Catch Except As Exception
                    myCopyRec.Close()
                    bCopyErr = True
                    myCopyErr &= "8.Default Stock Supplier Info" & vbCrLf
                End Try

                If bUpdateProgBar Then
                    .pbCopy.PerformStep()
                    .pbCopy.Update()
                End If

                ' Messages and the switch to the new record happen only in interactive mode. A
                ' silent copy leaves the form on its current record.
                If bUpdateProgBar Then
                    If Not (bCopyErr) Then
                        'Copy success message!
                        s3GBCode.cMsgBoxOK("Ok", "The product details were successfully copied. Please check all details are correct.", "Copy Complete", False, False)
                        ' Makes the new record current before UpdateTabs refreshes the tabs with
                        ' it. This happens only when no dependent stage failed.
                        iStockSYSCODE = CLng(myNewID)
                        UpdateTabs(iStockSYSCODE)
                    Else
                        'Copy error message
                        s3GBCode.cMsgBoxBig("Ok", "Close", "Error during the Copy Process. Not all of the information may have been copied. Error on " & vbCrLf & myCopyErr & "", "Copy Error")
                    End If
                End If

            Else
                ' The master stage failed, so the rows already written for the new ID are removed.
                ' An error during this cleanup is discarded so the user still gets the message
                ' below.
                Try
                    DeleteCopiedDetails(myNewID)

                Catch ex As Exception

                End Try

                'Copy unsuccessful message
                If bUpdateProgBar Then s3GBCode.cMsgBoxOK("Ok", "Copy cannot continue as there was a problem with the Main Details.", "Copy Error", False, False)
            End If

        End With

        ' Restores the normal cursor set at the start of the copy.
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Removes the master row with SYSID myID, plus the structure and description rows whose
    ''' sSTOCKID equals myID, in that order. It does not touch the BOM, colour, range, routing or
    ''' supplier tables.
    ''' </summary>
    Private Sub DeleteCopiedDetails(ByVal myID As String)
        'Delete records that have been copied before returning on error!


        Dim myCopyStockRec As String = ""
        Dim myCmd As New System.Data.OleDb.OleDbCommand
        myCmd.Connection = myDad.myOleConnection
        myCopyStockRec = "DELETE FROM s3STOCKMASTER WHERE SYSID=" & myID

        myCmd.CommandText = myCopyStockRec
        myCmd.ExecuteScalar()
        myCopyStockRec = "DELETE FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & myID

        myCmd.CommandText = myCopyStockRec
        myCmd.ExecuteScalar()
        myCopyStockRec = "DELETE FROM s3STOCKDESCRIPTION WHERE sSTOCKID=" & myID

        myCmd.CommandText = myCopyStockRec
        myCmd.ExecuteScalar()

    End Sub

    ''' <summary>
    ''' Applies the lift or drop amount from nCopyUpDwn to a list price. rbPer treats the amount as
    ''' a percentage and rbPound as a fixed amount. For example, a 20.00 price with a 10 percent
    ''' lift gives 20 + 20 / 100 * 10 = 22.00. A 19.99 price with a 5 pound drop gives 14.99, or 15
    ''' when cbRound1 is ticked.
    ''' </summary>
    Private Function GetNewList(ByVal myList As Double) As Double
        With Me
            ' If both Lift and Drop were ticked, both blocks would run in turn. The click handlers
            ' below keep the two boxes exclusive when they are clicked.
            If .cbLift.Checked Then
                If .rbPer.Checked Then
                    myList += myList / 100 * (CType(.nCopyUpDwn.Value, Double))
                End If
                If .rbPound.Checked Then
                    myList += (CType(.nCopyUpDwn.Value, Double))
                End If
                'Round To Pound?
                If .cbRound1.Checked Then
                    ' Math.Round with no MidpointRounding argument rounds halves to the even
                    ' number, so 14.50 becomes 14 and 15.50 becomes 16.
                    myList = Math.Round(myList, 0)
                Else
                    myList = Math.Round(myList, 2)
                End If
            End If
            ' The drop uses the same rules as the lift, with the amount subtracted. A percentage
            ' drop of 100 or a pound drop larger than the price therefore gives zero or a negative
            ' price.
            If .cbDrop.Checked Then
                If .rbPer.Checked Then
                    myList -= myList / 100 * (CType(.nCopyUpDwn.Value, Double))
                End If
                If .rbPound.Checked Then
                    myList -= (CType(.nCopyUpDwn.Value, Double))
                End If
                'Round To Pound?
                If .cbRound1.Checked Then
                    myList = Math.Round(myList, 0)
                Else
                    myList = Math.Round(myList, 2)
                End If
            End If
        End With

        Return myList
    End Function

    ''' <summary>
    ''' Inserts copies of the source stock's structure rows, keyed by myStockID, under one new
    ''' SYSID. It stores myCopyStockID as their stock ID and returns that new SYSID.
    ''' </summary>
    Private Function CopyStruct(ByVal myCopyStockID As String, ByVal myStockID As String) As String
        'Returns NEW module ID for copy.
        Dim myNewID As String = s3GBCode.GetNewSeed(myDad).ToString
        Dim mycmdText As String = ""

        Dim myCmd As New System.Data.OleDb.OleDbCommand
        myCmd.Connection = myDad.myOleConnection

        ' By default the material type column is copied from the source. When chkboxRepMat is
        ' ticked and its Tag is non-zero, the Tag value is written instead as a literal. For
        ' example, a Tag of 14 puts 14 in that position.
        Dim myMatType As String = "sMATERIALTYPE"
        With Me
            If .chkboxRepMat.Checked = True Then
                If .chkboxRepMat.Tag <> 0 Then
                    myMatType = ((.chkboxRepMat.Tag.ToString))
                End If
            End If
        End With


        mycmdText = ("INSERT INTO s3STOCKSTRUCTURE SELECT ")
        mycmdText &= myNewID & ","        'SYSID
        mycmdText &= myCopyStockID & ","              'sSTOCKID
        mycmdText &= "sX,"                'sX
        mycmdText &= "sY,"                'sY
        mycmdText &= "sZ,"                'sZ
        mycmdText &= "sEDGE1,"                'sEDGE1
        mycmdText &= "sEDGE2,"                'sEDGE2
        mycmdText &= "sEDGE3,"                'sEDGE3
        mycmdText &= "sEDGE4,"                'sEDGE4
        mycmdText &= "sGROOVE1x,"                'sGROOVE1x
        mycmdText &= "sGROOVE2x,"                'sGROOVE2x
        mycmdText &= "sGROOVE3x,"                'sGROOVE3x
        mycmdText &= "sGROOVE4x,"                'sGROOVE4x
        mycmdText &= myMatType & ","        'sMATERIALTYPE
        mycmdText &= "sHANDING,"           'sHANDING
        mycmdText &= "sIMAGE,"                'sIMAGE
        mycmdText &= "sGROOVE1y,"                'sGROOVE1Y
        mycmdText &= "sGROOVE2y,"                'sGROOVE2y
        mycmdText &= "sGROOVE3y,"                'sGROOVE3y
        mycmdText &= "sGROOVE4y,"                'sGROOVE4y
        mycmdText &= "sGROOVE1z,"                'sGROOVE1z
        mycmdText &= "sGROOVE2z,"                'sGROOVE2z
        mycmdText &= "sGROOVE3z,"                'sGROOVE3z
        mycmdText &= "sGROOVE4z,"                 'sGROOVE4z
        mycmdText &= "sTEMPGROOVE,"               'sTEMPGROOVE
        mycmdText &= "sCOMPTYPE, "
        mycmdText &= "sWEIGHT, "
        mycmdText &= "sPOSTALITEM, "
        mycmdText &= "EDGE1TYPE, "
        mycmdText &= "EDGE2TYPE, "
        mycmdText &= "EDGE3TYPE, "
        mycmdText &= "EDGE4TYPE, "
        mycmdText &= "GROOVE1TYPE, "
        mycmdText &= "GROOVE2TYPE, "
        mycmdText &= "GROOVE3TYPE, "
        mycmdText &= "GROOVE4TYPE "
        ' The selected columns fill s3STOCKSTRUCTURE by position, so their order must match the
        ' table's column order.
        mycmdText &= "FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & myStockID

        myCmd.CommandText = mycmdText
        myCmd.ExecuteScalar()

        'Return New Structure ID
        Return myNewID

    End Function

    ''' <summary>
    ''' Inserts a copy of the source stock's description row. The new description text and code are
    ''' used, with single quotes doubled. myCopyStockID and a new seed are placed in positions five
    ''' and six, and the seed is returned to the caller.
    ''' </summary>
    Private Function CopyDesc(ByVal myCopyStockID As String, ByVal myNewCode As String, ByVal myDesc As String, ByVal myStockID As String) As String
        Dim myNewID As String = s3GBCode.GetNewSeed(myDad).ToString
        Dim mycmdText As String = ""

        Dim myCmd As New System.Data.OleDb.OleDbCommand
        myCmd.Connection = myDad.myOleConnection


        ' As in CopyStruct, a ticked chkboxRepProd with a non-zero Tag replaces the copied stock
        ' type with the Tag value.
        Dim myStockType As String = "sSTOCKTYPE"
        With Me
            If .chkboxRepProd.Checked = True Then
                If .chkboxRepProd.Tag <> 0 Then
                    myStockType = .chkboxRepProd.Tag.ToString
                End If
            End If
        End With

        mycmdText = ("INSERT INTO s3STOCKDESCRIPTION SELECT ")

        ' The same new description fills both the first and second positions; only the code
        ' differs in the fourth.
        mycmdText &= "'" & Replace(myDesc, "'", "''") & "',"            'sSTOCKDESC
        mycmdText &= "'" & Replace(myDesc, "'", "''") & "',"                'sCARDDESC

        mycmdText &= myStockType & ",'"       'sSTOCKTYPE
        mycmdText &= Replace(myNewCode, "'", "''") & "',"
        mycmdText &= myCopyStockID & ","              'sSTOCKSTRID
        mycmdText &= myNewID & ","              'sSTOCKID
        mycmdText &= "sINGUIDE,"                'sINGUIDE
        mycmdText &= "sMADEIN,"                'sMADEIN
        mycmdText &= "sTAGGED,"                'sTAGGED
        mycmdText &= "sPUBLISH,"                'sPUBLISH
        mycmdText &= "sSOLDBY, "
        mycmdText &= "SYSSTOCKSUBTYPES, "
        mycmdText &= "SYSSTOCKCOLLSETFREQ, "
        mycmdText &= "sEXPIRYDATE, "
        mycmdText &= "sUSEEXPIRY, "
        mycmdText &= "sACTIVATEDATE, "
        mycmdText &= "sUSEACT, "
        mycmdText &= "enableAlert, "
        mycmdText &= "AlertText, "
        mycmdText &= "bUnique, "
        mycmdText &= "bNoReplenish, "
        mycmdText &= "iPostType, "
        mycmdText &= "bPostalItem, "
        mycmdText &= "iLISTPRICEOPT, "
        mycmdText &= "iLISTPRICEAFFECT, "
        mycmdText &= "iLISTPRICERND, "
        mycmdText &= "iLISTPRICERNDOPT "
        mycmdText &= "FROM s3STOCKDESCRIPTION WHERE sSTOCKID=" & myStockID

        myCmd.CommandText = mycmdText
        myCmd.ExecuteScalar()

        'Return New Description ID
        Return myNewID
    End Function

#End Region
    Private Sub cbLift_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLift.CheckedChanged

    End Sub

    Private Sub cbDrop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDrop.CheckedChanged

    End Sub

    ''' <summary>
    ''' Clicking Lift clears Drop, so GetNewList normally sees at most one of the two ticked.
    ''' </summary>
    Private Sub cbLift_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbLift.Click
        With Me
            If .cbDrop.Checked Then .cbDrop.Checked = False
        End With
    End Sub

    ''' <summary>
    ''' Clicking Drop clears Lift, the mirror of cbLift_Click.
    ''' </summary>
    Private Sub cbDrop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDrop.Click
        With Me
            If .cbLift.Checked Then .cbLift.Checked = False
        End With
    End Sub


    Private Sub chkboxAllTabsDone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxAllTabsDone.CheckedChanged

    End Sub

    Private Sub choboxAllTabsNotDone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxAllTabsNotDone.CheckedChanged

    End Sub

    ''' <summary>
    ''' Writes the string 'True' or 'False' into every tab flag column, sC1 to sC8, of the record
    ''' iStockSYSCODE. It then redraws the tab images so they show the new state.
    ''' </summary>
    Private Sub SetAllTabs(ByVal bVal As Boolean)
        'Update Colour Tab Data
        UpdateData("s3STOCKMASTER", "sC1", "SYSID=" & iStockSYSCODE.ToString, "'" & bVal.ToString & "'")
        'Update Range Data
        UpdateData("s3STOCKMASTER", "sC2", "SYSID=" & iStockSYSCODE.ToString, "'" & bVal.ToString & "'")
        'Update Structure Data
        UpdateData("s3STOCKMASTER", "sC3", "SYSID=" & iStockSYSCODE.ToString, "'" & bVal.ToString & "'")
        'Update BOM Data
        UpdateData("s3STOCKMASTER", "sC4", "SYSID=" & iStockSYSCODE.ToString, "'" & bVal.ToString & "'")
        'Update Supplier Data
        UpdateData("s3STOCKMASTER", "sC5", "SYSID=" & iStockSYSCODE.ToString, "'" & bVal.ToString & "'")
        'Update Route Data
        UpdateData("s3STOCKMASTER", "sC6", "SYSID=" & iStockSYSCODE.ToString, "'" & bVal.ToString & "'")
        'Update Location Data
        UpdateData("s3STOCKMASTER", "sC7", "SYSID=" & iStockSYSCODE.ToString, "'" & bVal.ToString & "'")
        'Update QA Data
        UpdateData("s3STOCKMASTER", "sC8", "SYSID=" & iStockSYSCODE.ToString, "'" & bVal.ToString & "'")

        'Update Images on ALL TABS!
        UpdateTabImages()

    End Sub

    ''' <summary>
    ''' Marks every tab done and then unticks the box, so it behaves as a one-shot button rather
    ''' than keeping a state.
    ''' </summary>
    Private Sub chkboxAllTabsDone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxAllTabsDone.Click
        SetAllTabs(True)
        chkboxAllTabsDone.Checked = False
    End Sub

    ''' <summary>
    ''' Marks every tab not done, then unticks the box for the same reason.
    ''' </summary>
    Private Sub choboxAllTabsNotDone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxAllTabsNotDone.Click
        SetAllTabs(False)
        chkboxAllTabsNotDone.Checked = False
    End Sub

    Private Sub chkboxTabDone_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxTabDone.CheckedChanged

    End Sub

    ''' <summary>
    ''' Also handles clicks on lblSetTab. The tab's current ImageIndex, not the checkbox, decides
    ''' the new value.
    ''' </summary>
    Private Sub chkboxTabDone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxTabDone.Click, lblSetTab.Click
        'Problem with accessing the check state when a click syncs.
        If tcStock.SelectedTab.ImageIndex = 1 Then
            SetTabDone(CShort(tcStock.SelectedIndex), False)
        Else
            SetTabDone(CShort(tcStock.SelectedIndex), True)
        End If

        UpdateTabImages()

        ' Unticks the box so the next click toggles again from the tab image.
        chkboxTabDone.Checked = False
    End Sub
    ''' <summary>
    ''' Maps a tab index to its flag column by adding one. Tab index 0 writes sC1 and index 7 writes
    ''' sC8, so the tab order in tcStock must match the column numbering.
    ''' </summary>
    Private Sub SetTabDone(ByVal myTabIDX As Short, ByVal bVal As Boolean)
        Dim myTabname As String = "sC" & (myTabIDX + 1).ToString

        UpdateData("s3STOCKMASTER", myTabname, "SYSID=" & iStockSYSCODE.ToString, "'" & bVal.ToString & "'")

    End Sub

    ''' <summary>
    ''' Every form resize re-lays out the panel on the tab currently shown.
    ''' </summary>
    Private Sub frmStockRecords_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ResizeControls()
    End Sub

    ''' <summary>
    ''' Hides EditBox on every call, then resizes only the panel on the selected tab. The subtracted
    ''' constants leave room for the header panel and margins.
    ''' </summary>
    Private Sub ResizeControls()
        With Me

            .EditBox.Visible = False
            'Size Master Panel in Colour Tab
            If .tcStock.SelectedTab Is .tpColour Then
                ' The colour list fills the tab height left after Panel9 and a 50-pixel margin.
                .lvColours.Height = .tpColour.Height - .Panel9.Height - 50
            End If

            'Size Master Panel in Range Tab
            If .tcStock.SelectedTab Is .tpRange Then
                .Panel11.Height = .tpRange.Height - .Panel10.Height - 70
            End If

            'Size Master Panel in BOM Tab
            If .tcStock.SelectedTab Is .tpBOM Then
                Dim myBOMHeight As Integer = .tpBOM.Height - .Panel12.Height - 75
                ' The split container is resized only when its new height exceeds both panel
                ' minimums plus the splitter width. Otherwise SplitterDistance could not lie
                ' between the minimums. For example, with minimums of 25 and 25 and a splitter of
                ' 4, the height must exceed 54.
                If myBOMHeight > .SplitContainer1.Panel1MinSize + .SplitContainer1.Panel2MinSize + .SplitContainer1.SplitterWidth Then
                    .SplitContainer1.Height = myBOMHeight
                    ' Puts the splitter in the middle. CInt rounds halves to even, so a height of
                    ' 301 gives 150.
                    .SplitContainer1.SplitterDistance = CInt(.SplitContainer1.Height / 2)
                End If
            End If

            'Size Master Panel in Supplier Tab
            If .tcStock.SelectedTab Is .tpSuppliers Then
                ' The supplier panel gets the tab height left after Panel13 and a 70-pixel margin.
                .Panel14.Height = .tpSuppliers.Height - .Panel13.Height - 70
            End If

            'Size Master Panel in Route Tab
            If .tcStock.SelectedTab Is .tpRoute Then
                Dim myRouteHeight As Integer = .tpRoute.Height - 50
                ' The route split container follows the same minimum-size check as the BOM one,
                ' but only a 50-pixel margin is taken from the tab height.
                If myRouteHeight > .SplitContainer3.Panel1MinSize + .SplitContainer3.Panel2MinSize + .SplitContainer3.SplitterWidth Then
                    .SplitContainer3.Height = myRouteHeight
                    .SplitContainer3.SplitterDistance = CInt(.SplitContainer3.Height / 2)
                End If
            End If


        End With
    End Sub
End Class
