' Handles editing of an existing sales order's item lines on the order form: updating the focused
' line and removing one line or all of them. Each path first passes a CanUserAccess check on the
' clicked button. It then changes the s3ORDERDETAIL and s3ORDERDETAILERRORS rows and keeps the
' agORDERPRICE NetValue totals in step by subtracting old line values and adding new ones. When a
' current revision exists, the change is copied into it. Afterwards each path updates the
' user-modified info, optionally records a change and bumps the order version, then reloads the
' grid through GetOrderItems. State shared across these methods includes iOrdNo, bCalcPrices,
' bRecChanges, bItemsAmended and the item ID fields set during an update.
#Region "Imports"
Imports ADODB
Imports BELLEROPHON.s3GBCode
#End Region

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Dec's"
#End Region

#Region "Add/Update/Remove Item"
    ''' <summary>
    ''' Returns True when the entry panel fails validation, so callers treat False as "ok to save".
    ''' Each check runs only while no earlier one has failed. At most one block reports per call,
    ''' except the length block, where both of its checks can show a message. A failing check shows
    ''' its own message and moves focus to the offending control.
    ''' </summary>
    Private Function CheckItemForErrors() As Boolean
        Dim myError As Boolean = False
        Dim bAnsw As Boolean

        If myError = False Then
            If Trim(Me.txtQty.Text) = "" Then
                s3GBCode.cMsgBoxOK("Ok", "Item must have a qty.", "Item Error")
                Me.txtQty.Focus()
                myError = True
            End If
        End If

        If myError = False Then
            If Trim(Me.txtItem.Text) = "" Then
                s3GBCode.cMsgBoxOK("Ok", "Item must have a code.", "Item Error")
                Me.txtItem.Focus()
                myError = True
            End If
        End If

        If myError = False Then
            ' The range must be non-blank and also exactly one of the combo's list entries, so
            ' typed free text that is not in the list is rejected.
            If Trim(Me.txtItemRange.Text) = "" Or Me.txtItemRange.Properties.Items.Contains(Me.txtItemRange.Text) = False Then
                s3GBCode.cMsgBoxOK("Ok", "Item must have a valid range.", "Item Error")
                Me.txtItemRange.Focus()
                myError = True
            End If
        End If

        If myError = False Then
            If Trim(Me.txtItemCarcass.Text) = "" Or Me.txtItemCarcass.Properties.Items.Contains(Me.txtItemCarcass.Text) = False Then
                s3GBCode.cMsgBoxOK("Ok", "Item must have a valid colour.", "Item Error")
                Me.txtItemCarcass.Focus()
                myError = True
            End If
        End If

        If myError = False Then
            ' bPIECES is looked up in s3STOCKTYPES for the item's type code, with single quotes
            ' doubled so the code is a valid SQL literal. Length is only required for such types,
            ' and only when the length box is shown.
            bAnsw = s3GBCode.GetBool("bPIECES", "s3STOCKTYPES", "sTYPECODE='" & Replace(Me.lblITEMTYPEID.Text, "'", "''") & "'", Me.myDad)
            If bAnsw = True Then
                If Me.txtWtopLen.Visible = True Then
                    ' Only the literal texts "0" and "" count as missing here; a value such as
                    ' "0.0" passes this test.
                    If Me.txtWtopLen.Text = "0" Or Me.txtWtopLen.Text = "" Then
                        s3GBCode.cMsgBoxOK("Ok", "Item must have a length in metres.", "Item Error")
                        Me.txtWtopLen.Focus()
                        myError = True
                    End If
                    ' Val reads the leading number, so "4.2" gives 4.2 and is rejected, while
                    ' "4.1" is accepted.
                    If Val(Me.txtWtopLen.Text) > 4.1 Then
                        myError = True
                        s3GBCode.cMsgBoxOK("Ok", "You cannot order a length of more than 4.1 metres.", "Item Error")
                        Me.txtWtopLen.Focus()
                        myError = True
                    End If
                End If
            End If
        End If

        If myError = False Then
            ' Depth follows the same bPIECES rule as length but has no upper limit. It is reached
            ' only if the length checks passed.
            bAnsw = s3GBCode.GetBool("bPIECES", "s3STOCKTYPES", "sTYPECODE='" & Replace(Me.lblITEMTYPEID.Text, "'", "''") & "'", Me.myDad)
            If bAnsw = True Then
                If Me.txtWtopDepth.Visible = True Then
                    If Me.txtWtopDepth.Text = "0" Or Me.txtWtopDepth.Text = "" Then
                        s3GBCode.cMsgBoxOK("Ok", "Item must have a depth in metres.", "Item Error")
                        Me.txtWtopDepth.Focus()
                        myError = True
                    End If
                End If
            End If
        End If

        If myError = False Then
            ' Once cboxItemDecEnd holds one of its list values, a handing choice in
            ' cboxItemDecHand becomes mandatory. The message borrows LabelControl71's caption to
            ' name the option.
            If Me.cboxItemDecEnd.Properties.Items.Contains(Me.cboxItemDecEnd.Text) = True Then
                If Trim(Me.cboxItemDecHand.Text) = "" Then
                    myError = True
                    s3GBCode.cMsgBoxOK("Ok", "You have choosen a '" & Me.LabelControl71.Text & "' for the item and therefore you must choose a handing option.", "Item Error")
                End If
            End If
        End If

        If myError = False Then
            If Trim(Me.cboxItemHanding.Text) = "" Then
                s3GBCode.cMsgBoxOK("Ok", "Item must have handing associated with it.", "Item Error")
                Me.cboxItemHanding.Focus()
                myError = True
            End If
        End If

        Return myError
    End Function
    ''' <summary>
    ''' Asks for confirmation before wiping every line of the order. Only a response of 1 from
    ''' cMsgBox continues.
    ''' </summary>
    Private Sub btnRemoveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveAll.Click
        Dim bytResponse As Long
        If CanUserAccess(Me.myDad, Me.Name, sender.name, Me.myDad.UserId.ToString, False) = True Then
            bytResponse = cMsgBox("Yes", "No", "Are you sure you want to Remove All the Items?", "Confirm Remove")
            If bytResponse <> 1 Then Exit Sub
            RemoveAllItems()
        End If
    End Sub
    ''' <summary>
    ''' Deletes all detail and error rows for iOrdNo. If a current revision exists, it mirrors the
    ''' now empty item list into it and zeroes that revision's price. It then zeroes the order's own
    ''' NetValue, reloads the grid and logs the change. Any exception is reported with a single
    ''' generic message.
    ''' </summary>
    Private Sub RemoveAllItems()
        Dim myVersionNo As Integer
        Try
            Me.DelData("s3ORDERDETAIL", "sORDERID=" & Me.iOrdNo)
            ' Error rows are keyed here by eORDERID, so all of the order's errors go at once,
            ' unlike the single-item path, which deletes them by SYSID.
            Me.DelData("s3ORDERDETAILERRORS", "eORDERID=" & Me.iOrdNo)
            ' Finds the revision flagged as current for this order. A result of 0 is treated as
            ' "no revision", and the revision copy and price reset are skipped.
            myVersionNo = Me.GetID("iREVISIONNO", "agREVISIONS", "iORDNO=" & Me.iOrdNo & " AND bCURRENTVER='True'")
            If myVersionNo <> 0 Then
                Me.CopyNewVerItems(Me.iOrdNo, myVersionNo.ToString)
                Me.UpdateData("agREVISIONSORDERPRICE", "NetValue", "0.00", "OrderNo=" & Me.iOrdNo & " AND iREVISIONNO=" & myVersionNo.ToString)
            End If
            Call Me.GetOrderItems()
            ' With no lines left, both remove buttons are disabled until the grid is refilled by
            ' other code.
            Me.btnRemoveAll.Enabled = False
            Me.btnRemoveItem.Enabled = False
            bItemsAmended = True
            Me.txtItem.Focus()
            Me.ClearOrderPricing()
            Me.UpdateUserModified()
            Me.GetUserUpdateInfo()
            ' In a single-line If, the statements after the colon belong to the If too, so
            ' RecChange and IncOrdVer both run only when bRecChanges is True.
            If bRecChanges = True Then Me.RecChange("Removed All the Items.") : Me.IncOrdVer()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Removing All Items.", "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Zeroes NetValue on every agORDERPRICE row for the order, whatever its sysInvoiceValues
    ''' bucket, rather than subtracting line by line.
    ''' </summary>
    Private Sub ClearOrderPricing()
        Me.UpdateData("agORDERPRICE", "NetValue", "0.00", "OrderNo=" & Me.iOrdNo)
    End Sub
    ''' <summary>
    ''' Removes the focused grid line after confirmation. It first backs the line's value out of the
    ''' matching price bucket, then deletes the detail and error rows, then refreshes the revision
    ''' copy and the grid.
    ''' </summary>
    Private Sub btnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveItem.Click
        Dim iItemType As Short
        Dim orderValue As Double
        Dim myValue As Double
        Dim myValue2 As Double
        Dim sItem As String
        Dim qty As Double
        Dim myRs As ADODB.Recordset
        Dim i As Integer
        Dim checkCalc As Long
        Dim bCalc As Boolean
        If CanUserAccess(Me.myDad, Me.Name, sender.name, Me.myDad.UserId.ToString, False) = True Then
            ' A negative FocusedRowHandle means no data row is focused, so there is nothing to
            ' remove.
            If Me.GridViewOrdItems.FocusedRowHandle < 0 Then Exit Sub
            Dim listPrice As Double
            myValue = 0
            orderValue = 0
            myValue2 = 0
            sItem = ""
            iItemType = 0
            qty = 1
            If (cMsgBox("Yes", "No", "Are you sure you want to Remove this Item?", "Confirm Remove") = 1) Then
                Try
                    ' Reloads the full detail row by the grid's ID column, so the price adjustment
                    ' uses stored values rather than what is shown in the editors.
                    myRs = Me.GetData("s3ORDERDETAIL", "*", "SYSID=" & Me.GridViewOrdItems.GetRowCellValue(Me.GridViewOrdItems.FocusedRowHandle, "ID").ToString)
                    iItemType = Me.GetItemType(myRs.Fields("sITEM").Value)
                    listPrice = myRs.Fields("sLIST").Value
                    Dim bIgnoreList As Boolean = False
                    ' Lines whose stock ID is flagged by IgnoreListPrice never touched the order
                    ' total, so the price adjustment is skipped and only the delete runs.
                    bIgnoreList = Me.IgnoreListPrice(Me.GridViewOrdItems.GetRowCellValue(Me.GridViewOrdItems.FocusedRowHandle, "STOCKID").ToString)
                    If bIgnoreList = False Then

                        If bCalcPrices = True Then

                            checkCalc = 0
                            bCalc = False
                            ' IsProdTypeCalc gives the sysInvoiceValues bucket for the item type;
                            ' 0 means the type is not priced, and the total is left alone.
                            checkCalc = IsProdTypeCalc(iItemType)
                            If Not checkCalc = 0 Then
                                ' Line value is list times qty minus total discount times qty. For
                                ' example, list 100, qty 3 and sTOTALDISC 10 give 300 − 30 = 270,
                                ' which is subtracted.
                                myValue = ((listPrice * myRs.Fields("sQTY").Value) - (myRs.Fields("sTOTALDISC").Value * myRs.Fields("sQTY").Value))
                                If bCalcPrices = True Then
                                    If Not IsFOC() Then
                                        bCalc = True
                                        ' The amount is written into an SQL expression
                                        ' ("NetValue-270"). InvariantCulture keeps the decimal
                                        ' separator a dot whatever the machine's locale.
                                        Me.UpdateData("agORDERPRICE", "NetValue", "NetValue-" & myValue.ToString(System.Globalization.CultureInfo.InvariantCulture), "OrderNo=" & Me.iOrdNo & " AND sysInvoiceValues=" & checkCalc.ToString)
                                    End If

                                End If
                            End If

                        End If

                    End If
                    ' The delete runs whether or not a price adjustment was made, so unpriced
                    ' lines are removed the same way.
                    DelData("s3ORDERDETAIL", "SYSID=" & myRs.Fields("SYSID").Value.ToString)
                    DelData("s3ORDERDETAILERRORS", "SYSID=" & myRs.Fields("SYSID").Value.ToString)
                    i = Me.GetID("iREVISIONNO", "agREVISIONS", "iORDNO=" & Me.iOrdNo & " AND bCURRENTVER='True'")
                    If i <> 0 Then
                        ' The revision receives a fresh copy of both items and pricing, so it
                        ' matches the order after the deletion.
                        Me.CopyNewVerItems(Me.iOrdNo, i.ToString)
                        Me.CopyNewVerPriceing(Me.iOrdNo, i.ToString)
                    End If
                    myRs.Close()
                    ' The code is read from the focused row before GetOrderItems reloads the grid,
                    ' because after the reload that handle may point to a different row.
                    sItem = Me.GridViewOrdItems.GetRowCellValue(Me.GridViewOrdItems.FocusedRowHandle, "Code")
                    Me.txtQty.Focus()
                    Me.UpdateUserModified()
                    Me.GetUserUpdateInfo()
                    If bRecChanges = True Then Me.RecChange("Removed an Item '" & sItem & "'.") : Me.IncOrdVer()
                    bItemsAmended = True
                    Me.GetOrderItems()
                    ' Only Remove All is disabled when the grid empties; Remove Item relies on the
                    ' negative row handle check above.
                    If Me.GridViewOrdItems.RowCount < 1 Then Me.btnRemoveAll.Enabled = False
                Catch ex As Exception
                    ' The recordset may be unassigned or already closed if the failure came early
                    ' or late, so it is closed only when it is open.
                    If myRs IsNot Nothing AndAlso myRs.State = ObjectStateEnum.adStateOpen Then myRs.Close()
                    cMsgBoxOK("Ok", "There was an Error Removing the Item.", "Error")
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Saves the entry panel over the focused grid line. It validates the input, resolves the
    ''' range, colour and handle text to IDs, and checks the item code and handing. It then
    ''' subtracts the old line value from the total, prices the new line (including pieces pricing,
    ''' swap extras and discount), adds that value back, and writes the line through UpdateItem.
    ''' </summary>
    Private Sub btnUpdateItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateItem.Click
        Dim bItemError As Boolean
        Dim bErrors As Boolean
        Dim mySOITEMCODE As String
        Dim myNewDiscPrice As Double
        Dim myOldPacking As String
        Dim myHandling As Long
        Dim myOldDrawerHandling As String
        Dim myDrawerHandling As Long
        Dim bSTOCKERROR As Boolean
        Dim myItemRangeID As Long
        Dim myLine As String
        Dim iPriceRet As Double
        Dim mylistPrice As Double

        Dim iItemCarcassColour As Long
        Dim iItemCarcassColourID As Long

        Dim iValueCalc As Double
        Dim length As Double
        Dim depth As Double
        Dim myWOLtype As String
        Dim bIgnoreListPrice As Boolean
        Dim checkCalc As Long
        Dim bCalc As Boolean
        If CanUserAccess(Me.myDad, Me.Name, sender.name, Me.myDad.UserId.ToString, False) = True Then
            ' A focused row whose ID is 0 is not a saved line. In that case the else branch clears
            ' its error rows and hands the work to the Add Item button instead.
            If Me.GridViewOrdItems.GetRowCellValue(Me.GridViewOrdItems.FocusedRowHandle, "ID") <> 0 Then
                bErrors = False
                mySOITEMCODE = ""
                bSTOCKERROR = False
                myItemRangeID = 0
                bItemError = False
                myNewDiscPrice = 0
                iPriceRet = 0
                mylistPrice = 0
                length = 0
                myOldPacking = ""
                myHandling = 0
                myOldDrawerHandling = ""
                myDrawerHandling = 0
                myLine = ""
                depth = 0
                iValueCalc = 0
                bIgnoreListPrice = False

                bItemError = Me.CheckItemForErrors()
                If bItemError = False Then
                    ' Types flagged bSPLITSOQTYS keep one unit per line, so any qty other than 1
                    ' is refused and the user is pointed to Add Item.
                    If GetBool("bSPLITSOQTYS", "s3STOCKTYPES", "sTYPECODE='" & Replace(Me.lblITEMTYPEID.Text, "'", "''") & "'", Me.myDad) = True Then
                        If Val(Me.txtQty.Text) <> 1 Then
                            s3GBCode.cMsgBoxOK("Ok", "The Qty for this item must remain as 1. If you want to Add more then use the 'Add Item' button.", "Item Error")
                            Me.txtQty.Focus()
                            bItemError = True
                        End If
                    End If
                End If

                If bItemError = False Then


                    Try
                        ' Each text field is resolved to an ID, and a result of 0 marks the
                        ' combination invalid. On success the form-level ID field is replaced; on
                        ' failure it keeps its earlier value.
                        myItemRangeID = GetID("SYSID", "s3RANGES", "rRANGENAME='" & Replace(Me.txtItemRange.Text, "'", "''") & "'")
                        If myItemRangeID = 0 Then
                            bSTOCKERROR = True
                        Else
                            iItemRangeID = myItemRangeID
                        End If

                        ' The carcass colour may be entered as either its name or its code.
                        iItemCarcassColour = Me.GetID("SYSID", "s3COLOURS", "cNAME='" & Replace(Me.txtItemCarcass.Text, "'", "''") & "' OR cCODE='" & Replace(Me.txtItemCarcass.Text, "'", "''") & "'")
                        If iItemCarcassColour = 0 Then
                            bSTOCKERROR = True
                        Else
                            iItemCarcassID = iItemCarcassColour
                        End If

                        ' An empty handle box is allowed and sets iItemHandleID to 0. A non-empty
                        ' one must match a stock sOURCODE.
                        If Not Me.txtItemHandle.Text = "" Then
                            iItemCarcassColourID = Me.GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & Replace(Me.txtItemHandle.Text, "'", "''") & "'")
                            If iItemCarcassColourID = 0 Then
                                bSTOCKERROR = True
                            Else
                                iItemHandleID = iItemCarcassColourID
                            End If
                        Else
                            iItemHandleID = 0
                        End If


                        If Not Me.txtItemDrawerHandle.Text = "" Then
                            iItemCarcassColourID = Me.GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & Replace(Me.txtItemDrawerHandle.Text, "'", "''") & "'")
                            If iItemCarcassColourID = 0 Then
                                bSTOCKERROR = True
                            Else
                                iItemDrawerHandleID = iItemCarcassColourID
                            End If
                        Else
                            iItemDrawerHandleID = 0
                        End If


                        If bSTOCKERROR = False Then
                            Dim bFuzzyCheck As Boolean
                            bFuzzyCheck = Me.chkboxItemFuzzy.Checked
                            ' The fuzzy checkbox is unticked only for the duration of the code
                            ' check and then restored, so the lookup runs with it off while the
                            ' user's setting survives.
                            Me.chkboxItemFuzzy.Checked = False
                            mySOITEMCODE = Me.CheckCodeExistsNew(Me.txtItem.Text, Me.txtItemRange.Text, Me.txtItemCarcass.Text, True)
                            Me.chkboxItemFuzzy.Checked = bFuzzyCheck
                        End If


                        If bSTOCKERROR = False Then
                            Dim mySTOCKID As Long
                            Dim mySTOCKSTRUCTUREID As Long
                            ' The chain is stock code → sSTOCKID → sHANDING in s3STOCKSTRUCTURE →
                            ' hCODE in s3ORDERHANDING, giving the handing the stock item demands.
                            mySTOCKID = Me.GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & Replace(Me.txtItem.Text, "'", "''") & "'")
                            mySTOCKSTRUCTUREID = Me.GetID("sHANDING", "s3STOCKSTRUCTURE", "sSTOCKID=" & mySTOCKID.ToString)

                            Dim myHAND As String
                            Dim mySQL As String
                            Dim myRs As ADODB.Recordset
                            myHAND = ""
                            mySQL = ""
                            myRs = New ADODB.Recordset
                            mySQL = "SELECT TOP 1 hCODE FROM s3ORDERHANDING WHERE SYSID=" & mySTOCKSTRUCTUREID.ToString
                            myRs.Open(mySQL, Me.myDad.myConnection, CursorTypeEnum.adOpenKeyset)
                            If myRs.RecordCount > 0 Then
                                myHAND = myRs.Fields("hCODE").Value
                            End If
                            myRs.Close()

                            ' A hand of "U" or an empty value accepts any selection. Any other
                            ' code must equal the chosen handing exactly, or the update is refused
                            ' as invalid data.
                            If Not myHAND = "U" And Not myHAND = Nothing Then
                                If Not Me.cboxItemHanding.Text = myHAND Then
                                    bSTOCKERROR = True
                                End If

                            End If
                        End If

                        ' Pricing and the save only go ahead when CheckCodeExistsNew returned
                        ' exactly "OK" and every lookup succeeded.
                        If bErrors = False And mySOITEMCODE = "OK" And bSTOCKERROR = False Then
                            Dim iItemType As Long = lblSTOCKID.Text
                            mylistPrice = lblListPrice.Text

                            ' INFO2 names the order field for the handle. Only item types listed
                            ' for that field with bPRODLINK False keep a handle; other types have
                            ' it cleared.
                            Dim sWK As String = GetID("SYSORDERFIELDS", "agORDERFIELDS", "sFIELDTYPE='INFO2'").ToString
                            Dim myFields As ADODB.Recordset
                            myFields = New ADODB.Recordset
                            Dim mySQL As String = ""
                            Dim bFieldFound As Boolean = False

                            '*
                            '*\\ CHECK HANDLE **
                            '*
                            mySQL = "SELECT s3STOCKTYPES.sTYPECODE "
                            mySQL = mySQL & "FROM agORDERFIELDTYPES LEFT OUTER JOIN "
                            mySQL = mySQL & "s3STOCKTYPES ON agORDERFIELDTYPES.iPRODTYPEID = s3STOCKTYPES.SYSID "
                            mySQL = mySQL & "WHERE (agORDERFIELDTYPES.SYSORDERFIELDS = " & sWK & ") AND (agORDERFIELDTYPES.bPRODLINK = 'False')"

                            ' A keyset cursor is opened so that RecordCount gives a real count
                            ' before the loop.
                            myFields.Open(mySQL, Me.myDad.myConnection, CursorTypeEnum.adOpenKeyset)
                            If myFields.RecordCount > 0 Then
                                myFields.MoveFirst()
                                Do While myFields.EOF = False
                                    If Me.lblITEMTYPEID.Text = myFields.Fields("sTYPECODE").Value Then
                                        bFieldFound = True
                                        myOldPacking = Me.txtItemHandle.Text
                                        myHandling = iItemHandleID
                                        Exit Do
                                    End If
                                    myFields.MoveNext()
                                Loop
                                ' Clearing applies only when the list had rows but none matched.
                                ' If the query returns no rows at all, the handle values are left
                                ' as they were.
                                If bFieldFound = False Then myOldPacking = "" : myHandling = 0 : iItemHandleID = 0
                            End If
                            myFields.Close()

                            '*
                            '*\\ CHECK DRAWER HANDLE **
                            '*
                            sWK = GetID("SYSORDERFIELDS", "agORDERFIELDS", "sFIELDTYPE='INFO3'").ToString
                            bFieldFound = False

                            mySQL = "SELECT s3STOCKTYPES.sTYPECODE "
                            mySQL = mySQL & "FROM agORDERFIELDTYPES LEFT OUTER JOIN "
                            mySQL = mySQL & "s3STOCKTYPES ON agORDERFIELDTYPES.iPRODTYPEID = s3STOCKTYPES.SYSID "
                            mySQL = mySQL & "WHERE (agORDERFIELDTYPES.SYSORDERFIELDS = " & sWK & ") AND (agORDERFIELDTYPES.bPRODLINK = 'False')"

                            myFields.Open(mySQL, Me.myDad.myConnection, CursorTypeEnum.adOpenKeyset)
                            If myFields.RecordCount > 0 Then
                                myFields.MoveFirst()
                                Do While myFields.EOF = False
                                    If Me.lblITEMTYPEID.Text = myFields.Fields("sTYPECODE").Value Then
                                        bFieldFound = True
                                        myOldDrawerHandling = Me.txtItemDrawerHandle.Text
                                        myDrawerHandling = iItemDrawerHandleID
                                        Exit Do
                                    End If
                                    myFields.MoveNext()
                                Loop
                                If bFieldFound = False Then myOldDrawerHandling = "" : myDrawerHandling = 0 : iItemDrawerHandleID = 0
                            End If
                            myFields.Close()

                            bIgnoreListPrice = IgnoreListPrice(Me.lblSTOCKID.Text)
                            If bIgnoreListPrice = False Then
                                If bCalcPrices = True Then

                                    checkCalc = 0
                                    bCalc = False

                                    ' The old value is worked out from myOldItemType,
                                    ' myOldDiscPrice, myOldQty and myOldListPrice, so those fields
                                    ' must describe the line as stored before this edit for the
                                    ' total to stay consistent.
                                    checkCalc = IsProdTypeCalc(myOldItemType)
                                    If Not checkCalc = 0 Then
                                        If Not myOldDiscPrice = 0 Then
                                            ' The discount price is rounded to two places before
                                            ' multiplying. For example, 45.678 formats to "45.68",
                                            ' and with an old qty of 2 that gives 91.36 to
                                            ' subtract.
                                            iValueCalc = Format(myOldDiscPrice, "0.00") * myOldQty
                                        Else
                                            iValueCalc = myOldListPrice * myOldQty
                                        End If

                                        If bCalcPrices = True Then
                                            If Not IsFOC() Then
                                                bCalc = True
                                                Me.UpdateData("agORDERPRICE", "NetValue", "NetValue-" & iValueCalc.ToString(System.Globalization.CultureInfo.InvariantCulture), "OrderNo=" & Me.iOrdNo & " AND sysInvoiceValues=" & checkCalc.ToString)
                                            End If

                                        End If
                                    End If

                                End If
                            End If

                            ' For piece-priced types the list price is scaled by size. Type "L"
                            ' multiplies by length, so 50 × 2.5 m = 125. Type "A" multiplies by
                            ' length × depth, so 80 × (3 × 0.6) = 144. Any other type keeps the
                            ' base price.
                            If GetBool("bPIECES", "s3STOCKTYPES", "sTYPECODE='" & Replace(Me.lblITEMTYPEID.Text, "'", "''") & "'", Me.myDad) = True Then
                                myWOLtype = getWorktopType(Me.lblSTOCKID.Text)
                                If myWOLtype = "L" Then
                                    iValueCalc = mylistPrice
                                    length = txtWtopLen.Text
                                    mylistPrice = iValueCalc * length
                                End If

                                If myWOLtype = "A" Then
                                    iValueCalc = mylistPrice
                                    length = txtWtopLen.Text
                                    depth = txtWtopDepth.Text
                                    mylistPrice = iValueCalc * (length * depth)
                                End If
                            End If

                            If bIgnoreListPrice = False Then
                                ' Swap extras for the chosen options and range are added before
                                ' the discount lookup, so the discount is calculated on the
                                ' combined price.
                                mylistPrice = mylistPrice + Me.AddSwapItemPrice(Me.lblSTOCKID.Text, Me.cboxItemDecEnd.Text, Me.cboxItemDecHand.Text, Me.txtItemRange.Text)
                                myNewDiscPrice = Me.GetItemDiscount(Me.lblCUSTID.Text, Me.lblITEMTYPEID.Text, mylistPrice)
                            End If

                            If bIgnoreListPrice = False Then
                                If bCalcPrices = True Then
                                    checkCalc = 0
                                    bCalc = False
                                    ' The bucket is taken from the new item type, which may differ
                                    ' from the old type's bucket used in the subtraction above.
                                    checkCalc = IsProdTypeCalc(Me.lblITEMTYPEID.Text)
                                    If Not checkCalc = 0 Then
                                        If Not myNewDiscPrice = 0 Then
                                            ' The new value uses the discount price when it is
                                            ' non-zero, otherwise the list price, times the typed
                                            ' qty. For example, 40.00 × 3 gives "NetValue+120".
                                            iValueCalc = Format(myNewDiscPrice, "0.00") * Me.txtQty.Text
                                        Else
                                            iValueCalc = mylistPrice * Me.txtQty.Text
                                        End If
                                        If bCalcPrices = True Then
                                            If Not IsFOC() Then
                                                bCalc = True
                                                Me.UpdateData("agORDERPRICE", "NetValue", "NetValue+" & iValueCalc.ToString(System.Globalization.CultureInfo.InvariantCulture), "OrderNo=" & Me.iOrdNo & " AND sysInvoiceValues=" & checkCalc.ToString)
                                            End If
                                        End If
                                    End If

                                End If
                            End If


                            '*
                            '*\\ ADD TO DETAIL FILE **
                            '*
                            myLine = Me.GridViewOrdItems.GetRowCellValue(Me.GridViewOrdItems.FocusedRowHandle, "Code").ToString
                            ' The update button is disabled before the write, so the same change
                            ' cannot be submitted twice.
                            Me.btnUpdateItem.Enabled = False

                            ' The grid ID, the new discount and list prices and the ignore flag
                            ' are passed on to UpdateItem, which stores the line.
                            UpdateItem(Me.GridViewOrdItems.GetRowCellValue(Me.GridViewOrdItems.FocusedRowHandle, "ID").ToString, myNewDiscPrice, mylistPrice, bIgnoreListPrice)

                            If bCalcPrices = True Then
                                If Not IsFOC() Then
                                End If

                            End If


                            Me.UpdateUserModified()
                            Me.GetUserUpdateInfo()
                            If bRecChanges = True Then
                                ' The change log distinguishes a code change (old code to new
                                ' code) from an edit that kept the same code.
                                If Not myLine = Me.txtItem.Text Then
                                    Me.RecChange("Amended Item from '" & myLine & "' to '" & Me.txtItem.Text & "'.")
                                Else
                                    Me.RecChange("Amended Item '" & Me.txtItem.Text & "'.")
                                End If
                                Me.IncOrdVer()
                            End If
                            bItemsAmended = True
                            Call Me.ClearItemInfo()
                            ' The focused row index is saved before the reload and then restored.
                            ' If that row no longer exists, the exception is swallowed and the
                            ' grid keeps its default focus.
                            Dim myPointer As Integer
                            myPointer = Me.GridViewOrdItems.FocusedRowHandle
                            Call Me.GetOrderItems()
                            Try
                                Me.GridViewOrdItems.FocusedRowHandle = myPointer
                            Catch ex As Exception

                            End Try
                        End If

                    Catch ex As Exception
                        ' Any failure inside the update, including SQL or type-conversion errors,
                        ' ends with this one generic message. Total adjustments made before the
                        ' failure are not undone here.
                        cMsgBoxOK("Ok", "There was an Error Updating the Item.", "Error")
                    End Try
                End If
                ' This message is shown after the Try, whenever a lookup or the handing check
                ' flagged the data, independently of the generic error message.
                If bSTOCKERROR = True Then
                    cMsgBoxOK("Ok", "You are trying to Add Invalid data. Check the item combinations are correct.", "Error")
                End If
            Else
                ' For an unsaved row, error rows keyed by the grid ID are deleted, and then the
                ' Add Item button's click is raised programmatically so the row is saved as a new
                ' line.
                DelData("s3ORDERDETAILERRORS", "SYSID=" & Me.GridViewOrdItems.GetRowCellValue(Me.GridViewOrdItems.FocusedRowHandle, "ID").ToString)
                Me.btnAddItem.PerformClick()
            End If
        End If
    End Sub
#End Region

#Region "Windows Designer Generated Code"
#End Region

End Class
