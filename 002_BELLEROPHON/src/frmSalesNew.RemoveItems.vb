' Removes order lines from a sales order, one at a time or all at once, keeping the database, the
' two item list views and the running price totals in step. Removing one line reads its detail
' row, subtracts its net value from the matching total box, writes the totals back to the order
' price row, deletes the detail and error rows, then drops the entry from both list views.
' Removing everything deletes every row for the order and zeroes the stored price fields through
' ClearOrderPricing. Both paths stamp the user modification and log the change when bRecChanges is
' set.
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports Microsoft.Office
Imports Microsoft.Win32

Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    Private Sub btnRemoveItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemoveItem.Click

        ' Access is checked against the form name and the clicked control's name, and a refusal
        ' exits without any message.
        If s3GBCode.CanUserAccess(myDad, Me.Name, sender.name, CStr(myDad.UserId), False) = False Then Exit Sub
        If lviewItems.SelectedItems.Count > 0 Then

            Dim dblListPrice As Double
            Dim strclass As String
            Dim strDiscount As Double
            Dim dblTotalDisc As Double
            Dim iType As Short
            Dim dblThisQty As Double
            Dim dblThisPrice As Double
            Dim rsItemDetail As ADODB.Recordset
            Dim dblThisList As Double

            dblListPrice = 0
            strDiscount = 0
            dblTotalDisc = 0
            strclass = ""

            ' cMsgBox returns 1 for the first button, "Yes", so any other answer leaves the order
            ' untouched.
            If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Remove this Item?", "Confirm Remove", False, False) = 1 Then
                Try

                    ' SubItems(18) of the selected row holds the detail row's SYSID, which is
                    ' joined straight into the filter text.
                    rsItemDetail = GetData("s3ORDERDETAIL", "*", "SYSID=" & lviewItems.SelectedItems.Item(0).SubItems(18).Text)
                    ' If no detail row matches, the totals are left as they are, but the delete
                    ' steps below still run.
                    If rsItemDetail.RecordCount > 0 Then
                        iType = GetItemType(rsItemDetail.Fields("sITEM").Value)
                        dblThisQty = 1
                        ' Type 14 lines pass through the same sums with dblThisQty fixed at 1.
                        dblThisList = rsItemDetail.Fields("sLIST").Value
                        If iType = 14 Then
                            dblListPrice = dblListPrice + (dblThisList * rsItemDetail.Fields("sQTY").Value * dblThisQty)
                            strDiscount = strDiscount + (rsItemDetail.Fields("sTOTALDISC").Value * rsItemDetail.Fields("sQTY").Value * dblThisQty)
                            If iType = 16 Then
                                txtVATAppl.Text = txtVATAppl.Text - ((dblThisList * rsItemDetail.Fields("sQTY").Value * dblThisQty) - (rsItemDetail.Fields("sTOTALDISC").Value * rsItemDetail.Fields("sQTY").Value * dblThisQty))
                            ElseIf iType = 18 Then
                                txtCarri.Text = txtCarri.Text - ((dblThisList * rsItemDetail.Fields("sQTY").Value * dblThisQty) - (rsItemDetail.Fields("STOTALDISC").Value * rsItemDetail.Fields("sQTY").Value * dblThisQty))
                            Else
                                txtFurn.Text = txtFurn.Text - ((dblThisList * rsItemDetail.Fields("sQTY").Value * dblThisQty) - (rsItemDetail.Fields("sTOTALDISC").Value * rsItemDetail.Fields("sQTY").Value * dblThisQty))
                            End If
                        Else
                            ' The line's net value is list times quantity minus discount times
                            ' quantity; list 100, qty 2, discount 10 gives 200 - 20 = 180 taken
                            ' off the total.
                            dblListPrice = dblListPrice + (dblThisList * rsItemDetail.Fields("sQTY").Value)
                            strDiscount = strDiscount + (rsItemDetail.Fields("sTOTALDISC").Value * rsItemDetail.Fields("sQTY").Value)
                            ' Type 16 lines reduce the appliance total, type 18 the carriage
                            ' total, and every other type the furniture total; each text box is
                            ' read as a number, reduced, and written back as text.
                            If iType = 16 Then
                                txtVATAppl.Text = txtVATAppl.Text - ((dblThisList * rsItemDetail.Fields("sQTY").Value) - (rsItemDetail.Fields("sTOTALDISC").Value * rsItemDetail.Fields("sQTY").Value))
                            ElseIf iType = 18 Then
                                txtCarri.Text = txtCarri.Text - ((dblThisList * rsItemDetail.Fields("sQTY").Value) - (rsItemDetail.Fields("sTOTALDISC").Value * rsItemDetail.Fields("sQTY").Value))
                            Else
                                txtFurn.Text = txtFurn.Text - ((dblThisList * rsItemDetail.Fields("sQTY").Value) - (rsItemDetail.Fields("sTOTALDISC").Value * rsItemDetail.Fields("sQTY").Value))
                            End If
                        End If
                    End If

                    ' Close has its own Try so that a failed close cannot stop the removal.
                    Try
                        rsItemDetail.Close()
                    Catch ex As Exception
                    End Try

                    If strDiscount <> 0 Then
                        ' The discount sum is scaled by the STD rate from s3EXTERNAL, so a
                        ' discount of 20 at a value of 20 adds 20 / 100 * 20 = 4; with no discount
                        ' the list price label is used in its place.
                        dblTotalDisc = dblTotalDisc + ((strDiscount / 100) * GetVATValue("s3EXTERNAL", "eVALUE", "eCODE='STD'"))
                    Else
                        dblTotalDisc = dblTotalDisc + ((CDbl(lblListPrice.Text) / 100) * GetVATValue("s3EXTERNAL", "eVALUE", "eCODE='STD'"))
                    End If

                    ' Stored totals change only when price calculation is on and the order is not
                    ' free of charge; both branches save the appliance total alongside the
                    ' carriage or furniture total.
                    If bCalcPrices = True Then
                        If IsFOC() = False Then
                            If iType = 18 Then
                                UpdateData("s3ORDERPRICE", "sCARR", CDbl(txtCarri.Text), "sORDERNO=" & iOrdNo)
                                UpdateData("s3ORDERPRICE", "sAPPL", CDbl(txtVATAppl.Text), "sORDERNO=" & iOrdNo)
                            Else
                                UpdateData("s3ORDERPRICE", "sFURN", CDbl(txtFurn.Text), "sORDERNO=" & iOrdNo)
                                UpdateData("s3ORDERPRICE", "sAPPL", CDbl(txtVATAppl.Text), "sORDERNO=" & iOrdNo)
                            End If
                        End If
                    End If
                    ' The database rows go first because both deletes read the SYSID from the
                    ' still-selected list row.
                    DelData("s3ORDERDETAIL", "SYSID=" & lviewItems.SelectedItems.Item(0).SubItems(18).Text)
                    DelData("s3ORDERDETAILERRORS", "SYSID=" & lviewItems.SelectedItems.Item(0).SubItems(18).Text)
                    Try
                        ' The class text is saved for the change log, and the price list entry at
                        ' the same index is removed while the selected row, and so its index,
                        ' still exists; the two lists are kept parallel by index.
                        strclass = lviewItems.SelectedItems.Item(0).SubItems(2).Text
                        lvItemsPrice.Items(lviewItems.SelectedItems.Item(0).Index).Remove()
                    Catch ex As Exception
                    End Try
                    Try
                        lviewItems.SelectedItems.Item(0).Remove()
                    Catch ex As Exception
                    End Try
                    txtQty.Focus()

                    ' Once the last line is gone there is nothing to save or clear, so both
                    ' buttons are disabled.
                    If lviewItems.Items.Count < 1 Then
                        btnRemoveAll.Enabled = False
                        btnSaveOrder.Enabled = False
                    End If
                    ' The modified stamp is written before GetUserUpdateInfo reads it back for
                    ' display.
                    UpdateUserModified()
                    GetUserUpdateInfo()

                    If bRecChanges = True Then
                        RecChange("Removed an Item '" & strclass & "'.")
                    End If
                    bItemsAmended = True

                Catch ex As Exception
                    cMsgBoxOK("Ok", "There was an Error Removing the Item.", "Error", False, False)
                End Try
            End If
        Else
            ' With nothing selected the button only disables saving.
            btnSaveOrder.Enabled = False
        End If

    End Sub
    Private Sub btnRemoveAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemoveAll.Click

        If s3GBCode.CanUserAccess(myDad, Me.Name, sender.name, CStr(myDad.UserId), False) = False Then Exit Sub


        If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Remove All the Items?", "Confirm Remove", False, False) = 1 Then
            RemoveAllItems()
        End If


    End Sub
    ''' <summary>
    ''' Any failure shows one error message, and steps that already ran, such as the deletes, are
    ''' not undone.
    ''' </summary>
    Private Sub RemoveAllItems()

        Try

            ' Detail rows are matched on sORDERID and error rows on eORDERID, each against the
            ' current order number.
            DelData("s3ORDERDETAIL", "sORDERID=" & iOrdNo)
            DelData("s3ORDERDETAILERRORS", "eORDERID=" & iOrdNo)
            lviewItems.Items.Clear()
            ' Both list views are cleared together so they stay parallel by index.
            lvItemsPrice.Items.Clear()
            btnRemoveAll.Enabled = False
            btnRemoveItem.Enabled = False
            bItemsAmended = True

            txtQty.Focus()

            ' The stored totals are zeroed only after the lines are gone, and this runs regardless
            ' of bCalcPrices.
            ClearOrderPricing()
            UpdateUserModified()
            GetUserUpdateInfo()

            If bRecChanges = True Then
                RecChange("Removed All the Items.")
            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Removing All Items.", "Error", False, False)
        End Try


    End Sub
    ''' <summary>
    ''' Every price column is reset to "0.00" and its paired "v" column to "0" for the current
    ''' order, then the row is stamped with the user and date.
    ''' </summary>
    Private Sub ClearOrderPricing()

        UpdateData("s3ORDERPRICE", "sFURN", "0.00", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sFURNv", "0", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sAPPL", "0.00", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sAPPLv", "0", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sTILE", "0.00", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sTILEv", "0", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sFITT", "0.00", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sFITTv", "0", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sFLOOR", "0.00", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sFLOORv", "0", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sENV", "0.00", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sENVv", "0", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sTILEFIT", "0.00", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sTILEFITv", "0", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sFLOORFIT", "0.00", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sFLOORFITv", "0", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sPARTP", "0.00", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sPARTPv", "0", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sCARR", "0.00", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sCARRv", "0", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sLOAD", "0.00", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sLOADv", "0", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sCOVER", "0.00", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sCOVERv", "0", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sSOLIDSURF", "0.00", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sSOLIDSURFv", "0", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sAPPLEXVAT", "0.00", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sAPPLEXVATv", "0", "sORDERNO=" & iOrdNo)
        ' Text values carry their own single quotes here, while the numeric values are passed
        ' bare.
        UpdateData("s3ORDERPRICE", "sOVERIDE", "'" & "False" & "'", "sORDERNO=" & iOrdNo)
        UpdateData("s3ORDERPRICE", "sOVERIDEVAT", "0.00", "sORDERNO=" & iOrdNo)

        UpdateData("s3ORDERPRICE", "sUSERMOD", Str(myDad.UserId), "sORDERNO=" & iOrdNo)
        ' The date is written in month/day/year order inside quotes.
        UpdateData("s3ORDERPRICE", "sUSERDATE", "'" & Format(Now(), "MM/dd/yyyy") & "'", "sORDERNO=" & iOrdNo)
    End Sub
    ''' <summary>
    ''' The handler is empty, so key presses in this box behave as they would with no handler.
    ''' </summary>
    Private Sub cboxItemHanding_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxItemHanding.KeyPress

    End Sub
End Class
