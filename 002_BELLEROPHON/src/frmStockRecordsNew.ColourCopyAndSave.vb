' Copies or removes ticked colours across many stock products and saves the current record's stock
' code and short description. Products are chosen either by product or material type filters or by
' the rows of a loaded file. CopyColoursCheck turns the ticked type descriptions into quoted code
' lists and passes them to CopyColoursToProds, which queries the matching products and adds or
' deletes each ticked colour per product. CopyColoursByFile confirms and then calls
' AddColoursByFile for the file path. Both paths depend on the colours popup grid being filtered
' to ticked rows while they read it, and both use AddColourInfoToProd and DeleteColourInfoFromProd
' for the row-level writes.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class frmStockRecordsNew
    Inherits System.Windows.Forms.Form


#Region "Copy Colours to Other Products Code"

    ''' <summary>
    ''' bTestOnly only collects the codes that would be affected and writes nothing, while bDelProds
    ''' chooses removal over copying; the resulting comma-separated code list goes to the clipboard.
    ''' </summary>
    Private Sub CopyColoursCheck(ByVal bTestOnly As Boolean, ByVal bDelProds As Boolean)
        Dim bValidError As Boolean = False
        Dim sValidMessage As String = ""
        Dim myCount As Integer = 0
        Dim bItemChecked As Boolean = False
        Dim bItemFound As Boolean = False
        Dim myList As New Collection
        Dim sCopyProdType As String = ""
        Dim sCopyTypes As String = ""
        Dim sCopyMadeinOpt As String = ""
        Dim sCopyFeedBack As String
        Dim sCopySubTypes As String = ""

        ' bValidError is still False at this point, so only the Case False branch runs and
        ' validation messages are shown by the check further down.
        Select Case bValidError
            Case False
                ' Any value other than "Type" is treated as material type mode, and both modes
                ' read their ticks from repForRangesProdType2.
                If rdGroupForRanges.EditValue = "Type" Then
                    sCopyProdType = "PRODTYPE"
                    For intCount As Integer = 0 To repForRangesProdType2.Items.Count - 1
                        If repForRangesProdType2.Items(intCount).CheckState = CheckState.Checked Then
                            bItemChecked = True
                            ' The list holds the descriptions shown in the control; they are
                            ' turned into type codes by a lookup below.
                            myList.Add(repForRangesProdType2.Items(intCount).Value.ToString)
                        End If
                    Next
                    If bItemChecked = False Then
                        bValidError = True
                        sValidMessage = "You must tick at least 1 product type."
                    Else
                        For a As Integer = 1 To myList.Count
                            ' Each description is looked up to its sTYPECODE and wrapped in quotes
                            ' with a trailing comma, so ticked types with codes A and B build
                            ' "'A','B',".
                            sCopyTypes &= "'" & CheckString(GetText("sTYPECODE", "s3STOCKTYPES", "sTYPEDESC='" & CheckString(myList(a).ToString) & "'", myDad)) & "',"
                        Next
                        ' This runs only when at least one item was ticked, so the string is never
                        ' empty when the trailing comma is cut, leaving "'A','B'".
                        sCopyTypes = Mid(sCopyTypes, 1, Len(sCopyTypes) - 1)
                    End If

                    'ge subtypes
                    For intCount As Integer = 0 To repForRangesProdType1.Items.Count - 1
                        If repForRangesProdType1.Items(intCount).CheckState = CheckState.Checked Then
                            ' Subtypes are optional, and each ticked subtype description is looked
                            ' up to its sCODE in the same quoted form.
                            sCopySubTypes &= "'" & CheckString(GetText("sCODE", "agSTOCKSUBTYPES", "sDESC='" & CheckString(repForRangesProdType1.Items(intCount).Value) & "'", myDad)) & "',"
                        End If
                    Next
                    ' An empty subtype list means CopyColoursToProds adds no subtype condition to
                    ' its query.
                    If sCopySubTypes <> "" Then sCopySubTypes = Mid(sCopySubTypes, 1, Len(sCopySubTypes) - 1)
                Else
                    sCopyProdType = "MATTYPE"
                    For intCount As Integer = 0 To repForRangesProdType2.Items.Count - 1
                        If repForRangesProdType2.Items(intCount).CheckState = CheckState.Checked Then
                            bItemChecked = True
                            myList.Add(repForRangesProdType2.Items(intCount).Value)
                        End If
                    Next

                    ' Checks myList.Count instead of bItemChecked, which gives the same result
                    ' because both change only when an item is ticked.
                    If myList.Count = 0 Then
                        bValidError = True
                        sValidMessage = "You must tick at least 1 material type."
                    Else
                        'Build The Mat Type NO's
                        For a As Integer = 1 To myList.Count
                            ' Material descriptions are looked up to their sTYPE value and quoted
                            ' the same way as product type codes.
                            sCopyTypes &= "'" & CheckString(GetText("sTYPE", "s3MATERIALTYPE", "sDESCRIPTION='" & CheckString(myList(a)) & "'", myDad)) & "',"
                        Next
                        sCopyTypes = Mid(sCopyTypes, 1, Len(sCopyTypes) - 1)
                    End If
                End If
            Case Else
                cMsgBoxOK("Ok", sValidMessage, "Information", False, False)
        End Select

        If bValidError = True Then
            cMsgBoxOK("Ok", sValidMessage, "Information", False, False)
            Exit Sub
        End If

        Select Case bValidError
            Case False
                ' If EditValue is none of the three options, sCopyMadeinOpt stays empty and
                ' CopyColoursToProds then adds no made-in condition, the same as Both.
                Select Case rdGroupForRangesType.EditValue
                    Case "Made"
                        sCopyMadeinOpt = "MADEIN"
                    Case "Bought"
                        sCopyMadeinOpt = "BOUGHTIN"
                    Case "Both"
                        sCopyMadeinOpt = "BOTH"
                End Select
        End Select

        sCopyFeedBack = ""

        If bTestOnly = True Then
            sCopyFeedBack = CopyColoursToProds(sCopyProdType, sCopyTypes, bTestOnly, sCopyMadeinOpt, False, sCopySubTypes)
            ' The empty check is needed because Clipboard.SetText throws on an empty string.
            If sCopyFeedBack = "" Then
            Else
                Clipboard.SetText(sCopyFeedBack)
            End If
        Else
            If bDelProds = True Then

                ' A return value of 1 is treated as the Yes answer.
                If cMsgBox("Yes", "No", "Delete the ticked colours from all products based on the options selected?", "Please Confirm", False, False) = 1 Then
                    sCopyFeedBack = CopyColoursToProds(sCopyProdType, sCopyTypes, bTestOnly, sCopyMadeinOpt, True, sCopySubTypes)
                    If sCopyFeedBack = "" Then
                    Else
                        Clipboard.SetText(sCopyFeedBack)
                    End If

                    ' Refreshes the colours form for the current record so it shows the changed
                    ' colour set.
                    frmColours.updatePage(recordID)
                    ' This message is shown even when no product changed and nothing was copied to
                    ' the clipboard.
                    Call cMsgBoxOK("Ok", "The colours were removed. A list of the stock codes effected has been copied to your clipboard.", "Information", False, False)
                End If
            Else
                If cMsgBox("Yes", "No", "Copy the ticked colours and list prices to all products based on the options selected?", "Please Confirm", False, False) = 1 Then
                    sCopyFeedBack = CopyColoursToProds(sCopyProdType, sCopyTypes, bTestOnly, sCopyMadeinOpt, False, sCopySubTypes)
                    If sCopyFeedBack = "" Then
                    Else
                        Clipboard.SetText(sCopyFeedBack)
                    End If
                    frmColours.updatePage(recordID)
                    Call cMsgBoxOK("Ok", "The colours were copied. A list of the stock codes effected has been copied to your clipboard.", "Information", False, False)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns the affected sOURCODE values joined by commas with no trailing comma, or an empty
    ''' string. sCopyType picks the filter column, sTypes and sSubTypes are already quoted lists,
    ''' and sMadeinOpt is MADEIN, BOUGHTIN or BOTH.
    ''' </summary>
    Private Function CopyColoursToProds(ByVal sCopyType As String, ByVal sTypes As String, ByVal bTestOnly As Boolean, ByVal sMadeinOpt As String, ByVal bDelProds As Boolean, ByVal sSubTypes As String) As String
        Cursor.Current = Cursors.WaitCursor
        ' This filter on the ranges grid is left in place when the function returns, unlike the
        ' colours grid filter, which is cleared at the end.
        grdViewRangesPopup.ActiveFilterString = "Check = 'True'"

        Dim bErrors As Boolean
        Dim myCount As Integer
        Dim myCommand As System.Data.OleDb.OleDbCommand
        Dim myCopyProdStr As String

        Dim myReturnText As String = ""
        Dim myQuery As String = ""
        Dim myWhere As String = ""

        Dim myADORecordSet As ADODB.Recordset

        myADORecordSet = New ADODB.Recordset
        myCommand = New System.Data.OleDb.OleDbCommand
        bErrors = False
        myCount = 0

        Dim sExtra As String = ""
        Dim sWhatMadein As String = ""
        myCopyProdStr = ""

        'Codes to products are loaded the same here
        If sCopyType = "PRODTYPE" Then
            ' sTypes is inserted as is, so "'A','B'" becomes IN ('A','B').
            myWhere = "(s3STOCKTYPES.sTYPECODE IN (" & sTypes & ")) "
            If sSubTypes <> "" Then
                myWhere &= " AND (agSTOCKSUBTYPES.sCODE IN (" & sSubTypes & ")) "
            End If
        End If

        ' CopyColoursCheck only ever passes PRODTYPE or MATTYPE, so myWhere always receives a
        ' condition before the optional AND parts are appended.
        If sCopyType = "MATTYPE" Then
            myWhere = "(s3MATERIALTYPE.sTYPE IN (" & sTypes & ")) "
        End If

        If Trim(rbRangeProdCode.EditValue) <> "" Then
            ' An optional part of the stock code to match anywhere in sOURCODE; single quotes are
            ' doubled so they stay inside the LIKE literal.
            sExtra = " AND (s3STOCKDESCRIPTION.sOURCODE LIKE '%" & Replace(CStr(rbRangeProdCode.EditValue), "'", "''") & "%')"
        End If

        'We have to work out for made in opt here
        Select Case sMadeinOpt
            Case "MADEIN"
                ' sMADEIN is compared with the strings 'True' and 'False'.
                sWhatMadein = " AND (s3STOCKDESCRIPTION.sMADEIN='True') "
            Case "BOUGHTIN"
                sWhatMadein = " AND (s3STOCKDESCRIPTION.sMADEIN='False') "
            Case "BOTH"
                sWhatMadein = ""
        End Select

        myQuery = "SELECT s3STOCKDESCRIPTION.sSTOCKID, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, s3MATERIALTYPE.sTYPE AS MATTYPE, "
        myQuery &= "s3STOCKTYPES.sTYPECODE AS PRODTYPE, s3STOCKDESCRIPTION.sPUBLISH, s3STOCKDESCRIPTION.sMADEIN, agSTOCKSUBTYPES.sCODE "
        ' Every stock description is kept; subtype and stock type are joined where present, and
        ' material type is reached through s3STOCKSTRUCTURE. A stock item with several structure
        ' rows therefore comes back once per structure row.
        myQuery &= "FROM agSTOCKSUBTYPES RIGHT OUTER JOIN "
        myQuery &= "s3STOCKDESCRIPTION ON agSTOCKSUBTYPES.SYSSTOCKSUBTYPES = s3STOCKDESCRIPTION.SYSSTOCKSUBTYPES LEFT OUTER JOIN "
        myQuery &= "s3MATERIALTYPE RIGHT OUTER JOIN "
        myQuery &= "s3STOCKSTRUCTURE ON s3MATERIALTYPE.SYSID = s3STOCKSTRUCTURE.sMATERIALTYPE ON "
        myQuery &= "s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN "
        myQuery &= "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID "

        myQuery &= "WHERE " & myWhere & sExtra & sWhatMadein

        Try
            ' A failed open is recorded in bErrors instead of throwing, and both the test and the
            ' live branches report it to the user.
            myADORecordSet.Open(myQuery, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Catch ex As Exception
            bErrors = True
        End Try

        If bTestOnly = False Then
            If bErrors = False Then
                ' A keyset cursor gives a real RecordCount, and the progress bar runs from 0 to
                ' count minus 1 with one step per product.
                If myADORecordSet.RecordCount > 0 Then
                    repForPbRangeCopy.Maximum = myADORecordSet.RecordCount - 1
                    repForPbRangeCopy.Minimum = 0
                    pbRangeCopy.EditValue = repForPbRangeCopy.Minimum
                    repForPbRangeCopy.Step = 1

                    While Not myADORecordSet.EOF
                        ' The filter is reapplied for every product so RowCount covers only the
                        ' ticked colours.
                        grdViewColoursPopup.ActiveFilterString = "Check = True"
                        For myCount = 0 To grdViewColoursPopup.RowCount - 1
                            'We need to get the colour ID before proceding
                            Dim myPopulateColour As String
                            Dim myPopulateColourID As Integer

                            myPopulateColour = grdViewColoursPopup.GetRowCellValue(myCount, "COLOUR")
                            ' The colour name is mapped to its S3COLOURS SYSID with quotes
                            ' doubled, and ids of zero or less are skipped.
                            myPopulateColourID = GetID("SYSID", "S3COLOURS", "CNAME = '" & Replace(myPopulateColour, "'", "''") & "'", myDad)

                            If myPopulateColourID > 0 Then
                                If bDelProds = False Then
                                    ' A colour is added only when the product does not already
                                    ' have it. A failure is swallowed here so the loop goes on to
                                    ' the next colour, because AddColourInfoToProd has already
                                    ' shown its own message.
                                    If CheckColourExists(myADORecordSet.Fields("sSTOCKID").Value.ToString, "" & myPopulateColourID & "") = False Then
                                        Try
                                            Call AddColourInfoToProd(myADORecordSet.Fields("sSTOCKID").Value.ToString, "" & myPopulateColourID & "")
                                            ' The code is appended once per colour added, so one
                                            ' product can appear several times in the returned
                                            ' list.
                                            myCopyProdStr &= myADORecordSet.Fields("sOURCODE").Value.ToString & ","
                                        Catch ex As Exception
                                        End Try
                                    End If
                                Else
                                    ' Deletion is not checked against existing rows, so the code
                                    ' is listed for every ticked colour whether or not the product
                                    ' had it.
                                    Call DeleteColourInfoFromProd(myADORecordSet.Fields("sSTOCKID").Value.ToString, "" & myPopulateColourID & "")
                                    myCopyProdStr &= myADORecordSet.Fields("sOURCODE").Value.ToString & ","
                                End If
                            End If
                        Next
                        pbRangeCopy.EditValue += repForPbRangeCopy.Step
                        pbRangeCopy.Refresh()
                        myADORecordSet.MoveNext()
                    End While
                End If
            Else
                Call cMsgBoxOK("Ok", "The options you have specified would not run correctly and would produce errors. Please check and amend.", "Information", False, False)
            End If
        Else

            If bErrors = True Then
                Call cMsgBoxOK("Ok", "The options you have specified would not run correctly and would produce errors. Please check and amend.", "Information", False, False)
            Else
                ' In test mode the matching codes are only collected, and no colour rows are
                ' touched.
                While Not myADORecordSet.EOF
                    myCopyProdStr &= myADORecordSet.Fields("sOURCODE").Value.ToString & ","
                    myADORecordSet.MoveNext()
                End While
                ' RecordCount is still valid after the cursor has reached EOF, so it reports the
                ' number of matched rows.
                Call cMsgBoxOK("Ok", "The options you have specified would affect " & myADORecordSet.RecordCount.ToString & " products. The stock items that would be affected have been copied to your clipboard.", "Information", False, False)
            End If
        End If

        Try
            ' Errors on closing are ignored, for example when the open failed earlier.
            myADORecordSet.Close()
        Catch ex As Exception

        End Try
        If myCopyProdStr <> "" Then
            ' Removes the single trailing comma left by the loops.
            myCopyProdStr = myCopyProdStr.Substring(0, myCopyProdStr.Length - 1)
        End If
        grdViewColoursPopup.ActiveFilterString = ""
        Cursor.Current = Cursors.Default

        Return myCopyProdStr

    End Function
    ''' <summary>
    ''' Links a colour to a stock item and creates its stock level row, using two separate seeds
    ''' from GetNewSeed. Both ids are placed in the SQL unquoted, so they must be numeric strings.
    ''' On failure it shows a message and rethrows so callers can record the failure.
    ''' </summary>
    Private Sub AddColourInfoToProd(ByVal myStockID As String, ByVal myColourID As String)
        Dim myNewSQL As String = ""
        Dim myCommand As New System.Data.OleDb.OleDbCommand
        Dim myNewID As Long = GetNewSeed(myDad)

        Try
            myNewSQL = "INSERT INTO s3STOCKCOLOURS (SYSID,sCOLOURID,sSTOCKID,sCOST,sCOSTTYPE) VALUES ("
            myNewSQL &= myNewID.ToString & ","
            myNewSQL &= myColourID & ","
            myNewSQL &= myStockID & ",0,NULL)"

            myCommand.Connection = myDad.myOleConnection
            myCommand.CommandText = myNewSQL

            myCommand.ExecuteScalar()
            ' The level row uses the location returned by ReturnOne for SYSID>1 and a maximum
            ' level of 250, with the minimum, allocated, current, on order and unallocated values
            ' all set to 0.
            InsertData("s3STOCKLEVELS", "SYSID,sCOLOURID,sSTOCKID,sLOCATION,sMAXLEVEL,sMINLEVEL,sALLOCATED, sCURRENT,sONORDER,sUNALLOCATED", GetNewSeed(myDad).ToString & "," & myColourID & "," & myStockID.ToString & "," & ReturnOne("s3STOCKLOCATIONS", "SYSID", "SYSID>1").ToString & ",250,0,0,0,0,0", myDad)

        Catch ex As Exception
            Call cMsgBoxOK("Ok", "Error adding colour.", "Error", False, False)
            Throw
        End Try
    End Sub

