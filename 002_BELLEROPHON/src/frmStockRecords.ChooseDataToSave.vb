' Commits an inline edit to the stock record database and then refreshes whatever depends on it.
' The edit box's Tag names the label that was edited, and ChooseDataToSave uses it to pick the
' table, column and row key for UpdateData or CheckAndUpdate. The label's previous text is kept so
' it can be put back when a change is refused or throws. When the current level changes, the stock
' location count is shifted by the same difference. After a lead-time change,
' SelectSuppAfterLeadTimeCalc reselects the edited supplier price row in the reloaded list.
Imports BELLEROPHON.StockAndSuppliers
Imports BELLEROPHON.StockAndSuppliers.clsStockSearch
Imports BELLEROPHON.StockAndSuppliers.clsStockInfo
Imports BELLEROPHON.StockAndSuppliers.clsSupplierInfo
Imports BELLEROPHON.cParcel
Imports BELLEROPHON.StockAndSuppliers.clsGlobalVariables
Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form

#Region " Control Arrays "
#End Region

#Region " Used Variables "

#End Region

#Region " Used Functions "

    ''' <summary>
    ''' Writes the edited value for the control named in EditBox.Tag, then hides the edit box.
    ''' Fields are keyed by one of four things: the stock id, a range or supplier price SYSID, a
    ''' colour id plus the stock id, or a location SYSID.
    ''' </summary>
    Private Sub ChooseDataToSave()
        Dim S As String
        Dim iCurrentLevel As Integer
        Dim iNewcurr As Integer
        Dim iNewLoc As Integer
        Dim iRangeCurrentLevel As Integer
        Dim iNewRangeCurrentLevel As Integer
        Dim iNewRangeLoc As Integer
        ' S keeps the text shown before the edit. It is restored whenever a change is refused or
        ' fails, and the current-level cases read it as the old number when working out the
        ' difference.
        S = lUpdateLabel.Text
        lUpdateLabel.Text = EditBox.Text
        Try
            ' A Tag that matches no case writes nothing, but the label keeps the new text. A
            ' Nothing Tag makes ToString throw; the Catch below handles it by restoring S and
            ' showing the message.
            Select Case EditBox.Tag.ToString
                Case ("lProductCode")
                    ' An empty code is rejected silently by restoring the old text. A code that
                    ' CheckCodeExists reports as already present is rejected with a message, so
                    ' the update runs only for a new, non-empty code.
                    If EditBox.Text <> "" Then
                        If CheckCodeExists(lProductCode.Text) = False Then
                            ' The free-text fields (product code, descriptions, supplier code and
                            ' description) pass through StringFix before saving. The numeric
                            ' fields below are passed exactly as typed.
                            UpdateData("s3STOCKDESCRIPTION", "sOURCODE", "sSTOCKID =" & iStockSYSCODE.ToString, s3GBCode.StringFix(lProductCode.Text))
                        Else
                            s3GBCode.cMsgBoxOK("Ok", "You cannot Change the Code to a " & lProductCode.Text & " as it already exists.", "Code Error", False, False)
                            lUpdateLabel.Text = S
                        End If
                    Else
                        lUpdateLabel.Text = S
                    End If
                Case ("lShortDesc")
                    UpdateData("s3STOCKDESCRIPTION", "sSHORTDESC", "sSTOCKID =" & iStockSYSCODE.ToString, s3GBCode.StringFix(lShortDesc.Text))

                Case ("lLongDesc")
                    UpdateData("s3STOCKDESCRIPTION", "sDESCRIPTION", "sSTOCKID =" & iStockSYSCODE.ToString, s3GBCode.StringFix(lLongDesc.Text))

                ' The dimension, groove and weight fields are written to the structure row for
                ' this stock id. No numeric check is made here.
                Case ("lXd")
                    UpdateData("s3STOCKSTRUCTURE", "sX", "sSTOCKID =" & iStockSYSCODE.ToString, lXd.Text)

                Case ("lyd")
                    UpdateData("s3STOCKSTRUCTURE", "sy", "sSTOCKID =" & iStockSYSCODE.ToString, lyd.Text)

                Case ("lzd")
                    UpdateData("s3STOCKSTRUCTURE", "sz", "sSTOCKID =" & iStockSYSCODE.ToString, lzd.Text)

                Case ("lgx1")
                    UpdateData("s3STOCKSTRUCTURE", "sGROOVE1x", "sSTOCKID =" & iStockSYSCODE.ToString, lgx1.Text)

                Case ("lgy1")
                    UpdateData("s3STOCKSTRUCTURE", "sGROOVE1y", "sSTOCKID =" & iStockSYSCODE.ToString, lgy1.Text)

                Case ("lgz1")
                    UpdateData("s3STOCKSTRUCTURE", "sGROOVE1z", "sSTOCKID =" & iStockSYSCODE.ToString, lgz1.Text)

                Case ("lgx2")
                    UpdateData("s3STOCKSTRUCTURE", "sGROOVE2x", "sSTOCKID =" & iStockSYSCODE.ToString, lgx2.Text)

                Case ("lgy2")
                    UpdateData("s3STOCKSTRUCTURE", "sGROOVE2y", "sSTOCKID =" & iStockSYSCODE.ToString, lgy2.Text)

                Case ("lgz2")
                    UpdateData("s3STOCKSTRUCTURE", "sGROOVE2z", "sSTOCKID =" & iStockSYSCODE.ToString, lgz2.Text)

                Case ("lgx3")
                    UpdateData("s3STOCKSTRUCTURE", "sGROOVE3x", "sSTOCKID =" & iStockSYSCODE.ToString, lgx3.Text)

                Case ("lgy3")
                    UpdateData("s3STOCKSTRUCTURE", "sGROOVE3y", "sSTOCKID =" & iStockSYSCODE.ToString, lgy3.Text)

                Case ("lgz3")
                    UpdateData("s3STOCKSTRUCTURE", "sGROOVE3z", "sSTOCKID =" & iStockSYSCODE.ToString, lgz3.Text)

                Case ("lgx4")
                    UpdateData("s3STOCKSTRUCTURE", "sGROOVE4x", "sSTOCKID =" & iStockSYSCODE.ToString, lgx4.Text)

                Case ("lgy4")
                    UpdateData("s3STOCKSTRUCTURE", "sGROOVE4y", "sSTOCKID =" & iStockSYSCODE.ToString, lgy4.Text)

                Case ("lgz4")
                    UpdateData("s3STOCKSTRUCTURE", "sGROOVE4z", "sSTOCKID =" & iStockSYSCODE.ToString, lgz4.Text)

                Case ("lWeight")
                    UpdateData("s3STOCKSTRUCTURE", "sWEIGHT", "sSTOCKID =" & iStockSYSCODE.ToString, lWeight.Text)

                Case ("lLpInR")
                    ' The costing row's SYSID comes from the fourth column of the selected range.
                    ' With no range selected, SelectedItems(0) throws and the Catch restores the
                    ' old text. The range list is then reloaded for this stock item.
                    UpdateData("s3STOCKRANGECOSTING", "sLISTPRICE", "SYSID =" & lvRanges.SelectedItems(0).SubItems(3).Text, lLpInR.Text)
                    UpdateRANGES(iStockSYSCODE)

                Case ("lSuppCode")
                    ' Supplier price rows are keyed by lblSuppPriceID. After each write, the
                    ' supplier price list is reloaded for the selected range (fourth column) and
                    ' the selected supplier (third column).
                    UpdateData("s3STOCKSUPPLIERS", "sSUPPCODE", "SYSID =" & lblSuppPriceID.Text, s3GBCode.StringFix(lSuppCode.Text))
                    GetStockSuppliersInfo(lvSupplierPrices, lvRanges.SelectedItems(0).SubItems(3).Text, lvSupps.SelectedItems(0).SubItems(2).Text)
                Case ("lSuppDesc")
                    UpdateData("s3STOCKSUPPLIERS", "sSUPPDESC", "SYSID =" & lblSuppPriceID.Text, s3GBCode.StringFix(lSuppDesc.Text))
                    GetStockSuppliersInfo(lvSupplierPrices, lvRanges.SelectedItems(0).SubItems(3).Text, lvSupps.SelectedItems(0).SubItems(2).Text)
                Case ("lRetCost")
                    UpdateData("s3STOCKSUPPLIERS", "sRETAILCOST", "SYSID =" & lblSuppPriceID.Text, lRetCost.Text)
                    GetStockSuppliersInfo(lvSupplierPrices, lvRanges.SelectedItems(0).SubItems(3).Text, lvSupps.SelectedItems(0).SubItems(2).Text)

                Case ("lCommCost")
                    UpdateData("s3STOCKSUPPLIERS", "sCOMMCOST", "SYSID =" & lblSuppPriceID.Text, lCommCost.Text)
                    GetStockSuppliersInfo(lvSupplierPrices, lvRanges.SelectedItems(0).SubItems(3).Text, lvSupps.SelectedItems(0).SubItems(2).Text)
                Case ("lLeadT")
                    UpdateData("s3STOCKSUPPLIERS", "sLEADTIME", "SYSID =" & lblSuppPriceID.Text, lLeadT.Text)
                    ' The lowest lead time is recalculated before the list is reloaded. The row
                    ' with the same price ID is then selected again in the refreshed list.
                    CalcLowestLeadTime()
                    GetStockSuppliersInfo(lvSupplierPrices, lvRanges.SelectedItems(0).SubItems(3).Text, lvSupps.SelectedItems(0).SubItems(2).Text)
                    SelectSuppAfterLeadTimeCalc()
                Case ("lMinOrdQty")
                    UpdateData("s3STOCKSUPPLIERS", "sMINORDQTY", "SYSID =" & lblSuppPriceID.Text, lMinOrdQty.Text)
                    GetStockSuppliersInfo(lvSupplierPrices, lvRanges.SelectedItems(0).SubItems(3).Text, lvSupps.SelectedItems(0).SubItems(2).Text)
                Case ("lPackSize")
                    ' Val returns 0 for blank or non-numeric text, so "", "abc", "0" and "-3" are
                    ' all saved as 1. The integer 1 becomes the text "1" when assigned.
                    If Val(lPackSize.Text) <= 0 Then
                        lPackSize.Text = 1
                    End If
                    UpdateData("s3STOCKSUPPLIERS", "sPACKSIZE", "SYSID =" & lblSuppPriceID.Text, lPackSize.Text)
                    GetStockSuppliersInfo(lvSupplierPrices, lvRanges.SelectedItems(0).SubItems(3).Text, lvSupps.SelectedItems(0).SubItems(2).Text)
                Case ("lReqQty")
                    ' Only a value that Val reads as exactly zero is replaced by "1"; this
                    ' includes blank and non-numeric text. Other values, negatives included, are
                    ' saved unchanged.
                    If Val(lReqQty.Text) = 0 Then
                        lReqQty.Text = "1"
                    End If
                    UpdateData("s3STOCKSUPPLIERS", "sREQQTY", "SYSID =" & lblSuppPriceID.Text, lReqQty.Text)
                    GetStockSuppliersInfo(lvSupplierPrices, lvRanges.SelectedItems(0).SubItems(3).Text, lvSupps.SelectedItems(0).SubItems(2).Text)
                Case ("lcMax")
                    ' Colour level rows are matched on the colour id from the second column of the
                    ' selected colour item, together with the stock id. Indexing Items by the
                    ' selected item's Index returns that same selected item.
                    UpdateData("s3STOCKLEVELS", "sMAXLEVEL", "sCOLOURID =" & lvColours.Items(lvColours.SelectedItems(0).Index).SubItems(1).Text & " AND sSTOCKID=" & iStockSYSCODE.ToString, lcMax.Text)
                Case ("lcMin")
                    UpdateData("s3STOCKLEVELS", "sMINLEVEL", "sCOLOURID =" & lvColours.Items(lvColours.SelectedItems(0).Index).SubItems(1).Text & " AND sSTOCKID=" & iStockSYSCODE.ToString, lcMin.Text)
                Case ("lcCurr")

                    ' A SecClear of 8 or more is needed to change the current, allocated,
                    ' unallocated or on-order levels. Min, max and location-level edits have no
                    ' clearance check.
                    If myDad.SecClear >= 8 Then
                        ' cMsgBox returns 1 for the first button, "Yes"; any other answer restores
                        ' the old text and writes nothing.
                        If s3GBCode.cMsgBox("Yes", "No", "Current location level will be adjusted to reflect change.", "Do you wish to continue?", False, False) = 1 Then
                            UpdateData("s3STOCKLEVELS", "sCURRENT", "sCOLOURID =" & lvColours.Items(lvColours.SelectedItems(0).Index).SubItems(1).Text & " AND sSTOCKID=" & iStockSYSCODE.ToString, lcCurr.Text)
                            ' Both levels are read with Val and stored as Integer. For example,
                            ' old S = "10", new text = "15" and location "40" give 40 + (15 - 10)
                            ' = 45. That 45 is written to the location row lLocSYSID and shown in
                            ' lLocLev.
                            iCurrentLevel = Val(S)
                            iNewcurr = Val(EditBox.Text)
                            iNewLoc = Val(lLocLev.Text) + (iNewcurr - iCurrentLevel)
                            UpdateData("s3STOCKLOCLEVEL", "sNOATLOCATION", "SYSID =" & lLocSYSID.Text, iNewLoc.ToString)
                            ' The colour's current-level display is refreshed only after both the
                            ' level and the location rows have been written.
                            UpdateColourCurrentLevel()

                            lLocLev.Text = iNewLoc.ToString

                        Else
                            lUpdateLabel.Text = S
                        End If
                    Else
                        lUpdateLabel.Text = S
                        ' The Ok/Cancel result is ignored; the message only reports the refusal.
                        s3GBCode.cMsgBox("Ok", "Cancel", "You do not have clearance to perform this operation", "Security Level Failure", False, False)
                    End If
                Case ("lcAllo")
                    If myDad.SecClear >= 8 Then
                        UpdateData("s3STOCKLEVELS", "sALLOCATED", "sCOLOURID =" & lvColours.Items(lvColours.SelectedItems(0).Index).SubItems(1).Text & " AND sSTOCKID=" & iStockSYSCODE.ToString, lcAllo.Text)
                        UpdateColourCurrentLevel()
                    Else
                        lUpdateLabel.Text = S
                        s3GBCode.cMsgBox("Ok", "Cancel", "You do not have clearance to perform this operation", "Security Level Failure", False, False)
                    End If
                Case ("lcUnAlloc")
                    If myDad.SecClear >= 8 Then
                        UpdateData("s3STOCKLEVELS", "sUNALLOCATED", "sCOLOURID =" & lvColours.Items(lvColours.SelectedItems(0).Index).SubItems(1).Text & " AND sSTOCKID=" & iStockSYSCODE.ToString, lcUnAlloc.Text)
                        UpdateColourCurrentLevel()
                    Else
                        lUpdateLabel.Text = S
                        s3GBCode.cMsgBox("Ok", "Cancel", "You do not have clearance to perform this operation", "Security Level Failure", False, False)
                    End If

                Case ("lcOnOrd")
                    If myDad.SecClear >= 8 Then
                        UpdateData("s3STOCKLEVELS", "sONORDER", "sCOLOURID =" & lvColours.Items(lvColours.SelectedItems(0).Index).SubItems(1).Text & " AND sSTOCKID=" & iStockSYSCODE.ToString, lcOnOrd.Text)
                        UpdateColourCurrentLevel()
                    Else
                        lUpdateLabel.Text = S
                        s3GBCode.cMsgBox("Ok", "Cancel", "You do not have clearance to perform this operation", "Security Level Failure", False, False)
                    End If
                Case ("lLocLev")
                    ' A direct location edit changes only the location row, then refreshes the
                    ' colour level; the colour's sCURRENT is not adjusted.
                    UpdateData("s3STOCKLOCLEVEL", "sNOATLOCATION", "SYSID =" & lLocSYSID.Text, lLocLev.Text)
                    UpdateColourCurrentLevel()

                Case ("lrMax")

                    ' Range levels are saved through CheckAndUpdate, given the column, the range
                    ' id from the third column of the selected range-level item, the stock id and
                    ' the new value.
                    CheckAndUpdate("sMAX", lvRangeLevels.Items(lvRangeLevels.SelectedItems(0).Index).SubItems(2).Text, iStockSYSCODE.ToString, lrMax.Text)
                Case ("lrMin")

                    CheckAndUpdate("sMIN", lvRangeLevels.Items(lvRangeLevels.SelectedItems(0).Index).SubItems(2).Text, iStockSYSCODE.ToString, lrMin.Text)
                Case ("lrCur")

                    If myDad.SecClear >= 8 Then
                        If s3GBCode.cMsgBox("Yes", "No", "Current location level will be adjusted to reflect change.", "Do you wish to continue?", False, False) = 1 Then
                            CheckAndUpdate("sCURRENT", lvRangeLevels.Items(lvRangeLevels.SelectedItems(0).Index).SubItems(2).Text, iStockSYSCODE.ToString, lrCur.Text)
                            ' Uses the same difference rule as the colour current level, this time
                            ' against the range location row lrLOCSYSID and the label lrLocLev.
                            iRangeCurrentLevel = Val(S)
                            iNewRangeCurrentLevel = Val(EditBox.Text)
                            iNewRangeLoc = Val(lrLocLev.Text) + (iNewRangeCurrentLevel - iRangeCurrentLevel)
                            UpdateData("s3STOCKLOCLEVEL", "sNOATLOCATION", "SYSID =" & lrLOCSYSID.Text, iNewRangeLoc.ToString)
                            UpdateRangeCurrentLevel()

                            lrLocLev.Text = iNewRangeLoc.ToString
                        Else
                            lUpdateLabel.Text = S
                        End If
                    Else
                        lUpdateLabel.Text = S
                        s3GBCode.cMsgBox("Ok", "Cancel", "You do not have clearance to perform this operation", "Security Level Failure", False, False)
                    End If
                Case ("lrAlloc")
                    If myDad.SecClear >= 8 Then
                        CheckAndUpdate("sALLOCATED", lvRangeLevels.Items(lvRangeLevels.SelectedItems(0).Index).SubItems(2).Text, iStockSYSCODE.ToString, lrAlloc.Text)
                        UpdateRangeCurrentLevel()
                    Else
                        lUpdateLabel.Text = S
                        s3GBCode.cMsgBox("Ok", "Cancel", "You do not have clearance to perform this operation", "Security Level Failure", False, False)
                    End If
                Case ("lrUnAlloc")
                    If myDad.SecClear >= 8 Then
                        CheckAndUpdate("sUNALLOCATED", lvRangeLevels.Items(lvRangeLevels.SelectedItems(0).Index).SubItems(2).Text, iStockSYSCODE.ToString, lrUnAlloc.Text)
                        UpdateRangeCurrentLevel()
                    Else
                        lUpdateLabel.Text = S
                        s3GBCode.cMsgBox("Ok", "Cancel", "You do not have clearance to perform this operation", "Security Level Failure", False, False)
                    End If
                Case ("lrOnOrd")
                    If myDad.SecClear >= 8 Then
                        CheckAndUpdate("sONORDER", lvRangeLevels.Items(lvRangeLevels.SelectedItems(0).Index).SubItems(2).Text, iStockSYSCODE.ToString, lrOnOrd.Text)
                        UpdateRangeCurrentLevel()
                    Else
                        lUpdateLabel.Text = S
                        s3GBCode.cMsgBox("Ok", "Cancel", "You do not have clearance to perform this operation", "Security Level Failure", False, False)
                    End If
                Case ("lrLocLev")
                    ' Like the colour case, this writes only the range's location row and then
                    ' refreshes the range's current level.
                    UpdateData("s3STOCKLOCLEVEL", "sNOATLOCATION", "SYSID =" & lrLOCSYSID.Text, lrLocLev.Text)
                    UpdateRangeCurrentLevel()

            End Select
        Catch ex As Exception
            ' Any exception, such as no list selection or a failed database call, restores the old
            ' text and shows the error message. Writes that finished before the exception are not
            ' undone; in the current-level cases the level can be saved while the location
            ' adjustment is not.
            lUpdateLabel.Text = S
            s3GBCode.cMsgBoxOK("Ok", ex.Message, "Update Error", False, False)
        End Try
        ' This line sits after the Try block, so the edit box is hidden on every path: saved,
        ' refused or failed.
        EditBox.Visible = False
    End Sub
    ''' <summary>
    ''' Scans the supplier price list for the first row whose sixth column equals lblSuppPriceID,
    ''' selects it and stops. If no row matches, nothing is selected. Any exception, for example a
    ''' row with fewer than six columns, clears the displayed supplier price details instead.
    ''' </summary>
    Private Sub SelectSuppAfterLeadTimeCalc()
        Try
            For Each i As ListViewItem In lvSupplierPrices.Items
                If i.SubItems(5).Text = lblSuppPriceID.Text Then
                    i.Selected = True
                    Exit For
                End If
            Next
        Catch ex As Exception
            ClearSuppPriceInfo()
        End Try
    End Sub
#End Region
End Class
