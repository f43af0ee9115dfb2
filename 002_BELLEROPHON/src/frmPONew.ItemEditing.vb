Partial Public Class frmPONew
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Sets myValidCustName when the typed text matches a customer name in arrCUSTNAME. Otherwise
    ''' it warns and returns focus to the combo.
    ''' </summary>
    Private Sub CheckCustName()
        Dim intLoop As Integer

        For intLoop = 0 To cboxCustName.Items.Count
            If cboxCustName.Text = arrCUSTNAME(intLoop).NAME Then
                myValidCustName = True
            End If
        Next

        If myValidCustName = False Then
            Call cMsgBoxOK("Ok", "The Customer Name is not valid. Please choose one from the list.", "Customer Name Error", False, False)
            cboxCustName.Focus()
        End If

    End Sub

    Private Sub cboxSuppName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxSuppName.KeyUp
        Call AutoComplete(cboxSuppName, e)
    End Sub

    Private Sub cboxCustName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxCustName.KeyUp
        Call AutoComplete(cboxCustName, e)
    End Sub

    Private Sub cboxEmpName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxEmpName.KeyUp
        Call AutoComplete(cboxEmpName, e)
    End Sub

    Private Sub txtJobNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJobNo.KeyPress
        'make sure we only have numbers, and the backspace key can be used.
        If Not (Char.IsNumber(e.KeyChar)) Then
            ' Non-digit keys are swallowed except backspace (character code 8).
            If Not (Asc(e.KeyChar).ToString = 8) Then e.Handled = True
        End If
    End Sub

    Private Sub lviewItems_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewItems.DoubleClick
        Dim rsTmp As ADODB.Recordset
        ' Only lines whose first column is "N" can be edited. Any other value is treated as
        ' authorised and refused.
        If (lviewItems.SelectedItems(0).SubItems(0).Text = "N") Then
            'So that I can loop through and change the values which have been
            'previously entered.
            txtCode.Text = lviewItems.SelectedItems(0).SubItems(1).Text
            ' A zero or non-numeric pack size is treated as 1 when turning the stored pack count
            ' back into units.
            If Val(lviewItems.SelectedItems(0).SubItems(32).Text) = 0 Then
                txtQty.Text = lviewItems.SelectedItems(0).SubItems(2).Text * 1
            Else
                txtQty.Text = lviewItems.SelectedItems(0).SubItems(2).Text * lviewItems.SelectedItems(0).SubItems(32).Text
            End If
            txtDesc.Text = lviewItems.SelectedItems(0).SubItems(3).Text
            txtNeworRep.Text = lviewItems.SelectedItems(0).SubItems(4).Text
            txtIntorExt.Text = lviewItems.SelectedItems(0).SubItems(5).Text
            ' Unit value is the line's ex-VAT value divided by packs and by pack size, which
            ' reverses the multiplication done when the line is updated.
            If Val(lviewItems.SelectedItems(0).SubItems(32).Text) = 0 Then
                txtItemValue.Text = CDec(lviewItems.SelectedItems(0).SubItems(6).Text) / CDec(lviewItems.SelectedItems(0).SubItems(2).Text)
            Else
                txtItemValue.Text = CDec(lviewItems.SelectedItems(0).SubItems(6).Text) / CDec(lviewItems.SelectedItems(0).SubItems(2).Text) / CDec(lviewItems.SelectedItems(0).SubItems(32).Text)
            End If
            txtVatable.Text = lviewItems.SelectedItems(0).SubItems(7).Text
            txtOurCode.Text = lviewItems.SelectedItems(0).SubItems(10).Text
            cboxEmpName.Text = lviewItems.SelectedItems(0).SubItems(11).Text
            lblDept.Text = lviewItems.SelectedItems(0).SubItems(12).Text
            txtRef.Text = lviewItems.SelectedItems(0).SubItems(13).Text
            txtCustName.Text = lviewItems.SelectedItems(0).SubItems(14).Text
            txtCustRef.Text = lviewItems.SelectedItems(0).SubItems(15).Text
            txtJobNo.Text = lviewItems.SelectedItems(0).SubItems(16).Text
            lblItemID.Text = lviewItems.SelectedItems(0).SubItems(28).Text
            rsTmp = New ADODB.Recordset
            txtCostCentre.Text = lviewItems.SelectedItems(0).SubItems(24).Text
            txtAccCode.Text = lviewItems.SelectedItems(0).SubItems(30).Text
            txtPackSize.Text = lviewItems.SelectedItems(0).SubItems(32).Text
            ' "I" shows the internal details panel. Any other value shows the external panel.
            If txtIntorExt.Text = "I" Then
                pInternal.Visible = True
                pExternal.Visible = False
            Else
                pInternal.Visible = False
                pExternal.Visible = True
            End If

            ' The update button is only enabled when amending is allowed on this form.
            If myCanAmend = True Then
                btnUpdateItem.Enabled = True
            End If

            ' The row index is kept so btnUpdateItem can write back to the same list view row.
            myListViewPos = lviewItems.SelectedItems(0).Index
        Else
            Call cMsgBoxOK("Ok", "You cannot change this item as it has been Authorised.", "Item Error", False, False)
            ' Clears the entry fields so nothing from the refused line is left for editing.
            btnClearItem.PerformClick()
        End If
    End Sub

    Private Sub btnUpdateItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdateItem.Click
        'all items are the same except for their quantity.
        'so find the item to be updated then change that

        Dim blnItemError As Boolean = False

        'Check the current item does not have errors
        blnItemError = CheckItemForErrors()

        ' Quantity is typed in units and stored in packs: 25 units with a pack size of 10 gives
        ' 2.5, which rounds up to 3 packs unless the override is ticked.
        If blnItemError = False Then
            txtQty.Text = txtQty.Text / txtPackSize.Text
            If chkboxOveridePOQty.Checked = False Then
                'The PO quantity is rounded up.
                txtQty.Text = RoundUp(txtQty.Text)
            End If

            ' The old line's figures must be read from the list view before they are overwritten
            ' further down. They are taken off the order totals first, then the new figures are
            ' added back. VAT is only taken off if the old line was marked vatable ("Y").
            If lviewItems.Items(myListViewPos).SubItems(7).Text = "Y" Then
                myItemVAT = lviewItems.Items(myListViewPos).SubItems(8).Text
            Else
                myItemVAT = 0
            End If

            myItemEXVAT = lviewItems.Items(myListViewPos).SubItems(6).Text
            myPOExVATTotal = myPOExVATTotal - (myItemEXVAT)
            ' VAT goes through Format so it is rounded to 2 dp, matching the rounded VAT that was
            ' added to the totals when the line was first entered.
            myItemTotal = myItemEXVAT + Format(myItemVAT, "######,##0.00")

            'Then change the totals off the form.

            'Set a value for myPOVATTotal for each item.
            myPOVATTotal = myPOVATTotal - Format(myItemVAT, "######,##0.00")

            'Set a value for myItemTotal for each item i.e. including vat
            myPOTotal = myPOTotal - myItemTotal

            'Output totals
            lblTotalExVAT.Text = Format(myPOExVATTotal, "######,##0.00")
            txtVAT.Text = Format(myPOVATTotal, "######,##0.00")
            lblTotal.Text = Format(myPOTotal, "######,##0.00")

            ' -------------------------------------------------------------------------------------- '
            ' So that we can correctly display the costs and calculate the costs on the Grid
            ' we need to extract the VAT, EXVATTotal and ITEMTotal and apply the Pack Size.
            ' -------------------------------------------------------------------------------------- '

            If txtVatable.Text = "Y" Then myItemVAT = txtQty.Text * txtItemValue.Text * txtPackSize.Text / 100 * myVAT Else myItemVAT = 0
            ' Ex-VAT value is packs × unit value × pack size. For example, 3 packs × 4.99 × 10 =
            ' 149.70, and with myVAT at 20 the VAT is 149.70 / 100 × 20 = 29.94.
            myItemEXVAT = txtQty.Text * txtItemValue.Text * txtPackSize.Text

            'So long as the item isn't vatable this calculation holds, otherwise we need to add the
            'formatted VAT value, otherwise the total will be wrong.
            myItemTotal = (txtQty.Text * txtItemValue.Text * txtPackSize.Text) + Format(myItemVAT, "######,##0.00")


            'Then assign the new values to the list view
            lviewItems.Items(myListViewPos).SubItems(1).Text = txtCode.Text
            ' Column 2 holds the quantity in packs, which is why the double-click handler
            ' multiplies it back by the pack size in column 32.
            lviewItems.Items(myListViewPos).SubItems(2).Text = txtQty.Text
            lviewItems.Items(myListViewPos).SubItems(3).Text = txtDesc.Text
            lviewItems.Items(myListViewPos).SubItems(4).Text = txtNeworRep.Text
            lviewItems.Items(myListViewPos).SubItems(5).Text = txtIntorExt.Text
            lviewItems.Items(myListViewPos).SubItems(6).Text = Format(myItemEXVAT, "######,##0.00")
            lviewItems.Items(myListViewPos).SubItems(7).Text = txtVatable.Text
            lviewItems.Items(myListViewPos).SubItems(8).Text = Format(myItemVAT, "######,##0.00")
            lviewItems.Items(myListViewPos).SubItems(9).Text = Format(myItemTotal, "######,##0.00")
            lviewItems.Items(myListViewPos).SubItems(10).Text = txtOurCode.Text
            lviewItems.Items(myListViewPos).SubItems(11).Text = cboxEmpName.Text
            lviewItems.Items(myListViewPos).SubItems(12).Text = lblDept.Text
            lviewItems.Items(myListViewPos).SubItems(13).Text = txtRef.Text
            lviewItems.Items(myListViewPos).SubItems(14).Text = txtCustName.Text
            lviewItems.Items(myListViewPos).SubItems(15).Text = txtCustRef.Text
            lviewItems.Items(myListViewPos).SubItems(16).Text = txtJobNo.Text
            ' The employee SYSID is found by the combo's selected index, so the order of
            ' cboxEmpName's items and arrEMPNAME must match. An external line with no employee
            ' selected stores 0, as btnAddItem does.
            If cboxEmpName.SelectedIndex >= 0 Then
                lviewItems.Items(myListViewPos).SubItems(17).Text = arrEMPNAME(cboxEmpName.SelectedIndex).SYSID
            Else
                lviewItems.Items(myListViewPos).SubItems(17).Text = "0"
            End If
            ' Stamps the line with the current user, time and date each time it is changed.
            lviewItems.Items(myListViewPos).SubItems(21).Text = Str(myDad.UserId)
            lviewItems.Items(myListViewPos).SubItems(22).Text = Format(Now, "HH:mm")  'Time
            lviewItems.Items(myListViewPos).SubItems(23).Text = Format(Now, "dd/MM/yyyy")    'Date
            lviewItems.Items(myListViewPos).SubItems(24).Text = txtCostCentre.Text
            lviewItems.Items(myListViewPos).SubItems(25).Text = lblCostCentreID.Text
            lviewItems.Items(myListViewPos).SubItems(28).Text = lblItemID.Text
            lviewItems.Items(myListViewPos).SubItems(30).Text = txtAccCode.Text
            lviewItems.Items(myListViewPos).SubItems(31).Text = lblAccCodeID.Text
            lviewItems.Items(myListViewPos).SubItems(32).Text = txtPackSize.Text


            'When adding the specific quantities back in, check to see
            'whether they should be vatable.

            'Re-declare myItemVAT to ensure no value is lost and so that we can
            'manipulate prices correctly.

            If txtVatable.Text = "Y" Then
                myItemVAT = txtQty.Text * txtItemValue.Text * txtPackSize.Text / 100 * myVAT
            Else
                myItemVAT = 0
            End If

            myItemEXVAT = txtQty.Text * txtItemValue.Text * txtPackSize.Text

            'So long as myItemTotal = myItemEXVAT + VAT when not VAT chargeable the total will be correct.
            'if vatable = True then add VAT has been charged.
            'The pack size is used as a multiplier.

            myPOExVATTotal = myPOExVATTotal + (myItemEXVAT)
            ' The new line total adds the rounded VAT, so the total agrees with the VAT shown in
            ' column 8.
            myItemTotal = (txtQty.Text * txtItemValue.Text * txtPackSize.Text) + Format(myItemVAT, "######,##0.00")

            'Set a value for myPOVATTotal for each item.
            myPOVATTotal = myPOVATTotal + Format(myItemVAT, "######,##0.00")

            'Set a value for myItemTotal for each item i.e. including vat
            myPOTotal = myPOTotal + myItemTotal

            'Output totals
            lblTotalExVAT.Text = Format(myPOExVATTotal, "######,##0.00")
            'txtVAT is used because the totals are friend withevents
            txtVAT.Text = Format(myPOVATTotal, "######,##0.00")
            lblTotal.Text = Format(myPOTotal, "######,##0.00")

            ' Reset everything else.
            Call ResetItem()

            ' After an update the form goes back to the internal panel with updating disabled
            ' until another line is double-clicked.
            pInternal.Visible = True
            pExternal.Visible = False
            btnUpdateItem.Enabled = False
            txtCode.Focus()
        End If

    End Sub

    Private Sub btnClearInt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearInt.Click
        'Internal
        cboxEmpName.Text = ""
        lblDept.Text = ""
        txtRef.Text = ""
    End Sub

    Private Sub btnClearExt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearExt.Click
        'External
        txtCustName.Text = ""
        txtCustRef.Text = ""
        txtJobNo.Text = ""
    End Sub

    Private Sub btnClearItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearItem.Click
        'Reset all controls
        Call ClearAllInfo()
        btnUpdateItem.Enabled = False

        txtCode.Focus()
    End Sub

    Private Sub txtAmendPO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAmendPO.KeyPress
        If Not (Char.IsNumber(e.KeyChar)) Then
            'Call the PO according to the number entered
            If Asc(e.KeyChar).ToString = 13 Then
                btnAmend.PerformClick()
            End If

            If Not (Asc(e.KeyChar).ToString = 8) Then e.Handled = True
        End If
    End Sub

    Private Sub txtAmendPO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmendPO.TextChanged
        ' Amend is only available once an order number has been typed.
        If Len(txtAmendPO.Text) < 1 Then
            btnAmend.Enabled = False
        Else
            btnAmend.Enabled = True
        End If
    End Sub

End Class
