' Drives the range and colour copy tools on the stock record form: it fills type filter lists from
' lookup tables, picks ranges for the current stock record, loads a CSV of stock codes into a
' grid, and copies or removes ticked ranges across many products. The Copy and Remove buttons
' choose their path from which ribbon group is visible on the selected page, so the Filter By or
' By File button must run first to set that visibility. The filter path (CopyRangesCheck) reads
' the check lists filled by popTypesCombos. The file path (CopyRangesByFile, then AddRangesByFile)
' needs PopDataGrid1 to have filled the codes grid first. Both paths share recordID and the
' pbRangeCopy progress bar, which is shown while work runs and hidden afterwards.
Imports ADODB
Imports DevExpress.XtraBars

Partial Public Class frmStockRecordsNew
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' ind indexes repForRangesFilterType's items. "Type" enables list 1 and fills it with stock
    ''' sub types, and fills list 2 with stock types. "Material" disables list 1 and fills only list
    ''' 2, with material types. Any other value only clears the two edit values.
    ''' </summary>
    Public Sub popTypesCombos(ByVal ind As Integer)

        'check for which drop down
        cmbRangesProdType1.EditValue = ""
        ' Both edit values are cleared before the lists are rebuilt, so no selected text is left
        ' pointing at items that are about to be removed.
        cmbRangesProdType2.EditValue = ""
        If repForRangesFilterType.Items(ind).Value.ToString = "Type" Then
            cmbRangesProdType2.Caption = "Stock Type"
            cmbRangesProdType1.Enabled = True

            Me.repForRangesProdType1.Items.Clear()
            Me.repForRangesProdType2.Items.Clear()

            Dim strSQL As String = ""
            ' A single recordset serves both queries. Closing it at the end of each Try lets the
            ' next block open it again, because ADO will not open a recordset that is already
            ' open.
            Dim myRS As New ADODB.Recordset

            'populate the sub types
            Try
                strSQL = "SELECT sDESC FROM agSTOCKSUBTYPES ORDER BY sDESC ASC"
                ' A keyset cursor is used so that RecordCount gives a real count. A forward-only
                ' cursor would report -1, and the list would stay empty.
                myRS.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
                If myRS.RecordCount > 0 Then
                    myRS.MoveFirst()
                    Do While Not myRS.EOF
                        ' Items start unchecked. CopyRangesCheck later reads their check states
                        ' and maps each ticked description back to its code.
                        Me.repForRangesProdType1.Items.Add(myRS.Fields("sDESC").Value, CheckState.Unchecked)
                        myRS.MoveNext()
                    Loop
                End If
                myRS.Close()
            Catch exError As Exception
                ' A failure here only shows a message. The product types query below still runs.
                cMsgBoxOK("Ok", "Error populating the sub types list.", "Error", False, False)
            End Try

            'populate the product types
            Try
                strSQL = "SELECT sTYPEDESC FROM s3STOCKTYPES ORDER BY sTYPEDESC ASC"
                myRS.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
                If myRS.RecordCount > 0 Then
                    myRS.MoveFirst()
                    Do While Not myRS.EOF
                        Me.repForRangesProdType2.Items.Add(myRS.Fields("sTYPEDESC").Value, CheckState.Unchecked)
                        myRS.MoveNext()
                    Loop
                End If
                myRS.Close()
            Catch exError As Exception
                cMsgBoxOK("Ok", "Error populating the product types list.", "Error", False, False)
            End Try

        ElseIf repForRangesFilterType.Items(ind).Value.ToString = "Material" Then

            ' In material mode list 1 is disabled but keeps whatever items it already had. Only
            ' list 2 is cleared and refilled.
            cmbRangesProdType1.Enabled = False
            cmbRangesProdType2.Caption = "Mat Type"


            Me.repForRangesProdType2.Items.Clear()

            Dim strSQL As String = ""
            Dim myRS As New ADODB.Recordset

            'populate the material types
            Try
                strSQL = "SELECT sDESCRIPTION FROM s3MATERIALTYPE ORDER BY sDESCRIPTION ASC"
                myRS.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
                If myRS.RecordCount > 0 Then
                    myRS.MoveFirst()
                    Do While Not myRS.EOF
                        Me.repForRangesProdType2.Items.Add(myRS.Fields("sDESCRIPTION").Value, CheckState.Unchecked)
                        myRS.MoveNext()
                    Loop
                End If
                myRS.Close()
            Catch exError As Exception
                cMsgBoxOK("Ok", "Error populating the material types list.", "Error", False, False)
            End Try


        End If


    End Sub

    Private Sub repForRangesFilterType_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles repForRangesFilterType.EditValueChanged

    End Sub



    Private Sub repForRangesCopyGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub





    ''' <summary>
    ''' Lists the ranges linked to the current stock record through s3STOCKRANGECOSTING, optionally
    ''' narrowed to one catalogue type, and lets the user multi-select them. A returned "ALL" is
    ''' expanded into every range name that the same query yields.
    ''' </summary>
    Private Sub brBtnSelectRanges_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brBtnSelectRanges.ItemClick

        myRangesCollection.Clear()

        Dim strCatalogueFilter As String = ""

        ' The catalogue filter is added only when a catalogue is chosen. Its description is turned
        ' into an id by GetID and appended as an AND clause on RCATTYPE.
        If rbCBRangeCatalogue.EditValue <> "" Then
            strCatalogueFilter = " AND RCATTYPE = " & GetID("SYSID", "s3RANGECATTYPES", "RDESCRIPTION = '" & CheckString(CStr(rbCBRangeCatalogue.EditValue)) & "'", myDad)
        End If

        Dim strSQL As String = "SELECT  s3RANGES.SYSID AS RANGEID, s3RANGES.rRANGENAME AS [RANGE]"
        strSQL += " FROM s3STOCKRANGECOSTING INNER JOIN"
        strSQL += " s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID"
        ' Worked example: with recordID 42 and catalogue id 3, the clause becomes "WHERE SSTOCKID
        ' = 42 AND RCATTYPE = 3", followed by ORDER BY RRANGENAME.
        strSQL += " WHERE SSTOCKID = " & recordID & strCatalogueFilter
        strSQL += " ORDER BY RRANGENAME"

        ' The query is passed with RANGE as the shown column and RANGEID as the key, and the
        ' lookup's result replaces the cleared collection.
        myRangesCollection = ShowLookupGridMultiSelect(myDad, strSQL, "RANGE", "RANGEID", True, 0)

        RepositoryItemGridLookUpEdit1.DataSource = myRangesCollection
        RepositoryItemGridLookUpEdit1.ValueMember = "COLUMN"

        If myRangesCollection.Count > 0 Then
            ' A VB Collection is 1-based, so index 1 is the first selection. The comparison
            ' upper-cases it, so "all" also matches.
            If myRangesCollection(1).ToString.ToUpper = "ALL" Then
                myRangesCollection.Clear()

                Dim objRS As New ADODB.Recordset
                objRS.ActiveConnection = myDad.myConnection
                ' The same SQL is rerun, and the collection is refilled with the RANGE name of
                ' every row.
                objRS.Open(strSQL)

                If Not objRS.EOF Then
                    objRS.MoveFirst()
                    Do While Not objRS.EOF
                        myRangesCollection.Add(objRS.Fields("RANGE").Value)
                        objRS.MoveNext()
                    Loop
                End If

                objRS.Close()

            End If
        End If

        ' The collection is rebound here because the "ALL" branch may have rebuilt its contents
        ' after the first binding.
        RepositoryItemGridLookUpEdit1.DataSource = myRangesCollection
        RepositoryItemGridLookUpEdit1.ValueMember = "COLUMN"

    End Sub


    ''' <summary>
    ''' Shows the filter group (rbGrpColours3 or rbGrpRanges4), hides the by-file group, and keeps
    ''' the action group visible. These Visible flags are what the Copy and Remove handlers test to
    ''' choose a path.
    ''' </summary>
    Private Sub brRangeBtnFilterBy_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brRangeBtnFilterBy.ItemClick


        If rbPgDetails.SelectedPage.Name = rbColours.Name Then

            rbGrpColours3.Visible = True
            rbGrpColours4.Visible = False
            rbGrpColours5.Visible = True

        ElseIf rbPgDetails.SelectedPage.Name = rbRanges.Name Then

            rbGrpRanges4.Visible = True
            rbGrpRanges5.Visible = False
            rbGrpRanges6.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' Mirror of Filter By: it hides the filter group and shows the by-file group (rbGrpColours4 or
    ''' rbGrpRanges5), so Copy and Remove take the file path.
    ''' </summary>
    Private Sub brRangeBtnByFile_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brRangeBtnByFile.ItemClick

        If rbPgDetails.SelectedPage.Name = rbColours.Name Then

            rbGrpColours3.Visible = False
            rbGrpColours4.Visible = True
            rbGrpColours5.Visible = True

        ElseIf rbPgDetails.SelectedPage.Name = rbRanges.Name Then

            rbGrpRanges4.Visible = False
            rbGrpRanges5.Visible = True
            rbGrpRanges6.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' Same dispatch as the Copy handler, but it passes True as the delete flag. If neither group
    ''' is visible on the selected page, nothing runs apart from the progress bar toggling.
    ''' </summary>
    Private Sub brRangeBtnRemove_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brRangeBtnRemove.ItemClick

        ' The progress bar is shown before the work starts and set back to Never at the end.
        pbRangeCopy.Visibility = BarItemVisibility.Always

        If rbPgDetails.SelectedPage.Name = rbColours.Name Then
            If rbGrpColours3.Visible = True Then
                CopyColoursCheck(False, True)
            ElseIf rbGrpColours4.Visible = True Then
                CopyColoursByFile(True)
            End If

        ElseIf rbPgDetails.SelectedPage.Name = rbRanges.Name Then
            If rbGrpRanges4.Visible = True Then
                CopyRangesCheck(False, True)
            ElseIf rbGrpRanges5.Visible = True Then
                CopyRangesByFile(True)
            End If

        End If

        pbRangeCopy.Visibility = BarItemVisibility.Never

    End Sub

    ''' <summary>
    ''' The path is chosen from the page that is selected and from which group the Filter By or By
    ''' File buttons left visible. False is passed so that ranges are added rather than deleted.
    ''' </summary>
    Private Sub brRangeBtnCopy_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brRangeBtnCopy.ItemClick

        pbRangeCopy.Visibility = BarItemVisibility.Always

        If rbPgDetails.SelectedPage.Name = rbColours.Name Then
            If rbGrpColours3.Visible = True Then
                CopyColoursCheck(False, False)
            ElseIf rbGrpColours4.Visible = True Then
                CopyColoursByFile(False)
            End If

        ElseIf rbPgDetails.SelectedPage.Name = rbRanges.Name Then
            If rbGrpRanges4.Visible = True Then
                CopyRangesCheck(False, False)
            ElseIf rbGrpRanges5.Visible = True Then
                CopyRangesByFile(False)
            End If

        End If

        pbRangeCopy.Visibility = BarItemVisibility.Never

    End Sub

    ''' <summary>
    ''' Only .csv files are offered. Cancelling leaves the current grid untouched. Errors that
    ''' escape PopDataGrid1's own handler, such as failing to open the file, land in this Catch.
    ''' </summary>
    Private Sub btnRangesChooseFile_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRangesChooseFile.ItemClick


        Dim myOpenFile As New OpenFileDialog
        myOpenFile.InitialDirectory = "c:\"
        myOpenFile.Filter = "*.csv|*.CSV"
        If myOpenFile.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            Try
                PopDataGrid1(myOpenFile.FileName)
            Catch ex As Exception
                cMsgBoxOK("Ok", "Could not load the file.", "Error", False, False)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Replaces the codes grid with a fresh Code/Status table that has one row per CSV line.
    ''' AddRangesByFile later walks these rows and writes each row's Status.
    ''' </summary>
    Private Sub PopDataGrid1(ByVal myFileName As String)

        Cursor.Current = Cursors.WaitCursor

        Using myReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(myFileName)
            myReader.Delimiters = New String() {","}

            ' The old columns are cleared so that the view builds Code and Status from the new
            ' table. Those columns are then sized by name.
            repForRangesCopyByFileGrid.View.Columns.Clear()

            Dim dtCodes As New DataTable("Codes")
            Dim colCode As New DataColumn("Code")
            colCode.DataType = GetType(String)
            dtCodes.Columns.Add(colCode)
            Dim colStatus As New DataColumn("Status")
            colStatus.DataType = GetType(String)
            dtCodes.Columns.Add(colStatus)

            repForRangesCopyByFileGrid.DataSource = dtCodes
            repForRangesCopyByFileGrid.View.Columns("Code").Width = 70
            repForRangesCopyByFileGrid.View.Columns("Status").Width = 80

            Dim strCode As String = ""
            Dim iRow As Integer = 0

            Try
                While Not myReader.EndOfData
                    Dim currentRow As String() = myReader.ReadFields()
                    ' Each CSV record adds a new row. After the refresh, that row is the last one,
                    ' at RowCount - 1.
                    repForRangesCopyByFileGrid.View.AddNewRow()
                    repForRangesCopyByFileGrid.View.RefreshData()
                    iRow = repForRangesCopyByFileGrid.View.RowCount - 1
                    ' Every field of the record is written to the same Code cell, so the last
                    ' field wins. For example, the line "A1,B2" leaves Code as "B2".
                    For Each strCode In currentRow
                        repForRangesCopyByFileGrid.View.SetRowCellValue(iRow, "Code", strCode)
                    Next
                End While

                ' Row 0 holds the file's first line. It is removed before counting, so it is never
                ' counted or copied.
                repForRangesCopyByFileGrid.View.DeleteRow(0)
                ' Worked example: a file with 11 lines leaves 10 rows and shows "10 codes found."
                brRangesCopyFileGrid.EditValue = repForRangesCopyByFileGrid.View.RowCount & " codes found."
            Catch ex As Exception
                Cursor.Current = Cursors.Default
                cMsgBoxOK("Ok", "There was a problem reading the file. Please check it is a valid CSV file and that the information is in the correct format (Code Column).", "Error", False, False)
            End Try
        End Using

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Checks that at least one range is ticked and asks for confirmation, then hands off to
    ''' AddRangesByFile. bDelProds chooses between copying and deleting. cMsgBox returning 1 is
    ''' treated as Yes.
    ''' </summary>
    Private Sub CopyRangesByFile(ByVal bDelProds As Boolean)

        Dim bError, bChecked As Boolean
        bError = False
        bChecked = False
        Dim strMsg As String = ""

        ' This filter stays on the view. AddRangesByFile loops over grdViewRangesPopup's visible
        ' rows, so it sees only the ticked ranges.
        grdViewRangesPopup.ActiveFilterString = "Check=True"
        If grdViewRangesPopup.RowCount > 0 Then bChecked = True

        If Not bChecked Then
            bError = True
            strMsg = "You must tick at least 1 range."
        End If

        If Not bError Then
            If bDelProds = False Then
                If cMsgBox("Yes", "No", "Copy the selected ranges and list prices to all products based on the file loaded?", "Please Confirm", False, False) = 1 Then
                    AddRangesByFile(False)
                End If
            Else
                If cMsgBox("Yes", "No", "Delete the ticked ranges from all products based on the file loaded?", "Please Confirm", False, False) = 1 Then
                    AddRangesByFile(True)
                End If
            End If
        Else
            cMsgBoxOK("Ok", strMsg, "Information", False, False)
        End If

    End Sub

    ''' <summary>
    ''' For each code in the file grid, finds the stock ID by sOURCODE and applies every ticked
    ''' range to that product. It adds a range with its price unless the range already exists, or
    ''' deletes it when bDelRanges is set. Each row's Status records the result.
    ''' </summary>
    Private Sub AddRangesByFile(ByVal bDelRanges As Boolean)

        Cursor.Current = Cursors.WaitCursor

        Dim iRow As Integer = 0
        Dim iRange As Integer = 0
        Dim strPrice As String = ""

        ' The bar runs from 0 to the last row index, with one step per code row.
        repForPbRangeCopy.Maximum = repForRangesCopyByFileGrid.View.RowCount - 1
        repForPbRangeCopy.Minimum = 0
        pbRangeCopy.EditValue = repForPbRangeCopy.Minimum
        repForPbRangeCopy.Step = 1

        Dim iRangeID As Integer = 0

        For iRow = 0 To repForRangesCopyByFileGrid.View.RowCount - 1

            pbRangeCopy.Visibility = BarItemVisibility.Always
            pbRangeCopy.EditValue += repForPbRangeCopy.Step
            pbRangeCopy.Refresh()

            ' Focusing the row being processed lets the user see which code the loop has reached.
            repForRangesCopyByFileGrid.View.FocusedRowHandle = iRow

            Dim strCode As String = CheckString(CStr(repForRangesCopyByFileGrid.View.GetRowCellValue(iRow, "Code")))
            Dim lngStockID As Long = GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & strCode & "'", myDad)

            ' A stock ID of 0 is the not-found case. Such a row gets "Code Not Found." and no
            ' range work.
            If lngStockID <> 0 Then
                For iRange = 0 To grdViewRangesPopup.RowCount - 1
                    Dim myRow As DataRow = grdViewRangesPopup.GetDataRow(iRange)
                    ' Column 0 of each ticked popup row holds the range name, which is resolved to
                    ' its SYSID here. Column 1 holds the list price that is used below.
                    iRangeID = CInt(GetID("SYSID", "s3RANGES", " RRANGENAME= '" & CheckString(myRow(0).ToString) & "'", myDad))

                    If Not bDelRanges Then
                        ' Ranges the product already has are skipped. Status is overwritten for
                        ' each range that is processed, so it ends up describing the last ticked
                        ' range that was added or removed.
                        If Not CheckRangeExists(lngStockID.ToString, CStr(iRangeID)) Then
                            Dim strDesc As String = GetText("sSHORTDESC", "s3STOCKDESCRIPTION", "sSTOCKID=" & lngStockID.ToString, myDad)
                            Dim bMadeIn As Boolean = GetBool("sMADEIN", "s3STOCKDESCRIPTION", "sSTOCKID=" & lngStockID.ToString, myDad)
                            Try
                                strPrice = FixNull(myRow(1))
                                ' A blank price is stored as "0" rather than left empty.
                                If strPrice = "" Then strPrice = "0"
                                AddRangeInfoToProd(strPrice, lngStockID.ToString, CStr(iRangeID), "0", bMadeIn, strCode, strDesc)
                                ' Success is confirmed by checking the range's existence again
                                ' after the add, rather than trusting that the call worked.
                                repForRangesCopyByFileGrid.View.SetRowCellValue(iRow, "Status", If(CheckRangeExists(lngStockID.ToString, CStr(iRangeID)), "Ranges Added.", "Copy Error."))
                            Catch ex As Exception
                                repForRangesCopyByFileGrid.View.SetRowCellValue(iRow, "Status", "Copy Error.")
                            End Try
                        End If
                    Else
                        Try
                            DeleteRangeInfoFromProd(lngStockID.ToString, iRangeID.ToString)
                            repForRangesCopyByFileGrid.View.SetRowCellValue(iRow, "Status", "Ranges Removed.")
                        Catch ex As Exception
                            repForRangesCopyByFileGrid.View.SetRowCellValue(iRow, "Status", "Remove Error.")
                        End Try
                    End If
                Next
            Else
                repForRangesCopyByFileGrid.View.SetRowCellValue(iRow, "Status", "Code Not Found.")
            End If

        Next

        Cursor.Current = Cursors.Default

        If bDelRanges Then
            ' Both branches refresh the ranges page of the record on screen, so changes made to it
            ' through the file show up.
            Me.frmRanges.updatePage(recordID)
            cMsgBoxOK("Ok", "Ranges Removed.", "Information", False, False)
        Else
            Me.frmRanges.updatePage(recordID)
            cMsgBoxOK("Ok", "Ranges Copied.", "Information", False, False)
        End If

        ' The bar is reset and hidden so the next run starts from zero.
        pbRangeCopy.EditValue = 0
        pbRangeCopy.Visibility = BarItemVisibility.Never

    End Sub

    ''' <summary>
    ''' Turns the ticked type lists and the Made/Bought/Both choice into arguments for
    ''' CopyRangesToProds. In test mode it runs without asking. Otherwise it asks for confirmation,
    ''' then copies or deletes and refreshes the page. Any text that comes back is put on the
    ''' clipboard.
    ''' </summary>
    Private Sub CopyRangesCheck(ByVal bTestOnly As Boolean, ByVal bDelProds As Boolean)

        Dim bError As Boolean = False
        Dim bChecked As Boolean
        Dim colTypes As Collection
        Dim i As Integer
        Dim strResult, strFilterType, strMadeType As String
        Dim strMsg As String = ""

        i = 0
        bChecked = False
        strFilterType = ""
        Dim strSubTypes As String
        Dim strTypes As String = ""
        strMadeType = ""
        strSubTypes = ""
        colTypes = New Collection

        If Not bError Then
            If rdGroupForRanges.EditValue = "Type" Then
                strFilterType = "PRODTYPE"

                ' In Type mode, list 2 holds the stock type descriptions that popTypesCombos
                ' loaded, and each ticked description is mapped to its sTYPECODE.
                For i = 0 To repForRangesProdType2.Items.Count - 1
                    If repForRangesProdType2.Items(i).CheckState = CheckState.Checked Then
                        bChecked = True
                        colTypes.Add(repForRangesProdType2.Items(i).Value.ToString)
                    End If
                Next

                If Not bChecked Then
                    bError = True
                    strMsg = "You must tick at least 1 product type."
                Else
                    For i = 1 To colTypes.Count
                        ' Worked example: ticking two types whose codes are CH and TB builds
                        ' "CH,TB,", and the trim below makes it "CH,TB". Type codes are not
                        ' quoted.
                        strTypes = strTypes & GetText("sTYPECODE", "s3STOCKTYPES", "sTYPEDESC='" & CheckString(colTypes(i).ToString) & "'", myDad) & ","
                    Next
                    ' This is reached only when at least one type was ticked, so the string always
                    ' has a trailing comma to remove.
                    strTypes = Mid(strTypes, 1, Len(strTypes) - 1)
                End If

                For i = 0 To repForRangesProdType1.Items.Count - 1
                    If repForRangesProdType1.Items(i).CheckState = CheckState.Checked Then
                        ' Sub type codes are wrapped in quotes, so two ticks give "'S1','S2'".
                        strSubTypes = strSubTypes & "'" & GetText("sCODE", "agSTOCKSUBTYPES", "sDESC='" & CheckString(CStr(repForRangesProdType1.Items(i).Value)) & "'", myDad) & "',"
                    End If
                Next
                ' Sub types are optional. The guard leaves strSubTypes empty when none are ticked,
                ' instead of trimming an empty string.
                If strSubTypes <> "" Then strSubTypes = Mid(strSubTypes, 1, Len(strSubTypes) - 1)

            Else
                strFilterType = "MATTYPE"

                For i = 0 To repForRangesProdType2.Items.Count - 1
                    If repForRangesProdType2.Items(i).CheckState = CheckState.Checked Then
                        bChecked = True
                        colTypes.Add(repForRangesProdType2.Items(i).Value)
                    End If
                Next

                ' The material branch tests the collection count rather than bChecked, but with
                ' the same effect: nothing ticked means an error.
                If colTypes.Count = 0 Then
                    bError = True
                    strMsg = "You must tick at least 1 material type."
                Else
                    For i = 1 To colTypes.Count
                        strTypes = strTypes & GetText("sTYPE", "s3MATERIALTYPE", "sDESCRIPTION='" & CheckString(CStr(colTypes(i))) & "'", myDad) & ","
                    Next
                    strTypes = Mid(strTypes, 1, Len(strTypes) - 1)
                End If
            End If
        End If

        ' Validation failures show the message and leave before anything is changed.
        If bError Then
            cMsgBoxOK("Ok", strMsg, "Information", False, False)
            Exit Sub
        End If

        If Not bError Then
            ' If the radio value matches none of the cases, strMadeType stays "" when it is passed
            ' on.
            Select Case rdGroupForRangesType.EditValue
                Case "Made"
                    strMadeType = "MADEIN"
                Case "Bought"
                    strMadeType = "BOUGHTIN"
                Case "Both"
                    strMadeType = "BOTH"
            End Select
        End If

        strResult = ""

        ' Test mode skips the confirmation and the page refresh, and only copies the returned text
        ' to the clipboard.
        If bTestOnly Then
            strResult = CopyRangesToProds(strFilterType, strTypes, bTestOnly, strMadeType, False, strSubTypes)
            If strResult <> "" Then Clipboard.SetText(strResult)
        Else
            If bDelProds Then
                If cMsgBox("Yes", "No", "Delete the ticked ranges from all products based on the options selected?", "Please Confirm", False, False) = 1 Then
                    ' The fifth argument True asks CopyRangesToProds to delete the ranges. The
                    ' copy branch below passes False.
                    strResult = CopyRangesToProds(strFilterType, strTypes, bTestOnly, strMadeType, True, strSubTypes)
                    If strResult <> "" Then Clipboard.SetText(strResult)
                    Me.frmRanges.updatePage(recordID)
                    cMsgBoxOK("Ok", "The ranges were removed. A list of the stock codes effected has been copied to your clipboard.", "Information", False, False)
                End If
            Else
                If cMsgBox("Yes", "No", "Copy the ticked ranges and list prices to all products based on the options selected?", "Please Confirm", False, False) = 1 Then
                    strResult = CopyRangesToProds(strFilterType, strTypes, bTestOnly, strMadeType, False, strSubTypes)
                    If strResult <> "" Then Clipboard.SetText(strResult)
                    Me.frmRanges.updatePage(recordID)
                    cMsgBoxOK("Ok", "The ranges were copied. A list of the stock codes effected has been copied to your clipboard.", "Information", False, False)
                End If
            End If
        End If

    End Sub

End Class
