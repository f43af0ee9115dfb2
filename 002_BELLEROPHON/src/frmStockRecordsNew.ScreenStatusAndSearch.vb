' Drives the stock record screen's ribbon status and its stock search. getScreenStatus reads eight
' flags for one stock and marks each ribbon page with a done or not-done image, and the
' page-change handler keeps the done checkboxes and the main tab control in step with the chosen
' ribbon page. popControls fills the lookup lists and radio groups and adds the two status images
' the other methods compare against, so it must run before any status image is read. The search
' button builds a grouped SQL query from the filters and the checked catalogues and fills the
' result grid, loading the stock at once when exactly one row matches, while clicking a grid row
' loads that stock; both paths append the stock ID to the arRecords history, offer to save a
' pending update, and set bLoading so page-change reloads are held back meanwhile.
Partial Public Class frmStockRecordsNew
    Inherits System.Windows.Forms.Form

    Public Sub getScreenStatus(ByVal stockID As Integer)

        ' bLoading stays True while page images are changed, so the page-change handler skips its
        ' upDateTab reload until this routine finishes.
        bLoading = True
        'get done checks
        Dim RS As New ADODB.Recordset
        RS.ActiveConnection = myDad.myConnection
        Try
            ' Flags sC1 to sC8 map in order to ribbon pages 0 to 7. A null flag counts as not done
            ' through FixNullBool, and when no row matches the stock, the page images are left as
            ' they were.
            RS.Open("SELECT sC1, sC2, sC3, sC4, sC5, sC6, sC7, sC8 FROM S3STOCKMASTER WHERE SYSID = " & stockID)
            If RS.EOF = False Then
                RS.MoveFirst()
                ' Images(1) is the done image and Images(0) the not-done image, as the checkbox
                ' mapping below shows; both come from the two AddImage calls in popControls.
                If s3GBCode.FixNullBool(RS.Fields("sC1").Value) = True Then
                    rbPgDetails.Pages(0).Image = ImageCollection1.Images(1)
                Else
                    rbPgDetails.Pages(0).Image = ImageCollection1.Images(0)
                End If
                If s3GBCode.FixNullBool(RS.Fields("sC2").Value) = True Then
                    rbPgDetails.Pages(1).Image = ImageCollection1.Images(1)
                Else
                    rbPgDetails.Pages(1).Image = ImageCollection1.Images(0)
                End If
                If s3GBCode.FixNullBool(RS.Fields("sC3").Value) = True Then
                    rbPgDetails.Pages(2).Image = ImageCollection1.Images(1)
                Else
                    rbPgDetails.Pages(2).Image = ImageCollection1.Images(0)
                End If

                If s3GBCode.FixNullBool(RS.Fields("sC4").Value) = True Then
                    rbPgDetails.Pages(3).Image = ImageCollection1.Images(1)
                Else
                    rbPgDetails.Pages(3).Image = ImageCollection1.Images(0)
                End If

                If s3GBCode.FixNullBool(RS.Fields("sC5").Value) = True Then
                    rbPgDetails.Pages(4).Image = ImageCollection1.Images(1)
                Else
                    rbPgDetails.Pages(4).Image = ImageCollection1.Images(0)
                End If

                If s3GBCode.FixNullBool(RS.Fields("sC6").Value) = True Then
                    rbPgDetails.Pages(5).Image = ImageCollection1.Images(1)
                Else
                    rbPgDetails.Pages(5).Image = ImageCollection1.Images(0)
                End If

                If s3GBCode.FixNullBool(RS.Fields("sC7").Value) = True Then
                    rbPgDetails.Pages(6).Image = ImageCollection1.Images(1)
                Else
                    rbPgDetails.Pages(6).Image = ImageCollection1.Images(0)
                End If

                If s3GBCode.FixNullBool(RS.Fields("sC8").Value) = True Then
                    rbPgDetails.Pages(7).Image = ImageCollection1.Images(1)
                Else
                    rbPgDetails.Pages(7).Image = ImageCollection1.Images(0)
                End If

            End If
            ' The checkboxes are synced from the image just assigned to the selected page. An
            ' image matching neither entry leaves the checkboxes unchanged.
            If rbPgDetails.SelectedPage.Image.Equals(ImageCollection1.Images(1)) Then
                chTabDone.Checked = True
                chSetTabNotDone.Checked = False
                chSetAllNotDone.Checked = False
                chSetAllDone.Checked = False
            ElseIf rbPgDetails.SelectedPage.Image.Equals(ImageCollection1.Images(0)) Then
                chTabDone.Checked = False
                chSetTabNotDone.Checked = True
                chSetAllNotDone.Checked = False
                chSetAllDone.Checked = False
            End If
        Catch excep As Exception

        End Try
        ' Any exception is swallowed by the empty Catch, so control always reaches this close and
        ' the reset of bLoading.
        If RS.State = ADODB.ObjectStateEnum.adStateOpen Then RS.Close()
        bLoading = False
    End Sub

    ''' <summary>
    ''' Builds the comma-separated SYSID list used in the search's IN clause. For example, if
    ''' checked catalogues "A" and "B" have IDs 4 and 9, the loop builds "4,9," and the trim gives
    ''' "4,9". With nothing checked it returns "".
    ''' </summary>
    Private Function getCatalogues() As String
        getCatalogues = ""
        'get ranges
        If chLBCatalogues.CheckedItems.Count > 0 Then
            For index1 As Integer = 0 To chLBCatalogues.CheckedItems.Count - 1
                ' The "UN/CHECK ALL" entry that popControls puts at the top of the list is a
                ' control row, not a catalogue, so it is skipped. Quotes are doubled so a
                ' description containing an apostrophe stays a valid SQL literal.
                If chLBCatalogues.CheckedItems(index1).ToString <> "UN/CHECK ALL" Then
                    getCatalogues = getCatalogues & s3GBCode.GetID("SYSID", "s3RANGECATTYPES", "RDESCRIPTION = '" & chLBCatalogues.CheckedItems(index1).ToString.Replace("'", "''") & "'", myDad) & ","
                End If
            Next
        End If
        ' Drops the trailing comma left by the loop, but only when at least one ID was added.
        If getCatalogues <> "" Then
            getCatalogues = getCatalogues.Substring(0, getCatalogues.Length - 1)
        End If
    End Function

    ''' <summary>
    ''' With type "uncheck" it only clears the checks in repBOMStockType. Any other value rebuilds
    ''' all the lookup lists and appends the status images again.
    ''' </summary>
    Public Sub popControls(Optional ByVal type As String = "")
        Dim tempGroupItem As DevExpress.XtraEditors.Controls.RadioGroupItem
        Dim tempGroupItem2 As DevExpress.XtraEditors.Controls.RadioGroupItem
        Dim tempGroupItem3 As DevExpress.XtraEditors.Controls.RadioGroupItem
        Dim tempGroupItem4 As DevExpress.XtraEditors.Controls.RadioGroupItem
        Dim tempGroupItem5 As DevExpress.XtraEditors.Controls.RadioGroupItem
        Dim tempGroupItem6 As DevExpress.XtraEditors.Controls.RadioGroupItem
        Dim tempGroupItem7 As DevExpress.XtraEditors.Controls.RadioGroupItem
        Dim tempRS As ADODB.Recordset
        Dim strSQL As String

        If type = "uncheck" Then
            For index1 As Integer = 0 To repBOMStockType.Items.Count - 1
                repBOMStockType.Items(index1).CheckState = CheckState.Unchecked
            Next
        Else
            ' The transactions form gets this form's myDad as both myDad and myMum.
            frmTrans.myDad = myDad
            frmTrans.myMum = myDad

            cboxProdTypeSearch.Properties.Items.Clear()
            strSQL = ""
            tempRS = New ADODB.Recordset
            tempRS.ActiveConnection = myDad.myConnection
            ' get product types
            repBOMStockType.Items.Clear()
            repBOMStockType2.Items.Clear()
            cboxProdTypeSearch.Properties.Items.Clear()
            Dim tempGroupItem10 As DevExpress.XtraEditors.Controls.RadioGroupItem
            frmCosting.clbProdTypes.Items.Clear()
            ' repBOMStockType2 gets a checked "All" entry ahead of the product types.
            ' repBOMStockType and the combo get the types only.
            repBOMStockType2.Items.Add("All", CheckState.Checked)

            strSQL = "SELECT * FROM s3STOCKTYPES ORDER BY sTYPEDESC"
            ' A keyset cursor is opened so RecordCount gives a real count; the catalogue query
            ' further down uses the default cursor and tests EOF instead.
            tempRS.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            If tempRS.RecordCount > 0 Then
                tempRS.MoveFirst()
                While Not tempRS.EOF
                    cboxProdTypeSearch.Properties.Items.Add(tempRS.Fields("sTYPEDESC").Value)
                    repBOMStockType.Items.Add(tempRS.Fields("sTYPEDESC").Value)
                    repBOMStockType2.Items.Add(tempRS.Fields("sTYPEDESC").Value)
                    frmCosting.clbProdTypes.Items.Add(tempRS.Fields("sTYPEDESC").Value, CheckState.Unchecked)
                    tempRS.MoveNext()
                End While
            End If
            tempRS.Close()

            ' Material Types
            repForBOMMatType.Items.Clear()
            ' Material types follow the same pattern: a checked "All" entry, then each description
            ' unchecked.
            repForBOMMatType.Items.Add("All", CheckState.Checked)
            strSQL = "SELECT * FROM S3MATERIALTYPE ORDER BY SDESCRIPTION"
            tempRS.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            If tempRS.RecordCount > 0 Then
                tempRS.MoveFirst()
                While Not tempRS.EOF
                    repForBOMMatType.Items.Add(tempRS.Fields("SDESCRIPTION").Value, CheckState.Unchecked)
                    tempRS.MoveNext()
                End While
            End If
            tempRS.Close()


            repForPercOrMoney.Items.Clear()
            tempGroupItem3 = New DevExpress.XtraEditors.Controls.RadioGroupItem
            tempGroupItem = New DevExpress.XtraEditors.Controls.RadioGroupItem
            tempGroupItem.Description = s3GBCode.cnstCurrSymbol
            tempGroupItem3.Description = "%"
            tempGroupItem.Value = "Money"
            tempGroupItem3.Value = "Perc"
            ' The "%" item (value "Perc") is added before the currency-symbol item (value
            ' "Money"). These two item objects are reused in repForRadioGroupCosting below.
            repForPercOrMoney.Items.Add(tempGroupItem3)
            repForPercOrMoney.Items.Add(tempGroupItem)


            ' stuff for choosing round, drop, lift
            repForRadioGroupCosting.Items.Clear()
            repCosting.Items.Clear()
            tempGroupItem6 = New DevExpress.XtraEditors.Controls.RadioGroupItem
            tempGroupItem7 = New DevExpress.XtraEditors.Controls.RadioGroupItem
            tempGroupItem10 = New DevExpress.XtraEditors.Controls.RadioGroupItem
            tempGroupItem6.Description = "Drop"
            tempGroupItem7.Description = "Lift"
            tempGroupItem10.Description = "Round"
            tempGroupItem6.Value = "Drop"
            tempGroupItem7.Value = "Lift"
            tempGroupItem10.Value = "Round"
            repForRadioGroupCosting.Items.Add(tempGroupItem6)
            repForRadioGroupCosting.Items.Add(tempGroupItem7)
            repForRadioGroupCosting.Items.Add(tempGroupItem10)
            repCosting.Items.Add(tempGroupItem6)
            repCosting.Items.Add(tempGroupItem7)
            repCosting.Items.Add(tempGroupItem10)
            ' repCosting keeps Drop, Lift and Round, while repForRadioGroupCosting is cleared
            ' again and ends up with only the Perc and Money items.
            repForRadioGroupCosting.Items.Clear()
            repForRadioGroupCosting.Items.Add(tempGroupItem3)
            repForRadioGroupCosting.Items.Add(tempGroupItem)

            repForRangesFilterType.Items.Clear()
            tempGroupItem4 = New DevExpress.XtraEditors.Controls.RadioGroupItem
            tempGroupItem2 = New DevExpress.XtraEditors.Controls.RadioGroupItem
            tempGroupItem2.Value = "Material"
            tempGroupItem2.Description = "Material Types"
            tempGroupItem4.Description = "Product Types"
            tempGroupItem4.Value = "Type"

            repForRangesFilterType.Items.Add(tempGroupItem4)
            repForRangesFilterType.Items.Add(tempGroupItem2)

            ' The default filter is set to "Type", which matches the Value of the "Product Types"
            ' item added just above.
            popTypesCombos(0)
            Me.rdGroupForRanges.EditValue = "Type"

            ' Bought In Or Made Stuff
            repForRangesBoughtIn.Items.Clear()
            ' tempGroupItem6 and tempGroupItem7 are given new objects here, so the Drop and Lift
            ' items already in repCosting are not changed by the assignments below.
            tempGroupItem5 = New DevExpress.XtraEditors.Controls.RadioGroupItem
            tempGroupItem7 = New DevExpress.XtraEditors.Controls.RadioGroupItem
            tempGroupItem6 = New DevExpress.XtraEditors.Controls.RadioGroupItem

            tempGroupItem5.Description = "Bought In"
            tempGroupItem5.Value = "Bought"
            tempGroupItem7.Description = "Made In"
            tempGroupItem7.Value = "Made"
            tempGroupItem6.Description = "Both"
            tempGroupItem6.Value = "Both"

            repForRangesBoughtIn.Items.Add(tempGroupItem5)
            repForRangesBoughtIn.Items.Add(tempGroupItem7)
            repForRangesBoughtIn.Items.Add(tempGroupItem6)
            ' The first run fills index 0 and index 1, which every Equals test on page images
            ' depends on. Later runs append further copies, but indices 0 and 1 stay the same.
            ImageCollection1.AddImage(PictureBox1.Image)
            ImageCollection1.AddImage(PictureBox3.Image)

            ' bCatsLoaded limits the catalogue list to a single load, so catalogue checks survive
            ' later calls to popControls.
            If bCatsLoaded = False Then
                bCatsLoaded = True
                chLBCatalogues.Items.Clear()
                strSQL = "SELECT RDESCRIPTION FROM s3RANGECATTYPES ORDER BY RDESCRIPTION"
                ' No connection is passed here, so Open uses the ActiveConnection that was set on
                ' tempRS earlier. The default forward-only cursor is why EOF is tested instead of
                ' RecordCount.
                tempRS.Open(strSQL)
                If tempRS.EOF = False Then
                    ' The "UN/CHECK ALL" row is added only when at least one catalogue exists.
                    chLBCatalogues.Items.Add("UN/CHECK ALL", CheckState.Unchecked)
                    tempRS.MoveFirst()
                    While tempRS.EOF = False
                        chLBCatalogues.Items.Add(tempRS.Fields("RDESCRIPTION").Value, CheckState.Unchecked)
                        tempRS.MoveNext()
                    End While
                End If
                tempRS.Close()
            End If


        End If
    End Sub

    ''' <summary>
    ''' While a new item is being entered, any page change is forced back to the Details page and
    ''' tab.
    ''' </summary>
    Private Sub rbPgDetails_SelectedPageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPgDetails.SelectedPageChanged
        If bNewItem = False Then
            ' Orders and Documents are left out of the done/not-done sync. The Images.Count test
            ' stops Images(0) from being read before popControls has added the images.
            If rbPgDetails.SelectedPage.Name <> "rbOrders" And rbPgDetails.SelectedPage.Name <> "rbDocuments" And ImageCollection1.Images.Count > 0 Then
                'selection done or not done
                If rbPgDetails.SelectedPage.Image.Equals(ImageCollection1.Images(0)) Then
                    chSetTabNotDone.Checked = True
                    chTabDone.Checked = False
                    chSetAllDone.Checked = False
                Else
                    chSetTabNotDone.Checked = False
                    chTabDone.Checked = True
                    chSetAllDone.Checked = False
                End If
            End If
            ' The ribbon collapses to 25 pixels for pages that have no groups and expands to 141
            ' pixels otherwise.
            If rbPgDetails.SelectedPage.Groups.Count < 1 Then
                rbPgDetails.Height = 25
            Else
                rbPgDetails.Height = 141
            End If
            ' Only page changes made by the user reach this block, because getScreenStatus and
            ' both search paths set bLoading. Each page name maps to an upDateTab key and its
            ' matching tcMain page.
            If bLoading = False Then
                chMinimize.Checked = False
                If rbPgDetails.SelectedPage.Name = "rbDetails" Then
                    upDateTab("details", recordID, False)
                    tcMain.SelectedTabPage = tbDetails
                ElseIf rbPgDetails.SelectedPage.Name = "rbStructure" Then
                    upDateTab("structure", recordID, False)
                    tcMain.SelectedTabPage = tbStructure
                ElseIf rbPgDetails.SelectedPage.Name = "rbRouting" Then
                    upDateTab("routing", recordID, False)
                    tcMain.SelectedTabPage = tbRouting
                ElseIf rbPgDetails.SelectedPage.Name = "rbColours" Then
                    upDateTab("colours", recordID, False)
                    tcMain.SelectedTabPage = tbColours
                ElseIf rbPgDetails.SelectedPage.Name = "rbRanges" Then
                    upDateTab("ranges", recordID, False)
                    tcMain.SelectedTabPage = tbRanges
                ElseIf rbPgDetails.SelectedPage.Name = "rbBOM" Then
                    upDateTab("bom", recordID, False)
                    tcMain.SelectedTabPage = tbBOM
                ElseIf rbPgDetails.SelectedPage.Name = "rbLevels" Then
                    upDateTab("levels", recordID, False)
                    tcMain.SelectedTabPage = tbLevels
                ElseIf rbPgDetails.SelectedPage.Name = "rbCosting" Then
                    upDateTab("costing", recordID, False)
                    tcMain.SelectedTabPage = tbCosting
                ElseIf rbPgDetails.SelectedPage.Name = "rbOrders" Then
                    upDateTab("orders", recordID, False)
                    tcMain.SelectedTabPage = tbOrders
                ElseIf rbPgDetails.SelectedPage.Name = "rbDocuments" Then
                    upDateTab("documents", recordID, False)
                    tcMain.SelectedTabPage = tbDocuments
                End If
            End If
        Else
            ' Assigning SelectedPage here may raise this event again, but it then takes this same
            ' branch.
            Me.rbPgDetails.SelectedPage = Me.rbDetails
            Me.tcMain.SelectedTabPage = Me.tbDetails

        End If
    End Sub

    ' frmTransactions
    Public Function getTransGrid(Optional ByVal ID As Integer = 0, Optional ByVal bUpdate As Boolean = False) As DataSet
        ' A new, empty DataSet is the default result. When the ID equals the cached stockTransID
        ' and bUpdate is False, no query runs and this empty DataSet is returned.
        getTransGrid = New DataSet
        ' An ID of 0 means the stock currently shown in recordID.
        If ID = 0 Then ID = recordID
        If ID <> stockTransID Or bUpdate = True Then

            getTransGrid.Clear()
            frmTrans.stockID = ID
            frmTrans.bGridOnly = True
            ' bGridOnly is set on the transactions form before the filtered load. stockTransID
            ' then records which stock that load belongs to.
            getTransGrid = frmTrans.getTransGridDT("agSTOCKTRANSACTION.STOCKID = " & frmTrans.stockID)
            stockTransID = ID
        End If


    End Function

    ' frmvalutions
    Public Function getValsGrid(Optional ByVal ID As Integer = 0) As DataTable
        ' The result is cached per stock: a repeat call for the same ID skips the valuation query
        ' and returns the existing valsDT. Unlike getTransGrid, an ID of 0 is not replaced with
        ' recordID.
        If ID <> stockValID Then
            Cursor.Current = Cursors.WaitCursor
            valsDT.Clear()
            ' The integer ID is converted implicitly to text for the search box on the valuations
            ' form.
            frmVals.txtStockSearch.Text = ID
            stockValID = ID
            valsDT = frmVals.IndStockValuationDT(ID)
            Cursor.Current = Cursors.Arrow
        End If
        Return valsDT
    End Function

    Private Sub btnRecordSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRecordSearch.Click
        ' prevCode keeps the stock that was shown before this search.
        prevCode = recordID
        If txtRecInfo.Text = "PLEASE SAVE YOUR UPDATE" Then
            'check for save
            Dim bOk As Boolean
            bOk = savePrompt("record")
            If bOk = True Then
                btnUpdate.PerformClick()
            End If
        End If


        ' updatePrompt(False, "main") runs whether or not the user chose to save.
        updatePrompt(False, "main")


        Cursor.Current = Cursors.WaitCursor
        bLoading = True
        Dim strItems As String

        ' getCatalogues is read before searchFilters so that both parts are ready when the query
        ' text is put together.
        strItems = getCatalogues()


        Dim strSql As String
        Dim dataDT As DataTable
        dataDT = New DataTable

        Dim filtersComboString As String


        filtersComboString = searchFilters()


        ' The outer and right joins give one row per supplier, range and customer-limit
        ' combination. GROUP BY on sOURCODE reduces the result to one row per product code.
        strSql = "SELECT     s3STOCKDESCRIPTION.sOURCODE AS [PROD CODE]"
        strSql = strSql & " FROM         s3CUSTOMERTYPES INNER JOIN"
        strSql = strSql & " agSTOCKCUSTLIMIT ON s3CUSTOMERTYPES.SYSID = agSTOCKCUSTLIMIT.iCustType RIGHT OUTER JOIN"
        strSql = strSql & " S3STOCKSUPPS INNER JOIN"
        strSql = strSql & " s3STOCKRANGECOSTING ON S3STOCKSUPPS.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID AND "
        strSql = strSql & " S3STOCKSUPPS.sRANGEID = s3STOCKRANGECOSTING.sRANGEID INNER JOIN"
        strSql = strSql & " s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID INNER JOIN"
        strSql = strSql & " s3RANGECATTYPES ON s3RANGES.rCATTYPE = s3RANGECATTYPES.SYSID INNER JOIN"
        strSql = strSql & " s3SUPPLIERS ON S3STOCKSUPPS.sSUPPID = s3SUPPLIERS.SYSID INNER JOIN"
        strSql = strSql & " s3STOCKSUPPLIERS ON s3SUPPLIERS.SYSID = s3STOCKSUPPLIERS.sSUPPLIERID AND "
        strSql = strSql & " s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID RIGHT OUTER JOIN"
        strSql = strSql & " s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID ON "
        strSql = strSql & " agSTOCKCUSTLIMIT.sStockID = s3STOCKRANGECOSTING.sSTOCKID AND agSTOCKCUSTLIMIT.sRangeID = s3STOCKRANGECOSTING.sRANGEID LEFT OUTER JOIN"
        strSql = strSql & " s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID"
        ' searchFilters must supply the WHERE clause, because the catalogue condition below is
        ' added with AND.
        strSql = strSql & filtersComboString
        If strItems <> "" Then
            strSql = strSql & " AND s3RANGECATTYPES.SYSID IN (" & strItems & ")"
        End If
        strSql = strSql & " GROUP BY s3STOCKDESCRIPTION.sOURCODE"
        strSql = strSql & " ORDER BY [PROD CODE]"


        ' strSql is never empty at this point, so the query runs only when the search text box
        ' holds something.
        If txtStockSearch.Text <> "" And strSql <> "" Then
            Dim dataAdap As New System.Data.OleDb.OleDbDataAdapter(strSql, myDad.myOleConnection)
            dataAdap.Fill(dataDT)
            grdViewStockSearch.Columns.Clear()
            grdStockSearch.DataSource = dataDT
            txtNumFound.Visible = True
            txtNumFound.Text = "Number Found: " & grdViewStockSearch.RowCount
            If grdViewStockSearch.RowCount = 0 Then
                txtNumFound.Text = "Nothing Found"
            End If
            ' When exactly one row matches, that stock is loaded at once instead of waiting for a
            ' grid click.
            If grdViewStockSearch.RowCount = 1 Then
                Dim selRow As DataRow
                'Load the one record here, so as not to waste time
                selRow = grdViewStockSearch.GetDataRow(0)
                Dim stockID As Integer
                ' The product code in column 0 is looked up again in S3STOCKDESCRIPTION to get its
                ' stock ID.
                stockID = s3GBCode.GetID("SSTOCKID", "S3STOCKDESCRIPTION", "SOURCODE = '" & selRow(0).ToString.Replace("'", "''") & "'", myDad)

                getTransGrid(stockID)
                ' This appends to the history array, which must already exist. For example, with
                ' Length 3 the new index is 3 and ReDim Preserve grows the array to 4 elements,
                ' keeping the earlier IDs.
                currStockIndex = arRecords.Length
                ReDim Preserve arRecords(currStockIndex)
                arRecords(currStockIndex) = stockID
                getRecord(stockID)
                btnPrev.Enabled = True

            End If

        End If
        Cursor.Current = Cursors.Arrow
        bLoading = False
    End Sub

    Private Sub grdViewStockSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdViewStockSearch.Click
        Cursor.Current = Cursors.WaitCursor

        bLoading = True
        Dim selRow As DataRow
        Dim i As Integer = 0
        Dim stockID As Integer

        If grdViewStockSearch.RowCount > 0 Then
            ' The row taken is the focused one, and its product code in column 0 is turned into a
            ' stock ID.
            selRow = grdViewStockSearch.GetDataRow(grdViewStockSearch.FocusedRowHandle)
            stockID = s3GBCode.GetID("SSTOCKID", "S3STOCKDESCRIPTION", "SOURCODE = '" & selRow(0).ToString.Replace("'", "''") & "'", myDad)

            prevCode = recordID

            ' The clicked stock goes into the arRecords history before any save prompt, whatever
            ' the user then chooses.
            currStockIndex = arRecords.Length
            ReDim Preserve arRecords(currStockIndex)
            arRecords(currStockIndex) = stockID

            ' When the user chooses Save, only btnUpdate runs in this branch. getRecord is called
            ' for the clicked stock only after "Don't Save" or when no update is pending.
            If txtRecInfo.Text = "PLEASE SAVE YOUR UPDATE" Then
                'check for save
                Dim bOk As Boolean
                bOk = savePrompt("record")
                If bOk = True Then
                    btnUpdate.PerformClick()
                Else
                    updatePrompt(False, "main")
                    getRecord(stockID)
                End If
            Else
                getRecord(stockID)
            End If

            ' getTransGrid reloads only when this stock differs from the cached stockTransID.
            getTransGrid(stockID)

            btnPrev.Enabled = True


            prevID = recordID

        End If
        Cursor.Current = Cursors.Arrow
        bLoading = False

    End Sub

    Public Function savePrompt(Optional ByVal field As String = "record") As Boolean
        ' A cMsgBox result of 1, the first button labelled "Save", gives True. Every other result
        ' gives False.
        If s3GBCode.cMsgBox("Save", "Don't Save", "You have an update to save before moving to the next " & field & ".", "Update Made", True, False) = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    End Class