#End Region

#Region " Productss By File Imports Code "


    ''' <summary>
    ''' Walks every row of the loaded file grid and applies every row currently visible in
    ''' grdViewColoursPopup. It relies on CopyColoursByFile having filtered that grid to ticked
    ''' colours, and it writes a result into each file row's Status cell.
    ''' </summary>
    Private Sub AddColoursByFile(ByVal bDelColours As Boolean)
        Cursor.Current = Cursors.WaitCursor

        Dim myPer As Integer = 0
        Dim mycount As Integer = 0
        Dim myRangeName As String = ""
        repForPbRangeCopy.Maximum = repForRangesCopyByFileGrid.View.RowCount - 1
        repForPbRangeCopy.Minimum = 0
        pbRangeCopy.EditValue = repForPbRangeCopy.Minimum
        repForPbRangeCopy.Step = 1

        For mycount = 0 To repForRangesCopyByFileGrid.View.RowCount - 1
            Dim myColour As String
            Dim myColourID As Integer = 0

            pbRangeCopy.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            ' The bar is stepped before the row is processed, so it reaches its maximum as the
            ' last row starts.
            pbRangeCopy.EditValue += repForPbRangeCopy.Step
            pbRangeCopy.Refresh()

            ' Moves the grid focus to the row being processed so the user can follow progress.
            repForRangesCopyByFileGrid.View.FocusedRowHandle = mycount

            Dim strProdShortCode As String = s3GBCode.CheckString(repForRangesCopyByFileGrid.View.GetRowCellValue(mycount, "Code"))
            Dim myProdID As Long = GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & strProdShortCode & "'", myDad)
            ' For a Long, Nothing is 0, so a lookup that returns 0 is reported as Code Not Found.
            If Not myProdID = Nothing Then
                For ChildCount As Integer = 0 To grdViewColoursPopup.RowCount - 1

                    Dim theRow As DataRow = grdViewColoursPopup.GetDataRow(ChildCount)
                    ' Unlike CopyColoursToProds, the colour id is used without checking that it is
                    ' greater than zero.
                    myColourID = GetID("SYSID", "s3COLOURS", " CNAME= '" & Replace(theRow("COLOUR").ToString, "'", "''") & "'", myDad)

                    If bDelColours = False Then
                        ' Colours the product already has are skipped and leave the Status cell
                        ' unchanged.
                        If Not CheckColourExists(myProdID.ToString, "" & myColourID & "") Then
                            Dim myPrice As String = GetText("sSHORTDESC", "s3STOCKDESCRIPTION", "sSTOCKID=" & myProdID.ToString, myDad)
                            Dim myMadein As Boolean = GetBool("sMADEIN", "s3STOCKDESCRIPTION", "sSTOCKID=" & myProdID.ToString, myDad)
                            Try

                                myColour = FixNull(theRow(1))
                                If myColour = "" Then myColour = "0"
                                AddColourInfoToProd(myProdID.ToString, myColourID.ToString)
                                ' Status is rewritten for each colour, so the cell shows the
                                ' result of the last colour that was processed.
                                repForRangesCopyByFileGrid.View.SetRowCellValue(mycount, "Status", "Ranges Added.")
                            Catch ex As Exception
                                repForRangesCopyByFileGrid.View.SetRowCellValue(mycount, "Status", "Copy Error.")
                            End Try
                        Else
                        End If
                    Else
                        Try

                            ' Errors inside DeleteColourInfoFromProd and DELETEData are caught and
                            ' shown there, so this row usually reads Ranges Removed.
                            DeleteColourInfoFromProd(myProdID.ToString, myColourID.ToString)
                            repForRangesCopyByFileGrid.View.SetRowCellValue(mycount, "Status", "Ranges Removed.")
                        Catch ex As Exception
                            repForRangesCopyByFileGrid.View.SetRowCellValue(mycount, "Status", "Remove Error.")
                        End Try

                    End If

                Next
            Else
                repForRangesCopyByFileGrid.View.SetRowCellValue(mycount, "Status", "Code Not Found.")
            End If
        Next
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' ExecuteScalar returns Nothing when no row matches, and VB compares Nothing with 0 as equal,
    ''' so no match gives False. A row whose SYSID is 0 would also read as absent.
    ''' </summary>
    Private Function CheckColourExists(ByVal myStockID As String, ByVal myColourID As String) As Boolean
        Dim bAddColourExists As Boolean = False
        Dim myCommand As New System.Data.OleDb.OleDbCommand
        Dim mySQL As String = ""
        mySQL = "SELECT SYSID FROM s3STOCKCOLOURS WHERE sSTOCKID=" & myStockID & " AND sCOLOURID=" & myColourID
        myCommand.Connection = myDad.myOleConnection
        myCommand.CommandText = mySQL
        If myCommand.ExecuteScalar <> 0 Then
            bAddColourExists = True
        End If
        Return bAddColourExists
    End Function

    ''' <summary>
    ''' Removes the colour link, the stock level row and the location level rows for one stock and
    ''' colour pair, which undoes what AddColourInfoToProd wrote and more.
    ''' </summary>
    Private Sub DeleteColourInfoFromProd(ByVal myStockID As String, ByVal myColourID As String)

        Try

            DELETEData("s3STOCKCOLOURS", "sSTOCKID=" & myStockID & " AND sCOLOURID=" & myColourID)
            DELETEData("s3STOCKLEVELS", "sSTOCKID=" & myStockID & " AND sCOLOURID=" & myColourID)
            DELETEData("s3STOCKLOCLEVEL", "sSTOCKID=" & myStockID & " AND sCOLOURID=" & myColourID)

        Catch ex As Exception
            Call cMsgBoxOK("Ok", "Error removing colour.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Runs a DELETE built from the table name and condition, then clicks btnUpdate. A colour
    ''' removal therefore clicks it three times, once per table.
    ''' </summary>
    Private Sub DELETEData(ByVal sTable As String, ByVal sWhere As String)
        Dim myDelCmd As New System.Data.OleDb.OleDbCommand
        myDelCmd.CommandText = "DELETE FROM " & sTable & " WHERE " & sWhere
        myDelCmd.Connection = myDad.myOleConnection
        Try
            myDelCmd.ExecuteScalar()
            btnUpdate.PerformClick()
        Catch ex As Exception
            ' The full exception text is shown, and the command is still disposed afterwards.
            Call cMsgBox("OK", "Cancel", ex.ToString, "Problem in Delete x327324563", False, False)
        End Try
        myDelCmd.Dispose()
    End Sub
    ''' <summary>
    ''' Validates that at least one colour is ticked, confirms with the user, then calls
    ''' AddColoursByFile in add or delete mode. The ticked-only filter is set before RowCount is
    ''' read and is cleared on every path.
    ''' </summary>
    Private Sub CopyColoursByFile(ByVal bDelProds As Boolean)
        Dim bIsAnError As Boolean
        Dim bIsValid As Boolean
        Dim myCount As Integer = 0
        Dim mymessage As String = ""

        bIsAnError = False : bIsValid = False

        grdViewColoursPopup.ActiveFilterString = "Check = True"
        If grdViewColoursPopup.RowCount > 0 Then
            bIsValid = True
        End If

        If bIsValid = False Then
            bIsAnError = True
            mymessage = "You must tick at least 1 colour."
        End If

        If bIsAnError = False Then
            Dim bresult As Boolean
            If bDelProds = False Then
                bresult = cMsgBox("Yes", "No", "Copy the ticked colours to all products based on the file loaded?", "Please Confirm", False, False) = 1

                If bresult = True Then
                    Call AddColoursByFile(False)
                End If
            Else
                bresult = cMsgBox("Yes", "No", "Delete the ticked colours from all products based on the file loaded?", "Please Confirm", False, False) = 1

                If bresult = True Then
                    Call AddColoursByFile(True)
                End If

            End If
        Else
            Call cMsgBoxOK("Ok", mymessage, "Information", False, False)
        End If

        grdViewColoursPopup.ActiveFilterString = ""
    End Sub


