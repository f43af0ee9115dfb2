' Imports supplier stock data from a 28-column CSV file into the stock tables, and exports the
' same layout back out to CSV. Choosing a file runs PopDataGrid, which loads the file into dgvImp
' and checks its header with CheckColsOK. The add button then walks each grid row, screens it with
' RowDataOk and ValidSuppRange, and either builds a new item through AddStock and its ADD helpers
' or updates one through CheckSuppCodeExists, the supplier routines and UpdateStock. Each row
' leaves one result line in lvErrs. Exporting runs CheckExportOpts, queries through GetSQL and
' writes through file number 1, starting numbered continuation files past a row limit.
Imports System.Data.OleDb

''' <summary>
''' Column positions are fixed for the whole form: 0 Code, 1 ShortDesc, 2 LongDesc, 3 ProdType, 4
''' Publish, 5 MadeIn, 6 Tagged, 7 InGuide, 8 KBBType, 9 List, 10 RetCost, 11 CommCost, 12 SuppName,
''' 13 SuppCode, 14 DefSupp, 15 SuppProdCode, 16 SuppProdDesc, 17 MinOrdQty, 18 PackSize, 19 ReqQty,
''' 20 LeadTime, 21 MaxLvl, 22 MinLvl, 23 Range, 24 UseExpiry, 25 ExpiryDate, 26 UsePublish, 27
''' PublishDate. Every Cells(n) index in the import code depends on PopDataGrid adding the columns
''' in this order.
''' </summary>
Public Class frmSuppStockImp
    ''' <summary>
    ''' Supplies myOleConnection for every OleDb command, myConnection for the ADODB recordsets and
    ''' UserId for the audit fields, so it must be assigned before FormStart or any button is used.
    ''' </summary>
    Public myDad As frmBellerophon                                              'DECLARE MAIN FORM
    ''' <summary>
    ''' Of the same type as myDad but read only on dispose, where its bImp flag is cleared.
    ''' </summary>
    Public myMum As frmBellerophon
    ''' <summary>
    ''' Shared between CheckExportOpts, which writes the reason an export option failed, and the
    ''' export routines, which show it.
    ''' </summary>
    Dim sMsg As String = ""
    ''' <summary>
    ''' Expected field count of the CSV header, the same as the 28 columns PopDataGrid adds;
    ''' CheckColsOK rejects a header of any other width before comparing names.
    ''' </summary>
    Dim iMaxCols As Int16 = 28

    ''' <summary>
    ''' Must run after myDad is set, because PopSuppliers opens its recordset on myDad.myConnection.
    ''' </summary>
    Public Sub FormStart()
        PopSuppliers()
    End Sub

    ''' <summary>
    ''' Each clean-up step has its own empty Catch so that a failure in the first, for example when
    ''' myMum was never assigned, still lets the user-screen link be deleted.
    ''' </summary>
    Private Sub frmSuppStockImp_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles MyBase.Disposed

        Try
            myMum.bImp = False                      ' RECTIFY MAIN FORM BOOLEAN SO USER CAN OPEN FORM AGAIN
        Catch ex As Exception

        End Try
        Try
            s3GBCode.DelUserScreen(Me.Tag, myDad, 0)            ' DELETE LINK IN DB TO STOP ORPHAN RECORDS
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Only a completed dialog loads the file. When reading fails, PopDataGrid writes its own
    ''' message and rethrows; the Catch here then replaces tbFileName with the exception text, and
    ''' the File Location line is not written.
    ''' </summary>
    Private Sub btnChooseFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChooseFile.Click
        Dim myFD As New OpenFileDialog
        myFD.InitialDirectory = "c:\"
        ' The filter pairs the display text *.csv with the pattern *.CSV; Windows matches file
        ' patterns without regard to case, so lowercase .csv files are listed too.
        myFD.Filter = "*.csv|*.CSV"

        If myFD.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then

            Try
                PopDataGrid(myFD.FileName)                                      ' POPULATE GRID WITH DATA FROM FILE
                ' Set only after a successful read. CheckOpts treats the literal text NO FILE
                ' SELECTED in this box as no file chosen, so any other text here lets the grid-row
                ' check decide.
                tbFileName.Text = "File Location: '" & myFD.FileName & "'"
            Catch ex As Exception
                tbFileName.Text = "Error Opening File. (" & ex.ToString & ")"
            End Try

        End If

    End Sub

    ''' <summary>
    ''' At least one filter must be ticked: Export1 builds its SQL only from ticked options, so with
    ''' neither ticked the query text would stay empty.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click
        If ceProdType.Checked = False And ceSupplier.Checked = False Then
            s3GBCode.cMsgBoxOK("Ok", "You must Tick at least one of the options for the Export.", "Export Error", False, False)
            Exit Sub
        End If

        Export1()
    End Sub

    ''' <summary>
    ''' Runs the whole import. Each row is blank-checked, then supplier- and range-checked, then
    ''' either built as a new item when CheckExists returns 0 or updated with the supplier action
    ''' chosen by CheckSuppCodeExists. Database exceptions inside the inner Try count as iError;
    ''' validation failures count as iSkipped. Statements already executed for a row stay written
    ''' when a later statement for that row throws.
    ''' </summary>
    Private Sub btnAddProds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddProds.Click                ' ADD PRODUCTS FROM SELECTED CSV FILE, CHECK DATA BEFORE SAVE TO DB, DISPLAY PROGRESS OF CODES WITH ERRORS ETC

        ' CheckOpts returns True when there is a problem, so False here means a file is loaded and
        ' the grid holds at least one row.
        If CheckOpts() = False Then                                         ' CHECK OPTIONS IN IMPORT GROUPCONTROL ON THERE ARE NO PROBLEMS BEFORE PROCEEDING
            Dim myMsgRes As Long = s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Add/Update the Stock?", "Please Confirm", False, False)
            ' Only a result of 1, paired with the first button text Yes, starts the import; any
            ' other answer leaves grid, list and database untouched.
            If myMsgRes = 1 Then
                Dim sSuppCode, sCode, sDesc, slDesc, sRange As String
                Dim myStockID As Long
                sSuppCode = "" : sCode = "" : sDesc = "" : slDesc = "" : sRange = ""
                Dim iAdded As Integer = 0
                Dim iUpdated As Integer = 0
                Dim iError As Integer = 0
                ' iTotal counts rows that reached the database step, successful or not; the
                ' summary messages use dgvImp.Rows.Count instead.
                Dim iTotal As Integer = 0
                Dim iSkipped As Integer = 0
                Dim myMsg As String

                ' PREPARE FORM FOR IMPORT OF DATA
                btnAddProds.Enabled = False                                         ' DISABLE BUTTON
                Cursor.Current = Cursors.WaitCursor                                 ' CHANGE CURSOR
                lvErrs.Items.Clear()                                                ' CLEAR LISTVIEW
                ' One step per grid row, skipped rows included, so the bar reaches Maximum exactly
                ' as the loop ends.
                pb1.Properties.Maximum = dgvImp.Rows.Count                          ' SET PROGRESSBAR MAX VALUE TO NUMBER OF ROWS IN GRIDVIEW
                pb1.Properties.Minimum = 0                                          ' SET PROGRESSBAR MIN VALUE
                pb1.Position = pb1.Properties.Minimum                               ' NOW SET PROGRESSBAR TO MIN VALUE
                pb1.Properties.Step = 1                                             ' SETS EACH TIME PERFORMSTEP RUNS (TIME FOR EACH ROW)

                For Each myRow As DataGridViewRow In dgvImp.Rows
                    ' Commas inside these text fields become spaces, the same treatment Export1
                    ' gives them on the way out, so a code read here matches the stored code
                    ' written by an earlier import.
                    sCode = s3GBCode.CheckString(myRow.Cells(0).Value).Replace(",", " ")                         ' CODE COLUMN
                    sDesc = s3GBCode.CheckString(myRow.Cells(1).Value).Replace(",", " ")                         ' SHORTDESC COLUMN
                    slDesc = s3GBCode.CheckString(myRow.Cells(2).Value).Replace(",", " ")                        ' LONGDESC COLUMN
                    ' Cell 13 is the supplier's code and cell 23 the range name; both are matched
                    ' by exact text in ValidSuppRange and again in the supplier routines.
                    sSuppCode = s3GBCode.CheckString(myRow.Cells(13).Value).Replace(",", " ")                    ' SUPPCODE COLUMN
                    sRange = s3GBCode.CheckString(myRow.Cells(23).Value).Replace(",", " ")                       ' RANGE COLUMN
                    ' A row failing either check never reaches the database; it only gets a
                    ' SKIPPED line and a progress step.
                    If RowDataOk(myRow) = True Then             ' TRUE= ALL CELLS ARE NOT BLANK (APART FROM EXEMPT FOR SOME COLS ON NULL)          
                        If ValidSuppRange(sSuppCode, sRange) = True Then            ' TRUE=SUPPLIER AND RANGE ARE VALID
                            ' CHECK WHETHER STOCK CODE EXISTS     
                            Try
                                ' Returns the stock master key found through the description whose
                                ' code matches, or 0 when no description carries that code.
                                myStockID = CheckExists(sCode)                                                  ' GET SYSID OF ITEM BASED ON ORIG CODE 
                                If myStockID = 0 Then                                                           ' NO ITEM EXISTS SO ADD TO DB               
                                    ' AddStock also creates the range costing, supplier link,
                                    ' supplier row and range levels for this row's range, so new
                                    ' codes need no separate supplier step.
                                    AddStock(sCode, sDesc, slDesc, myRow)                                       ' ADD CODE TO DB

                                    iAdded = iAdded + 1
                                Else
                                    ' The result chooses the supplier action: EXISTS updates the
                                    ' supplier row already held for this stock, range and
                                    ' supplier; NOTEXISTS adds only a new supplier product code
                                    ' row; OK adds both the s3STOCKSUPPS link and the supplier
                                    ' row; NOSUPP only reports.
                                    Dim myRes As String = CheckSuppCodeExists(sCode, sSuppCode, myStockID, sRange, myRow)
                                    Select Case myRes
                                        Case "EXISTS"
                                            UpdateSupplier(myRow, myStockID, sRange)                                                ' UPDATE SUPPLIER
                                        Case "NOTEXISTS"
                                            AddNewSupplier(myRow, myStockID, sRange, True)                                          ' ADD NEW SUPPLIER  
                                        Case "OK"
                                            AddNewSupplier(myRow, myStockID, sRange)                                                ' ADD NEW SUPPLIER                                      
                                        Case "NOSUPP"
                                            AddListItem(lvErrs, sCode, "ERROR adding this code No Valid Supplier Found. Please check.", sRange)      ' ADD TO LIST
                                    End Select
                                    ' Runs after every branch of the Select, NOSUPP included, so
                                    ' the stock data is refreshed and the row counted in iUpdated
                                    ' even when no supplier work was done.
                                    UpdateStock(sCode, sDesc, slDesc, myRow, myStockID, sRange)                 ' UPDATE CODE TO DB
                                    iUpdated = iUpdated + 1
                                End If
                                ' Reached only when nothing above threw, so a NOSUPP row gets this
                                ' line as well as its error line.
                                AddListItem(lvErrs, sCode, "ADDED/UPDATED.", sRange)
                            Catch ex As Exception
                                ' Any exception from the lookups, inserts or updates for this row
                                ' lands here; the row is listed without its range and the loop
                                ' moves on to the next row.
                                iError = iError + 1
                                AddListItem(lvErrs, sCode, "ERROR Adding/Updating this code. Please check.", "")
                            End Try
                            iTotal = iTotal + 1
                        Else
                            AddListItem(lvErrs, sCode, "SKIPPED this code as Supplier Code or Range is invalid. Please check and Amend.", sRange)
                            iSkipped = iSkipped + 1
                        End If
                    Else
                        AddListItem(lvErrs, sCode, "SKIPPED this code as blank data was found. Please check and Amend.", "")
                        iSkipped = iSkipped + 1
                    End If

                    ' Runs for every row whatever the outcome; Update repaints the bar immediately
                    ' because this loop runs on the UI thread and blocks normal painting until it
                    ' ends.
                    pb1.PerformStep()                                                               ' REFRESH PB1
                    pb1.Update()
                Next
                btnAddProds.Enabled = True                                          ' RESET CURSOR AND ENABLE BUTTON AGAIN
                Cursor.Current = Cursors.Default
                ' With any error the message is Part Success when at least one row was added or
                ' updated, otherwise Failed; with no errors it breaks the total down, for example
                ' 10 rows with 7 added, 2 updated and 1 skipped.
                If iError > 0 Then
                    If iAdded > 0 Or iUpdated > 0 Then
                        myMsg = "Out of " & dgvImp.Rows.Count.ToString & " Codes " & iError.ToString & " were not Added/Updated. Click to see the list of Codes that had problems."
                        s3GBCode.cMsgBoxOK("Ok", myMsg, "Part Success", False, False)
                    Else
                        myMsg = dgvImp.Rows.Count.ToString & " Codes were not Added/Updated."
                        s3GBCode.cMsgBoxOK("Ok", myMsg, "Failed", False, False)
                    End If

                Else
                    myMsg = "Out of " & dgvImp.Rows.Count.ToString & " Codes." & vbCrLf & "Codes Added: " & iAdded.ToString & vbCrLf & "Codes Updated: " & iUpdated.ToString & vbCrLf & "Codes Skipped: " & iSkipped.ToString
                    s3GBCode.cMsgBoxOK("Ok", myMsg, "Success", False, False)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns False when either the supplier code (s3SUPPLIERS.sCODE) or the range name
    ''' (s3RANGES.rRANGENAME) has no record, a GetID result of 0 being taken as not found; both
    ''' lookups run even when the first already failed.
    ''' </summary>
    Private Function ValidSuppRange(ByVal mySuppCode As String, ByVal myRange As String) As Boolean
        Dim bRes As Boolean = True
        If s3GBCode.GetID("SYSID", "s3SUPPLIERS", "sCODE='" & mySuppCode & "'", myDad) = 0 Then                      ' SUPPLIER NOT FOUND
            bRes = False                                      ' HAVE TO GO BACK AND ADD THE SUPPLIER TO THE DB BEFORE CONTINUING            
        End If
        If s3GBCode.GetID("SYSID", "s3RANGES", "rRANGENAME='" & myRange & "'", myDad) = 0 Then
            bRes = False                                      ' HAVE TO GO BACK AND ADD THE RANGE TO THE DB BEFORE CONTINUING    
        End If
        Return bRes
    End Function

    ''' <summary>
    ''' Updates an existing supplier entry for a stock item in one range: first the default flag on
    ''' the s3STOCKSUPPS link, then cost, lead time and quantity fields on the s3STOCKSUPPLIERS row.
    ''' One command is reused for all statements, and its parameters are added only before the last,
    ''' so the first updates run with none.
    ''' </summary>
    Private Sub UpdateSupplier(ByVal myRow As DataGridViewRow, ByVal iStockID As Long, ByVal myRange As String)                     ' UPDATE SUPPLIER 
        Dim sSYSID As String                            ' PK SYSID OF NEW RECORD
        Dim mySQL As String = ""                 ' DECLARE SQL
        Dim myCom As New OleDbCommand                 ' DECLARE COMMAND
        Dim sSuppCode As String = s3GBCode.CheckString(myRow.Cells(15).Value).Replace(",", " ")            ' SUPPPRODCODE COLUMN                            
        Dim sSuppDesc As String = s3GBCode.CheckString(myRow.Cells(16).Value).Replace(",", " ")            ' SUPPPRODDESC COLUMN  
        Dim sSuppID As String = s3GBCode.GetNewSeed(myDad).ToString            ' PK SYSID OF NEW RECORD 
        Dim sRangeID As String = s3GBCode.GetID("SYSID", "s3RANGES", "rRANGENAME='" & myRange & "'", myDad).ToString
        ' Supplier key from the row's SuppCode; GetSYSIDfromTEXT gives 0 when the code is unknown,
        ' though ValidSuppRange has already required it to exist.
        Dim sMainSupplier As String = GetSYSIDfromTEXT("s3SUPPLIERS", "sCODE", s3GBCode.CheckString(myRow.Cells(13).Value).Replace(",", " ")).ToString          ' SUPPCODE COLUMN    
        ' The range-costing record ties stock to range and is the parent that s3STOCKSUPPLIERS
        ' rows point at through sRANGECOSTID.
        Dim sRangeCostID As String = s3GBCode.GetID("SYSID", "s3STOCKRANGECOSTING", "sSTOCKID=" & iStockID.ToString & " AND sRANGEID=" & sRangeID, myDad).ToString
        ' FixNullBool's result passes through text and back into a Boolean by implicit conversion;
        ' the Boolean is then written as the text True or False.
        Dim bDefaultSupp As Boolean = s3GBCode.FixNullBool(myRow.Cells(14).Value).ToString              ' DEFAULT SUPPLIER TICKBOX

        mySQL = "UPDATE s3STOCKSUPPS SET "
        ' The default flag is stored as quoted text, True or False, the same form AddNewSupplier
        ' and ADDRANGE write.
        mySQL += "sDEFAULT='" & bDefaultSupp.ToString & "'"                             ' WHETHER CURRENT SUPPLIER IS DEFAULT OR NOT
        mySQL += " WHERE sSUPPID=" & sMainSupplier & " AND sSTOCKID=" & iStockID.ToString & " AND sRANGEID=" & sRangeID
        myCom.Connection = myDad.myOleConnection                            ' SETS CONNECTION
        myCom.CommandText = mySQL                                           ' SETS SQL FOR COMMAND
        myCom.ExecuteScalar()                                               ' EXECUTE COMMAND
        ' When this supplier is the default, every other supplier link for the same stock and
        ' range is set to False, leaving this one as the only default there.
        If bDefaultSupp = True Then
            mySQL = "UPDATE s3STOCKSUPPS SET sDEFAULT='False' WHERE sSTOCKID=" & iStockID.ToString & " AND sSUPPID<>" & sMainSupplier & " AND sRANGEID=" & sRangeID
            myCom.Connection = myDad.myOleConnection                            ' SETS CONNECTION
            myCom.CommandText = mySQL                                           ' SETS SQL FOR COMMAND
            myCom.ExecuteScalar()                                               ' EXECUTE COMMAND
        End If

        sSYSID = s3GBCode.GetNewSeed(myDad).ToString

        mySQL = "UPDATE s3STOCKSUPPLIERS SET "
        mySQL += "sSUPPCODE='" & sSuppCode & "',"
        mySQL += "sSUPPDESC='" & sSuppDesc & "',"
        mySQL += "sRETAILCOST=?,"
        mySQL += "sCOMMCOST=?,"
        mySQL += "sLEADTIME=?,"
        ' The cost date becomes today's date as month/day/year text, stamped on every update
        ' regardless of whether the costs changed.
        mySQL += "sDATEOFCOST='" & Format(Now, "MM/dd/yyyy").ToString & "',"
        mySQL += "sMINORDQTY=?,"
        mySQL += "sPACKSIZE=?,"
        mySQL += "sPACKTYPE=0,"
        mySQL += "sREQQTY=?"
        ' OleDb binds question-mark placeholders by position, so columns 10, 11, 20, 17, 18, 19
        ' must stay in the order of sRETAILCOST, sCOMMCOST, sLEADTIME, sMINORDQTY, sPACKSIZE,
        ' sREQQTY above. Adding them before the WHERE text is appended changes nothing, as the
        ' WHERE holds no placeholders.
        AddCellParams(myCom, myRow, 10, 11, 20, 17, 18, 19)

        ' The match includes sSUPPCODE, so a changed supplier product code matches no row here;
        ' CheckSuppCodeExists sends that case to NOTEXISTS, which adds a new row instead.
        mySQL += " WHERE sRANGECOSTID=" & sRangeCostID & " AND sSUPPLIERID=" & sMainSupplier & " AND sSUPPCODE='" & sSuppCode & "'"

        myCom.Connection = myDad.myOleConnection                            ' SETS CONNECTION
        myCom.CommandText = mySQL                                           ' SETS SQL FOR COMMAND
        myCom.ExecuteScalar()                                               ' EXECUTE COMMAND

    End Sub

    ''' <summary>
    ''' Adds a supplier to an existing stock item for one range. With bJustAddSuppCode False it
    ''' first inserts the s3STOCKSUPPS link, clearing other defaults when this one is default; in
    ''' both cases it then inserts an s3STOCKSUPPLIERS row under the stock/range costing record.
    ''' NOTEXISTS passes True because the link already exists and only another supplier product code
    ''' is needed.
    ''' </summary>
    Private Sub AddNewSupplier(ByVal myRow As DataGridViewRow, ByVal iStockID As Long, ByVal myRange As String, Optional ByVal bJustAddSuppCode As Boolean = False)                            ' ADD SUPPLIER 
        Dim sSYSID As String                            ' PK SYSID OF NEW RECORD
        Dim mySQL As String = ""                 ' DECLARE SQL
        Dim myCom As New OleDbCommand                 ' DECLARE COMMAND
        Dim sSuppCode As String = s3GBCode.CheckString(myRow.Cells(15).Value).Replace(",", " ")            ' SUPPPRODCODE COLUMN                            
        Dim sSuppDesc As String = s3GBCode.CheckString(myRow.Cells(16).Value).Replace(",", " ")            ' SUPPPRODDESC COLUMN             
        Dim sSuppID As String = s3GBCode.GetNewSeed(myDad).ToString            ' PK SYSID OF NEW RECORD 
        Dim sRangeID As String = s3GBCode.GetID("SYSID", "s3RANGES", "rRANGENAME='" & myRange & "'", myDad).ToString
        Dim sMainSupplier As String = GetSYSIDfromTEXT("s3SUPPLIERS", "sCODE", s3GBCode.CheckString(myRow.Cells(13).Value).Replace(",", " ")).ToString          ' SUPPCODE COLUMN    
        ' On the OK path after CheckSuppCodeExists inserted a costing record, this lookup finds
        ' that fresh record, so the supplier row hangs from it.
        Dim sRangeCostID As String = s3GBCode.GetID("SYSID", "s3STOCKRANGECOSTING", "sSTOCKID=" & iStockID.ToString & " AND sRANGEID=" & sRangeID, myDad).ToString
        Dim bDefaultSupp As Boolean = s3GBCode.FixNullBool(myRow.Cells(14).Value).ToString              ' DEFAULT SUPPLIER TICKBOX

        If bJustAddSuppCode = False Then
            mySQL = "INSERT INTO s3STOCKSUPPS (SYSID,sSUPPID,sRANGEID,sSTOCKID,sDEFAULT) VALUES ("
            mySQL += sSuppID & ","
            mySQL += sMainSupplier & ","
            mySQL += sRangeID & ","
            mySQL += iStockID.ToString & ",'"
            mySQL += bDefaultSupp.ToString & "')"
            myCom.Connection = myDad.myOleConnection                            ' SETS CONNECTION
            myCom.CommandText = mySQL                                           ' SETS SQL FOR COMMAND
            myCom.ExecuteScalar()                                               ' EXECUTE COMMAND

            If bDefaultSupp = True Then
                mySQL = "UPDATE s3STOCKSUPPS SET sDEFAULT='False' WHERE sSTOCKID=" & iStockID.ToString & " AND sSUPPID<>" & sMainSupplier & " AND sRANGEID=" & sRangeID
                myCom.Connection = myDad.myOleConnection                            ' SETS CONNECTION
                myCom.CommandText = mySQL                                           ' SETS SQL FOR COMMAND
                myCom.ExecuteScalar()                                               ' EXECUTE COMMAND
            End If
        End If

        sSYSID = s3GBCode.GetNewSeed(myDad).ToString

        ' Text values are quoted inline while the six numeric cells go through positional
        ' placeholders; sPACKTYPE is fixed at 0 and sDATEOFCOST is today as month/day/year.
        mySQL = "INSERT INTO s3STOCKSUPPLIERS (SYSID,sSUPPLIERID,sSUPPCODE,sSUPPDESC,sRETAILCOST,sCOMMCOST,"
        mySQL += "sLEADTIME,sDATEOFCOST,sRANGECOSTID,sMINORDQTY,sPACKSIZE,sPACKTYPE,sREQQTY) VALUES ("
        mySQL += sSYSID & ","
        mySQL += sMainSupplier & ",'"
        mySQL += sSuppCode & "','"
        mySQL += sSuppDesc & "',?,?,?,'"
        mySQL += Format(Now, "MM/dd/yyyy").ToString & "',"
        mySQL += sRangeCostID & ",?,?,0,?)"
        ' Positions 10, 11, 20 fill sRETAILCOST, sCOMMCOST, sLEADTIME and 17, 18, 19 fill
        ' sMINORDQTY, sPACKSIZE, sREQQTY, matching the order of the placeholders in VALUES.
        AddCellParams(myCom, myRow, 10, 11, 20, 17, 18, 19)

        myCom.Connection = myDad.myOleConnection                            ' SETS CONNECTION
        myCom.CommandText = mySQL                                           ' SETS SQL FOR COMMAND
        myCom.ExecuteScalar()                                               ' EXECUTE COMMAND

    End Sub

    ''' <summary>
    ''' One result line: the code in the first column, then the message, then the range name, which
    ''' callers leave empty for blank-data and exception rows.
    ''' </summary>
    Private Sub AddListItem(ByVal myListView As ListView, ByVal myCode As String, ByVal myText As String, ByVal myRange As String)
        Dim item As New ListViewItem(myCode)
        item.SubItems.Add(myText)
        item.SubItems.Add(myRange)
        myListView.Items.Add(item)
    End Sub

    ''' <summary>
    ''' Adds one positional parameter per listed column index, in the order given, each holding the
    ''' cell's text. Callers must list indexes in the same order as their placeholders. A cell whose
    ''' Value is Nothing makes ToString throw, which reaches the row's Try in btnAddProds_Click.
    ''' </summary>
    Private Sub AddCellParams(ByVal myCom As OleDbCommand, ByVal myRow As DataGridViewRow, ByVal ParamArray iCols() As Integer)
        For Each iCol As Integer In iCols
            myCom.Parameters.AddWithValue("?", myRow.Cells(iCol).Value.ToString)
        Next
    End Sub

    ''' <summary>
    ''' Chooses how the supplier part of an existing item is saved, creating the stock/range costing
    ''' record when the item has none for this range. Traces: costing missing and supplier found
    ''' gives an insert and OK; costing present with a supplier row for this supplier gives EXISTS,
    ''' or NOTEXISTS when none carries the row's SuppProdCode; costing present without such a row
    ''' gives OK; unknown supplier gives NOSUPP.
    ''' </summary>
    Private Function CheckSuppCodeExists(ByVal myCode As String, ByVal mySuppCode As String, ByVal iStockID As Long _
    , ByVal myRange As String, ByVal myRow As DataGridViewRow) As String
        Dim sRes As String = "OK"                                    ' DEFAULT RESPONSE 

        Dim iRangeID As Long = s3GBCode.GetID("SYSID", "s3RANGES", "rRANGENAME='" & myRange & "'", myDad)
        Dim iRangeCostID As Long = s3GBCode.GetID("SYSID", "s3STOCKRANGECOSTING", "sSTOCKID=" _
        & iStockID.ToString & " AND sRANGEID=" & iRangeID.ToString, myDad)

        Dim iSuppID As Long = s3GBCode.GetID("SYSID", "s3SUPPLIERS", "sCODE='" _
        & mySuppCode & "'", myDad)

        ' The row's supplier product code, compared as text in the second lookup below to tell
        ' EXISTS from NOTEXISTS.
        Dim CheckSuppCode As String = s3GBCode.CheckString(myRow.Cells(15).Value).Replace(",", " ")
        Dim bColAdd As Boolean = False
        If iRangeID <> 0 Then                                                           ' RANGE EXISTS
            If iRangeCostID = 0 Then                                                    ' NO STOCK/RANGE FOUND, ADD NEW
                If iSuppID <> 0 Then                                                    ' CHECK FOR A NON VALID SUPPLIER 
                    Dim mySQL As String = ""                                            ' DECLARE SQL
                    Dim myCom As OleDbCommand                                           ' DECLARE COMMAND
                    myCom = New OleDbCommand                                            ' INSTANTIATE COMMAND
                    Dim sDateNow As String = Format(Now, "MM/dd/yyyy")                  ' DECLARE FORMATTED DATE TO BE ADDED TOO
                    Dim sTimeNow As String = Format(Now, "HH:mm:ss")                    ' DECLARE FORMATTED TIME TO BE ADDED TOO
                    ' New keys come from GetNewSeed, the key source every insert in this form
                    ' uses.
                    Dim iSysID As Long = s3GBCode.GetNewSeed(myDad)                     ' GET NEW PK FOR RANGE COSTING ENTRY 
                    Dim sSysID As String = iSysID.ToString
                    mySQL = "INSERT INTO s3STOCKRANGECOSTING ("
                    mySQL += "SYSID,"
                    mySQL += "sSTOCKID,"
                    mySQL += "sRANGEID,"
                    mySQL += "sLISTPRICE,"
                    mySQL += "sLEADTIME"
                    mySQL += ") VALUES ("
                    mySQL += sSysID.ToString & ","
                    mySQL += iStockID.ToString & ","
                    mySQL += iRangeID.ToString & ",?,?"
                    mySQL += ")"
                    ' List (9) and LeadTime (20) bind in that order to sLISTPRICE and sLEADTIME.
                    AddCellParams(myCom, myRow, 9, 20)

                    myCom.Connection = myDad.myOleConnection                        ' SETS CONNECTION
                    myCom.CommandText = mySQL                                       ' SETS SQL FOR COMMAND
                    myCom.ExecuteScalar()
                    bColAdd = True
                    ' Re-read so the supplier lookups below search under the new record; it has no
                    ' supplier rows yet, so they leave sRes at OK.
                    iRangeCostID = s3GBCode.GetID("SYSID", "s3STOCKRANGECOSTING", "sSTOCKID=" _
                    & iStockID.ToString & " AND sRANGEID=" & iRangeID.ToString, myDad)
                End If
            End If
        End If

        ' Runs even when no costing record exists, in which case iRangeCostID is 0 and the lookups
        ' find nothing, leaving OK for a known supplier.
        If iSuppID <> 0 Then                                                                ' SUPPLIER VALID
            If s3GBCode.GetID("SYSID", "s3STOCKSUPPLIERS", "sRANGECOSTID=" & iRangeCostID.ToString & " AND sSUPPLIERID=" _
            & iSuppID.ToString, myDad) <> 0 Then                                            ' CHECK SUPPLIER PRODUCT CODE EXISTS

                sRes = "EXISTS"                                                             ' CAN UPDATE CODE
                If s3GBCode.GetID("SYSID", "s3STOCKSUPPLIERS", "sRANGECOSTID=" & iRangeCostID.ToString & " AND sSUPPLIERID=" _
                & iSuppID.ToString & " AND sSUPPCODE='" & CheckSuppCode & "'", myDad) = 0 Then
                    sRes = "NOTEXISTS"
                End If
            End If
        Else
            sRes = "NOSUPP"
        End If

        ' Forces OK so a range newly costed for this item receives both the link and the supplier
        ' row from AddNewSupplier.
        If bColAdd = True Then                                                                  ' MAKES SURE A RANGE COSTING WAS ADDED TO ALTER RESPONSE
            sRes = "OK"
        End If

        Return sRes
    End Function

    ''' <summary>
    ''' Returns False when any cell other than LongDesc (2), SuppName (12), ExpiryDate (25) or
    ''' PublishDate (27) equals an empty string. The comparison is late-bound, and VB treats Nothing
    ''' as an empty string there, so a cell holding Nothing also counts as blank.
    ''' </summary>
    Private Function RowDataOk(ByVal myRow As DataGridViewRow) As Boolean           ' CHECK ROW HAS ALL DATA IN IT 
        Dim bRes As Boolean = True
        For Each myCell As DataGridViewCell In myRow.Cells
            If myCell.Value = "" Then
                If myCell.ColumnIndex <> 2 And myCell.ColumnIndex <> 12 And myCell.ColumnIndex <> 25 And myCell.ColumnIndex <> 27 Then         ' LONGDESC, SUPPNAME, EXPIRYDATE & PUBLISHDATE CAN BE BLANK
                    bRes = False
                End If
            End If
        Next
        Return bRes
    End Function

    Private Sub btnViewErrs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewErrs.Click
        If lvErrs.Items.Count > 0 Then                                                               ' CHECK THERE ARE ITEMS IN LISTVIEW
            ViewList()
        Else
            s3GBCode.cMsgBoxOK("Ok", "There Are Currently No Codes to View.", "No Codes", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Centres the result panel in the lower split panel: with Panel2 800 wide and pErrs 400 wide,
    ''' Left is 400 - 200 = 200. EnsureVisible scrolls to the newest entry; btnViewErrs_Click calls
    ''' this only when the list has items, and any layout error is ignored.
    ''' </summary>
    Private Sub ViewList()
        Try
            pErrs.Left = ((Me.SplitContainerControl1.Panel2.Width / 2) - (pErrs.Width / 2))                             ' CENTRE PANEL IN LOWER SPLIT PANEL
            pErrs.Top = ((Me.SplitContainerControl1.Panel2.Height / 2) - (pErrs.Height / 2))
            lvErrs.EnsureVisible(lvErrs.Items.Count - 1)
            pErrs.Visible = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds dgvImp with the 28 fixed columns and loads every CSV line as a row. The first line,
    ''' the header, is checked once; a mismatch ends reading after it. The header row is then
    ''' removed, and on a mismatch the columns are cleared too, which empties the grid so CheckOpts
    ''' later refuses the import. Read errors clear the columns, show the error in tbFileName and
    ''' rethrow.
    ''' </summary>
    Private Sub PopDataGrid(ByVal myFileName As String)                             ' POPULATE DATAGRID WHEN FILE IS CHOSEN FROM DIALOG
        Cursor.Current = Cursors.WaitCursor                                         ' SET MOUSE POINTER TO "BUSY"
        tbFileName.Text = "Reading File. Please Wait..."

        Dim bRes As Boolean = False
        Dim bColOK As Boolean = False
        ' Being inside Using, the parser closes the file even when the Catch below rethrows.
        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(myFileName)          ' SET FOR READING DELIMINATED FILE
            With MyReader
                .Delimiters = New String() {","}                                                ' DELIMITED BY COMMAS (CSV FILE)
                ' Clearing DataSource and Columns first removes any earlier file's rows, so row 0
                ' below is always this file's first line.
                dgvImp.DataSource = Nothing                                                     ' CLEAR GRID
                dgvImp.Columns.Clear()                                                          ' CLEAR COLUMNS
                dgvImp.Columns.Add("Code", "Code")                                  ' ADD COLUMN HEADERS
                dgvImp.Columns.Add("ShortDesc", "ShortDesc")
                dgvImp.Columns.Add("LongDesc", "LongDesc")
                dgvImp.Columns.Add("ProdType", "ProdType")
                dgvImp.Columns.Add("Publish", "Publish")
                dgvImp.Columns.Add("MadeIn", "MadeIn")
                dgvImp.Columns.Add("Tagged", "Tagged")
                dgvImp.Columns.Add("InGuide", "InGuide")
                dgvImp.Columns.Add("KBBType", "KBBType")
                dgvImp.Columns.Add("List", "List")
                dgvImp.Columns.Add("RetCost", "RetCost")
                dgvImp.Columns.Add("CommCost", "CommCost")
                dgvImp.Columns.Add("SuppName", "SuppName")
                dgvImp.Columns.Add("SuppCode", "SuppCode")
                dgvImp.Columns.Add("DefSupp", "DefSupp")
                dgvImp.Columns.Add("SuppProdCode", "SuppProdCode")
                dgvImp.Columns.Add("SuppProdDesc", "SuppProdDesc")
                dgvImp.Columns.Add("MinOrdQty", "MinOrdQty")
                dgvImp.Columns.Add("PackSize", "PackSize")
                dgvImp.Columns.Add("ReqQty", "ReqQty")
                dgvImp.Columns.Add("LeadTime", "LeadTime")
                dgvImp.Columns.Add("MaxLvl", "MaxLvl")
                dgvImp.Columns.Add("MinLvl", "MinLvl")
                dgvImp.Columns.Add("Range", "Range")
                dgvImp.Columns.Add("UseExpiry", "UseExpiry")
                dgvImp.Columns.Add("ExpiryDate", "ExpiryDate")
                dgvImp.Columns.Add("UsePublish", "UsePublish")
                dgvImp.Columns.Add("PublishDate", "PublishDate")

                Try ' Details of file to read. Used Try/Catch in case FileName is invalid.
                    ' bColOK turns True only when the header fails, which ends the loop after one
                    ' line; otherwise every line is read.
                    Do While Not .EndOfData And bColOK = False              ' CONDITIONS TO SATISFY (LOOPS ALL VALUES IN THE FILE)
                        ' ReadFields returns the line's fields as an array, filling cells from
                        ' column 0 to the right.
                        dgvImp.Rows.Add(.ReadFields)                        ' READ THROUGH COLUMN HEADERS
                        If bRes = False Then            ' CHECK COLS ARE CORRECT ON LOAD               
                            bRes = True                                     ' DO NOT CHECK OTHER RECORDS (COLS ARE SAME)
                            ' CheckColsOK returns True on a mismatch, so despite its name bColOK
                            ' True means the header is wrong; bRes makes this check run for the
                            ' first line only.
                            bColOK = CheckColsOK(dgvImp.Rows(0))            ' TRUE = COLUMN HEADER COLS ARE NOT AS EXPECTED               
                        End If
                    Loop
                    ' Drops the header so the import loop sees data rows only, starting at row 0.
                    dgvImp.Rows.RemoveAt(0)                                 ' REMOVE HEADER
                    If bColOK = True Then
                        Cursor.Current = Cursors.Default
                        dgvImp.Columns.Clear()
                        s3GBCode.cMsgBoxOK("Ok", "There is a problem with the column format contained within the file you are trying to Import. Please check and ensure it is in exactly the same format as the Export.", "Data Format Error", False, False)
                    End If
                Catch ex As Exception

                    Cursor.Current = Cursors.Default
                    tbFileName.Text = "Unable to read the CSV file. This program will only read Comma Seperated Value Files. (" & ex.ToString & ")"
                    dgvImp.Columns.Clear()
                    ' Rethrowing stops btnChooseFile_Click from writing the File Location text and
                    ' lets its Catch report the error.
                    Throw

                End Try
            End With
        End Using                                                                       ' END DELIMTED FILE READING
        Cursor.Current = Cursors.Default                                                ' RESET MOUSE CURSOR
    End Sub

    ''' <summary>
    ''' Returns True when the header does not match: a cell count other than iMaxCols, any name
    ''' differing from the expected one at its position, or an exception while reading. Names
    ''' compare exactly, so code in place of Code is rejected; the expected names are those the
    ''' export routines write in their header line.
    ''' </summary>
    Private Function CheckColsOK(ByVal myRow As DataGridViewRow) As Boolean             ' RETURNS TRUE IF COLUMN HEADER COLS ARE NOT AS EXPECTED
        Dim bRes As Boolean = False
        Dim bColAmts As Boolean = True
        ' The width check comes first so the name checks below run only for a row of exactly 28
        ' cells.
        If myRow.Cells.Count <> iMaxCols Then bRes = True               ' CHECK NUMBER OF COLS IS CORRECT
        Try
            If bRes = False Then
                If myRow.Cells(0).Value <> "Code" Then bRes = True             ' CHECK COLUMNS ARE AS EXPECTED
                If myRow.Cells(1).Value <> "ShortDesc" Then bRes = True
                If myRow.Cells(2).Value <> "LongDesc" Then bRes = True
                If myRow.Cells(3).Value <> "ProdType" Then bRes = True
                If myRow.Cells(4).Value <> "Publish" Then bRes = True
                If myRow.Cells(5).Value <> "MadeIn" Then bRes = True
                If myRow.Cells(6).Value <> "Tagged" Then bRes = True
                If myRow.Cells(7).Value <> "InGuide" Then bRes = True
                If myRow.Cells(8).Value <> "KBBType" Then bRes = True
                If myRow.Cells(9).Value <> "List" Then bRes = True
                If myRow.Cells(10).Value <> "RetCost" Then bRes = True
                If myRow.Cells(11).Value <> "CommCost" Then bRes = True
                If myRow.Cells(12).Value <> "SuppName" Then bRes = True
                If myRow.Cells(13).Value <> "SuppCode" Then bRes = True
                If myRow.Cells(14).Value <> "DefSupp" Then bRes = True
                If myRow.Cells(15).Value <> "SuppProdCode" Then bRes = True
                If myRow.Cells(16).Value <> "SuppProdDesc" Then bRes = True
                If myRow.Cells(17).Value <> "MinOrdQty" Then bRes = True
                If myRow.Cells(18).Value <> "PackSize" Then bRes = True
                If myRow.Cells(19).Value <> "ReqQty" Then bRes = True
                If myRow.Cells(20).Value <> "LeadTime" Then bRes = True
                If myRow.Cells(21).Value <> "MaxLvl" Then bRes = True
                If myRow.Cells(22).Value <> "MinLvl" Then bRes = True
                If myRow.Cells(23).Value <> "Range" Then bRes = True
                If myRow.Cells(24).Value <> "UseExpiry" Then bRes = True
                If myRow.Cells(25).Value <> "ExpiryDate" Then bRes = True
                If myRow.Cells(26).Value <> "UsePublish" Then bRes = True
                If myRow.Cells(27).Value <> "PublishDate" Then bRes = True
            End If
        Catch ex As Exception
            bRes = True
        End Try
        Return bRes
    End Function

    ''' <summary>
    ''' Creates a complete new stock item. The description and structure helpers run while the
    ''' INSERT text is being built, so their rows, owned by the new stock key, exist before the
    ''' s3STOCKMASTER row that refers to them. After the master insert come the self-referencing BOM
    ''' row, default colour links with levels, and the costing, supplier and level rows for the
    ''' row's range.
    ''' </summary>
    Private Sub AddStock(ByVal sCode As String, ByVal sDesc As String, ByVal slDesc As String, ByVal myRow As DataGridViewRow)                     ' ADD STOCK CODE
        btnAddProds.Enabled = False                                         ' DISABLE BUTTON
        Cursor.Current = Cursors.WaitCursor                                 ' CHANGE CURSOR

        Dim mySQL As String = ""                  ' DECLARE SQL
        Dim myCom As OleDbCommand                 ' DECLARE COMMAND
        Dim myDateNow, myTimeNow As String        ' DECLARE STRING FOR SETTING CORRECTLY FORMATTED DATE/TIME FOR USER
        myCom = New OleDbCommand                 ' INSTANTIATE COMMAND

        ' Held as text of the new key; helpers taking Long receive it through implicit conversion.
        Dim iStockID As String = s3GBCode.GetNewSeed(myDad).ToString                   ' GET NEW PK FOR STOCK MASTER ENTRY
        Dim iUserID As Long = myDad.UserId                                      ' GET USER LOGGED IN
        myDateNow = Format(Now, "MM/dd/yyyy")                                   ' GET CURRENT DATE
        myTimeNow = Format(Now, "HH:mm:ss")                                     ' GET CURRENT TIME

        mySQL = "INSERT INTO s3STOCKMASTER (SYSID,sKBBTYPE,sDESCRIPTION,sSTRUCTURE,sCOLOURS,sLOCATION,sRANGES,sCOSTING,sSUPPLIER,sROUTE,sUSERADD,sDATEADD,sTIMEADD,sUSERMOD,sDATEMOD,sTIMEMOD,sC1,sC2,sC3,sC4,sC5,sC6,sC7,sC8) VALUES ("
        mySQL += iStockID.ToString & ","              ' SYSID
        ' ADDKBBTYPE only looks up an existing KBB type and yields 0 when the code is unknown, so
        ' the master can be written with a KBB key of 0.
        mySQL += ADDKBBTYPE(myRow.Cells(8).Value.ToString).ToString & ","              ' KBBTYPE COLUMN  
        mySQL += ADDDESCRIPTION(iStockID, sCode, sDesc, slDesc, myRow).ToString & ","                   ' ADD DESCRIPTION RECORD
        mySQL += ADDStructure(iStockID, 0, 0, 0).ToString & ","          ' CREATE DEFAULT STRUCTURE
        ' Six 1s fill sCOLOURS, sLOCATION, sRANGES, sCOSTING, sSUPPLIER and sROUTE in column
        ' order.
        mySQL += "1,1,1,1,1,1,'"               ' ADD LOCATION/COLOURS/RANGES/COSTING/SUPPLIER/ROUTE
        mySQL += iUserID.ToString & "','"              ' USER ADDED
        mySQL += myDateNow & "','"                     ' DATE ADDED
        mySQL += myTimeNow & "','"                     ' TIME ADDED
        mySQL += iUserID.ToString & "','"               ' USER MODIFIED 
        mySQL += myDateNow & "','"                     ' DATE MODIFIED 
        ' Eight False values fill sC1 to sC8, giving 24 values for the 24 listed columns.
        mySQL += myTimeNow & "','False','False','False','False','False','False','False','False')"           ' TIME MODIFIED AND FLAGS

        myCom.Connection = myDad.myOleConnection                            ' SETS CONNECTION
        myCom.CommandText = mySQL                                           ' SETS SQL FOR COMMAND
        myCom.ExecuteScalar()                                               ' EXECUTE COMMAND

        ' The same key as parent and child makes the item its own BOM entry with quantity 1.
        ADDBOM(iStockID, iStockID)                                                      ' ADD BILL OF MATERIALS AS SELF REFERENCING FOR HEIRARCHY OF ASSEMBLIES
        ADDCOLOURS(iStockID)                                                 ' CODE TO ADD COLOURS & RANGES
        ADDRANGE(iStockID, myRow)

        btnAddProds.Enabled = True                                          ' RE-ENABLE BUTTON
        Cursor.Current = Cursors.Default                                    ' RESET CURSOR

    End Sub

    ''' <summary>
    ''' Inserts one s3BILLOFMATERIALS row with quantity 1 and the handing whose hCODE is U, which is
    ''' 0 when that code is missing. Insert errors are swallowed, so the item is still counted as
    ''' added without this row.
    ''' </summary>
    Private Sub ADDBOM(ByVal MainCode As Long, ByVal ChildCode As Long)     '  ADD BILL OF MATERIALS AS SELF REFERENCING FOR HEIRARCHY OF ASSEMBLIES
        Dim myCom As New OleDbCommand
        Dim iSYSID As String = s3GBCode.GetNewSeed(myDad).ToString
        Dim mySQL As String = "INSERT INTO s3BILLOFMATERIALS (SYSID,bSTOCKID,bCHILD,bQTY,bHANDING) VALUES ("
        mySQL += iSYSID.ToString & ","
        mySQL += MainCode.ToString & ","
        mySQL += ChildCode.ToString & ",1,"
        mySQL += GetSYSIDfromTEXT("s3ORDERHANDING", "hCODE", "U").ToString & ")"

        myCom.Connection = myDad.myOleConnection                            ' SETS CONNECTION
        myCom.CommandText = mySQL                                           ' SETS SQL FOR COMMAND
        Try
            myCom.ExecuteScalar()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the description row and returns its new key for the master's sDESCRIPTION column.
    ''' Product type is looked up by the code in cell 3, giving 0 when unknown; InGuide, MadeIn,
    ''' Tagged and Publish come from cells 7, 5, 6 and 4 as placeholders; sSOLDBY is fixed at E.
    ''' Failures propagate to the import loop's Catch.
    ''' </summary>
    Private Function ADDDESCRIPTION(ByVal MainCode As Long, ByVal sOURCODE As String, ByVal ShortDesc As String, ByVal LongDesc As String, ByVal myRow As DataGridViewRow) As Long
        Dim myCom As New OleDbCommand
        Dim iSYSID As String = s3GBCode.GetNewSeed(myDad).ToString

        Dim mySQL As String = "INSERT INTO s3STOCKDESCRIPTION (SYSID,sDESCRIPTION,sSHORTDESC,sSTockType,sOURCODE,sSTOCKID,sINGUIDE,sMADEIN,sTAGGED,sPUBLISH,sSOLDBY) VALUES ("
        mySQL += iSYSID.ToString & ",'"
        mySQL += LongDesc & "','"
        mySQL += ShortDesc & "',"
        ' Single quotes in the type code are doubled so the lookup text stays one SQL string
        ' literal.
        mySQL += s3GBCode.GetID("SYSID", "s3STOCKTYPES", "sTYPECODE='" & Replace(myRow.Cells(3).Value.ToString, "'", "''") & "'", myDad).ToString & ",'"
        mySQL += sOURCODE & "',"
        mySQL += MainCode.ToString & ",?,?,?,?,'E')"
        AddCellParams(myCom, myRow, 7, 5, 6, 4)

        myCom.Connection = myDad.myOleConnection                            ' SETS CONNECTION
        myCom.CommandText = mySQL                                           ' SETS SQL FOR COMMAND
        myCom.ExecuteScalar()
        Return CLng(iSYSID)
    End Function

    ''' <summary>
    ''' Gives the number's text for the structure SQL, with 0.0 returned only if ToString throws.
    ''' </summary>
    Public Function FixNum(ByVal myNum As Double) As String
        Try
            Return myNum.ToString
        Catch ex As Exception
            Return "0.0"
        End Try
    End Function

    ''' <summary>
    ''' The four edge values written into the sEDGE1 to sEDGE4 columns of s3STOCKSTRUCTURE.
    ''' </summary>
    Private Structure Edgeinfo
        Friend edge1 As String
        Friend edge2 As String
        Friend edge3 As String
        Friend edge4 As String
    End Structure

    ''' <summary>
    ''' Returns 0 for all four edges whatever sEdge holds, so every structure created here has zero
    ''' edges.
    ''' </summary>
    Private Function getEdge(ByVal sEdge As String) As Edgeinfo
        Dim myEdge As Edgeinfo
        myEdge.edge1 = "0"
        myEdge.edge2 = "0"
        myEdge.edge3 = "0"
        myEdge.edge4 = "0"
        Return myEdge
    End Function

    ''' <summary>
    ''' Inserts nothing: returns the key of the KBB type whose code equals myKBB, treating an empty
    ''' value or the text NULL as code O. With no match ExecuteScalar returns Nothing, which
    ''' converts to 0; a query error is shown in a message box and also leaves 0.
    ''' </summary>
    Private Function ADDKBBTYPE(ByVal myKBB As String) As Long
        Dim iNewID As Long
        Dim iSYSID As String = s3GBCode.GetNewSeed(myDad).ToString
        Dim myCom As New OleDbCommand
        Dim mySQL As String

        ' Single quotes are doubled in the query below, so codes containing apostrophes still
        ' match.
        If myKBB = "NULL" Or myKBB = "" Then myKBB = "O"

        mySQL = "SELECT TOP 1 SYSID from s3KBBTYPE where sKBBTYPECODE='" & Replace(myKBB, "'", "''") & "'"
        myCom.Connection = myDad.myOleConnection                            ' SETS CONNECTION
        myCom.CommandText = mySQL                                           ' SETS SQL FOR COMMAND
        Try
            iNewID = myCom.ExecuteScalar()                                               ' EXECUTE COMMAND
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Return iNewID
    End Function

    ''' <summary>
    ''' Inserts a default s3STOCKSTRUCTURE row and returns its key. AddStock passes 0, 0, 0 as
    ''' dimensions; edges and all twelve groove values are 0, material type is the one whose sTYPE
    ''' is 19 and handing the one whose hCODE is U. An insert error is shown but not rethrown, and
    ''' the key is returned either way.
    ''' </summary>
    Private Function ADDStructure(ByVal MainCode As Long, ByVal sx As Double, ByVal sy As Double, ByVal sz As Double) As Long
        Dim myCom As New OleDbCommand
        Dim iSYSID As String = s3GBCode.GetNewSeed(myDad).ToString
        Dim sEdge As String = "No Edge"
        Dim sHanding As String = "U"

        Dim mySQL As String

        mySQL = "INSERT INTO s3STOCKSTRUCTURE ("
        mySQL += "SYSID,"
        mySQL += "sSTOCKID,"
        mySQL += "sX,"
        mySQL += "sY,"
        mySQL += "sZ,"
        mySQL += "sEDGE1,"
        mySQL += "sEDGE2,"
        mySQL += "sEDGE3,"
        mySQL += "sEDGE4,"
        mySQL += "sGROOVE1x,"
        mySQL += "sGROOVE2x,"
        mySQL += "sGROOVE3x,"
        mySQL += "sGROOVE4x,"
        mySQL += "sGROOVE1y,"
        mySQL += "sGROOVE2y,"
        mySQL += "sGROOVE3y,"
        mySQL += "sGROOVE4y,"
        mySQL += "sGROOVE1z,"
        mySQL += "sGROOVE2z,"
        mySQL += "sGROOVE3z,"
        mySQL += "sGROOVE4z,"
        mySQL += "sMATERIALTYPE,"
        mySQL += "sHANDING"
        mySQL += ") VALUES ("
        mySQL += iSYSID.ToString & ","
        mySQL += MainCode.ToString & ","
        mySQL += FixNum(sx) & ","
        mySQL += FixNum(sy) & ","
        mySQL += FixNum(sz) & ","
        mySQL += getEdge(sEdge).edge1 & ","
        mySQL += getEdge(sEdge).edge2 & ","
        mySQL += getEdge(sEdge).edge3 & ","
        mySQL += getEdge(sEdge).edge4 & ","
        mySQL += "0,"
        mySQL += "0,"
        mySQL += "0,"
        mySQL += "0,"
        mySQL += "0,"
        mySQL += "0,"
        mySQL += "0,"
        mySQL += "0,"
        mySQL += "0,"
        mySQL += "0,"
        mySQL += "0,"
        mySQL += "0,"
        ' Both lookups give 0 when no matching row exists, and that 0 is written as the key.
        mySQL += GetSYSIDfromTEXT("s3MATERIALTYPE", "sTYPE", "19").ToString & ","
        mySQL += GetSYSIDfromTEXT("s3ORDERHANDING", "hCODE", sHanding).ToString
        mySQL += ")"

        myCom.Connection = myDad.myOleConnection                            ' SETS CONNECTION
        myCom.CommandText = mySQL                                           ' SETS SQL FOR COMMAND
        Try
            myCom.ExecuteScalar()                                               ' EXECUTE COMMAND
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return iSYSID
    End Function

    ''' <summary>
    ''' Links the new item to each colour named NOT REQUIRED, whether none, one or several, with an
    ''' s3STOCKCOLOURS row, then writes a stock-level row for each link. Errors are shown and
    ''' swallowed; the recordset is closed afterwards and the result is always 1.
    ''' </summary>
    Private Function ADDCOLOURS(ByVal MainCode As Long) As Long
        Dim myCom As New OleDbCommand
        Dim mySQL As String
        Dim rsColours As New ADODB.Recordset
        Dim sSQL As String
        sSQL = "SELECT * FROM s3COLOURS where cNAME='NOT REQUIRED'"
        rsColours.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Try

            ' RecordCount from a keyset cursor is known up front; with no matching colour nothing
            ' is inserted and the item has no colour links.
            If rsColours.RecordCount > 0 Then
                rsColours.MoveFirst()
                Do Until rsColours.EOF

                    Dim iSYSID As Long = s3GBCode.GetNewSeed(myDad)  'get new pk for colours field entry 
                    Dim ssysid As String = iSYSID.ToString
                    mySQL = "INSERT INTO s3STOCKCOLOURS (SYSID,sSTOCKID,sCOLOURID) VALUES ("
                    mySQL += ssysid.ToString & ","
                    mySQL += MainCode.ToString & ","
                    mySQL += rsColours.Fields("SYSID").Value.ToString & ")"

                    myCom.Connection = myDad.myOleConnection                            ' SETS CONNECTION
                    myCom.CommandText = mySQL                                           ' SETS SQL FOR COMMAND
                    myCom.ExecuteScalar()
                    ' AddLevels receives the new s3STOCKCOLOURS key, not the colour's own key, as
                    ' its colour ID; the text converts to Long implicitly.
                    AddLevels(MainCode, ssysid)                                         ' ADD COLOUR LEVELS (DEFAULT LEVELS FOR LEVELS TABLE)
                    rsColours.MoveNext()
                Loop

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        rsColours.Close()

        Return 1
    End Function

    ''' <summary>
    ''' For each s3RANGES row whose name equals cell 23, inserts a range costing (List, LeadTime), a
    ''' supplier link carrying the DefSupp flag, a supplier row under the new costing and a
    ''' range-levels row from MaxLvl and MinLvl. Errors propagate to the import loop, but Finally
    ''' still closes the recordset.
    ''' </summary>
    Private Function ADDRANGE(ByVal MainCode As Long, ByVal myRow As DataGridViewRow) As Long      ' ADD RANGE AND SUPPLIER - DEFAULT RANGES, RANGE LEVELS AND SUPPLIERS 
        Dim myCom As New OleDbCommand
        Dim mySQL As String

        Dim sRangeCostID As String                          ' PK SYSID OF NEW RANGE COSTING RECORD
        Dim sSuppID As String                               ' SYSID OF SUPPLIER
        Dim sDateNow As String                              ' DECLARE FORMATTED DATE TO BE ADDED TOO
        Dim sTimeNow As String                              ' DECLARE FORMATTED TIME TO BE ADDED TOO
        Dim sSuppCode As String = s3GBCode.CheckString(myRow.Cells(15).Value).Replace(",", " ")            ' SUPPPRODCODE COLUMN                            
        Dim sSuppDesc As String = s3GBCode.CheckString(myRow.Cells(16).Value).Replace(",", " ")           ' SUPPPRODDESC COLUMN             

        Dim rsRange As New ADODB.Recordset
        Dim sSQL As String
        ' Quotes are doubled so range names with apostrophes still match; the same name normally
        ' gives one pass of the loop.
        sSQL = "SELECT * FROM s3RANGES where rRANGENAME='" & Replace(CStr(myRow.Cells(23).Value), "'", "''") & "'"
        rsRange.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Try
        If rsRange.RecordCount > 0 Then
            rsRange.MoveFirst()
            Do Until rsRange.EOF

                sDateNow = Format(Now, "MM/dd/yyyy")
                sTimeNow = Format(Now, "HH:mm:ss")
                Dim iSYSID As Long = s3GBCode.GetNewSeed(myDad)             ' GET NEW PK FOR RANGE COSTING ENTRY
                sRangeCostID = iSYSID.ToString
                ' The supplier key is the same on every pass, taken from the row's SuppCode.
                sSuppID = GetSYSIDfromTEXT("s3SUPPLIERS", "sCODE", s3GBCode.CheckString(myRow.Cells(13).Value).Replace(",", " "))          ' SUPPCODE COLUMN      

                mySQL = "INSERT INTO s3STOCKRANGECOSTING ("
                mySQL += "SYSID,"
                mySQL += "sSTOCKID,"
                mySQL += "sRANGEID,"
                mySQL += "sLISTPRICE,"
                mySQL += "sLEADTIME"
                mySQL += ") VALUES ("
                mySQL += sRangeCostID.ToString & ","
                mySQL += MainCode.ToString & ","
                mySQL += rsRange.Fields("SYSID").Value.ToString & ",?,?"
                mySQL += ")"
                ' The one command is reused, so Clear before each statement keeps earlier
                ' placeholders from binding: without it the supplier insert would carry 2 + 6
                ' parameters and take List and LeadTime for its first two placeholders.
                myCom.Parameters.Clear()
                AddCellParams(myCom, myRow, 9, 20)

                myCom.Connection = myDad.myOleConnection                        ' SETS CONNECTION
                myCom.CommandText = mySQL                                       ' SETS SQL FOR COMMAND
                myCom.ExecuteScalar()

                iSYSID = s3GBCode.GetNewSeed(myDad)                ' GET NEW PK FOR STOCK SUPPS ENTRY 
                Dim ssysid As String = iSYSID.ToString
                mySQL = "INSERT INTO s3STOCKSUPPS (SYSID,sSUPPID,sRANGEID,sSTOCKID,sDEFAULT) VALUES ("
                mySQL += ssysid & ","
                mySQL += sSuppID & ","
                mySQL += rsRange.Fields("SYSID").Value.ToString & ","
                mySQL += MainCode.ToString & ",'"
                mySQL += s3GBCode.FixNullBool(myRow.Cells(14).Value).ToString & "')"            ' DEFSUPP COLUMN
                myCom.Parameters.Clear()

                myCom.Connection = myDad.myOleConnection                        ' SETS CONNECTION
                myCom.CommandText = mySQL                                       ' SETS SQL FOR COMMAND
                myCom.ExecuteScalar()

                iSYSID = s3GBCode.GetNewSeed(myDad)             ' GET NEW PK FOR STOCK SUPPLIERS ENTRY
                Dim sSupplierSysID As String = iSYSID.ToString
                mySQL = "INSERT INTO s3STOCKSUPPLIERS (SYSID,sSUPPLIERID,sSUPPCODE,sSUPPDESC,sRETAILCOST,sCOMMCOST,"
                mySQL += "sLEADTIME,sDATEOFCOST,sRANGECOSTID,sMINORDQTY,sPACKSIZE,sPACKTYPE,sREQQTY) VALUES ("
                mySQL += sSupplierSysID.ToString & ","
                mySQL += sSuppID & ",'"
                mySQL += sSuppCode & "','"
                mySQL += sSuppDesc & "',?,?,?,'"
                mySQL += sDateNow & "',"
                mySQL += sRangeCostID.ToString & ",?,?,0,?)"
                myCom.Parameters.Clear()
                AddCellParams(myCom, myRow, 10, 11, 20, 17, 18, 19)

                myCom.Connection = myDad.myOleConnection                        ' SETS CONNECTION
                myCom.CommandText = mySQL                                       ' SETS SQL FOR COMMAND
                myCom.ExecuteScalar()

                ' Max and min level text is passed as is; the range key text converts to the Long
                ' parameter implicitly.
                AddRangeLevels(MainCode, rsRange.Fields("SYSID").Value.ToString, myRow.Cells(21).Value.ToString, myRow.Cells(22).Value.ToString)

                rsRange.MoveNext()
            Loop

        End If
        Finally
            rsRange.Close()
        End Try
        Return 1
    End Function


    ''' <summary>
    ''' Writes a stock-level row for one colour link, maximum 250 and every other level 0.
    ''' </summary>
    Private Sub AddLevels(ByVal MainCode As Long, ByVal ColId As Long)     'ADD STOCK LEVELS FOR COLOUR (SUB-TABLE OF STOCK LEVELS)
        Dim myCom As New OleDbCommand
        Dim mySQL As String
        Dim recset As New ADODB.Recordset

        Dim iSYSID As String = s3GBCode.GetNewSeed(myDad).ToString               ' GET NEW PK FOR STOCK LEVELS ENTRY

        mySQL = "INSERT INTO s3STOCKLEVELS (SYSID,sSTOCKID,sCOLOURID,sMAXLEVEL,sMINLEVEL,sALLOCATED,sCURRENT,sONORDER,sUNALLOCATED) VALUES ("
        mySQL += iSYSID.ToString & ","
        mySQL += MainCode.ToString & ","
        mySQL += ColId.ToString & ",250,0,0,0,0,0)"

        myCom.Connection = myDad.myOleConnection                            ' SETS CONNECTION
        myCom.CommandText = mySQL                                           ' SETS SQL FOR COMMAND
        myCom.ExecuteScalar()
    End Sub

    ''' <summary>
    ''' Writes range levels with current, allocated, on-order and unallocated at 0 and the max and
    ''' min text bound to the two placeholders in that order. UpdateStock also calls it when an
    ''' existing item has no levels row for the range.
    ''' </summary>
    Private Sub AddRangeLevels(ByVal MainCode As Long, ByVal RangeId As Long, ByVal myMaxLvl As String, ByVal myMinLvl As String)     'ADD RANGE LEVELS
        Dim myCom As New OleDbCommand
        Dim mySQL As String
        Dim recset As New ADODB.Recordset

        Dim iSYSID As String = s3GBCode.GetNewSeed(myDad).ToString               ' GET NEW PK FOR RANGE LEVELS ENTRY
        mySQL = "INSERT INTO s3STOCKRANGELEVELS (SYSID,sSTOCKID,sRANGEID,sCURRENT,sALLOCATED,sMAX,sMIN,sONORDER,sUNALLOCATED) VALUES ("
        mySQL += iSYSID.ToString & ","
        mySQL += MainCode.ToString & ","
        mySQL += RangeId.ToString & ",0,0,?,?,0,0)"
        myCom.Parameters.AddWithValue("?", myMaxLvl)
        myCom.Parameters.AddWithValue("?", myMinLvl)

        myCom.Connection = myDad.myOleConnection                            ' SETS CONNECTION
        myCom.CommandText = mySQL                                           ' SETS SQL FOR COMMAND
        myCom.ExecuteScalar()
    End Sub

    ''' <summary>
    ''' Returns True when the import cannot start and shows only the first problem, because each
    ''' check runs only while bRes is still False. An empty grid covers both an empty file and a
    ''' header PopDataGrid rejected by clearing the columns.
    ''' </summary>
    Private Function CheckOpts() As Boolean
        Dim bRes As Boolean = False

        If bRes = False Then If tbFileName.Text = "NO FILE SELECTED" Then bRes = True : s3GBCode.cMsgBoxOK("Ok", "You haven't selected a Stock File to Import.", "Error", False, False)
        If bRes = False Then If dgvImp.RowCount < 1 Then bRes = True : s3GBCode.cMsgBoxOK("Ok", "There doesn't seem to be any data in the file you have chosen. Please check or select another File.", "Error", False, False)

        Return bRes
    End Function

    Private Function CheckExists(ByVal sCode As String) As Long                ' CHECKS STOCK RECORD EXISTS CODE BY CODE
        Return s3GBCode.GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & sCode & "'", myDad)
    End Function

    ''' <summary>
    ''' Returns the first SYSID whose field equals the text, or 0. With no match ExecuteScalar gives
    ''' Nothing, its ToString throws, the Catch swallows that and i keeps its default 0; a found key
    ''' passes through text into Long by implicit conversion.
    ''' </summary>
    Private Function GetSYSIDfromTEXT(ByVal sTableName As String, ByVal sFieldName As String, ByVal sFieldText As String) As Long
        Dim mySQL As String = "SELECT TOP 1 SYSID FROM " & sTableName & " where " & sFieldName & "='" & sFieldText & "'"
        Dim mySQLCom As New OleDbCommand(mySQL, myDad.myOleConnection)
        Dim i As Long
        Try
            i = mySQLCom.ExecuteScalar.ToString()
        Catch ex As Exception

        End Try

        Return i
    End Function

    ''' <summary>
    ''' Returns True when a ticked export option is invalid, leaving the reason in sMsg. Both
    ''' options are checked; if both fail, the supplier message overwrites the product-type one. A
    ''' valid supplier's key is shown in lblSupplierID.
    ''' </summary>
    Private Function CheckExportOpts() As Boolean
        Dim bRes As Boolean = False
        Dim iSupp As Long = 0

        If ceProdType.Checked = True Then

            If Trim(beProdType.Text) = "" Then
                bRes = True : sMsg = "Product Type Cannot be Blank." : beProdType.Focus()
            Else
                If s3GBCode.GetID("SYSID", "s3STOCKTYPES", "sTYPECODE='" & beProdType.Text.Replace("'", "''") & "'", myDad) = 0 Then            ' TYPE NOT FOUND, ABORT
                    bRes = True : sMsg = "The Product Type you have entered does not exist. Please choose another." : beProdType.SelectAll() : beProdType.Focus()
                End If
            End If
        End If

        If ceSupplier.Checked = True Then

            If Trim(cbSupplier.Text) = "" Then
                bRes = True : sMsg = "Supplier cannot be Blank." : cbSupplier.Focus()
            Else

                ' Matches the supplier by company name, the text PopSuppliers put in the list,
                ' rather than by code.
                iSupp = s3GBCode.GetID("SYSID", "s3SUPPLIERS", "sCOMPANYNAME='" & s3GBCode.CheckString(cbSupplier.Text) & "'", myDad)
                If iSupp = 0 Then            ' SUPPLIER NOT FOUND, ABORT
                    bRes = True : sMsg = "The Supplier you have entered does not exist. Please choose another." : cbSupplier.SelectAll() : cbSupplier.Focus()
                Else
                    lblSupplierID.Text = iSupp.ToString
                End If
            End If
        End If

        Return bRes
    End Function

    ''' <summary>
    ''' Recordset-based export of the same CSV layout as Export1. Its continuation files put the
    ''' counter straight before the extension, for example Export.csv then Export1.csv, and iCount
    ''' starts at 1 so its final value equals the number of files written.
    ''' </summary>
    Private Sub Export()                            ' EXPORT STOCK TO CSV USING AN ADODB RECORDSET
        ' CHECK FIELDS
        Dim sCode, sDesc, slDesc, sSuppName, supCode, spDesc As String
        sCode = "" : sDesc = "" : slDesc = "" : sSuppName = "" : supCode = "" : spDesc = ""
        Dim sOutStr As String = ""                   ' STRING FOR COMPILING DATA FOR CSV FILE
        Dim sHdrStr As String = ""                   ' STRING FOR COMPILING HEADER FOR CSV FILE
        Dim iStartCol As Short

        Dim sFileName, sFilePtr As String
        Dim rsStock As ADODB.Recordset
        Dim iRowCount As Integer = 1
        Dim bErrors As Boolean = False
        Dim bCheck As Boolean = False                'CHECKING BOOLEAN
        Dim mySFD As New SaveFileDialog             ' SAVE FILE DIALOG
        sMsg = ""
        Dim sSQL As String
        Dim iChar As Int16
        Dim myBackSlashLoc As Int16 = 0
        ' Counts files: 1 for the first file plus one per split, and also the number inserted into
        ' each continuation name.
        Dim iCount As Int16 = 1
        If bCheck = False Then bCheck = CheckExportOpts()
        If bCheck = True Then s3GBCode.cMsgBoxOK("Ok", sMsg, "Export Problem", False, False)

        If bCheck = False Then
            'open file as: save file dialog
            mySFD.Filter = "Comma Seperated Values|*.csv"
            mySFD.Title = "Export File To"
            If ceProdType.Checked = True Then mySFD.FileName = ("Export Product Type " & beProdType.Text & ".csv")
            If ceSupplier.Checked = True Then mySFD.FileName = ("Export " & cbSupplier.Text & ".csv")
            If ceProdType.Checked = True And ceSupplier.Checked = True Then mySFD.FileName = ("Export Product Type " & beProdType.Text & " for " & cbSupplier.Text & ".csv")
            If mySFD.ShowDialog = Windows.Forms.DialogResult.Cancel Then bCheck = True
            If mySFD.FileName = "" Then bCheck = True : sMsg = "Export File Name cannot be blank."
        End If

        If bCheck = False Then
            sFilePtr = mySFD.FileName
            sFileName = ""
            sSQL = ""
            bErrors = False

            rsStock = New ADODB.Recordset
            iRowCount = 1
            iCount = 1

            myBackSlashLoc = 0
            iStartCol = 0

            Cursor.Current = Cursors.WaitCursor
            btnExport.Enabled = False
            ' Later statements override earlier ones, so with both options ticked the third line
            ' replaces the SQL with the combined filter.
            If ceProdType.Checked = True Then sSQL = GetSQL(" (s3STOCKTYPES.sTYPECODE = '" & beProdType.Text.Replace("'", "''") & "') ")
            If ceSupplier.Checked = True Then sSQL = GetSQL(" (s3SUPPLIERS.sCOMPANYNAME = '" & s3GBCode.CheckString(cbSupplier.Text) & "') ")
            If ceProdType.Checked = True And ceSupplier.Checked = True Then sSQL = GetSQL(" (s3STOCKTYPES.sTYPECODE = '" & beProdType.Text.Replace("'", "''") & "') AND (s3SUPPLIERS.sCOMPANYNAME = '" & s3GBCode.CheckString(cbSupplier.Text) & "') ")
            ' Timeout 0 lets the open wait without limit; the shared connection is set back to 30
            ' straight after so other queries keep their usual limit.
            myDad.myConnection.CommandTimeout = 0
            rsStock.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            myDad.myConnection.CommandTimeout = 30

            If rsStock.RecordCount > 0 Then
                Try
                    ' File number 1 is the runtime file handle used by every PrintLine here and
                    ' reopened by the split logic.
                    FileSystem.FileOpen(1, sFilePtr, OpenMode.Output) 'OPEN CHOSEN SAVE FILE PATH AND FILENAME

                Catch ex As Exception                   ' CATCH ERROR OPENING
                    bErrors = True
                End Try

                If bErrors = False Then
                    'add each row to a csv file
                    Try
                        pb1.Properties.Maximum = rsStock.RecordCount               ' SET PROGRESSBAR MAX VALUE TO NUMBER OF RECORDS
                        pb1.Properties.Minimum = 0                                          ' SET PROGRESSBAR MIN VALUE
                        pb1.Position = pb1.Properties.Minimum                                 ' NOW SET PROGRESSBAR TO MIN VALUE
                        pb1.Properties.Step = 1              ' SETS EACH TIME PERFORMSTEP RUNS (TIME FOR EACH ROW)

                        rsStock.MoveFirst()

                        ' Header names and order match what CheckColsOK expects on import; each
                        ' name, the last included, is followed by a comma.
                        sHdrStr += "Code,"
                        sHdrStr += "ShortDesc,"
                        sHdrStr += "LongDesc,"
                        sHdrStr += "ProdType,"
                        sHdrStr += "Publish,"
                        sHdrStr += "MadeIn,"
                        sHdrStr += "Tagged,"
                        sHdrStr += "InGuide,"
                        sHdrStr += "KBBType,"
                        sHdrStr += "List,"
                        sHdrStr += "RetCost,"
                        sHdrStr += "CommCost,"
                        sHdrStr += "SuppName,"
                        sHdrStr += "SuppCode,"
                        sHdrStr += "DefSupp,"
                        sHdrStr += "SuppProdCode,"
                        sHdrStr += "SuppProdDesc,"
                        sHdrStr += "MinOrdQty,"
                        sHdrStr += "PackSize,"
                        sHdrStr += "ReqQty,"
                        sHdrStr += "LeadTime,"
                        sHdrStr += "MaxLvl,"
                        sHdrStr += "MinLvl,"
                        sHdrStr += "Range,"
                        sHdrStr += "UseExpiry,"
                        sHdrStr += "ExpiryDate,"
                        sHdrStr += "UsePublish,"
                        sHdrStr += "PublishDate,"

                        PrintLine(1, sHdrStr)
                        Do Until rsStock.EOF 'loop until end of recordset
                            sCode = rsStock.Fields("sOURCODE").Value
                            sDesc = rsStock.Fields("sSHORTDESC").Value
                            slDesc = rsStock.Fields("sDESCRIPTION").Value
                            sSuppName = s3GBCode.FixNull(rsStock.Fields("sCOMPANYNAME").Value)
                            supCode = s3GBCode.FixNull(rsStock.Fields("sSUPPCODE").Value)
                            spDesc = s3GBCode.FixNull(rsStock.Fields("sSUPPDESC").Value)

                            ' Commas become spaces and CRLF pairs are removed so each record stays
                            ' one line with its fields in place, since no field is quoted.
                            If sCode.Contains(",") = True Then sCode = sCode.Replace(",", " ")
                            If sDesc.Contains(",") = True Then sDesc = sDesc.Replace(",", " ")
                            If slDesc.Contains(",") = True Then slDesc = slDesc.Replace(",", " ")
                            If sSuppName.Contains(",") = True Then sSuppName = sSuppName.Replace(",", " ")
                            If supCode.Contains(",") = True Then supCode = supCode.Replace(",", " ")
                            If spDesc.Contains(",") = True Then spDesc = spDesc.Replace(",", " ")

                            If sCode.Contains(vbCrLf) = True Then sCode = sCode.Replace(vbCrLf, "")
                            If sDesc.Contains(vbCrLf) = True Then sDesc = sDesc.Replace(vbCrLf, "")
                            If slDesc.Contains(vbCrLf) = True Then slDesc = slDesc.Replace(vbCrLf, "")
                            If supCode.Contains(vbCrLf) = True Then supCode = supCode.Replace(vbCrLf, "")
                            If spDesc.Contains(vbCrLf) = True Then spDesc = spDesc.Replace(vbCrLf, "")
                            sOutStr = ""

                            sOutStr += sCode & ","
                            sOutStr += sDesc & ","
                            sOutStr += slDesc & ","
                            sOutStr += rsStock.Fields("sTYPECODE").Value.ToString & ","
                            sOutStr += rsStock.Fields("sPUBLISH").Value.ToString & ","
                            sOutStr += rsStock.Fields("sMADEIN").Value.ToString & ","
                            sOutStr += rsStock.Fields("sTAGGED").Value.ToString & ","
                            sOutStr += rsStock.Fields("sINGUIDE").Value.ToString & ","
                            sOutStr = sOutStr + rsStock.Fields("sKBBTYPECODE").Value + ","
                            sOutStr += Format(s3GBCode.FixNullDbl(rsStock.Fields("sLISTPRICE").Value), "0.00").ToString & ","
                            sOutStr += Format(s3GBCode.FixNullDbl(rsStock.Fields("sRETAILCOST").Value), "0.00").ToString & ","
                            sOutStr += Format(s3GBCode.FixNullDbl(rsStock.Fields("sCOMMCOST").Value), "0.00").ToString & ","
                            sOutStr += sSuppName & ","
                            sOutStr = sOutStr + rsStock.Fields("sCODE").Value + ","
                            sOutStr += s3GBCode.FixNullBool(rsStock.Fields("sDEFAULT").Value).ToString & ","
                            sOutStr += supCode & ","
                            sOutStr += spDesc & ","
                            sOutStr += rsStock.Fields("sMINORDQTY").Value.ToString & ","
                            sOutStr += rsStock.Fields("sPACKSIZE").Value.ToString & ","
                            sOutStr += rsStock.Fields("sREQQTY").Value.ToString & ","
                            sOutStr += rsStock.Fields("sLEADTIME").Value.ToString & ","
                            sOutStr += rsStock.Fields("sMAX").Value.ToString & ","
                            sOutStr += rsStock.Fields("sMIN").Value.ToString & ","
                            sOutStr += rsStock.Fields("rRANGENAME").Value.ToString & ","
                            sOutStr += rsStock.Fields("bEXP").Value.ToString & ","
                            sOutStr += rsStock.Fields("sEXPIRYDATE").Value.ToString & ","
                            sOutStr += rsStock.Fields("bPUB").Value.ToString & ","
                            sOutStr += rsStock.Fields("sACTIVATEDATE").Value.ToString & ","
                            PrintLine(1, sOutStr)       ' OUTPUT LINE TO FILE
                            pb1.PerformStep()               ' REFRESH PB1
                            pb1.Update()
                            rsStock.MoveNext()
                            iRowCount = iRowCount + 1

                            ' iRowCount starts at 1 and rises after each record, so a split
                            ' happens after every 49,999 records and each new file starts with its
                            ' own header line.
                            If iRowCount >= 50000 Then          ' MAKE SURE 50000 LINES IS THE MAXIMUM IN A CSV FILE
                                iRowCount = 1
                                FileClose(1)                                ' RESET FILE PTR
                                sFileName = ""
                                ' Scanning back from the end finds the last dot, so a dot in a
                                ' folder name is passed over.
                                For myBackSlashLoc = Len(sFilePtr) To 1 Step -1                                         ' RUN FROM END OF PATH BACK TO THE LAST DOT
                                    If Mid(sFilePtr, myBackSlashLoc, 1) = "." Then
                                        iStartCol = myBackSlashLoc
                                        Exit For
                                    End If
                                Next
                                For iChar = 1 To Len(sFilePtr) Step 1                                  ' NOW SET THE STRING CORRECTLY
                                    If iChar <> iStartCol Then
                                        sFileName += Mid(sFilePtr, iChar, 1)                         ' COPY PATH TO NEW FILE NAME
                                    Else
                                        sFileName += iCount.ToString & "."                          ' INSERT FILE NUMBER BEFORE EXTENSION
                                    End If
                                Next
                                FileSystem.FileOpen(1, sFileName, OpenMode.Output)
                                PrintLine(1, sHdrStr)
                                iCount = iCount + 1
                            End If
                        Loop

                        ' The record count comes from the recordset, the whole result, rather than
                        ' from lines written.
                        s3GBCode.cMsgBoxOK("Ok", rsStock.RecordCount.ToString & " records Exported. " & iCount.ToString & " file(s) created.", "Export Complete", False, False)
                    Catch ex As Exception
                        s3GBCode.cMsgBoxOK("Ok", "An Error occurred during the Export. Not all of the information was Exported.", "Export Error", False, False)
                    End Try

                End If

            Else

                s3GBCode.cMsgBoxOK("Ok", "No Records were found that matched your Export Options.", "Export Aborted", False, False)

            End If

            rsStock.Close()

            If bErrors = True Then                          ' FILE OPEN PROBLEM
                s3GBCode.cMsgBoxOK("Ok", "Could not Open the File. It may already be in Use.", "File Error", False, False)
            End If

            ' FileClose has its own Try because the file may never have been opened, as when no
            ' records matched or the open failed.
            Try                                             'CLOSE FILEPTR
                FileSystem.FileClose(1)
            Catch ex As Exception
            End Try

            Cursor.Current = Cursors.Default                'RESET MOUSE            
            btnExport.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Main export path. It validates the options, asks for a target file, runs GetSQL's query
    ''' through an OleDbDataReader and writes one CSV line per record, opening a numbered
    ''' continuation file every 49,999 records. For 120,000 records that gives 49,999 lines in
    ''' Export.csv, 49,999 in Export_1.csv and 20,002 in Export_2.csv, with 3 files reported.
    ''' </summary>
    Private Sub Export1()                            ' EXPORT STOCK TO CSV USING A DATA READER
        ' CHECK FIELDS
        Dim sCode, sDesc, slDesc, sSuppName, supCode, spDesc As String
        sCode = "" : sDesc = "" : slDesc = "" : sSuppName = "" : supCode = "" : spDesc = ""
        Dim sOutStr As String = ""                   ' STRING FOR COMPILING DATA FOR CSV FILE
        Dim sHdrStr As String = ""                   ' STRING FOR COMPILING HEADER FOR CSV FILE
        Dim iStartCol As Short

        Dim sFileName, sFilePtr As String
        Dim cmdSelect As OleDbCommand
        Dim dtrSelect As OleDbDataReader
        Dim iRowCount As Integer = 1
        ' Counts records written, shown in the final message.
        Dim iCount As Integer = 0
        Dim bErrors As Boolean = False
        Dim bCheck As Boolean = False                'CHECKING BOOLEAN
        Dim mySFD As New SaveFileDialog             ' SAVE FILE DIALOG
        sMsg = ""                                   ' CLEAR MESSAGE
        Dim sSQL As String
        Dim iChar As Int16
        Dim myBackSlashLoc As Int16 = 0
        ' Starts at 1 for the first file and rises with each continuation file, so its final value
        ' is the file count; before rising it is the number put in the new file name.
        Dim iCount2 As Int16 = 1

        ' CheckExportOpts returns True on a problem; its message is shown and the rest is skipped.
        If bCheck = False Then bCheck = CheckExportOpts()
        If bCheck = True Then s3GBCode.cMsgBoxOK("Ok", sMsg, "Export Problem", False, False)

        If bCheck = False Then
            'open file as: save file dialog
            mySFD.Filter = "Comma Seperated Values|*.csv"
            mySFD.Title = "Export File To"
            If ceProdType.Checked = True Then mySFD.FileName = ("Export Product Type " & beProdType.Text & ".csv")
            If ceSupplier.Checked = True Then mySFD.FileName = ("Export " & cbSupplier.Text & ".csv")
            If ceProdType.Checked = True And ceSupplier.Checked = True Then mySFD.FileName = ("Export Product Type " & beProdType.Text & " for " & cbSupplier.Text & ".csv")
            ' Cancelling sets bCheck, so the export is skipped without any message.
            If mySFD.ShowDialog = Windows.Forms.DialogResult.Cancel Then bCheck = True
            If mySFD.FileName = "" Then bCheck = True : sMsg = "Export File Name cannot be blank."
        End If

        If bCheck = False Then
            sFilePtr = mySFD.FileName
            sFileName = ""
            sSQL = ""
            bErrors = False
            cmdSelect = New OleDbCommand
            iRowCount = 1
            iCount = 0
            iCount2 = 1
            myBackSlashLoc = 0
            iStartCol = 0

            Cursor.Current = Cursors.WaitCursor
            btnExport.Enabled = False
            ' As in Export, a later line overrides an earlier one, so ticking both options gives
            ' the combined filter; quotes in the type code are doubled first.
            If ceProdType.Checked = True Then sSQL = GetSQL(" (s3STOCKTYPES.sTYPECODE = '" & beProdType.Text.Replace("'", "''") & "') ")
            If ceSupplier.Checked = True Then sSQL = GetSQL(" (s3SUPPLIERS.sCOMPANYNAME = '" & s3GBCode.CheckString(cbSupplier.Text) & "') ")
            If ceProdType.Checked = True And ceSupplier.Checked = True Then sSQL = GetSQL(" (s3STOCKTYPES.sTYPECODE = '" & beProdType.Text.Replace("'", "''") & "') AND (s3SUPPLIERS.sCOMPANYNAME = '" & s3GBCode.CheckString(cbSupplier.Text) & "') ")
            cmdSelect.Connection = myDad.myOleConnection
            cmdSelect.CommandText = sSQL
            cmdSelect.CommandTimeout = 0 ' INFINITE TIMEOUT. NEED LONGER WAIT AS IT IS A BIG EXPORT

            ' A data reader cannot report its row count before reading, so progress is shown as
            ' status text instead of on pb1.
            lblExportProg.Visible = True
            lblExportProg.Text = "Retrieving records..."
            lblExportProg.Refresh()
            dtrSelect = cmdSelect.ExecuteReader

            ' HasRows lets an empty result skip creating the output file entirely.
            If dtrSelect.HasRows Then
                Try
                    FileSystem.FileOpen(1, sFilePtr, OpenMode.Output) 'OPEN CHOSEN SAVE FILE PATH AND FILENAME

                Catch ex As Exception                   ' CATCH ERROR OPENING
                    bErrors = True
                End Try

                If bErrors = False Then

                    'add each row to a csv file
                    Try
                        lblExportProg.Text = "Exporting Records..."
                        lblExportProg.Refresh()

                        sHdrStr += "Code,"
                        sHdrStr += "ShortDesc,"
                        sHdrStr += "LongDesc,"
                        sHdrStr += "ProdType,"
                        sHdrStr += "Publish,"
                        sHdrStr += "MadeIn,"
                        sHdrStr += "Tagged,"
                        sHdrStr += "InGuide,"
                        sHdrStr += "KBBType,"
                        sHdrStr += "List,"
                        sHdrStr += "RetCost,"
                        sHdrStr += "CommCost,"
                        sHdrStr += "SuppName,"
                        sHdrStr += "SuppCode,"
                        sHdrStr += "DefSupp,"
                        sHdrStr += "SuppProdCode,"
                        sHdrStr += "SuppProdDesc,"
                        sHdrStr += "MinOrdQty,"
                        sHdrStr += "PackSize,"
                        sHdrStr += "ReqQty,"
                        sHdrStr += "LeadTime,"
                        sHdrStr += "MaxLvl,"
                        sHdrStr += "MinLvl,"
                        sHdrStr += "Range,"
                        sHdrStr += "UseExpiry,"
                        sHdrStr += "ExpiryDate,"
                        sHdrStr += "UsePublish,"
                        sHdrStr += "PublishDate,"
                        PrintLine(1, sHdrStr)

                        ' Values are read by column name, so they do not depend on GetSQL's select
                        ' order.
                        Do While dtrSelect.Read                                        ' LOOP UNTIL END OF RECORDSET
                            sCode = dtrSelect("sOURCODE")                               ' GET CODE
                            sDesc = dtrSelect("sSHORTDESC")                             ' GET SHORT DESCRIPTION
                            slDesc = dtrSelect("sDESCRIPTION")                          ' GET LONG DESCRIPTION
                            sSuppName = s3GBCode.FixNull(dtrSelect("sCOMPANYNAME"))     ' GET SUPPLIER NAME
                            supCode = s3GBCode.FixNull(dtrSelect("sSUPPCODE"))          ' GET SUPPLIER PRODUCT CODE
                            spDesc = s3GBCode.FixNull(dtrSelect("sSUPPDESC"))           ' GET SUPPLIER PRODUCT DESCRIPTION

                            ' Commas become spaces and CRLF pairs are removed so each record stays
                            ' one line with its fields in place, since no field is quoted.
                            If sCode.Contains(",") = True Then sCode = sCode.Replace(",", " ")
                            If sDesc.Contains(",") = True Then sDesc = sDesc.Replace(",", " ")
                            If slDesc.Contains(",") = True Then slDesc = slDesc.Replace(",", " ")
                            If sSuppName.Contains(",") = True Then sSuppName = sSuppName.Replace(",", " ")
                            If supCode.Contains(",") = True Then supCode = supCode.Replace(",", " ")
                            If spDesc.Contains(",") = True Then spDesc = spDesc.Replace(",", " ")

                            If sCode.Contains(vbCrLf) = True Then sCode = sCode.Replace(vbCrLf, "")
                            If sDesc.Contains(vbCrLf) = True Then sDesc = sDesc.Replace(vbCrLf, "")
                            If slDesc.Contains(vbCrLf) = True Then slDesc = slDesc.Replace(vbCrLf, "")
                            If supCode.Contains(vbCrLf) = True Then supCode = supCode.Replace(vbCrLf, "")
                            If spDesc.Contains(vbCrLf) = True Then spDesc = spDesc.Replace(vbCrLf, "")
                            sOutStr = ""

                            sOutStr += sCode & ","
                            sOutStr += sDesc & ","
                            sOutStr += slDesc & ","
                            sOutStr += dtrSelect("sTYPECODE").ToString & ","
                            sOutStr += dtrSelect("sPUBLISH").ToString & ","
                            sOutStr += dtrSelect("sMADEIN").ToString & ","
                            sOutStr += dtrSelect("sTAGGED").ToString & ","
                            sOutStr += dtrSelect("sINGUIDE").ToString & ","
                            sOutStr = sOutStr + dtrSelect("sKBBTYPECODE") + ","
                            sOutStr += Format(s3GBCode.FixNullDbl(dtrSelect("sLISTPRICE")), "0.00").ToString & ","
                            sOutStr += Format(s3GBCode.FixNullDbl(dtrSelect("sRETAILCOST")), "0.00").ToString & ","
                            sOutStr += Format(s3GBCode.FixNullDbl(dtrSelect("sCOMMCOST")), "0.00").ToString & ","
                            sOutStr += sSuppName & ","
                            sOutStr = sOutStr + dtrSelect("sCODE") + ","
                            sOutStr += s3GBCode.FixNullBool(dtrSelect("sDEFAULT")).ToString & ","
                            sOutStr += supCode & ","
                            sOutStr += spDesc & ","
                            sOutStr += dtrSelect("sMINORDQTY").ToString & ","
                            sOutStr += dtrSelect("sPACKSIZE").ToString & ","
                            sOutStr += dtrSelect("sREQQTY").ToString & ","
                            sOutStr += dtrSelect("sLEADTIME").ToString & ","
                            sOutStr += dtrSelect("sMAX").ToString & ","
                            sOutStr += dtrSelect("sMIN").ToString & ","
                            sOutStr += dtrSelect("rRANGENAME").ToString & ","
                            sOutStr += dtrSelect("bEXP").ToString & ","
                            sOutStr += dtrSelect("sEXPIRYDATE").ToString & ","
                            sOutStr += dtrSelect("bPUB").ToString & ","
                            sOutStr += dtrSelect("sACTIVATEDATE").ToString & ","

                            PrintLine(1, sOutStr)       ' OUTPUT LINE TO FILE

                            iRowCount = iRowCount + 1
                            iCount = iCount + 1

                            ' Same split rule as Export, but the number is put after an
                            ' underscore: C:\Out\Export.csv continues as C:\Out\Export_1.csv, then
                            ' Export_2.csv.
                            If iRowCount >= 50000 Then          ' MAKE SURE 50000 LINES IS THE MAXIMUM IN A CSV FILE
                                iRowCount = 1
                                FileClose(1)                                ' RESET FILE PTR
                                sFileName = ""
                                ' Scanning back from the end finds the last dot, so a dot in a
                                ' folder name is passed over.
                                For myBackSlashLoc = Len(sFilePtr) To 1 Step -1                                         ' RUN FROM END OF PATH BACK TO THE LAST DOT
                                    If Mid(sFilePtr, myBackSlashLoc, 1) = "." Then
                                        iStartCol = myBackSlashLoc
                                        Exit For
                                    End If
                                Next
                                For iChar = 1 To Len(sFilePtr) Step 1                                  ' NOW SET THE STRING CORRECTLY
                                    If iChar <> iStartCol Then
                                        sFileName += Mid(sFilePtr, iChar, 1)                         ' COPY PATH TO NEW FILE NAME
                                    Else
                                        sFileName += "_" & iCount2.ToString & "."                   ' INSERT FILE NUMBER BEFORE EXTENSION
                                    End If
                                Next
                                FileSystem.FileOpen(1, sFileName, OpenMode.Output)
                                PrintLine(1, sHdrStr)
                                iCount2 = iCount2 + 1

                            End If

                        Loop

                        lblExportProg.Text = "Done."
                        lblExportProg.Refresh()

                        s3GBCode.cMsgBoxOK("Ok", iCount.ToString & " records Exported. " & iCount2.ToString & " file(s) created.", "Export Complete", False, False)
                    Catch ex As Exception
                        s3GBCode.cMsgBoxOK("Ok", "An Error occurred during the Export. Not all of the information was Exported.", "Export Error", False, False)
                    End Try

                End If

            Else

                s3GBCode.cMsgBoxOK("Ok", "No Records were found that matched your Export Options.", "Export Aborted", False, False)

            End If

            ' Closing the reader frees the shared OleDb connection for later commands.
            dtrSelect.Close()

            If bErrors = True Then                          ' FILE OPEN PROBLEM
                s3GBCode.cMsgBoxOK("Ok", "Could not Open the File. It may already be in Use.", "File Error", False, False)
            End If

            ' FileClose has its own Try because the file may never have been opened, as when no
            ' records matched or the open failed.
            Try                                             'CLOSE FILEPTR
                FileSystem.FileClose(1)
            Catch ex As Exception
            End Try

            Cursor.Current = Cursors.Default                'RESET MOUSE            
            btnExport.Enabled = True

        End If

    End Sub

    ' SQL USED BY THE EXPORT TO SELECT THE DATA THAT GOES INTO THE CSV FILE (AVAILABLE RANGES ONLY)
    Private Function GetSQL(ByVal myWhere As String) As String
        ' The join chain reaches descriptions, types, KBB types, range costings, ranges, range
        ' levels, supplier links, supplier rows and suppliers from s3STOCKMASTER through outer
        ' joins, so one item can produce a line per costing and supplier combination. myWhere must
        ' be a complete condition, since it is joined with AND directly.
        Dim mySel As String = ""
        mySel += "SELECT s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, s3STOCKDESCRIPTION.sDESCRIPTION, s3STOCKTYPES.sTYPECODE, "
        mySel += "s3STOCKDESCRIPTION.sPUBLISH, s3STOCKDESCRIPTION.sMADEIN, s3STOCKDESCRIPTION.sTAGGED, s3STOCKDESCRIPTION.sINGUIDE, "
        mySel += "s3KBBTYPE.sKBBTYPECODE, s3STOCKRANGECOSTING.sLISTPRICE, s3RANGES.rRANGENAME, s3STOCKSUPPLIERS.sRETAILCOST, "
        mySel += "s3STOCKSUPPLIERS.sCOMMCOST, s3SUPPLIERS.sCOMPANYNAME, s3SUPPLIERS.sCODE, s3STOCKSUPPS.sDEFAULT, s3STOCKSUPPLIERS.sMINORDQTY, "
        mySel += "s3STOCKSUPPLIERS.sPACKSIZE, s3STOCKSUPPLIERS.sREQQTY, s3STOCKSUPPLIERS.sLEADTIME, s3STOCKRANGELEVELS.sMAX, s3STOCKRANGELEVELS.sMIN, "
        mySel += "s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.sSUPPDESC, ISNULL(s3STOCKDESCRIPTION.sUSEEXPIRY,'False') AS bEXP, s3STOCKDESCRIPTION.sEXPIRYDATE, "
        mySel += "ISNULL(s3STOCKDESCRIPTION.sUSEACT,'False') AS bPUB, s3STOCKDESCRIPTION.sACTIVATEDATE "
        mySel += "FROM s3SUPPLIERS RIGHT OUTER JOIN "
        mySel += "s3STOCKRANGELEVELS RIGHT OUTER JOIN "
        mySel += "s3STOCKSUPPS LEFT OUTER JOIN "
        mySel += "s3STOCKSUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID RIGHT OUTER JOIN "
        mySel += "s3STOCKRANGECOSTING ON s3STOCKSUPPS.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID AND "
        mySel += "s3STOCKSUPPS.sRANGEID = s3STOCKRANGECOSTING.sRANGEID AND s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID ON "
        mySel += "s3STOCKRANGELEVELS.sRANGEID = s3STOCKRANGECOSTING.sRANGEID AND s3STOCKRANGELEVELS.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID ON "
        mySel += "s3SUPPLIERS.SYSID = s3STOCKSUPPLIERS.sSUPPLIERID RIGHT OUTER JOIN "
        mySel += "s3STOCKTYPES RIGHT OUTER JOIN "
        mySel += "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE ON "
        mySel += "s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
        mySel += "s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID RIGHT OUTER JOIN "
        mySel += "s3KBBTYPE RIGHT OUTER JOIN "
        mySel += "s3STOCKMASTER ON s3KBBTYPE.SYSID = s3STOCKMASTER.sKBBTYPE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKMASTER.SYSID "
        ' ISNULL reads a missing availability as False, so lines whose range is absent or not
        ' marked available are dropped.
        mySel += "WHERE  " & myWhere & " AND (ISNULL(s3RANGES.rAVAILABLE, 'False') = 'True') "
        mySel += "ORDER BY s3STOCKDESCRIPTION.sOURCODE, s3RANGES.rRANGENAME"
        Return mySel
    End Function

    ''' <summary>
    ''' Refreshes an existing item from a grid row: master KBB type and modified user, date and
    ''' time, description fields and flags, expiry and activate dates, the range's list price and
    ''' its range levels, adding a levels row when none exists. One command is reused, so its
    ''' parameters are cleared before each later placeholder statement.
    ''' </summary>
    Private Sub UpdateStock(ByVal sCode As String, ByVal sDesc As String, ByVal slDesc As String, ByVal myRow As DataGridViewRow _
    , ByVal iStockID As Long, ByVal myRange As String)                    ' UPDATE STOCK CODE
        Dim mySQL As String = ""                  ' DECLARE SQL
        Dim myCom As OleDbCommand                 ' DECLARE COMMAND
        Dim myDateNow, myTimeNow As String        ' DECLARE STRING FOR SETTING CORRECTLY FORMATTED DATE/TIME FOR USER
        myCom = New OleDbCommand                 ' INSTANTIATE COMMAND

        Dim sSysID As String = s3GBCode.GetNewSeed(myDad).ToString           ' GET NEW PK
        Dim iUserID As Long = myDad.UserId                                ' GET USER LOGED IN

        ' Range key as text for the WHERE clauses below; ValidSuppRange has already required the
        ' name to exist.
        Dim iRangeID As String = s3GBCode.GetID("SYSID", "s3RANGES", "rRANGENAME='" & myRange & "'", myDad).ToString

        myDateNow = Format(Now, "MM/dd/yyyy")                               ' GET CURRENT DATE
        myTimeNow = Format(Now, "HH:mm:ss")                                 ' GET CURRENT TIME

        mySQL = "UPDATE s3STOCKMASTER SET "
        ' ADDKBBTYPE only looks up the KBB type, giving 0 for an unknown code.
        mySQL += "sKBBTYPE=" & ADDKBBTYPE(myRow.Cells(8).Value.ToString).ToString & ","              ' KBBTYPE COLUMN  
        mySQL += "sUSERMOD=" & iUserID.ToString & ","              ' USER MODIFIED 
        mySQL += "sDATEMOD='" & myDateNow & "',"                    ' DATE MODIFIED	
        mySQL += "sTIMEMOD='" & myTimeNow & "'"            ' TIME MODIFIED
        mySQL += " WHERE SYSID=" & iStockID.ToString

        myCom.Connection = myDad.myOleConnection                            ' SETS CONNECTION
        myCom.CommandText = mySQL                                           ' SETS SQL FOR COMMAND
        myCom.ExecuteScalar()                                               ' EXECUTE COMMAND

        Dim myDate As Date = Nothing                                        ' UPDATE STOCK DESCRIPTION
        Dim sExpDate As String = "NULL"
        Dim sPubDate As String = "NULL"

        mySQL = "UPDATE s3STOCKDESCRIPTION SET "
        mySQL += "sDESCRIPTION='" & slDesc & "',"              ' LONGDESC COLUMN 
        mySQL += "sSHORTDESC='" & sDesc & "',"                   ' SHORTDESC COLUMN
        mySQL += "sSTockType=" & s3GBCode.GetID("SYSID", "s3STOCKTYPES", "sTYPECODE='" & Replace(myRow.Cells(3).Value.ToString, "'", "''") & "'", myDad).ToString & ","                  ' PRODTYPE COLUMN          
        mySQL += "sOURCODE='" & sCode & "',"                 ' CODE COLUMN
        mySQL += "sINGUIDE=?,"                     ' INGUIDE COLUMN
        mySQL += "sMADEIN=?,"                     ' MADEIN COLUMN
        mySQL += "sTAGGED=?,"              ' TAGGED COLUMN 
        mySQL += "sPUBLISH=?,"              ' PUBLISH COLUMN 
        mySQL += "sUSEEXPIRY=?,"
        mySQL += "sUSEACT=?"
        mySQL += " WHERE sSTOCKID=" & iStockID.ToString
        ' Cells 7, 5, 6, 4, 24, 26 bind to sINGUIDE, sMADEIN, sTAGGED, sPUBLISH, sUSEEXPIRY and
        ' sUSEACT in that order.
        AddCellParams(myCom, myRow, 7, 5, 6, 4, 24, 26)

        myCom.Connection = myDad.myOleConnection                        ' SETS CONNECTION
        myCom.CommandText = mySQL                                       ' SETS SQL FOR COMMAND
        myCom.ExecuteScalar()

        ' A blank ExpiryDate leaves sExpDate as the literal NULL, which UpdateData writes unquoted
        ' so the column is cleared; otherwise the cell converts to a Date, throwing on unreadable
        ' text, and is written as quoted month/day/year.
        If Trim(myRow.Cells(25).Value) <> "" Then                     ' GOT A DATE
            myDate = myRow.Cells(25).Value
            sExpDate = "'" & Format(myDate, "MM/dd/yyyy").ToString & "'"
        End If
        UpdateData("s3STOCKDESCRIPTION", "sEXPIRYDATE", sExpDate, "sSTOCKID=" & iStockID.ToString)

        ' Same rule for PublishDate, written to sACTIVATEDATE.
        If Trim(myRow.Cells(27).Value) <> "" Then                     ' GOT A DATE
            myDate = myRow.Cells(27).Value
            sPubDate = "'" & Format(myDate, "MM/dd/yyyy").ToString & "'"
        End If
        UpdateData("s3STOCKDESCRIPTION", "sACTIVATEDATE", sPubDate, "sSTOCKID=" & iStockID.ToString)

        ' UPDATE LIST PRICE FOR THE RANGE
        mySQL = "UPDATE s3STOCKRANGECOSTING SET "
        mySQL += "sLISTPRICE=?"
        ' Clear drops the six description parameters still on the command; left in place they
        ' would be sent with this single-placeholder statement.
        myCom.Parameters.Clear()
        AddCellParams(myCom, myRow, 9)
        mySQL += " WHERE sSTOCKID=" & iStockID.ToString & " AND sRANGEID=" & iRangeID

        myCom.Connection = myDad.myOleConnection                        ' SETS CONNECTION
        myCom.CommandText = mySQL                                       ' SETS SQL FOR COMMAND
        myCom.ExecuteScalar()

        ' UPDATE RANGE LEVELS IF CHANGED, IF NO RECORDS EXIST ADD IT
        If s3GBCode.CondRecordCount(myDad, "s3STOCKRANGELEVELS", "sSTOCKID=" & iStockID.ToString & " AND sRANGEID=" & iRangeID) < 1 Then
            AddRangeLevels(iStockID, iRangeID, myRow.Cells(21).Value.ToString, myRow.Cells(22).Value.ToString)
        Else
            mySQL = "UPDATE s3STOCKRANGELEVELS SET "
            mySQL += "sMAX=?,"
            mySQL += "sMIN=?"
            myCom.Parameters.Clear()
            AddCellParams(myCom, myRow, 21, 22)
            mySQL += " WHERE sSTOCKID=" & iStockID.ToString & " AND sRANGEID=" & iRangeID

            myCom.Connection = myDad.myOleConnection                            ' SETS CONNECTION
            myCom.CommandText = mySQL                                           ' SETS SQL FOR COMMAND
            myCom.ExecuteScalar()
        End If

    End Sub

    ''' <summary>
    ''' Runs a single-column UPDATE built from its arguments; mySetVal goes in as raw SQL, so text
    ''' must arrive already quoted, as UpdateStock does for dates, while NULL passes unquoted.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)    'UPDATE RECORDSET ACCORDING TO TABLE, FIELDS, UPDATE FIELDS AND LINK CRITERIA
        Dim mySQL As String = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere ' ASSIGN STRING FOR SQL QUERY
        Dim myCom As New OleDbCommand                 'INSTANTIATE COMMAND
        With myCom
            .CommandText = mySQL                        'SEND STRING TO QUERY
            .Connection = myDad.myOleConnection                    'SET CONNECTION FORM
            .ExecuteScalar()                            'EXECUTE COMMAND
        End With
    End Sub

    Private Sub cbSupplier_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cbSupplier.ButtonClick

    End Sub

    Private Sub cbSupplier_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cbSupplier.ButtonPressed

    End Sub

    Private Sub cbSupplier_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSupplier.Popup

    End Sub

    Private Sub cbSupplier_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSupplier.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Adds every supplier's company name, ordered by name, to cbSupplier; CheckExportOpts later
    ''' matches the chosen text against sCOMPANYNAME. A read error stops the fill without a message,
    ''' and the recordset is closed either way.
    ''' </summary>
    Private Sub PopSuppliers()          ' POPULATE SUPPLIER DROP DOWN WITH LIST OF SUPPLIERS
        Dim mySQL As String = "SELECT * from s3SUPPLIERS ORDER BY sCOMPANYNAME"    'SET QUERY SEARCH PARAMS
        Dim rsS As New ADODB.Recordset  'ASSIGN VAR AS THE DB ADODB.RECORDSET
        With rsS                        'WITH VAR
            .ActiveConnection = myDad.myConnection                 'SET DB CONNECTION
            .Open(mySQL)    'OPEN RECORD WITH SQL STRING & DB CONNECTION SETTINGS AS ABOVE
        End With

        Try
            While rsS.EOF = False                           ' LOOP UNTIL EOF
                cbSupplier.Properties.Items.Add(rsS.Fields("sCOMPANYNAME").Value.ToString)
                rsS.MoveNext()
            End While
        Catch ex As Exception
        End Try

        rsS.Close() 'CLOSE OPEN RECORDSET AS IT IS NOW POPULATED

    End Sub

    ''' <summary>
    ''' Copies the result list so the codes with problems can be pasted elsewhere.
    ''' </summary>
    Private Sub btnCopyList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyList.Click
        s3GBCode.CopyListViewToClipboard(Me.lvErrs)
    End Sub

    Private Sub btnCloseErrs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseErrs.Click
        pErrs.Visible = False
    End Sub

    ''' <summary>
    ''' Each filter's editor is enabled only while its tick box is ticked.
    ''' </summary>
    Private Sub ceProdType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceProdType.CheckedChanged
        beProdType.Enabled = ceProdType.Checked
    End Sub

    Private Sub ceSupplier_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceSupplier.CheckedChanged
        cbSupplier.Enabled = ceSupplier.Checked
    End Sub

    ''' <summary>
    ''' Opens a lookup over stock types; a non-zero result is kept in lblProdTypeID, while the
    ''' export code reads the type code from beProdType itself.
    ''' </summary>
    Private Sub beProdType_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles beProdType.ButtonClick        ' PRODUCT TYPE PICKER BTN PRESSED
        Dim iRes As Long = 0                                                ' DECLARE RES VAR

        iRes = s3GBCode.ShowLookupGrid(myDad, "SELECT SYSID AS ID, sTYPECODE AS Code,sTYPEDESC AS Description FROM s3STOCKTYPES ORDER BY sTYPECODE ASC", beProdType, "Code", "ID", True)
        If iRes <> 0 Then lblProdTypeID.Text = iRes

    End Sub

    ''' <summary>
    ''' Builds a ListView whose columns come from a comma-separated name list, runs a picker over it
    ''' and returns the chosen row's third column. For Code,Description,ID the columns are Code and
    ''' Description at width 40 and ID at width 15, the last part being added when the scan reaches
    ''' the final character.
    ''' </summary>
    Private Function ShowLookUp(ByVal mySQL As String, ByVal myColumns As String _
    , ByVal myControl As Control) As Long                  ' SHOW LOOKUP GRID WHEN CALLED
        Cursor.Current = Cursors.WaitCursor                 ' SET MOUSE POINTER TO "BUSY"

        Dim iCount As Short = 0                             ' COUNTER TO KEEP TRACK OF CHARS
        Dim myLSTV As ListView                               ' DBPICKER RESULT RECORDSET
        Dim myRes As Long = 0                               ' ID OF CHOSEN RECORD
        Dim mySQLStrPart As String = ""                     ' PART OF SQL STRING read from myColumns string

        myLSTV = New ListView                               ' ASSIGN NEW LISTVIEW

        ' Characters gather into mySQLStrPart until a comma closes each name.
        For iCount = 1 To Len(myColumns) Step 1
            If Mid(myColumns, iCount, 1) <> "," Then
                mySQLStrPart = mySQLStrPart & Mid(myColumns, iCount, 1)
            Else
                myLSTV.Columns.Add(mySQLStrPart, 40, HorizontalAlignment.Left)
                mySQLStrPart = ""
            End If
            ' NOW DO LAST PART OF QUERY AFTER END OF LEN
            If iCount = Len(myColumns) Then
                myLSTV.Columns.Add(mySQLStrPart, 15, HorizontalAlignment.Left)
            End If
        Next

        myLSTV = s3GBCode.DbPickerNoTick("Please Select an Item", myDad.myConnection, myLSTV, mySQL, False)        ' DO DBPICKER ON RECORDSET HANDLE
        Cursor.Current = Cursors.Default           ' RESET MOUSE POINTER TO STANDARD              

        If myLSTV.SelectedItems.Count > 0 Then                              ' IF AN ITEM IS CHOSEN ...
            myControl.Text = myLSTV.SelectedItems(0).SubItems(0).Text       ' SET BE TO MATCHING TERM
            ' Index 2 is the third column, so the ID must be the third name in myColumns; its text
            ' converts to Long implicitly.
            myRes = myLSTV.SelectedItems(0).SubItems(2).Text                ' SET VAR TO ID OF CHOSEN REC
        End If

        Return myRes            'RETURN PK AS LONG VARIABLE
    End Function

    Private Sub beProdType_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles beProdType.EditValueChanged

    End Sub

    Private Sub beProdType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles beProdType.KeyPress
        ' Keys for which AllowNumber returns True are marked handled and so never reach the box.
        If s3GBCode.AllowNumber(e.KeyChar) = True Then e.Handled = True
    End Sub

    ' - SHOW ON MOUSE OVER
    Private Sub btnAddProds_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddProds.MouseHover
        ' ShowHelp receives the form name and the hovered control's name and caption, read
        ' late-bound from sender.
        s3GBCode.ShowHelp(Me.Name, sender.name, myDad, sender.[text], Nothing)
    End Sub
    Private Sub btnChooseFile_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChooseFile.MouseHover
        s3GBCode.ShowHelp(Me.Name, sender.name, myDad, sender.[text], Nothing)
    End Sub
    Private Sub btnViewErrs_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewErrs.MouseHover
        s3GBCode.ShowHelp(Me.Name, sender.name, myDad, sender.[text], Nothing)
    End Sub
    Private Sub btnExport_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.MouseHover
        s3GBCode.ShowHelp(Me.Name, sender.name, myDad, sender.[text], Nothing)
    End Sub

    ''' <summary>
    ''' Shows, on a fixed sample path, the numbering the Export routine uses when it splits:
    ''' scanning back finds the dot before csv, not the one in the folder sdfsdf.asd, and the
    ''' message reads c:\asdas\asdasd\sdfsdf.asd\filename1.csv.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sFilename As String = "c:\asdas\asdasd\sdfsdf.asd\filename.csv"
        Dim myTextFile As String = ""
        Dim myBackSlashLoc As Int16 = 0
        For myBackSlashLoc = Len(sFilename) To 1 Step -1                                         ' RUN FROM END OF PATH BACK TO THE LAST DOT
            If Mid(sFilename, myBackSlashLoc, 1) = "." Then
                Exit For
            End If
        Next
        Dim iChar As Int16
        For iChar = 1 To Len(sFilename) Step 1                                  ' NOW SET THE STRING CORRECTLY
            If iChar <> myBackSlashLoc Then
                myTextFile += Mid(sFilename, iChar, 1)                         ' COPY PATH TO NEW FILE NAME
            Else
                myTextFile += "1."
            End If
        Next
        MsgBox(myTextFile)
    End Sub

    ''' <summary>
    ''' Reads a five-column CSV into dgvImp, asks for a save path and writes one INSERT INTO
    ''' s3ACCOUNTPERIODS statement per row, each followed by a GO line. The first value goes in
    ''' unquoted, the two text values quoted with commas turned to spaces, both dates as quoted
    ''' month/day/year. A conversion error stops writing at that row, but the file is still closed.
    ''' </summary>
    Private Sub PopDataGrid1(ByVal myFileName As String)                             ' READ ACCOUNT PERIODS CSV AND WRITE INSERT SCRIPT
        Cursor.Current = Cursors.WaitCursor                                         ' SET MOUSE POINTER TO "BUSY"
        tbFileName.Text = "Reading File. Please Wait..."

        Dim bRes As Boolean = False
        Dim bColOK As Boolean = False
        Dim sDesc As String
        Dim dStDate, dEdDate As Date
        Dim myRow As DataGridViewRow
        Dim sSQL As String = ""
        Dim sPath, sHdrStr As String
        sHdrStr = ""
        sDesc = ""

        Dim MyDialog As New SaveFileDialog

        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(myFileName)          ' SET FOR READING DELIMINATED FILE
            With MyReader
                .Delimiters = New String() {","}                                                ' DELIMITED BY COMMAS (CSV FILE)
                dgvImp.DataSource = Nothing                                                     ' CLEAR GRID
                dgvImp.Columns.Clear()                                                          ' CLEAR COLUMNS
                dgvImp.Columns.Add("ID", "ID")                                  ' ADD COLUMN HEADERS
                dgvImp.Columns.Add("Data1", "Data1")
                dgvImp.Columns.Add("Data2", "Data2")
                dgvImp.Columns.Add("Data3", "Data3")
                dgvImp.Columns.Add("Data4", "Data4")

                Do While Not .EndOfData And bColOK = False              ' CONDITIONS TO SATISFY (LOOPS ALL VALUES IN THE FILE)
                    dgvImp.Rows.Add(.ReadFields)                        ' READ EACH LINE INTO THE GRID
                Loop
            End With
        End Using                                                                       ' END DELIMTED FILE READING
        Cursor.Current = Cursors.Default                                                ' RESET MOUSE CURSOR

        MyDialog.Filter = "Comma Seperated Values|*.csv"
        MyDialog.Title = "Export File To"
        MyDialog.ShowDialog()
        sPath = MyDialog.FileName

        FileSystem.FileOpen(1, sPath, OpenMode.Output)

        Try
            For Each myRow In dgvImp.Rows

                sSQL = "INSERT INTO s3ACCOUNTPERIODS VALUES ("
                ' sHdrStr here holds the VALUES part of the statement, not a header.
                sHdrStr = myRow.Cells(0).Value + ","
                sHdrStr += "'" & s3GBCode.CheckString(myRow.Cells(1).Value).Replace(",", " ") & "',"
                sHdrStr += "'" & s3GBCode.CheckString(myRow.Cells(2).Value).Replace(",", " ") & "',"
                dStDate = myRow.Cells(3).Value
                dEdDate = myRow.Cells(4).Value

                sHdrStr += "'" & Format(dStDate, "MM/dd/yyyy") & "',"
                sHdrStr += "'" & Format(dEdDate, "MM/dd/yyyy") & "')" & vbCrLf
                ' GO on its own line separates each statement as a batch in the written script.
                sHdrStr += "GO"
                sDesc = sSQL + sHdrStr
                PrintLine(1, sDesc)

            Next
        Catch ex As Exception

        End Try

        FileSystem.FileClose(1)

    End Sub
    ''' <summary>
    ''' Hover handler that ItterateControls attaches; it reads the control's Text late-bound and
    ''' falls back to Help when that is missing or empty.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim myText As String
        Try
            myText = sender.[text]
        Catch ex As Exception
            myText = "Help"
        End Try
        If myText = "" Then myText = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, myText, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first, so controls inside panels and split containers also get
    ''' DoHelp on MouseHover. The four buttons that already have their own MouseHover handlers get
    ''' DoHelp as well, so both run on hover.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim sCon As Control
        For Each sCon In ParentCont.Controls
            If sCon.Controls.Count > 0 Then                       ' IF CONTROL HAS SUB-CONTROLS
                ItterateControls(sCon)                          ' THEN DO THE SAME FOR IT
            End If
            Try
                AddHandler sCon.MouseHover, AddressOf DoHelp            ' ADD HELP ROUTINE TO HANDLE PUSHING TO STATUS BAR
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Attaches the hover help to every control on the form once, when the form loads.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)                                                        ' HELP / AUTHOR SETTING ROUTINE        
    End Sub

End Class
