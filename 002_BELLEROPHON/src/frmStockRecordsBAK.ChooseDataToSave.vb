' Writes one edited field of the stock form back to the database, then reloads or recalculates
' whatever depends on it. ChooseDataToSave reads the field name from EditBox.Tag and picks the
' table and column for it: item description and structure rows are keyed by iStockSYSCODE,
' supplier prices by lblSuppPriceID, and stock levels by the colour or range selected in the
' lists. Level changes need a security clearance of at least 8, and some also ask for
' confirmation. Refused, failed or empty edits put the label's previous text back. After a
' lead-time edit, SelectSuppAfterLeadTimeCalc selects the edited supplier price again.
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

    Private Sub ChooseDataToSave()
        ' The previous label text is kept so that a refused, cancelled or failed save can restore
        ' it. For lcCurr and lrCur it is also the old number used to work out the change.
        Dim lOldText As String = lUpdateLabel.Text
        ' Each case reads its value from the control named in EditBox.Tag, so lUpdateLabel is
        ' expected to be that control.
        lUpdateLabel.Text = EditBox.Text

        Try
            ' A missing Tag makes ToString throw, which lands in the catch below. A tag matching
            ' no case saves nothing.
            Select Case EditBox.Tag.ToString
                Case "lProductCode"
                    ' An empty code is not saved and the old text comes back. A code that already
                    ' exists is refused with a message.
                    If EditBox.Text <> "" Then
                        If CheckCodeExists(lProductCode.Text) = False Then
                            UpdateData("s3STOCKDESCRIPTION", "sOURCODE", "sSTOCKID =" & iStockSYSCODE.ToString, s3GBCode.StringFix(lProductCode.Text))
                        Else
                            s3GBCode.cMsgBoxOK("Ok", "You cannot Change the Code to a " & lProductCode.Text & " as it already exists.", "Code Error", False, False)
                            lUpdateLabel.Text = lOldText
                        End If
                    Else
                        lUpdateLabel.Text = lOldText
                    End If
                ' Text fields pass through StringFix before saving. The numeric fields further
                ' down are passed as typed.
                Case "lShortDesc" : UpdateData("s3STOCKDESCRIPTION", "sSHORTDESC", "sSTOCKID =" & iStockSYSCODE.ToString, s3GBCode.StringFix(lShortDesc.Text))
                Case "lLongDesc" : UpdateData("s3STOCKDESCRIPTION", "sDESCRIPTION", "sSTOCKID =" & iStockSYSCODE.ToString, s3GBCode.StringFix(lLongDesc.Text))
                Case "lXd" : UpdateData("s3STOCKSTRUCTURE", "sX", "sSTOCKID =" & iStockSYSCODE.ToString, lXd.Text)
                Case "lyd" : UpdateData("s3STOCKSTRUCTURE", "sy", "sSTOCKID =" & iStockSYSCODE.ToString, lyd.Text)
                Case "lzd" : UpdateData("s3STOCKSTRUCTURE", "sz", "sSTOCKID =" & iStockSYSCODE.ToString, lzd.Text)
                Case "lgx1" : UpdateData("s3STOCKSTRUCTURE", "sGROOVE1x", "sSTOCKID =" & iStockSYSCODE.ToString, lgx1.Text)
                Case "lgy1" : UpdateData("s3STOCKSTRUCTURE", "sGROOVE1y", "sSTOCKID =" & iStockSYSCODE.ToString, lgy1.Text)
                Case "lgz1" : UpdateData("s3STOCKSTRUCTURE", "sGROOVE1z", "sSTOCKID =" & iStockSYSCODE.ToString, lgz1.Text)
                Case "lgx2" : UpdateData("s3STOCKSTRUCTURE", "sGROOVE2x", "sSTOCKID =" & iStockSYSCODE.ToString, lgx2.Text)
                Case "lgy2" : UpdateData("s3STOCKSTRUCTURE", "sGROOVE2y", "sSTOCKID =" & iStockSYSCODE.ToString, lgy2.Text)
                Case "lgz2" : UpdateData("s3STOCKSTRUCTURE", "sGROOVE2z", "sSTOCKID =" & iStockSYSCODE.ToString, lgz2.Text)
                Case "lgx3" : UpdateData("s3STOCKSTRUCTURE", "sGROOVE3x", "sSTOCKID =" & iStockSYSCODE.ToString, lgx3.Text)
                Case "lgy3" : UpdateData("s3STOCKSTRUCTURE", "sGROOVE3y", "sSTOCKID =" & iStockSYSCODE.ToString, lgy3.Text)
                Case "lgz3" : UpdateData("s3STOCKSTRUCTURE", "sGROOVE3z", "sSTOCKID =" & iStockSYSCODE.ToString, lgz3.Text)
                Case "lgx4" : UpdateData("s3STOCKSTRUCTURE", "sGROOVE4x", "sSTOCKID =" & iStockSYSCODE.ToString, lgx4.Text)
                Case "lgy4" : UpdateData("s3STOCKSTRUCTURE", "sGROOVE4y", "sSTOCKID =" & iStockSYSCODE.ToString, lgy4.Text)
                Case "lgz4" : UpdateData("s3STOCKSTRUCTURE", "sGROOVE4z", "sSTOCKID =" & iStockSYSCODE.ToString, lgz4.Text)
                Case "lWeight" : UpdateData("s3STOCKSTRUCTURE", "sWEIGHT", "sSTOCKID =" & iStockSYSCODE.ToString, lWeight.Text)
                ' Needs a selected range, because SelectedItems(0) throws otherwise. Column 3
                ' holds the range costing SYSID, and UpdateRANGES then reloads the ranges.
                Case "lLpInR" : UpdateData("s3STOCKRANGECOSTING", "sLISTPRICE", "SYSID =" & lvRanges.SelectedItems(0).SubItems(3).Text, Me.lLpInR.Text) : UpdateRANGES(iStockSYSCODE)
                Case "lSuppCode" 'SUPPLIER VARS
                    ' Supplier price rows are keyed by lblSuppPriceID. ClearSuppPriceInfo sets it
                    ' to "0", so this edit only reaches a real row while a price is selected. The
                    ' reload that follows needs both a range and a supplier selected.
                    UpdateData("s3STOCKSUPPLIERS", "sSUPPCODE", "SYSID =" & lblSuppPriceID.Text, s3GBCode.StringFix(lSuppCode.Text))
                    GetStockSuppliersInfo(lvSupplierPrices, lvRanges.SelectedItems(0).SubItems(3).Text, lvSupps.SelectedItems(0).SubItems(2).Text)
                Case "lSuppDesc"
                    UpdateData("s3STOCKSUPPLIERS", "sSUPPDESC", "SYSID =" & lblSuppPriceID.Text, s3GBCode.StringFix(lSuppDesc.Text))
                    GetStockSuppliersInfo(lvSupplierPrices, lvRanges.SelectedItems(0).SubItems(3).Text, lvSupps.SelectedItems(0).SubItems(2).Text)
                Case "lRetCost"
                    UpdateData("s3STOCKSUPPLIERS", "sRETAILCOST", "SYSID =" & lblSuppPriceID.Text, lRetCost.Text)
                    GetStockSuppliersInfo(lvSupplierPrices, lvRanges.SelectedItems(0).SubItems(3).Text, lvSupps.SelectedItems(0).SubItems(2).Text)
                Case "lCommCost"
                    UpdateData("s3STOCKSUPPLIERS", "sCOMMCOST", "SYSID =" & lblSuppPriceID.Text, lCommCost.Text)
                    GetStockSuppliersInfo(lvSupplierPrices, lvRanges.SelectedItems(0).SubItems(3).Text, lvSupps.SelectedItems(0).SubItems(2).Text)
                Case "lLeadT"
                    ' Order matters here. The new lead time is written first so that
                    ' CalcLowestLeadTime reads it when it sets the range's lowest lead time. The
                    ' price list is then reloaded, which loses the selection, so the edited price
                    ' is selected again afterwards.
                    UpdateData("s3STOCKSUPPLIERS", "sLEADTIME", "SYSID =" & lblSuppPriceID.Text, lLeadT.Text)
                    CalcLowestLeadTime()
                    GetStockSuppliersInfo(lvSupplierPrices, lvRanges.SelectedItems(0).SubItems(3).Text, lvSupps.SelectedItems(0).SubItems(2).Text)
                    SelectSuppAfterLeadTimeCalc()
                Case "lMinOrdQty"
                    UpdateData("s3STOCKSUPPLIERS", "sMINORDQTY", "SYSID =" & lblSuppPriceID.Text, lMinOrdQty.Text)
                    GetStockSuppliersInfo(lvSupplierPrices, lvRanges.SelectedItems(0).SubItems(3).Text, lvSupps.SelectedItems(0).SubItems(2).Text)
                Case "lPackSize"
                    UpdateData("s3STOCKSUPPLIERS", "sPACKSIZE", "SYSID =" & lblSuppPriceID.Text, lPackSize.Text)
                    GetStockSuppliersInfo(lvSupplierPrices, lvRanges.SelectedItems(0).SubItems(3).Text, lvSupps.SelectedItems(0).SubItems(2).Text)
                Case "lReqQty"
                    ' Val returns 0 for empty or non-numeric text, so "" or "abc" is saved as a
                    ' required quantity of 1.
                    If Val(lReqQty.Text) = 0 Then lReqQty.Text = "1"
                    UpdateData("s3STOCKSUPPLIERS", "sREQQTY", "SYSID =" & lblSuppPriceID.Text, lReqQty.Text)
                    GetStockSuppliersInfo(lvSupplierPrices, lvRanges.SelectedItems(0).SubItems(3).Text, lvSupps.SelectedItems(0).SubItems(2).Text)
                Case "lcMax"
                    ' Items(SelectedItems(0).Index) is the selected colour row itself, and column
                    ' 1 holds its colour id. Level rows are matched by colour and stock id
                    ' together.
                    UpdateData("s3STOCKLEVELS", "sMAXLEVEL", "sCOLOURID =" & Me.lvColours.Items(lvColours.SelectedItems(0).Index).SubItems(1).Text.ToString & " AND sSTOCKID=" & iStockSYSCODE.ToString, lcMax.Text)
                Case "lcMin"
                    UpdateData("s3STOCKLEVELS", "sMINLEVEL", "sCOLOURID =" & Me.lvColours.Items(lvColours.SelectedItems(0).Index).SubItems(1).Text.ToString & " AND sSTOCKID=" & iStockSYSCODE.ToString, lcMin.Text)
                Case "lcCurr"
                    ' Only users with clearance 8 or higher may change current, allocated or
                    ' on-order levels. Anyone else gets the old text back and a message.
                    If myDad.SecClear >= 8 Then
                        If s3GBCode.cMsgBox("Yes", "No", "Current location level will be adjusted to reflect change.", "Do you wish to continue?", False, False) = 1 Then
                            UpdateData("s3STOCKLEVELS", "sCURRENT", "sCOLOURID =" & Me.lvColours.Items(lvColours.SelectedItems(0).Index).SubItems(1).Text.ToString & " AND sSTOCKID=" & iStockSYSCODE.ToString, lcCurr.Text)

                            ' The location level moves by the same amount as the current level.
                            ' For example, old 10, new 15 and location 40 give 40 + (15 − 10) =
                            ' 45.
                            Dim iOld As Integer = Val(lOldText)
                            Dim iNew As Integer = Val(EditBox.Text)
                            Dim iLocLev As Integer = Val(lLocLev.Text) + (iNew - iOld)

                            UpdateData("s3STOCKLOCLEVEL", "sNOATLOCATION", "SYSID =" & lLocSYSID.Text, iLocLev.ToString)

                            ' Runs after both writes so that the colour's current level reflects
                            ' the new figures.
                            UpdateColourCurrentLevel()

                            ' The location label is updated by hand to match the value just
                            ' written.
                            lLocLev.Text = iLocLev.ToString
                        Else
                            lUpdateLabel.Text = lOldText
                        End If
                    Else
                        lUpdateLabel.Text = lOldText
                        s3GBCode.cMsgBox("Ok", "Cancel", "You do not have clearance to perform this operation", "Security Level Failure", False, False)
                    End If
                Case "lcAllo"
                    If myDad.SecClear >= 8 Then
                        ' Allocated and on-order changes need clearance but no confirmation, and
                        ' they do not touch the location level.
                        UpdateData("s3STOCKLEVELS", "sALLOCATED", "sCOLOURID =" & Me.lvColours.Items(lvColours.SelectedItems(0).Index).SubItems(1).Text.ToString & " AND sSTOCKID=" & iStockSYSCODE.ToString, lcAllo.Text)
                        UpdateColourCurrentLevel()
                    Else
                        lUpdateLabel.Text = lOldText
                        s3GBCode.cMsgBox("Ok", "Cancel", "You do not have clearance to perform this operation", "Security Level Failure", False, False)
                    End If
                Case "lcOnOrd"
                    If myDad.SecClear >= 8 Then
                        UpdateData("s3STOCKLEVELS", "sONORDER", "sCOLOURID =" & Me.lvColours.Items(lvColours.SelectedItems(0).Index).SubItems(1).Text.ToString & " AND sSTOCKID=" & iStockSYSCODE.ToString, lcOnOrd.Text)
                        UpdateColourCurrentLevel()
                    Else
                        lUpdateLabel.Text = lOldText
                        s3GBCode.cMsgBox("Ok", "Cancel", "You do not have clearance to perform this operation", "Security Level Failure", False, False)
                    End If
                Case "lLocLev"
                    ' A location level edit has no clearance check. It writes the typed value
                    ' directly and then refreshes the colour's current level.
                    UpdateData("s3STOCKLOCLEVEL", "sNOATLOCATION", "SYSID =" & lLocSYSID.Text, lLocLev.Text)
                    UpdateColourCurrentLevel()
                Case "lrMax"
                    ' Range level rows take the range id from column 2 of the selected
                    ' lvRangeLevels row.
                    CheckAndUpdate("sMAX", lvRangeLevels.Items(lvRangeLevels.SelectedItems(0).Index).SubItems(2).Text, iStockSYSCODE.ToString, lrMax.Text)
                Case "lrMin"
                    CheckAndUpdate("sMIN", lvRangeLevels.Items(lvRangeLevels.SelectedItems(0).Index).SubItems(2).Text, iStockSYSCODE.ToString, lrMin.Text)
                Case "lrCur"
                    If myDad.SecClear >= 8 Then
                        If s3GBCode.cMsgBox("Yes", "No", "Current location level will be adjusted to reflect change.", "Do you wish to continue?", False, False) = 1 Then
                            ' Same as the colour case, but it uses the range's location row
                            ' (lrLOCSYSID) and label (lrLocLev).
                            CheckAndUpdate("sCURRENT", lvRangeLevels.Items(lvRangeLevels.SelectedItems(0).Index).SubItems(2).Text, iStockSYSCODE.ToString, lrCur.Text)


                            Dim iOld As Integer = Val(lOldText)
                            Dim iNew As Integer = Val(EditBox.Text)
                            ' The same delta rule applies: the range location level changes by new
                            ' minus old.
                            Dim iLocLev As Integer = Val(lrLocLev.Text) + (iNew - iOld)

                            UpdateData("s3STOCKLOCLEVEL", "sNOATLOCATION", "SYSID =" & lrLOCSYSID.Text, iLocLev.ToString)

                            UpdateRangeCurrentLevel()

                            lrLocLev.Text = iLocLev.ToString

                        Else
                            lUpdateLabel.Text = lOldText
                        End If
                    Else
                        lUpdateLabel.Text = lOldText
                        s3GBCode.cMsgBox("Ok", "Cancel", "You do not have clearance to perform this operation", "Security Level Failure", False, False)
                    End If
                Case "lrAlloc"
                    If myDad.SecClear >= 8 Then
                        CheckAndUpdate("sALLOCATED", lvRangeLevels.Items(lvRangeLevels.SelectedItems(0).Index).SubItems(2).Text, iStockSYSCODE.ToString, lrAlloc.Text)

                        UpdateRangeCurrentLevel()
                    Else
                        lUpdateLabel.Text = lOldText
                        s3GBCode.cMsgBox("Ok", "Cancel", "You do not have clearance to perform this operation", "Security Level Failure", False, False)
                    End If
                Case "lrOnOrd"
                    If myDad.SecClear >= 8 Then
                        CheckAndUpdate("sONORDER", lvRangeLevels.Items(lvRangeLevels.SelectedItems(0).Index).SubItems(2).Text, iStockSYSCODE.ToString, lrOnOrd.Text)

                        UpdateRangeCurrentLevel()
                    Else
                        lUpdateLabel.Text = lOldText
                        s3GBCode.cMsgBox("Ok", "Cancel", "You do not have clearance to perform this operation", "Security Level Failure", False, False)
                    End If
                Case "lrLocLev"
                    UpdateData("s3STOCKLOCLEVEL", "sNOATLOCATION", "SYSID =" & lrLOCSYSID.Text, lrLocLev.Text)

                    UpdateRangeCurrentLevel()
            End Select
        Catch
            lUpdateLabel.Text = lOldText
            s3GBCode.cMsgBoxOK("Ok", "The change could not be saved.", "Save Error", False, False)
        End Try

        ' Runs on every path, so the edit box is hidden whether the save succeeded, was refused or
        ' failed.
        EditBox.Visible = False
    End Sub

    Private Sub SelectSuppAfterLeadTimeCalc()
        Try


            ' Column 5 holds each row's price ID, the same column that SelectedIndexChanged copies
            ' into lblSuppPriceID.
            For Each lvitem As ListViewItem In lvSupplierPrices.Items
                If lvitem.SubItems(5).Text = lblSuppPriceID.Text Then
                    ' Selecting the row raises SelectedIndexChanged, which fills the price detail
                    ' labels again. If no row matches, nothing is selected and the labels keep
                    ' their values.
                    lvitem.Selected = True
                    ' Leaves the loop at the first matching row.
                    GoTo Finish
                End If
            Next
Finish:
        Catch ex As Exception : ClearSuppPriceInfo() : End Try
    End Sub
End Class
