' Event handlers for a stock-records form. They remove bill-of-materials rows, look up where a
' product is used as a component, add and remove routing stages, store or clear an item picture,
' and print a barcode label. They also show supplier prices in home currency and add supplier
' codes. Most handlers act on the current item held in iStockSYSCODE. They write through shared
' helpers (DELETEData, InsertData, UpdateData, GetNewSeed) or ADO recordsets on
' myDad.myConnection, then call a reload routine such as UpdateBom, UpdateRouting, GetItemImage or
' GetStockSuppliersInfo so the lists match the database again. ListView sub-item columns carry the
' database keys, and checked rows mark the targets of batch actions.
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Printing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Data.OleDb


Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

    Private Sub tvBOM_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub btRemoveSelSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemoveSelSub.Click
        ' Errors are ignored, so one failed deletion does not stop the remaining checked rows from
        ' being processed.
        On Error Resume Next
        Dim i As Integer
        For i = 0 To lvBOM.Items.Count - 1
            If lvBOM.Items(i).Checked = True Then
                ' Sub-item 3 of a BOM row holds that row's SYSID. The loop does not remove items
                ' itself, so indices stay valid until UpdateBom reloads the list.
                DELETEData("s3BILLOFMATERIALS", "SYSID =" & lvBOM.Items(i).SubItems(3).Text)
            End If
        Next
        UpdateBom(iStockSYSCODE)

        If lvBOM.Items.Count < 1 Then
            'We must fix the Database here as if you have no Sub then we need x1 to show this in the Audit Trail
            InsertData("s3BILLOFMATERIALS", "SYSID,bCHILD,bSTOCKID", _
                       GetNewSeed(myDad).ToString & "," & iStockSYSCODE.ToString & "," & iStockSYSCODE.ToString)
            ' The placeholder row has bCHILD and bSTOCKID both set to the current item, and the
            ' list is reloaded again so it shows that row.
            UpdateBom(iStockSYSCODE)
        End If
    End Sub

    Private Sub tbCode_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbCode.KeyUp
        ' Enter runs the same search as the code-search button by calling its handler directly
        ' with the key event arguments.
        If e.KeyData = Keys.Enter Then

            bCodeSearch_Click(sender, e)
        End If
    End Sub

    Private Sub lvColours_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvColours.ColumnClick
        ' Assigning a new comparer for the clicked column re-sorts the list by that column;
        ' lvRanges and lvBOM below work the same way.
        Me.lvColours.ListViewItemSorter = New ListViewItemComparer(e.Column)
    End Sub

    Private Sub lvRanges_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvRanges.ColumnClick
        Me.lvRanges.ListViewItemSorter = New ListViewItemComparer(e.Column)
    End Sub

    Private Sub lvBOM_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvBOM.ColumnClick
        Me.lvBOM.ListViewItemSorter = New ListViewItemComparer(e.Column)
    End Sub

    ''' <summary>
    ''' Lists the items whose bill-of-materials rows name the current product as bCHILD. The
    ''' product's sSTOCKID is looked up by its code, every BOM row with that bCHILD is read, and
    ''' each row's bSTOCKID is resolved to a code and description. lbSearchResults holds the display
    ''' text and lbSearchBACK holds the stock ID at the same index.
    ''' </summary>
    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFindComp.Click
        Try
            Dim oRecords As New ADODB.Recordset
            Dim sBOM As String
            Dim iCount As Integer
            Dim sCode As String

            tbCode.Text = lProductCode.Text
            iCount = 0

            Try
                ' Single quotes in the product code are doubled so codes containing apostrophes
                ' still form a valid SQL literal.
                sCode = GetDATA("sSTOCKID", "SELECT TOP 1 * FROM s3STOCKDESCRIPTION WHERE sOURCODE='" & Replace(lProductCode.Text, "'", "''") & "'")
                sBOM = "SELECT * FROM s3BILLOFMATERIALS where bCHILD=" & sCode

                oRecords.Open(sBOM, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockUnspecified)
                ' With no matching BOM rows, MoveFirst raises an error and the outer Catch clears
                ' both lists. The final block then overwrites the result label with the count, 0.
                oRecords.MoveFirst()

                lbSearchResults.Items.Clear()
                lbSearchBACK.Items.Clear()
                Do While Not oRecords.EOF
                    'so get the data here that matches
                    Dim oCompRecord As New ADODB.Recordset
                    Dim sCOMPQuery As String

                    ' A failed component lookup clears both lists and resets the count, but the
                    ' loop continues. For rows A, B and C where B fails, only C remains and the
                    ' count ends at 1.
                    Try
                        sCOMPQuery = "SELECT * FROM s3STOCKDESCRIPTION where sSTOCKID=" & oRecords.Fields("bSTOCKID").Value.ToString
                        oCompRecord.Open(sCOMPQuery, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockUnspecified)
                        oCompRecord.MoveFirst()
                        lbSearchResults.Items.Add(FixNull(oCompRecord.Fields("sOURCODE").Value) & " : " & FixNull(oCompRecord.Fields("sDescription").Value))
                        ' The stock ID is added in the same step as the display text, which keeps
                        ' the two lists index-aligned.
                        lbSearchBACK.Items.Add(FixNull(oCompRecord.Fields("sSTOCKID").Value).ToString)
                        iCount = iCount + 1
                        oCompRecord.Close()
                    Catch ex As Exception
                        lblResults.Text = "not found."
                        lbSearchResults.Items.Clear()
                        lbSearchBACK.Items.Clear()
                        iCount = 0
                    End Try
                    oRecords.MoveNext()
                Loop

            Catch ex As Exception
                lblResults.Text = "not found."
                lbSearchResults.Items.Clear()
                lbSearchBACK.Items.Clear()
            End Try
            ' The count is written whatever happened above; a Close that fails, for example on a
            ' recordset that never opened, is swallowed.
            Try
                lblResults.Text = iCount.ToString
                oRecords.Close()
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lvBOM_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvBOM.DoubleClick
        ' Sub-item 2 of a BOM row holds the component's stock ID. Val yields 0 for non-numeric
        ' text. The form then switches to the first tab and reloads every tab for that component.
        iStockSYSCODE = Val(lvBOM.SelectedItems(0).SubItems(2).Text)
        tcStock.SelectedIndex = 0
        UpdateTabs(iStockSYSCODE)
    End Sub

    Private Sub btLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLabel.Click

        ' A colour must be selected before a label is printed. Each click builds a new
        ' PrintDocument, so the PrintPage handler is attached only once per print.
        If lvColours.SelectedItems.Count > 0 Then
            Dim pd As New System.Drawing.Printing.PrintDocument()
            pd.DocumentName = "Printing a Barcode"
            Dim PrintSettings As PrintDialog
            PrintSettings = New PrintDialog()
            ' The PrintDialog is only constructed to reach its PrinterSettings and is never shown,
            ' so the label takes the default printer's paper size.
            pd.DefaultPageSettings.PaperSize = PrintSettings.PrinterSettings.DefaultPageSettings.PaperSize


            AddHandler pd.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL

            pd.Print()
        Else
            cMsgBoxOK("Ok", "You must select a Colour from the List.", "No Colour Selected", False, False)
        End If

    End Sub

    ''' <summary>
    ''' Draws one barcode label for the current item. Each text value starts as "na" and is replaced
    ''' from the joined query when a row is found.
    ''' </summary>
    Private Sub PrintDocumentOnPrintPageFromDLL(ByVal sender As Object, ByVal ppea As PrintPageEventArgs)

        Dim sDATA As String = "na"
        Dim sROSHORT As String = "na"
        Dim sBALANCT As String = "na"
        Dim sX As String = "na"
        Dim sY As String = "na"
        Dim sZ As String = "na"
        Dim sHANDING As String = "na"
        Dim sDESCMAT As String = "na"
        Dim sSQL1 As String
        Dim recSet As ADODB.Recordset
        ' The outer joins still return the item when it has no structure row or no material type;
        ' those fields then come back null.
        sSQL1 = "SELECT s3STOCKDESCRIPTION.*, s3STOCKSTRUCTURE.*, s3MATERIALTYPE.sDESCRIPTION as sDESCMAT FROM s3STOCKDESCRIPTION " + _
            "LEFT OUTER JOIN s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID " + _
            "LEFT OUTER JOIN s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID " + _
            "WHERE s3STOCKDESCRIPTION.sSTOCKID=" & iStockSYSCODE.ToString
        recSet = New ADODB.Recordset
        recSet.Open(sSQL1, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockUnspecified)
        ' With no row, MoveFirst throws and every value stays "na". A failure partway through
        ' keeps the values already read, so a missing column after sX still leaves sDATA and sX
        ' filled.
        Try
            recSet.MoveFirst()
            sDATA = recSet.Fields("sSHORTDESC").Value.ToString
            sX = recSet.Fields("sX").Value.ToString
            sY = recSet.Fields("sY").Value.ToString
            sZ = recSet.Fields("sZ").Value.ToString
            sHANDING = recSet.Fields("sHANDING").Value.ToString
            sDESCMAT = recSet.Fields("sDESCMAT").Value.ToString
        Catch ex As Exception
        End Try
        recSet.Close()

        Dim g As System.Drawing.Graphics = ppea.Graphics
        ' Millimetre units at scale 1 make every coordinate below a distance in mm, so the barcode
        ' sits 10 mm across and 38 mm down.
        g.PageUnit = GraphicsUnit.Millimeter
        g.PageScale = 1
        ' The bold fonts are derived from the fonts of the lFont and lFont2 labels and are
        ' disposed once drawing ends.
        Dim arialfont As Font = New Font(lFont.Font, FontStyle.Bold)
        Dim arialfont12 As Font = New Font(lFont2.Font, FontStyle.Bold)

        ' The barcode picture is refreshed for the printer's DPI before it is taken as a metafile
        ' and drawn.
        Barcode1.RefreshPrinterDPI()
        Dim thisBC As Metafile = Barcode1.Picture

        g.DrawImage(thisBC, 10, 38)

        g.DrawString(lProductCode.Text, arialfont12, Brushes.Black, 2, 3)

        g.DrawString(sDATA, arialfont, Brushes.Black, 2, 10)

        g.DrawString(sDESCMAT, arialfont, Brushes.Black, 2, 15)

        ' Prints the text after " in " in the colour label. InStr gives the 1-based start of " in
        ' ", and adding 4 skips it. For "RED in Gloss Black", InStr is 4, Mid starts at 8 and
        ' prints "Gloss Black". Without " in ", InStr is 0, so printing starts at the 4th
        ' character. The search ignores case.
        g.DrawString(Mid(lCODECOLOUR.Text, 4 + InStr(lCODECOLOUR.Text, " in ", CompareMethod.Text), lCODECOLOUR.Text.Length), arialfont, Brushes.Black, 2, 20)


        ' X, Y and Z share the 25 mm row and sit 15 mm apart.
        g.DrawString("X: " & sX, arialfont, Brushes.Black, 2, 25)
        g.DrawString("Y: " & sY, arialfont, Brushes.Black, 17, 25)
        g.DrawString("Z: " & sZ, arialfont, Brushes.Black, 32, 25)

        g.DrawString("Handing: " & sHANDING, arialfont, Brushes.Black, 2, 30)
        arialfont.Dispose()
        arialfont12.Dispose()

    End Sub

    ''' <summary>
    ''' Deletes each checked routing row by the SYSID in sub-item 4, then reloads and renumbers the
    ''' routing list.
    ''' </summary>
    Private Sub btnRemoveChkRoute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveChkRoute.Click
        Dim j As Int16
        If lvRoutes.Items.Count > 0 Then
            j = 0
            Try
                Do
                    If lvRoutes.Items(j).Checked = True Then

                        DELETEData("s3STOCKROUTING", "SYSID=" & lvRoutes.Items(j).SubItems(4).Text)
                        lvRoutes.Items(j).Remove()
                        ' Removing an item shifts the later indices, so j is set to -1 and the
                        ' increment restarts the scan at 0. Once every item is removed, Count is 0
                        ' and j is 0, which ends the loop.
                        j = -1
                    End If
                    j = j + 1
                Loop Until j = lvRoutes.Items.Count
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error Removing Routing.", "Error", False, False)
            End Try
            UpdateRouting(iStockSYSCODE)
            Reorderlist()
        End If

    End Sub

    ''' <summary>
    ''' Adds each checked route choice whose code (sub-item 0) is not already in lvRoutes. It
    ''' appends a display row, inserts a s3STOCKROUTING record for the current item, and reloads the
    ''' routing list at the end.
    ''' </summary>
    Private Sub btnAddChkChoices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddChkChoices.Click
        Dim j As Int16, i As Int16, Added As Boolean = False
        For j = 0 To lvRouteChoices.Items.Count - 1
            Try
                'Check if in Route Table, first.
                If lvRouteChoices.Items(j).Checked = True Then
                    If lvRoutes.Items.Count > 0 Then
                        ' Added becomes True on the first matching code and ends False when
                        ' nothing matches. Rows added earlier in this click are included, so a
                        ' code checked twice is added once.
                        For i = 0 To lvRoutes.Items.Count - 1
                            If lvRouteChoices.Items(j).SubItems(0).Text = lvRoutes.Items(i).SubItems(0).Text Then
                                Added = True
                                Exit For
                            Else
                                Added = False
                            End If
                        Next
                    End If

                    If Added = False Then
                        ' Unchecking raises ItemCheck, which restores the choice's normal
                        ' background.
                        lvRouteChoices.Items(j).Checked = False
                        Dim xSuppListView As New ListViewItem(lvRouteChoices.Items(j).SubItems(0).Text)
                        xSuppListView.SubItems.Add(lvRouteChoices.Items(j).SubItems(1).Text)
                        ' The display shows day-first time while the SQL literal below uses
                        ' month-first order, so 3 April appears as 03/04 but is sent as
                        ' '04/03/...'.
                        xSuppListView.SubItems.Add(Format(Now(), "dd/MM/yyyy HH:mm"))
                        xSuppListView.SubItems.Add(lvRouteChoices.Items(j).SubItems(2).Text)
                        xSuppListView.SubItems.Add(lvRouteChoices.Items(j).SubItems(3).Text)

                        lvRoutes.Items.Add(xSuppListView)


                        ' Sub-item 3 of the choice becomes sSTAGE, and GetNewSeed supplies the new
                        ' SYSID.
                        InsertData("s3STOCKROUTING", "sSTOCKID,sSTAGE,sTIME,SYSID", iStockSYSCODE.ToString & ",'" & _
                                 Replace(lvRouteChoices.Items(j).SubItems(3).Text, "'", "''") & "','" & Format(Now(), "MM/dd/yyyy HH:mm") & "'," & GetNewSeed(myDad).ToString)

                    End If
                End If
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error Adding Routing to Item.", "Error", False, False)
            End Try
        Next

        UpdateRouting(iStockSYSCODE)
        Reorderlist()

    End Sub

    Private Sub lvRouteChoices_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvRouteChoices.ItemCheck
        ' e.NewValue is tested because the item's Checked property has not yet changed while
        ' ItemCheck runs. Checked rows get myHighLightColor and unchecked rows return to the list
        ' background.
        If e.NewValue = CheckState.Checked Then

            lvRouteChoices.Items(e.Index).BackColor = myHighLightColor


        Else
            lvRouteChoices.Items(e.Index).BackColor = lvRouteChoices.BackColor
        End If
    End Sub

    Private Sub txtRouteCode_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' The key is discarded whenever AllowLetterOrDigit returns True.
        e.Handled = AllowLetterOrDigit(e.KeyChar)
    End Sub

    Private Sub txtRouteDesc_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

    End Sub

    Private Sub chkboxMadeIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxMadeIn.Click
        ' A CheckBox toggles Checked before raising Click, so the new state is read and saved at
        ' once as 1 or 0 in sMADEIN. The Tagged and publish boxes below do the same for sTAGGED
        ' and sPUBLISH.
        Dim sChecked As Integer
        If chkboxMadeIn.Checked = True Then
            sChecked = 1
        Else
            sChecked = 0
        End If
        UpdateData("s3STOCKDESCRIPTION", "sMADEIN", "sSTOCKID =" & iStockSYSCODE.ToString, sChecked.ToString)
    End Sub

    Private Sub chkboxTagged_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxTagged.Click
        Dim sChecked As Integer
        If chkboxTagged.Checked = True Then
            sChecked = 1
        Else
            sChecked = 0
        End If
        UpdateData("s3STOCKDESCRIPTION", "sTAGGED", "sSTOCKID =" & iStockSYSCODE.ToString, sChecked.ToString)
    End Sub

    Private Sub lvRoutes_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvRoutes.ItemCheck
        If e.NewValue = CheckState.Checked Then

            lvRoutes.Items(e.Index).BackColor = myHighLightColor

        Else
            lvRoutes.Items(e.Index).BackColor = lvRoutes.BackColor
        End If
    End Sub

    Private Sub cPub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cPub.Click
        Dim sChecked As Integer
        If cPub.Checked = True Then
            sChecked = 1
        Else
            sChecked = 0
        End If
        UpdateData("s3STOCKDESCRIPTION", "sPUBLISH", "sSTOCKID =" & iStockSYSCODE.ToString, (sChecked).ToString)
    End Sub

    Private Sub btAddImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddImage.Click
        Dim choofdlog As New OpenFileDialog() '///creates new menu
        choofdlog.Filter = "Picture Files (*.bmp;*.gif;*.jpg;*.wmf;*.emf;*.tif)|*.bmp;*.gif;*.jpg;*.wmf;*.emf;*.tif"
        choofdlog.Title = "Select the Image to Add"
        choofdlog.InitialDirectory = "c:\" '///start here
        '///if filename is entered
        If choofdlog.ShowDialog() <> Windows.Forms.DialogResult.Cancel _
        Or choofdlog.FileName <> "" _
        Then

            ' Proceeds only when cMsgBox returns 1, the value this code treats as confirmation.
            If cMsgBox("Yes", "No", "Are you sure you want to Add the Image to this Item?", "Confirm Adding Image", False, False) = 1 Then

                Dim rs As ADODB.Recordset = Nothing
                Dim BS As ADODB.Stream = Nothing
                Try
                    Dim strSQL As String

                    rs = New ADODB.Recordset
                    strSQL = "SELECT * FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & iStockSYSCODE.ToString
                    ' The keyset cursor with optimistic locking lets the row be edited and written
                    ' back with Update. If the item has no s3STOCKSTRUCTURE row, the field
                    ' assignment at EOF throws and the error message is shown.
                    rs.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

                    BS = New ADODB.Stream
                    BS.Type = ADODB.StreamTypeEnum.adTypeBinary
                    BS.Open()
                    ' The binary stream loads the whole file, and Read with no count returns all
                    ' of it as a byte array for the sIMAGE field.
                    BS.LoadFromFile(choofdlog.FileName)
                    rs.Fields("sIMAGE").Value = BS.Read()
                    rs.Update()

                    rs.Close()
                    BS.Close()
                    BS = Nothing
                    GetItemImage(iStockSYSCODE)
                    cMsgBoxOK("Ok", "The Image was Added to the Item.", "Success", False, False)
                Catch ex As Exception
                    ' On failure, the stream is closed and any pending edit is cancelled before
                    ' the recordset closes. The EOF check avoids cancelling when there is no
                    ' current record.
                    If BS IsNot Nothing AndAlso BS.State = ADODB.ObjectStateEnum.adStateOpen Then BS.Close()
                    If rs IsNot Nothing AndAlso rs.State = ADODB.ObjectStateEnum.adStateOpen Then
                        If Not rs.EOF AndAlso rs.EditMode <> ADODB.EditModeEnum.adEditNone Then rs.CancelUpdate()
                        rs.Close()
                    End If
                    cMsgBoxOK("Ok", "There was an Error Adding the Image File.", "Error", False, False)
                End Try

            End If

        End If

    End Sub

    Private Sub btRemoveImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemoveImage.Click

        If cMsgBox("Yes", "No", "Are you sure you want to Remove the Image?", "Confirm Image Removal", False, False) = 1 Then

            Try

                ' Clears the picture over myOleConnection rather than the ADO connection. The
                ' command does not open that connection, so it must already be open.
                Dim oCommand As New OleDbCommand

                oCommand.CommandText = "UPDATE s3STOCKSTRUCTURE SET sIMAGE=NULL WHERE sSTOCKID=" & iStockSYSCODE.ToString
                oCommand.Connection = myDad.myOleConnection

                ' ExecuteScalar runs the UPDATE and its result is ignored. GetItemImage then
                ' refreshes the displayed picture.
                oCommand.ExecuteScalar()

                GetItemImage(iStockSYSCODE)
                cMsgBoxOK("Ok", "The Image was Removed from the Item.", "Image Removed", False, False)
            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error Removing the Image.", "Error", False, False)
            End Try
        End If

    End Sub

    Private Sub pbLeftEdge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbLeftEdge.Click

    End Sub
    Private Sub lvSupplierPrices_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvSupplierPrices.ItemCheck
        ' Tints the checked supplier-price rows the same way as the route lists.
        If e.NewValue = CheckState.Checked Then

            lvSupplierPrices.Items(e.Index).BackColor = myHighLightColor


        Else
            lvSupplierPrices.Items(e.Index).BackColor = lvSupplierPrices.BackColor
        End If
    End Sub

    Private Sub lvSupplierPrices_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvSupplierPrices.SelectedIndexChanged
        ' Copies sub-items 0–9 of the selected price row into the detail labels; sub-item 5 is the
        ' price row's ID.
        If lvSupplierPrices.SelectedItems.Count > 0 Then
            lSuppCode.Text = lvSupplierPrices.SelectedItems(0).SubItems(0).Text
            lSuppDesc.Text = (lvSupplierPrices.SelectedItems(0).SubItems(1).Text)
            lRetCost.Text = (lvSupplierPrices.SelectedItems(0).SubItems(2).Text)
            lCommCost.Text = (lvSupplierPrices.SelectedItems(0).SubItems(3).Text)
            lLeadT.Text = (lvSupplierPrices.SelectedItems(0).SubItems(4).Text)
            lblSuppPriceID.Text = (lvSupplierPrices.SelectedItems(0).SubItems(5).Text)
            lMinOrdQty.Text = (lvSupplierPrices.SelectedItems(0).SubItems(6).Text)
            lPackSize.Text = (lvSupplierPrices.SelectedItems(0).SubItems(7).Text)
            lPackType.Text = (lvSupplierPrices.SelectedItems(0).SubItems(8).Text)
            lReqQty.Text = (lvSupplierPrices.SelectedItems(0).SubItems(9).Text)
            'change the Multi-Currency Data to Home Currency
            Try
                ' The supplier's currency comes from s3SUPPLIERS for the supplier in sub-item 2 of
                ' the selected lvSupps row. A value of 0 means none is set, and the prices are
                ' shown unchanged.
                Dim iHomeCurr As Long = GetID("SYSCURRENCIES", "s3SUPPLIERS", "SYSID=" & lvSupps.SelectedItems(0).SubItems(2).Text, myDad)
                If iHomeCurr = 0 Then
                    lRetCost1.Text = (lvSupplierPrices.SelectedItems(0).SubItems(2).Text)
                    lCommCost1.Text = (lvSupplierPrices.SelectedItems(0).SubItems(3).Text)
                Else
                    If iHomeCurr = GetID("SYSCURRENCIES", "agCURRENCIES", "bHOMECURR='True'", myDad) Then
                        lRetCost1.Text = (lvSupplierPrices.SelectedItems(0).SubItems(2).Text)
                        lCommCost1.Text = (lvSupplierPrices.SelectedItems(0).SubItems(3).Text)
                    Else
                        ' Foreign prices are divided by that currency's rEXCHRATE and shown to two
                        ' decimals, so a cost of 12.00 at a rate of 1.2 shows "10.00".
                        Dim sExhangeRate As Double = GetDouble("rEXCHRATE", "agCURRENCIES", "SYSCURRENCIES=" & iHomeCurr.ToString, myDad)
                        lRetCost1.Text = Format((CDbl(lvSupplierPrices.SelectedItems(0).SubItems(2).Text) / sExhangeRate), "0.00")
                        lCommCost1.Text = Format((CDbl(lvSupplierPrices.SelectedItems(0).SubItems(3).Text) / sExhangeRate), "0.00")
                    End If
                End If


            Catch ex As Exception
                cMsgBoxOK("Ok", "Error Displaying the converted Home Prices for the Supplier Item Selected.", "Error", False, False)
            End Try

        Else
            ' Changing selection first raises this event with nothing selected, so the labels
            ' clear before the new row fills them.
            ClearSuppPriceInfo()
        End If
    End Sub

    Private Sub ClearSuppPriceInfo()
        lSuppCode.Text = ("")
        lSuppDesc.Text = ("")
        lRetCost.Text = ("")
        lCommCost.Text = ("")
        lRetCost1.Text = ("")
        lCommCost1.Text = ("")
        lLeadT.Text = ("")
        lMinOrdQty.Text = ("")
        lPackSize.Text = ("")
        lPackType.Text = ("")
        ' The price ID label is reset to "0" rather than empty text, which keeps it numeric.
        lblSuppPriceID.Text = "0"
        lReqQty.Text = ("")
    End Sub

    Private Sub btClearPrices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClearPrices.Click
        ClearSuppPriceInfo()
    End Sub

    ''' <summary>
    ''' Stores the shortest supplier lead time for the selected range costing (sub-item 3 of
    ''' lvRanges) and shows it. With no supplier rows, the value 999 is kept.
    ''' </summary>
    Private Sub CalcLowestLeadTime()
        Dim i As Int16 = 0
        Dim iLeadT As Int16
        Dim sQ As String = ""
        Dim rs As ADODB.Recordset
        iLeadT = 999

        rs = New ADODB.Recordset
        sQ = "SELECT TOP (1) sLEADTIME FROM s3STOCKSUPPLIERS "
        sQ = sQ & "WHERE (sRANGECOSTID = " & lvRanges.SelectedItems(0).SubItems(3).Text & ") ORDER BY sLEADTIME ASC"
        ' A keyset cursor is used because ADO reports a real RecordCount for it, whereas a dynamic
        ' cursor can report -1. TOP 1 with ascending order returns the smallest lead time.
        rs.Open(sQ, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        If rs.RecordCount > 0 Then
            iLeadT = FixNullInt((rs.Fields("sLEADTIME").Value))
        End If
        rs.Close()

        UpdateData("s3STOCKRANGECOSTING", "sLEADTIME", "SYSID=" & lvRanges.SelectedItems(0).SubItems(3).Text, iLeadT.ToString)
        lLeadTime.Text = iLeadT

    End Sub

    Private Sub btAddNewCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddNewCode.Click
        Dim bError As Boolean = False
        'Check if we have data, first.

        If tbNewSuppCode.Text = "" Then bError = True
        ' Any missing code, description, range selection or supplier selection makes the click do
        ' nothing.
        If tbNewSuppDesc.Text = "" Then bError = True
        If lvRanges.SelectedItems.Count < 1 Then bError = True
        If lvSupps.SelectedItems.Count < 1 Then bError = True



        If bError = False Then
            If cMsgBox("Yes", "No", "Are you sure you want to Add the New Code Details?", "Confirm New Code", False, False) = 1 Then

                Try

                    Dim iRange As Int16 = 0
                    Dim MyStr As String
                    Dim MyDel As String
                    Dim sFields As String
                    Dim sValues As String
                    MyDel = CheckString(tbNewSuppCode.Text)
                    MyStr = CheckString(tbNewSuppDesc.Text)
                    sFields = "SYSID,sSUPPLIERID,sSUPPCODE,sSUPPDESC,sRETAILCOST,sCOMMCOST,sLEADTIME,sDATEOFCOST,sRANGECOSTID,sREQQTY,sMINORDQTY,sPACKSIZE"
                    sValues = ""
                    ' Builds the value list in field order: new seed, supplier ID, code,
                    ' description, then zero costs and lead time. It adds today's date as
                    ' MM/dd/yyyy and the range-costing ID, and sets the required, minimum-order
                    ' and pack quantities to 1. Supplier 7 with range 42 gives
                    ' "seed,7,'code','desc',0,0,0,'date',42,1,1,1".
                    sValues = GetNewSeed(myDad).ToString & "," & lvSupps.SelectedItems(0).SubItems(2).Text & ",'" & MyDel & "','" & MyStr & "',0,0,0,'" & Format(Now(), "MM/dd/yyyy") & "'," & lvRanges.SelectedItems(0).SubItems(3).Text & ",1,1,1"
                    InsertData("s3STOCKSUPPLIERS", sFields, sValues)

                    ' The price list is reloaded for the same range and supplier, and the supplier
                    ' entry fields are cleared through their button.
                    GetStockSuppliersInfo(lvSupplierPrices, lvRanges.SelectedItems(0).SubItems(3).Text, lvSupps.SelectedItems(0).SubItems(2).Text)
                    btClearSupp.PerformClick()
                    cMsgBoxOK("Ok", "The New Code was Added.", "Success", False, False)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "There was an Error Adding the New Supplier Code.", "Error", False, False)
                End Try

            End If

        End If
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        Try
            Dim i As Int16 = 0
            ' Checks every item in the list GetFocusedListView returns. Each check raises
            ' ItemCheck, so the highlight is applied too. If Nothing is returned, the exception is
            ' swallowed.
            Dim tListView As ListView = GetFocusedListView()
            For i = 0 To tListView.Items.Count - 1
                tListView.Items(i).Checked = True
            Next
            tListView = Nothing
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DeSelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeSelectAllToolStripMenuItem.Click
        Try
            Dim i As Int16 = 0
            ' Unchecks every item in the focused list the same way, and ItemCheck restores each
            ' row's background.
            Dim tListView As ListView = GetFocusedListView()
            For i = 0 To tListView.Items.Count - 1
                tListView.Items(i).Checked = False
            Next
            tListView = Nothing
        Catch ex As Exception
        End Try
    End Sub

End Class
