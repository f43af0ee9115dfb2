' Loads one- or two-column CSV code lists into DevExpress grids and runs bulk stock operations
' from them: adding or deleting the ranges ticked in gvRanges for every product code in
' gvRangeFile, marking BOM lines swappable, and starting a BOM item replacement. Each file button
' opens a dialog and hands the path to a PopDataGrid routine, which binds a fresh DataTable that
' has a Status column. The action routines then walk those grid rows and write a per-row outcome
' into Status. Afterwards the current product's ranges or BOM are reloaded through UpdateRANGES or
' UpdateBom with iStockSYSCODE.
Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form

#Region "Copy information tab"

    Private Sub btnOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenFile.Click
        Dim OpenFileDialog1 As New System.Windows.Forms.OpenFileDialog()
        OpenFileDialog1.InitialDirectory = "c:\"
        OpenFileDialog1.Filter = "*.csv|*.CSV"
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Try
                ' Anything PopDataGrid1 does not catch itself ends here with a generic message,
                ' such as the TextFieldParser failing to open the file; in that case the grid has
                ' not been touched yet.
                PopDataGrid1(OpenFileDialog1.FileName, gvRangeFile, gcRangeFile)
            Catch ex As Exception
                cMsgBoxOK("Ok", "Could not load the file.", "Error", False, False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds myGC's data source as a new two-column string table (Code, Status) and fills it
    ''' with one grid row per CSV line, going through the view. Once the file opens, the grid is
    ''' bound to the new table even if reading then fails part way.
    ''' </summary>
    Private Sub PopDataGrid1(ByVal myFileName As String, ByVal myGV As DevExpress.XtraGrid.Views.Grid.GridView, ByVal myGC As DevExpress.XtraGrid.GridControl)
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim Error1 As Boolean = False
        Dim errMessage As String
        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(myFileName)
            MyReader.Delimiters = New String() {","}
            Dim itemsTB As DataColumn

            ' Clearing the view's columns lets it create columns from the new table when
            ' DataSource is set; the width lines below index those columns by name.
            myGV.Columns.Clear()

            'create datatable
            Dim DTRangeFile As New DataTable("Codes")

            itemsTB = New DataColumn("Code")
            itemsTB.DataType = Type.GetType("System.String")
            DTRangeFile.Columns.Add(itemsTB)

            Dim itemRemTB As DataColumn
            itemRemTB = New DataColumn("Status")
            itemRemTB.DataType = Type.GetType("System.String")
            DTRangeFile.Columns.Add(itemRemTB)

            myGC.DataSource = DTRangeFile
            myGV.Columns("Code").Width = 70
            myGV.Columns("Status").Width = 80

            Dim sArr As String = ""
            Dim iRow As Integer = 0
            Try
                While Not MyReader.EndOfData
                    Dim currentRow As String() = MyReader.ReadFields()
                    'add new row to grid / or do it after the import that may be easier
                    myGV.AddNewRow()
                    myGV.RefreshData()
                    iRow = myGV.RowCount - 1
                    'loop for end of array
                    For Each currentField As String In currentRow
                        sArr = currentField
                        myGV.SetRowCellValue(iRow, "Code", sArr)
                    Next
                End While
                ' Removes the row built from the file's first line, so that line never remains in
                ' the grid; a one-line file leaves the grid empty.
                myGV.DeleteRow(0)
            Catch ex As Exception
                System.Windows.Forms.Cursor.Current = Cursors.Default
                cMsgBoxOK("Ok", "There was a problem reading the file. Please check it is a valid CSV file and that the information is in the correct format (Code Column).", "Error", False, False)
            End Try
        End Using
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Entry point for the range file actions. bDelProds picks delete (True) or add (False).
    ''' AddRangesByFile is reached only when at least one gvRanges row has Tick = True and cMsgBox
    ''' returns 1 for the matching confirmation.
    ''' </summary>
    Private Sub CopyRangesByFile(ByVal bDelProds As Boolean)
        'check for tick and error if no tick
        Dim iCount As Integer = 0
        Dim bError As Boolean = False
        Dim bTicked As Boolean = False
        Dim sError As String = ""

        ' Stops at the first ticked row; only existence matters here, because AddRangesByFile
        ' rereads the ticks itself.
        For iCount = 0 To gvRanges.RowCount - 1 Step 1
            If gvRanges.GetRowCellValue(iCount, "Tick") = True Then
                bTicked = True
                Exit For
            End If
        Next
        If bTicked = False Then
            bError = True
            sError = "You must tick at least 1 range."

        End If
        If bError = False Then
            ' The same AddRangesByFile routine serves both actions; only the confirmation text
            ' differs.
            If Not bDelProds Then
                If cMsgBox("Yes", "No", "Copy the ticked ranges and list prices to all products based on the file loaded?", "Please Confirm", False, False) = 1 Then
                    AddRangesByFile(bDelProds)
                End If
            Else
                If cMsgBox("Yes", "No", "Delete the ticked ranges from all products based on the file loaded?", "Please Confirm", False, False) = 1 Then
                    AddRangesByFile(bDelProds)
                End If
            End If

        Else
            cMsgBoxOK("Ok", sError, "Information", False, False)
        End If

    End Sub

    ''' <summary>
    ''' Walks every code in gvRangeFile and resolves it to an sSTOCKID through sOURCODE. For each
    ''' ticked range in gvRanges it either adds that range, with its List Price, to the product or
    ''' deletes it. The outcome goes into the code's Status cell.
    ''' </summary>
    Private Sub AddRangesByFile(ByVal bDelRanges As Boolean)
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim iCount As Integer = 0
        Dim lProdID As Long
        Dim iRangeRowCount As Integer = 0
        Dim sListPrice As String = ""

        ' The bar runs from 0 to RowCount - 1 and steps once at the start of each row. With 5
        ' codes, Maximum is 4, so the bar is already full when the fifth code starts.
        pbcRanges.Properties.Maximum = gvRangeFile.RowCount - 1
        pbcRanges.Properties.Minimum = 0
        pbcRanges.Position = pbcRanges.Properties.Minimum
        pbcRanges.Properties.Step = 1

        Dim bMadeIn As Boolean
        Dim sDesc As String

        For icount = 0 To gvRangeFile.RowCount - 1 Step 1
            'tick pbar and get next code
            pbcRanges.PerformStep()
            pbcRanges.Update()
            gvRangeFile.FocusedRowHandle = icount
            Dim sCode As String = CheckString(gvRangeFile.GetRowCellValue(icount, "Code"))
            'check it exists

            lProdID = GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" + sCode + "'", myDad)
            If Not lProdID = 0 Then
                'Get details of ranges
                For iRangeRowCount = 0 To gvRanges.RowCount - 1 Step 1
                    'check if range ticked
                    If gvRanges.GetRowCellValue(iRangeRowCount, "Tick") = True Then
                        If bDelRanges = False Then

                            ' Adding only happens when CheckRangeExists reports the product does
                            ' not have this range ID yet, so a range already on the product is not
                            ' added again.
                            If Not CheckRangeExists(lProdID.ToString, gvRanges.GetRowCellValue(iRangeRowCount, "ID").ToString) Then
                                'read range info
                                sDesc = GetText("sSHORTDESC", "s3STOCKDESCRIPTION", "sSTOCKID=" & lProdID.ToString, myDad)
                                bMadeIn = GetBool("sMADEIN", "s3STOCKDESCRIPTION", "sSTOCKID=" & lProdID.ToString, myDad)
                                'otherwise add range
                                Try
                                    ' A blank List Price cell becomes "0", so AddRangeInfoToProd
                                    ' never gets an empty price.
                                    sListPrice = FixNull(gvRanges.GetRowCellValue(iRangeRowCount, "List Price"))
                                    If sListPrice = "" Then sListPrice = "0"
                                    AddRangeInfoToProd(sListPrice, lProdID.ToString, gvRanges.GetRowCellValue(iRangeRowCount, "ID").ToString, "0", bMadeIn, sCode, sDesc)
                                    gvRangeFile.SetRowCellValue(icount, "Status", "Ranges Added.")
                                Catch ex As Exception
                                    gvRangeFile.SetRowCellValue(icount, "Status", "Copy Error.")
                                End Try
                            Else
                                'skip
                            End If

                        Else
                            'remove ranges
                            Try
                                ' Delete mode does not first check that the range is on the
                                ' product; the status reads "Ranges Removed." unless
                                ' DeleteRangeInfoFromProd throws.
                                DeleteRangeInfoFromProd(lProdID.ToString, gvRanges.GetRowCellValue(iRangeRowCount, "ID").ToString)
                                gvRangeFile.SetRowCellValue(icount, "Status", "Ranges Removed.")
                            Catch ex As Exception
                                gvRangeFile.SetRowCellValue(icount, "Status", "Remove Error.")
                            End Try
                        End If

                    End If
                Next
            Else
                ' Unknown codes are marked and skipped; no ranges are read for them.
                gvRangeFile.SetRowCellValue(icount, "Status", "Code Not Found.")
            End If
        Next
        System.Windows.Forms.Cursor.Current = Cursors.Default
        ' Both branches reload the ranges of the product open on the form (iStockSYSCODE), since
        ' it may be one of the codes in the file.
        If bDelRanges Then
            UpdateRANGES(iStockSYSCODE)
            cMsgBoxOK("Ok", "Ranges Removed.", "Information", False, False)
        Else
            UpdateRANGES(iStockSYSCODE)
            cMsgBoxOK("Ok", "Ranges Copied.", "Information", False, False)

        End If
    End Sub

    Private Sub btnCopyRes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyRes.Click
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Try
            ' MultiSelect is switched on only for the copy because SelectAll needs it; the
            ' selected rows, Code and Status included, are then put on the clipboard.
            gvRangeFile.OptionsSelection.MultiSelect = True
            gvRangeFile.SelectAll()
            gvRangeFile.CopyToClipboard()
            gvRangeFile.OptionsSelection.MultiSelect = False
            cMsgBoxOK("Ok", "Details copied to clipboard.", "Information", False, False)
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error copying the information to the clipboard.", "Error", False, False)
        End Try
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub chkboxRepProd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxRepProd.CheckedChanged
        If chkboxRepProd.Checked = False Then
            chkboxRepProd.Text = "Replace Product Type"
            chkboxRepProd.Tag = 0
            lblRepProd.Text = ""
        Else
            ' Tag holds the chosen s3STOCKTYPES SYSID, or 0 when no replacement is set.
            chkboxRepProd.Tag = ShowLookupGrid(myDad, "SELECT SYSID AS ID,sTYPEDESC AS [Desc] FROM s3STOCKTYPES ORDER BY sTYPEDESC", lblRepProd, "Desc", "ID", True)
            If chkboxRepProd.Tag <> 0 Then
                chkboxRepProd.Text = "Replace Product Type with"
            Else
                ' Unchecking here raises CheckedChanged again, and that pass runs the unchecked
                ' branch, resetting Text, Tag and lblRepProd.
                chkboxRepProd.Checked = False
            End If
        End If
    End Sub

    Private Sub chkboxRepMat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxRepMat.CheckedChanged
        If chkboxRepMat.Checked = False Then
            chkboxRepMat.Text = "Replace Material Type"
            chkboxRepMat.Tag = 0
            lblRepMat.Text = ""
        Else
            ' Same pattern as the product type box: Tag holds the chosen s3MATERIALTYPE SYSID, and
            ' a 0 from the lookup unchecks the box so the re-raised event clears Tag, Text and
            ' lblRepMat.
            chkboxRepMat.Tag = ShowLookupGrid(myDad, "SELECT SYSID AS ID,sDESCRIPTION AS [Desc] FROM s3MATERIALTYPE ORDER BY sDESCRIPTION", lblRepMat, "Desc", "ID", True)
            If chkboxRepMat.Tag <> 0 Then
                chkboxRepMat.Text = "Replace Material Type with"
            Else
                chkboxRepMat.Checked = False
            End If
        End If
    End Sub

#End Region

    Private Sub chkboxRepProd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxRepProd.Click

    End Sub

    Private Sub chkboxRepMat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxRepMat.Click

    End Sub

#Region "BOMs tab"
    Private Sub TabPage5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage5.Click

    End Sub

    ''' <summary>
    ''' The criterion bCHILD = the selected lvBOM line's third column has no parent condition, so
    ''' both updates reach every s3BILLOFMATERIALS row with that child, not only the current
    ''' product's BOM.
    ''' </summary>
    Private Sub btnSetSwapItemAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetSwapItemAll.Click
        If lvBOM.SelectedItems.Count = 0 Then Exit Sub
        If cMsgBox("Yes", "No", "This will set all BOM items for a " + lvBOM.SelectedItems(0).SubItems(1).Text + " as swappable and their swap item as a " + tbSwapItemSearch.Text + vbNewLine + " Are you sure?", "Please Confirm", False, False) = 1 Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            'check swap item code is valid
            If tbSwapItemSearch.Tag <> "0" Then

                Dim iBOMCount As Short
                iBOMCount = 0
                ' The selected index is saved because UpdateBom reloads lvBOM; the selection is
                ' restored by index afterwards.
                iBOMCount = lvBOM.SelectedItems(0).Index
                'run update query
                Try
                    ' Two separate updates: if the second one fails, the rows stay marked
                    ' swappable with their previous swap stock ID.
                    UpdateData("s3BILLOFMATERIALS", "bSWAPITEM", "bCHILD=" & lvBOM.SelectedItems(0).SubItems(2).Text, "'True'")
                    UpdateData("s3BILLOFMATERIALS", "bSWAPSTOCKID", "bCHILD=" & lvBOM.SelectedItems(0).SubItems(2).Text, tbSwapItemSearch.Tag.ToString)
                    cMsgBoxOK("Ok", "BOM items set as swappable and their swap items set.", "Information", False, False)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "Error setting the BOM items as swappable.", "Error", False, False)
                End Try
                UpdateBom(iStockSYSCODE)
                lvBOM.Items(CInt(iBOMCount)).Selected = True
            Else
                'get prod ID
                tbSwapItemSearch.Tag = GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & CheckString(tbSwapItemSearch.Text) & "'", myDad)
                If tbSwapItemSearch.Tag <> "0" Then
                    Dim iBOMCount As Short
                    iBOMCount = 0
                    iBOMCount = lvBOM.SelectedItems(0).Index
                    'run update query
                    Try
                        UpdateData("s3BILLOFMATERIALS", "bSWAPITEM", "bCHILD=" & lvBOM.SelectedItems(0).SubItems(2).Text, "'True'")
                        UpdateData("s3BILLOFMATERIALS", "bSWAPSTOCKID", "bCHILD=" & lvBOM.SelectedItems(0).SubItems(2).Text, tbSwapItemSearch.Tag.ToString)
                        cMsgBoxOK("Ok", "BOM items set as swappable and their swap items set.", "Information", False, False)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error setting the BOM items as swappable.", "Error", False, False)
                    End Try
                    UpdateBom(iStockSYSCODE)
                    lvBOM.Items(CInt(iBOMCount)).Selected = True
                Else
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    cMsgBoxOK("Ok", "The swap item code you are trying to set is not valid.", "Information", False, False)
                End If
            End If
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Same flow as btnOpenFile_Click, but the product list goes to gvBOMProdFile through
    ''' PopDataGridBOMProd.
    ''' </summary>
    Private Sub btnChooseProdFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChooseProdFile.Click
        Dim OpenFileDialog1 As New System.Windows.Forms.OpenFileDialog()
        OpenFileDialog1.InitialDirectory = "c:\"
        OpenFileDialog1.Filter = "*.csv|*.CSV"
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Try
                PopDataGridBOMProd(OpenFileDialog1.FileName)
            Catch ex As Exception
                cMsgBoxOK("Ok", "Could not load the file.", "Error", False, False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same import as PopDataGrid1, fixed to gcBOMProdFile/gvBOMProdFile with a wider Status
    ''' column. Each line gives one code, the last field wins, and the row from the file's first
    ''' line is removed at the end.
    ''' </summary>
    Private Sub PopDataGridBOMProd(ByVal myFileName As String)
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim Error1 As Boolean = False
        Dim errMessage As String
        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(myFileName)
            MyReader.Delimiters = New String() {","}

            gvBOMProdFile.Columns.Clear()
            Dim itemsTB As DataColumn

            'create datatable
            Dim DTBOMProdFile As New DataTable("BOMProdCodes")

            itemsTB = New DataColumn("Code")
            itemsTB.DataType = Type.GetType("System.String")
            DTBOMProdFile.Columns.Add(itemsTB)

            Dim itemRemTB As DataColumn
            itemRemTB = New DataColumn("Status")
            itemRemTB.DataType = Type.GetType("System.String")
            DTBOMProdFile.Columns.Add(itemRemTB)

            gcBOMProdFile.DataSource = DTBOMProdFile
            gvBOMProdFile.Columns("Code").Width = 70
            gvBOMProdFile.Columns("Status").Width = 130

            Dim sArr As String = ""
            Dim iRow As Integer = 0
            Try
                While Not MyReader.EndOfData
                    Dim currentRow As String() = MyReader.ReadFields()
                    'add new row to grid / or do it after the import that may be easier
                    gvBOMProdFile.AddNewRow()
                    gvBOMProdFile.RefreshData()
                    iRow = gvBOMProdFile.RowCount - 1
                    'loop for end of array
                    For Each currentField As String In currentRow
                        sArr = currentField
                        gvBOMProdFile.SetRowCellValue(iRow, "Code", sArr)
                    Next
                End While
                gvBOMProdFile.DeleteRow(0)
            Catch ex As Exception
                System.Windows.Forms.Cursor.Current = Cursors.Default
                cMsgBoxOK("Ok", "There was a problem reading the file. Please check it is a valid CSV file and that the information is in the correct format (Code Column).", "Error", False, False)
            End Try
        End Using
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnChooseBOMFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChooseBOMFile.Click
        Dim OpenFileDialog1 As New System.Windows.Forms.OpenFileDialog()
        OpenFileDialog1.InitialDirectory = "c:\"
        OpenFileDialog1.Filter = "*.csv|*.CSV"
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Try
                PopDataGridBOMItems(OpenFileDialog1.FileName)
            Catch ex As Exception
                cMsgBoxOK("Ok", "Could not load the file.", "Error", False, False)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Imports pairs of codes into gvBOMBomFile: the first field of each line goes to BOM Item and
    ''' the second to Rep BOM Item. Status is left empty for the replacement run.
    ''' </summary>
    Private Sub PopDataGridBOMItems(ByVal myFileName As String)
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim Error1 As Boolean = False
        Dim errMessage As String
        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(myFileName)
            MyReader.Delimiters = New String() {","}

            gvBOMBomFile.Columns.Clear()
            Dim itemsTB As DataColumn

            'create datatable
            Dim DTBOMItemsFile As New DataTable("BOMItemCodes")

            itemsTB = New DataColumn("BOM Item")
            itemsTB.DataType = Type.GetType("System.String")
            DTBOMItemsFile.Columns.Add(itemsTB)

            Dim itemRemTB As DataColumn
            itemRemTB = New DataColumn("Rep BOM Item")
            itemRemTB.DataType = Type.GetType("System.String")
            DTBOMItemsFile.Columns.Add(itemRemTB)

            Dim statusTB As DataColumn
            statusTB = New DataColumn("Status")
            statusTB.DataType = Type.GetType("System.String")
            DTBOMItemsFile.Columns.Add(statusTB)

            gcBOMBomFile.DataSource = DTBOMItemsFile
            gvBOMBomFile.Columns("BOM Item").Width = 70
            gvBOMBomFile.Columns("Rep BOM Item").Width = 70
            gvBOMBomFile.Columns("Status").Width = 100

            Dim sArr As String = ""
            Dim iRow As Integer = 0
            Dim CodeToggle As Boolean = False
            Try
                While Not MyReader.EndOfData
                    Dim currentRow As String() = MyReader.ReadFields()
                    'add new row to grid / or do it after the import that may be easier
                    gvBOMBomFile.AddNewRow()
                    gvBOMBomFile.RefreshData()
                    iRow = gvBOMBomFile.RowCount - 1
                    ' CodeToggle restarts at False for each line, so every line begins with BOM
                    ' Item.
                    CodeToggle = False
                    'loop for end of array
                    For Each currentField As String In currentRow
                        sArr = currentField
                        'Update the code
                        If CodeToggle = False Then
                            gvBOMBomFile.SetRowCellValue(iRow, "BOM Item", sArr)
                            CodeToggle = True
                        Else
                            gvBOMBomFile.SetRowCellValue(iRow, "Rep BOM Item", sArr)
                            CodeToggle = False
                        End If

                    Next
                End While
                ' As in the other imports, the row built from the file's first line is dropped.
                gvBOMBomFile.DeleteRow(0)
            Catch ex As Exception
                System.Windows.Forms.Cursor.Current = Cursors.Default
                cMsgBoxOK("Ok", "There was a problem reading the file. Please check it is a valid CSV file and that the information is in the correct format (BOM Item & Rep BOM Item Columns).", "Error", False, False)
            End Try
        End Using
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' bError starts True and is set False when either list is empty, so True here means both lists
    ''' have rows. The product list is checked first, and its message wins when both are empty.
    ''' </summary>
    Private Sub btnStartBomRep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartBomRep.Click
        Dim bError As Boolean = True
        Dim sError As String = ""

        If gvBOMProdFile.RowCount = 0 Then
            bError = False
            sError = "There are no products in the list. Please choose a valid csv file with the list of product codes."
        End If

        If bError = True Then
            If gvBOMBomFile.RowCount = 0 Then
                bError = False
                sError = "There are no BOM items to check and replace in the list. Please choose a valid csv file with the list of BOM items."
            End If
        End If
        If bError = True Then
            ' ReplaceBomItems runs only after cMsgBox returns 1; UpdateBom reloads the current
            ' product's BOM whether the replacement finished or threw.
            If cMsgBox("Yes", "No", "Are you sure you want to replace the BOM items for the products in the main product list with the BOM items specified in the BOM items list?", "Please Confirm", False, False) = 1 Then
                Try
                    ReplaceBomItems()
                    cMsgBoxOK("Ok", "Complete. All BOM items codes were replaced. Please check the 'Status' column for any errors.", "Information", False, False)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "Error during the BOM replacement. Please check both lists and try running the routine again.", "Error", False, False)
                End Try
                UpdateBom(iStockSYSCODE)
            End If
        Else
            cMsgBoxOK("Ok", sError, "Information", False, False)
        End If
    End Sub

#End Region

End Class
