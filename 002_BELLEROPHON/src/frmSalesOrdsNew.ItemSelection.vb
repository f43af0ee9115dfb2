' Handles the order-items grid on the sales order form: loading a row into the edit fields,
' styling rows and colour cells, and adding items. Pressing Enter on a focused row runs PopItem.
' PopItem copies the row's cells into the edit controls and stores the quantity, prices and
' worktop sizes in form-level "old" variables. It also looks up the product type, the sold-by mode
' and the line notes from the database. AddAnItem calls AddItem once, or once per unit when the
' stock type splits quantities, and on success logs the change, clears the fields and can reload
' the items. Colour-code search and market-lead source lookups also live here.
Imports ADODB
Imports BELLEROPHON.s3GBCode

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    ' add item variables

    Private Sub PopItem()
        ' populates an order item from grid to edit
        Dim myProdType As String
        ' Nothing is loaded while the order is locked, so a locked order's lines can't be picked
        ' up for editing.
        If bOrderLocked = False Then
            ' When the view's focused-row fore colour is red, only quantity and code are loaded
            ' (the Else branch), with no lookups, notes or range/colour repopulation.
            If GridViewOrdItems.Appearance.FocusedRow.ForeColor <> Color.Red Then
                ' test here is limiting I also want to be able to pick up promotions and amend those - think it is ok now
                lblSTOCKID.Text = CStr(GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "STOCKID"))
                ' myOldQty keeps the quantity as it was before editing; the CInt here is outside
                ' any Try, so a non-numeric Qty cell raises out of PopItem.
                txtQty.Text = GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "Qty").ToString
                myOldQty = CInt(txtQty.Text)
                txtItem.Text = GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "Code").ToString
                txtItemDesc.Text = GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "Description").ToString
                txtItemRange.Text = GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "Range").ToString
                txtItemCarcass.Text = GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "Colour").ToString
                Try
                    ' The column is found by the label's caption text, so the grid field name must
                    ' match LabelControl42.Text; if it doesn't, the error is swallowed and the box
                    ' keeps its previous value.
                    txtItemHandle.Text = GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, LabelControl42.Text).ToString
                Catch ex As Exception
                End Try
                Try
                    txtItemDrawerHandle.Text = GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, LabelControl43.Text).ToString
                Catch ex As Exception
                End Try
                cboxItemHanding.Text = GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "Handing").ToString
                Try
                    cboxItemDecEnd.Text = GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, LabelControl71.Text).ToString
                Catch ex As Exception
                End Try
                Try
                    cboxItemDecHand.Text = GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, LabelControl72.Text).ToString
                Catch ex As Exception
                End Try
                ' An empty ID cell maps to 0 instead of letting CLng fail on "": "" gives 0, "17"
                ' gives 17. The same pattern follows for carcass, handle and drawer IDs.
                If GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "RANGEID").ToString <> "" Then
                    iItemRangeID = CLng(GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "RANGEID").ToString)
                Else
                    iItemRangeID = 0
                End If
                If GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "CARCID").ToString <> "" Then
                    iItemCarcassID = CLng(GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "CARCID").ToString)
                Else
                    iItemCarcassID = 0
                End If
                If GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "HANDLEID").ToString <> "" Then
                    iItemHandleID = CLng(GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "HANDLEID").ToString)
                Else
                    iItemHandleID = 0
                End If
                If GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "DRAWERID").ToString <> "" Then
                    iItemDrawerHandleID = CLng(GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "DRAWERID").ToString)
                Else
                    iItemDrawerHandleID = 0
                End If
                myProdType = ""
                ' GetProdType runs one query per field, so the description and the type code come
                ' from two separate round trips.
                myProdType = GetProdType(GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "STOCKID").ToString, "PRODTYPE")
                txtItemType.Text = myProdType
                lblITEMTYPEID.Text = GetProdType(GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "STOCKID").ToString, "TYPE")
                ' If either cell can't be read, myOldDiscPrice keeps whatever it held before, and
                ' lblListPrice keeps its prior text for the CDbl below.
                Try
                    lblListPrice.Text = GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "Item List").ToString
                    myOldDiscPrice = CDbl(GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "Item Disc").ToString)
                Catch ex As Exception
                End Try
                myOldItemType = lblITEMTYPEID.Text
                myOldListPrice = CDbl(lblListPrice.Text)

                ' bPIECES on the item's stock type decides whether worktop length and depth apply;
                ' the type code has apostrophes doubled before it goes into the SQL.
                If GetBool("bPIECES", "s3STOCKTYPES", "sTYPECODE='" & Replace(lblITEMTYPEID.Text, "'", "''") & "'", myDad) = True Then
                    ' Sold by "L" shows length only and forces depth to "0"; "A" shows both. Any
                    ' other sold-by code leaves these controls as they were.
                    If getItemSoldBy(lblSTOCKID.Text) = "L" Then
                        lblWtopDepth.Visible = False
                        txtWtopDepth.Visible = False
                        txtWtopDepth.Text = "0"
                        lblWtopLen.Visible = True
                        txtWtopLen.Visible = True
                        txtWtopLen.Text = GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "Length").ToString
                        myOldWtopLen = CDbl(txtWtopLen.Text)
                    End If
                    If getItemSoldBy(lblSTOCKID.Text) = "A" Then
                        lblWtopLen.Visible = True
                        txtWtopLen.Visible = True
                        lblWtopDepth.Visible = True
                        txtWtopDepth.Visible = True
                        txtWtopLen.Text = GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "Length").ToString
                        myOldWtopLen = CDbl(txtWtopLen.Text)
                        txtWtopDepth.Text = GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "Depth").ToString
                        myOldWtopDepth = CDbl(txtWtopDepth.Text)
                    End If
                Else
                    ' Types not sold in pieces hide both size boxes and reset them to "0".
                    lblWtopLen.Visible = False
                    txtWtopLen.Visible = False
                    lblWtopDepth.Visible = False
                    txtWtopDepth.Visible = False
                    txtWtopLen.Text = "0"
                    txtWtopDepth.Text = "0"
                End If

                ' Notes are read fresh from s3ORDERDETAIL by the row's SYSID rather than taken
                ' from the grid's Notes column.
                txtItemNotes.Text = GetItemNotes()

                btnAddItem.Enabled = True
                btnUpdateItem.Enabled = True

                ' Range and colour lists are rebuilt for this stock item only after every field
                ' above is filled; the swap-type check comes last.
                PopRangesForItem(lblSTOCKID.Text, False, False)
                PopColoursForItem(lblSTOCKID.Text, False, False)

                CheckSwapTypeChoice(lblSTOCKID.Text)
            Else
                txtQty.Text = GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "Qty").ToString
                myOldQty = CInt(txtQty.Text)
                txtItem.Text = GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "Code").ToString
                btnAddItem.Enabled = True
                btnUpdateItem.Enabled = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Returns "" when the row has no detail record or any step fails; Finally closes the recordset
    ''' only if it actually opened, so a failed Open doesn't raise again on Close.
    ''' </summary>
    Private Function GetItemNotes() As String
        GetItemNotes = ""
        Dim RsP As New Recordset
        Dim strSQL As String = ""
        Try
            strSQL = "SELECT sLINENOTES FROM s3ORDERDETAIL WHERE SYSID=" & GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "SYSID").ToString
            ' Cursor type 1 is the ADO keyset cursor, which gives a real RecordCount for the check
            ' below.
            RsP.Open(strSQL, myDad.myConnection, 1, -1)
            If RsP.RecordCount > 0 Then
                GetItemNotes = FixNull(RsP.Fields("sLINENOTES").Value)
            End If
        Catch ex As Exception
        Finally
            If RsP.State <> ObjectStateEnum.adStateClosed Then RsP.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns "" on any error, including an empty result where MoveFirst throws. The ID is
    ''' concatenated unquoted, so it must be numeric. PopItem calls this twice per row.
    ''' </summary>
    Private Function getItemSoldBy(ByVal sysid As String) As String
        ' called from funtion PopItem
        getItemSoldBy = ""
        Try
            Dim rsI As Recordset = GetData("s3STOCKDESCRIPTION", "sSOLDBY", "s3STOCKDESCRIPTION.sSTOCKID=" & sysid)
            rsI.MoveFirst()
            getItemSoldBy = FixNull(rsI.Fields("sSOLDBY").Value)
            rsI.Close()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Unlike the other lookups this has no Try, so a failed query raises to the caller (PopItem).
    ''' The stock ID is concatenated unquoted and must be numeric.
    ''' </summary>
    Private Function GetProdType(ByVal myStockID As String, ByVal myField As String) As String
        GetProdType = ""
        Dim RsP As Recordset
        Dim strSQL As String = ""
        RsP = New Recordset
        strSQL = "SELECT s3STOCKDESCRIPTION.sOURCODE AS CODE,s3STOCKTYPES.sTYPEDESC AS PRODTYPE,s3STOCKTYPES.sTYPECODE AS TYPE FROM s3STOCKDESCRIPTION LEFT OUTER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID WHERE s3STOCKDESCRIPTION.sSTOCKID=" & myStockID
        RsP.Open(strSQL, myDad.myConnection, 1, -1)
        If RsP.RecordCount > 0 Then
            ' The outer join gives DBNull for stock with no type, and FixNull turns that into "".
            GetProdType = FixNull(RsP.Fields(myField).Value)
        End If
        RsP.Close()
    End Function

    ''' <summary>
    ''' Focusing a row shows its notes and disables Update until PopItem re-enables it; Remove is
    ''' allowed only on unlocked orders. Negative handles (no data row) clear the notes and disable
    ''' both buttons.
    ''' </summary>
    Private Sub GridViewOrdItems_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewOrdItems.FocusedRowChanged
        If e.FocusedRowHandle >= 0 Then
            meItemNotes.Text = CStr(GridViewOrdItems.GetRowCellValue(e.FocusedRowHandle, "Notes"))
            btnUpdateItem.Enabled = False
            If bOrderLocked = False Then
                btnRemoveItem.Enabled = True
            Else
                btnRemoveItem.Enabled = False
            End If
        Else
            meItemNotes.Text = ""
            btnUpdateItem.Enabled = False
            btnRemoveItem.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only Enter on a real data row (handle 0 or more) loads it for editing.
    ''' </summary>
    Private Sub GridViewOrdItems_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewOrdItems.KeyDown
        If GridViewOrdItems.FocusedRowHandle >= 0 Then
            If e.KeyCode = Keys.Enter Then
                PopItem()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared by both item grids. sender is used late-bound as the view, and COLVAL is read as an
    ''' ARGB integer.
    ''' </summary>
    Private Sub GridViewOrdItems_RowCellStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridViewOrdItems.RowCellStyle, GridViewOrdItemsP.RowCellStyle
        ' this checks the contents of the carcass colour and sets the background and text colours to suit
        Dim myBackColour As Color
        Try
            If e.Column.FieldName = "Colour" Then
                e.Appearance.BackColor = Color.FromArgb(CInt(sender.GetRowCellValue(e.RowHandle, "COLVAL")))
                myBackColour = e.Appearance.BackColor
                ' Brightness picks readable text. White (255,255,255) has brightness 1.0 and gets
                ' black text; navy (0,0,128) has (0.502+0)/2 ≈ 0.25 and gets white.
                If myBackColour.GetBrightness > 0.5 Then
                    e.Appearance.ForeColor = Color.Black
                Else
                    e.Appearance.ForeColor = Color.White
                End If
            End If
        Catch ex As Exception
            ' this will handle all errors and set back colours and fore colours
            e.Appearance.ForeColor = Color.Black
            ' Any failure, such as a null or non-numeric COLVAL, falls back to black text on
            ' white.
            e.Appearance.BackColor = Color.White
        End Try
    End Sub

    ''' <summary>
    ''' A list price of 0 or less turns the row text red, and non-empty Notes underline it. Both
    ''' checks share one Try, so if the price comparison throws, the underline is skipped too.
    ''' </summary>
    Private Sub GridViewOrdItems_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridViewOrdItems.RowStyle
        Try
            'if an item price is 0 or less then make the text red
            If GridViewOrdItems.GetRowCellValue(e.RowHandle, "Item List") <= 0 Then e.Appearance.ForeColor = Color.Red
            If GridViewOrdItems.GetRowCellValue(e.RowHandle, "Notes") <> "" Then e.Appearance.Font = New Font(GridOrdItems.Font, FontStyle.Underline)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GridViewOrdItemsP_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewOrdItemsP.FocusedRowChanged
    End Sub

    ''' <summary>
    ''' Same styling as the main grid, applied to the P grid using its own font.
    ''' </summary>
    Private Sub GridViewOrdItemsP_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridViewOrdItemsP.RowStyle
        Try
            'if an item price is 0 or less then make the text red
            If GridViewOrdItemsP.GetRowCellValue(e.RowHandle, "Item List") <= 0 Then e.Appearance.ForeColor = Color.Red
            If GridViewOrdItemsP.GetRowCellValue(e.RowHandle, "Notes") <> "" Then e.Appearance.Font = New Font(GridOrdItemsP.Font, FontStyle.Underline)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtLevel1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLevel1.KeyPress

    End Sub

    Private Sub txtLevel1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLevel1.SelectedIndexChanged
    End Sub

    Private Sub txtDefColSearch_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtDefColSearch.ButtonClick
        SearchColByCode()
    End Sub

    Private Sub txtDefColSearch_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefColSearch.EditValueChanged

    End Sub

    ''' <summary>
    ''' Enter runs the same search as the search-box button.
    ''' </summary>
    Private Sub txtDefColSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDefColSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            SearchColByCode()
        End If
    End Sub

    ''' <summary>
    ''' Searches available colours whose code contains the typed text, which first goes through
    ''' CheckString. ShowLookupGrid receives txtDefCarcass and returns the chosen ID. A non-zero ID
    ''' clears the search box; 0 leaves the text for another try. Empty text does nothing.
    ''' </summary>
    Private Sub SearchColByCode()
        Dim myColourID As Long
        If txtDefColSearch.Text <> "" Then
            myColourID = 0
            myColourID = ShowLookupGrid(myDad, "SELECT SYSID AS ID, cCODE AS Code, cNAME AS Colour FROM s3COLOURS WHERE cCODE LIKE '%" & CheckString(txtDefColSearch.Text) & "%' AND cAVAILABLE='True'", txtDefCarcass, "Colour", "ID", True)
            If myColourID <> 0 Then
                ' clear the colour search box and get me out of here
                txtDefColSearch.Text = ""
            End If
        End If
    End Sub

    Private Sub txtSourceMaster_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSourceMaster.SelectedIndexChanged
    End Sub

    Private Sub txtSourceMaster_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSourceMaster.TextChanged
        ' bFormStart stops the detail list being rebuilt while the form is still loading its
        ' values.
        If Not bFormStart Then
            ' The parent's SYSID is looked up by its name and then used unquoted as SOURCEPARENT
            ' to list its child sources.
            Dim ParentID As String = GetID("SYSID", "s3MARKETLEADS", "SOURCENAME='" + Replace(txtSourceMaster.Text, "'", "''") + "'").ToString
            PopComboBox(txtSourceDetail, "SELECT SOURCENAME FROM s3MARKETLEADS WHERE SOURCEPARENT=" & ParentID & " ORDER BY SOURCENAME ASC", "SOURCENAME", False)
        End If
    End Sub

    Private Sub GridViewFindCodes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewFindCodes.DoubleClick
        ' Double-clicking a real row behaves like clicking the Use Code button.
        If GridViewFindCodes.FocusedRowHandle >= 0 Then
            btnUseCode.PerformClick()
        End If
    End Sub

    Private Sub btnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddItem.Click
        ' new sub to handle child
        If CanUserAccess(myDad, Me.Name, CStr(sender.name), myDad.UserId.ToString, False) = True Then
            AddAnItem(False, -1, -1)
        End If
    End Sub

    ''' <summary>
    ''' A promo item skips the stock lookup and is flagged as added via promo; the promo value and
    ''' type are passed straight through to AddItem.
    ''' </summary>
    Private Sub AddAnItem(ByVal bPromoItem As Boolean, ByVal myPromoValue As Double, ByVal myPromoType As Integer)
        Dim bOK As Boolean
        Dim bDoStockLookup As Boolean
        Dim bViaPromo As Boolean
        Try
            bDoStockLookup = True
            bViaPromo = False
            bOK = False
            ' Ok so now I have changed so it can set the promo type and value BUT this is all to do with the BUYXGETX offer type - does nat effect the Free Carriage or % Discount

            If bPromoItem = True Then
                bDoStockLookup = False
                bViaPromo = True
            End If

            Dim i, iQty As Short

            ' When the stock type splits quantities, a qty of 3 sets txtQty to "1" and calls
            ' AddItem three times with bMultiAdd True. bOK reflects only the last call.
            If GetBool("bSPLITSOQTYS", "s3STOCKTYPES", "sTYPECODE='" & Replace(lblITEMTYPEID.Text, "'", "''") & "'", myDad) Then
                i = 0
                ' CShort fails on non-numeric text or values above 32767 and lands in the outer
                ' Catch. A qty of 0 skips the loop, so bOK stays False and nothing below runs.
                iQty = CShort(txtQty.Text)

                txtQty.Text = "1"   ' set the qty to 1 for multi adds
                bMultiAdd = True
                For i = 1 To iQty
                    bOK = AddItem(bDoStockLookup, bViaPromo, myPromoValue, myPromoType)
                Next
                bMultiAdd = False
            Else
                bMultiAdd = False
                bOK = AddItem(bDoStockLookup, bViaPromo, myPromoValue, myPromoType)
            End If

            ' User-modified details are updated whenever an add succeeds, whether or not anything
            ' else changed.
            If bOK = True Then
                ' update the USered info irrespective of altered or not
                UpdateUserModified()
                ' and update the changes to the orderchanges database
                GetUserUpdateInfo()
                ' The change log entry and the order version bump happen only when change
                ' recording is on.
                If bRecChanges = True Then
                    RecChange("Added a New Item '" & txtItem.Text & "'.")
                    'update the order version to the server
                    IncOrdVer()
                End If

                ' clear the fields upon completion
                ClearItemInfo()

                bItemsAmended = True
                ' this is used to refresh the Planit side of things should it be an "Auto" order
                ' it however does not effect the Priced orders - no drawer handles will get through if 
                ' the Item is not in Planit
                If PlanitItemErrors = True Then
                    ' Items are reloaded only when PlanitItemErrors is set; ClearItemInfo has
                    ' already run, so the edit fields are empty by then.
                    GetOrderItems()
                End If
            End If
        Catch ex As Exception
            ' Any exception, from the adds or from the follow-up steps, ends in this single
            ' generic message.
            cMsgBoxOK("Ok", "There was an Error Adding the Item.", "Error", False, False)
        End Try
    End Sub


End Class