#End Region

#Region " AutoCode"

    Public Function CheckItemCode(ByVal sCode As String) As Boolean
        ' Quotes are doubled so a code containing an apostrophe still matches.
        Dim myCMDText As String = "SELECT SYSID FROM s3STOCKDESCRIPTION WHERE sOURCODE='" & Replace(sCode, "'", "''") & "'"
        Dim myCommand As New System.Data.OleDb.OleDbCommand
        myCommand.CommandText = myCMDText
        myCommand.Connection = myDad.myOleConnection
        ' ExecuteScalar yields Nothing when no stock item has the code, which gives False; any
        ' match gives True.
        Dim myId As Object = myCommand.ExecuteScalar
        'if return is Nothing then code doesnt exist
        If myId = Nothing Then
            Return False
        Else
            Return True
        End If
    End Function


#End Region

#Region " Sql Functions "

    ''' <summary>
    ''' Returns the value of myField from the first row of MySQL, or Nothing when there are no rows,
    ''' because MoveFirst then throws and the error is caught. Errors raised while opening the
    ''' recordset are not caught here.
    ''' </summary>
    Public Function GetDATA(ByVal myField As String, ByVal MySQL As String) As Object

        Dim mySQLADO As New ADODB.Recordset
        Dim myReturn As Object = Nothing
        mySQLADO.Open(MySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Try
            mySQLADO.MoveFirst()
            myReturn = mySQLADO.Fields(myField).Value
        Catch ex As Exception

        End Try
        mySQLADO.Close()

        Return myReturn
    End Function

#End Region


    Private Sub txtStockCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStockCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            updatePrompt(True, "main")
            ' Marks the code as edited so saveChanges runs the duplicate check and updates the
            ' search grid.
            bCodeChanged = True
        End If
    End Sub

    Private Sub txtSDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSDesc.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the description prompts as well but leaves bCodeChanged untouched, so only
            ' the description is saved.
            updatePrompt(True, "main")
        End If
    End Sub

    ''' <summary>
    ''' The rows updated are picked by the form field recordID; the stockID argument is not read.
    ''' </summary>
    Public Sub saveChanges(ByVal stockID As Int32)
        'custom update properties here
        Dim updateCmd As New System.Data.OleDb.OleDbCommand
        Dim updateSQL As String
        updateCmd.Connection = myDad.myOleConnection
        ' A blank stock code blocks any save.
        If Not CheckString(txtStockCode.Text) = "" Then


            If bCodeChanged = True Then

                ' The new code is saved together with the description only if
                ' frmDetails.CheckCodeExists returns False for it.
                If frmDetails.CheckCodeExists(CheckString(txtStockCode.Text), recordID) = False Then
                    updateCmd.CommandText = "UPDATE S3STOCKDESCRIPTION SET SSHORTDESC = '" & CheckString(txtSDesc.Text) & "', SOURCODE = '" & CheckString(txtStockCode.Text) & "' WHERE SSTOCKID = " & recordID

                    Try
                        updateCmd.ExecuteScalar()
                        If bCodeChanged = True Then
                            ' The flag is cleared only after a successful update, so a failed save
                            ' runs the duplicate check again next time. The first column of the
                            ' focused search row is then set to the new code.
                            bCodeChanged = False
                            Dim theRow As DataRow = grdViewStockSearch.GetDataRow(grdViewStockSearch.FocusedRowHandle)
                            If theRow IsNot Nothing Then theRow(0) = txtStockCode.Text
                        End If
                    Catch ex As Exception
                        cMsgBoxOK("OK", "The changes could not be saved.", "Error", True, True)

                    End Try
                Else
                    cMsgBoxOK("OK", "There is already a stock item with that code.", "Error", True, True)
                End If

            Else
                ' When the code is unchanged only the short description is written.
                updateSQL = "UPDATE S3STOCKDESCRIPTION SET SSHORTDESC = '" & CheckString(txtSDesc.Text) & "' WHERE SSTOCKID = " & recordID
                updateCmd.CommandText = updateSQL
                Try
                    updateCmd.ExecuteScalar()
                Catch ex As Exception
                    cMsgBoxOK("OK", "The changes could not be saved.", "Error", True, True)

                End Try
            End If

        Else
            cMsgBoxOK("OK", "You haven't entered a stock code for the item.", "Error", True, True)
        End If
    End Sub


End Class
